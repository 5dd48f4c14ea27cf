Namespace FTReports

    ''' <summary>The report's top line: the club the report is about.</summary>
    <Serializable>
    Public Class LogoHeader

        Public Property TeamName As String

        Public Sub New(ByVal teamName As String)
            Me.TeamName = teamName
        End Sub

    End Class

End Namespace

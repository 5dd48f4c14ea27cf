Namespace FTReports

    ''' <summary>The season report's header: the league with its year, and the team.</summary>
    <Serializable>
    Public Class TeamHeader

        Public Property League As String
        Public Property Team As String

    End Class

End Namespace

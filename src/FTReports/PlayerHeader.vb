Namespace FTReports

    ''' <summary>The player season report's header: the player and the year.</summary>
    <Serializable>
    Public Class PlayerHeader

        Public Property Name As String
        Public Property Year As String

    End Class

End Namespace

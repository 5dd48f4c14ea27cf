Namespace FTReports

    <Serializable>
    Public Class MatchHeader


    End Class

End Namespace

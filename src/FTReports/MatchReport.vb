Namespace FTReports

    <Serializable>
    Public Class MatchReport


    End Class

End Namespace

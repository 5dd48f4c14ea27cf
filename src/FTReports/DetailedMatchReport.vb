Namespace FTReports

    <Serializable>
    Public Class DetailedMatchReport


    End Class

End Namespace

Namespace FTReports.FootyStat

    <Serializable>
    Public Class HomeMatchReport


    End Class

End Namespace

Namespace FTReports.FootyStat

    <Serializable>
    Public Class AwayMatchReport


    End Class

End Namespace

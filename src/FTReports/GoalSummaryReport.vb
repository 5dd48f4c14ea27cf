Namespace FTReports

    <Serializable>
    Public Class GoalSummaryReport


    End Class

End Namespace

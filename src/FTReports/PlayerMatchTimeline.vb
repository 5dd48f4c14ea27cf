Namespace FTReports

    <Serializable>
    Public Class PlayerMatchTimeline


    End Class

End Namespace

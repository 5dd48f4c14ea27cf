Namespace FTReports

    <Serializable>
    Public Class PlayerSeasonMatchReport

        Public League As Object
        Public MatchQuarterTime As Object
        Public Opposition As Object
        Public QuarterTime As Object
        Public Round As Object

    End Class

End Namespace

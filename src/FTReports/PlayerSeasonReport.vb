Namespace FTReports

    <Serializable>
    Public Class PlayerSeasonReport

        Public HighestMatchTime As Object
        Public LowestMatchTime As Object
        Public TotalGames As Object
        Public TotalMatchQuarterTime As Object
        Public TotalQuarterTime As Object
        Public TotalRotations As Object

    End Class

End Namespace

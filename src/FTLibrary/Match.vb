Namespace FTLibrary

    <Serializable>
    Public Class Match

        Public AwayTeam As Object
        Public CurrentQuarter As Object
        Public CurrentTime As Object
        Public CustomStatList As Object
        Public FieldPanelSize As Object
        Public HomeTeam As Object
        Public InProgress As Object
        Public IsPaused As Object
        Public League As Object
        Public LeagueComparer As Object
        Public ListStatus As Object
        Public MatchDate As Object
        Public MatchResult As Object
        Public MatchTime As Object
        Public NABCup As Object
        Public PracticeMatch As Object
        Public Quarter As Object
        Public QuarterResult As Object
        Public Quarters As Object
        Public RecordOpposition As Object
        Public RecordOppositionInterchange As Object
        Public RecordOppositionStatistics As Object
        Public ReplayQuarter As Object
        Public Round As Object
        Public RoundComparer As Object
        Public SoftwareVersion As Object
        Public StatCollection As Object
        Public StatGridCompareColumns As Object
        Public StatGridPercenterColumns As Object
        Public StatGridTeamColumns As Object
        Public StatID As Object
        Public Status As Object
        Public StatusComparer As Object
        Public SubstituteRules As Object
        Public TagID As Object
        Public Team As Object
        Public TeamComparer As Object
        Public Title As Object
        Public UpgradeVersion As Object
        Public Venue As Object
        Public Year As Object

    End Class

End Namespace

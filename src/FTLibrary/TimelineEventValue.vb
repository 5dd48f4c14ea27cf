Namespace FTLibrary

    ''' <summary>
    ''' The type of a player's timeline entry (MatchPlayerTimeline.Type). A quarter starts with the
    ''' player's status (0 to 2); a move records the new place as status + 3, written before the
    ''' status changes; an injury flag records the injury status + 5.
    ''' </summary>
    Public Enum TimelineEventValue
        StartOnField = 0
        StartOnBench = 1
        StartAsSubstitute = 2
        OnField = 3
        OnBench = 4
        OnSubstitute = 5
        Assessing = 6
        Injured = 7
        Iced = 8
    End Enum

End Namespace

Namespace FTLibrary

    ''' <summary>A player's alert (MatchPlayer.AlertStatus): none, or an alert set by hand.</summary>
    Public Enum SystemAlert
        None = 0
        ManualAlert = 1
    End Enum

End Namespace

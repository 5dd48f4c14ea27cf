Namespace FTLibrary

    ''' <summary>
    ''' An injury or iced record: the player as they were, with the quarter and quarter clock.
    ''' </summary>
    <Serializable>
    Public Class MatchPlayerInjury

        Public Property Player As MatchPlayerExtended
        Public Property Quarter As Integer
        Public Property QuarterTime As Integer

    End Class

    ''' <summary>
    ''' A player's injury state; the numbers are the items of the player panel's status box and are
    ''' sent over the network and saved. Anything from Injured up takes a record in Injuries.
    ''' </summary>
    Public Enum MatchPlayerInjuryStatus
        Unassigned = 0 ' fit, shown as "Normal"
        Assessing = 1
        Injured = 2
        Iced = 3
    End Enum

End Namespace

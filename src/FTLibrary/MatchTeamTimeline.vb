Namespace FTLibrary

    ''' <summary>
    ''' One entry of a team's quarter timeline, written when a player changes place: a copy of the
    ''' player at that moment, the quarter and match clocks, and the seconds the player then spent
    ''' there (Length, filled in at the player's next change).
    ''' </summary>
    <Serializable>
    Public Class MatchTeamTimeline

        ''' <summary>
        ''' The move recorded.
        ''' </summary>
        Public Enum TimelineTypes
            ''' <summary>Onto the field from the bench.</summary>
            ReplaceIn = 0
            ''' <summary>Off the field to the bench: an interchange, counted as a rotation.</summary>
            ReplaceOut = 1
            ''' <summary>Onto the field from the substitutes.</summary>
            InjuryIn = 2
            ''' <summary>To the substitutes.</summary>
            InjuryOut = 3
            ''' <summary>From the substitutes back to the bench; takes no length.</summary>
            SubRecall = 4
        End Enum

        Public Property Type As TimelineTypes
        Public Property Player As MatchPlayerExtended
        Public Property QuarterTime As Integer
        Public Property MatchTime As Integer
        Public Property Length As Integer

    End Class

End Namespace

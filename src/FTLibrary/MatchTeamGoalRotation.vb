Namespace FTLibrary

    ''' <summary>A rotation kept for the goal check: when, and the MatchIDs of the players off and on.</summary>
    <Serializable>
    Public Class MatchTeamGoalRotation

        Public Property Time As Integer
        Public Property PlayerOff As Integer
        Public Property PlayerOn As Integer

    End Class

End Namespace

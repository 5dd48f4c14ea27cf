Namespace FTLibrary

    ''' <summary>
    ''' A goal seen from one team: scored by it (GoalFor) or against it, when, and a copy of each of
    ''' its players at that moment.
    ''' </summary>
    <Serializable>
    Public Class MatchTeamGoal

        Public Property GoalFor As Boolean
        Public Property QuarterTime As Integer
        Public Property Players As New List(Of MatchPlayerExtended)

    End Class

End Namespace

Namespace FTLibrary

    ''' <summary>
    ''' One team's quarter: the score, the rotations and their speed, the events between bench
    ''' changes, the timeline, the goals, and the bench at the start and end of the quarter.
    ''' </summary>
    <Serializable>
    Public Class MatchTeamQuarter

        Public Property Goals As Integer
        Public Property Behinds As Integer
        Public Property SuperGoals As Integer

        Public Property Rotations As Integer
        Public Property ProjectedRotations As Integer
        Public Property RotationSpeed As Decimal

        Public Property Events As New List(Of MatchTeamEvent)
        Public Property Timeline As New List(Of MatchTeamTimeline)
        Public Property GoalList As New List(Of MatchTeamGoal)
        Public Property StartingBench As New List(Of MatchPlayerExtended)
        Public Property EndingBench As New List(Of MatchPlayerExtended)

        ''' <summary>Points: a super goal is 9, a goal 6 and a behind 1.</summary>
        Public ReadOnly Property Score As Integer
            Get
                Return SuperGoals * 9 + Goals * 6 + Behinds
            End Get
        End Property

        ''' <summary>Whether the quarter has been started for this team (it then has its first event).</summary>
        Friend ReadOnly Property IsPlayed As Boolean
            Get
                Return Events IsNot Nothing AndAlso Events.Count > 0
            End Get
        End Property

    End Class

End Namespace

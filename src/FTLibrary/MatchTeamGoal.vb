Namespace FTLibrary

    <Serializable>
    Public Class MatchTeamGoal

        Public GoalFor As Object
        Public Players As Object
        Public QuarterTime As Object

    End Class

End Namespace

Namespace FTLibrary

    <Serializable>
    Public Class MatchTeamGoalRotation

        Public PlayerOff As Object
        Public PlayerOn As Object
        Public Time As Object

    End Class

End Namespace

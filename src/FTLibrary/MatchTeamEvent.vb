Namespace FTLibrary

    <Serializable>
    Public Class MatchTeamEvent

        Public Rate As Object
        Public Rotations As Object
        Public Time As Object

    End Class

End Namespace

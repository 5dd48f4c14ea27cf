Namespace FTLibrary

    <Serializable>
    Public Class RotationLibrary

        Public MatchStatus As Object

    End Class

End Namespace

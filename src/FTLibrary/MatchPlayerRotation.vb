Namespace FTLibrary

    <Serializable>
    Public Class MatchPlayerRotation

        Public Time As Object

    End Class

End Namespace

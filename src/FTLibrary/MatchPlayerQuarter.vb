Namespace FTLibrary

    <Serializable>
    Public Class MatchPlayerQuarter

        Public Time As Object

    End Class

End Namespace

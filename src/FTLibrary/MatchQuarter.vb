Namespace FTLibrary

    <Serializable>
    Public Class MatchQuarter

        Public Time As Object

    End Class

End Namespace

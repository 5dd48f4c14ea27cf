Namespace FTLibrary

    <Serializable>
    Public Class Quarter

        Public Time As Object

    End Class

End Namespace

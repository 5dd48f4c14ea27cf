Namespace FTLibrary

    <Serializable>
    Public Class Status

        Public Bench As Object
        Public Field As Object
        Public Onfield As Object
        Public Reserve As Object

    End Class

End Namespace

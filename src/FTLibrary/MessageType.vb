Namespace FTLibrary

    <Serializable>
    Public Class MessageType

        Public ProgramLog As Object
        Public Version As Object

    End Class

End Namespace

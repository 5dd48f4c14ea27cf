Namespace FTLibrary

    <Serializable>
    Public Class Undo

        Public CurrentTime As Object
        Public Players As Object
        Public Team As Object
        Public Type As Object

    End Class

End Namespace

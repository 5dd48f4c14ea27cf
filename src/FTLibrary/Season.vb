Namespace FTLibrary

    <Serializable>
    Public Class Season

        Public Matches As Object
        Public Year As Object

    End Class

End Namespace

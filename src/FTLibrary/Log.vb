Namespace FTLibrary

    <Serializable>
    Public Class Log

        Public Code As Object
        Public Message As Object
        Public TimeOfDay As Object

    End Class

End Namespace

Namespace FTLibrary.FootyEdit

    <Serializable>
    Public Class Tag

        Public BackColour As Object
        Public ForeColour As Object
        Public Name As Object
        Public PostBuffer As Object
        Public PreBuffer As Object

    End Class

End Namespace

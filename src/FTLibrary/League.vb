Namespace FTLibrary

    <Serializable>
    Public Class League

        Public ClearUpdates As Object
        Public HasReserves As Object
        Public Name As Object
        Public SubstituteRule As Object
        Public Teams As Object
        Public Updates As Object
        Public Venues As Object
        Public Version As Object

    End Class

End Namespace

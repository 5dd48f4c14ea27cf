Namespace FTLibrary

    <Serializable>
    Public Class StatColumn

        Public BackColour As Object
        Public ForeColour As Object
        Public Heading As Object
        Public ID As Object
        Public Statistic As Object
        Public Type As Object

    End Class

End Namespace

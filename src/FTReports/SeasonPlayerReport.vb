Namespace FTReports

    <Serializable>
    Public Class SeasonPlayerReport

        Public BackColour As Object
        Public Percentage As Object

    End Class

End Namespace

Namespace FTReports

    <Serializable>
    Public Class PlayerHeader

        Public Name As Object
        Public Year As Object

    End Class

End Namespace

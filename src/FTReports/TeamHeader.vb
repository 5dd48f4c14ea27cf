Namespace FTReports

    <Serializable>
    Public Class TeamHeader

        Public League As Object
        Public Team As Object

    End Class

End Namespace

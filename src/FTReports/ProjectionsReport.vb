Namespace FTReports

    <Serializable>
    Public Class ProjectionsReport


    End Class

End Namespace

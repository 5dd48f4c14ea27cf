Namespace FTReports

    <Serializable>
    Public Class BenchFooter


    End Class

End Namespace

Namespace FTReports

    <Serializable>
    Public Class PlayerQ2Timeline


    End Class

End Namespace

Namespace FTReports

    <Serializable>
    Public Class PlayerQ3Timeline


    End Class

End Namespace

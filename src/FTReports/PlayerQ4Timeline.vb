Namespace FTReports

    <Serializable>
    Public Class PlayerQ4Timeline


    End Class

End Namespace

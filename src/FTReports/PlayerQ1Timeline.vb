Namespace FTReports

    <Serializable>
    Public Class PlayerQ1Timeline


    End Class

End Namespace

Namespace FTReports

    <Serializable>
    Public Class PlayerQ1Rotation


    End Class

End Namespace

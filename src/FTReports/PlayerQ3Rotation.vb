Namespace FTReports

    <Serializable>
    Public Class PlayerQ3Rotation


    End Class

End Namespace

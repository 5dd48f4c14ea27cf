Namespace FTReports

    <Serializable>
    Public Class PlayerQ4Rotation


    End Class

End Namespace

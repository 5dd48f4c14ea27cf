Namespace FTReports

    <Serializable>
    Public Class PlayerQ2Rotation


    End Class

End Namespace

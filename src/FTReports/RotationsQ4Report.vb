Namespace FTReports

    <Serializable>
    Public Class RotationsQ4Report


    End Class

End Namespace

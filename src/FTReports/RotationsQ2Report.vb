Namespace FTReports

    <Serializable>
    Public Class RotationsQ2Report


    End Class

End Namespace

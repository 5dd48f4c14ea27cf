Namespace FTReports

    <Serializable>
    Public Class RotationsQ3Report


    End Class

End Namespace

Namespace FTReports

    <Serializable>
    Public Class RotationsQ1Report


    End Class

End Namespace

Namespace FTReports

    <Serializable>
    Public Class RotationsHeader


    End Class

End Namespace

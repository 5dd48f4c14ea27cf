Namespace FTReports

    <Serializable>
    Public Class LogoHeader


    End Class

End Namespace

Namespace FTReports

    <Serializable>
    Public Class PositionBackReport


    End Class

End Namespace

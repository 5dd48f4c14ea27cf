Namespace FTReports

    <Serializable>
    Public Class PositionForwardReport


    End Class

End Namespace

Namespace FTReports

    <Serializable>
    Public Class PositionMidfieldReport


    End Class

End Namespace

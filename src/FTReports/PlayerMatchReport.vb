Namespace FTReports

    <Serializable>
    Public Class PlayerMatchReport


    End Class

End Namespace

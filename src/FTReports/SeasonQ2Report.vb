Namespace FTReports

    ''' <summary>The season match row for quarter 2 alone.</summary>
    <Serializable>
    Public Class SeasonQ2Report
        Inherits SeasonMatchReport

    End Class

End Namespace

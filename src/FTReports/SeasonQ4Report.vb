Namespace FTReports

    ''' <summary>The season match row for quarter 4 alone.</summary>
    <Serializable>
    Public Class SeasonQ4Report
        Inherits SeasonMatchReport

    End Class

End Namespace

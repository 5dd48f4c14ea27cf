Namespace FTReports

    ''' <summary>The season match row for quarter 1 alone.</summary>
    <Serializable>
    Public Class SeasonQ1Report
        Inherits SeasonMatchReport

    End Class

End Namespace

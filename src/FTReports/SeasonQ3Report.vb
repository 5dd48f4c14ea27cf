Namespace FTReports

    ''' <summary>The season match row for quarter 3 alone.</summary>
    <Serializable>
    Public Class SeasonQ3Report
        Inherits SeasonMatchReport

    End Class

End Namespace

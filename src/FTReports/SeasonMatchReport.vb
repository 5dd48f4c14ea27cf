Namespace FTReports

    ''' <summary>
    ''' One match of the team's season, filled by the season report: the team's figures for the
    ''' match beside the season's averages and running totals.
    ''' </summary>
    <Serializable>
    Public Class SeasonMatchReport

        Public Property Team As String
        Public Property Opposition As String
        Public Property RoundNumber As String
        Public Property Rotations As Integer
        Public Property RotationsAverage As Double
        Public Property Time As String
        Public Property TimeAverage As String
        Public Property Speed As String
        Public Property SpeedAverage As String
        Public Property Result As String
        ''' <summary>Wins, draws and losses, e.g. "5-1-2".</summary>
        Public Property ResultTotal As String
        ''' <summary>The margin, negative for a loss.</summary>
        Public Property Score As Integer
        Public Property ScoreTotal As Integer

    End Class

End Namespace

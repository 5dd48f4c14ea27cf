Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' One player's row of the match report: field time and its share of each quarter and of the
    ''' match, rotations, and the colour of the player lists.
    ''' </summary>
    <Serializable>
    Public Class MatchReport

        Public Property Number As String
        Public Property Name As String
        Public Property Q1Time As String
        Public Property Q2Time As String
        Public Property Q3Time As String
        Public Property Q4Time As String
        Public Property Q1Percent As String
        Public Property Q2Percent As String
        Public Property Q3Percent As String
        Public Property Q4Percent As String
        Public Property MatchTime As String
        Public Property MatchPercent As String
        Public Property Rotations As Integer
        Public Property BackColour As String
        Public Property ForeColour As String
        ''' <summary>The layout choice of the View menu, handed to the report.</summary>
        Public Property RightToLeft As Boolean

        ''' <param name="showAlerts">When True, a player under alert gets the alert colour.</param>
        Public Sub New(ByVal match As Match, ByVal player As MatchPlayer, ByVal teamType As String, ByVal rightToLeft As Boolean, ByVal showAlerts As Boolean)
            Number = CStr(player.Number)
            Name = PlayerName(player)
            Q1Time = Minutes(player.Quarter(1).Time)
            Q2Time = Minutes(player.Quarter(2).Time)
            Q3Time = Minutes(player.Quarter(3).Time)
            Q4Time = Minutes(player.Quarter(4).Time)
            Q1Percent = Percent(player.Quarter(1).Time, match.Quarter(1).Time)
            Q2Percent = Percent(player.Quarter(2).Time, match.Quarter(2).Time)
            Q3Percent = Percent(player.Quarter(3).Time, match.Quarter(3).Time)
            Q4Percent = Percent(player.Quarter(4).Time, match.Quarter(4).Time)
            MatchTime = Minutes(player.MatchTime)
            MatchPercent = Percent(player.MatchTime, match.MatchTime)
            Rotations = player.MatchRotations
            Dim colours As String() = StatusColours(player, showAlerts)
            BackColour = colours(0)
            ForeColour = colours(1)
            Me.RightToLeft = rightToLeft
        End Sub

    End Class

End Namespace

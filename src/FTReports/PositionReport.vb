Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' One player's row of a position table: the time played in the position in each quarter and
    ''' in the match, its share of the player's field time and of the match, and the rotations in it.
    ''' </summary>
    <Serializable>
    Public MustInherit Class PositionReport

        Public Property Number As String
        Public Property Name As String
        Public Property Q1Time As String
        Public Property Q2Time As String
        Public Property Q3Time As String
        Public Property Q4Time As String
        Public Property Time As String
        ''' <summary>The position's share of the player's own field time.</summary>
        Public Property Percent As String
        ''' <summary>The position's share of the match time.</summary>
        Public Property MatchPercent As String
        ''' <summary>The rotations the player made in the position.</summary>
        Public Property Rotations As Integer
        Public Property BackColour As String
        Public Property ForeColour As String
        ''' <summary>The layout choice of the View menu, handed to the report.</summary>
        Public Property RightToLeft As Boolean

        Protected Sub New(ByVal match As Match, ByVal player As MatchPlayer, ByVal position As String, ByVal rightToLeft As Boolean, ByVal showAlerts As Boolean)
            Number = CStr(player.Number)
            Name = PlayerName(player)
            Q1Time = Minutes(player.Quarter(1).Position(position).Time)
            Q2Time = Minutes(player.Quarter(2).Position(position).Time)
            Q3Time = Minutes(player.Quarter(3).Position(position).Time)
            Q4Time = Minutes(player.Quarter(4).Position(position).Time)
            Dim positionTime As Integer = player.MatchPositionTime(position)
            Time = Minutes(positionTime)
            Percent = ReportFunctions.Percent(positionTime, player.MatchTime)
            MatchPercent = ReportFunctions.Percent(positionTime, match.MatchTime)
            For quarter As Integer = 1 To 4
                Rotations += player.Quarter(quarter).Position(position).Rotations
            Next
            Dim colours As String() = StatusColours(player, showAlerts)
            BackColour = colours(0)
            ForeColour = colours(1)
            Me.RightToLeft = rightToLeft
        End Sub

    End Class

End Namespace

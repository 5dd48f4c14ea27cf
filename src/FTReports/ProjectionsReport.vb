Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' One player's projected field time for each quarter and the match. A finished quarter keeps
    ''' its actual time. A quarter still to be played adds the rest of the quarter at the player's
    ''' share so far: the share of the quarter once it has started, else the share of the match.
    ''' For example, 6:00 of a 10:00 quarter gone in a 20-minute quarter projects 12:00.
    ''' </summary>
    <Serializable>
    Public Class ProjectionsReport

        Public Property Number As String
        Public Property Name As String
        Public Property Q1Time As String
        Public Property Q2Time As String
        Public Property Q3Time As String
        Public Property Q4Time As String
        Public Property MatchTime As String
        ''' <summary>The projected match time's share of four full quarters.</summary>
        Public Property MatchPercent As String

        ''' <param name="quarterLength">The quarter length in minutes.</param>
        Public Sub New(ByVal player As MatchPlayer, ByVal match As Match, ByVal quarterLength As Integer)
            Number = CStr(player.Number)
            Name = PlayerName(player)
            Dim quarterSeconds As Integer = quarterLength * 60
            Dim projected(3) As Integer
            For quarter As Integer = 1 To 4
                projected(quarter - 1) = ProjectedTime(player, match, quarter, quarterSeconds)
            Next
            Q1Time = Minutes(projected(0))
            Q2Time = Minutes(projected(1))
            Q3Time = Minutes(projected(2))
            Q4Time = Minutes(projected(3))
            MatchTime = Minutes(projected.Sum)
            MatchPercent = Percent(projected.Sum, quarterSeconds * 4)
        End Sub

        ''' <summary>Quarters after the current one, and the current one while the match is in progress, are still open, as for the projected rotations.</summary>
        Private Shared Function ProjectedTime(ByVal player As MatchPlayer, ByVal match As Match, ByVal quarter As Integer, ByVal quarterSeconds As Integer) As Integer
            Dim playerTime As Integer = player.Quarter(quarter).Time
            If Not (quarter > match.CurrentQuarter Or (quarter = match.CurrentQuarter And match.InProgress)) Then Return playerTime
            Dim elapsed As Integer = match.Quarter(quarter).Time
            If elapsed >= quarterSeconds Then Return playerTime
            Dim share As Double = 0
            If elapsed > 0 Then
                share = playerTime / elapsed
            ElseIf match.MatchTime > 0 Then
                share = player.MatchTime / match.MatchTime
            End If
            Return playerTime + CInt(Math.Round(share * (quarterSeconds - elapsed)))
        End Function

    End Class

End Namespace

Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' The team's bench at the start and at the end of each quarter, as the quarters recorded it
    ''' (StartingBench and EndingBench), as lists of names.
    ''' </summary>
    <Serializable>
    Public Class BenchFooter

        Public Property Q1StartingBench As String
        Public Property Q1EndingBench As String
        Public Property Q2StartingBench As String
        Public Property Q2EndingBench As String
        Public Property Q3StartingBench As String
        Public Property Q3EndingBench As String
        Public Property Q4StartingBench As String
        Public Property Q4EndingBench As String

        ''' <summary>
        ''' Each quarter's StartingBench and EndingBench lists become one comma-separated string of
        ''' names, so one quarter fills two properties and the footer holds eight strings for
        ''' quarters 1 to 4.
        ''' </summary>
        Public Sub New(ByVal match As Match, ByVal teamType As String)
            Dim team = match.Team(teamType)
            Q1StartingBench = BenchNames(team, team.Quarter(1).StartingBench)
            Q1EndingBench = BenchNames(team, team.Quarter(1).EndingBench)
            Q2StartingBench = BenchNames(team, team.Quarter(2).StartingBench)
            Q2EndingBench = BenchNames(team, team.Quarter(2).EndingBench)
            Q3StartingBench = BenchNames(team, team.Quarter(3).StartingBench)
            Q3EndingBench = BenchNames(team, team.Quarter(3).EndingBench)
            Q4StartingBench = BenchNames(team, team.Quarter(4).StartingBench)
            Q4EndingBench = BenchNames(team, team.Quarter(4).EndingBench)
        End Sub

        Private Shared Function BenchNames(ByVal team As MatchTeam, ByVal bench As IEnumerable(Of MatchPlayerExtended)) As String
            ' Each bench entry's MatchID indexes team.Players, so the name comes from the team's
            ' player record rather than the bench copy. Names keep bench order: a bench of two
            ' gives "A, B", and an empty bench gives an empty string.
            Return String.Join(", ", bench.Select(Function(player) PlayerName(team.Players(player.MatchID))))
        End Function

    End Class

End Namespace

''' <summary>
''' The match model rules the Match List, the clock labels, the player buttons and the season
''' reports rest on.
''' </summary>
Public Class MatchModelTests

    ''' <summary>
    ''' Builds a bare match for the ordering and scoring tests, with Title set from ToString only
    ''' after league, round, date and both team names are in place.
    ''' </summary>
    Private Shared Function NewMatch(league As String, round As String, matchDate As String, home As String, away As String) As Match
        Dim item As New Match With {.League = league, .Round = round, .MatchDate = matchDate}
        item.HomeTeam.Name = home
        item.AwayTeam.Name = away
        item.Title = item.ToString
        Return item
    End Function

    <Fact>
    Public Sub MatchListOrdersByDateRoundTeamAndProgress()
        Dim grandFinal = NewMatch("AFL", "GF", "27/09/2014", "Hawthorn", "Sydney")
        Dim semiFinal = NewMatch("AFL", "SF1", "13/09/2014", "Geelong", "North Melbourne")
        Dim round9 = NewMatch("VFL", "9", "13/09/2014", "Box Hill Hawks", "Coburg")
        Dim preSeason = NewMatch("AFL", "P1", "14/02/2014", "Carlton", "Essendon")
        Dim matches As New List(Of Match) From {grandFinal, semiFinal, round9, preSeason}

        ' The default order is by date (dd/MM/yyyy, not as text), then by round.
        matches.Sort()
        ' The preseason match on 14/02 comes first; the two matches on 13/09 tie on date, and
        ' round "9" sorts before "SF1"; the grand final on 27/09 comes last.
        Assert.Equal({preSeason, round9, semiFinal, grandFinal}, matches)

        matches.Sort(Match.RoundComparer)
        Assert.Equal({preSeason, round9, semiFinal, grandFinal}, matches)

        matches.Sort(Match.TeamComparer)
        ' Home team names decide this order: Box Hill Hawks, Carlton, Geelong, Hawthorn.
        Assert.Equal({round9, preSeason, semiFinal, grandFinal}, matches)

        ' A quarter in progress sorts before the break that follows it.
        semiFinal.CurrentQuarter = 2
        semiFinal.InProgress = True
        round9.CurrentQuarter = 1
        grandFinal.CurrentQuarter = 4
        matches.Sort(Match.StatusComparer)
        Assert.Equal({preSeason, round9, semiFinal, grandFinal}, matches)
        Assert.Equal({"Not Started", "Quarter Time", "Q2 In Progress", "Full Time"}, matches.Select(Function(m) m.ListStatus))
    End Sub

    <Fact>
    Public Sub ClockSumsTheQuartersAndNamesTheBreak()
        Dim item = NewMatch("AFL", "1", "22/03/2014", "Hawthorn", "Geelong")
        Assert.Equal("2014", item.Year)
        Assert.Equal("START MATCH", item.Status)

        item.CurrentQuarter = 1
        item.Quarter(1).Time = 1805
        item.CurrentQuarter = 2
        item.InProgress = True
        ' CurrentTime counts only the running quarter's 61 seconds, while MatchTime adds the
        ' finished first quarter: 1805 + 61 = 1866.
        item.Quarter(item.CurrentQuarter).Time += 61
        Assert.Equal(61, item.CurrentTime)
        Assert.Equal(1866, item.MatchTime)

        item.InProgress = False
        ' Stopping in quarter 2 names the half-time break; at quarter 4 the status becomes FULL
        ' TIME.
        Assert.Equal("HALF TIME", item.Status)
        item.CurrentQuarter = 4
        Assert.Equal("FULL TIME", item.Status)
    End Sub

    <Fact>
    Public Sub ScoresDecideMatchAndQuarterResults()
        Dim item = NewMatch("AFL", "1", "22/03/2014", "Hawthorn", "Geelong")
        item.HomeTeam.Quarter(1).Goals = 2
        item.HomeTeam.Quarter(1).Behinds = 3
        item.AwayTeam.Quarter(1).SuperGoals = 1
        item.AwayTeam.Quarter(1).Behinds = 6
        item.AwayTeam.Quarter(2).Behinds = 1

        ' Home has 2 goals × 6 + 3 behinds = 15. Away has one super goal (9) + 6 + 1 behinds = 16,
        ' so Geelong wins.
        Assert.Equal(15, item.Team("Home").MatchScore)
        Assert.Equal(16, item.Team("Away").MatchScore)
        Assert.Equal("Geelong", item.MatchResult)
        ' Quarter 1 ends 15 to 15, and quarter 3, with no scores at all, is 0 to 0: both are
        ' draws.
        Assert.Equal("Draw", item.QuarterResult(1))
        Assert.Equal("Draw", item.QuarterResult(3))
    End Sub

    <Fact>
    Public Sub PlayerNameFollowsTheDisplayMenus()
        Dim player As New Player With {.Number = "7", .FirstName = "Luke", .LastName = "Hodge"}
        Assert.Equal("Hodge", player.FullName(0, False))
        ' Format 3 with the flag set puts the number and first initial before the surname.
        Assert.Equal("7 L. Hodge", player.FullName(3, True))
        Assert.Equal("Luke Hodge", player.FullName(5, False))
        ' With no custom name the surname stands in; "100" means the player has no number.
        Assert.Equal("Hodge", player.FullName(6, False))
        player.CustomName = "Hodgey"
        player.Number = "100"
        ' With number "100", format 7 shows only the custom name even with the flag set.
        Assert.Equal("Hodgey", player.FullName(7, True))

        Dim squad As New List(Of Player) From {player, New Player With {.Number = "10", .LastName = "Mitchell"}, New Player With {.Number = "9", .LastName = "Lewis"}}
        ' Numbers compare as values, so "9" precedes "10" and "100", which text order would
        ' reverse.
        squad.Sort(Player.NumberComparer)
        Assert.Equal({"9", "10", "100"}, squad.Select(Function(p) p.Number))
        squad.Sort()
        Assert.Equal({"Hodge", "Lewis", "Mitchell"}, squad.Select(Function(p) p.LastName))
    End Sub

End Class

''' <summary>
''' The rules behind the computed columns of the report rows (FTReports): time shares and colours,
''' spells, projections, positions, goal shares, rotation lines and the season cells.
''' </summary>
Public Class ReportRowTests

    ''' <summary>Quarters 1 and 2 played for 20:00, quarter 3 in progress at 10:00; three home players.</summary>
    Private Shared Function PlayedMatch() As Match
        Dim item As New Match With {.Round = "5", .CurrentQuarter = 3, .InProgress = True}
        item.HomeTeam.Name = "Hawthorn"
        item.AwayTeam.Name = "Geelong"
        item.Quarter(1).Time = 1200
        item.Quarter(2).Time = 1200
        item.Quarter(3).Time = 600
        ' Each home player gets MatchID 0 to 2 and is named "P Player" plus that MatchID, so the
        ' rotation and bench rows below find "P Player1" from MatchID 1.
        For id As Integer = 0 To 2
            item.HomeTeam.Players.Add(New MatchPlayer With {.ID = 100 + id, .MatchID = id, .Number = CStr(id + 1), .FirstName = "P", .LastName = "Player" & id})
        Next
        Return item
    End Function

    <Fact>
    Public Sub MatchRowSharesEachQuarterAndTakesTheListColours()
        Dim item = PlayedMatch()
        Dim player = item.HomeTeam.Players(0)
        ' Against quarter times of 1200, 1200 and 600 seconds, these times give the shares
        ' 400/1200, 800/1200 and 600/600, and quarter 4 has no time, so it shows 0%.
        player.Quarter(1).Time = 400
        player.Quarter(2).Time = 800
        player.Quarter(3).Time = 600
        player.Quarter(1).Rotations = 1
        player.Quarter(2).Rotations = 2

        Dim row As New FTReports.MatchReport(item, player, "Home", False, False)
        ' Shares round toward 50: 1/3 shows 34% and 2/3 shows 66%.
        Assert.Equal({"06:40", "13:20", "10:00", "00:00"}, {row.Q1Time, row.Q2Time, row.Q3Time, row.Q4Time})
        Assert.Equal({"34%", "66%", "100%", "0%"}, {row.Q1Percent, row.Q2Percent, row.Q3Percent, row.Q4Percent})
        ' The match total is 400 + 800 + 600 = 1800 seconds, which is 60% of the 3000 seconds
        ' played so far.
        Assert.Equal("30:00", row.MatchTime)
        Assert.Equal("60%", row.MatchPercent)
        Assert.Equal(3, row.Rotations)
        ' The player has no bench, injury or alert status yet, so this is the row's plain colour.
        Assert.Equal("AliceBlue", row.BackColour)

        player.Status = MatchPlayer.MatchPlayerStatus.Bench
        Assert.Equal("SkyBlue", New FTReports.MatchReport(item, player, "Home", False, False).BackColour)
        ' An injury outranks the bench colour, and an alert outranks both only when alerts are shown.
        player.InjuryStatus = MatchPlayerInjuryStatus.Injured
        player.AlertStatus = 1
        row = New FTReports.MatchReport(item, player, "Home", False, False)
        Assert.Equal({"#641E1E", "White"}, {row.BackColour, row.ForeColour})
        ' The last constructor argument turns the alert colour on, and with it the alert wins over
        ' the injury colours.
        Assert.Equal("Red", New FTReports.MatchReport(item, player, "Home", False, True).BackColour)
    End Sub

    <Fact>
    Public Sub TimelinesGiveSpellsTotalsAndABreakdownThatLeavesThePlayerAlone()
        Dim item = PlayedMatch()
        Dim player = item.HomeTeam.Players(0)
        player.Quarter(1).Time = 800
        ' Status 0 is shown as F and status 1 as B, so the lengths 300, 400 and 500 seconds read
        ' 05:00, 06:40 and 08:20.
        For Each spell In {({0, 300}), ({1, 400}), ({0, 500})}
            player.Quarter(1).Timeline.Add(New MatchPlayerTimeline With {.Status = CType(spell(0), MatchPlayer.MatchPlayerStatus), .Length = spell(1)})
        Next

        Assert.Equal("F 05:00, B 06:40, F 08:20", New FTReports.DetailedMatchReport(item, player, "Home", False, False).Q1Timeline)
        ' The fourth argument True lists the spells in reverse order.
        Dim detailed As New FTReports.DetailedMatchReport(item, player, "Home", True, False)
        Assert.Equal("F 08:20, B 06:40, F 05:00", detailed.Q1Timeline)
        ' Bench time is the 3000 seconds played less the player's 800, which is 2200 seconds or
        ' 36:40.
        Assert.Equal("36:40", detailed.BenchTime)

        Dim totals As New FTReports.PlayerQ1Timeline(player.Quarter(1).Timeline)
        ' Field time is 300 + 500 = 800 seconds and bench time is 400, so the field share is
        ' 800/1200, rounded down to 66%.
        Assert.Equal({"13:20", "06:40", "66%"}, {totals.FieldTime, totals.BenchTime, totals.FieldPercent})
        ' Only the two field spells are counted, not the bench spell between them.
        Assert.Equal(2, totals.Spells)

        ' The breakdown form lengthens a row by its following spells; the player's own entry keeps its length.
        Dim first = player.Quarter(1).Timeline(0)
        Dim breakdown As New FTReports.RotationBreakdownReport(player, 1, 0, first)
        ' The row's entry grows from 300 to 700 seconds, which is 11:40.
        breakdown.Rotation.Length += 400
        Assert.Equal("11:40", breakdown.Time)
        Assert.Equal(300, first.Length)
    End Sub

    <Fact>
    Public Sub ProjectionsAddTheRestOfOpenQuartersAtThePlayersShare()
        Dim item = PlayedMatch()
        Dim player = item.HomeTeam.Players(0)
        ' The player's match share is 1200 + 600 + 300 = 2100 of 3000 seconds, or 70%.
        player.Quarter(1).Time = 1200
        player.Quarter(2).Time = 600
        player.Quarter(3).Time = 300

        ' Quarter 3 runs at its own share (half of 10:00 left), quarter 4 at the match share (2100 of 3000).
        Dim row As New FTReports.ProjectionsReport(player, item, 20)
        ' Quarter 3 has 300 of its 600 seconds played, so the player gets half of what is left:
        ' 300 + 300 = 10:00. Quarter 4 gets 70% of 1200 seconds, which is 840 seconds or 14:00.
        Assert.Equal({"20:00", "10:00", "10:00", "14:00"}, {row.Q1Time, row.Q2Time, row.Q3Time, row.Q4Time})
        Assert.Equal("54:00", row.MatchTime)
        ' The total is 1200 + 600 + 600 + 840 = 3240 seconds out of 4 × 1200 = 4800, or 67.5%,
        ' which shows as 67%.
        Assert.Equal("67%", row.MatchPercent)

        ' At the break the current quarter is closed and keeps its actual time.
        item.InProgress = False
        Assert.Equal("05:00", New FTReports.ProjectionsReport(player, item, 20).Q3Time)
    End Sub

    <Fact>
    Public Sub PositionRowSharesThePlayersTimeAndTheMatch()
        Dim item = PlayedMatch()
        Dim player = item.HomeTeam.Players(0)
        player.Quarter(1).Time = 900
        player.Quarter(2).Time = 600
        player.Quarter(1).PositionBack.Time = 600
        player.Quarter(1).PositionBack.Rotations = 1
        player.Quarter(2).PositionBack.Time = 300
        player.Quarter(2).PositionBack.Rotations = 1
        ' The forward time in quarter 2 is left out of the back row, but it still counts in the
        ' player's own time.
        player.Quarter(2).PositionForward.Time = 300

        Dim row As New FTReports.PositionBackReport(item, player, "Home", False, False)
        Assert.Equal({"10:00", "05:00", "00:00"}, {row.Q1Time, row.Q2Time, row.Q3Time})
        Assert.Equal("15:00", row.Time)
        ' The back time is 600 + 300 = 900 seconds: 60% of the player's 1500 seconds and 30% of
        ' the match's 3000.
        Assert.Equal("60%", row.Percent)
        Assert.Equal("30%", row.MatchPercent)
        Assert.Equal(2, row.Rotations)
    End Sub

    <Fact>
    Public Sub GoalSharesCountBothTeamsFromTheHomeGoalLists()
        Dim item = PlayedMatch()
        ' The home list holds three goals scored by home and one scored against home.
        For Each homeScored In {True, True, True, False}
            item.HomeTeam.Quarter(1).GoalList.Add(New MatchTeamGoal With {.GoalFor = homeScored})
        Next
        Dim homePlayer = item.HomeTeam.Players(0)
        homePlayer.Quarter(1).GoalsFor = 2
        homePlayer.Quarter(2).GoalsAgainst = 1
        Dim awayPlayer As New MatchPlayer With {.FirstName = "A", .LastName = "Away"}
        awayPlayer.Quarter(1).GoalsFor = 1
        awayPlayer.Quarter(1).GoalsAgainst = 3

        Dim home As New FTReports.GoalSummaryReport(homePlayer, item, "Home")
        Assert.Equal({2, 1, 1}, {home.GoalsFor, home.GoalsAgainst, home.Margin})
        ' The home player has 2 of the 3 home goals (66%) and 1 of the 1 goal conceded (100%).
        Assert.Equal({"66%", "100%"}, {home.ForPercent, home.AgainstPercent})
        ' The away lists may not be kept, so away shares turn the home lists round.
        Dim away As New FTReports.GoalSummaryReport(awayPlayer, item, "Away")
        ' The away player's 1 goal matches the home list's one goal against, and his 3 conceded
        ' match the three home goals, so both shares are 100%, and his margin is 1 − 3.
        Assert.Equal({"100%", "100%", "-2"}, {away.ForPercent, away.AgainstPercent, CStr(away.Margin)})
    End Sub

    <Fact>
    Public Sub RotationLinesAndBenchNameTheTeamsPlayers()
        Dim item = PlayedMatch()
        Dim off As New MatchTeamTimeline With {.QuarterTime = 125, .Player = New MatchPlayerExtended With {.MatchID = 1, .RotationColour = System.Drawing.Color.Red}}
        Dim [on] As New MatchTeamTimeline With {.QuarterTime = 130, .Player = New MatchPlayerExtended With {.MatchID = 2, .RotationColour = System.Drawing.Color.FromArgb(210, 30, 30)}}

        Dim row As New FTReports.RotationsQ1Report(off, [on], item, "Home")
        ' QuarterTime 125 seconds shows as 02:05. A named colour shows by its name, and a colour
        ' made from RGB values (210, 30, 30) shows as hex.
        Assert.Equal({"02:05", "P Player1", "Red", "P Player2", "#D21E1E"}, {row.Time, row.OffName, row.OffColour, row.OnName, row.OnColour})
        ' A line with nobody coming off takes the time of the player going on.
        Assert.Equal("02:10", New FTReports.RotationsQ2Report(Nothing, [on], item, "Home").Time)

        item.HomeTeam.Quarter(1).StartingBench.Add(New MatchPlayerExtended With {.MatchID = 2})
        item.HomeTeam.Quarter(1).StartingBench.Add(New MatchPlayerExtended With {.MatchID = 0})
        ' The starting bench keeps the order in which it was added, and each name is found by
        ' MatchID.
        Assert.Equal("P Player2, P Player0", New FTReports.BenchFooter(item, "Home").Q1StartingBench)
    End Sub

    <Fact>
    Public Sub SeasonAndStatisticCellsShowSharesAndColourNames()
        Dim item = PlayedMatch()
        Dim player = item.HomeTeam.Players(0)
        player.Quarter(1).Time = 1800
        Dim cell As New FTReports.SeasonPlayerReport(player, item)
        ' Percentage is 1800/3000 with no percent sign, and Round comes from the match.
        Assert.Equal({"5", "60", "White"}, {cell.Round, cell.Percentage, cell.BackColour})
        ' An injured player's match is greyed, as the averages leave it out.
        player.InjuryStatus = MatchPlayerInjuryStatus.Injured
        Assert.Equal("LightGray", New FTReports.SeasonPlayerReport(player, item).BackColour)
        ' A cell built from a round number alone, with no match, has an empty percentage.
        Assert.Equal("", New FTReports.SeasonPlayerReport(player, "6").Percentage)

        Dim season As New FTReports.PlayerSeasonReport
        season.TotalQuarterTime(1) = 2700
        season.TotalMatchQuarterTime(1) = 3600
        ' 2700 of 3600 seconds shows as the time with its share: 45:00 and 75%.
        Assert.Equal("45:00 [75%]", season.Q1)

        ' FootyStat hands the list cell's colours over as Color.ToString text.
        Dim stat As New FTReports.FootyStat.HomeMatchReport(player, "Kicks", "12", System.Drawing.Color.LightBlue.ToString, System.Drawing.Color.Black.ToString)
        ' Number is the player's number "1", and the colour texts from Color.ToString come back as
        ' plain colour names.
        Assert.Equal({"1", "P Player0", "LightBlue", "Black"}, {stat.Number, stat.Name, stat.BackColour, stat.ForeColour})
    End Sub

End Class

Imports LanmeRel.My

''' <summary>
''' The Interchange match screen from the program's start: a match made with New Match and Select
''' Players from a bundled league (AFL, Adelaide v Brisbane Lions, 22 a side), opened through the
''' match selector; then the rules its times, rotations and projections rest on.
''' </summary>
Public Class InterchangeMatchTests
    Inherits ProgramTest

    Private Shared Sub Click(target As Object, name As String)
        ' Every press is followed by a short pause, so the form handles it before the test reads
        ' anything.
        Press(target, name)
        Pump(50)
    End Sub

    ''' <summary>Raises a mouse event on a player button as a press, drag or click does.</summary>
    Private Shared Sub Mouse(button As Button, handler As String, Optional x As Integer = 5, Optional y As Integer = 5)
        ' The button's protected mouse method is raised by name with a single left click at (x,
        ' y).
        Raise(button, handler, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ''' <summary>A click on a field-view button: press, release and click.</summary>
    Private Shared Sub ClickField(button As Button)
        ' The order is press, release, click, the same as a real click, so field-view code that
        ' watches the press sees it.
        Mouse(button, "OnMouseDown")
        Mouse(button, "OnMouseUp")
        Mouse(button, "OnMouseClick")
    End Sub

    Private Shared Sub Drag(button As Button, dx As Integer, dy As Integer)
        ' The drag starts at (10, 10) and moves by dx and dy pixels in a single move event before
        ' release.
        Mouse(button, "OnMouseDown", 10, 10)
        Mouse(button, "OnMouseMove", 10 + dx, 10 + dy)
        Mouse(button, "OnMouseUp", 10 + dx, 10 + dy)
    End Sub

    Private Shared Function Cell(form As Form, list As String, row As Integer, column As Integer) As String
        ' Column 0 is the item's own text, and the other columns are its subitems.
        Return Member(Of ListView)(form, list).Items(row).SubItems(column).Text
    End Function

    Private Shared ReadOnly Property MatchFile As String
        Get
            ' The path is the match directory, then a folder named for the year, then the title
            ' with the match file extension. The tests load the saved match from this file.
            Return Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year) & "\" & GlobalMatch.Title & LanmeRel.My.Resources.MatchFileExtension
        End Get
    End Property

    ''' <summary>New Match, Select Players (the first 22 of each list), then Interchange in the selector.</summary>
    Private Shared Function OpenInterchange(opposition As Boolean) As Interchange.MatchForm
        ' Without opposition only the home list is ticked and the opposition is not recorded, so
        ' the form shows three tabs.
        NewMatch("AFL", If(opposition, {"HomeListView", "AwayListView"}, {"HomeListView"}), {If(opposition, "RecordOppositionInterchangeCheckBox", Nothing)})
        Return ChooseInterchange()
    End Function

    Private Shared Function ChooseInterchange() As Interchange.MatchForm
        Choose("Interchange")
        ' The pause lets the new form finish loading before its controls are read.
        Pump(200)
        Return InterchangeFormThread
    End Function

    <Fact>
    Public Sub MatchScreenShowsBothTeamsOnEveryTab()
        Dim form = OpenInterchange(True)

        ' The window title is the match title followed by the title extension.
        Assert.Equal(GlobalMatch.Title & GlobalCertificate.TitleExtension, form.Text)
        ' Before the first quarter the start button reads "Start Match"; after a quarter ends it
        ' reads "Start Quarter".
        Assert.Equal("Start Match", Member(Of ToolStripItem)(form, "StartQuarterButton").Text)
        Dim tabs = Member(Of TabControl)(form, "MainTabControl")
        ' Recording the opposition adds a tab for each team, then the position view and field view
        ' tabs.
        Assert.Equal({"Adelaide", "Brisbane Lions", "Position View", "Field View"}, tabs.TabPages.Cast(Of TabPage).Select(Function(page) page.Text))
        For Each team In {"home", "away"}
            Dim page = tabs.TabPages(If(team = "home", 0, 1))
            Dim buttons = Member(Of Button())(form, team & "PlayerButton").Take(22)
            Assert.All(buttons, Sub(button) Assert.True(page.Contains(button) And button.Text <> ""))
            Dim field = Member(Of Button())(form, team & "FieldPlayerButton")
            ' Empty entries in the button arrays are skipped. Each team has 18 buttons on the
            ' shared field panel and 4 on its own bench panel.
            Assert.Equal(18, field.Count(Function(button) button IsNot Nothing AndAlso button.Parent Is Member(Of Control)(form, "FieldFieldPanel")))
            Assert.Equal(4, field.Count(Function(button) button IsNot Nothing AndAlso button.Parent Is Member(Of Control)(form, If(team = "home", "FieldHomeBenchPanel", "FieldAwayBenchPanel"))))
            Assert.Equal(19, Member(Of ListView)(form, If(team = "home", "HomeFieldListView", "AwayFieldListView")).Items.Count)
            Assert.Equal(4, Member(Of ListView)(form, If(team = "home", "HomeBenchListView", "AwayBenchListView")).Items.Count)
            ' Each rotations list has a row per quarter and a Match row.
            Assert.Equal({"Quarter 1", "Quarter 2", "Quarter 3", "Quarter 4", "Match"}, Member(Of ListView)(form, If(team = "home", "HomeRotationsListView", "AwayRotationsListView")).Items.Cast(Of ListViewItem).Select(Function(item) item.Text))
        Next
        Assert.All(Member(Of Button())(form, "homePositionPlayerButton").Take(22), Sub(button) Assert.True(tabs.TabPages(2).Contains(button)))
        ' The home lists take the width beside the buttons until a player is picked.
        Assert.True(Member(Of Control)(form, "HomeSplitContainer1").Width > 300)
    End Sub

    <Fact>
    Public Sub ClockMovesTheTimesAndEndQuarterSavesAndShowsTheReports()
        Dim form = OpenInterchange(True)
        ' With interval reports on, ending the quarter opens the match report.
        GlobalSettings.MatchReportAtInterval = True
        Click(form, "StartQuarterButton")
        ' The wait for the clock's first second gives up after 5 seconds.
        Dim until As Date = Date.Now.AddSeconds(5)
        Do While GlobalMatch.CurrentTime < 1 And Date.Now < until
            Pump(50)
        Loop
        Assert.True(GlobalMatch.CurrentTime >= 1)
        Click(form, "PauseQuarterButton")
        ' Pausing stops the clock, so the time stays the same over the next 1.1 seconds.
        Dim paused As Integer = GlobalMatch.CurrentTime
        Pump(1100)
        Assert.Equal(paused, GlobalMatch.CurrentTime)
        ' The rotation is made while the clock is paused. Only the pause and resume presses ask a
        ' question.
        Mouse(Member(Of Button())(form, "homePlayerButton")(0), "OnMouseClick")
        Mouse(Member(Of Button())(form, "homePlayerButton")(18), "OnMouseClick")
        Click(form, "PauseQuarterButton")
        Assert.Contains("This will pause", Answered(Answered.Count - 2))
        Assert.Contains("This will resume", Answered.Last())
        Pump(2100)

        Dim now As Integer = GlobalMatch.CurrentTime
        Dim benched = GlobalMatch.HomeTeam.Players(0)
        Assert.Equal($"Current Time: {CalcMinutes(now, False)} [Q1]", Member(Of ToolStripItem)(form, "CurrentTimeLabel").Text)
        ' Bench column 4 shows the time since the player went off: now minus the time stored in
        ' Quarter(1).Time.
        Assert.Equal(CalcMinutes(now - benched.Quarter(1).Time, False), Cell(form, "HomeBenchListView", benched.BenchListID, 4))
        ' A player who never left shows the whole quarter so far in field column 3, on both teams.
        Assert.Equal(CalcMinutes(now, False), Cell(form, "HomeFieldListView", GlobalMatch.HomeTeam.Players(1).FieldListID, 3))
        Assert.Equal(CalcMinutes(now, False), Cell(form, "AwayFieldListView", GlobalMatch.AwayTeam.Players(1).FieldListID, 3))
        ' Time in position builds up for a back who stays on.
        Assert.Equal(now, GlobalMatch.HomeTeam.Players(1).Quarter(1).Position("Back").Time)
        ' The row has the quarter time, 1 rotation, the projection, the speed to one decimal place
        ' and the rate. The first subitem, the row label, is skipped.
        Dim row As String() = {CalcMinutes(now, False), "1", CStr(CalcHomeProjectedRotations()), GlobalMatch.HomeTeam.Quarter(1).RotationSpeed.ToString("N1"), CalcRotationsRate(now, 1)}
        Assert.Equal(row, Member(Of ListView)(form, "HomeRotationsListView").Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Select(Function(item) item.Text))
        ' The Match row projects the quarters' rows, the live one among them.
        Assert.Equal(Enumerable.Range(0, 4).Sum(Function(quarter) CInt(Cell(form, "HomeRotationsListView", quarter, 3))), CInt(Cell(form, "HomeRotationsListView", 4, 3)))
        ' A further tick moves the time on while the rotation count stays put, so the shown rate
        ' changes.
        Handle(form, "MainTimer_Tick")
        Assert.NotEqual(row(4), Cell(form, "HomeRotationsListView", 0, 5))

        WhenShown("ScoreboardForm")
        ' The second press ends the quarter. It shows only the scoreboard dialog, opens the match
        ' report and saves the match.
        Click(form, "StartQuarterButton")
        Assert.Equal({"ScoreboardForm"}, Shown)
        Assert.NotNull(Application.OpenForms("MatchReportForm"))
        Assert.Equal("Start Quarter", Member(Of ToolStripItem)(form, "StartQuarterButton").Text)
        ' The saved file holds QUARTER TIME, the quarter's time and the rotation count.
        Dim saved As Match = LoadMatch(MatchFile)
        Assert.Equal("QUARTER TIME", saved.Status)
        Assert.Equal(GlobalMatch.CurrentTime, saved.Quarter(1).Time)
        Assert.Equal(1, saved.HomeTeam.Quarter(1).Rotations)
    End Sub

    <Fact>
    Public Sub RotationsSwapChainAndDragCountPerPlayerPositionTeamAndQuarter()
        Dim form = OpenInterchange(True)
        Dim home = Member(Of Button())(form, "homePlayerButton")
        Dim field = Member(Of Button())(form, "homeFieldPlayerButton")
        Dim players = GlobalMatch.HomeTeam.Players
        ' Before the first quarter a swap only changes the line-up.
        Mouse(home(5), "OnMouseClick")
        Mouse(home(21), "OnMouseClick")
        Assert.Equal({1, 0}, {players(5).Status, players(21).Status})
        Assert.Equal(0, GlobalMatch.HomeTeam.MatchRotations)

        Click(form, "StartQuarterButton")
        Mouse(home(0), "OnMouseClick")
        Mouse(home(18), "OnMouseClick")
        Assert.Equal({1, 0}, {players(0).Status, players(18).Status})
        ' The player coming on takes the Back spot that player 0 left.
        Assert.Equal({"Midfield", "Back"}, {players(0).Settings.Position, players(18).Settings.Position})
        Assert.Equal(1, players(0).Quarter(1).Rotations)
        ' The rotation is counted on player 0 for the quarter and for the Back position.
        Assert.Equal(1, players(0).Quarter(1).Position("Back").Rotations)
        Assert.Equal("1", Cell(form, "HomeRotationsListView", 0, 2))

        ' Field view chain: a field player, a bench player and a field player move one step on.
        Member(Of TabControl)(form, "MainTabControl").SelectedIndex = 3
        ClickField(field(1))
        ClickField(field(19))
        ClickField(field(2))
        ' The chain waits for Confirm: player 1 goes off, 19 comes on and 2 stays on.
        Assert.True(Member(Of Button)(form, "HomeRotationConfirmButton").Visible)
        Click(form, "HomeRotationConfirmButton")
        Assert.Equal({1, 0, 0}, {players(1).Status, players(19).Status, players(2).Status})
        ClickField(field(3))
        ClickField(field(20))
        ' Clear drops the pending chain, so nobody moves and Confirm hides.
        Click(form, "HomeRotationClearButton")
        Assert.Equal({0, 1}, {players(3).Status, players(20).Status})
        Assert.False(Member(Of Button)(form, "HomeRotationConfirmButton").Visible)
        ' The list swap and the confirmed chain make 2 rotations. The cleared chain adds none.
        Assert.Equal(2, GlobalMatch.HomeTeam.Quarter(1).Rotations)
        Assert.Equal("2", Cell(form, "HomeFieldListView", 18, 8))

        ' Dragging down 390 pixels drops the player in the forward zone. The position follows the
        ' drop point.
        Drag(field(3), 0, 390)
        Assert.Equal("Forward", players(3).Settings.Position)
        Drag(field(3), 0, -200)
        Assert.Equal("Midfield", players(3).Settings.Position)

        Dim away = Member(Of Button())(form, "awayPlayerButton")
        Mouse(away(4), "OnMouseClick")
        Mouse(away(20), "OnMouseClick")
        ' The away team keeps its own rotation count, shown in the away rotations list.
        Assert.Equal(1, GlobalMatch.AwayTeam.Quarter(1).Rotations)
        Assert.Equal("1", Cell(form, "AwayRotationsListView", 4, 2))
    End Sub

    <Fact>
    Public Sub ChangePlayersThenCloseSavesAndReopeningRestoresTheMatch()
        Dim form = OpenInterchange(False)
        ' Without opposition only three tabs are shown.
        Assert.Equal(3, Member(Of TabControl)(form, "MainTabControl").TabPages.Count)
        Assert.Equal(18, Member(Of ListView)(form, "HomeRotationListView").Items.Count)
        Click(form, "ChangePlayersButton")
        ' Change Players closes the Interchange form, so InterchangeFormThread is cleared.
        Assert.Null(InterchangeFormThread)
        Dim selectPlayers = MyProject.Forms.SelectPlayersForm
        ' Ticking list item 22 adds a 23rd player, who goes to the bench, making 5.
        Member(Of ListView)(selectPlayers, "HomeListView").Items(22).Checked = True
        Click(selectPlayers, "OkButton")
        form = ChooseInterchange()
        Assert.Equal(23, GlobalMatch.HomeTeam.Players.Count)
        Assert.Equal(5, Member(Of ListView)(form, "HomeBenchListView").Items.Count)

        Click(form, "StartQuarterButton")
        Pump(1100)
        Mouse(Member(Of Button())(form, "homePlayerButton")(0), "OnMouseClick")
        Mouse(Member(Of Button())(form, "homePlayerButton")(18), "OnMouseClick")
        Dim time As Integer = GlobalMatch.CurrentTime
        ' Exiting mid-quarter warns, returns to the Match List and saves the match as paused.
        Click(form, "ExitMenuItem")
        Assert.Contains("A quarter is currently in progress", Answered.Last())
        Assert.True(MyProject.Forms.MatchListForm.Visible)
        Assert.True(LoadMatch(MatchFile).IsPaused)

        Dim list = MyProject.Forms.MatchListForm
        ' The first match in the first list view is selected, then opened like a user would.
        Member(Of List(Of ListViewEX))(list, "_matchListViews")(0).Items(0).Selected = True
        Click(list, "OpenButton")
        form = ChooseInterchange()
        ' The reopened match is still in quarter 1 with the same time, paused and ready to resume,
        ' with the rotation made before exiting.
        Assert.Equal({"QUARTER 1", "Resume Quarter"}, {GlobalMatch.Status, Member(Of ToolStripItem)(form, "PauseQuarterButton").Text})
        Assert.Equal(time, GlobalMatch.CurrentTime)
        Assert.Equal("1", Cell(form, "HomeBenchListView", GlobalMatch.HomeTeam.Players(0).BenchListID, 0))
        Assert.Equal("1", Cell(form, "HomeRotationsListView", 0, 2))
    End Sub

    <Fact>
    Public Sub ClockBacksUpOnTheHalfMinuteAndReplayAtFullTimeGoesBackToFullTime()
        Dim form = OpenInterchange(False)
        ' With the scoreboard off, ending a quarter opens no dialog.
        GlobalSettings.ScoreboardAtInterval = False
        Dim backup = Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & LanmeRel.My.Resources.MatchFileExtension)
        For quarter = 1 To 4
            Click(form, "StartQuarterButton")
            File.Delete(backup)
            ' Each tick moves the clock one second. The saved quarter times at the end count these
            ' ticks.
            Handle(form, "MainTimer_Tick")
            If quarter = 1 Then
                ' The clock backs the match up on the quarter's 30-second marks only (0, 30...).
                Assert.True(File.Exists(backup))
                File.Delete(backup)
                Handle(form, "MainTimer_Tick")
                ' The next tick, at second 1, is not a 30-second mark, so no backup is written.
                Assert.False(File.Exists(backup))
            End If
            Click(form, "StartQuarterButton")
        Next
        Assert.Equal("FULL TIME", GlobalMatch.Status)

        WhenShown("ReplayQuarterForm", Sub(dialog)
                                            ' Index 1 picks quarter 2, which restarts at time 0.
                                            Member(Of ComboBox)(dialog, "QuarterComboBox").SelectedIndex = 1
                                            Member(Of Button)(dialog, "OKButton").PerformClick()
                                        End Sub)
        Click(form, "ReplayQuarterButton")
        Assert.Equal({"QUARTER 2", "0"}, {GlobalMatch.Status, CStr(GlobalMatch.Quarter(2).Time)})
        Handle(form, "MainTimer_Tick")
        Handle(form, "MainTimer_Tick")
        ' Ending the replayed quarter goes straight back to FULL TIME, not on to quarter 3.
        Click(form, "StartQuarterButton")

        Assert.Equal("FULL TIME", GlobalMatch.Status)
        Assert.True(Member(Of ToolStripItem)(form, "ReplayQuarterButton").Visible)
        ' Quarter 1 had two ticks, the replayed quarter 2 had two, and quarters 3 and 4 had one
        ' each.
        Assert.Equal({2, 2, 1, 1}, LoadMatch(MatchFile).Quarter.Skip(1).Select(Function(quarter) quarter.Time))
    End Sub

    ''' <summary>
    ''' Every starting spot lies in its own team's zone on the field view (home backs at the top,
    ''' away backs at the bottom), so a small drag keeps the position, and no away button covers a
    ''' home one.
    ''' </summary>
    <Fact>
    Public Sub StartingSpotsLieInEachTeamsZonesWithoutOverlap()
        Dim form = OpenInterchange(True)
        Member(Of TabControl)(form, "MainTabControl").SelectedIndex = 3
        Pump(100)
        Dim home = Member(Of Button())(form, "homeFieldPlayerButton").Take(18).ToList()
        Dim away = Member(Of Button())(form, "awayFieldPlayerButton").Take(18).ToList()
        ' No home button's centre lies inside any away button.
        Assert.DoesNotContain(home, Function(h) away.Any(Function(a) a.Bounds.Contains(h.Left + h.Width \ 2, h.Top + h.Height \ 2)))
        For slot = 0 To 17
            ' A 2-pixel drag recomputes the position from where the button is dropped, and the
            ' spot stays in its starting zone.
            Drag(home(slot), 2, 2)
            Drag(away(slot), 2, 2)
            Assert.Equal(GetStartingPosition(slot), GlobalMatch.HomeTeam.Players(slot).Settings.Position)
            Assert.Equal(GetStartingPosition(slot), GlobalMatch.AwayTeam.Players(slot).Settings.Position)
        Next
    End Sub

    ''' <summary>
    ''' Rate is rotations a minute; the live projection adds the rate over the minutes left; before
    ''' the first rotation it is the average of the team's other matches that season.
    ''' </summary>
    <Fact>
    Public Sub ProjectionsComeFromTheRateAndFromTheSeasonsOtherMatches()
        ' 5 rotations in 600 seconds is 10 minutes, which gives 0.50 a minute.
        Assert.Equal("0.50 / Minute", CalcRotationsRate(600, 5))
        ' Zero time gives a zero rate. Passing False drops the " / Minute" text.
        Assert.Equal("0.00", CalcRotationsRate(0, 5, False))

        For Each rotations In {4, 5, 9}
            GlobalMatch = New Match With {.League = "AFL", .MatchDate = "01/05/2024", .Title = "Earlier " & rotations}
            GlobalMatch.AwayTeam.Name = "Adelaide"
            ' The earlier matches have Adelaide as the away team, with 4, 5 and 9 rotations in
            ' quarter 1 and none in the other quarters.
            GlobalMatch.AwayTeam.Quarter(1).Rotations = rotations
            ' The match on the current match's date is left out.
            If rotations = 9 Then GlobalMatch.MatchDate = "08/05/2024"
            SaveMatch()
        Next
        ' Adelaide plays at home here with quarter 1 in progress. The 9 falls on this date and is
        ' left out, so (4 + 5) / 2 = 4.5.
        GlobalMatch = New Match With {.League = "AFL", .MatchDate = "08/05/2024", .CurrentQuarter = 1, .InProgress = True}
        GlobalMatch.HomeTeam.Name = "Adelaide"
        SetHomeProjectedRotations()
        ' 4.5 rounds to the even 4.
        Assert.Equal({4, 0, 0, 0}, GlobalMatch.HomeTeam.Quarter.Skip(1).Select(Function(quarter) quarter.ProjectedRotations))
        Assert.Equal(4, CalcHomeProjectedRotations())

        GlobalMatch.Quarter(1).Time = 600
        GlobalMatch.HomeTeam.Quarter(1).Rotations = 6
        ' 0.6 a minute over the 20 minutes left of a 30-minute quarter.
        Assert.Equal(18, CalcHomeProjectedRotations())
        GlobalMatch.Quarter(1).Time = 1801
        ' At 1801 seconds no time is left, so the projection is the 6 made.
        Assert.Equal(6, CalcHomeProjectedRotations())
    End Sub

    ''' <summary>
    ''' Speed weighs each event's rotations per active bench player by its share of the quarter and
    ''' runs it over the hour for the whole bench; shares round toward 50 per cent.
    ''' </summary>
    <Fact>
    Public Sub SpeedAndSharesFollowTheirRoundingRules()
        GlobalMatch = New Match With {.CurrentQuarter = 1}
        For i = 0 To 21
            ' 18 field players (status 0) and 4 bench players (status 1). The injured one leaves 3
            ' fit on the bench.
            GlobalMatch.HomeTeam.Players.Add(New MatchPlayer With {.Status = If(i < 18, 0, 1)})
        Next
        GlobalMatch.HomeTeam.Players(21).InjuryStatus = MatchPlayerInjuryStatus.Injured
        GlobalMatch.Quarter(1).Time = 600
        GlobalMatch.HomeTeam.Quarter(1).Rotations = 6
        GlobalMatch.HomeTeam.Quarter(1).Events.Add(New MatchTeamEvent With {.Time = 600, .Rotations = 6})
        ' 6 in 10 minutes shared by the 3 fit bench players is 0.2 a minute; 0.2 × 50 minutes × 4
        ' bench players is 40, plus the 6 made, halved for a 30-minute quarter: 23.
        Assert.Equal(23D, CalcRotationsSpeed("Home"))
        ' Three 5-minute stretches with 6, 0 and 0 rotations, each worked out while it is the last:
        ' 6 in 15 minutes shared by 3 is 2/15 a minute, so (6 + 2/15 × 45 minutes × 4) / 2 = 15.
        GlobalMatch.HomeTeam.Quarter(1).Events.Clear()
        ' The time is reset, so the three 300-second events add up to 900 seconds.
        GlobalMatch.Quarter(1).Time = 0
        For Each rotations In {6, 0, 0}
            GlobalMatch.HomeTeam.Quarter(1).Events.Add(New MatchTeamEvent With {.Time = 300, .Rotations = rotations})
            GlobalMatch.Quarter(1).Time += 300
            GlobalMatch.HomeTeam.Quarter(1).RotationSpeed = CalcRotationsSpeed("Home")
        Next
        Assert.Equal(15D, GlobalMatch.HomeTeam.Quarter(1).RotationSpeed)

        ' 1/3 is 33.3 per cent, which rounds up to 34. 2/3 is 66.7, which rounds down to 66.
        ' 1/1000 shows as 1 per cent. Dividing by zero gives 0 per cent.
        Assert.Equal({"34%", "66%", "1%", "0%"}, {CalcPercent(1, 3), CalcPercent(2, 3), CalcPercent(1, 1000), CalcPercent(5, 0)})
        ' 3725 seconds is 62 minutes and 5 seconds. Zero gives an empty string by default and
        ' "00:00" when False is passed.
        Assert.Equal({"62:05", "", "00:00"}, {CalcMinutes(3725), CalcMinutes(0), CalcMinutes(0, False)})
    End Sub

End Class

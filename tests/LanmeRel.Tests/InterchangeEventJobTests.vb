''' <summary>
''' Interchange jobs from the program's start, on a match made from a bundled league: injuries,
''' substitutes, alerts and player settings, goals and undo, the menus and settings, and the report
''' screens; then the rules they rest on.
''' </summary>
Public Class InterchangeEventJobTests
    Inherits ProgramTest

    ''' <summary>New match (AFL, first two clubs) with the first players picked, Interchange chosen.</summary>
    Private Function OpenInterchange(Optional opposition As Boolean = False, Optional matchRule As String = Nothing) As Interchange.MatchForm
        ' The Match List is hidden before New Match runs, so the match is made while that list is
        ' out of view.
        Global.LanmeRel.My.MyProject.Forms.MatchListForm.Hide()
        ' The list views and check boxes are picked by name: with opposition both team lists are
        ' ticked along with the opposition check box, and matchRule adds one more check box. For
        ' example, OpenInterchange(matchRule:="SubstituteCheckBox") passes {"HomeListView"} and
        ' {Nothing, "SubstituteCheckBox"}, so an unused slot is Nothing.
        NewMatch("AFL", If(opposition, {"HomeListView", "AwayListView"}, {"HomeListView"}), {If(opposition, "RecordOppositionInterchangeCheckBox", Nothing), matchRule})
        Choose("Interchange")
        ' The Interchange form opened by the choice is read from InterchangeFormThread, so every
        ' test gets the form the program itself made.
        Return InterchangeFormThread
    End Function

    ''' <summary>
    ''' Starts quarter 1 so that flags, rotations and goals are recorded against Quarter(1). Before
    ''' this the match counts as not in progress, as the undo test shows when it unwinds back past
    ''' it.
    ''' </summary>
    Private Shared Sub StartQuarter(form As Interchange.MatchForm)
        Press(form, "StartQuarterButton")
        ' The pause gives the form time to handle the start before the next step reads or changes
        ' the match.
        Pump(100)
    End Sub

    ''' <summary>
    ''' Lets the match clock run until the quarter reaches the given second, and for one tick at
    ''' least, so that what the tick shows follows the steps before (a slow step may outlast a second).
    ''' </summary>
    Private Shared Sub WaitForClock(seconds As Integer)
        ' The deadline is seconds + 5 from now, so a clock that never moves ends the wait instead
        ' of hanging. The assertions that follow then fail. For example, WaitForClock(2) gives up
        ' after 7 seconds.
        Dim until As Date = Now.AddSeconds(seconds + 5)
        ' The starting value is kept so the loop can require at least one tick, even when the
        ' clock is already at or past the target second.
        Dim before As Integer = GlobalMatch.CurrentTime
        ' The loop goes on while the clock is short of the target or has not moved since the call.
        ' Called at second 3 with seconds = 3, it waits for second 4.
        Do While (GlobalMatch.CurrentTime < seconds Or GlobalMatch.CurrentTime = before) And Now < until
            Pump(20)
        Loop
    End Sub

    ''' <summary>A left click on a player's button in the team list.</summary>
    Private Shared Sub ClickPlayer(form As Interchange.MatchForm, player As Integer, Optional team As String = "home")
        ' The form's handler is called by name ("homePlayerButton_MouseClick" or
        ' "awayPlayerButton_MouseClick"), with the button as sender and a single left click at (2,
        ' 2). The same code path runs as for a real click on the team list.
        Handle(form, team & "PlayerButton_MouseClick", {PlayerButton(form, player, team), New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
    End Sub

    Private Shared Function PlayerButton(form As Interchange.MatchForm, player As Integer, Optional team As String = "home") As Button
        ' The team string forms the field name, so it must be "home" or "away" in lower case. The
        ' index is the same one the tests use into Players.
        Return Member(Of Button())(form, team & "PlayerButton")(player)
    End Function

    ''' <summary>Right-clicks a player's button (WM_CONTEXTMENU, as Windows sends it) and picks an item the menu offers.</summary>
    Private Shared Sub ChooseFromMenu(form As Interchange.MatchForm, player As Integer, item As String, Optional team As String = "home")
        ' Home buttons are used unless another team is passed. The index matches Players, so index
        ' 4 is the button shown as "Player 5".
        Dim button = PlayerButton(form, player, team)
        ' 0x7B is WM_CONTEXTMENU, with the button handle as wParam. An lParam of -1 marks a
        ' keyboard-style request with no mouse point, so the menu opens at the control's default
        ' place.
        Dim rightClick = Message.Create(button.Handle, &H7B, button.Handle, New IntPtr(-1))
        ' WndProc is protected, so it is called through reflection with the test's binding flags.
        ' The control's own message handling then opens its menu, and the form's opening code
        ' decides which items are Available.
        button.GetType().GetMethod("WndProc", Members).Invoke(button, New Object() {rightClick})
        Dim menuItem = Member(Of ToolStripMenuItem)(form, item)
        ' The walk starts at the chosen item and climbs through its parents. A nested item such as
        ' PositionForwardContextItem only counts as offered when every menu above it is offered
        ' too.
        Dim offered As ToolStripItem = menuItem
        Do While offered IsNot Nothing
            ' The item's name is the assertion message, so a failure says which level of the menu
            ' was hidden.
            Assert.True(offered.Available, offered.Name)
            ' The top-level item has no OwnerItem, which ends the loop.
            offered = offered.OwnerItem
        Loop
        ' The item is clicked only after every level has been checked, so a test cannot act
        ' through an item the menu would not show.
        menuItem.PerformClick()
        ' The menu is closed so the next right-click opens it fresh and recomputes Available.
        Member(Of ContextMenuStrip)(form, "PlayerContextMenu").Close()
    End Sub

    ''' <summary>
    ''' Works like ChooseFromMenu on the home team, but only reports whether the item is offered and
    ''' clicks nothing.
    ''' </summary>
    Private Shared Function MenuOffers(form As Interchange.MatchForm, player As Integer, item As String) As Boolean
        Dim button = PlayerButton(form, player)
        Dim rightClick = Message.Create(button.Handle, &H7B, button.Handle, New IntPtr(-1))
        button.GetType().GetMethod("WndProc", Members).Invoke(button, New Object() {rightClick})
        ' The result is assigned to the function name, so the menu is closed below before the
        ' value is returned.
        MenuOffers = Member(Of ToolStripMenuItem)(form, item).Available
        Member(Of ContextMenuStrip)(form, "PlayerContextMenu").Close()
    End Function

    ''' <summary>The tables the report-viewer stand-in of the open report form shows, by data source name.</summary>
    Private Shared Function ReportRows(Of T As Form)() As Dictionary(Of String, DataGridView)
        ' Single fails when no form of that type is open, or more than one is, so each report form
        ' must be opened once per test.
        Dim report = Application.OpenForms.OfType(Of T).Single()
        ' The pause lets the report form fill its tables before they are read.
        Pump(50)
        ' The tables are keyed by their Name, so two tables with one name would make ToDictionary
        ' throw.
        Return Member(Of Microsoft.Reporting.WinForms.ReportViewer)(report, "MainReport").Tables.ToDictionary(Function(table) table.Name)
    End Function

    Private Shared Function Cell(table As DataGridView, row As Integer, column As String) As String
        ' FormattedValue is the text the grid shows, so the tests compare against displayed
        ' strings, not raw values.
        Return CStr(table.Rows(row).Cells(column).FormattedValue)
    End Function

    <Fact>
    Public Sub PlayerMenuAndPanelFlagInjuriesAlertsPositionsAndRotationGroups()
        ' Opens without opposition, so only the home team's buttons and players are used.
        Dim form = OpenInterchange()
        StartQuarter(form)
        Dim players = GlobalMatch.HomeTeam.Players

        ' Players 20 and 19 are bench players in this line-up (18 on the field, 4 on the bench).
        ChooseFromMenu(form, 20, "InjuredContextItem")
        ChooseFromMenu(form, 19, "IcedUpContextItem")
        ChooseFromMenu(form, 3, "ManualAlertContextItem")
        ChooseFromMenu(form, 3, "PositionForwardContextItem")
        ChooseFromMenu(form, 3, "RotationOrangeContextItem")
        ChooseFromMenu(form, 4, "AssessingContextItem")
        ChooseFromMenu(form, 5, "DisableAlertsContextItem")
        ' Injured and iced are kept apart on each player.
        Assert.Equal({MatchPlayerInjuryStatus.Injured, MatchPlayerInjuryStatus.Iced}, {players(20).InjuryStatus, players(19).InjuryStatus})
        ' Injuries keeps the order the flags were set: 20 before 19.
        Assert.Equal({20, 19}, GlobalMatch.HomeTeam.Injuries.Select(Function(injury) injury.Player.MatchID))
        ' Player 3's button shows the alert colour even after its position and rotation group
        ' changed, because those two do not change the back colour.
        Assert.Equal({ColourModule.InjuryColour, ColourModule.IcedColour, ColourModule.AlertColour, ColourModule.AssessingColour},
                     {PlayerButton(form, 20).BackColor, PlayerButton(form, 19).BackColor, PlayerButton(form, 3).BackColor, PlayerButton(form, 4).BackColor})
        Assert.Equal({"Forward", "Orange"}, {players(3).Settings.Position, players(3).Settings.RotationColour.Name})
        ' The rotation group is drawn as the border of the button, not its fill.
        Assert.Equal(Drawing.Color.Orange, PlayerButton(form, 3).FlatAppearance.BorderColor)
        Assert.True(players(5).Settings.DisableAlerts)

        ' The player panel of a field player: warning, alert and ready-to-go times for this quarter,
        ' all quarters and all players; its status and rotation group boxes.
        ClickPlayer(form, 6)
        ' A field player's status box offers only Normal and Assessing.
        Assert.Equal({"Normal", "Assessing"}, Member(Of ComboBox)(form, "HomePlayerPanelStatusComboBox").Items.Cast(Of String))
        ' "05:00" is read as minutes and seconds, so it becomes 300 seconds.
        Member(Of MaskedTextBox)(form, "HomePlayerPanelWarningTextBox").Text = "05:00"
        ' A single press of the up button leaves the alert at 30 seconds, as the assertion below
        ' shows.
        Press(form, "HomePlayerPanelAlertUpButton")
        ' Apply writes only the current quarter, so Quarter(2) stays at 0.
        Press(form, "HomePlayerPanelApplyButton")
        Assert.Equal({300, 30, 0}, {players(6).Settings.Quarter(1).FieldWarning, players(6).Settings.Quarter(1).FieldAlert, players(6).Settings.Quarter(2).FieldWarning})
        ClickPlayer(form, 6)
        ' Apply Quarter copies the panel's times to the player's other quarters, which is why
        ' Quarter(4) now reads 300.
        Press(form, "HomePlayerPanelApplyQuarterButton")
        Assert.Equal(300, players(6).Settings.Quarter(4).FieldWarning)
        ClickPlayer(form, 6)
        Member(Of MaskedTextBox)(form, "HomePlayerPanelBenchTextBox").Text = "02:00"
        ' Apply Player sends the bench time "02:00" (120 seconds) to every player and quarter;
        ' quarter 3 is checked for all 22.
        Press(form, "HomePlayerPanelApplyPlayerButton")
        Assert.All(players, Sub(player) Assert.Equal(120, player.Settings.Quarter(3).ReadyToGo))
        ClickPlayer(form, 6)
        ' The combo index is used as the enum value, so the items must stay in the enum's order.
        ' Picking a status or group takes effect at once, with no Apply.
        Member(Of ComboBox)(form, "HomePlayerPanelStatusComboBox").SelectedIndex = MatchPlayerInjuryStatus.Assessing
        Member(Of ComboBox)(form, "HomePlayerPanelRotationGroupComboBox").SelectedItem = "Red"
        Assert.Equal(MatchPlayerInjuryStatus.Assessing, players(6).InjuryStatus)
        Assert.Equal(Drawing.Color.Red, players(6).Settings.RotationColour)
    End Sub

    <Fact>
    Public Sub GoalsWithTheGoalCheckAndUndoOfGoalsRotationInjuryAndQuarterStart()
        Dim form = OpenInterchange()
        ' The goal check is switched on before the quarter, so the goal below asks about a recent
        ' rotation.
        Press(form, "GoalCheckSystemMenuItem")
        StartQuarter(form)
        Dim players = GlobalMatch.HomeTeam.Players
        ChooseFromMenu(form, 20, "InjuredContextItem")
        ClickPlayer(form, 4)
        ' Clicking 4 then 19 swaps them: 4 goes to the bench and 19 onto the field.
        ClickPlayer(form, 19)
        Assert.Equal({MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Field}, {players(4).Status, players(19).Status})

        ' Player 4 was on the field in the lead up, so the goal is credited to him, not to 19.
        Answer(DialogResult.OK, DialogResult.Yes)
        Press(form, "HomeGoalButton")
        ' Prompts name the player as "Player " plus index + 1, so players(4) appears as "Player
        ' 5".
        Assert.Contains("LanmeRel: Was [Player 5] on the field during the lead up to the goal?", Answered)
        ' The away goal counts against the home players on the field now (19 and 0), not against
        ' 4, who is on the bench.
        Press(form, "AwayGoalButton")
        Assert.Equal({1, 0, 1}, {players(4).Quarter(1).GoalsFor, players(19).Quarter(1).GoalsFor, players(0).Quarter(1).GoalsFor})
        Assert.Equal({0, 1, 1}, {players(4).Quarter(1).GoalsAgainst, players(19).Quarter(1).GoalsAgainst, players(0).Quarter(1).GoalsAgainst})
        ' Each goal button reads the team name followed by its quarter goal count in brackets.
        Assert.Equal("Adelaide Goal [1]", Member(Of ToolStripButton)(form, "HomeGoalButton").Text)
        Assert.Equal("Brisbane Lions Goal [1]", Member(Of ToolStripButton)(form, "AwayGoalButton").Text)

        ' Undo unwinds in reverse order: the two goals, then the rotation, then the injury, then
        ' the quarter start.
        Press(form, "UndoButton")
        Press(form, "UndoButton")
        Assert.Empty(GlobalMatch.HomeTeam.Quarter(1).GoalList)
        Assert.Equal({0, 0}, {players(4).Quarter(1).GoalsFor, players(19).Quarter(1).GoalsAgainst})
        Assert.Equal("Adelaide Goal [0]", Member(Of ToolStripButton)(form, "HomeGoalButton").Text)
        Press(form, "UndoButton")
        ' Undoing the rotation puts both players back and takes the quarter's rotation count back
        ' to 0.
        Assert.Equal({MatchPlayer.MatchPlayerStatus.Field, MatchPlayer.MatchPlayerStatus.Bench}, {players(4).Status, players(19).Status})
        Assert.Equal(0, GlobalMatch.HomeTeam.Quarter(1).Rotations)
        Press(form, "UndoButton")
        Assert.Equal(MatchPlayerInjuryStatus.Unassigned, players(20).InjuryStatus)
        Assert.Empty(GlobalMatch.HomeTeam.Injuries)
        ' The fifth undo reaches the quarter start. The goal-check switch was never on the undo
        ' stack, and the button is now disabled because nothing is left to undo.
        Press(form, "UndoButton")
        Assert.Equal(0, GlobalMatch.CurrentQuarter)
        Assert.False(GlobalMatch.InProgress)
        Assert.False(Member(Of ToolStripButton)(form, "UndoButton").Enabled)
    End Sub

    <Fact>
    Public Sub MenuChoicesHelpScreensAndInterchangeSettingsAreKept()
        Dim form = OpenInterchange()
        ' Each menu item is pressed once, which flips that choice from its current state.
        For Each item In {"DisplayNumberMenuItem", "DisplayFirstNameMenuItem", "ShowPlayerPanelsMenuItem", "ShowFieldPositionsMenuItem", "InverseFieldColoursMenuItem",
                          "FieldDragMenuItem", "WarningAlertSystemMenuItem", "GoalCheckSystemMenuItem", "RotationSwitchSystemMenuItem"}
            Press(form, item)
        Next
        Assert.Equal("1 Player 1", PlayerButton(form, 0).Text)
        ' The handler is registered before the menu press that opens the dialog, so it can fill in
        ' the dialog and close it with OK.
        WhenShown(Of Interchange.RotationsSpeedForm)(Sub(dialog)
                                                        Member(Of NumericUpDown)(dialog, "QuarterLengthUpDown").Value = 25
                                                        Press(dialog, "OkButton")
                                                    End Sub)
        Press(form, "RotationSpeedMenuItem")
        WhenShown(Of Interchange.GoalCheckForm)(Sub(dialog)
                                                   Assert.StartsWith("Goal Check", dialog.Text)
                                                   Member(Of NumericUpDown)(dialog, "LengthUpDown").Value = 45
                                                   Press(dialog, "OkButton")
                                               End Sub)
        Press(form, "GoalCheckHelpMenuItem")
        WhenShown(Of Interchange.SettingsForm)(Sub(dialog)
                                                  Member(Of NumericUpDown)(dialog, "SpeedAlertUpDown").Value = 9.5D
                                                  ' The third colour in the list is selected and moved
                                                  ' up one place, giving the order checked at the end.
                                                  Member(Of ListBox)(dialog, "ColourListBox").SelectedIndex = 2
                                                  Press(dialog, "ColourUpButton")
                                                  Press(dialog, "OkButton")
                                              End Sub)
        Press(form, "SettingsMenuItem")
        ' The match form is closed so the settings can also be changed from the Match List.
        form.Close()

        ' Match List > Edit > Interchange Settings, back to the Match List on OK.
        Press(Global.LanmeRel.My.MyProject.Forms.MatchListForm, "InterchangeSettingsMenuItem")
        ' Only one settings form may be open here, or Single fails.
        Dim settings = Application.OpenForms.OfType(Of Interchange.SettingsForm).Single()
        Member(Of NumericUpDown)(settings, "QuarterWarningUpDown").Value = 12
        Member(Of CheckBox)(settings, "MatchReportCheckBox").Checked = True
        Press(settings, "OkButton")
        ' OK on the settings opened from the Match List leaves the Match List showing.
        Assert.True(Application.OpenForms.OfType(Of MatchListForm).Single().Visible)

        ' The settings in memory are dropped and read back, so the checks below see only what was
        ' saved.
        GlobalSettings = Nothing
        LoadSettings()
        Dim saved = GlobalSettings.Interchange
        Assert.Equal(5, GlobalSettings.PlayerNameDisplayMode)
        ' Every toggle pressed earlier was saved. The alert system reads False after its press,
        ' and the other six read True.
        Assert.Equal({True, True, True, True, False, True, True}, {saved.HidePlayerPanel, saved.HidePositionLabels, saved.InvertFieldColours, saved.LockFieldDrag, saved.AlertSystem, saved.GoalCheckSystem, saved.RotationSwitchSystem})
        ' The quarter and goal-check lengths set in dialogs from the match form, and the quarter
        ' warning set from the Match List, all reach the same saved settings.
        Assert.Equal({25, 45, 12}, {GlobalSettings.QuarterLength, saved.GoalCheckLength, saved.QuarterWarning})
        Assert.Equal(9.5D, saved.SpeedAlert)
        Assert.Equal({"Blue", "Orange", "Green"}, saved.RotationColourPriority.Take(3))
        Assert.True(GlobalSettings.MatchReportAtInterval)
    End Sub

    <Fact>
    Public Sub ReportScreensShowRowsComputedFromTheMatch()
        Dim form = OpenInterchange()
        StartQuarter(form)
        ' About two seconds pass before the rotation, so each player's spells have length in the
        ' reports.
        Pump(2100)
        ClickPlayer(form, 4)
        ClickPlayer(form, 19)
        Press(form, "HomeGoalButton")
        ' About a second passes after the goal before the reports are opened.
        Pump(1100)

        Press(form, "MatchReportMenuItem")
        ' The match report has one row per player: 22.
        Assert.Equal(22, ReportRows(Of Interchange.MatchReportForm)()("MatchReport").Rows.Count)
        Press(form, "DetailedMatchReportMenuItem")
        Assert.Equal(22, ReportRows(Of Interchange.DetailedMatchReportForm)()("DetailedMatchReport").Rows.Count)
        Press(form, "GoalReportMenuItem")
        ' A line for each player on the field at the goal, beside the bench (player 5 just went off).
        Dim goals = ReportRows(Of Interchange.GoalReportForm)()("GoalList")
        ' The goal list has a row for each of the 18 players on the field at the goal, each
        ' carrying the bench name beside it.
        Assert.Equal({"18", "Adelaide", "5 5"}, {CStr(goals.Rows.Count), Cell(goals, 0, "Team"), Cell(goals, 0, "BenchName")})
        Press(form, "PositionMatchReportMenuItem")
        Assert.Equal(7, ReportRows(Of Interchange.PositionReportForm)()("PositionBackReport").Rows.Count)
        Press(form, "ProjectsReportMenuItem")
        Assert.Equal(22, ReportRows(Of Interchange.ProjectionsReportForm)()("Projections").Rows.Count)
        Press(form, "RotationsReportMenuItem")
        Dim rotations = ReportRows(Of Interchange.RotationsReportForm)()("Q1Rotations")
        ' The quarter 1 table holds the single rotation: players(4), shown as "Player 5", off and
        ' players(19), shown as "Player 20", on.
        Assert.Equal({"1", "Player 5", "Player 20"}, {CStr(rotations.Rows.Count), Cell(rotations, 0, "OffName"), Cell(rotations, 0, "OnName")})
        Press(form, "RotationBreakdownReportMenuItem")
        Assert.Equal(24, ReportRows(Of Interchange.RotationBreakdownReportForm)()("RotationBreakdown").Rows.Count)
        ' Player 4's spells: on the field, then on the bench after the rotation.
        ChooseFromMenu(form, 4, "PlayerReportContextItem")
        Dim spells = ReportRows(Of Interchange.PlayerMatchReportForm)()("Q1Rotation")
        ' Player 4's spells are listed in time order: the field spell first, then the bench spell
        ' after the rotation.
        Assert.Equal({"Field", "Bench"}, {Cell(spells, 0, "Status"), Cell(spells, 1, "Status")})

        ' The season reports read the year's saved matches from the Match List; a second match,
        ' not started, adds a round to each player's row.
        form.Close()
        ' A second match is made, opened and closed without starting, so the season now holds two
        ' saved matches for Adelaide.
        OpenInterchange().Close()
        Dim matchList = Global.LanmeRel.My.MyProject.Forms.MatchListForm
        Press(matchList, "InterchangeSeasonReportMenuItem")
        Dim season = Application.OpenForms.OfType(Of Interchange.SeasonTeamReportForm).Single()
        ' The season form exposes its combo boxes directly, and year, league and team are set
        ' before Generate.
        season.YearComboBox.SelectedItem = Now.Year.ToString
        season.LeagueComboBox.SelectedItem = "AFL"
        season.TeamComboBox.SelectedItem = "Adelaide"
        season.GenerateButton.PerformClick()
        Dim teamRows = ReportRows(Of Interchange.SeasonTeamReportForm)()
        ' Q1Report has a row per match: 1 rotation in the played match and 0 in the unstarted one.
        Assert.Equal({"1", "0"}, {Cell(teamRows("Q1Report"), 0, "Rotations"), Cell(teamRows("Q1Report"), 1, "Rotations")})
        Assert.Equal(22 * (2 + 2), teamRows("PlayerMatrix").Rows.Count)
        Press(matchList, "InterchangePlayerReportMenuItem")
        Dim seasonPlayer = Application.OpenForms.OfType(Of Interchange.SeasonPlayerReportForm).Single()
        ' The player list shows each player as last name, comma, first name. The player with
        ' LastName "4" is listed as "4, Player".
        For Each choice In {({"YearComboBox", Now.Year.ToString}), ({"LeagueComboBox", "AFL"}), ({"TeamComboBox", "Adelaide"}), ({"PlayerComboBox", "4, Player"})}
            Member(Of ToolStripComboBox)(seasonPlayer, choice(0)).SelectedItem = choice(1)
        Next
        Press(seasonPlayer, "GenerateButton")
        ' The player season report has one row for each of the two saved matches.
        Assert.Equal(2, ReportRows(Of Interchange.SeasonPlayerReportForm)()("PlayerSeasonMatchReport").Rows.Count)
        ' A match with the player on the away side has its row too.
        Dim player = GlobalMatch.HomeTeam.Players.Single(Function(p) p.LastName = "4")
        ' The new match shares the date, so it falls in the same year. Its title is "Away", which
        ' gives it its own match file.
        GlobalMatch = New Match With {.League = "AFL", .MatchDate = GlobalMatch.MatchDate, .Title = "Away"}
        GlobalMatch.AwayTeam.Players.Add(player)
        ' Saving writes the third match to the year's files, so Generate now finds three.
        SaveMatch()
        Press(seasonPlayer, "GenerateButton")
        Assert.Equal(3, ReportRows(Of Interchange.SeasonPlayerReportForm)()("PlayerSeasonMatchReport").Rows.Count)
    End Sub
    <Fact>
    Public Sub InjuryFlagsStartATeamEventOnlyAcrossInjuredAndUndoFoldsOnlyThose()
        Dim form = OpenInterchange()
        StartQuarter(form)
        Dim team = GlobalMatch.HomeTeam
        ' The count is read each time the function is called, so each assertion sees the events
        ' made so far.
        Dim events = Function() team.Quarter(1).Events.Count

        ' Assessing leaves the bench as it is; injured or iced takes the player out of it.
        ChooseFromMenu(form, 20, "AssessingContextItem")
        ' The single event comes from the quarter start. Assessing adds none and leaves 4 on the
        ' active bench.
        Assert.Equal({1, 4}, {events(), team.ActiveBenchCount})
        ChooseFromMenu(form, 20, "InjuredContextItem")
        ' Injured takes player 20 off the active bench, and that change adds a team event.
        Assert.Equal({2, 3}, {events(), team.ActiveBenchCount})
        ChooseFromMenu(form, 20, "IcedUpContextItem")
        ' Going from injured to iced leaves the bench unchanged, so no event is added, but a
        ' second injury entry is recorded.
        Assert.Equal({2, 3}, {events(), team.ActiveBenchCount})
        Assert.Equal(2, team.Injuries.Count)

        Press(form, "UndoButton")
        ' Undoing iced drops only its injury entry. The event count stays at 2 because iced made
        ' no event.
        Assert.Equal({MatchPlayerInjuryStatus.Injured, 2, 1}, {team.Players(20).InjuryStatus, events(), team.Injuries.Count})
        Press(form, "UndoButton")
        ' Undoing injured removes both its event and its injury entry.
        Assert.Equal({MatchPlayerInjuryStatus.Assessing, 1, 0}, {team.Players(20).InjuryStatus, events(), team.Injuries.Count})
        Press(form, "UndoButton")
        ' Undoing assessing leaves the quarter start's event in place.
        Assert.Equal({MatchPlayerInjuryStatus.Unassigned, 1}, {team.Players(20).InjuryStatus, events()})
        ' Each flag wrote a timeline entry after the quarter's first; undo took them back.
        Assert.Single(team.Players(20).Quarter(1).Timeline)
    End Sub

    <Fact>
    Public Sub SubstitutesFollowTheMatchRules()
        ' The substitute rule starts the last listed player, index 21, as the substitute.
        Dim form = OpenInterchange(matchRule:="SubstituteCheckBox")
        Dim players = GlobalMatch.HomeTeam.Players
        Assert.Equal(MatchPlayer.MatchPlayerStatus.Substitute, players(21).Status)
        ' The Interchange item is not offered to this player outside practice matches.
        Assert.False(MenuOffers(form, 20, "InterchangeContextItem"))
        ChooseFromMenu(form, 20, "SubstituteContextItem")
        Assert.Equal(MatchPlayer.MatchPlayerStatus.Substitute, players(20).Status)
        ' A second choice of the item toggles player 20 back to the bench, which is allowed before
        ' play starts.
        ChooseFromMenu(form, 20, "SubstituteContextItem")
        Assert.Equal(MatchPlayer.MatchPlayerStatus.Bench, players(20).Status)

        ' Once play starts, a substitute comes on only after the question, and the player he
        ' replaces is substituted.
        StartQuarter(form)
        ' Once the quarter starts, the menu no longer offers the substitute choice.
        Assert.False(MenuOffers(form, 20, "SubstituteContextItem"))
        ' The queued Cancel answers the question on the first try, so the swap is dropped and both
        ' players keep their status.
        Answer(DialogResult.Cancel)
        ClickPlayer(form, 21)
        ClickPlayer(form, 5)
        Assert.Equal({MatchPlayer.MatchPlayerStatus.Substitute, MatchPlayer.MatchPlayerStatus.Field}, {players(21).Status, players(5).Status})
        ' The second try has no Cancel queued, and the substitute comes on.
        ClickPlayer(form, 21)
        ClickPlayer(form, 5)
        Assert.Equal({MatchPlayer.MatchPlayerStatus.Field, MatchPlayer.MatchPlayerStatus.Substitute}, {players(21).Status, players(5).Status})
        ' The player replaced by a substitute is marked as substituted and takes the substituted
        ' colour.
        Assert.True(players(5).IsSubstituted)
        Assert.Equal(ColourModule.SubstitutedColour, PlayerButton(form, 5).BackColor)
    End Sub

    <Fact>
    Public Sub PracticeMatchesMovePlayersFromTheMenu()
        ' The practice rule lets the menu move a player between field and bench directly.
        Dim form = OpenInterchange(matchRule:="PracticeCheckBox")
        ChooseFromMenu(form, 20, "InterchangeContextItem")
        ChooseFromMenu(form, 2, "InterchangeContextItem")
        Assert.Equal({MatchPlayer.MatchPlayerStatus.Field, MatchPlayer.MatchPlayerStatus.Bench}, {GlobalMatch.HomeTeam.Players(20).Status, GlobalMatch.HomeTeam.Players(2).Status})
        ' Moving one player on and one off keeps 18 on the field.
        Assert.Equal(18, GlobalMatch.HomeTeam.Players.Where(Function(player) player.Status = MatchPlayer.MatchPlayerStatus.Field).Count)

        ' With 12 on the bench no starter joins them, but one of them can still go on.
        For Each player In {0, 1, 3, 4, 5, 6, 7, 8}
            ChooseFromMenu(form, player, "InterchangeContextItem")
        Next
        ' Player 9 would be the thirteenth bench player, so he stays on the field and a message is
        ' shown.
        ChooseFromMenu(form, 9, "InterchangeContextItem")
        ' A bench player can still go on once the bench is full.
        ChooseFromMenu(form, 0, "InterchangeContextItem")
        Assert.Equal({MatchPlayer.MatchPlayerStatus.Field, MatchPlayer.MatchPlayerStatus.Field}, {GlobalMatch.HomeTeam.Players(9).Status, GlobalMatch.HomeTeam.Players(0).Status})
        Assert.Single(Answered, Function(a) a.Contains("Maximum bench players (12) reached"))
    End Sub

    <Fact>
    Public Sub GoalCheckAsksOnlyAboutRotationsWithinItsLength()
        Dim form = OpenInterchange()
        WhenShown(Of Interchange.GoalCheckForm)(Sub(dialog)
                                                   ' A goal-check length of 1 second makes the rotation
                                                   ' below old by the time of the goal.
                                                   Member(Of NumericUpDown)(dialog, "LengthUpDown").Value = 1
                                                   Press(dialog, "OkButton")
                                               End Sub)
        Press(form, "GoalCheckHelpMenuItem")
        Press(form, "GoalCheckSystemMenuItem")
        StartQuarter(form)
        Dim players = GlobalMatch.HomeTeam.Players
        ClickPlayer(form, 4)
        ClickPlayer(form, 19)
        ' The clock reaches second 2, past the 1-second length since the rotation at the start of
        ' the quarter.
        WaitForClock(2)
        Press(form, "HomeGoalButton")
        Assert.DoesNotContain(Answered, Function(text) text.Contains("lead up"))
        ' With no question asked, the goal goes to the player on the field now: 19, not 4.
        Assert.Equal({0, 1}, {players(4).Quarter(1).GoalsFor, players(19).Quarter(1).GoalsFor})

        ' Answering No keeps the goal with the players on the field now.
        ClickPlayer(form, 19)
        ClickPlayer(form, 4)
        Answer(DialogResult.OK, DialogResult.No)
        Press(form, "HomeGoalButton")
        Assert.Contains(Answered, Function(text) text.Contains("lead up"))
        ' Answering No leaves the goal with player 4, who is now on the field. Player 19 keeps the
        ' goal from before.
        Assert.Equal({1, 1}, {players(4).Quarter(1).GoalsFor, players(19).Quarter(1).GoalsFor})
    End Sub

    <Fact>
    Public Sub AlertsColourPlayersByTheirTimesUnlessDisabledOrSwitchedOff()
        Dim form = OpenInterchange()
        StartQuarter(form)
        ClickPlayer(form, 2)
        ' The warning is at 1 second, the alert at 3 seconds and the bench ready-to-go time at 1
        ' second.
        Member(Of MaskedTextBox)(form, "HomePlayerPanelWarningTextBox").Text = "00:01"
        Member(Of MaskedTextBox)(form, "HomePlayerPanelAlertTextBox").Text = "00:03"
        Member(Of MaskedTextBox)(form, "HomePlayerPanelBenchTextBox").Text = "00:01"
        ' Apply Player gives these times to every player, including those not clicked.
        Press(form, "HomePlayerPanelApplyPlayerButton")
        ChooseFromMenu(form, 3, "DisableAlertsContextItem")
        ChooseFromMenu(form, 20, "ManualAlertContextItem")

        ' At second 1, player 2 on the field shows the warning, player 3 stays plain because his
        ' alerts are off, bench player 19 is ready to go, and player 20 shows his manual alert.
        WaitForClock(1)
        Assert.Equal({ColourModule.WarningColour, ColourModule.FieldColour, ColourModule.ReadyToGoColour, ColourModule.AlertColour},
                     {PlayerButton(form, 2).BackColor, PlayerButton(form, 3).BackColor, PlayerButton(form, 19).BackColor, PlayerButton(form, 20).BackColor})
        WaitForClock(3)
        ' At second 3, player 2 reaches his alert time.
        Assert.Equal(ColourModule.AlertColour, PlayerButton(form, 2).BackColor)

        ' Switching the warning and alert system off returns every button to plain field or bench
        ' colours, manual alert included.
        Press(form, "WarningAlertSystemMenuItem")
        WaitForClock(4)
        Assert.Equal({ColourModule.FieldColour, ColourModule.BenchColour, ColourModule.BenchColour},
                     {PlayerButton(form, 2).BackColor, PlayerButton(form, 19).BackColor, PlayerButton(form, 20).BackColor})
    End Sub
End Class

Imports System.Runtime.Serialization.Formatters.Binary
Imports FTReports.FootyStat
Imports LanmeRel.FootyStat

''' <summary>
''' The FootyStat jobs: from the Match List, a new match of the bundled AFL league opened in FootyStat
''' through the selector; and the FootyStat settings. Then the rules the grids rest on.
''' </summary>
Public Class FootyStatJobTests
    Inherits ProgramTest

#Region "Helpers"

    ''' <summary>
    ''' Controls.Find searches every nested container, and Single throws when the name matches no
    ''' control or more than one, so a name reused at two depths fails the test instead of quietly
    ''' picking one.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>A menu or tool strip item of the form, at any depth.</summary>
    Private Shared Function Item(form As Form, name As String) As ToolStripItem
        ' The search starts from each ToolStrip placed directly on the form, which includes menu
        ' and status strips because they derive from ToolStrip. The items are flattened through
        ' Items. First throws when no item has the name; when names repeat, the parent wins over
        ' its children.
        Return Items(form.Controls.OfType(Of ToolStrip).SelectMany(Function(strip) strip.Items.Cast(Of ToolStripItem))).First(Function(i) i.Name = name)
    End Function

    Private Shared Function Items(list As IEnumerable(Of ToolStripItem)) As IEnumerable(Of ToolStripItem)
        ' Each item yields itself, then its drop-down items, recursively. For an item with no
        ' drop-down, TryCast gives Nothing and ?. gives Nothing. If then substitutes an empty
        ' array, which ends the recursion at that item.
        Return list.SelectMany(Function(i) {i}.Concat(Items(If(TryCast(i, ToolStripDropDownItem)?.DropDownItems.Cast(Of ToolStripItem), {}))))
    End Function

    ''' <summary>Picks FootyStat in the match selector.</summary>
    Private Shared Function ChooseFootyStat() As MatchForm
        Choose("FootyStat")
        ' The form is read back from FootyStatFormThread after the selector choice has been made.
        Return FootyStatFormThread
    End Function

    ''' <summary>
    ''' New match of the bundled AFL league recording the opposition: the first 22 home players and
    ''' the last 22 away ones (so the two sides' numbers differ), opened in FootyStat.
    ''' </summary>
    Private Shared Function OpenNewMatch() As MatchForm
        Dim forms = LanmeRel.My.MyProject.Forms
        forms.MatchListForm.Show()
        ' The new-match flow starts from the Match List's New button, so the Match List must be
        ' shown first.
        Find(Of Button)(forms.MatchListForm, "NewButton").PerformClick()
        ' The callback receives the player-selection dialog and adds the away side. Different
        ' players on each side give different numbers, so a cell tagged by team and index can't be
        ' satisfied by the wrong side.
        NewMatch("AFL", {"HomeListView"}, {"RecordOppositionStatisticsCheckBox"},
                 Sub(selectPlayers)
                     Dim away = Find(Of ListView)(selectPlayers, "AwayListView")
                     For i As Integer = 0 To 21
                         ' Count - 22 + i runs over the last 22 indexes. With 30 away players that
                         ' is 8 to 29. Fewer than 22 players would give a negative index and
                         ' throw.
                         away.Items(away.Items.Count - 22 + i).Checked = True
                     Next
                 End Sub)
        Return ChooseFootyStat()
    End Function

    ''' <summary>Home (or away) player i's button; -1 is the team button.</summary>
    Private Shared Function Player(form As MatchForm, team As String, i As Integer) As Control
        Dim box = If(team = "Home", form.HomePlayersGroupBox, form.AwayPlayersGroupBox)
        ' Index 0 of the inner panel is the team button and the players follow it, so i + 1 maps
        ' player 0 to index 1 and i = -1 to the team button. This is why a side of 22 shows 23
        ' controls.
        Return box.Controls(0).Controls(i + 1)
    End Function

    Private Shared Function Stat(form As MatchForm, name As String) As Control
        ' Buttons are found by their text, so stat names must be unique. After a stat is renamed
        ' it must be looked up by its new name.
        Return form.StatisticsGroupBox.Controls(0).Controls.Cast(Of Control).Single(Function(button) button.Text = name)
    End Function

    Private Shared Sub Record(form As MatchForm, team As String, i As Integer, statName As String)
        ' The player is clicked before the stat, the same order the tests use with GoalButton and
        ' BehindButton.
        MouseClick(Player(form, team, i))
        MouseClick(Stat(form, statName))
    End Sub

    ''' <summary>The text of a grid cell: the player's row (or "Home"/"Away" totals) under the heading.</summary>
    Private Shared Function Cell(list As ListView, row As Object, heading As String) As String
        ' Equals(Object, Object) compares by value. A boxed Integer such as 0 therefore finds the
        ' player row tagged 0, and "Home" or "Away" finds the totals rows.
        Dim item = list.Items.Cast(Of ListViewItem).Single(Function(i) Equals(i.Tag, row))
        ' The column is found by its heading, and Single makes a repeated heading fail. Settings
        ' that rename a heading, such as T to TK, change the name the tests must use.
        Return item.SubItems(list.Columns.Cast(Of ColumnHeader).Single(Function(c) c.Text = heading).Index).Text
    End Function

    Private Shared Function History(form As MatchForm) As String()
        ' Sub-items 1 and 2 hold the stat and who it was credited to. The expected arrays in the
        ' tests show the newest entry listed first.
        Return form.HistoryListView.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & "|" & i.SubItems(2).Text).ToArray()
    End Function

    Private Shared Function Rows(Of T As HomeMatchReport)(source As BindingSource, stat As String) As String()
        ' DataSource is cast to List(Of T), so T must be the exact element type of the bound list.
        ' Rows with an empty Value are dropped. The results show a player row as its number, for
        ' example "1=1", and a totals row as its team, for example "Home=1".
        Return CType(source.DataSource, List(Of T)).Where(Function(r) r.Stat = stat AndAlso r.Value <> "").Select(Function(r) r.Team & r.Number & "=" & r.Value).ToArray()
    End Function

#End Region

#Region "Jobs"

    <Fact>
    Public Sub MatchScreenOpensWithButtonsGridsAndTheSettingsStatList()
        Dim form = OpenNewMatch()

        Assert.True(form.Visible)
        ' 23 controls: the team button plus 22 players.
        Assert.Equal(23, form.HomePlayersGroupBox.Controls(0).Controls.Count)
        Assert.Equal(23, form.AwayPlayersGroupBox.Controls(0).Controls.Count)
        ' Stat buttons appear in the same order as the settings' StatCollection.
        Assert.Equal(GlobalSettings.FootyStat.StatCollection.Select(Function(s) s.Name), form.StatisticsGroupBox.Controls(0).Controls.Cast(Of Control).Select(Function(b) b.Text))
        Dim stats = CType(form.StatisticsGroupBox.Controls(0), TableLayoutPanel)
        ' Every stat button must sit in one of the table's real columns, 0 to ColumnCount - 1.
        Assert.All(stats.Controls.Cast(Of Control), Sub(button) Assert.InRange(stats.GetColumn(button), 0, stats.ColumnCount - 1))
        For Each grid In {form.HomeCompareListView, form.AwayCompareListView, form.HomeTeamListView, form.HomePercenterListView}
            ' 24 rows: 22 players plus the Home and Away totals rows that Cell finds by tag.
            Assert.Equal(24, grid.Items.Count)
        Next
        ' These default headings fix the column indexes used in the Rules tests: # is 0, Player 1,
        ' K 2 and so on up to B 9.
        Assert.Equal({"#", "Player", "K", "HB", "D", "DE%", "M", "T", "G", "B"}, form.HomeCompareListView.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
        Assert.Empty(form.HistoryListView.Items)
        Assert.Equal("START MATCH", Item(form, "CurrentTimeLabel").Text)
    End Sub

    <Fact>
    Public Sub QuarterClockPausesResumesAndEndQuarterSavesTheMatch()
        Dim form = OpenNewMatch()
        Dim start = Item(form, "StartQuarterButton")

        start.PerformClick()
        Assert.Equal("End Quarter", start.Text)
        Assert.True(Stat(form, "Kick").Enabled)
        ' Timer ticks are not exact, so after 2300 ms the next check accepts any time of at least
        ' 2 seconds.
        Pump(2300)
        Assert.True(GlobalMatch.CurrentTime >= 2)
        Assert.Equal(String.Format("Current Time: {0} [Q1]", CalcMinutes(GlobalMatch.CurrentTime)), Item(form, "CurrentTimeLabel").Text)

        Item(form, "PauseQuarterButton").PerformClick()
        Dim paused As Integer = GlobalMatch.CurrentTime
        Pump(1200)
        ' While paused, the time stays frozen and stat buttons are disabled.
        Assert.Equal(paused, GlobalMatch.CurrentTime)
        Assert.False(Stat(form, "Kick").Enabled)
        Item(form, "PauseQuarterButton").PerformClick()
        ' Pausing and resuming each put a question to the user. Answered holds the prompts that
        ' were answered.
        Assert.Contains(Answered, Function(a) a.Contains("This will pause"))
        Assert.Contains(Answered, Function(a) a.Contains("This will resume"))

        WhenShown("ScoreboardForm")
        start.PerformClick()
        ' Ending the quarter shows exactly one form, the scoreboard.
        Assert.Equal({"ScoreboardForm"}, Shown)
        Assert.Equal("QUARTER TIME", Item(form, "CurrentTimeLabel").Text)
        Assert.Equal("Start Quarter", start.Text)
        ' The match file lives at the match directory, then the year, then the title plus the
        ' match file extension.
        Dim saved = LoadMatch(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year, GlobalMatch.Title & LanmeRel.My.Resources.MatchFileExtension))
        Assert.Equal(1, saved.CurrentQuarter)
        Assert.False(saved.InProgress)
        ' The saved file records quarter 1 as the current one, no longer in progress, with the
        ' quarter time as it was in memory.
        Assert.Equal(GlobalMatch.Quarter(1).Time, saved.Quarter(1).Time)
    End Sub

    <Fact>
    Public Sub StatsScoresStoppagesAndZonesAreRecordedAndSpaceClears()
        Dim form = OpenNewMatch()
        Item(form, "StartQuarterButton").PerformClick()

        Record(form, "Home", 0, "Kick")
        MouseClick(Player(form, "Home", 0)) : form.GoalButton.PerformClick()
        ' Player -1 is the away team button. The behind is credited to the team, and the history
        ' shows the team name.
        MouseClick(Player(form, "Away", -1)) : form.BehindButton.PerformClick()
        ' A stoppage has no player, so it is listed as "Stoppage". It also becomes the Region of
        ' the next stat, as the Handball assertion shows.
        form.ThrowInButton.PerformClick()
        ' The zone chosen here becomes the Zone of the next stat, "Adelaide 50".
        form.ZoneForwardButton.PerformClick()
        Record(form, "Away", 3, "Handball")
        ' Space clears the selected player. The Mark click that follows therefore records nothing,
        ' and no Mark appears in the history.
        Raise(form, "OnKeyDown", New KeyEventArgs(Keys.Space))
        MouseClick(Stat(form, "Mark"))

        ' Newest first. The Centre Bounce at the end comes from starting the quarter.
        Assert.Equal({"Handball|Player 12", "Boundary Throw In|Stoppage", "Behind|Brisbane Lions", "Goal|Player 1", "Kick|Player 1", "Centre Bounce|Stoppage"}, History(form))
        Dim handball = GlobalMatch.Quarter(1).Stats.Last()
        Assert.Equal({"Away", "Adelaide 50", "Boundary Throw In"}, {handball.Team, handball.Zone, handball.Region})
        Assert.Equal(1, GlobalMatch.HomeTeam.Quarter(1).Goals)
        Assert.Equal(1, GlobalMatch.AwayTeam.Quarter(1).Behinds)
        Assert.Equal({"1", "1", "1"}, {Cell(form.HomeCompareListView, 0, "K"), Cell(form.HomeCompareListView, 0, "G"), Cell(form.HomeCompareListView, "Home", "G")})
        ' The away side's behind shows in the Away totals row of both grids.
        Assert.Equal({"1", "1", "1"}, {Cell(form.AwayCompareListView, 3, "HB"), Cell(form.AwayCompareListView, "Away", "B"), Cell(form.HomeCompareListView, "Away", "B")})
    End Sub

    <Fact>
    Public Sub HistoryEditDeleteAndUndoUpdateTheGridsAndScore()
        Dim form = OpenNewMatch()
        Item(form, "StartQuarterButton").PerformClick()
        Record(form, "Home", 1, "Kick")
        Record(form, "Home", 2, "Mark")
        MouseClick(Player(form, "Home", 1)) : form.GoalButton.PerformClick()

        ' The goal becomes a behind, then the kick a Miscellaneous stat, which counts in no column.
        For Each change In {"Behind", "Miscellaneous"}
            ' The loop value is copied into a local that the dialog callback captures.
            Dim edit = change
            ' The history lists newest first: index 0 is the goal, 1 the mark and 2 the kick.
            form.HistoryListView.Items(If(edit = "Behind", 0, 2)).Selected = True
            WhenShown("EditStatForm", Sub(dialog)
                                          CType(dialog, EditStatForm).StatComboBox.Text = edit
                                          CType(dialog, EditStatForm).OkButton.PerformClick()
                                      End Sub)
            form.EditStatButton.PerformClick()
        Next
        Assert.Equal({0, 1}, {GlobalMatch.HomeTeam.Quarter(1).Goals, GlobalMatch.HomeTeam.Quarter(1).Behinds})
        ' Empty counts show as blank, not "0". Changing the kick to Miscellaneous also removes it
        ' from the team's disposals.
        Assert.Equal({"", "1", "", ""}, {Cell(form.HomeCompareListView, 1, "G"), Cell(form.HomeCompareListView, 1, "B"), Cell(form.HomeCompareListView, 1, "K"), Cell(form.HomeCompareListView, "Home", "D")})

        form.HistoryListView.Items(1).Selected = True
        ' Item 1 is player 2's mark, so deleting it blanks his M cell.
        form.DeleteStatButton.PerformClick()
        Assert.Equal("", Cell(form.HomeCompareListView, 2, "M"))
        Item(form, "UndoButton").PerformClick()
        Assert.Equal(0, GlobalMatch.HomeTeam.Quarter(1).Behinds)
        ' Undo removed the newest remaining entry, the behind, and did not bring back the deleted
        ' mark.
        Assert.Equal({"Miscellaneous|Player 2", "Centre Bounce|Stoppage"}, History(form))
        Assert.Equal("", Cell(form.HomeCompareListView, "Home", "B"))
    End Sub

    <Fact>
    Public Sub GridSortQuarterFilterAndViewChoicesAreKeptInSettings()
        Dim form = OpenNewMatch()
        Item(form, "StartQuarterButton").PerformClick()
        Record(form, "Home", 4, "Kick")
        Record(form, "Home", 4, "Kick")
        Record(form, "Home", 7, "Kick")

        ' Column 2 is K. Player 4 with 2 kicks sorts ahead of player 7 with 1.
        Raise(form.HomeCompareListView, "OnColumnClick", New ColumnClickEventArgs(2))
        Assert.Equal({4, 7}, form.HomeCompareListView.Items.Cast(Of ListViewItem).Take(2).Select(Function(i) CInt(i.Tag)))
        Find(Of TabControl)(form, "MainTabControl").SelectedIndex = 1
        ' The quarter button toggles. The first click leaves player 4's kicks blank, and the
        ' second brings back "2".
        form.Quarter1Button.PerformClick()
        Assert.Equal("", Cell(form.HomeCompareListView, 4, "K"))
        form.Quarter1Button.PerformClick()
        Assert.Equal("2", Cell(form.HomeCompareListView, 4, "K"))
        Item(form, "DisplayFirstNameMenuItem").PerformClick()
        ' Index 4 is the fifth player, hence "Player 5" once first names are shown.
        Assert.Equal("Player 5", Player(form, "Home", 4).Text)
        form.ShowAwayTeamMenuItem.PerformClick()
        Assert.True(form.PlayerSplitContainer.Panel1Collapsed)

        GlobalSettings = Nothing
        ' The settings are reloaded from disk, so these checks prove the choices were saved and
        ' not just held in memory.
        LoadSettings()
        Assert.Equal({2, 1, 4}, {GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty, GlobalSettings.FootyStat.HomeSettings.CompareGridSortOrder, GlobalSettings.PlayerNameDisplayMode})
        Assert.False(GlobalSettings.FootyStat.AwaySettings.ShowPlayers)
    End Sub

    <Fact>
    Public Sub ReportsShowTheComputedRowsAndPrintOpensThePrintDialog()
        Dim form = OpenNewMatch()
        Item(form, "StartQuarterButton").PerformClick()
        Record(form, "Home", 0, "Kick")
        Record(form, "Away", 0, "Kick")
        Record(form, "Away", 0, "Spoil")
        Record(form, "Away", 0, "Hitout")
        ' The away side holds the last 22 players, so its first player's number is read from the
        ' match rather than assumed.
        Dim awayNumber As String = GlobalMatch.AwayTeam.Players(0).Number

        form.CompareReportMenuItem.PerformClick()
        Dim compare = Application.OpenForms.OfType(Of CompareReportForm).Single()
        Assert.Equal({"1=1", "Home=1", "Away=1"}, Rows(Of HomeMatchReport)(compare.HomeMatchReportBindingSource, "K"))
        Assert.Equal({awayNumber & "=1", "Away=1", "Home=1"}, Rows(Of AwayMatchReport)(compare.AwayMatchReportBindingSource, "K"))
        WhenShown("DialogForm")
        compare.PrintMenuItem.PerformClick()
        Assert.Equal({"DialogForm"}, Shown)
        compare.Close()

        form.PercenterReportMenuItem.PerformClick()
        compare = Application.OpenForms.OfType(Of CompareReportForm).Single()
        Assert.Equal({awayNumber & "=1", "Away=1"}, Rows(Of AwayMatchReport)(compare.AwayMatchReportBindingSource, "SP"))
        compare.Close()

        form.AwayReportMenuItem.PerformClick()
        Dim team = Application.OpenForms.OfType(Of TeamReportForm).Single()
        ' The team report binds both Home and Away reports through HomeMatchReportBindingSource.
        ' The away hitout appears here as the player row plus the Away total.
        Assert.Equal({awayNumber & "=1", "Away=1"}, Rows(Of HomeMatchReport)(team.HomeMatchReportBindingSource, "HO"))
        team.Close()
        form.HomeReportMenuItem.PerformClick()
        team = Application.OpenForms.OfType(Of TeamReportForm).Single()
        ' In the Home report only the opposition total row carries the away hitout.
        Assert.Equal({"Away=1"}, Rows(Of HomeMatchReport)(team.HomeMatchReportBindingSource, "HO"))
    End Sub

    <Fact>
    Public Sub ChangePlayersThenCloseSavesAndReopeningShowsTheSameStats()
        Dim form = OpenNewMatch()
        Item(form, "ChangePlayersButton").PerformClick()
        Dim players = Application.OpenForms.OfType(Of SelectPlayersForm).Single()
        ' Unchecking the first home player leaves 21 players, plus the team button: 22 controls.
        Find(Of ListView)(players, "HomeListView").Items(0).Checked = False
        Find(Of Button)(players, "OkButton").PerformClick()
        ' After OK the selector appears again, so FootyStat has to be chosen again.
        form = ChooseFootyStat()
        Assert.Equal(22, form.HomePlayersGroupBox.Controls(0).Controls.Count)
        Item(form, "StartQuarterButton").PerformClick()
        ' Players can't be changed once a quarter has started.
        Assert.False(Item(form, "ChangePlayersButton").Visible)
        Record(form, "Home", 0, "Kick")
        Dim before = History(form)

        Item(form, "ExitMenuItem").PerformClick()
        Dim list = Application.OpenForms.OfType(Of MatchListForm).Single()
        Find(Of TabControl)(list, "MatchTabControl").SelectedTab.Controls.OfType(Of ListView).Single().Items(0).Selected = True
        Find(Of Button)(list, "OpenButton").PerformClick()
        form = ChooseFootyStat()

        Assert.Equal(before, History(form))
        Assert.Equal("1", Cell(form.HomeCompareListView, 0, "K"))
        Assert.Equal(21, GlobalMatch.HomeTeam.Players.Count)
        ' With the first player dropped, the side now starts at "Player 2".
        Assert.Equal("Player 2", GlobalMatch.HomeTeam.Players(0).FullName(4, False))
        ' A match reopened in mid-quarter comes back paused.
        Assert.Equal("Resume Quarter", Item(form, "PauseQuarterButton").Text)
    End Sub

    <Fact>
    Public Sub SettingsStatisticsAndColumnsReachANewMatch()
        Dim forms = LanmeRel.My.MyProject.Forms
        forms.MatchListForm.Show()
        Item(forms.MatchListForm, "FootyStatSettingsMenuItem").PerformClick()
        Dim settings = Application.OpenForms.OfType(Of SettingsForm).Single()
        ' The buttons are read again on each call because settings changes rebuild the panel.
        Dim buttons = Function() settings.StatisticPanel.Controls(0).Controls.Cast(Of Control).ToList()

        ' A new statistic with white text, then renamed: its text stays white.
        settings.StatisticAddButton.PerformClick()
        settings.StatisticNameTextBox.Text = "Goal Assist"
        settings.StatisticTypeOtherRadioButton.PerformClick()
        settings.StatisticInfluencePositiveRadioButton.PerformClick()
        settings.StatisticForeColourPanel.BackColor = Drawing.Color.White
        settings.StatisticApplyButton.PerformClick()
        ' The default statistics use IDs 0 to 15, so the new one gets 16.
        Assert.Equal(16, GlobalSettings.FootyStat.StatCollection.Last().ID)
        MouseClick(buttons().Last())
        settings.StatisticNameTextBox.Text = "Goal Assists"
        settings.StatisticApplyButton.PerformClick()
        Assert.Equal(Drawing.Color.White, GlobalSettings.FootyStat.StatCollection.Last().ForeColour)

        ' Team grid: a column for it, moved up; the free against column deleted.
        Find(Of TabControl)(settings, "MainTabControl").SelectedIndex = 2
        settings.TeamGridAddButton.PerformClick()
        settings.TeamGridHeadingTextBox.Text = "GA"
        settings.TeamGridTypeComboBox.SelectedItem = "Statistic"
        settings.TeamGridStatisticComboBox.SelectedItem = "Goal Assists"
        settings.TeamGridApplyButton.PerformClick()
        ' The new column is added at index 7 and moved up to 6. Index 7 then holds the
        ' free-against column, which is deleted.
        settings.TeamGridListView.Items(7).Selected = True
        settings.TeamGridUpButton.PerformClick()
        settings.TeamGridListView.Items(7).Selected = True
        settings.TeamGridDeleteButton.PerformClick()
        ' Compare grid: the tackle column renamed.
        Find(Of TabControl)(settings, "MainTabControl").SelectedIndex = 1
        settings.CompareGridListView.Items(5).Selected = True
        settings.CompareGridHeadingTextBox.Text = "TK"
        settings.CompareGridApplyButton.PerformClick()
        ' Statistics: Kick deleted, Goal Assists moved up; the last one cannot move down.
        Find(Of TabControl)(settings, "MainTabControl").SelectedIndex = 0
        MouseClick(buttons().First())
        settings.StatisticDeleteButton.PerformClick()
        MouseClick(buttons().Last())
        ' Goal Assists moves up one place. The stat that now ends the list can't move down.
        settings.StatisticUpButton.PerformClick()
        MouseClick(buttons().Last())
        Assert.False(settings.StatisticDownButton.Enabled)
        settings.OkButton.PerformClick()

        Dim form = OpenNewMatch()
        Assert.Equal({"#", "Player", "CM", "HO", "CL", "I50", "R50", "FF", "GA"}, form.HomeTeamListView.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
        ' After Kick is deleted, the 16 stats are numbered again from 0 to 15. Goal Assists moves
        ' from the last index, 15, to 14.
        Assert.Equal(Enumerable.Range(0, 16), GlobalMatch.StatCollection.Select(Function(s) s.ID))
        Assert.Equal("Goal Assists", GlobalMatch.StatCollection(14).Name)
        Item(form, "StartQuarterButton").PerformClick()
        Record(form, "Home", 0, "Goal Assists")
        Record(form, "Home", 0, "Tackle")
        ' The K column still exists but stays blank, because Kick is no longer a statistic.
        Assert.Equal({"1", "1", ""}, {Cell(form.HomeTeamListView, 0, "GA"), Cell(form.HomeCompareListView, 0, "TK"), Cell(form.HomeCompareListView, 0, "K")})
    End Sub

#End Region

#Region "Rules"

    ''' <summary>A "Statistic" column counts its own stat; the other columns count the stat types they total.</summary>
    <Fact>
    Public Sub EachStatCountsInItsOwnColumnAndTheTotalsOfItsType()
        GlobalMatch = New Match()
        ' The statistics and their grid columns are built into the fresh Match, without any form.
        SetMatchStatistics()
        Dim columns = Function(name As String) GlobalMatch.StatCollection.Single(Function(s) s.Name = name)

        ' Compare grid: K HB D DE% M T G B at grid columns 2 to 9.
        Assert.Equal({2, 4, 5}, columns("Kick Clanger").GridCompareColumns)
        Assert.Equal({3, 4, 5}, columns("Handball").GridCompareColumns)
        Assert.Equal({6}, columns("Contested Mark").GridCompareColumns)
        Assert.Equal({2}, columns("Contested Mark").GridTeamColumns)
        Assert.Equal({7}, columns("Tackle").GridCompareColumns)
        ' A hitout adds to no compare column. It counts only in the team grid's HO column, index 3
        ' after #, Player and CM.
        Assert.Empty(columns("Hitout").GridCompareColumns)
        Assert.Equal({3}, columns("Hitout").GridTeamColumns)
        Assert.Equal({3, 5}, columns("Smother").GridPercenterColumns)
    End Sub

    ''' <summary>Efficiency cells show positive over all, per player and in both teams' total rows; undoing takes it back.</summary>
    <Fact>
    Public Sub EfficiencyIsPositiveOverAllAndUndoTakesItBack()
        Dim form = OpenNewMatch()
        Item(form, "StartQuarterButton").PerformClick()
        Record(form, "Home", 0, "Kick")
        Record(form, "Home", 0, "Handball Clanger")
        Record(form, "Home", 0, "Handball")
        Record(form, "Home", 0, "Hitout")

        ' Efficiency must agree in the player row and the Home totals row of both grids. D shows
        ' the number of disposals it divides by.
        Dim efficiency = Function() {Cell(form.HomeCompareListView, 0, "DE%"), Cell(form.HomeCompareListView, "Home", "DE%"), Cell(form.AwayCompareListView, "Home", "DE%"), Cell(form.HomeCompareListView, 0, "D")}
        Item(form, "UndoButton").PerformClick()
        ' Each undo removes the newest stat. After the hitout is undone, D is 3 and 2 of them are
        ' positive, giving 66: the figure is truncated, not rounded. Then 1 of 2 gives 50, 1 of 1
        ' gives 100, and with no disposals every cell is blank.
        For Each expected In {({"66", "66", "66", "3"}), ({"50", "50", "50", "2"}), ({"100", "100", "100", "1"}), ({"", "", "", ""})}
            Assert.Equal(expected, efficiency())
            Item(form, "UndoButton").PerformClick()
        Next
    End Sub

    ''' <summary>While the clock runs, the match is backed up on every thirtieth second.</summary>
    <Fact>
    Public Sub ClockTickBacksTheMatchUpEveryThirtySeconds()
        Dim form = OpenNewMatch()
        Item(form, "StartQuarterButton").PerformClick()
        ' The timer is stopped so that only the handler calls below advance the clock.
        form.MatchTimer.Stop()
        Dim backup = Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & LanmeRel.My.Resources.MatchFileExtension)

        For tick As Integer = 0 To 31
            Dim second As Integer = GlobalMatch.CurrentTime
            ' The backup is deleted before each tick, so its existence reflects that tick alone.
            File.Delete(backup)
            Handle(form, "MatchTimer_Tick", {form.MatchTimer, EventArgs.Empty})
            ' A backup is written only when the time before the tick is a multiple of 30. In 32
            ' ticks from 0 that is 0 and 30.
            Assert.Equal(second Mod 30 = 0, File.Exists(backup))
            Assert.Equal(second + 1, GlobalMatch.CurrentTime)
        Next
    End Sub

    ''' <summary>An imported settings file may hold more statistics than the form had buttons for; export needs a licence.</summary>
    <Fact>
    Public Sub ImportedSettingsWithMoreStatisticsRebuildTheButtons()
        Dim imported As New FTLibrary.FootyStat.Settings
        ' The extra stat makes 17 statistics, one more than the form's default set of buttons.
        imported.StatCollection.Add(New FTLibrary.Stat With {.ID = 16, .Name = "Goal Assist"})
        Dim file = Path.Combine(LocalAppData, "FootyStat Settings.dat")
        Using stream As New FileStream(file, FileMode.Create)
            ' The file is written with BinaryFormatter, the same format the import is expected to
            ' read.
            Call New BinaryFormatter().Serialize(stream, imported)
        End Using
        Dim forms = LanmeRel.My.MyProject.Forms
        forms.MatchListForm.Show()
        Item(forms.MatchListForm, "FootyStatSettingsMenuItem").PerformClick()
        Dim settings = Application.OpenForms.OfType(Of SettingsForm).Single()
        Assert.False(settings.ExportMenuItem.Enabled)

        ' The file dialog is answered with the file written above.
        WhenShown("DialogForm", Sub(dialog) ConfirmFile(dialog, file))
        settings.ImportMenuItem.PerformClick()

        Assert.Contains(Answered, Function(a) a.Contains("Settings successfully imported."))
        ' The import rebuilds the panel with one button for each of the 17 statistics.
        Assert.Equal(17, settings.StatisticPanel.Controls(0).Controls.Count)
        GlobalSettings = Nothing
        LoadSettings()
        Assert.Equal("Goal Assist", GlobalSettings.FootyStat.StatCollection.Last().Name)
    End Sub

#End Region

End Class

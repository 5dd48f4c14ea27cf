' Lets the user tick the home players and, when opposition statistics or interchange are recorded,
' the away players for the match held in GlobalMatch, then saves them as match players and saves
' the match. On load, each team's roster is read from the league, sorted by number and shown in a
' list view, and ticks are restored from players already on the match. Column clicks re-sort a
' roster and refill its list, keeping the ticks. Every tick change goes through an ItemChecked
' handler, which caps the side, recolours the row, refreshes the count label and calls OkCheck.
' The previous-selection panels list earlier matches of the same year and league and copy their
' line-up by player ID.
#Region "Imports"
Imports System.Windows.Forms
Imports FTLibrary
Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO
Imports System.Linq
#End Region

Public Class SelectPlayersForm

#Region "Class Level Declarations"
    ''' <summary>
    ''' Upper limit of ticked players per side. The ItemChecked handlers undo any tick that would
    ''' push a list past it, and the count labels turn green when a list holds exactly this many.
    ''' </summary>
    Private Const _maxPlayers As Integer = 30
    ''' <summary>
    ''' Roster behind HomeListView. Its order is the display order, which is also the order
    ''' SaveHomePlayers uses to assign starting positions.
    ''' </summary>
    Dim _homePlayers As New List(Of Player)
    Dim _awayPlayers As New List(Of Player)
#End Region

#Region "Form Closing"
    Private Sub SelectPlayersForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When the list management or match selector form is open, navigation is left to that
        ' form. Otherwise the new-match form is shown again if it is still open, or the match list
        ' is shown. OkButton_Click closes NewMatchForm before this form, so on a successful save
        ' this check finds it gone and takes the match list branch.
        If Application.OpenForms.Item("MatchSelectorForm") Is Nothing And Application.OpenForms.Item("ListManagementForm") Is Nothing Then
            If Not Application.OpenForms.Item("NewMatchForm") Is Nothing Then
                NewMatchForm.Show()
            Else
                MatchListForm.Show()
            End If
        End If
    End Sub
#End Region

#Region "Form Load"
    Private Sub SelectPlayersForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.LanmeRelIcon
        Text = String.Format("Select Players{0}", GlobalCertificate.TitleExtension)
        ' Must run before the labels below are set, because LoadPlayers copies the team logos from
        ' the league onto GlobalMatch and the logo checks read them.
        LoadPlayers()
        HomeNameLabel.Text = GlobalMatch.HomeTeam.Name
        If GlobalMatch.HomeTeam.Logo IsNot Nothing Then
            HomeLogoPictureBox.Image = GlobalMatch.HomeTeam.Logo
            HomeLogoPictureBox.Visible = True
            ' Moves the name label to 3 pixels right of the logo, so it only shifts when a logo is
            ' shown.
            HomeNameLabel.Location = New Point(HomeLogoPictureBox.Right + 3, HomeNameLabel.Location.Y)
        End If
        AwayNameLabel.Text = GlobalMatch.AwayTeam.Name
        If GlobalMatch.AwayTeam.Logo IsNot Nothing Then
            AwayLogoPictureBox.Image = GlobalMatch.AwayTeam.Logo
            AwayLogoPictureBox.Visible = True
            AwayNameLabel.Location = New Point(AwayLogoPictureBox.Right + 3, AwayNameLabel.Location.Y)
        End If
        HomeCountLabel.Text = String.Format("0 Players Selected [Max {0}]", _maxPlayers)
        AwayCountLabel.Text = String.Format("0 Players Selected [Max {0}]", _maxPlayers)
        ' With neither kind of opposition recording, the away side is hidden. The form shrinks to
        ' one list: for example, a 300-pixel list at Left 12 gives a width of 300 + 24 + 15 = 339.
        ' Cancel is then right-aligned with the list, and OK sits 6 pixels to its left.
        If Not (GlobalMatch.RecordOppositionStatistics Or GlobalMatch.RecordOppositionInterchange) Then
            AwayListView.Visible = False
            AwayPreviousButton.Visible = False
            AwayClearButton.Visible = False
            AwayNameLabel.Visible = False
            AwayCountLabel.Visible = False
            Width = HomeListView.Width + (HomeListView.Left * 2) + 15
            Cancel_Button.Location = New Point(HomeListView.Right - Cancel_Button.Width, Cancel_Button.Location.Y)
            OkButton.Location = New Point(Cancel_Button.Left - OkButton.Width - 6, OkButton.Location.Y)
        End If
        ' Only refreshes the counts when players are already stored on the match, for example when
        ' returning to this form, so the labels show the restored ticks instead of the initial
        ' zero text.
        If GlobalMatch.HomeTeam.Players.Count > 0 Then
            UpdateHomeCount()
            UpdateAwayCount()
        End If
        OkCheck()
        ' Centres the form on the primary screen's working area after any width change above.
        Left = (Screen.PrimaryScreen.WorkingArea.Width - Width) / 2
        Top = (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2
    End Sub
#End Region

#Region "Players"
    Public Sub LoadPlayers()
        ' Each lookup below uses Single, so it throws if the league has no team with the match's
        ' team name, or more than one.
        Dim league As League = LoadLeague(GlobalMatch.League)
        GlobalMatch.HomeTeam.Logo = (From team As Team In league.Teams Where team.Name = GlobalMatch.HomeTeam.Name Select team.Logo).Single()
        ' An away team named "Other" gets no logo lookup, so it need not exist in the league. Its
        ' roster is still looked up below when opposition is recorded.
        If GlobalMatch.AwayTeam.Name <> "Other" Then
            GlobalMatch.AwayTeam.Logo = (From team As Team In league.Teams Where team.Name = GlobalMatch.AwayTeam.Name Select team.Logo).Single()
        End If
        ' The roster list is taken from the league's team and sorted in place by number before it
        ' is shown.
        _homePlayers = (From team As Team In league.Teams Where team.Name = GlobalMatch.HomeTeam.Name Select team.Players).Single()
        _homePlayers.Sort(Player.NumberComparer)
        FillHomePlayers()
        If GlobalMatch.RecordOppositionStatistics Or GlobalMatch.RecordOppositionInterchange Then
            _awayPlayers = (From team As Team In league.Teams Where team.Name = GlobalMatch.AwayTeam.Name Select team.Players).Single()
            _awayPlayers.Sort(Player.NumberComparer)
            FillAwayPlayers()
        End If
    End Sub

    Private Sub FillHomePlayers()
        HomeListView.Items.Clear()
        For Each player As Player In _homePlayers
            ' The name column holds "Last, First". SaveHomePlayers splits that text on ", " to
            ' recover the two names.
            Dim values() As String = {player.Number, String.Format("{0}, {1}", player.LastName, player.FirstName)}
            Dim listItem As New ListViewItem(values) With {.Tag = player.ID}
            ' The item count before Add is the new row's index, so odd rows get the AliceBlue
            ' stripe. The ItemChecked handlers use the same rule when a row is unticked.
            If HomeListView.Items.Count Mod 2 <> 0 Then
                listItem.BackColor = Color.AliceBlue
            End If
            HomeListView.Items.Add(listItem)
        Next
        ' Checks come from the players already stored on the match, matched by ID. A refill after
        ' sorting is followed by restoring the ticks made on this form.
        For Each matchPlayer As MatchPlayer In GlobalMatch.HomeTeam.Players
            For i As Integer = 0 To HomeListView.Items.Count - 1
                ' Tags hold player IDs, so restoring ticks only needs ID equality, whatever the
                ' sort order. Each tick set here raises HomeListView_ItemChecked.
                If HomeListView.Items.Item(i).Tag = matchPlayer.ID Then
                    HomeListView.Items.Item(i).Checked = True
                    Exit For
                End If
            Next
        Next
        ' Refreshes the label after the refill, because Items.Clear drops the checked count to
        ' zero.
        UpdateHomeCount()
    End Sub

    Private Sub FillAwayPlayers()
        AwayListView.Items.Clear()
        For Each player As Player In _awayPlayers
            Dim values() As String = {player.Number, String.Format("{0}, {1}", player.LastName, player.FirstName)}
            Dim listItem As New ListViewItem(values) With {.Tag = player.ID}
            If AwayListView.Items.Count Mod 2 <> 0 Then
                listItem.BackColor = Color.AliceBlue
            End If
            AwayListView.Items.Add(listItem)
        Next
        ' Same ID matching as the home list, using the away players stored on the match.
        For Each matchPlayer As MatchPlayer In GlobalMatch.AwayTeam.Players
            For i As Integer = 0 To AwayListView.Items.Count - 1
                If AwayListView.Items.Item(i).Tag = matchPlayer.ID Then
                    AwayListView.Items.Item(i).Checked = True
                    Exit For
                End If
            Next
        Next
        UpdateAwayCount()
    End Sub

    ''' <summary>Refills a list after its players were sorted, keeping the ticks made on this form.</summary>
    Private Sub RefillKeepingTicks(ByVal list As ListView, ByVal fill As Action)
        ' Saves the ticked IDs before the fill, because the fill clears the list and then rebuilds
        ' ticks only from the match's stored players, not from ticks made on this form.
        Dim checkedIDs As New List(Of Object)
        For Each item As ListViewItem In list.CheckedItems
            checkedIDs.Add(item.Tag)
        Next
        fill()
        For Each item As ListViewItem In list.Items
            ' Setting Checked on every item also unticks rows the fill restored but the user had
            ' since cleared, so the list ends up matching the ticks seen before the sort.
            item.Checked = checkedIDs.Contains(item.Tag)
        Next
    End Sub
#End Region

#Region "Home Players"
    Private Sub HomeListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles HomeListView.ColumnClick
        ' Column 0 sorts by number with NumberComparer. Column 1 uses Player's default comparison.
        ' Other columns leave the order as it is but still refill.
        Select Case e.Column
            Case 0
                _homePlayers.Sort(Player.NumberComparer)
            Case 1
                _homePlayers.Sort()
        End Select
        RefillKeepingTicks(HomeListView, AddressOf FillHomePlayers)
    End Sub

    Private Sub HomeListView_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles HomeListView.ItemChecked
        ' A 31st tick is undone at once. Unticking raises this handler again with the count back
        ' at 30, and that inner call restores the stripe colour. When the outer call resumes,
        ' Checked is False, so the row keeps its unticked colour.
        If HomeListView.CheckedItems.Count = _maxPlayers + 1 Then
            e.Item.Checked = False
        End If
        If e.Item.Checked Then
            e.Item.BackColor = SelectColour
        Else
            ' Restores the alternating row colour that FillHomePlayers gives odd rows.
            If e.Item.Index Mod 2 <> 0 Then
                e.Item.BackColor = Color.AliceBlue
            Else
                e.Item.BackColor = Color.Transparent
            End If
        End If
        UpdateHomeCount()
        OkCheck()
    End Sub

    Private Sub UpdateHomeCount()
        HomeCountLabel.Text = String.Format("{0} Players Selected [Max {1}]", HomeListView.CheckedItems.Count, _maxPlayers)
        ' Re-aligns the label's right edge with the list's right edge, because the text width
        ' changes with the count.
        HomeCountLabel.Left = HomeListView.Right - HomeCountLabel.Width
        ' Green only at exactly the maximum. The ItemChecked handler keeps the count from staying
        ' above it.
        If HomeListView.CheckedItems.Count = _maxPlayers Then
            HomeCountLabel.ForeColor = Color.Green
        Else
            HomeCountLabel.ForeColor = Color.Black
        End If
    End Sub
#End Region

#Region "Away Players"
    Private Sub AwayListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles AwayListView.ColumnClick
        Select Case e.Column
            Case 0
                _awayPlayers.Sort(Player.NumberComparer)
            Case 1
                _awayPlayers.Sort()
        End Select
        ' Uses the same helper as the home list so ticks survive re-sorting.
        RefillKeepingTicks(AwayListView, AddressOf FillAwayPlayers)
    End Sub

    Private Sub AwayListView_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles AwayListView.ItemChecked
        ' Same cap as the home side: a tick that makes 31 is reverted, and the recursive event
        ' fixes the colour.
        If AwayListView.CheckedItems.Count = _maxPlayers + 1 Then
            e.Item.Checked = False
        End If
        If e.Item.Checked Then
            e.Item.BackColor = SelectColour
        Else
            If e.Item.Index Mod 2 <> 0 Then
                e.Item.BackColor = Color.AliceBlue
            Else
                e.Item.BackColor = Color.Transparent
            End If
        End If
        UpdateAwayCount()
        OkCheck()
    End Sub

    Private Sub UpdateAwayCount()
        AwayCountLabel.Text = String.Format("{0} Players Selected [Max {1}]", AwayListView.CheckedItems.Count, _maxPlayers)
        AwayCountLabel.Left = AwayListView.Right - AwayCountLabel.Width
        If AwayListView.CheckedItems.Count = _maxPlayers Then
            AwayCountLabel.ForeColor = Color.Green
        Else
            AwayCountLabel.ForeColor = Color.Black
        End If
    End Sub
#End Region

#Region "Ok Check"
    ''' <summary>
    ''' Called after every tick change and when leaving a previous-selection panel. The
    ''' previous-selection buttons disable OK directly while their panel is open.
    ''' </summary>
    Sub OkCheck()
        ' At least one home player is required. Away players are also required unless the
        ' opposition is not recorded.
        If HomeListView.CheckedItems.Count > 0 And (AwayListView.CheckedItems.Count > 0 Or Not (GlobalMatch.RecordOppositionStatistics Or GlobalMatch.RecordOppositionInterchange)) Then
            OkButton.Enabled = True
        Else
            OkButton.Enabled = False
        End If
    End Sub
#End Region

#Region "List Management"
    Private Sub ListManagementButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListManagementButton.Click
        ListManagementForm.Show()
        ' Hide rather than Close, so FormClosing does not run and reopen another form, and the
        ' form keeps its ticks.
        Hide()
    End Sub
#End Region

#Region "Home Clear"
    Private Sub ClearHomeSelectedPlayers()
        For i As Integer = 0 To HomeListView.Items.Count - 1
            ' Each untick raises HomeListView_ItemChecked, which recolours the row and updates the
            ' count and the OK button.
            HomeListView.Items.Item(i).Checked = False
        Next
    End Sub

    Private Sub HomeClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeClearButton.Click
        ' The button's text doubles as its mode. "Clear" unticks after confirmation, with Cancel
        ' as the default button. "Cancel" is set by HomePreviousButton_Click and closes the
        ' previous-match panel.
        Select Case HomeClearButton.Text
            Case "Clear"
                If MessageBox.Show(String.Format("This will clear all selected players.{0}Do you want to continue?", vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                    ClearHomeSelectedPlayers()
                End If
            Case "Cancel"
                ' Returns to the player list and calls OkCheck, because opening the panel disabled
                ' OK.
                HomeListView.Visible = True
                HomePreviousListView.Visible = False
                HomePreviousButton.Visible = True
                HomePreviousOkButton.Visible = False
                HomeClearButton.Text = "Clear"
                OkCheck()
        End Select
    End Sub
#End Region

#Region "Away Clear"
    Private Sub ClearAwaySelectedPlayers()
        For i As Integer = 0 To AwayListView.Items.Count - 1
            AwayListView.Items.Item(i).Checked = False
        Next
    End Sub

    Private Sub AwayClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayClearButton.Click
        ' Same two modes as the home clear button, switched by AwayPreviousButton_Click.
        Select Case AwayClearButton.Text
            Case "Clear"
                If MessageBox.Show(String.Format("This will clear all selected players.{0}Do you want to continue?", vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                    ClearAwaySelectedPlayers()
                End If
            Case "Cancel"
                AwayListView.Visible = True
                AwayPreviousListView.Visible = False
                AwayPreviousButton.Visible = True
                AwayPreviousOkButton.Visible = False
                AwayClearButton.Text = "Clear"
                OkCheck()
        End Select
    End Sub
#End Region

#Region "Ok"
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If MessageBox.Show(My.Resources.CorrectInformation, My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            ' Rebuilds the match's player lists from the ticked rows before the file name check
            ' and save below.
            SaveHomePlayers()
            If GlobalMatch.RecordOppositionStatistics Or GlobalMatch.RecordOppositionInterchange Then
                SaveAwayPlayers()
            End If
            ' Sets a fixed field panel size of 670 by 649 on every new match saved here.
            GlobalMatch.FieldPanelSize = New Size(670, 649)
            If Not Application.OpenForms.Item("NewMatchForm") Is Nothing Then
                ' Only a new match gets a unique title. If "<title>.ext" exists in the year
                ' folder, suffixes are tried from 2 upward: with "<title>.ext" and "<title>
                ' (2).ext" present, the loop stops at 3 and the title becomes "<title> (3)".
                If File.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year) & "\" & GlobalMatch.ToString() & My.Resources.MatchFileExtension) Then
                    Dim i As Integer = 1
NewTitle:
                    i += 1
                    If File.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year) & "\" & GlobalMatch.ToString() & " (" & i & ")" & My.Resources.MatchFileExtension) Then
                        GoTo NewTitle
                    End If
                    GlobalMatch.Title = String.Format("{0} ({1})", GlobalMatch.ToString(), i)

                End If
            End If
            ' Saving and logging happen even if ShowMatchForm returns False. The forms are only
            ' closed when it returns True.
            SaveMatch()
            LogMatchDetails()
            If ShowMatchForm(False) Then
                NewMatchForm.Close()
                Close()
            End If
        End If
    End Sub

    Private Sub LogMatchDetails()
        Dim message As String = "Match Created" & vbNewLine
        message &= vbNewLine & GlobalMatch.ToString()
        message &= vbNewLine & "Record Opposition Statistics: " & GlobalMatch.RecordOppositionStatistics
        message &= vbNewLine & "Record Opposition Interchange: " & GlobalMatch.RecordOppositionInterchange
        message &= vbNewLine & "Substitute Rules: " & GlobalMatch.SubstituteRules
        message &= vbNewLine & vbNewLine & "- " & GlobalMatch.HomeTeam.Name & " Players"
        For Each matchPlayer As MatchPlayer In GlobalMatch.HomeTeam.Players
            ' A blank number is left out with its trailing space, so the line reads "Last, First"
            ' instead of " Last, First".
            message &= vbNewLine & If(matchPlayer.Number = "", "", matchPlayer.Number & " ") & matchPlayer.LastName & ", " & matchPlayer.FirstName
        Next
        ' Away players are only listed when they were saved, with the same condition as in
        ' OkButton_Click.
        If GlobalMatch.RecordOppositionStatistics Or GlobalMatch.RecordOppositionInterchange Then
            message &= vbNewLine & vbNewLine & "- " & GlobalMatch.AwayTeam.Name & " Players"
            For Each matchPlayer As MatchPlayer In GlobalMatch.AwayTeam.Players
                message &= vbNewLine & If(matchPlayer.Number = "", "", matchPlayer.Number & " ") & matchPlayer.LastName & ", " & matchPlayer.FirstName
            Next
        End If
        LogMessage(46, message & vbNewLine)
    End Sub

    Private Sub SaveHomePlayers()
        ' Replaces the stored home players completely, so untick changes take effect.
        GlobalMatch.HomeTeam.Players.Clear()
        ' Counts ticked rows only, so the first ticked row in display order gets position 0
        ' whatever its list index.
        Dim position As Integer = 0
        For i As Integer = 0 To HomeListView.Items.Count - 1
            If HomeListView.Items.Item(i).Checked Then
                Dim matchPlayer As New MatchPlayer() With {.ID = HomeListView.Items.Item(i).Tag}
                matchPlayer.Number = HomeListView.Items.Item(i).SubItems(HomePlayerNumberColumn.Index).Text
                ' Splitting on ", " recovers "Last" at index 0 and "First" at index 1 from the
                ' text FillHomePlayers built.
                matchPlayer.LastName = Split(HomeListView.Items.Item(i).SubItems(HomePlayerNameColumn.Index).Text, ", ")(0)
                matchPlayer.FirstName = Split(HomeListView.Items.Item(i).SubItems(HomePlayerNameColumn.Index).Text, ", ")(1)
                matchPlayer.Status = GetStartingStatus(position)
                matchPlayer.FieldLocation = GetHomeStartingFieldLocation(position)
                ' The running position is the player's MatchID and also picks the starting status,
                ' field location and playing position.
                matchPlayer.MatchID = position
                matchPlayer.Settings.Position = GetStartingPosition(position)
                GlobalMatch.HomeTeam.Players.Add(matchPlayer)
                position += 1
            End If
        Next
        ' NABCup takes precedence when exactly 26 players are ticked. For example, positions 0–17
        ' are Field, 18–23 Bench and 24–25 Substitute. Otherwise, with substitute rules and 19 or
        ' more players, only the last player becomes Substitute. For example, with 20 players,
        ' position 19 changes from Bench.
        If GlobalMatch.NABCup And GlobalMatch.HomeTeam.Players.Count = 26 Then
            GlobalMatch.HomeTeam.Players(GlobalMatch.HomeTeam.Players.Count - 1).Status = MatchPlayer.MatchPlayerStatus.Substitute
            GlobalMatch.HomeTeam.Players(GlobalMatch.HomeTeam.Players.Count - 2).Status = MatchPlayer.MatchPlayerStatus.Substitute
        ElseIf GlobalMatch.SubstituteRules And GlobalMatch.HomeTeam.Players.Count >= 19 Then
            GlobalMatch.HomeTeam.Players(GlobalMatch.HomeTeam.Players.Count - 1).Status = MatchPlayer.MatchPlayerStatus.Substitute
        End If
    End Sub

    Private Sub SaveAwayPlayers()
        ' Same rebuild as SaveHomePlayers, using away field locations.
        GlobalMatch.AwayTeam.Players.Clear()
        Dim position As Integer = 0
        For i As Integer = 0 To AwayListView.Items.Count - 1
            If AwayListView.Items.Item(i).Checked Then
                Dim matchPlayer As New MatchPlayer() With {.ID = AwayListView.Items.Item(i).Tag}
                matchPlayer.Number = AwayListView.Items.Item(i).SubItems(AwayPlayerNumberColumn.Index).Text
                matchPlayer.LastName = Split(AwayListView.Items.Item(i).SubItems(AwayPlayerNameColumn.Index).Text, ", ")(0)
                matchPlayer.FirstName = Split(AwayListView.Items.Item(i).SubItems(AwayPlayerNameColumn.Index).Text, ", ")(1)
                matchPlayer.Status = GetStartingStatus(position)
                matchPlayer.FieldLocation = GetAwayStartingFieldLocation(position)
                matchPlayer.MatchID = position
                matchPlayer.Settings.Position = GetStartingPosition(position)
                GlobalMatch.AwayTeam.Players.Add(matchPlayer)
                position += 1
            End If
        Next
        ' The same NABCup and substitute-rule adjustments as the home side, applied to the away
        ' count.
        If GlobalMatch.NABCup And GlobalMatch.AwayTeam.Players.Count = 26 Then
            GlobalMatch.AwayTeam.Players(GlobalMatch.AwayTeam.Players.Count - 1).Status = MatchPlayer.MatchPlayerStatus.Substitute
            GlobalMatch.AwayTeam.Players(GlobalMatch.AwayTeam.Players.Count - 2).Status = MatchPlayer.MatchPlayerStatus.Substitute
        ElseIf GlobalMatch.SubstituteRules And GlobalMatch.AwayTeam.Players.Count >= 19 Then
            GlobalMatch.AwayTeam.Players(GlobalMatch.AwayTeam.Players.Count - 1).Status = MatchPlayer.MatchPlayerStatus.Substitute
        End If
    End Sub

    Private Function GetStartingStatus(ByVal matchID As Integer) As Integer
        ' Positions 0 to 17 start on the field, so the first 18 ticked players are Field. Position
        ' 18 and later start on the Bench.
        If matchID <= 17 Then
            Return MatchPlayer.MatchPlayerStatus.Field
        Else
            Return MatchPlayer.MatchPlayerStatus.Bench
        End If
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Closing runs the FormClosing handler, which returns to the new-match or match list form.
        Close()
    End Sub
#End Region

#Region "Previous Selection"
    Private Sub HomePreviousButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HomePreviousButton.Click
        ' Swaps the player list for the previous-match list and turns the clear button into
        ' Cancel. OK stays disabled until that Cancel path calls OkCheck.
        HomePreviousListView.Visible = True
        HomeListView.Visible = False
        HomePreviousButton.Visible = False
        HomePreviousOkButton.Visible = True
        HomeClearButton.Text = "Cancel"
        OkButton.Enabled = False
        HomePreviousListView.Items.Clear()
        Dim season As New Season()
        If Directory.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year)) = True Then
            Dim directoryInfo As DirectoryInfo = New DirectoryInfo(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year()))
            Dim fileInfo As FileInfo
            ' Loads every match file in the year folder, keeping same-year, same-league,
            ' non-practice, non-NABCup matches where the home team played on either side.
            For Each fileInfo In directoryInfo.GetFiles("*" & My.Resources.MatchFileExtension)
                Dim match As Match = LoadMatch(fileInfo.FullName)
                If match.Year = GlobalMatch.Year And match.League = GlobalMatch.League And (match.HomeTeam.Name = GlobalMatch.HomeTeam.Name Or match.AwayTeam.Name = GlobalMatch.HomeTeam.Name) And Not match.PracticeMatch And Not match.NABCup Then
                    ' League is overwritten with the file path so it can be stored as the row's
                    ' tag and reloaded by HomePreviousOkButton_Click.
                    match.League = fileInfo.FullName
                    season.Matches.Add(match)
                End If
            Next fileInfo
        End If
        season.Matches.Sort()
        ' Reverses the Sort order for the home list. The away list keeps the Sort order.
        season.Matches.Reverse()
        Dim matchTitle As String
        For Each match As Match In season.Matches
            matchTitle = match.AwayTeam.Name
            ' Shows the opponent: the away team's name, or the home team's name when our team
            ' played away.
            If GlobalMatch.HomeTeam.Name = match.AwayTeam.Name Then
                matchTitle = match.HomeTeam.Name
            End If
            ' A title ending in ")" carries a suffix added when the file was saved, such as "
            ' (2)". Its last four characters are appended so duplicate fixtures can be told apart.
            ' Suffixes of 10 or more would lose their opening characters.
            If match.Title.EndsWith(")") Then
                matchTitle &= match.Title.Substring(match.Title.Length - 4, 4)
            End If
            Dim values() As String = {match.Round, matchTitle}
            Dim listViewItem As New ListViewItem(values) With {.Tag = match.League}
            HomePreviousListView.Items.Add(listViewItem)
        Next
    End Sub

    Private Sub AwayPreviousButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayPreviousButton.Click
        AwayPreviousListView.Visible = True
        AwayListView.Visible = False
        AwayPreviousButton.Visible = False
        AwayPreviousOkButton.Visible = True
        AwayClearButton.Text = "Cancel"
        OkButton.Enabled = False
        AwayPreviousListView.Items.Clear()
        Dim season As New Season()
        If Directory.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year)) = True Then
            Dim directoryInfo As DirectoryInfo = New DirectoryInfo(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year()))
            Dim fileInfo As FileInfo
            For Each fileInfo In directoryInfo.GetFiles("*" & My.Resources.MatchFileExtension)
                Dim match As Match = LoadMatch(fileInfo.FullName)
                ' Same scan as the home side but for the away team, and NABCup matches are not
                ' excluded.
                If match.Year = GlobalMatch.Year And match.League = GlobalMatch.League And (match.HomeTeam.Name = GlobalMatch.AwayTeam.Name Or match.AwayTeam.Name = GlobalMatch.AwayTeam.Name) And Not match.PracticeMatch Then
                    match.League = fileInfo.FullName
                    season.Matches.Add(match)
                End If
            Next fileInfo
        End If
        season.Matches.Sort()
        Dim matchTitle As String
        For Each match As Match In season.Matches
            ' Opponent name from the away team's point of view, mirroring the home list.
            matchTitle = match.HomeTeam.Name
            If GlobalMatch.AwayTeam.Name = match.HomeTeam.Name Then
                matchTitle = match.AwayTeam.Name
            End If
            Dim values() As String = {match.Round, matchTitle}
            Dim listViewItem As New ListViewItem(values) With {.Tag = match.League}
            AwayPreviousListView.Items.Add(listViewItem)
        Next
    End Sub

    Private Sub HomePreviousOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePreviousOkButton.Click
        ' The OK button is only enabled with exactly one row selected, so item 0 is that row. Its
        ' tag is the file path saved while building the list.
        Dim match As Match = LoadMatch(HomePreviousListView.SelectedItems.Item(0).Tag)
        ClearHomeSelectedPlayers()
        ' Copies the line-up from whichever side our team played in that match. Players whose IDs
        ' are no longer in the roster are skipped.
        If match.HomeTeam.Name = GlobalMatch.HomeTeam.Name Then
            For Each matchPlayer As MatchPlayer In match.HomeTeam.Players
                For i As Integer = 0 To HomeListView.Items.Count - 1
                    If HomeListView.Items.Item(i).Tag = matchPlayer.ID Then
                        HomeListView.Items.Item(i).Checked = True
                        Exit For
                    End If
                Next
            Next
        ElseIf match.AwayTeam.Name = GlobalMatch.HomeTeam.Name Then
            For Each matchPlayer As MatchPlayer In match.AwayTeam.Players
                For i As Integer = 0 To HomeListView.Items.Count - 1
                    If HomeListView.Items.Item(i).Tag = matchPlayer.ID Then
                        HomeListView.Items.Item(i).Checked = True
                        Exit For
                    End If
                Next
            Next
        End If
        ' With the clear button in Cancel mode, this click closes the panel, shows the player list
        ' again and runs OkCheck.
        HomeClearButton.PerformClick()
    End Sub

    Private Sub AwayPreviousOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayPreviousOkButton.Click
        ' Reloads the chosen file by the path stored in the tag.
        Dim match As Match = LoadMatch(AwayPreviousListView.SelectedItems.Item(0).Tag)
        ClearAwaySelectedPlayers()
        ' Copies the away team's line-up from whichever side it played, matching rows by player
        ' ID.
        If match.HomeTeam.Name = GlobalMatch.AwayTeam.Name Then
            For Each matchPlayer As MatchPlayer In match.HomeTeam.Players
                For i As Integer = 0 To AwayListView.Items.Count - 1
                    If AwayListView.Items.Item(i).Tag = matchPlayer.ID Then
                        AwayListView.Items.Item(i).Checked = True
                        Exit For
                    End If
                Next
            Next
        ElseIf match.AwayTeam.Name = GlobalMatch.AwayTeam.Name Then
            For Each matchPlayer As MatchPlayer In match.AwayTeam.Players
                For i As Integer = 0 To AwayListView.Items.Count - 1
                    If AwayListView.Items.Item(i).Tag = matchPlayer.ID Then
                        AwayListView.Items.Item(i).Checked = True
                        Exit For
                    End If
                Next
            Next
        End If
        ' Leaves the panel through the clear button's Cancel branch, which restores the view and
        ' re-evaluates OK.
        AwayClearButton.PerformClick()
    End Sub

    Private Sub AwayPreviousListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwayPreviousListView.SelectedIndexChanged
        ' Enables the away previous OK button only when exactly one match is selected, which the
        ' OK handler's SelectedItems(0) access relies on.
        AwayPreviousOkButton.Enabled = AwayPreviousListView.SelectedItems.Count = 1
    End Sub

    Private Sub HomePreviousListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HomePreviousListView.SelectedIndexChanged
        ' Same single-selection rule for the home previous OK button.
        HomePreviousOkButton.Enabled = HomePreviousListView.SelectedItems.Count = 1
    End Sub
#End Region

End Class

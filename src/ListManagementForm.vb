Imports FTLibrary
Imports System.IO

Public Class ListManagementForm

#Region "Variables"

    Dim _manageLeague As League
    Dim _manageTeam As String

#End Region

#Region "Procedures"

    Private Sub LoadSelectTeamDefaults()
        'Clears SelectTeamLeagueComboBox
        SelectTeamLeagueComboBox.Items.Clear()
        'Iterates through files in league files directory; adds league filename (cleaned) to SelectTeamLeagueComboBox
        For Each FoundFile As FileInfo In New DirectoryInfo(GlobalSettings.LeagueFileDirectory).GetFiles
            ' Every file in the directory is listed. Replace removes every occurrence of
            ' DataFileExtension, not only a trailing one. The resulting text is passed back to
            ' LoadLeague as the league name.
            SelectTeamLeagueComboBox.Items.Add(Replace(FoundFile.Name, My.Resources.DataFileExtension, ""))
        Next
        'Clears SelectTeamTeamComboBox
        SelectTeamTeamComboBox.Items.Clear()
        'Adds 'Select league' placeholder to SelectTeamTeamComboBox
        SelectTeamTeamComboBox.Items.Add("Select league")
        'Resizes form (for expandability) and moves 'OK' button
        Me.Height = Me.Height - 28
        ' This shrink of 28 is undone by the +28 in SelectTeamOkButton_Click. 28 is the gap
        ' between SelectTeamPanel (top 33) and the other panels (top 61), which leaves room for
        ' the managing label row. For example, OkButton goes from 442 to 414 at load. Each call
        ' here must be followed by exactly one confirmed selection before the next call, or the
        ' form drifts.
        OkButton.Top -= 28
    End Sub

    'Search predicate to find selected team (by name)
    Private Function FindTeamPredicate(ByVal team As Team) As Boolean
        ' This reads the _manageTeam field, so every Find with this predicate follows the
        ' currently managed team.
        Return team.Name = _manageTeam
    End Function

    'Iterates through selected team's players to check for existing player (by number, first name, last name, custom name)
    Private Function CheckIfPlayerExists(ByVal player As Player) As Boolean
        ' A player counts as a duplicate only when all four of number, first name, last name and
        ' custom name match. Changing just the number is enough to pass. The error message is
        ' shown here, so callers only need to exit.
        For Each listPlayer As Player In _manageLeague.Teams.Find(AddressOf FindTeamPredicate).Players
            If listPlayer.Number = player.Number And _
            listPlayer.FirstName = player.FirstName And _
            listPlayer.LastName = player.LastName And _
            listPlayer.CustomName = player.CustomName Then
                MessageBox.Show(String.Format("[{0} {1}] already exists.", listPlayer.FirstName, listPlayer.LastName), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return True
            End If
        Next
        Return False
    End Function

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Every way of closing this form ends here, including OkButton. Which form is shown next
    ''' depends only on whether a form named SelectPlayersForm is open.
    ''' </summary>
    Private Sub ManageListForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        'Checks if SelectPlayersForm is open, as to open appropriate form on exit
        If Application.OpenForms("SelectPlayersForm") IsNot Nothing Then
            'Redisplay select players form
            SelectPlayersForm.LoadPlayers()
            ' LoadPlayers runs before Show, so the form is reloaded rather than shown as it was
            ' left.
            SelectPlayersForm.Show()
        Else
            'Display match list form
            MatchListForm.Show()
        End If
    End Sub

    Private Sub ManageListForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set form icon
        Me.Icon = My.Resources.LanmeRelIcon
        'Set form title
        Me.Text = String.Format("List Management{0}", GlobalCertificate.TitleExtension)
        'Loads team selection defaults
        LoadSelectTeamDefaults()
        'If in SuperAdminMode, display player IDs
        If SuperAdminMode Or GlobalCertificate.SuperAdminFlag Then
            ' Only visibility changes here. The ID box is filled and used to match on save for
            ' every user.
            EditExistingIDTextBox.Visible = True
        End If
    End Sub

#End Region

#Region "Select Team Events"

    Private Sub ManagingTeamButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManagingTeamButton.Click
        'Display select team screen
        LoadSelectTeamDefaults()
        ManagingTeamLabel.Visible = False
        ManagingTeamButton.Visible = False
        ' The team combo is reset to its placeholder, so nothing valid is selected yet.
        SelectTeamOkButton.Enabled = False
        SelectTeamPanel.Visible = True
        ManageTypePanel.Visible = False
        CreateNewPanel.Visible = False
        EditExistingPanel.Visible = False
        AddExistingPanel.Visible = False
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        'User may, at any position, request to abort 'manage' system by clicking 'OK. Closes form immediately
        Me.Close()
    End Sub

    Private Sub SelectTeamLeagueComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectTeamLeagueComboBox.SelectedIndexChanged
        'Checks SelectTeamLeagueComboBox is populated
        If SelectTeamLeagueComboBox.Text <> "" Then
            'Clears SelectTeamTeamComboBox
            SelectTeamTeamComboBox.Items.Clear()
            'Iterates through teams in selected league; adds team name to SelectTeamTeamComboBox
            For Each team As Team In LoadLeague(SelectTeamLeagueComboBox.Text).Teams
                SelectTeamTeamComboBox.Items.Add(team.Name)
            Next
        End If
    End Sub

    Private Sub SelectTeamTeamComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectTeamTeamComboBox.SelectedIndexChanged
        'Enables OK button if a legitimate team (i.e. not placeholder text) has been selected
        SelectTeamOkButton.Enabled = (SelectTeamTeamComboBox.Text <> "Select league")
    End Sub

    ''' <summary>
    ''' The league is loaded again by name at confirmation rather than reused from the combo
    ''' handler. _manageLeague therefore reflects the file as it stands when OK is confirmed.
    ''' </summary>
    Private Sub SelectTeamOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectTeamOkButton.Click
        'Prompt user for confirmation
        If MessageBox.Show(String.Format("Manage: {0}{1}Please confirm this correct.", SelectTeamTeamComboBox.Text, vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = vbOK Then
            'Got confirmation
            'Load selected league
            _manageLeague = LoadLeague(SelectTeamLeagueComboBox.Text)
            'Set selected team
            _manageTeam = SelectTeamTeamComboBox.Text
            'Display selected team
            ManagingTeamLabel.Text = "Managing: " & SelectTeamTeamComboBox.Text
            'Displays
            ManagingTeamLabel.Visible = True
            ManagingTeamButton.Visible = True
            ManageTypePanel.Visible = True
            SelectTeamPanel.Visible = False
            'Resizes form (for expandability) and moves 'OK' button
            Me.Height = Me.Height + 28
            ' This pairs with the -28 in LoadSelectTeamDefaults and brings OkButton back to 442.
            OkButton.Top += 28
        End If
    End Sub

#End Region

#Region "Manage Type Events"

    Private Sub ManageTypeAddExistingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageTypeAddExistingButton.Click
        'Clears AddExistingLeagueComboBox
        AddExistingLeagueComboBox.Items.Clear()
        'Clears AddExistingTeamComboBox
        AddExistingTeamComboBox.Items.Clear()
        'Clears AddExistingPlayerComboBox
        AddExistingPlayerComboBox.Items.Clear()
        'Clears AddExistingNumberTextBox
        AddExistingNumberTextBox.Clear()
        'Disables 'OK'
        AddExistingOkButton.Enabled = False
        'Iterates through files in league files directory; adds league filename (cleaned) to AddExistingLeagueComboBox
        For Each FoundFile As FileInfo In New DirectoryInfo(GlobalSettings.LeagueFileDirectory).GetFiles
            ' This is the same listing as LoadSelectTeamDefaults. The league being managed is
            ' included, so a player can be picked from the managed team itself.
            AddExistingLeagueComboBox.Items.Add(Replace(FoundFile.Name, My.Resources.DataFileExtension, ""))
        Next
        'Adds 'Select league' placeholder to AddExistingTeamComboBox
        AddExistingTeamComboBox.Items.Add("Select league")
        'Adds 'Select league' placeholder to AddExistingPlayerComboBox
        AddExistingPlayerComboBox.Items.Add("Select league")
        'Add existing panel display
        AddExistingPanel.Visible = True
        ManageTypePanel.Visible = False
    End Sub

    Private Sub ManageTypeCreateNewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageTypeCreateNewButton.Click
        'Clears CreateNewNumberTextBox
        CreateNewNumberTextBox.Clear()
        'Clears CreateNewFirstNameTextBox
        CreateNewFirstNameTextBox.Clear()
        'Clears CreateNewLastNameTextBox
        CreateNewLastNameTextBox.Clear()
        'Clears CreateNewCustomNameTextBox
        CreateNewCustomNameTextBox.Clear()
        'Disables 'OK'
        CreateNewOkButton.Enabled = False
        'Create new panel display
        CreateNewPanel.Visible = True
        ManageTypePanel.Visible = False
    End Sub

    Private Sub ManageTypeEditExistingButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageTypeEditExistingButton.Click
        'Clears EditExistingPlayerComboBox
        EditExistingPlayerComboBox.Items.Clear()
        'Clears EditExistingNumberTextBox
        EditExistingNumberTextBox.Clear()
        'Clears EditExistingFirstNameTextBox
        EditExistingFirstNameTextBox.Clear()
        'Clears EditExistingLastNameTextBox
        EditExistingLastNameTextBox.Clear()
        'Clears EditExistingCustomNameTextBox
        EditExistingCustomNameTextBox.Clear()
        'Disables 'OK'
        EditExistingOkButton.Enabled = False
        'Disables 'Delete'
        EditExistingDeleteButton.Enabled = False
        'Disables EditExistingGroupBox
        EditExistingGroupBox.Enabled = False
        'Iterates through selected team's players; adds players to EditExistingPlayerComboBox
        For Each Player As Player In (From Team In _manageLeague.Teams Where Team.Name = _manageTeam Select Team.Players).Single
            ' Single above requires exactly one team named _manageTeam. Items use the "Last,
            ' First" form that the selection handler rebuilds and compares against.
            EditExistingPlayerComboBox.Items.Add(String.Format("{0}, {1}", Player.LastName, Player.FirstName))
        Next
        'Edit existing panel display
        EditExistingPanel.Visible = True
        ManageTypePanel.Visible = False
    End Sub

#End Region

#Region "Add Existing Events"

    Private Sub AddExistingLeagueComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExistingLeagueComboBox.SelectedIndexChanged
        ' An empty Text means no league is selected, and there is no name to pass to LoadLeague.
        If AddExistingLeagueComboBox.Text <> "" Then
            'Clears AddExistingTeamComboBox
            AddExistingTeamComboBox.Items.Clear()
            'Iterates through teams in selected league; adds team name to AddExistingTeamComboBox
            For Each team As Team In LoadLeague(AddExistingLeagueComboBox.Text).Teams
                AddExistingTeamComboBox.Items.Add(team.Name)
            Next
            'Clears AddExistingPlayerComboBox
            AddExistingPlayerComboBox.Items.Clear()
            'Adds 'Select team' placeholder to AddExistingPlayerComboBox
            AddExistingPlayerComboBox.Items.Add("Select team")
            ' The player list was just reset to a placeholder, so any earlier choice is gone.
            AddExistingOkButton.Enabled = False
        End If
    End Sub

    Private Sub AddExistingTeamComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExistingTeamComboBox.SelectedIndexChanged
        ' The team combo only ever holds "Select league" as a placeholder. "Select team" appears
        ' only in the player combo.
        If AddExistingTeamComboBox.Text <> "Select league" Then
            'Clears AddExistingPlayerComboBox
            AddExistingPlayerComboBox.Items.Clear()
            'Iterates through selected team's players; adds players to AddExistingPlayerComboBox
            For Each player As Player In (From team In LoadLeague(AddExistingLeagueComboBox.Text).Teams Where team.Name = AddExistingTeamComboBox.Text Select team.Players).Single
                AddExistingPlayerComboBox.Items.Add(String.Format("{0}, {1}", player.LastName, player.FirstName))
            Next
            ' The player list was rebuilt without a selection.
            AddExistingOkButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The player combo can hold either placeholder: "Select league" before a league is picked and
    ''' "Select team" after one. Both must be excluded.
    ''' </summary>
    Private Sub AddExistingPlayerComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExistingPlayerComboBox.SelectedIndexChanged
        'Enables 'OK' button if a legitimate player (i.e. not placeholder text) has been selected
        AddExistingOkButton.Enabled = (AddExistingPlayerComboBox.Text <> "Select league") And (AddExistingPlayerComboBox.Text <> "Select team")
    End Sub

    Private Sub AddExistingNumberTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles AddExistingNumberTextBox.KeyPress
        'Checks if the user has pressed a key that is not a number or Backspace
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            'If TRUE, then cancel the keypress.
            e.Handled = True
        End If
    End Sub

    Private Sub AddExistingOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExistingOkButton.Click
        Dim selectedPlayer As Player
        Dim selectedTeam As Team
        'Prompt user for confirmation
        Select Case MessageBox.Show(String.Format("{0} {1} will be added to {2}.{3}Do you want to continue?", Split(AddExistingPlayerComboBox.Text, ", ")(1), Split(AddExistingPlayerComboBox.Text, ", ")(0), _manageTeam, vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Case DialogResult.OK
                'Got confirmation
                'Obtain selected team
                selectedTeam = (From team In LoadLeague(AddExistingLeagueComboBox.Text).Teams Where team.Name = AddExistingTeamComboBox.Text Select team).Single
                'Obtain selected player
                selectedPlayer = ChosenPlayer(selectedTeam.Players, AddExistingPlayerComboBox)
                'If no number is specified, set default number (100)
                If AddExistingNumberTextBox.Text = "" Then
                    ' Only Number is changed on the chosen player. It keeps the ID it had in its
                    ' source team.
                    selectedPlayer.Number = "100"
                Else
                    selectedPlayer.Number = AddExistingNumberTextBox.Text
                End If
                'Check if player already exists
                If CheckIfPlayerExists(selectedPlayer) Then
                    'Exit sub procedure
                    Exit Sub
                End If
                'Add player to selected (manage) team; declare update for LeagueUpdate list
                _manageLeague.Teams.Find(AddressOf FindTeamPredicate).Players.Add(selectedPlayer)
                ' The update refers to the same Player object just added to the team.
                _manageLeague.Updates.Add(New LeagueUpdate With {.Type = LeagueUpdate.Types.Addition, .Team = _manageTeam, .Player = selectedPlayer})
                'Save league
                SaveLeague(_manageLeague)
                'Display complete information to user
                MessageBox.Show(String.Format("{0} {1} has been successfully added to {2}.", selectedPlayer.FirstName, selectedPlayer.LastName, _manageTeam), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                'Closes add existing panel
                AddExistingClosing()
            Case Else
        End Select
    End Sub

    Private Sub AddExistingCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExistingCancelButton.Click
        'Closes add existing panel
        AddExistingClosing()
    End Sub

#End Region

#Region "Add Existing Procedures"

    Private Sub AddExistingClosing()
        ManageTypePanel.Visible = True
        AddExistingPanel.Visible = False
    End Sub

#End Region

#Region "Create New Events"

    Private Sub CreateNewNumberTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CreateNewNumberTextBox.KeyPress
        'Checks if the user has pressed a key that is not a number or Backspace
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            'If TRUE, then cancel the keypress.
            e.Handled = True
        End If
    End Sub

    Private Sub CreateNewOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNewOkButton.Click
        Dim newPlayer As Player
        'Prompt user for confirmation
        Select Case MessageBox.Show(String.Format("{0} {1} will be added to {2}.{3}Do you want to continue?", CreateNewFirstNameTextBox.Text, CreateNewLastNameTextBox.Text, _manageTeam, vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            ' The new player takes the current LastPlayerID. The counter is bumped and settings
            ' saved only after the league is saved, so a cancel or a duplicate rejection leaves it
            ' unchanged.
            Case DialogResult.OK
                'Got confirmation
                'Set new selected player
                newPlayer = New Player With {.ID = GlobalSettings.LastPlayerID, .FirstName = CreateNewFirstNameTextBox.Text, .LastName = CreateNewLastNameTextBox.Text, .CustomName = CreateNewCustomNameTextBox.Text}
                'If no number is specified, set default number (100)
                If CreateNewNumberTextBox.Text = "" Then
                    ' The number boxes allow at most 2 characters, so a typed number is 0 to 99.
                    ' "100" can never be typed, which lets it stand for "no number".
                    newPlayer.Number = "100"
                Else
                    newPlayer.Number = CreateNewNumberTextBox.Text
                End If
                'Check if player already exists
                If CheckIfPlayerExists(newPlayer) Then
                    'Exit sub procedure
                    Exit Sub
                End If
                'Add player to selected (manage) team; declare update for LeagueUpdate list
                _manageLeague.Teams.Find(AddressOf FindTeamPredicate).Players.Add(newPlayer)
                _manageLeague.Updates.Add(New LeagueUpdate With {.Type = LeagueUpdate.Types.Addition, .Team = _manageTeam, .Player = newPlayer})
                'Save league
                SaveLeague(_manageLeague)
                'Increment LastPlayerID
                GlobalSettings.LastPlayerID += 1
                'Save settings file
                SaveSettings()
                'Display complete information to user
                MessageBox.Show(String.Format("{0} {1} has been successfully added to {2}.", newPlayer.FirstName, newPlayer.LastName, _manageTeam), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                'Closes new panel
                CreateNewClosing()
            Case Else
        End Select
    End Sub

    Private Sub CreateNewCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNewCancelButton.Click
        'Closes new panel
        CreateNewClosing()
    End Sub

#End Region

#Region "Create New Procedures"

    Private Sub CreateNewClosing()
        ManageTypePanel.Visible = True
        CreateNewPanel.Visible = False
    End Sub

#End Region

#Region "Create New Key Up Events"

    Private Sub CreateNewFirstNameTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CreateNewFirstNameTextBox.KeyUp
        CreateNewOkCheck()
    End Sub

    Private Sub CreateNewLastNameTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CreateNewLastNameTextBox.KeyUp
        CreateNewOkCheck()
    End Sub

#End Region

#Region "Create New Procedures"

    Private Sub CreateNewOkCheck()
        ' Only the two name boxes decide this. Number and custom name may stay blank, and the
        ' check runs on KeyUp only.
        CreateNewOkButton.Enabled = (CreateNewFirstNameTextBox.Text <> "") And (CreateNewLastNameTextBox.Text <> "")
    End Sub

#End Region

#Region "Edit Existing Events"

    ''' <summary>
    ''' The team's player chosen in a player combo. The combos are sorted by "Last, First", so
    ''' players sharing a name stand together; the items above the chosen one with its name tell
    ''' which of them, in team order, it is.
    ''' </summary>
    Private Function ChosenPlayer(ByVal players As List(Of Player), ByVal combo As ComboBox) As Player
        Dim sameNameAbove As Integer = combo.Items.Cast(Of String).Take(combo.SelectedIndex).Count(Function(item) item = combo.Text)
        Return (From player In players Where String.Format("{0}, {1}", player.LastName, player.FirstName) = combo.Text Select player).ElementAt(sameNameAbove)
    End Function

    Private Sub EditExistingPlayerComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditExistingPlayerComboBox.SelectedIndexChanged
        ' An empty Text means no player is chosen. Players sharing "Last, First" are told apart
        ' by their order, so each can be loaded.
        If EditExistingPlayerComboBox.Text <> "" Then
            'Declare selected player
            Dim selectedPlayer As Player = ChosenPlayer((From team In _manageLeague.Teams Where team.Name = _manageTeam Select team).Single.Players, EditExistingPlayerComboBox)
            'If user does not specify a number, default number is loaded. This allows user to avoid having to enter 100 to specify a change
            If selectedPlayer.Number = "100" Then
                ' This is the inverse of the "100" default on save. A stored "100" shows as a
                ' blank box, and saving a blank box writes "100" back.
                EditExistingNumberTextBox.Text = ""
            Else
                EditExistingNumberTextBox.Text = selectedPlayer.Number
            End If
            'Set selected player ID in IDTextBox; set fields to reflect selected player
            EditExistingIDTextBox.Text = selectedPlayer.ID
            EditExistingFirstNameTextBox.Text = selectedPlayer.FirstName
            EditExistingLastNameTextBox.Text = selectedPlayer.LastName
            EditExistingCustomNameTextBox.Text = selectedPlayer.CustomName
            'Enables 'OK' and 'Delete', and the EditExistingGroupBox, as a valid player is selected
            EditExistingGroupBox.Enabled = True
            EditExistingOkButton.Enabled = True
            EditExistingDeleteButton.Enabled = True
        End If
    End Sub

    Private Sub EditExistingNumberTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles EditExistingNumberTextBox.KeyPress
        'Checks if the user has pressed a key that is not a number or Backspace
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            'If TRUE, then cancel the keypress.
            e.Handled = True
        End If
    End Sub

    Private Sub EditExistingOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditExistingOkButton.Click
        'Prompt user for confirmation
        Select Case MessageBox.Show(String.Format("{0} {1} will be updated.{2}Do you want to continue?", EditExistingFirstNameTextBox.Text, EditExistingLastNameTextBox.Text, vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Case DialogResult.OK
                'Got confirmation
                'New updated player
                Dim editPlayer As New Player With {.ID = EditExistingIDTextBox.Text, .FirstName = EditExistingFirstNameTextBox.Text, .LastName = EditExistingLastNameTextBox.Text}
                'If no number is specified, set default number (100)
                If EditExistingNumberTextBox.Text = "" Then
                    editPlayer.Number = "100"
                Else
                    editPlayer.Number = EditExistingNumberTextBox.Text
                End If
                'If no custom name is specified, the loader will automatically load the player's surname as their custom name
                If EditExistingCustomNameTextBox.Text <> editPlayer.LastName Then
                    ' This runs only when the box differs from the surname. A custom name typed
                    ' equal to the surname leaves CustomName at the Player default, and that
                    ' default is what CheckIfPlayerExists compares.
                    editPlayer.CustomName = EditExistingCustomNameTextBox.Text
                End If
                'Check if player already exists
                If CheckIfPlayerExists(editPlayer) Then
                    'Exit sub procedure
                    Exit Sub
                End If
                'Find and replace player
                For Each team As Team In _manageLeague.Teams
                    If team.Name = _manageTeam Then
                        For i As Integer = 0 To team.Players.Count - 1
                            ' The match is by the ID held in EditExistingIDTextBox, not by name,
                            ' so the names can be edited freely. The box is filled on every
                            ' selection even while hidden, and its Text must survive until this
                            ' point.
                            If team.Players(i).ID = EditExistingIDTextBox.Text Then
                                ' The list entry becomes a new object. Any Player property not set
                                ' when editPlayer was built above is not carried over from the old
                                ' entry.
                                team.Players(i) = editPlayer
                                ' This leaves both loops after the first ID match.
                                GoTo PlayerReplaced
                            End If
                        Next
                    End If
                Next
' This label is reached by the GoTo and also by falling out of both loops when no ID matched. In
' the second case nothing was replaced, yet the revision is still logged and the league saved.
PlayerReplaced:
                'Declare update for LeagueUpdate list
                _manageLeague.Updates.Add(New LeagueUpdate With {.Type = LeagueUpdate.Types.Update, .Team = _manageTeam, .Player = editPlayer})
                'Save league
                SaveLeague(_manageLeague)
                'Display complete information to user
                MessageBox.Show(String.Format("{0} {1} has been successfully updated.", EditExistingFirstNameTextBox.Text, EditExistingLastNameTextBox.Text), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                'Closes edit existing panel
                EditExistingClosing()
            Case Else
        End Select
    End Sub

    Private Sub EditExistingDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditExistingDeleteButton.Click
        'Prompt user for confirmation
        Select Case MessageBox.Show(String.Format("{0} {1} will be deleted.{2}Do you want to continue?", EditExistingFirstNameTextBox.Text, EditExistingLastNameTextBox.Text, vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Case DialogResult.OK
                'Got confirmation
                'Find player
                Dim deletePlayer As Player = (From player In _manageLeague.Teams.Find(AddressOf FindTeamPredicate).Players Where player.ID = EditExistingIDTextBox.Text Select player).First
                'Delete player from team
                _manageLeague.Teams.Find(AddressOf FindTeamPredicate).Players.Remove(deletePlayer)
                'Declare update for LeagueUpdate list
                _manageLeague.Updates.Add(New LeagueUpdate With {.Type = LeagueUpdate.Types.Removal, .Team = _manageTeam, .Player = deletePlayer})
                'Save league
                SaveLeague(_manageLeague)
                'Display complete information to user
                MessageBox.Show(String.Format("{0} {1} has been successfully deleted.", EditExistingFirstNameTextBox.Text, EditExistingLastNameTextBox.Text), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                'Closes edit existing panel
                EditExistingClosing()
            Case Else
        End Select
    End Sub

    Private Sub EditExistingCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditExistingCancelButton.Click
        'Closes edit existing panel
        EditExistingClosing()
    End Sub

#End Region

#Region "Edit Existing Procedures"

    Private Sub EditExistingClosing()
        ManageTypePanel.Visible = True
        EditExistingPanel.Visible = False
    End Sub

#End Region

#Region "Edit Existing Key Up Events"

    Private Sub EditExistingFirstNameTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EditExistingFirstNameTextBox.KeyUp
        EditExistingOkCheck()
    End Sub

    Private Sub EditExistingLastNameTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EditExistingLastNameTextBox.KeyUp
        EditExistingOkCheck()
    End Sub

#End Region

#Region "Edit Existing Procedures"

    Private Sub EditExistingOkCheck()
        ' This follows the same rule as CreateNewOkCheck. Blank first or last name disables Apply
        ' but not Delete.
        EditExistingOkButton.Enabled = (EditExistingFirstNameTextBox.Text <> "") And (EditExistingLastNameTextBox.Text <> "")
    End Sub

#End Region

#Region "Import & Export"

    Private Sub ImportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportMenuItem.Click
        ImportLeague()
    End Sub

    Private Sub ExportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMenuItem.Click
        ' _manageLeague is Nothing until a team is first confirmed. After "Change" it still holds
        ' the previous league, which this check keeps from being exported.
        If SelectTeamPanel.Visible Then
            MessageBox.Show("Error: Please select a league/team to export.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Dim saveFileDialog As New SaveFileDialog
        'Sets dialog title
        saveFileDialog.Title = "LanmeRel"
        'Sets default hidden file name
        saveFileDialog.FileName = String.Format("{0} League File", _manageLeague.Name)
        'Sets default file extension
        saveFileDialog.DefaultExt = My.Resources.DataFileExtension
        'Sets filter for files
        saveFileDialog.Filter = String.Format("Data Files|*{0}", My.Resources.DataFileExtension)
        'If okay/save is clicked
        If saveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                'Open filestream
                Using fileStream As New FileStream(saveFileDialog.FileName, FileMode.Create)
                    ' BinaryFormatter needs League and every object reachable from it to be marked
                    ' Serializable.
                    Dim binaryFormatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    'Serializes file
                    binaryFormatter.Serialize(fileStream, _manageLeague)
                End Using
            Catch ex As Exception
                LogMessage(33, ex.Message)
                MessageBox.Show(String.Format("Error: Unable to export league file.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

#End Region

#Region "About"

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        AboutForm.ShowDialog()
    End Sub

#End Region

End Class

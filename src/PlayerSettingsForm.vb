Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

''' <summary>
''' Form that picks one player from a league's saved teams and edits that player's settings on
''' panels that swap in turn. _managePlayer holds the entry being edited and _tempPlayer holds the
''' quarter-alert working entry. _selectLayoutApplied records whether the form is currently 28
''' pixels shorter for the select panel. The flow runs from league to team to player selection, then
''' LoadPlayer, then BeginManaging, then a type panel whose OK handlers write back through
''' UpdatePlayerInSettings.
''' </summary>
Public Class PlayerSettingsForm
    ''' <summary>
    ''' Used when managing players per league.
    ''' </summary>
    Private _managePlayer As MatchPlayerSettings

    ''' <summary>
    ''' Used to temporarily store the player during "all" operations.
    ''' </summary>
    Private _tempPlayer As MatchPlayerSettings

    ''' <summary>
    ''' True while the select player layout height is applied.
    ''' </summary>
    Private _selectLayoutApplied As Boolean

#Region "Load Default Data"
    ''' <summary>
    ''' Loads all the select player info.
    ''' </summary>
    Private Sub LoadSelectPlayerDefaults()
        'first, load all leagues, teams, and players
        'load all leagues into select player league combobox
        SelectPlayerLeagueComboBox.Items.Clear()
        ' Every file in the league directory becomes one list entry. Replace strips each
        ' occurrence of the data extension from the name, so "Senior" plus the extension shows as
        ' "Senior".
        For Each File As FileInfo In New DirectoryInfo(GlobalModule.GlobalSettings.LeagueFileDirectory).GetFiles()
            SelectPlayerLeagueComboBox.Items.Add(Replace(File.Name, My.Resources.DataFileExtension, ""))
        Next
        ' The team and player lists hold the "Select league" placeholder until a league is picked.
        ' The checks in the team and player handlers compare against this exact text, so the three
        ' strings must stay identical.
        SelectPlayerTeamComboBox.Items.Clear()
        SelectPlayerTeamComboBox.Items.Add("Select league")
        SelectPlayerPlayerComboBox.Items.Clear()
        SelectPlayerPlayerComboBox.Items.Add("Select league")

        'change panel layout
        If Not _selectLayoutApplied Then
            ' The form shrinks by 28 only when the flag is clear, and BeginManaging grows it back
            ' and clears the flag. With a height of 400, load gives 372, choosing a player gives
            ' 400, and pressing the managing button gives 372 again. Repeated calls to this method
            ' never shrink it twice.
            Me.Height -= 28
            Me.OkButton.Top -= 28
            _selectLayoutApplied = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the players private data into a player together with the id.
    ''' </summary>
    ''' <param name="ID">ID of the player.</param>
    Public Sub LoadPlayer(ByVal id As Integer)
        ' The search is linear on ID and stops at the first entry that matches.
        For Each PlayerInfo As MatchPlayerSettings In PlayerSettings
            If PlayerInfo.ID = id Then
                _managePlayer = PlayerInfo
                Exit Sub
            End If
        Next

        ' When no stored entry has this ID, a fresh settings object is created carrying only the
        ' ID. It is not yet in PlayerSettings; UpdatePlayerInSettings appends it on the first OK.
        _managePlayer = New MatchPlayerSettings With {.ID = id}
    End Sub
#End Region

    ''' <summary>
    ''' Each OK handler calls this after changing _managePlayer. When an entry with the same ID
    ''' exists, the settings are saved at once. Otherwise _managePlayer is appended without a save
    ''' here, and the closing handler's SavePlayerSettings writes it to disk later.
    ''' </summary>
    Private Sub UpdatePlayerInSettings()
        'check if player already exists
        For Each playerInfo As MatchPlayerSettings In PlayerSettings
            If playerInfo.ID = _managePlayer.ID Then
                'if it does, update the values
                playerInfo = _managePlayer
                SavePlayerSettings()
                Exit Sub
            End If
        Next

        'if it doesn't, add it
        PlayerSettings.Add(_managePlayer)
    End Sub

#Region "Form Load/Close"
    ''' <summary>
    ''' When no form named MatchForm is open, the match list is shown again. Otherwise
    ''' SetMatchPlayerSettings is rerun for every home and away player so the open match picks up
    ''' the edits. The settings are saved in both cases.
    ''' </summary>
    Private Sub PlayerSettingsForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Application.OpenForms("MatchForm") Is Nothing Then
            MatchListForm.Show()
        Else
            'reset players
            For Each Player As MatchPlayer In GlobalMatch.HomeTeam.Players
                SetMatchPlayerSettings(Player)
            Next

            For Each Player As MatchPlayer In GlobalMatch.AwayTeam.Players
                SetMatchPlayerSettings(Player)
            Next
        End If

        'save player settings
        SavePlayerSettings()
    End Sub

    ''' <summary>
    ''' The title suffix comes from the certificate, and LoadSelectPlayerDefaults fills the league
    ''' list and applies the shorter layout before the first paint.
    ''' </summary>
    Private Sub PlayerSettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set form icon.
        Me.Icon = My.Resources.LanmeRelIcon

        'load title and player info
        Me.Text = String.Format("Player Settings{0}", GlobalCertificate.TitleExtension())
        LoadSelectPlayerDefaults()

        'Enable related functions.
        MatchSettingsAlertsYesRadioButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1 Or GlobalCertificate.FootyStatType > 1)
        MatchSettingsAlertsNoRadioButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1 Or GlobalCertificate.FootyStatType > 1)

        ManageTypeQuarterAlertButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1 Or GlobalCertificate.FootyStatType > 1)
        ManageTypeMatchAlertButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1 Or GlobalCertificate.FootyStatType > 1)

        ' Export is disabled only in trial mode, while import stays available.
        ExportMenuItem.Enabled = Not (GlobalCertificate.TrialFlag)

    End Sub
#End Region

#Region "Select Player"

    ''' <summary>
    ''' This returns the form to the select state. The lists are reloaded, the layout shrinks if it
    ''' is not already short, and the managing label and button are hidden. OK stays off until a
    ''' real player is chosen, and every editing panel is hidden.
    ''' </summary>
    Private Sub ManageDifferentPlayer()
        'clear player info
        LoadSelectPlayerDefaults()
        ManagingPlayerLabel.Visible = False
        ManagingPlayerButton.Visible = False
        SelectPlayerOkButton.Enabled = False

        'bring to front select player
        SelectPlayerPanel.Visible = True
        ManageTypePanel.Visible = False
        MatchSettingsPanel.Visible = False
        QuarterAlertPanel.Visible = False
        MatchAlertPanel.Visible = False

    End Sub

#End Region

#Region "Managing Player"
    ''' <summary>
    ''' The button is visible only after BeginManaging, so this always runs from the managing state.
    ''' </summary>
    Private Sub ManagingPlayerButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ManagingPlayerButton.Click
        'show select player
        ManageDifferentPlayer()
    End Sub

    ''' <summary>
    ''' Closing the form triggers FormClosing, which saves and refreshes any open match.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

#End Region

#Region "Select Player"
    ''' <summary>
    ''' Picking a league reloads that league from its file and replaces the team list. The player
    ''' and ID lists keep their previous contents until a team is picked.
    ''' </summary>
    Private Sub SelectPlayerLeagueComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPlayerLeagueComboBox.SelectedIndexChanged
        If SelectPlayerLeagueComboBox.Text <> String.Empty Then
            'load teams
            SelectPlayerTeamComboBox.Items.Clear()
            For Each leagueTeam In LoadLeague(SelectPlayerLeagueComboBox.Text).Teams
                SelectPlayerTeamComboBox.Items.Add(leagueTeam.Name)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The placeholder and empty text are excluded so that selecting "Select league" loads nothing.
    ''' </summary>
    Private Sub SelectPlayerTeamComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPlayerTeamComboBox.SelectedIndexChanged
        If SelectPlayerTeamComboBox.Text <> String.Empty And SelectPlayerTeamComboBox.Text <> "Select league" Then
            SelectPlayerPlayerComboBox.Items.Clear()
            SelectPlayerIDComboBox.Items.Clear()
            'load players
            Dim selectedLeague As League = LoadLeague(SelectPlayerLeagueComboBox.Text)
            ' Single throws when no team, or more than one team, has the selected name, so team
            ' names within a league must be unique.
            Dim selectedTeam As Team = (From t As Team In selectedLeague.Teams
                                        Where t.Name = SelectPlayerTeamComboBox.Text
                                        Select t).Single()

            ' The sort runs in place on the freshly loaded team, using Player's own comparison.
            ' The name list and the ID list are filled in the same pass, so index i in one matches
            ' index i in the other.
            selectedTeam.Players.Sort()
            For Each teamPlayer As Player In selectedTeam.Players
                SelectPlayerPlayerComboBox.Items.Add(String.Format("{0}, {1}", teamPlayer.LastName, teamPlayer.FirstName))
                ' The hidden ID list is what SelectPlayerOkButton_Click reads, using the name
                ' list's SelectedIndex. If a player is third by name, that player's ID is also at
                ' index 2.
                SelectPlayerIDComboBox.Items.Add(teamPlayer.ID)
            Next
        End If
    End Sub

    Private Sub SelectPlayerPlayerComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPlayerPlayerComboBox.SelectedIndexChanged
        ' OK is enabled for any real player name. It stays disabled while the list still shows
        ' only the placeholder.
        SelectPlayerOkButton.Enabled = (SelectPlayerPlayerComboBox.Text <> "Select league")
    End Sub

    ''' <summary>
    ''' The chosen name's index is looked up in the parallel ID list to load or create that player's
    ''' settings. The label then shows the name, and the form switches to the managing layout.
    ''' </summary>
    Private Sub SelectPlayerOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPlayerOkButton.Click
        'load player
        LoadPlayer(CInt(SelectPlayerIDComboBox.Items(SelectPlayerPlayerComboBox.SelectedIndex)))

        'move to manage panel
        ManagingPlayerLabel.Text = String.Format("Managing: {0}", SelectPlayerPlayerComboBox.Text)
        BeginManaging()
    End Sub

    ''' <summary>
    ''' This is public so that callers can open the form straight into editing after LoadPlayer. It
    ''' always adds 28 to the height, so it expects the shortened select layout to be in effect;
    ''' calling it twice without LoadSelectPlayerDefaults in between would grow the form twice.
    ''' </summary>
    Public Sub BeginManaging()
        ManagingPlayerLabel.Visible = True
        ManagingPlayerButton.Visible = True
        ManageTypePanel.Visible = True
        SelectPlayerPanel.Visible = False

        'change panel layout
        Me.Height += 28
        Me.OkButton.Top += 28
        _selectLayoutApplied = False
    End Sub


#End Region

#Region "Manage Type"

    Private Sub ManageTypeMatchSettingsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ManageTypeMatchSettingsButton.Click
        ' Yes is checked when alerts are not disabled, and No when they are, but only under the
        ' trial flag or an InterchangeType above 1. When neither condition holds, both radios are
        ' left unchecked.
        MatchSettingsAlertsYesRadioButton.Checked = Not (_managePlayer.DisableAlerts) And (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        MatchSettingsAlertsNoRadioButton.Checked = (_managePlayer.DisableAlerts) And (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)

        ' Three colours get friendly names, and any other colour shows its Color.Name.
        ' MatchSettingOkButton_Click maps these back: Transparent shows "None", LawnGreen shows
        ' "Green", and DeepPink shows "Pink".
        Dim TempColour As String = _managePlayer.RotationColour.Name
        If _managePlayer.RotationColour = Color.Transparent Then
            TempColour = "None"
        End If
        If _managePlayer.RotationColour = Color.LawnGreen Then
            TempColour = "Green"
        End If
        If _managePlayer.RotationColour = Color.DeepPink Then
            TempColour = "Pink"
        End If
        MatchSettingsRotationComboBox.Text = TempColour

        MatchSettingsPanel.Visible = True
        ManageTypePanel.Visible = False
    End Sub

#Region "Quarter Alerts"
    ''' <summary>
    ''' The quarter choice is reset and the editors stay hidden until a quarter is picked. Edits go
    ''' into _tempPlayer and are committed to _managePlayer only by the two OK buttons.
    ''' </summary>
    Private Sub ManageTypeQuarterAlertButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageTypeQuarterAlertButton.Click
        QuarterAlertQuarterComboBox.SelectedItem = Nothing
        QuarterAlertGroupBox.Visible = False
        QuarterAlertOkButton.Visible = False
        QuarterAlertAllOkButton.Visible = False

        _tempPlayer = _managePlayer

        QuarterAlertPanel.Visible = True
        ManageTypePanel.Visible = False

    End Sub

    ''' <summary>
    ''' The combo index is zero-based and quarters run 1 to 4, so index 2 edits Quarter(3). Each
    ''' tick value is shown as minutes text through CalcMinutes, and the percentages go straight
    ''' into the up-down controls.
    ''' </summary>
    Private Sub QuarterAlertQuarterComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuarterAlertQuarterComboBox.SelectedIndexChanged
        If QuarterAlertQuarterComboBox.SelectedIndex > -1 Then
            QuarterAlertFieldWarningTextBox.Text = CalcMinutes(_tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).FieldWarning, False)
            QuarterAlertMinutesWarningTextBox.Text = CalcMinutes(_tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).MinutesWarning, False)
            QuarterAlertPercentWarningUpDown.Value = _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).PercentWarning
            QuarterAlertFieldAlertTextBox.Text = CalcMinutes(_tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).FieldAlert, False)
            QuarterAlertMinutesAlertTextBox.Text = CalcMinutes(_tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).MinutesAlert, False)
            QuarterAlertPercentAlertUpDown.Value = _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).PercentAlert
            QuarterAlertReadyTextBox.Text = CalcMinutes(_tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).ReadyToGo, False)

            ' The editors and OK buttons appear only after a valid quarter is chosen, so the Leave
            ' handlers below always see a SelectedIndex of 0 or more.
            QuarterAlertGroupBox.Visible = True
            QuarterAlertOkButton.Visible = True
            QuarterAlertAllOkButton.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Both OK buttons follow the completeness of whichever masked box was left last. A value is
    ''' written to the working quarter only when its mask is complete; an incomplete entry keeps the
    ''' quarter's previous tick value.
    ''' </summary>
    Private Sub QuarterAlertFieldWarningTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuarterAlertFieldWarningTextBox.Leave
        QuarterAlertOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        QuarterAlertAllOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        If CType(sender, MaskedTextBox).MaskCompleted Then
            _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).FieldWarning = TimeToTicks(QuarterAlertFieldWarningTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same rule as the field warning, applied to the minutes-warning ticks of the
    ''' selected quarter.
    ''' </summary>
    Private Sub QuarterAlertMinutesWarningTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuarterAlertMinutesWarningTextBox.Leave
        QuarterAlertOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        QuarterAlertAllOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        If CType(sender, MaskedTextBox).MaskCompleted Then
            _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).MinutesWarning = TimeToTicks(QuarterAlertMinutesWarningTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' The up-down value is a Decimal and CInt rounds it to an integer before it is stored; no mask
    ''' check is needed because the control limits its own range.
    ''' </summary>
    Private Sub QuarterAlertPercentWarningUpDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuarterAlertPercentWarningUpDown.Leave
        _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).PercentWarning = CInt(QuarterAlertPercentWarningUpDown.Value)
    End Sub

    ''' <summary>
    ''' This follows the same completeness rule, here for the field-alert ticks.
    ''' </summary>
    Private Sub QuarterAlertFieldAlertTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuarterAlertFieldAlertTextBox.Leave
        QuarterAlertOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        QuarterAlertAllOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        If CType(sender, MaskedTextBox).MaskCompleted Then
            _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).FieldAlert = TimeToTicks(QuarterAlertFieldAlertTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same completeness rule, here for the minutes-alert ticks.
    ''' </summary>
    Private Sub QuarterAlertMinutesAlertTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuarterAlertMinutesAlertTextBox.Leave
        QuarterAlertOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        QuarterAlertAllOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        If CType(sender, MaskedTextBox).MaskCompleted Then
            _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).MinutesAlert = TimeToTicks(QuarterAlertMinutesAlertTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' This converts the alert percentage the same way as the warning percentage.
    ''' </summary>
    Private Sub QuarterAlertPercentAlertUpDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuarterAlertPercentAlertUpDown.Leave
        _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).PercentAlert = CInt(QuarterAlertPercentAlertUpDown.Value)
    End Sub

    ''' <summary>
    ''' The ready-to-go time follows the same completeness rule as the other masked boxes.
    ''' </summary>
    Private Sub QuarterAlertReadyTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuarterAlertReadyTextBox.Leave
        QuarterAlertOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        QuarterAlertAllOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        If CType(sender, MaskedTextBox).MaskCompleted Then
            _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1).ReadyToGo = TimeToTicks(QuarterAlertReadyTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' This commits only the working copy: _tempPlayer becomes _managePlayer and is cleared, so a
    ''' later quarter edit starts again from _managePlayer.
    ''' </summary>
    Private Sub QuarterAlertOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuarterAlertOkButton.Click
        _managePlayer = _tempPlayer
        _tempPlayer = Nothing

        UpdatePlayerInSettings()

        ManageTypePanel.Visible = True
        QuarterAlertPanel.Visible = False
    End Sub

    ''' <summary>
    ''' The prompt defaults to Cancel. On OK, the selected quarter is assigned into every other slot
    ''' from 1 to 4; with index 1 selected, Quarter(2) is copied into 1, 3 and 4. The result is then
    ''' committed exactly as the single OK does.
    ''' </summary>
    Private Sub QuarterAlertAllOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuarterAlertAllOkButton.Click
        If MessageBox.Show(String.Format("This will apply the above settings to each quarter.{0}Do you want to continue?", vbNewLine),
                           My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            For N As Integer = 1 To 4
                If QuarterAlertQuarterComboBox.SelectedIndex + 1 <> N Then
                    _tempPlayer.Quarter(N) = _tempPlayer.Quarter(QuarterAlertQuarterComboBox.SelectedIndex + 1)
                End If
            Next

            _managePlayer = _tempPlayer
            _tempPlayer = Nothing

            UpdatePlayerInSettings()

            ManageTypePanel.Visible = True
            QuarterAlertPanel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cancel only swaps the panels back; _tempPlayer is left as it is and is not assigned to
    ''' _managePlayer here.
    ''' </summary>
    Private Sub QuarterAlertCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuarterAlertCancelButton.Click
        ManageTypePanel.Visible = True
        QuarterAlertPanel.Visible = False
    End Sub

#End Region

#Region "Match Settings"
    ''' <summary>
    ''' DisableAlerts follows the No radio. When both radios are unchecked because the certificate
    ''' rules disabled them, the value becomes False.
    ''' </summary>
    Private Sub MatchSettingOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchSettingOkButton.Click
        _managePlayer.DisableAlerts = (MatchSettingsAlertsNoRadioButton.Checked)

        Dim colour As Color = Color.Transparent
        ' This reverses the display mapping in ManageTypeMatchSettingsButton_Click. Any other text
        ' is treated as a known colour name, so "Red" becomes Color.Red.
        Select Case MatchSettingsRotationComboBox.Text
            Case "None"
                colour = Color.Transparent
            Case "Green"
                colour = Color.LawnGreen
            Case "Pink"
                colour = Color.DeepPink
            Case Else
                colour = Color.FromName(MatchSettingsRotationComboBox.Text)
        End Select

        _managePlayer.RotationColour = colour

        ' The player is saved or appended, and the form returns to the choice of setting type.
        UpdatePlayerInSettings()
        ManageTypePanel.Visible = True
        MatchSettingsPanel.Visible = False
    End Sub

    ''' <summary>
    ''' The radio and colour edits are discarded because nothing was written to _managePlayer.
    ''' </summary>
    Private Sub MatchSettingsCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchSettingsCancelButton.Click
        ManageTypePanel.Visible = True
        MatchSettingsPanel.Visible = False
    End Sub

#End Region

#Region "Match Alerts"

    ''' <summary>
    ''' These are match-wide thresholds, stored directly on the player rather than per quarter. Tick
    ''' values are shown as minutes text the same way as the quarter editor.
    ''' </summary>
    Private Sub ManageTypeMatchAlertButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageTypeMatchAlertButton.Click
        MatchAlertMinutesWarningTextBox.Text = CalcMinutes(_managePlayer.MinutesWarning, False)
        MatchAlertPercentWarningUpDown.Value = _managePlayer.PercentWarning
        MatchAlertMinutesAlertTextBox.Text = CalcMinutes(_managePlayer.MinutesAlert, False)
        MatchAlertPercentAlertUpDown.Value = _managePlayer.PercentAlert

        MatchAlertPanel.Visible = True
        ManageTypePanel.Visible = False

    End Sub

    ''' <summary>
    ''' Both masked texts are converted with TimeToTicks here. The Leave handlers below only control
    ''' whether this button is enabled.
    ''' </summary>
    Private Sub MatchAlertOkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchAlertOkButton.Click
        _managePlayer.MinutesWarning = TimeToTicks(MatchAlertMinutesWarningTextBox.Text)
        _managePlayer.PercentWarning = CInt(MatchAlertPercentWarningUpDown.Value)
        _managePlayer.MinutesAlert = TimeToTicks(MatchAlertMinutesAlertTextBox.Text)
        _managePlayer.PercentAlert = CInt(MatchAlertPercentAlertUpDown.Value)

        UpdatePlayerInSettings()

        ManageTypePanel.Visible = True
        MatchAlertPanel.Visible = False
    End Sub

    ''' <summary>
    ''' The cancel leaves _managePlayer untouched and returns to the type choice.
    ''' </summary>
    Private Sub MatchAlertCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchAlertCancelButton.Click
        ManageTypePanel.Visible = True
        MatchAlertPanel.Visible = False
    End Sub

#End Region

    ''' <summary>
    ''' Leaving an incomplete minutes-warning box disables OK, which stops TimeToTicks from running
    ''' on a partial mask; the value itself is read only when OK is pressed.
    ''' </summary>
    Private Sub MatchAlertMinutesWarningTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MatchAlertMinutesWarningTextBox.Leave
        MatchAlertOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        If CType(sender, MaskedTextBox).MaskCompleted Then
        End If
    End Sub

    ''' <summary>
    ''' This gates the minutes-alert box the same way.
    ''' </summary>
    Private Sub MatchAlertMinutesAlertTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MatchAlertMinutesAlertTextBox.Leave
        MatchAlertOkButton.Enabled = CType(sender, MaskedTextBox).MaskCompleted
        If CType(sender, MaskedTextBox).MaskCompleted Then
        End If
    End Sub

    ''' <summary>
    ''' The chosen file is read as a list of player settings. The binder limits which types the
    ''' formatter resolves while it deserializes.
    ''' </summary>
    Private Sub ImportMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImportMenuItem.Click
        Dim import As New OpenFileDialog
        import.DefaultExt = My.Resources.DataFileExtension
        import.Filter = String.Format("Data Files|*{0}", My.Resources.DataFileExtension)
        With import
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Code for importing settings file.
                Try
                    'read in state
                    Dim psList As List(Of MatchPlayerSettings)
                    ' When reading or casting fails, the catch runs before PlayerSettings is
                    ' assigned, so the existing list stays in place.
                    Using f As New FileStream(.FileName, FileMode.Open)
                        Dim b As New BinaryFormatter With {.Binder = New DataFileBinder}
                        psList = CType(b.Deserialize(f), List(Of MatchPlayerSettings))
                    End Using
                    'update settings
                    PlayerSettings = psList
                    'resave to make sure settings files are updated.
                    SavePlayerSettings()

                    ManageDifferentPlayer()

                    MessageBox.Show("Player settings successfully imported.",
                                    My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Catch ex As Exception
                    LogModule.LogMessage(43, ex.Message)
                    MessageBox.Show(String.Format("Error: Unable to import player settings.{0}{1}", vbNewLine, ex.Message),
                                    My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' This writes the whole PlayerSettings list in the binary format that ImportMenuItem_Click
    ''' reads. FileMode.Create overwrites an existing file of the same name, and success shows no
    ''' message.
    ''' </summary>
    Private Sub ExportMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportMenuItem.Click
        Dim export As New SaveFileDialog
        export.Title = "LanmeRel"
        export.DefaultExt = My.Resources.DataFileExtension
        export.FileName = "LanmeRel Player Settings"
        export.Filter = String.Format("Data Files|*{0}", My.Resources.DataFileExtension)
        With export
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Code for exporting settings file.
                Try
                    'write out team/player/tag settings
                    Using f As New FileStream(.FileName, FileMode.Create)
                        Dim b As New BinaryFormatter
                        b.Serialize(f, PlayerSettings)
                    End Using
                Catch ex As Exception
                    ' Failures are logged with their message and shown to the user; any partial
                    ' file is left as the stream wrote it.
                    LogModule.LogMessage(44, ex.Message)
                    MessageBox.Show(String.Format("Error: Unable to export player settings.{0}{1}", vbNewLine, ex.Message),
                                    My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' The about box is shown modally, so this form waits until it closes.
    ''' </summary>
    Private Sub AboutMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutMenuItem.Click
        AboutForm.ShowDialog()
    End Sub

#End Region

End Class

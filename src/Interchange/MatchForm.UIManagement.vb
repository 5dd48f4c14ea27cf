' Pushes match state into the form's controls and starts each quarter. Every method that updates
' the UI first checks InvokeRequired and re-calls itself through Invoke, so its body only runs on
' the UI thread. SetFormProperties, SetMenuProperties and SetToolStripProperties read the shared
' GlobalMatch, GlobalSettings and GlobalCertificate objects and refresh labels, menus and toolbar
' buttons to match. StartQuarter moves the match to the next quarter and resets the quarter
' counters. It records an undo entry, marks the match in progress and starts MainTimer, then calls
' SetToolStripProperties so the buttons reflect the new state.
Imports FTLibrary
Imports LanmeRel.Interchange.GlobalModule
Imports LanmeRel.Interchange.LogModule
Imports LanmeRel.Interchange.CalculationsModule
Imports LanmeRel.Interchange.SaveModule
Imports LanmeRel.Interchange.ImportExportModule

Namespace Interchange
Partial Public Class MatchForm
    Inherits Form

#Region "Form Senders"

    ''' <summary>
    ''' Stores a player's rotation colour and repaints that player. For a home field player, when
    ''' the opposition interchange is not being recorded, it also recolours the player's row in
    ''' HomeRotationListView. Transparent resets the row to black on white. LawnGreen, Orange and
    ''' Yellow backgrounds keep black text, and any other colour gets white text. Away players only
    ''' have the setting stored and their colours refreshed.
    ''' </summary>
    Private Sub SetPlayerRotationColour(ByVal teamType As String, ByVal matchID As Integer, ByVal rotationColour As Color)
        ' Invoke blocks until the UI thread has run the same call with the same arguments; the
        ' Return stops the body from also running on the calling thread.
        If InvokeRequired Then Invoke(New _playerRotationColourDelegate(AddressOf SetPlayerRotationColour), New Object() {teamType, matchID, rotationColour}) : Return
        Try
            Select Case teamType
                Case "Home"
                    GlobalMatch.HomeTeam.Players(matchID).Settings.RotationColour = rotationColour
                    ' The row is found through the player's RotationListID, so that index must
                    ' match the player's position in HomeRotationListView. Both sides of the
                    ' non-short-circuit And are always evaluated.
                    If Not GlobalMatch.RecordOppositionInterchange And GlobalMatch.HomeTeam.Players(matchID).Status = MatchPlayer.MatchPlayerStatus.Field Then
                        If rotationColour = Color.Transparent Then
                            HomeRotationListView.Items(GlobalMatch.HomeTeam.Players(matchID).RotationListID).BackColor = Color.White
                            HomeRotationListView.Items(GlobalMatch.HomeTeam.Players(matchID).RotationListID).ForeColor = Color.Black
                        Else
                            HomeRotationListView.Items(GlobalMatch.HomeTeam.Players(matchID).RotationListID).BackColor = rotationColour
                            If rotationColour = Color.LawnGreen Or rotationColour = Color.Orange Or rotationColour = Color.Yellow Then
                                HomeRotationListView.Items(GlobalMatch.HomeTeam.Players(matchID).RotationListID).ForeColor = Color.Black
                            Else
                                HomeRotationListView.Items(GlobalMatch.HomeTeam.Players(matchID).RotationListID).ForeColor = Color.White
                            End If
                        End If
                    End If
                    ' Runs whether or not the list row was recoloured, so the player's other
                    ' displays pick up the new colour.
                    SetHomePlayerColours(GlobalMatch.HomeTeam.Players(matchID), True)

                Case "Away"
                    GlobalMatch.AwayTeam.Players(matchID).Settings.RotationColour = rotationColour
                    SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(matchID), True)

            End Select
        Catch ex As Exception
            ' Any exception is logged with code 87 and swallowed, so a failed recolour never
            ' reaches the caller.
            LogMessage(87, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the player match report for the team type and player ID last held in
    ''' _selectedContextType and _selectedContextID. A failure shows an error box with the
    ''' report-viewer resource text and the exception message, each on its own line.
    ''' </summary>
    Private Sub PlayerReportContextItem_Click(sender As Object, e As EventArgs) Handles PlayerReportContextItem.Click
        Try
            PlayerMatchReportForm.TeamType = _selectedContextType
            PlayerMatchReportForm.PlayerID = _selectedContextID
            PlayerMatchReportForm.Show()
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "UI Management (Break up)"

    ''' <summary>
    ''' Refreshes the window title, time label, rotation counters, team names and logos, list
    ''' visibility and licence-dependent controls from the current match. The time label has three
    ''' cases: the match status when no quarter is running, "Quarter Paused" when paused, and
    ''' otherwise "Current Time". For example, a paused second quarter reads "Quarter Paused:
    ''' &lt;time&gt; [Q2]".
    ''' </summary>
    Private Sub SetFormProperties()
        If InvokeRequired Then Invoke(New MethodInvoker(AddressOf SetFormProperties)) : Return

        Text = String.Format("{0}{1}", GlobalMatch.Title, GlobalCertificate.TitleExtension)
        If Not GlobalMatch.InProgress Then
            CurrentTimeLabel.Text = GlobalMatch.Status()
        ElseIf GlobalMatch.IsPaused Then
            CurrentTimeLabel.Text = String.Format("Quarter Paused: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime(), False), GlobalMatch.CurrentQuarter)
        Else
            CurrentTimeLabel.Text = String.Format("Current Time: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime(), False), GlobalMatch.CurrentQuarter)
        End If
        ' Rotation counts, rates and speeds are only filled in once a quarter has started; before
        ' that these labels keep whatever text they already hold.
        If GlobalMatch.CurrentQuarter > 0 Then
            HomePositionRotationsQuarterCountLabel.Text = String.Concat("Rotations: ", GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations)
            HomePositionRotationsMatchCountLabel.Text = String.Concat("Rotations: ", GlobalMatch.HomeTeam.MatchRotations())
            HomePositionRotationsQuarterRateLabel.Text = String.Concat("Rate: ", CalcRotationsRate(GlobalMatch.CurrentTime(), GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations, False))
            HomePositionRotationsQuarterSpeedLabel.Text = String.Concat("Speed: ", GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed.ToString("N1"))
            HomePositionRotationsMatchRateLabel.Text = String.Concat("Rate: ", CalcRotationsRate(GlobalMatch.MatchTime(), GlobalMatch.HomeTeam.MatchRotations(), False))
            HomePositionRotationsMatchSpeedLabel.Text = String.Concat("Speed: ", GlobalMatch.HomeTeam.MatchRotationSpeed().ToString("N1"))
            FieldRotationCountQuarterLabel.Text = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
            With FieldRotationCountQuarterLabel
                ' Centres the label in its panel. The division gives a Double that is converted to
                ' Integer with banker's rounding: panel 121 and label 40 gives 40.5, which becomes
                ' 40.
                .Left = ((FieldRotationCountQuarterPanel.Width - .Width) / 2)
            End With
            FieldRotationCountMatchLabel.Text = GlobalMatch.HomeTeam.MatchRotations()
            With FieldRotationCountMatchLabel
                .Left = ((FieldRotationCountMatchPanel.Width - .Width) / 2)
            End With
            ' The on-field counters show only while the home interchange is being recorded and the
            ' match is not at FULL TIME.
            FieldRotationCountLayoutPanel.Visible = (Not GlobalMatch.RecordOppositionInterchange And Not GlobalMatch.Status = "FULL TIME")
            FieldRotationCountSpeedLabel.Text = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed.ToString("N1")
            With FieldRotationCountSpeedLabel
                ' Centres horizontally, and vertically within the space below the header, then
                ' shifts down by the header's bottom less 3. For example, panel height 100, header
                ' height and bottom 20, and label height 30 give (100-20-30)/2 + 20 - 3 = 42.
                .Location = New Point(((FieldRotationCountSpeedPanel.Width - .Width) / 2), ((FieldRotationCountSpeedPanel.Height - FieldRotationCountSpeedHeaderLabel.Height - .Height) / 2) + FieldRotationCountSpeedHeaderLabel.Bottom - 3)
            End With
            FieldRotationCountSpeedPanel.Visible = (Not GlobalMatch.RecordOppositionInterchange And Not GlobalMatch.Status = "FULL TIME")
        End If
        HomeNameLabel.Text = GlobalMatch.HomeTeam.Name
        If GlobalMatch.HomeTeam.Logo IsNot Nothing Then
            HomeGoalButton.Image = GlobalMatch.HomeTeam.Logo
            HomeLogoPictureBox.Image = GlobalMatch.HomeTeam.Logo
            HomeLogoPictureBox.Visible = True
            With HomeLogoPictureBox
                ' Centres logo, 3-pixel gap and name as one group on the midpoint between
                ' HomeRotationConfirmButton.Right and AwayRotationClearButton.Left, plus 3. For
                ' example, Right 100 and Left 500 give midpoint 300; a logo of 40 and a name of
                ' 100 give 300 - 143/2 + 3 = 231.5, which rounds to 232.
                .Left = (((AwayRotationClearButton.Left - HomeRotationConfirmButton.Right) / 2) + HomeRotationConfirmButton.Right - ((.Width + 3 + HomeNameLabel.Width) / 2)) + 3
            End With
            With HomeNameLabel
                ' The name follows the logo after the same 3-pixel gap used in the group width
                ' above.
                .Left = HomeLogoPictureBox.Right + 3
            End With
        Else
            With HomeNameLabel
                ' Without a logo, only the name's own width is centred on the same midpoint.
                .Left = (((AwayRotationClearButton.Left - HomeRotationConfirmButton.Right) / 2) + HomeRotationConfirmButton.Right - (.Width / 2)) + 3
            End With
        End If
        AwayNameLabel.Text = GlobalMatch.AwayTeam.Name
        If GlobalMatch.AwayTeam.Logo IsNot Nothing Then
            AwayGoalButton.Image = GlobalMatch.AwayTeam.Logo
            AwayLogoPictureBox.Image = GlobalMatch.AwayTeam.Logo
            AwayLogoPictureBox.Visible = True
            ' Uses the same horizontal anchors as the home side, so both team headers are centred
            ' on the same midpoint.
            With AwayLogoPictureBox
                .Left = (((AwayRotationClearButton.Left - HomeRotationConfirmButton.Right) / 2) + HomeRotationConfirmButton.Right - ((.Width + 3 + AwayNameLabel.Width) / 2)) + 3
            End With
            With AwayNameLabel
                .Left = AwayLogoPictureBox.Right + 3
            End With
        Else
            With AwayNameLabel
                .Left = (((AwayRotationClearButton.Left - HomeRotationConfirmButton.Right) / 2) + HomeRotationConfirmButton.Right - (.Width / 2)) + 3
            End With
        End If
        HidePlayerPanel()
        DisplayPositionLabels()
        ' Recording the opposition hides the home rotation list. Otherwise the home list is shown
        ' and the away field rotations list is hidden; the first branch does not change the away
        ' list's visibility.
        If GlobalMatch.RecordOppositionInterchange Then
            HomeRotationListView.Visible = False
        Else
            HomeRotationListView.Visible = True
            AwayFieldRotationsListView.Visible = False
        End If
        ' This and every following Enabled line use the same test: trial licence, or
        ' InterchangeType above 1. For example, a non-trial certificate with InterchangeType 1
        ' disables the server menu, the alert items, and all warning, alert, bench and apply
        ' controls on the three player panels.
        RunServerMenuItem.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        ManualAlertContextItem.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        DisableAlertsContextItem.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelWarningTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelWarningUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelWarningDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelAlertTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelAlertUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelAlertDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelBenchTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelBenchUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelBenchDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelApplyButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelApplyQuarterButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePlayerPanelApplyPlayerButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelWarningTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelWarningUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelWarningDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelAlertTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelAlertUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelAlertDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelBenchTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelBenchUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelBenchDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelApplyButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelApplyQuarterButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        HomePositionPlayerPanelApplyPlayerButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelWarningTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelWarningUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelWarningDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelAlertTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelAlertUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelAlertDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelBenchTextBox.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelBenchUpButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelBenchDownButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelApplyButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelApplyQuarterButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldPlayerPanelApplyPlayerButton.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
    End Sub

    ''' <summary>
    ''' Syncs menu visibility and check marks with the match status, user settings and licence. It
    ''' also relabels the report submenus with team names when the opposition is recorded, and
    ''' refreshes network controls for a client.
    ''' </summary>
    Private Sub SetMenuProperties()
        If InvokeRequired Then Invoke(New MethodInvoker(AddressOf SetMenuProperties)) : Return

        ProjectsReportMenuItem.Visible = Not GlobalMatch.Status() = "FULL TIME"
        ScoreboardMenuItem.Visible = GlobalMatch.CurrentQuarter > 0
        ToolStripSeparator6.Visible = GlobalMatch.CurrentQuarter > 0
        ' PlayerNameDisplayMode packs two choices: the low bit turns on the number, and the pairs
        ' 2-3, 4-5 and 6-7 pick the name style. For example, 5 checks both the number and the
        ' first name items. Modes 0 and 1 check no name style here, and no item is ever unchecked
        ' here.
        DisplayNumberMenuItem.Checked = (GlobalSettings.PlayerNameDisplayMode Mod 2) <> 0
        Select Case GlobalSettings.PlayerNameDisplayMode
            Case 2, 3
                DisplayFirstInitialMenuItem.Checked = True

            Case 4, 5
                DisplayFirstNameMenuItem.Checked = True

            Case 6, 7
                DisplayCustomNameMenuItem.Checked = True

        End Select
        ShowPlayerPanelsMenuItem.Checked = Not GlobalSettings.Interchange.HidePlayerPanel
        ShowFieldPositionsMenuItem.Checked = Not GlobalSettings.Interchange.HidePositionLabels
        InverseFieldColoursMenuItem.Checked = GlobalSettings.Interchange.InvertFieldColours
        ' Items with empty Text, such as separators, are skipped. Within each report submenu, an
        ' item labelled "Home" becomes the home team name plus "...", and any other item gets the
        ' away team name; all of them are made visible.
        If GlobalMatch.RecordOppositionInterchange Then
            For Each reportSubMenuItem As Object In ReportsMenuItem.DropDownItems
                If Not reportSubMenuItem.Text = String.Empty Then
                    For Each reportMenu As ToolStripMenuItem In reportSubMenuItem.DropDownItems
                        If reportMenu.Text = "Home" Then
                            reportMenu.Text = String.Concat(GlobalMatch.HomeTeam.Name, "...")
                        Else
                            reportMenu.Text = String.Concat(GlobalMatch.AwayTeam.Name, "...")
                        End If
                        reportMenu.Visible = True
                    Next
                End If
            Next
        End If
        If IsNetworkClient() Then
            UpdateNetworkControls(ControlMode.NetworkConnect)
        End If
        ' Field drag is ticked only when drag is unlocked in settings and the licence allows it;
        ' otherwise it is shown unticked.
        FieldDragMenuItem.Checked = (Not GlobalSettings.Interchange.LockFieldDrag And (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1))
        FieldDragMenuItem.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        FieldDragCheckBox.Checked = (Not GlobalSettings.Interchange.LockFieldDrag And (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1))
        ' And binds tighter than Or here, so this reads TrialFlag Or (InterchangeType > 1 And not
        ' FULL TIME). A trial licence therefore shows the checkbox even at full time.
        FieldDragCheckBox.Visible = GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1 And Not GlobalMatch.Status = "FULL TIME"
        WarningAlertSystemMenuItem.Checked = (GlobalSettings.Interchange.AlertSystem And (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1))
        WarningAlertSystemMenuItem.Enabled = (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
        GoalCheckSystemMenuItem.Checked = GlobalSettings.Interchange.GoalCheckSystem
        RotationSwitchSystemMenuItem.Checked = GlobalSettings.Interchange.RotationSwitchSystem
    End Sub

    ''' <summary>
    ''' Sets toolbar button captions, visibility and enabled state from the quarter number, the
    ''' running and paused flags, network mode and the undo list. StartQuarter calls it after
    ''' changing InProgress.
    ''' </summary>
    Private Sub SetToolStripProperties()
        If InvokeRequired Then Invoke(New MethodInvoker(AddressOf SetToolStripProperties)) : Return
        UpdateGoalButtons()
        ' Quarter 0 means the match has not begun, so the button reads "Start Match". While a
        ' quarter runs it reads "End Quarter", and between quarters it reads "Start Quarter".
        If GlobalMatch.CurrentQuarter = 0 Then
            StartQuarterButton.Text = "Start Match"
        ElseIf GlobalMatch.InProgress Then
            StartQuarterButton.Text = "End Quarter"
        Else
            StartQuarterButton.Text = "Start Quarter"
        End If
        If GlobalMatch.IsPaused Then
            PauseQuarterButton.Text = "Resume Quarter"
        Else
            PauseQuarterButton.Text = "Pause Quarter"
        End If
        UndoButton.Visible = GlobalMatch.InProgress
        ToolStripSeparator11.Visible = GlobalMatch.InProgress
        ' Evaluates to true whenever the status is anything other than FULL TIME; the second term
        ' never changes the result.
        StartQuarterButton.Visible = (Not GlobalMatch.Status = "FULL TIME" And Not (GlobalMatch.Status = "FULL TIME" And Not GlobalMatch.InProgress))
        ' Replay and Change Players depend on the literal ConnectionLabel text "Server Stopped",
        ' so renaming that status text changes when these buttons appear.
        ReplayQuarterButton.Visible = GlobalMatch.Status = "FULL TIME" And Not IsNetworkClient() And ConnectionLabel.Text = "Server Stopped"
        PauseQuarterButton.Visible = GlobalMatch.InProgress
        ToolStripSeparator2.Visible = GlobalMatch.CurrentQuarter > 0 And Not GlobalMatch.Status = "FULL TIME"
        HomeGoalButton.Visible = GlobalMatch.CurrentQuarter > 0
        AwayGoalButton.Visible = GlobalMatch.CurrentQuarter > 0
        ChangePlayersButton.Visible = GlobalMatch.CurrentQuarter = 0 And Not IsNetworkClient() And ConnectionLabel.Text = "Server Stopped"
        ' Undo is enabled only when _undoList holds entries; StartQuarter adds one at each
        ' non-replay quarter start.
        UndoButton.Enabled = _undoList.Count > 0
        HomeGoalButton.Enabled = Not GlobalMatch.IsPaused
        AwayGoalButton.Enabled = Not GlobalMatch.IsPaused
    End Sub

    ''' <summary>
    ''' Restarts MainTimer only for a running, unpaused quarter; in any other state the timer is
    ''' left as it is and is not stopped here.
    ''' </summary>
    Private Sub CheckMatchInProgress()
        If InvokeRequired Then Invoke(New MethodInvoker(AddressOf CheckMatchInProgress)) : Return

        If GlobalMatch.InProgress And Not GlobalMatch.IsPaused Then
            MainTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Starts the next quarter. The steps run in this order: back up, increment the quarter, start
    ''' the home side, reset the counter labels, start the away side or show the field counters, add
    ''' an undo entry, set InProgress, start the timer, and refresh the toolbar.
    ''' </summary>
    Private Sub StartQuarter()
        If InvokeRequired Then Invoke(New MethodInvoker(AddressOf StartQuarter)) : Return

        Try
            ' A failed backup is ignored, so it cannot block the quarter from starting.
            Try
                SaveMatchBackup()
            Catch ex As Exception
            End Try
            ' The increment comes before StartHomeQuarter, so the home side starts against the new
            ' quarter number; the first call moves the match from 0 to 1.
            GlobalMatch.CurrentQuarter += 1
            StartHomeQuarter()
            HomePositionRotationsQuarterCountLabel.Text = "Rotations: 0"
            HomePositionRotationsQuarterRateLabel.Text = "Rate: 0.00"
            HomePositionRotationsQuarterSpeedLabel.Text = "Speed: 0.0"
            FieldRotationCountQuarterLabel.Text = "0"
            With FieldRotationCountQuarterLabel
                .Left = ((FieldRotationCountQuarterPanel.Width - .Width) / 2)
            End With
            FieldRotationCountSpeedLabel.Text = "0.0"
            With FieldRotationCountSpeedLabel
                .Location = New Point(((FieldRotationCountSpeedPanel.Width - .Width) / 2), ((FieldRotationCountSpeedPanel.Height - FieldRotationCountSpeedHeaderLabel.Height - .Height) / 2) + FieldRotationCountSpeedHeaderLabel.Bottom - 3)
            End With
            ' When the opposition is recorded, the away side is started as well. Otherwise the
            ' home-only counter panels are made visible for the new quarter.
            If GlobalMatch.RecordOppositionInterchange Then
                StartAwayQuarter()
            Else
                FieldRotationCountLayoutPanel.Visible = True
                FieldRotationCountSpeedPanel.Visible = True
            End If
            CurrentTimeLabel.Text = String.Format("Current Time: 00:00 [Q{0}]", GlobalMatch.CurrentQuarter)
            ScoreboardMenuItem.Visible = True
            ToolStripSeparator6.Visible = True
            ' Type StartQuarter marks a quarter start for undo; replays add no such entry.
            If Not GlobalMatch.ReplayQuarter Then
                _undoList.Add(New Undo() With {.Type = UndoType.StartQuarter})
            End If
            ' InProgress is set before the timer starts and before SetToolStripProperties runs.
            ' That refresh then shows "End Quarter", shows the pause and undo buttons, and enables
            ' undo.
            GlobalMatch.InProgress = True
            MainTimer.Start()
            SetToolStripProperties()
        Catch ex As Exception
            ' Errors are logged with code 88. An exception after the increment leaves
            ' CurrentQuarter advanced while InProgress may still be false.
            LogMessage(88, ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace

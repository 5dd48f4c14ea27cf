' Builds the away team's rows in the three statistic grids (compare, team and percenter) and keeps
' the match's toolbars, menus, labels and recording buttons in step with the match state. Player
' rows come first from AddAwayPlayerToStatsListViews, and the two team total rows come from
' AddTeamsToAwayListViews. The quarter methods (StartQuarter, EndQuarter, PauseQuarter) change the
' GlobalMatch flags InProgress, IsPaused and CurrentQuarter, start or stop MatchTimer, and then
' call SetToolStripProperties and SetButtonStates, which read those flags back. Methods that touch
' controls re-invoke themselves through Me.Invoke when called off the UI thread.
#Region " Imports "

Imports System.IO
Imports System.Media

Imports AxWMPLib
Imports WMPLib

Imports FTLibrary
Imports LanmeRel.GlobalModule 'So Global variables available
Imports FTReports

Imports System.Deployment.Application
Imports System.Reflection

Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Win32

#End Region

Namespace FootyStat
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one row per grid for the player, records each row's index on the player, and leaves the
    ''' stat cells empty. Each row has the number in column 0, the name in column 1, then one cell
    ''' per stat column at index i + 2. The cell whose index equals the grid's sort property gets
    ''' the sort colours. For example, a sort property of 3 highlights i = 1, the second stat
    ''' column.
    ''' </summary>
    Private Sub AddAwayPlayerToStatsListViews(ByRef playerItem As MatchPlayer)

        'ADD AWAY PLAYER TO COMPARE GRID
        Dim compareGridItem As New ListViewItem(New String() {playerItem.Number}) With {
            .Tag = playerItem.MatchID,
            .UseItemStyleForSubItems = False,
            .BackColor = If(GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty = 0, StatSortColumnBackColour, Color.Transparent)
        }
        ' UseItemStyleForSubItems is False on the row above, so each cell's own BackColor is what
        ' the grid shows.
        compareGridItem.SubItems.Add(New ListViewItem.ListViewSubItem With {
            .Text = playerItem.FullName(GlobalSettings.PlayerNameDisplayMode, False),
            .BackColor = If(GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty = 1, StatSortColumnBackColour, Color.Transparent)
        })

        For i As Integer = 0 To GlobalMatch.StatGridCompareColumns.Count - 1
            compareGridItem.SubItems.Add(New ListViewItem.ListViewSubItem With {
                .Text = "",
                .BackColor = If(i + 2 = GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty, StatSortColumnBackColour, GlobalMatch.StatGridCompareColumns(i).BackColour),
                .ForeColor = If(i + 2 = GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty, StatSortColumnForeColour, GlobalMatch.StatGridCompareColumns(i).ForeColour)
            })
        Next

        AwayCompareListView.Items.Add(compareGridItem)
        ' The stored index is Count - 1 straight after the Add, so it only matches the row while
        ' no earlier rows are removed or reordered.
        playerItem.StatCompareGridID = AwayCompareListView.Items.Count - 1

        'ADD AWAY PLAYER TO TEAM GRID
        Dim teamGridItem As New ListViewItem(New String() {playerItem.Number}) With {
            .Tag = playerItem.MatchID,
            .UseItemStyleForSubItems = False,
            .BackColor = If(GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty = 0, StatSortColumnBackColour, Color.Transparent)
        }
        teamGridItem.SubItems.Add(New ListViewItem.ListViewSubItem With {
            .Text = playerItem.FullName(GlobalSettings.PlayerNameDisplayMode, False),
            .BackColor = If(GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty = 1, StatSortColumnBackColour, Color.Transparent)
        })

        For i As Integer = 0 To GlobalMatch.StatGridTeamColumns.Count - 1
            teamGridItem.SubItems.Add(New ListViewItem.ListViewSubItem With {
                .Text = "",
                .BackColor = If(i + 2 = GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty, StatSortColumnBackColour, GlobalMatch.StatGridTeamColumns(i).BackColour),
                .ForeColor = If(i + 2 = GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty, StatSortColumnForeColour, GlobalMatch.StatGridTeamColumns(i).ForeColour)
            })
        Next

        AwayTeamListView.Items.Add(teamGridItem)
        ' Same index bookkeeping as the compare grid, but for the team grid.
        playerItem.StatTeamGridID = AwayTeamListView.Items.Count - 1

        'ADD AWAY PLAYER TO PERCENTER GRID
        Dim PercenterGridItem As New ListViewItem(New String() {playerItem.Number}) With {
            .Tag = playerItem.MatchID,
            .UseItemStyleForSubItems = False,
            .BackColor = If(GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty = 0, StatSortColumnBackColour, Color.Transparent)
        }
        PercenterGridItem.SubItems.Add(New ListViewItem.ListViewSubItem With {
            .Text = playerItem.FullName(GlobalSettings.PlayerNameDisplayMode, False),
            .BackColor = If(GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty = 1, StatSortColumnBackColour, Color.Transparent)
        })

        For i As Integer = 0 To GlobalMatch.StatGridPercenterColumns.Count - 1
            PercenterGridItem.SubItems.Add(New ListViewItem.ListViewSubItem With {
                .Text = "",
                .BackColor = If(i + 2 = GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty, StatSortColumnBackColour, GlobalMatch.StatGridPercenterColumns(i).BackColour),
                .ForeColor = If(i + 2 = GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty, StatSortColumnForeColour, GlobalMatch.StatGridPercenterColumns(i).ForeColour)
            })
        Next

        AwayPercenterListView.Items.Add(PercenterGridItem)
        ' Same index bookkeeping for the percenter grid.
        playerItem.StatPercenterGridID = AwayPercenterListView.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Appends an away total row (pink) and then a home total row (blue) to each of the three
    ''' grids, in bold. Their Tag is the text "Away" or "Home" rather than a MatchID, which sets
    ''' them apart from player rows.
    ''' </summary>
    Private Sub AddTeamsToAwayListViews()
        'ADD HOME AND AWAY TEAMS TO COMPARE GRID
        Dim awayTeamRow As New ListViewItem(New String() {"", GlobalMatch.AwayTeam.Name}) With {
            .Tag = "Away",
            .BackColor = Color.LightPink,
            .Font = New Font(AwayCompareListView.Font.FontFamily, AwayCompareListView.Font.Size, FontStyle.Bold)
        }
        ' Both rows start with a blank number column and the team name.
        Dim homeTeamRow As New ListViewItem(New String() {"", GlobalMatch.HomeTeam.Name}) With {
            .Tag = "Home",
            .BackColor = Color.LightBlue,
            .Font = New Font(AwayCompareListView.Font.FontFamily, AwayCompareListView.Font.Size, FontStyle.Bold)
        }
        ' Adds one blank cell per stat column, so the team rows have as many columns as the player
        ' rows.
        For Each statItem As StatColumn In GlobalMatch.StatGridCompareColumns
            awayTeamRow.SubItems.Add("")
            homeTeamRow.SubItems.Add("")
        Next

        AwayCompareListView.Items.Add(awayTeamRow)
        AwayCompareListView.Items.Add(homeTeamRow)

        'ADD HOME AND AWAY TEAMS TO TEAM GRID
        awayTeamRow = New ListViewItem(New String() {"", GlobalMatch.AwayTeam.Name}) With {
            .Tag = "Away",
            .BackColor = Color.LightPink,
            .Font = New Font(AwayTeamListView.Font.FontFamily, AwayTeamListView.Font.Size, FontStyle.Bold)
        }
        homeTeamRow = New ListViewItem(New String() {"", GlobalMatch.HomeTeam.Name}) With {
            .Tag = "Home",
            .BackColor = Color.LightBlue,
            .Font = New Font(AwayTeamListView.Font.FontFamily, AwayTeamListView.Font.Size, FontStyle.Bold)
        }
        For Each statItem As StatColumn In GlobalMatch.StatGridTeamColumns
            awayTeamRow.SubItems.Add("")
            homeTeamRow.SubItems.Add("")
        Next

        AwayTeamListView.Items.Add(awayTeamRow)
        AwayTeamListView.Items.Add(homeTeamRow)

        'ADD HOME AND AWAY TEAMS TO PERCENTER GRID
        awayTeamRow = New ListViewItem(New String() {"", GlobalMatch.AwayTeam.Name}) With {
            .Tag = "Away",
            .BackColor = Color.LightPink,
            .Font = New Font(AwayPercenterListView.Font.FontFamily, AwayPercenterListView.Font.Size, FontStyle.Bold)
        }
        homeTeamRow = New ListViewItem(New String() {"", GlobalMatch.HomeTeam.Name}) With {
            .Tag = "Home",
            .BackColor = Color.LightBlue,
            .Font = New Font(AwayPercenterListView.Font.FontFamily, AwayPercenterListView.Font.Size, FontStyle.Bold)
        }
        For Each statItem As StatColumn In GlobalMatch.StatGridPercenterColumns
            awayTeamRow.SubItems.Add("")
            homeTeamRow.SubItems.Add("")
        Next

        AwayPercenterListView.Items.Add(awayTeamRow)
        AwayPercenterListView.Items.Add(homeTeamRow)

    End Sub

#Region " Stat Buttons "

    ''' <summary>
    ''' A stat is recorded only when _currentPlayer is above -2. The sender is accessed late-bound:
    ''' its Tag is the stat index and its Text is the stat label.
    ''' </summary>
    Private Sub statButton_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If _currentPlayer > -2 Then
            AddStat(sender.Tag, sender.Text, "Statistic", _currentTeam, _currentPlayer)
            ' Sends message 301 built from a team digit ("2" for away, "1" otherwise), the player
            ' padded to two digits, and the stat Tag padded to two digits. For example, away
            ' player 7 with stat 12 gives "20712".
            SendNetworkMessage(301, If(_currentTeam = "Away", "2", "1") & _currentPlayer.ToString.PadLeft(2, "0") & sender.Tag.ToString.PadLeft(2, "0"))
        End If
    End Sub

    Private Sub statButton_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The button's Name holds its category, which picks the hover colour; any other name
        ' leaves the colour unchanged.
        Select Case sender.Name
            Case "Positive"
                statButton(sender.Tag).BackColor = Color.LightGreen
            Case "Neutral"
                statButton(sender.Tag).BackColor = Color.LightYellow
            Case "Negative"
                statButton(sender.Tag).BackColor = Color.LightSalmon
        End Select
    End Sub

    Private Sub statButton_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Restores the colour from StatCollection using the same Tag, so a button's Tag must index
        ' both statButton and StatCollection.
        statButton(sender.Tag).BackColor = GlobalMatch.StatCollection(sender.Tag).BackColour
    End Sub

#End Region

#Region " Toolbars, Menu's, Labels "

    ''' <summary>
    ''' Handles a system power-mode change. On suspend the form calls Disconnect(False); on resume
    ''' and other modes it only logs.
    ''' </summary>
    Private Sub PowerChanged(sender As Object, e As PowerModeChangedEventArgs)
        If e.Mode = PowerModes.Resume Then

            LogModule.LogMessage(LogMessageType.Notification, "Power Changed - Resume")

        ElseIf e.Mode = PowerModes.Suspend Then

            LogModule.LogMessage(LogMessageType.Notification, "Power Changed - Suspend")
            Disconnect(False)

        Else

            ' Modes other than Resume and Suspend are logged with the mode value appended.
            LogModule.LogMessage(LogMessageType.Notification, "Power Changed - " & e.Mode)

        End If
    End Sub

    ''' <summary>
    ''' Restarts MatchTimer only when a quarter is running and not paused; otherwise the timer is
    ''' left as it is.
    ''' </summary>
    Private Sub CheckMatchInProgress()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf CheckMatchInProgress))
        Else
            If GlobalMatch.InProgress And Not GlobalMatch.IsPaused Then
                MatchTimer.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills in the title, the team names, the panel visibility and the time label from GlobalMatch
    ''' and the settings.
    ''' </summary>
    Private Sub SetFormProperties()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SetFormProperties))
        Else
            'Sets the form title
            Me.Text = $"{GlobalMatch.Title}{GlobalCertificate.TitleExtension}"

            'Changes Player GroupBoxes to team names
            HomePlayersGroupBox.Text = GlobalMatch.HomeTeam.Name
            AwayPlayersGroupBox.Text = GlobalMatch.AwayTeam.Name

            ' Because of the ElseIf, at most one panel is collapsed. Hiding home players collapses
            ' Panel2, and away players are only checked when home players are shown.
            If Not GlobalSettings.FootyStat.HomeSettings.ShowPlayers Then
                PlayerSplitContainer.Panel2Collapsed = True
            ElseIf Not GlobalSettings.FootyStat.AwaySettings.ShowPlayers Then
                PlayerSplitContainer.Panel1Collapsed = True
            End If

            SetPlayerButtons()

            'Sets text for the custom Field State buttons
            HomeKickInButton.Text = $"{GlobalMatch.HomeTeam.Name} Kick In"
            ZoneForwardButton.Text = $"{GlobalMatch.HomeTeam.Name} 50"
            AwayKickInButton.Text = $"{GlobalMatch.AwayTeam.Name} Kick In"
            ZoneBackButton.Text = $"{GlobalMatch.AwayTeam.Name} 50"

            ' Running a server needs a non-trial certificate with FootyStatType above 1.
            RunServerMenuItem.Enabled = Not GlobalCertificate.TrialFlag And GlobalCertificate.FootyStatType > 1

            'On form load when there is no current match set the time display text to the match's current status 
            'i.e. Quarter / Start Match / Full Time.
            If Not GlobalMatch.InProgress Then
                CurrentTimeLabel.Text = GlobalMatch.Status
            ElseIf GlobalMatch.IsPaused Then
                CurrentTimeLabel.Text = $"Quarter Paused: {CalcMinutes(GlobalMatch.CurrentTime, False)} [Q{GlobalMatch.CurrentQuarter}]"
            Else
                CurrentTimeLabel.Text = $"Current Time: {CalcMinutes(GlobalMatch.CurrentTime, False)} [Q{GlobalMatch.CurrentQuarter}]"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Syncs the menu check marks, visibility and team-name texts with the settings and the match.
    ''' </summary>
    Private Sub SetMenuProperties()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SetMenuProperties))
        Else
            ScoreboardMenuItem.Visible = (GlobalMatch.CurrentQuarter > 0)
            ToolStripSeparator6.Visible = (GlobalMatch.CurrentQuarter > 0)

            'Set Player Name Menu Items
            DisplayNumberMenuItem.Checked = (GlobalSettings.PlayerNameDisplayMode Mod 2) <> 0

            Select Case GlobalSettings.PlayerNameDisplayMode
                Case 2, 3
                    DisplayFirstInitialMenuItem.Checked = True
                Case 4, 5
                    DisplayFirstNameMenuItem.Checked = True
                Case 6, 7
                    DisplayCustomNameMenuItem.Checked = True
            End Select

            ShowHomeTeamMenuItem.Text = "Show " & GlobalMatch.HomeTeam.Name
            ShowHomeTeamMenuItem.Checked = GlobalSettings.FootyStat.HomeSettings.ShowPlayers
            ' Each team's Show item is enabled only while the other team is shown, so both teams
            ' can never be hidden from this menu.
            ShowHomeTeamMenuItem.Enabled = GlobalSettings.FootyStat.AwaySettings.ShowPlayers

            ShowAwayTeamMenuItem.Text = "Show " & GlobalMatch.AwayTeam.Name
            ShowAwayTeamMenuItem.Checked = GlobalSettings.FootyStat.AwaySettings.ShowPlayers
            ShowAwayTeamMenuItem.Enabled = GlobalSettings.FootyStat.HomeSettings.ShowPlayers

            ShowPlayersOnRightMenuItem.Checked = GlobalSettings.FootyStat.ShowPlayersOnRight

            'Changes Team Report Menu Item to team names
            HomeReportMenuItem.Text = GlobalMatch.HomeTeam.Name & "..."
            AwayReportMenuItem.Text = GlobalMatch.AwayTeam.Name & "..."

            ' Network clients get their network controls set to the connected mode.
            If IsNetworkClient() Then
                UpdateNetworkControls(ControlMode.NetworkConnect)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the quarter toolbar from the match state; StartQuarter and EndQuarter call it after
    ''' changing InProgress.
    ''' </summary>
    Private Sub SetToolStripProperties()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SetToolStripProperties))
        Else
            ' Quarter 0 means the match has not started. Otherwise the button ends a running
            ' quarter or starts the next one.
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

            ' The start button is hidden once the status reads "FULL TIME".
            StartQuarterButton.Visible = (GlobalMatch.Status <> "FULL TIME") And Not (GlobalMatch.Status = "FULL TIME" And Not GlobalMatch.InProgress)
            PauseQuarterButton.Visible = GlobalMatch.InProgress

            ' Changing players is only offered before the first quarter, not on a network client,
            ' and only while the connection label reads "Server Stopped".
            ChangePlayersButton.Visible = GlobalMatch.CurrentQuarter = 0 And Not IsNetworkClient() And ConnectionLabel.Text = "Server Stopped"

            ' Quarter indexes run from 1 to 4, and each toggle mirrors that quarter's ShowStats
            ' flag.
            Quarter1Button.Checked = GlobalMatch.Quarter(1).ShowStats
            Quarter2Button.Checked = GlobalMatch.Quarter(2).ShowStats
            Quarter3Button.Checked = GlobalMatch.Quarter(3).ShowStats
            Quarter4Button.Checked = GlobalMatch.Quarter(4).ShowStats
        End If
    End Sub

#End Region

#Region " Buttons "

    ''' <summary>
    ''' Enables the recording controls only while a quarter is running and not paused. It has no
    ''' Invoke guard; here it is called from the UI-thread branches of the quarter methods.
    ''' </summary>
    Private Sub SetButtonStates()
        'Team buttons
        homeTeamButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused

        'Home player buttons
        For i = 0 To GlobalMatch.HomeTeam.Players.Count - 1
            ' Indexes the button arrays by player count, so each array must hold at least as many
            ' buttons as the team has players.
            homePlayerButton(i).Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        Next

        awayTeamButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused

        'Away player buttons
        For i = 0 To GlobalMatch.AwayTeam.Players.Count - 1
            awayPlayerButton(i).Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        Next

        'Bounce buttons
        CenterBounceButton.Enabled = (Not GlobalMatch.IsPaused) And (GlobalMatch.Status <> "FULL TIME")
        AroundBounceButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused

        ThrowInButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused

        HomeKickInButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        AwayKickInButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        GoalButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        BehindButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        ZoneBackButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        ZoneMidfieldButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        ZoneForwardButton.Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused

        'Statistic buttons
        For i = 0 To statButton.Count - 1
            statButton(i).Enabled = GlobalMatch.InProgress And Not GlobalMatch.IsPaused
        Next
    End Sub

    ''' <summary>
    ''' Begins the next quarter, or the match when CurrentQuarter is 0.
    ''' </summary>
    Private Sub StartQuarter()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf StartQuarter))
        Else
            Try
                'Automatically back up the match
                Try
                    ' A failed backup is swallowed so the quarter can still start.
                    SaveMatchBackup()
                Catch ex As Exception
                    ' Continue with start Quarter / End match
                End Try

                ' For example, 0 becomes 1 on "Start Match", which is why StartQuarterButton then
                ' shows "End Quarter".
                GlobalMatch.CurrentQuarter += 1

                ClearAllStatHistory()

                CurrentTimeLabel.Text = $"Current Time: 00:00 [Q{GlobalMatch.CurrentQuarter}]"
                ScoreboardMenuItem.Visible = True
                ToolStripSeparator6.Visible = True
                ' InProgress must be True before the calls below, or they would leave the toolbar
                ' showing "Start Quarter" and the buttons disabled.
                GlobalMatch.InProgress = True
                MatchTimer.Start()

                SetToolStripProperties()
                SetQuarterToolStripButtons()
                SetButtonStates()

            Catch ex As Exception
                ' Errors are only logged, so a failure part-way can leave the quarter counter
                ' raised without the timer running.
                LogModule.LogMessage(LogMessageType.Error, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Stops the clock and refreshes the controls, then saves the match, then shows the interval
    ''' reports. Each stage has its own Try, so a failure in one does not skip the next.
    ''' </summary>
    Private Sub EndQuarter()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf EndQuarter))
        Else
            Try
                GlobalMatch.InProgress = False
                GlobalMatch.IsPaused = False
                ' The label falls back to the match status, as in SetFormProperties when no
                ' quarter is running.
                MatchTimer.Enabled = False
                CurrentTimeLabel.Text = GlobalMatch.Status
                SetToolStripProperties()
                SetButtonStates()
                SpacePress()
            Catch ex As Exception
                LogModule.LogMessage(LogMessageType.Error, ex.Message)
            End Try

            'Save the match, then delete the backup file.

            Try
                ' The backup file is deleted only after SaveMatch returns without error; if the
                ' save throws, the backup stays and the user is told.
                SaveModule.SaveMatch()
                If File.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension)) Then
                    File.Delete(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension))
                End If
            Catch ex As Exception
                LogModule.LogMessage(LogMessageType.Error, ex.Message)
                MessageBox.Show(String.Format("Error: Unable to save the match.{0}{1}", vbCrLf, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try

            Try
                If GlobalSettings.MatchReportAtInterval Then
                    ' The team report opens modeless on the home team, while the scoreboard below
                    ' is modal and blocks until closed.
                    TeamReportForm.TeamType = "Home"
                    TeamReportForm.Show()
                End If

                If GlobalSettings.ScoreboardAtInterval Then
                    ScoreboardForm.ShowDialog()
                End If
            Catch ex As Exception
                LogModule.LogMessage(LogMessageType.Error, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Toggles the pause state: it flips IsPaused, swaps the button text, freezes or resumes the
    ''' label and stops or starts MatchTimer.
    ''' </summary>
    Private Sub PauseQuarter()
        'Toggle Pause Quarter
        Const PAUSED As Boolean = True

        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf PauseQuarter))
        Else
            Try
                ' Matching on the Boolean constant: Not PAUSED is False (running, so pause it) and
                ' PAUSED is True (paused, so resume it).
                Select Case GlobalMatch.IsPaused
                    Case Not PAUSED
                        GlobalMatch.IsPaused = True
                        PauseQuarterButton.Text = "Resume Quarter"
                        CurrentTimeLabel.Text = $"Quarter Paused: {CalcMinutes(GlobalMatch.CurrentTime, False)} [Q{GlobalMatch.CurrentQuarter}]"
                        MatchTimer.Stop()
                    Case PAUSED
                        GlobalMatch.IsPaused = False
                        PauseQuarterButton.Text = "Pause Quarter"
                        CurrentTimeLabel.Text = $"Current Time: {CalcMinutes(GlobalMatch.CurrentTime, False)} [Q{GlobalMatch.CurrentQuarter}]"
                        MatchTimer.Start()
                End Select

                ' Re-evaluates the buttons, because every recording control except the centre
                ' bounce depends on IsPaused as well as InProgress.
                SetButtonStates()
                SpacePress()
            Catch ex As Exception
                LogModule.LogMessage(LogMessageType.Error, ex.Message)
            End Try
        End If
    End Sub


#End Region


End Class
End Namespace

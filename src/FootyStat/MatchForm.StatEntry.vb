' Handles live stat entry on the match form: choosing a player, recording stoppages, zones and
' scores, editing or deleting earlier stats, and driving the match clock, quarters and network
' status display. The fields _currentTeam, _currentPlayer, _currentStoppage and _currentZone hold
' the current selection, and every handler reads or resets them. Most user actions first pass a
' numeric code to SendNetworkMessage and then apply the change locally. Helpers that may be called
' off the UI thread check InvokeRequired and re-run themselves through Invoke before touching
' controls.
Imports FTLibrary
Imports System.Threading
Imports System.IO

Namespace FootyStat
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region "Stat Addition"

    ''' <summary>
    ''' The button's Name carries the team ("Home" or "Away") and its Tag the player index; clicking
    ''' the already selected button returns early. The old highlight is cleared before the fields
    ''' change, because ClearSelectedPlayerButton finds the button to reset from those fields.
    ''' </summary>
    Private Sub playerButton_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If _currentTeam = sender.Name And _currentPlayer = sender.Tag Then Exit Sub

        ClearSelectedPlayerButton()

        _currentTeam = sender.Name
        _currentPlayer = sender.Tag

        SetSelectedPlayerButton()
    End Sub
    ''' <summary>
    ''' A player value of 99 selects the team button rather than an entry of the player array. Any
    ''' other team value, such as the "" left by SpacePress, matches no case and changes nothing.
    ''' </summary>
    Private Sub SetSelectedPlayerButton()
        Select Case _currentTeam
            Case "Home"
                If (_currentPlayer = 99) Then
                    homeTeamButton.BackColor = Color.SkyBlue
                Else
                    homePlayerButton(_currentPlayer).BackColor = Color.SkyBlue
                End If
            Case "Away"
                If (_currentPlayer = 99) Then
                    awayTeamButton.BackColor = Color.SkyBlue
                Else
                    awayPlayerButton(_currentPlayer).BackColor = Color.SkyBlue
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors SetSelectedPlayerButton, so it must run while _currentTeam and _currentPlayer still
    ''' describe the previous selection.
    ''' </summary>
    Private Sub ClearSelectedPlayerButton()
        Select Case _currentTeam
            Case "Home"
                If (_currentPlayer = 99) Then
                    homeTeamButton.BackColor = Color.Transparent
                Else
                    homePlayerButton(_currentPlayer).BackColor = Color.Transparent
                End If
            Case "Away"
                If (_currentPlayer = 99) Then
                    awayTeamButton.BackColor = Color.Transparent
                Else
                    awayPlayerButton(_currentPlayer).BackColor = Color.Transparent
                End If
        End Select
    End Sub

#End Region

#Region "Stoppages"

    ''' <summary>
    ''' A centre bounce with the clock neither running nor paused first asks to start the next
    ''' quarter. Cancel returns before any stoppage is recorded; OK sends 201 and calls StartQuarter
    ''' before the stoppage below is added.
    ''' </summary>
    Private Sub CenterBounceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CenterBounceButton.Click
        'If the clock was not already running then starts it (ie the entry is for the first entry of the quarter)
        If Not GlobalMatch.InProgress And Not GlobalMatch.IsPaused Then
            If MessageBox.Show(String.Format("This will start the next quarter.{0}Do you want to continue?", vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            SendNetworkMessage(201)
            StartQuarter()
        End If

        ' sender.Tag is the stoppage id, sent with code 302 and then applied locally; the handlers
        ' below follow the same pattern without a prompt.
        SendNetworkMessage(302, sender.Tag)
        StoppageButton_Click(sender.Tag)
    End Sub
    Private Sub AroundBounceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AroundBounceButton.Click
        SendNetworkMessage(302, sender.Tag)
        StoppageButton_Click(sender.Tag)
    End Sub
    Private Sub ThrowInButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThrowInButton.Click
        SendNetworkMessage(302, sender.Tag)
        StoppageButton_Click(sender.Tag)
    End Sub
    Private Sub HomeKickInButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeKickInButton.Click
        SendNetworkMessage(302, sender.Tag)
        StoppageButton_Click(sender.Tag)
    End Sub
    Private Sub AwayKickInButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayKickInButton.Click
        SendNetworkMessage(302, sender.Tag)
        StoppageButton_Click(sender.Tag)
    End Sub
    ''' <summary>
    ''' Acts as a toggle: choosing the current stoppage again resets it to 0 and records nothing.
    ''' Otherwise the id is stored and a stat is added with team "Neutral" and player -3. For
    ''' example, clicking throw-in twice records one stat and leaves no stoppage highlighted.
    ''' </summary>
    Private Sub StoppageButton_Click(ByVal id As Integer)
        If _currentStoppage = id Then
            _currentStoppage = 0
        Else
            _currentStoppage = id

            ' Centre bounce moves the zone to midfield, a home kick-in to back and an away kick-in
            ' to forward; around-bounce and throw-in keep the current zone.
            Select Case _currentStoppage
                Case CenterBounceButton.Tag
                    _currentZone = ZoneMidfieldButton.Tag
                Case HomeKickInButton.Tag
                    _currentZone = ZoneBackButton.Tag
                Case AwayKickInButton.Tag
                    _currentZone = ZoneForwardButton.Tag
            End Select

            AddStat(id, GetStoppageName(_currentStoppage), "Stoppage", "Neutral", -3)
        End If

        SetStoppageColours()
        SetZoneColours()
    End Sub

    ''' <summary>
    ''' Each button is compared with _currentStoppage, so at most the button whose Tag matches is
    ''' highlighted and the rest go transparent.
    ''' </summary>
    Private Sub SetStoppageColours()
        If Me.InvokeRequired Then Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf SetStoppageColours), Nothing) : Exit Sub
        CenterBounceButton.BackColor = If(_currentStoppage = CenterBounceButton.Tag, Color.SkyBlue, Color.Transparent)
        AroundBounceButton.BackColor = If(_currentStoppage = AroundBounceButton.Tag, Color.SkyBlue, Color.Transparent)
        ThrowInButton.BackColor = If(_currentStoppage = ThrowInButton.Tag, Color.SkyBlue, Color.Transparent)
        HomeKickInButton.BackColor = If(_currentStoppage = HomeKickInButton.Tag, Color.SkyBlue, Color.Transparent)
        AwayKickInButton.BackColor = If(_currentStoppage = AwayKickInButton.Tag, Color.SkyBlue, Color.Transparent)
    End Sub
#End Region

#Region "Zones"

    ''' <summary>
    ''' The zone stays as set here until another zone click, a stoppage with a fixed zone, or a goal
    ''' or behind moves it.
    ''' </summary>
    Private Sub ZoneBackButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoneBackButton.Click
        'Select back zone
        SendNetworkMessage(303, sender.Tag)
        _currentZone = sender.Tag
        SetZoneColours()
    End Sub
    Private Sub ZoneMidfieldButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoneMidfieldButton.Click
        'Select midfield zone
        SendNetworkMessage(303, sender.Tag)
        _currentZone = sender.Tag
        SetZoneColours()
    End Sub
    Private Sub ZoneForwardButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoneForwardButton.Click
        'Select forward zone
        SendNetworkMessage(303, sender.Tag)
        _currentZone = sender.Tag
        SetZoneColours()
    End Sub
    ''' <summary>
    ''' Same comparison scheme as SetStoppageColours, applied to the three zone buttons.
    ''' </summary>
    Private Sub SetZoneColours()
        If Me.InvokeRequired Then Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf SetZoneColours), Nothing) : Exit Sub
        ZoneBackButton.BackColor = If(_currentZone = ZoneBackButton.Tag, Color.SkyBlue, Color.Transparent)
        ZoneMidfieldButton.BackColor = If(_currentZone = ZoneMidfieldButton.Tag, Color.SkyBlue, Color.Transparent)
        ZoneForwardButton.BackColor = If(_currentZone = ZoneForwardButton.Tag, Color.SkyBlue, Color.Transparent)
    End Sub

#End Region

#Region "Spacebar Handling"

    ''' <summary>
    ''' The highlight is cleared before the fields are reset, since clearing needs the old team and
    ''' player. Setting the player to -2 makes the Goal and Behind handlers ignore clicks until a
    ''' new player is chosen. The zone is deliberately left as it is.
    ''' </summary>
    Private Sub SpacePress()
        'Simulates a space press, clearing the history
        ClearSelectedPlayerButton()
        SendNetworkMessage(306)
        _currentTeam = ""
        _currentPlayer = -2
        _currentStoppage = 0
        SetStoppageColours()
    End Sub

#End Region

#Region "History list"

    ''' <summary>
    ''' Each history item's Tag holds the stat's MatchID, which EditStat and DeleteStat look up.
    ''' </summary>
    Private Sub HistoryListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HistoryListView.DoubleClick
        If HistoryListView.SelectedItems.Count <> 1 Then Exit Sub

        EditStat(HistoryListView.SelectedItems(0).Tag)
    End Sub
    Private Sub HistoryListView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HistoryListView.KeyUp
        If HistoryListView.SelectedItems.Count <> 1 Then Exit Sub

        ' Delete asks for confirmation before removing the stat; Enter opens the editor directly.
        Select Case e.KeyCode
            Case Keys.Delete
                If MessageBox.Show("Are you sure you want to delete this stat?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                DeleteStat(HistoryListView.SelectedItems(0).Tag)

            Case Keys.Enter
                EditStat(HistoryListView.SelectedItems(0).Tag)

        End Select
    End Sub
    Private Sub HistoryListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HistoryListView.SelectedIndexChanged
        ' Both buttons are usable only with exactly one item selected, matching the guards in
        ' their click handlers.
        EditStatButton.Enabled = HistoryListView.SelectedItems.Count = 1
        DeleteStatButton.Enabled = HistoryListView.SelectedItems.Count = 1
    End Sub

#End Region

#Region "Match Timing"

    Private Sub MatchTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MatchTimer.Tick
        Try
            ' The backup is saved whenever the current time is a multiple of 30, including 0, and
            ' is checked before the increment; at time 60 a backup is written and the time then
            ' becomes 61.
            If GlobalMatch.CurrentTime Mod 30 = 0 Then
                Try
                    SaveMatchBackup()
                Catch ex As Exception
                    'If the USB device is disconnected then this will fail
                    'Should do nothing
                End Try
            End If

            'Increments the ticker by one and displays it on the status bar
            'If there is no match in progress, this should already be at 0, so it shouldn't change
            GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time += 1
            ' The outer Try makes sure no exception escapes the Tick handler, so a failed update
            ' does not stop later ticks.
            CurrentTimeLabel.Text = String.Format("Current Time: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime), GlobalMatch.CurrentQuarter)
        Catch ex As Exception
            'Just ignore
        End Try
    End Sub

#End Region

#Region "Start/End Quarter"

    Private Sub StartQuarterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartQuarterButton.Click
        ' When no quarter is in progress this reuses the centre bounce handler, which prompts,
        ' starts the quarter and records the centre bounce in one step.
        If Not GlobalMatch.InProgress Then
            'Since the button clicked "starts" the quarter, then just do a Center Bounce - it does the same thing!
            CenterBounceButton_Click(CenterBounceButton, Nothing)
        Else
            'Ends the quarter
            If MessageBox.Show(String.Format("This will end the current quarter.{0}Do you want to continue?", vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' Code 202 goes out only after the user confirms ending the quarter.
            SendNetworkMessage(202)
            EndQuarter()
        End If
    End Sub
    Private Sub PauseQuarterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PauseQuarterButton.Click
        'Pauses/resumes the quarter
        If MessageBox.Show(String.Format("This will {0} the current quarter.{1}Do you want to continue?", If(GlobalMatch.IsPaused, "resume", "pause"), vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        SendNetworkMessage(203)
        PauseQuarter()
    End Sub
    Private Sub UndoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoButton.Click
        ' With no stats yet in the current quarter, undo rolls back the quarter start; otherwise
        ' it deletes the newest stat. For example, with three stats it deletes Stats(2) by its
        ' MatchID.
        If GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.Count = 0 Then
            If MessageBox.Show("Are you sure you want to undo starting this quarter?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            UndoStartQuarter()
        Else
            DeleteStat(GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats(GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.Count - 1).MatchID)
        End If
    End Sub
    Private Sub UndoStartQuarter()
        'For those fat finger moments when you want to undo starting a quarter and going straight into the clock

        If Me.InvokeRequired Then Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf UndoStartQuarter), Nothing) : Exit Sub

        ' The quarter slot is replaced before CurrentQuarter is decremented, because the index
        ' still points at the quarter being undone; afterwards the clock is stopped and the label
        ' shows the match status.
        Try
            'Resets the head data and stops the clock
            GlobalMatch.Quarter(GlobalMatch.CurrentQuarter) = New MatchQuarter
            GlobalMatch.CurrentQuarter -= 1
            GlobalMatch.InProgress = False
            GlobalMatch.IsPaused = False
            MatchTimer.Enabled = False
            CurrentTimeLabel.Text = GlobalMatch.Status

            'Refreshes the layout
            SetToolStripProperties()
            SetButtonStates()

            'Space Press
            SpacePress()

        Catch ex As Exception
            LogMessage(20, ex.Message)
        End Try

        ' A separate Try lets the save and backup deletion run even if the reset above failed;
        ' each block logs its own message code.
        Try
            'Saves the file and deletes the backup
            SaveMatch()
            ' Removes the "Backup" file in the match directory, the name the periodic backup in
            ' the timer presumably uses.
            If File.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension)) Then File.Delete(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension))
        Catch ex As Exception
            LogMessage(21, ex.Message)
        End Try
    End Sub

#End Region

#Region "Stat Editing and Deletion"

    Private Sub DeleteStatButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteStatButton.Click
        If HistoryListView.SelectedItems.Count <> 1 Then Exit Sub
        If MessageBox.Show("Are you sure you want to delete this stat?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        DeleteStat(HistoryListView.SelectedItems(0).Tag)
    End Sub
    Private Sub EditStatButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditStatButton.Click
        If HistoryListView.SelectedItems.Count <> 1 Then Exit Sub
        EditStat(HistoryListView.SelectedItems(0).Tag)
    End Sub
    ''' <summary>
    ''' Only the current quarter is searched, newest first, stopping at the first stat whose MatchID
    ''' matches; if none matches, no dialog is shown.
    ''' </summary>
    Private Sub EditStat(ByVal id As Integer)
        Dim statFound As Boolean = False

        'Finds the stat
        For x As Integer = GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.Count - 1 To 0 Step -1
            If GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats(x).MatchID = id Then statFound = True : EditStatForm.StatToEdit = GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats(x) : Exit For
        Next

        If statFound Then
            'Shows the Edit dialog and refills the listboxes if anything has changed
            If EditStatForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' History and grids are rebuilt from scratch only when the dialog returns OK.
                ClearAllStatHistory() : FillAllStatHistory()
                ClearAllStatGrids() : FillAllStatGrids()
            End If

            ' Both buttons are disabled whatever the dialog returned, so the user must reselect an
            ' item.
            EditStatButton.Enabled = False
            DeleteStatButton.Enabled = False
        End If
    End Sub

    Private Sub GoalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoalButton.Click
        ' Any non-negative player is accepted, including 99 for the team button; after SpacePress
        ' the value is -2 and the click is ignored.
        If _currentPlayer < 0 Then Exit Sub
        ' The payload is "2" for Away and "1" otherwise, followed by the player padded to two
        ' digits: Away player 7 gives "207", the Home team button gives "199".
        SendNetworkMessage(304, If(_currentTeam = "Away", "2", "1") & _currentPlayer.ToString.PadLeft(2, "0"))
        AddGoal(_currentTeam, _currentPlayer)
        SpacePress()
    End Sub
    Private Sub BehindButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BehindButton.Click
        If _currentPlayer < 0 Then Exit Sub
        SendNetworkMessage(305, If(_currentTeam = "Away", "2", "1") & _currentPlayer.ToString.PadLeft(2, "0"))
        AddBehind(_currentTeam, _currentPlayer)
        SpacePress()
    End Sub

    ''' <summary>
    ''' Lets AddGoal and AddBehind re-invoke themselves on the UI thread with their two arguments.
    ''' </summary>
    Private Delegate Sub _addScoreDelegate(ByVal team As String, ByVal player As Integer)
    ''' <summary>
    ''' A Home score moves the zone to forward; any other team value is counted for the away side
    ''' and moves the zone to back. The goal is added to the current quarter's tally before the stat
    ''' is recorded.
    ''' </summary>
    Private Sub AddGoal(ByVal team As String, ByVal player As Integer)
        If Me.InvokeRequired Then Me.Invoke(New _addScoreDelegate(AddressOf AddGoal), New Object() {team, player}) : Exit Sub

        If team = "Home" Then
            _currentZone = ZoneForwardButton.Tag
            GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Goals += 1
        Else
            _currentZone = ZoneBackButton.Tag
            GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Goals += 1
        End If

        SetZoneColours()
        AddStat(GoalButton.Tag, "Goal", "Score", team, player)
    End Sub
    ''' <summary>
    ''' Same flow as AddGoal, but increments Behinds and records a "Behind" stat.
    ''' </summary>
    Private Sub AddBehind(ByVal team As String, ByVal player As Integer)
        If Me.InvokeRequired Then Me.Invoke(New _addScoreDelegate(AddressOf AddBehind), New Object() {team, player}) : Exit Sub

        If team = "Home" Then
            _currentZone = ZoneForwardButton.Tag
            GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Behinds += 1
        Else
            _currentZone = ZoneBackButton.Tag
            GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Behinds += 1
        End If

        SetZoneColours()
        AddStat(BehindButton.Tag, "Behind", "Score", team, player)
    End Sub

#End Region

#Region "Networking"

    ''' <summary>
    ''' The server loop runs on a new thread so the form stays responsive; this instance then takes
    ''' network ID 0 and shows the running status.
    ''' </summary>
    Private Sub StartServer()
        'Starts a Network Server
        NetworkServer.ServerThread = New Thread(AddressOf NetworkServer.StartServer)
        NetworkServer.ServerThread.Start()

        'I am the server...
        MyNetworkID = 0

        'Updates the status bar on this form
        UpdateNetworkControls(ControlMode.NetworkConnect)
    End Sub

    ''' <summary>
    ''' These calls recheck match state, so they are repeated after a client reconnects, on the UI
    ''' thread.
    ''' </summary>
    Public Sub Reconnect()
        'Sets the form properties (program title, match title), and toolstrip properties (summary labels), as these functions
        'evaluate whether a match is taking place on the client side (ie queried from server)

        If Me.InvokeRequired Then Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf Reconnect), Nothing) : Exit Sub

        SetFormProperties()
        SetMenuProperties()
        SetToolStripProperties()
        CheckMatchInProgress()
    End Sub

    Private Delegate Sub _updateNetworkControlsDelegate(ByVal status As Integer)
    ''' <summary>
    ''' The same status code is shown differently for a client and for the server; any other status
    ''' value changes nothing.
    ''' </summary>
    Public Sub UpdateNetworkControls(ByVal status As Integer)
        If Me.InvokeRequired Then Me.Invoke(New _updateNetworkControlsDelegate(AddressOf UpdateNetworkControls), New Object() {status}) : Exit Sub

        If IsNetworkClient Then
            'I'm a client
            Select Case status
                Case ControlMode.NetworkDisconnect 'Lost/disconnected connection
                    ConnectionLabel.ForeColor = Color.Red
                    ConnectionLabel.Image = My.Resources.DisconnectedIcon
                    ConnectionLabel.Text = "Disconnected"
                    RunServerMenuItem.Text = "Reconnect"
                Case ControlMode.NetworkConnect 'Connected
                    ConnectionLabel.ForeColor = Color.Green
                    ConnectionLabel.Image = My.Resources.ConnectedIcon
                    ConnectionLabel.Text = String.Format("Connected to {0}, Port {1}", NetworkClient.ServerConnection.IPAddress, NetworkClient.ServerConnection.PortNumber)
                    RunServerMenuItem.Text = "Disconnect"
            End Select
        Else
            'I'm the server
            Select Case status
                Case ControlMode.NetworkDisconnect 'Server not running
                    ConnectionLabel.ForeColor = Color.Red
                    ConnectionLabel.Image = My.Resources.DisconnectedIcon
                    ConnectionLabel.Text = "Server Stopped"
                    RunServerMenuItem.Text = "Start Server..."
                    ' Changing players is offered only while the server is stopped and
                    ' CurrentQuarter is still 0.
                    ChangePlayersButton.Visible = GlobalMatch.CurrentQuarter = 0
                Case ControlMode.NetworkConnect 'Server running
                    ConnectionLabel.ForeColor = Color.Green
                    ConnectionLabel.Image = My.Resources.ConnectedIcon
                    ConnectionLabel.Text = String.Format("Server Running - {0}, Port {1} ({2} Connected)", LocalIPAddress(), GlobalSettings.PortNumber, NetworkServer.ClientCount)
                    RunServerMenuItem.Text = "Stop Server..."
                    ChangePlayersButton.Visible = False
            End Select
        End If
    End Sub

#End Region

End Class
End Namespace

' Moves away-team players between field, bench and substitute states on the match form, and keeps
' their buttons, timelines, rotation counts and list views in step. The Do and Undo dispatchers
' switch on the player's current Status and call the matching From handler. Only after that do
' they overwrite Status, so the handlers they call still see the old state. Methods that change
' controls directly re-run themselves through Invoke when called off the UI thread. Timeline and
' rotation bookkeeping runs only while GlobalMatch.InProgress is set. SortAwayFieldBenchPlayers
' lays out the bench panel, and the remaining methods show the notify balloon, start the server
' thread and refresh the connection status controls.
Imports FTLibrary
Imports LanmeRel.NetworkServer
Imports LanmeRel.NetworkClient

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region " Match Functions "

    '*************************************
    ' Substitution Game Functions
    '*************************************

#Region " Away Substitution Functions "

    '*******************************************************************
    ' The following subs deal with an Away Player from the Field to Bench
    '*******************************************************************

    Private Sub DoAwayPlayerToBenchFromField(ByRef player As MatchPlayer)

        ' When called from a worker thread, the same call is re-run on the UI thread through
        ' Invoke, which waits for it to finish; the real work sits in the Else branch, so it runs
        ' once.
        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf DoAwayPlayerToBenchFromField), player)
        Else

            Try
                ' The same button object is taken off the field panel and added to the away bench
                ' panel. It is looked up by MatchID, so that ID must index an existing button, or
                ' the Try logs and stops before the resize.
                FieldFieldPanel.Controls.Remove(Me.awayFieldPlayerButton(player.MatchID))
                FieldAwayBenchPanel.Controls.Add(Me.awayFieldPlayerButton(player.MatchID))
                ' Width leaves a 10 px margin inside the bench panel, and height scales with the
                ' main panel. For example, a FieldMainPanel 1000 wide gives a height of CInt(44.0)
                ' = 44, and a bench panel 200 wide gives a width of 190.
                Me.awayFieldPlayerButton(player.MatchID).Size = New Size(FieldAwayBenchPanel.Width - 10, CInt((FieldMainPanel.Width * 0.044)))

                ' The button move above happens in every case; timelines, times and rotation
                ' counts change only while a match is running.
                If GlobalMatch.InProgress Then

                    ' Update the player's timeline (Field / Substitute / Reserve)
                    UpdatePlayerTimeline(player)

                    ' Update the away team's timeline
                    UpdateAwayTimeline(player)

                    ' Create the new player's timeline
                    CreatePlayerTimeline(player, TimelineEventValue.OnBench)
                    ' The existing player and team timelines are updated first, then new entries
                    ' start: OnBench for the player and ReplaceOut for the away team.
                    CreateAwayTimeline(player, MatchTeamTimeline.TimelineTypes.ReplaceOut)

                    ' Set Current Time
                    player.CurrentTime = 0

                    ' Set Status Time
                    player.StatusTime = 0

                    'Set substituted
                    player.IsSubstituted = False

                    ' Update rotations
                    player.Quarter(GlobalMatch.CurrentQuarter).Rotations += 1
                    ' The position-level count sits in its own Try, so a failed lookup on
                    ' player.Settings.Position skips only that count; the player, team and event
                    ' counts around it are still incremented.
                    Try
                        player.Quarter(GlobalMatch.CurrentQuarter).Position(player.Settings.Position).Rotations += 1
                    Catch ex As Exception
                        'Keeper Case
                    End Try
                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations += 1
                    ' Events.Last needs the current quarter to hold at least one event. On an
                    ' empty list it throws, the outer Try logs, and the list views below keep
                    ' their old text.
                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations += 1

                    ' Update Total Rotations In Bench List Views
                    AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldRotationsColumn.Index).Text = player.MatchRotations
                    ' MonitorListID is read only when IsMonitored is set, since only monitored
                    ' players are looked up in the monitor list.
                    If player.IsMonitored Then
                        AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorRotationsColumn.Index).Text = player.MatchRotations
                    End If

                    ' Update LineScore Rotations from Cache
                    AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    ' Row CurrentQuarter - 1 holds this quarter's count and the last row holds the
                    ' match total. For example, in quarter 3 row index 2 is written, and with five
                    ' rows index 4 gets MatchRotations; the field list's last row gets the same
                    ' team total.
                    AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations
                    AwayFieldListView.Items(AwayFieldListView.Items.Count - 1).SubItems(AwayFieldRotationsColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations


                    ' Update The Quarter LineScore in the BottomListView
                    AwayFieldRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayFieldRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    ' The quarter-row and last-row pattern is repeated for
                    ' AwayFieldRotationsListView, so both line scores show the same numbers.
                    AwayFieldRotationsListView.Items(AwayFieldRotationsListView.Items.Count - 1).SubItems(AwayFieldRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

                End If
            Catch ex As Exception
                ' A failure anywhere above is only logged under this handler's own code; nothing
                ' is rolled back, so steps done before the failure stay applied.
                LogModule.LogMessage(175, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' A substitute going back to the bench: only the timelines and times change here, with the
    ''' team entry typed SubRecall. No button is moved and no rotation is counted.
    ''' </summary>
    Private Sub DoAwayPlayerToBenchFromSubstitute(ByRef player As MatchPlayer)

        Try

            ' CurrentTime is kept here, unlike the field move, so a recalled substitute keeps the
            ' value the bench sort orders by; only StatusTime restarts.
            If GlobalMatch.InProgress Then

                ' Update the player's timeline (Field / Substitute / Reserve)
                UpdatePlayerTimeline(player)

                ' Update the away team's timeline
                UpdateAwayTimeline(player)

                ' Create the new player's timeline
                CreatePlayerTimeline(player, TimelineEventValue.OnBench)
                CreateAwayTimeline(player, MatchTeamTimeline.TimelineTypes.SubRecall)

                ' Set Status Time
                player.StatusTime = 0

                'Set substituted
                player.IsSubstituted = False

            End If

        Catch ex As Exception
            LogModule.LogMessage(176, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reverses a move to the bench by dispatching on the status being left; a player already on
    ''' the bench needs no step.
    ''' </summary>
    Private Sub UndoAwayPlayerToBench(ByRef player As MatchPlayer)

        Try

            ' Undo the current status
            Select Case player.Status
                Case MatchPlayer.MatchPlayerStatus.Field ' Field
                    UndoAwayPlayerToBenchFromField(player)
                Case MatchPlayer.MatchPlayerStatus.Bench ' Bench
                    ' No changes needed
                Case MatchPlayer.MatchPlayerStatus.Substitute ' Substitute
                    UndoAwayPlayerToBenchFromSubstitute(player)
            End Select

            ' Status is written after the Select, so the helper above was chosen by the old
            ' status.
            player.Status = MatchPlayer.MatchPlayerStatus.Bench

        Catch ex As Exception
            LogModule.LogMessage(178, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Moves the button back into the bench panel and resizes it like the Do variant, but writes no
    ''' timeline and changes no rotation count.
    ''' </summary>
    Private Sub UndoAwayPlayerToBenchFromField(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf UndoAwayPlayerToBenchFromField), player)
        Else
            Try
                FieldFieldPanel.Controls.Remove(Me.awayFieldPlayerButton(player.MatchID))
                FieldAwayBenchPanel.Controls.Add(Me.awayFieldPlayerButton(player.MatchID))
                Me.awayFieldPlayerButton(player.MatchID).Size = New Size(FieldAwayBenchPanel.Width - 10, CInt((FieldMainPanel.Width * 0.044)))
            Catch ex As Exception
                LogModule.LogMessage(179, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Clears the substituted flag and puts the player's current time, formatted by CalcMinutes,
    ''' back into the bench list in place of the "-" written when the player became a substitute.
    ''' </summary>
    Private Sub UndoAwayPlayerToBenchFromSubstitute(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf UndoAwayPlayerToBenchFromSubstitute), player)
        Else
            Try
                player.IsSubstituted = False
                AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchCurrentColumn.Index).Text = CalcMinutes(player.CurrentTime, False)
            Catch ex As Exception
                LogModule.LogMessage(180, ex.Message)
            End Try
        End If

    End Sub


    '*******************************************************************
    ' The following subs deal with an Away Player to Substitute
    '*******************************************************************

    Private Sub DoAwayPlayerToSubstitute(ByRef player As MatchPlayer)

        ' Marshalled to the UI thread because the bench list view is written below.
        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf DoAwayPlayerToSubstitute), player)
        Else

            Try

                ' Substitute the current status
                Select Case player.Status
                    ' The From handlers run while Status still holds the old value; Status becomes
                    ' Substitute only after the Select.
                    Case MatchPlayer.MatchPlayerStatus.Field ' Field
                        DoAwayPlayerToSubstituteFromField(player)
                    Case MatchPlayer.MatchPlayerStatus.Bench ' Bench
                        DoAwayPlayerToSubstituteFromBench(player)
                    Case MatchPlayer.MatchPlayerStatus.Substitute ' Substitute
                        ' Do Nothing
                End Select

                ' Update Settings
                player.Status = MatchPlayer.MatchPlayerStatus.Substitute
                ' Do not SubOut Players before first bounce.
                If GlobalMatch.CurrentQuarter > 0 Then
                    ' Before the first bounce CurrentQuarter is 0. Status still becomes
                    ' Substitute, but IsSubstituted is left as it was and the bench list keeps its
                    ' time. From quarter 1 on, the current column shows "-".
                    player.IsSubstituted = True
                    AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchCurrentColumn.Index).Text = "-"
                End If

            Catch ex As Exception
                LogModule.LogMessage(181, ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Field to substitute: the same button move and rotation bookkeeping as field to bench, but
    ''' the player timeline starts OnSubstitute and the team entry is typed InjuryOut.
    ''' </summary>
    Private Sub DoAwayPlayerToSubstituteFromField(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf DoAwayPlayerToSubstituteFromField), player)
        Else

            Try

                ' Move the player's button from the Field to the Bench
                FieldFieldPanel.Controls.Remove(Me.awayFieldPlayerButton(player.MatchID))
                FieldAwayBenchPanel.Controls.Add(Me.awayFieldPlayerButton(player.MatchID))
                Me.awayFieldPlayerButton(player.MatchID).Size = New Size(FieldAwayBenchPanel.Width - 10, CInt((FieldMainPanel.Width * 0.044)))

                If GlobalMatch.InProgress Then

                    ' Update the player's timeline (Field / Substitute / Reserve)
                    UpdatePlayerTimeline(player)

                    ' Update the away team's timeline
                    UpdateAwayTimeline(player)

                    ' Create the new player's timeline
                    CreatePlayerTimeline(player, TimelineEventValue.OnSubstitute)
                    CreateAwayTimeline(player, MatchTeamTimeline.TimelineTypes.InjuryOut)

                    ' Set Current Time
                    player.CurrentTime = 0

                    ' Set Status Time
                    player.StatusTime = 0

                    ' Update rotations
                    player.Quarter(GlobalMatch.CurrentQuarter).Rotations += 1
                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations += 1
                    ' As in the bench move, this needs at least one event in the current quarter;
                    ' otherwise the Try logs and the list views are not refreshed.
                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations += 1

                    ' Update Total Rotations In Bench List Views
                    AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldRotationsColumn.Index).Text = player.MatchRotations
                    If player.IsMonitored Then
                        AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorRotationsColumn.Index).Text = player.MatchRotations
                    End If

                    ' Update LineScore Rotations from Cache
                    AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    ' Quarter row at index CurrentQuarter - 1, match total in the last row; for
                    ' example, quarter 2 writes row 1.
                    AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations
                    AwayFieldListView.Items(AwayFieldListView.Items.Count - 1).SubItems(AwayFieldRotationsColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

                    ' Update The Quarter LineScore in the BottomListView
                    AwayFieldRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayFieldRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    AwayFieldRotationsListView.Items(AwayFieldRotationsListView.Items.Count - 1).SubItems(AwayFieldRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

                End If

            Catch ex As Exception
                LogModule.LogMessage(182, ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Bench to substitute: the button stays where it is. Only the timelines change, again with
    ''' InjuryOut for the team. StatusTime restarts at zero while CurrentTime is kept.
    ''' </summary>
    Private Sub DoAwayPlayerToSubstituteFromBench(ByRef player As MatchPlayer)

        Try

            If GlobalMatch.InProgress Then

                ' Update the player's timeline (Field / Substitute / Reserve)
                UpdatePlayerTimeline(player)

                ' Update the away team's timeline
                UpdateAwayTimeline(player)

                ' Create the new player's timeline
                CreatePlayerTimeline(player, TimelineEventValue.OnSubstitute)
                CreateAwayTimeline(player, MatchTeamTimeline.TimelineTypes.InjuryOut)

                ' Set Status Time
                player.StatusTime = 0

            End If

        Catch ex As Exception
            LogModule.LogMessage(183, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reverses a field or bench move through the old status, then sets Status to Substitute.
    ''' IsSubstituted is cleared and the time text is restored, so the player is a substitute
    ''' without the "-" marker.
    ''' </summary>
    Private Sub UndoAwayPlayerToSubstitute(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf UndoAwayPlayerToSubstitute), player)
        Else

            Try

                ' Undo the current status
                Select Case player.Status
                    Case MatchPlayer.MatchPlayerStatus.Field ' Field
                        UndoAwayPlayerToSubstituteFromField(player)
                    Case MatchPlayer.MatchPlayerStatus.Bench ' Bench
                        UndoAwayPlayerToSubstituteFromBench(player)
                    Case MatchPlayer.MatchPlayerStatus.Substitute ' Substitute
                        ' No changes needed
                End Select

                ' Update Settings
                player.Status = MatchPlayer.MatchPlayerStatus.Substitute
                player.IsSubstituted = False
                ' BenchListID must index a row of AwayBenchListView; otherwise the Try logs and
                ' the status change above stays applied.
                AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchCurrentColumn.Index).Text = CalcMinutes(player.CurrentTime, False)

            Catch ex As Exception
                LogModule.LogMessage(185, ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Only the button is moved back to the bench panel and resized; timelines and counts are
    ''' untouched.
    ''' </summary>
    Private Sub UndoAwayPlayerToSubstituteFromField(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf UndoAwayPlayerToSubstituteFromField), player)
        Else

            Try

                ' Move the player's button from the Field to the Bench
                FieldFieldPanel.Controls.Remove(Me.awayFieldPlayerButton(player.MatchID))
                FieldAwayBenchPanel.Controls.Add(Me.awayFieldPlayerButton(player.MatchID))
                Me.awayFieldPlayerButton(player.MatchID).Size = New Size(FieldAwayBenchPanel.Width - 10, CInt((FieldMainPanel.Width * 0.044)))

            Catch ex As Exception
                LogModule.LogMessage(186, ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' No step runs here for a bench player; the status and list changes made by
    ''' UndoAwayPlayerToSubstitute are all that change.
    ''' </summary>
    Private Sub UndoAwayPlayerToSubstituteFromBench(ByRef player As MatchPlayer)

        Try

        Catch ex As Exception
            LogModule.LogMessage(187, ex.Message)
        End Try

    End Sub

#End Region


#Region " Common Functions "

    ''' <summary>
    ''' Lays out the away buttons inside the bench panel. Bench players stack from the top, ordered
    ''' by CurrentTime; reserve players stack upward from the bottom; field players are not moved.
    ''' </summary>
    Private Sub SortAwayFieldBenchPlayers()

        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SortAwayFieldBenchPlayers))
        Else

            Try

                ' Only the button at index 0 is checked; if it is Nothing, the whole layout is
                ' skipped.
                If awayFieldPlayerButton(0) IsNot Nothing Then

                    ' Declare the temporary variables
                    Dim reservePlayers As New List(Of MatchPlayer)
                    Dim benchPlayers As New List(Of MatchPlayer)
                    Dim reservePlayer As MatchPlayer
                    Dim benchPlayer As MatchPlayer
                    Dim i As Long
                    Dim j As Long
                    Dim k As Long
                    Dim placeHolder As MatchPlayer
                    Dim topLoc As Integer

                    ' Orgainze the players
                    For Each player In GlobalMatch.AwayTeam.Players

                        ' Players with Status 2 and bench players flagged by InjuryStatus go to
                        ' the reserve list, stacked from the bottom of the bench panel; other bench
                        ' players go to the bench list, stacked from the top; players matching
                        ' neither test are not moved here.
                        If player.Status = MatchPlayer.MatchPlayerStatus.Substitute Or (player.Status = MatchPlayer.MatchPlayerStatus.Bench And (player.InjuryStatus = MatchPlayerInjuryStatus.Injured Or player.InjuryStatus = MatchPlayerInjuryStatus.Iced)) Then

                            reservePlayers.Add(player)

                        ElseIf player.Status = MatchPlayer.MatchPlayerStatus.Bench Then

                            benchPlayers.Add(player)

                        End If

                    Next player

                    ' Sort the bench players by last time subbed out (desc)
                    k = benchPlayers.Count - 1
                    ' Bubble sort over indexes 0 to k that swaps when the left time is smaller, so
                    ' the largest CurrentTime ends first. For times 60, 300 and 120 the result is
                    ' 300, 120, 60. With zero or one player, k is -1 or 0 and no pass runs.
                    For i = 0 To k - 1
                        For j = 0 To k - i - 1
                            If benchPlayers(j).CurrentTime < benchPlayers(j + 1).CurrentTime Then
                                placeHolder = benchPlayers(j)
                                benchPlayers(j) = benchPlayers(j + 1)
                                benchPlayers(j + 1) = placeHolder
                            End If
                        Next j
                    Next i

                    ' Verify On Field Player Button Location
                    topLoc = 3
                    ' Each bench player is looked up again in the team list by MatchID, and the
                    ' new location is written to that team entry before the control is placed.
                    For Each benchPlayer In benchPlayers
                        For Each player In GlobalMatch.AwayTeam.Players
                            If player.MatchID = benchPlayer.MatchID Then
                                player.FieldLocation = New Point(4, topLoc)
                                Me.SetAwayPlayerControlLocation(player)
                                ' Buttons stack down from y 3 using each button's own height. With
                                ' 30 px buttons the first three land at 3, 33 and 63, and mixed
                                ' heights still stack without overlap.
                                topLoc += Me.awayFieldPlayerButton(benchPlayer.MatchID).Height
                                Exit For
                            End If
                        Next player
                    Next benchPlayer

                    ' Verify Off Field Player Button Location
                    topLoc = Me.AwayFieldRotationsListView.Top - 3
                    ' Buttons stack upward from 3 px above AwayFieldRotationsListView, in team
                    ' order, so the first reserve player sits lowest. For example, with Top at 400
                    ' and 30 px buttons, the first goes to y 367 and the second to y 337.
                    For Each reservePlayer In reservePlayers
                        ' The height is subtracted before placing, so each button's bottom edge
                        ' meets the top of the one placed before it.
                        topLoc -= Me.awayFieldPlayerButton(reservePlayer.MatchID).Height
                        reservePlayer.FieldLocation = New Point(4, topLoc)
                        Me.SetAwayPlayerControlLocation(reservePlayer)
                    Next reservePlayer


                End If

            Catch ex As Exception
                LogModule.LogMessage(192, ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Marshalled to the UI thread. The icon is assigned on every call, then a 3000 ms info balloon
    ''' is shown with the message.
    ''' </summary>
    Public Sub ShowNotifyIcon(ByVal message As String)

        If Me.InvokeRequired Then
            Me.Invoke(New _showNotifyIconDelegate(AddressOf ShowNotifyIcon), message)
        Else
            Me.MainNotifyIcon.Icon = My.Resources.LanmeRelIcon
            Me.MainNotifyIcon.ShowBalloonTip(3000, "LanmeRel", message, ToolTipIcon.Info)
        End If

    End Sub

    Private Sub StartServer()

        ' The server runs on its own thread so the form stays responsive. Start returns at once,
        ' so the status below is set to connected without waiting for the server.
        ServerThread = New Threading.Thread(AddressOf NetworkServerModule.StartServer)
        ServerThread.Start()
        MyNetworkID = 0
        UpdateNetworkControls(ControlMode.NetworkConnect)

    End Sub

    ''' <summary>
    ''' Rebuilds the form on the UI thread. Form, menu and tool strip properties come first, then
    ''' the home and away player controls, then the match check. The resize runs last so the layout
    ''' uses the recreated controls.
    ''' </summary>
    Public Sub Reconnect()

        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Reconnect))
        Else

            Me.SetFormProperties()
            Me.SetMenuProperties()
            Me.SetToolStripProperties()
            Me.RecreateHomePlayers()
            Me.RecreateAwayPlayers()
            Me.CheckMatchInProgress()
            Me.ResizeForm()

        End If

    End Sub

    ''' <summary>
    ''' status is compared against ControlMode values; any other value leaves the controls
    ''' unchanged. Client mode shows the server it is connected to, and server mode shows the local
    ''' address, port and client count.
    ''' </summary>
    Public Sub UpdateNetworkControls(ByVal status As Integer)

        If Me.InvokeRequired Then
            Me.Invoke(New _updateNetworkControlsDelegate(AddressOf UpdateNetworkControls), status)
        Else

            If GlobalModule.IsNetworkClient() Then
                Select Case status
                    Case ControlMode.NetworkDisconnect ' Disconnected
                        Me.ConnectionLabel.ForeColor = System.Drawing.Color.Red
                        Me.ConnectionLabel.Image = My.Resources.DisconnectedIcon
                        Me.ConnectionLabel.Text = "Disconnected"
                        Me.RunServerMenuItem.Text = "Reconnect"
                    Case ControlMode.NetworkConnect ' Connected
                        Me.ConnectionLabel.ForeColor = System.Drawing.Color.Green
                        Me.ConnectionLabel.Image = My.Resources.ConnectedIcon
                        ' In client mode a NetworkConnect call reads
                        ' NetworkClientModule.ServerConnection, so it must be set by then.
                        Me.ConnectionLabel.Text = String.Format("Connected to {0}, Port {1}", NetworkClientModule.ServerConnection.IPAddress, NetworkClientModule.ServerConnection.PortNumber)
                        Me.RunServerMenuItem.Text = "Disconnect"
                End Select
            Else
                Select Case status
                    Case ControlMode.NetworkDisconnect ' Disconnected
                        Me.ConnectionLabel.ForeColor = System.Drawing.Color.Red
                        Me.ConnectionLabel.Image = My.Resources.DisconnectedIcon
                        Me.ConnectionLabel.Text = "Server Stopped"
                        Me.RunServerMenuItem.Text = "Start Server..."
                        ' When the server stops, Replay shows only if GlobalMatch.Status is
                        ' exactly "FULL TIME", and ChangePlayers only while CurrentQuarter is 0.
                        Me.ReplayQuarterButton.Visible = (GlobalMatch.Status = "FULL TIME")
                        Me.ChangePlayersButton.Visible = (GlobalMatch.CurrentQuarter = 0)
                    Case ControlMode.NetworkConnect ' Connected
                        Me.ConnectionLabel.ForeColor = System.Drawing.Color.Green
                        Me.ConnectionLabel.Image = My.Resources.ConnectedIcon
                        ' ClientCount is read once per call, so the label shows it as of this call
                        ' and changes only when the method runs again; a running server hides both
                        ' match buttons.
                        Me.ConnectionLabel.Text = String.Format("Server Running - {0}, Port {1} ({2} Connected)", NetworkModule.LocalIPAddress, GlobalSettings.PortNumber, NetworkServerModule.ClientCount)
                        Me.RunServerMenuItem.Text = "Stop Server..."
                        Me.ReplayQuarterButton.Visible = False
                        Me.ChangePlayersButton.Visible = False
                End Select
            End If

        End If

    End Sub

#End Region

#End Region

End Class
End Namespace

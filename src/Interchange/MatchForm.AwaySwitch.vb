' Swaps two away-team players between the field, bench and substitute groups on the match form,
' and reverses such a swap. DoAwayPlayerSwitch confirms substitutions and records an undo entry.
' It then moves each player into the other's status through the DoAwayPlayerTo* dispatchers,
' trades positions, colours and field locations, and logs goal rotations. UndoAwayPlayerSwitch
' replays an Undo item's per-player data through the UndoAwayPlayerTo* helpers, restoring times,
' timelines, statuses, positions and injury events. Helpers that move buttons marshal onto the UI
' thread with Invoke, and every routine here catches and logs its own exceptions instead of
' passing them up.
Imports FTLibrary
Imports FTReports
Imports System.Threading.Timer
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports LanmeRel.My.Resources
Imports AxWMPLib
Imports System.Deployment.Application
Imports LanmeRel.Interchange.MatchModule
Imports LanmeRel.Interchange.ReportModule

Namespace Interchange
Partial Public Class MatchForm
    Inherits Form

#Region "Declarations"

    'Field Control Collections

#End Region


    ''' <summary>
    ''' Moves player1 into player2's status and player2 into player1's former status. With
    ''' ignoreSubstitutePrompt False, a swap involving a substitute first needs the user's
    ''' confirmation.
    ''' </summary>
    Private Sub DoAwayPlayerSwitch(ByRef player1 As MatchPlayer, ByRef player2 As MatchPlayer, ByVal ignoreSubstitutePrompt As Boolean)

        Try

            If Not ignoreSubstitutePrompt Then

                ' A prompt appears only when CurrentQuarter is above zero and one player is a
                ' substitute. Any other swap goes ahead with no prompt and no network message.
                If GlobalMatch.CurrentQuarter > 0 And player1.Status = MatchPlayer.MatchPlayerStatus.Substitute Then

                    ' The non-substitute is named first, and Cancel is the default button, so
                    ' pressing Enter does not confirm.
                    If MessageBox.Show(String.Format("[{0}] will be substituted with [{1}]" & vbCrLf & "Do you want to continue?", player2.ToString, player1.ToString), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

                        ' The payload is "2" followed by both match IDs padded to two digits,
                        ' player1 first. For example, IDs 7 and 12 give "20712".
                        SendNetworkMessage(NetworkMessage.MatchPlayerSwitch, String.Concat(2, Format(player1.MatchID, "00"), Format(player2.MatchID, "00")))

                    Else

                        ' Cancelling returns before any player, list or undo entry has changed.
                        Exit Sub

                    End If

                ElseIf GlobalMatch.CurrentQuarter > 0 And player2.Status = MatchPlayer.MatchPlayerStatus.Substitute Then

                    If MessageBox.Show(String.Format("[{0}] will be substituted with [{1}]" & vbCrLf & "Do you want to continue?", player1.ToString, player2.ToString), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

                        SendNetworkMessage(NetworkMessage.MatchPlayerSwitch, String.Concat(2, Format(player1.MatchID, "00"), Format(player2.MatchID, "00")))

                    Else

                        Exit Sub

                    End If

                End If

            End If

            ' These steps run before any status, position or location changes. player1's ID in
            ' _awayFieldSwitchList is what later gives its button pink colours on undo.
            GlobalMatch.AwayTeam.FieldSwitchID = -1S
            _awayFieldSwitchList.Add(player1.MatchID)
            AddUndoRotation("Away")

            ' An injured player about to take the other's Field slot has the injury cleared. While
            ' the match runs or is paused, a new MatchTeamEvent is opened for the current quarter,
            ' which UndoAwayPlayerSwitch later folds back into the event before it.
            If player2.Status = MatchPlayer.MatchPlayerStatus.Field And player1.InjuryStatus >= MatchPlayerInjuryStatus.Injured Then

                player1.InjuryStatus = MatchPlayerInjuryStatus.Unassigned

                If GlobalMatch.InProgress Or GlobalMatch.IsPaused Then

                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)

                End If

            ElseIf player1.Status = MatchPlayer.MatchPlayerStatus.Field And player2.InjuryStatus >= MatchPlayerInjuryStatus.Injured Then

                player2.InjuryStatus = MatchPlayerInjuryStatus.Unassigned

                If GlobalMatch.InProgress Or GlobalMatch.IsPaused Then

                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)

                End If

            End If

            ' player1's values are saved because player1 is moved first, and that overwrites its
            ' Status before player2 is moved into the old status.
            Dim previousStatus As Integer = player1.Status
            Dim previousPosition As String = player1.Settings.Position
            Dim previousColour As Color = player1.Settings.RotationColour

            ' Each dispatcher sets the new Status itself. For example, a bench player1 and a field
            ' player2 send player1 to the field and then player2 to the bench.
            Select Case player2.Status

                Case MatchPlayer.MatchPlayerStatus.Field
                    DoAwayPlayerToField(player1)
                Case MatchPlayer.MatchPlayerStatus.Bench
                    DoAwayPlayerToBench(player1)
                Case MatchPlayer.MatchPlayerStatus.Substitute
                    DoAwayPlayerToSubstitute(player1)

            End Select

            Select Case previousStatus

                Case MatchPlayer.MatchPlayerStatus.Field
                    DoAwayPlayerToField(player2)
                Case MatchPlayer.MatchPlayerStatus.Bench
                    DoAwayPlayerToBench(player2)
                Case MatchPlayer.MatchPlayerStatus.Substitute
                    DoAwayPlayerToSubstitute(player2)

            End Select

            player1.Settings.Position = player2.Settings.Position
            player2.Settings.Position = previousPosition
            ' Rotation colours are traded only when RotationSwitchSystem is on; otherwise each
            ' player keeps its own colour.
            If GlobalSettings.Interchange.RotationSwitchSystem = True Then
                player1.Settings.RotationColour = player2.Settings.RotationColour
                player2.Settings.RotationColour = previousColour
            End If

            ' A goal rotation is logged only while the match is in progress and at least one
            ' player ends up off the field. A swap between two field players only trades locations
            ' and logs nothing.
            If GlobalMatch.InProgress And (player1.Status > MatchPlayer.MatchPlayerStatus.Field Or player2.Status > MatchPlayer.MatchPlayerStatus.Field) Then

                Dim goalRotation As New MatchTeamGoalRotation

                With goalRotation

                    .Time = GlobalMatch.CurrentTime

                    ' The player now on the field becomes PlayerOn and the other becomes
                    ' PlayerOff. For example, player1 going from bench to field with player2 going
                    ' to the bench gives PlayerOn = player1 and PlayerOff = player2.
                    If player1.Status = MatchPlayer.MatchPlayerStatus.Field Then

                        .PlayerOn = player1.MatchID

                    Else

                        .PlayerOff = player1.MatchID

                    End If

                    If player2.Status = MatchPlayer.MatchPlayerStatus.Field Then

                        .PlayerOn = player2.MatchID

                    Else

                        .PlayerOff = player2.MatchID

                    End If

                End With

                _awayGoalRotationList.Add(goalRotation)

            End If


            ' The injury check runs again on the post-swap statuses. This clears any injury still
            ' set on a player who is now on the field, opening a quarter event under the same
            ' conditions as before.
            If player1.Status = MatchPlayer.MatchPlayerStatus.Field And player1.InjuryStatus >= MatchPlayerInjuryStatus.Injured Then

                player1.InjuryStatus = MatchPlayerInjuryStatus.Unassigned

                If GlobalMatch.InProgress Or GlobalMatch.IsPaused Then

                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)

                End If

            ElseIf player2.Status = MatchPlayer.MatchPlayerStatus.Field And player2.InjuryStatus >= MatchPlayerInjuryStatus.Injured Then

                player2.InjuryStatus = MatchPlayerInjuryStatus.Unassigned

                If GlobalMatch.InProgress Or GlobalMatch.IsPaused Then

                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)

                End If

            End If

            ' Field locations are swapped last. Both buttons are then recoloured, and the three
            ' lists are re-sorted to match the new statuses.
            DoAwayPlayerRotation(player1, player2)

            SetAwayPlayerColours(player1, True)
            SetAwayPlayerColours(player2, True)

            SortAwayBenchListView()
            SortAwayFieldListView()
            SortAwayFieldBenchPlayers()

        Catch ex As Exception

            ' Only a log entry is written; any changes already made before the failure stay in
            ' place.
            LogMessage(LogMessageType.DoAwayPlayerSwitchError, ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Rotates the position of two field players
    ''' </summary>
    ''' <param name="player1">
    ''' The team player requiring rotating
    ''' </param>
    ''' <param name="player2">
    ''' The team player to be swapped with
    ''' </param>
    Private Sub DoAwayPlayerRotation(ByRef player1 As MatchPlayer, ByRef player2 As MatchPlayer)

        ' Invoke is used because the player buttons are repositioned on the form.
        If Me.InvokeRequired Then

            Dim d As New _rotatePlayersDelegate(AddressOf DoAwayPlayerRotation)
            Me.Invoke(d, New Object() {player1, player2})

        Else

            Try

                ' player1's location is saved so player2 can take it after player1 has taken
                ' player2's. Each control is moved right after its location is set.
                Dim previousLocation As Point = player1.FieldLocation

                player1.FieldLocation = player2.FieldLocation
                SetAwayPlayerControlLocation(player1)

                player2.FieldLocation = previousLocation
                SetAwayPlayerControlLocation(player2)

            Catch ex As Exception

                LogMessage(LogMessageType.DoAwayPlayerRotationError, ex.Message)

            End Try

        End If

    End Sub


    ''' <summary>
    ''' Reverts a switch from the per-player data in undoItem. undoItem.CurrentTime is the match
    ''' time of that data, and time elapsed since then is credited back wherever the player would
    ''' have kept accruing it.
    ''' </summary>
    Private Sub UndoAwayPlayerSwitch(ByVal undoItem As Undo)

        If Me.InvokeRequired Then

            Dim d As New _undoDelegate(AddressOf UndoAwayPlayerSwitch)
            Me.Invoke(d, New Object() {undoItem})

        Else

            Try

                ' Counts players whose field status differs between the undo data and now. One
                ' team timeline entry is removed for each of them after the loop.
                Dim rotationCount As Integer = 0

                For Each p As UndoPlayer In undoItem.Players

                    ' True when exactly one of the saved status and the current status is Field,
                    ' meaning the switch moved this player on or off the field. This comparison is
                    ' made before the status is restored below.
                    If p.Status = MatchPlayer.MatchPlayerStatus.Field And GlobalMatch.AwayTeam.Players(p.MatchID).Status > MatchPlayer.MatchPlayerStatus.Field _
                    Or p.Status > MatchPlayer.MatchPlayerStatus.Field And GlobalMatch.AwayTeam.Players(p.MatchID).Status = MatchPlayer.MatchPlayerStatus.Field Then

                        rotationCount += 1
                        ' The saved time is restored with the elapsed time added. For example, a
                        ' saved CurrentTime of 120, an undo time of 600 and a current time of 650
                        ' give 170.
                        GlobalMatch.AwayTeam.Players(p.MatchID).CurrentTime = p.CurrentTime + (GlobalMatch.CurrentTime - undoItem.CurrentTime)
                        GlobalMatch.AwayTeam.Players(p.MatchID).Quarter(GlobalMatch.CurrentQuarter).Time = p.QuarterTime

                        ' A player who was on the field at undo time would have kept playing
                        ' since, so the elapsed time is also added to quarter and position time. A
                        ' player who was off the field gets back only the saved quarter time.
                        If p.Status = MatchPlayer.MatchPlayerStatus.Field Then

                            GlobalMatch.AwayTeam.Players(p.MatchID).Quarter(GlobalMatch.CurrentQuarter).Time += GlobalMatch.CurrentTime - undoItem.CurrentTime
                            GlobalMatch.AwayTeam.Players(p.MatchID).Quarter(GlobalMatch.CurrentQuarter).Position(p.Position).Time += GlobalMatch.CurrentTime - undoItem.CurrentTime

                        End If

                    End If

                    ' When the status differs, StatusTime is restored with the elapsed time added,
                    ' and the last entry of the player's timeline for the current quarter is
                    ' dropped.
                    If p.Status <> GlobalMatch.AwayTeam.Players(p.MatchID).Status Then

                        GlobalMatch.AwayTeam.Players(p.MatchID).StatusTime = p.StatusTime + (GlobalMatch.CurrentTime - undoItem.CurrentTime)
                        GlobalMatch.AwayTeam.Players(p.MatchID).Quarter(GlobalMatch.CurrentQuarter).Timeline.RemoveAt(GlobalMatch.AwayTeam.Players(p.MatchID).Quarter(GlobalMatch.CurrentQuarter).Timeline.Count - 1)

                    End If

                    GlobalMatch.AwayTeam.Players(p.MatchID).FieldLocation = p.FieldLocation
                    SetAwayPlayerControlLocation(GlobalMatch.AwayTeam.Players(p.MatchID))

                    ' The Undo helpers run before Settings.Position is restored. As a result,
                    ' UndoAwayPlayerToFieldFromBench decrements rotations for the player's
                    ' post-switch position.
                    Select Case p.Status

                        Case MatchPlayer.MatchPlayerStatus.Field
                            UndoAwayPlayerToField(GlobalMatch.AwayTeam.Players(p.MatchID))

                        Case MatchPlayer.MatchPlayerStatus.Bench
                            UndoAwayPlayerToBench(GlobalMatch.AwayTeam.Players(p.MatchID))

                        Case MatchPlayer.MatchPlayerStatus.Substitute
                            UndoAwayPlayerToSubstitute(GlobalMatch.AwayTeam.Players(p.MatchID))

                    End Select

                    GlobalMatch.AwayTeam.Players(p.MatchID).Settings.Position = p.Position
                    GlobalMatch.AwayTeam.Players(p.MatchID).Settings.RotationColour = p.RotationColour

                    ' A changed injury status means a team event was opened during the switch. Its
                    ' Time and Rotations are added to the event before it, and then it is removed,
                    ' which needs at least two events in the quarter.
                    If p.InjuryStatus <> GlobalMatch.AwayTeam.Players(p.MatchID).InjuryStatus Then

                        GlobalMatch.AwayTeam.Players(p.MatchID).InjuryStatus = p.InjuryStatus
                        GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2).Time += GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Time
                        GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2).Rotations += GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations
                        GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.RemoveAt(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 1)

                    End If

                    SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(p.MatchID), True)

                    ' Players in _awayFieldSwitchList get pink and black button colours,
                    ' overriding the colours just set.
                    If _awayFieldSwitchList.Contains(p.MatchID) Then

                        awayFieldPlayerButton(p.MatchID).BackColor = Global.System.Drawing.Color.Pink
                        awayFieldPlayerButton(p.MatchID).ForeColor = Global.System.Drawing.Color.Black

                    End If

                Next

                ' Removes one entry from the end of the team's quarter timeline for each player
                ' counted above.
                For i As Integer = 0 To rotationCount - 1

                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Timeline.RemoveAt(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Timeline.Count - 1)

                Next

                SortAwayBenchListView()
                SortAwayFieldListView()
                SortAwayFieldBenchPlayers()

            Catch ex As Exception

                LogMessage(LogMessageType.UndoAwayPlayerSwitchError, ex.Message)

            End Try

        End If

    End Sub


    ''' <summary>
    ''' Case Field does nothing. The helpers catch their own exceptions, so Status becomes 0 even if the
    ''' move failed part way.
    ''' </summary>
    Private Sub DoAwayPlayerToField(ByRef player As MatchPlayer)

        Try

            ' Dispatches on the current status. A player already on the field only has its Status
            ' rewritten.
            Select Case player.Status

                Case MatchPlayer.MatchPlayerStatus.Field

                Case MatchPlayer.MatchPlayerStatus.Bench

                    DoAwayPlayerToFieldFromBench(player)

                Case MatchPlayer.MatchPlayerStatus.Substitute

                    DoAwayPlayerToFieldFromSubstitute(player)

            End Select

            player.Status = MatchPlayer.MatchPlayerStatus.Field

        Catch ex As Exception

            LogMessage(LogMessageType.DoAwayPlayerToFieldError, ex.Message)

        End Try

    End Sub


    Private Sub DoAwayPlayerToFieldFromBench(ByRef player As MatchPlayer)

        ' Invoke is used because the button moves between panels.
        If Me.InvokeRequired Then

            Dim d As New _playerRefDelegate(AddressOf DoAwayPlayerToFieldFromBench)
            Me.Invoke(d, New Object() {player})

        Else

            Try

                ' The button moves from the bench panel to the field panel and is brought to the
                ' front so it draws over other field buttons.
                FieldAwayBenchPanel.Controls.Remove(awayFieldPlayerButton(player.MatchID))
                FieldFieldPanel.Controls.Add(awayFieldPlayerButton(player.MatchID))
                awayFieldPlayerButton(player.MatchID).BringToFront()
                ' The width is 23% of the main panel's height, and the height is 4.4% of its
                ' width. For example, a panel 600 high and 1000 wide gives a button 138 by 44.
                awayFieldPlayerButton(player.MatchID).Size = New Size(FieldMainPanel.Height * 0.23, FieldMainPanel.Width * 0.044)

                ' Timelines and times change only while the match is in progress. Otherwise,
                ' including while paused, only the button moves.
                If GlobalMatch.InProgress Then

                    UpdatePlayerTimeline(player)
                    UpdateAwayTimeline(player)
                    CreatePlayerTimeline(player, TimelineEventValue.OnField)
                    CreateAwayTimeline(player, MatchTeamTimeline.TimelineTypes.ReplaceIn)

                    ' The times are zeroed after the timeline calls, so those calls run with the
                    ' player's times from before the move.
                    player.CurrentTime = 0
                    player.StatusTime = 0
                    player.IsSubstituted = False

                End If

            Catch ex As Exception

                LogMessage(LogMessageType.DoAwayPlayerToFieldFromBenchError, ex.Message)

            End Try

        End If

    End Sub


    ''' <summary>
    ''' Same button move and resets as the bench case. The team timeline type is the only
    ''' difference.
    ''' </summary>
    Private Sub DoAwayPlayerToFieldFromSubstitute(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then

            Dim d As New _playerRefDelegate(AddressOf DoAwayPlayerToFieldFromSubstitute)
            Me.Invoke(d, New Object() {player})

        Else

            Try

                FieldAwayBenchPanel.Controls.Remove(awayFieldPlayerButton(player.MatchID))
                FieldFieldPanel.Controls.Add(awayFieldPlayerButton(player.MatchID))
                awayFieldPlayerButton(player.MatchID).BringToFront()
                awayFieldPlayerButton(player.MatchID).Size = New Size(FieldMainPanel.Height * 0.23, FieldMainPanel.Width * 0.044)

                If GlobalMatch.InProgress Then

                    UpdatePlayerTimeline(player)
                    UpdateAwayTimeline(player)
                    CreatePlayerTimeline(player, TimelineEventValue.OnField)
                    ' The player timeline records OnField, but the team timeline records
                    ' InjuryIn to mark an entry from the substitutes.
                    CreateAwayTimeline(player, MatchTeamTimeline.TimelineTypes.InjuryIn)

                    player.CurrentTime = 0
                    player.StatusTime = 0
                    player.IsSubstituted = False

                End If

            Catch ex As Exception

                LogMessage(LogMessageType.DoAwayPlayerToFieldFromSubstituteError, ex.Message)

            End Try


        End If

    End Sub


    ''' <summary>
    ''' Undo counterpart of DoAwayPlayerToField: it dispatches on the current status and then sets
    ''' Status to Field, without the timeline work of the forward move.
    ''' </summary>
    Private Sub UndoAwayPlayerToField(ByRef player As MatchPlayer)

        Try

            Select Case player.Status

                Case MatchPlayer.MatchPlayerStatus.Field

                Case MatchPlayer.MatchPlayerStatus.Bench

                    UndoAwayPlayerToFieldFromBench(player)

                Case MatchPlayer.MatchPlayerStatus.Substitute

                    UndoAwayPlayerToFieldFromSubstitute(player)

            End Select

            player.Status = MatchPlayer.MatchPlayerStatus.Field

        Catch ex As Exception

            LogMessage(LogMessageType.UndoAwayPlayerToFieldError, ex.Message)

        End Try

    End Sub


    Private Sub UndoAwayPlayerToFieldFromBench(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then

            Dim d As New _playerRefDelegate(AddressOf UndoAwayPlayerToFieldFromBench)
            Me.Invoke(d, New Object() {player})

        Else

            Try

                FieldAwayBenchPanel.Controls.Remove(awayFieldPlayerButton(player.MatchID))
                FieldFieldPanel.Controls.Add(awayFieldPlayerButton(player.MatchID))
                awayFieldPlayerButton(player.MatchID).BringToFront()
                awayFieldPlayerButton(player.MatchID).Size = New Size(FieldMainPanel.Height * 0.23, FieldMainPanel.Width * 0.044)

                ' Reverses the current quarter's rotation counts: the player's, the player's
                ' current position's, the team's and the last team event's.
                player.Quarter(GlobalMatch.CurrentQuarter).Rotations -= 1

                ' A failure in the position lookup is ignored, so the remaining counts and list
                ' cells still update.
                Try

                    player.Quarter(GlobalMatch.CurrentQuarter).Position(player.Settings.Position).Rotations -= 1

                Catch ex As Exception

                End Try

                GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations -= 1
                GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations -= 1


                ' Refreshes the displayed counts: the player's field row via FieldListID, and the
                ' monitor row only if the player is monitored.
                AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldRotationsColumn.Index).Text = player.MatchRotations

                If player.IsMonitored Then

                    AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorRotationsColumn.Index).Text = player.MatchRotations

                End If

                ' Quarters are numbered from 1 while list rows start at 0, so quarter 3 is row 2.
                ' The last row of each rotations list holds the match total.
                AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

                ' The last row of the field list also shows the team's match total.
                AwayFieldListView.Items(AwayFieldListView.Items.Count - 1).SubItems(AwayFieldRotationsColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

                AwayFieldRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayFieldRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                AwayFieldRotationsListView.Items(AwayFieldRotationsListView.Items.Count - 1).SubItems(AwayFieldRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

            Catch ex As Exception

                LogMessage(LogMessageType.UndoAwayPlayerToFieldFromBenchError, ex.Message)

            End Try

        End If

    End Sub


    Private Sub UndoAwayPlayerToFieldFromSubstitute(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then

            Dim d As New _playerRefDelegate(AddressOf UndoAwayPlayerToFieldFromSubstitute)
            Me.Invoke(d, New Object() {player})

        Else

            Try

                FieldAwayBenchPanel.Controls.Remove(awayFieldPlayerButton(player.MatchID))
                FieldFieldPanel.Controls.Add(awayFieldPlayerButton(player.MatchID))
                awayFieldPlayerButton(player.MatchID).BringToFront()
                awayFieldPlayerButton(player.MatchID).Size = New Size(FieldMainPanel.Height * 0.23, FieldMainPanel.Width * 0.044)

                ' Same as the bench undo, except that no per-position rotation count is
                ' decremented.
                player.Quarter(GlobalMatch.CurrentQuarter).Rotations -= 1
                GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations -= 1
                GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations -= 1

                AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldRotationsColumn.Index).Text = player.MatchRotations

                If player.IsMonitored Then

                    AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorRotationsColumn.Index).Text = player.MatchRotations

                End If

                AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

                AwayFieldListView.Items(AwayFieldListView.Items.Count - 1).SubItems(AwayFieldRotationsColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

                AwayFieldRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayFieldRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                AwayFieldRotationsListView.Items(AwayFieldRotationsListView.Items.Count - 1).SubItems(AwayFieldRotationsCountColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotations

                ' Clears the substituted flag and refreshes the bench list's current-time cell
                ' from the player's CurrentTime.
                player.IsSubstituted = False
                AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchCurrentColumn.Index).Text = CalcMinutes(player.CurrentTime, False)

            Catch ex As Exception

                LogMessage(LogMessageType.UndoAwayPlayerToFieldFromSubstituteError, ex.Message)

            End Try

        End If

    End Sub


    ''' <summary>
    ''' Case Bench does nothing. Status becomes 1 regardless of the previous state.
    ''' </summary>
    Private Sub DoAwayPlayerToBench(ByRef player As MatchPlayer)

        Try

            ' Dispatches on the current status; the Field and Substitute cases each use their own
            ' helper.
            Select Case player.Status

                Case MatchPlayer.MatchPlayerStatus.Field

                    DoAwayPlayerToBenchFromField(player)

                Case MatchPlayer.MatchPlayerStatus.Bench

                Case MatchPlayer.MatchPlayerStatus.Substitute

                    DoAwayPlayerToBenchFromSubstitute(player)

            End Select

            player.Status = MatchPlayer.MatchPlayerStatus.Bench

        Catch ex As Exception

            LogMessage(LogMessageType.DoAwayPlayerToBenchError, ex.Message)

        End Try

    End Sub

End Class
End Namespace

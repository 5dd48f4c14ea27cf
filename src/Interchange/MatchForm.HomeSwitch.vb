Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region " Home FIELD PLAYERS "

#Region " Home PLAYER LISTVIEW CONTROLS "

    'Home player list view controls

    Private Sub homePlayerButton_MouseClick(sender As Object, e As MouseEventArgs)

        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' After full time a click opens the report instead, and nothing is sent.
                If GlobalMatch.Status = "FULL TIME" Then
                    PlayerMatchReportForm.TeamType = "Home"
                    PlayerMatchReportForm.PlayerID = CInt(DirectCast(sender, Button).Tag)
                    PlayerMatchReportForm.Show()
                Else
                    'Send player data
                    SendNetworkMessage(NetworkMessage.HomePlayer, Format(DirectCast(sender, Button).Tag, "00"))
                    ' Tag is the player's MatchID and indexes Players directly.
                    DoHomePlayer(GlobalMatch.HomeTeam.Players(CInt(DirectCast(sender, Button).Tag)), False)
                End If
            End If
        Catch ex As Exception
            ' Errors are logged under code 123 and not rethrown, so the click simply has no
            ' effect.
            LogMessage(123, ex.Message)
        End Try

    End Sub

    Private Sub homeFieldPlayerButton_MouseClick(sender As Object, e As MouseEventArgs)

        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then
                If GlobalMatch.Status = "FULL TIME" Then
                    PlayerMatchReportForm.TeamType = "Home"
                    PlayerMatchReportForm.PlayerID = CInt(DirectCast(sender, Button).Tag)
                    PlayerMatchReportForm.Show()
                Else
                    ' And binds tighter than Or, so the X and Y tests pair up. A click counts as a
                    ' selection only for bench or substitute players, when dragging is locked, or
                    ' when the button has not moved since the drag began. A click that ends a real
                    ' drag is ignored here. Or does not short-circuit, so every operand is
                    ' evaluated.
                    If GlobalMatch.HomeTeam.Players(CInt(DirectCast(sender, Button).Tag)).Status > FTLibrary.MatchPlayer.MatchPlayerStatus.Field Or _
                       GlobalSettings.Interchange.LockFieldDrag Or _
                       _playerFieldStart.X = GlobalMatch.HomeTeam.Players(CInt(DirectCast(sender, Button).Tag)).FieldLocation.X And _
                       _playerFieldStart.Y = GlobalMatch.HomeTeam.Players(CInt(DirectCast(sender, Button).Tag)).FieldLocation.Y Then

                        SendNetworkMessage(NetworkMessage.HomePlayerField, Format(DirectCast(sender, Button).Tag, "00")) 'Send player data
                        DoHomePlayerField(GlobalMatch.HomeTeam.Players(CInt(DirectCast(sender, Button).Tag)), False)
                    End If

                End If
            End If

        Catch ex As Exception
            LogMessage(125, ex.Message)
        End Try

    End Sub

    Private Sub DoHomePlayer(ByRef playerItem As FTLibrary.MatchPlayer, networkMessage As Boolean)

        'Invoked from Match Event Code Updates
        'Invoked from Network Code Updates 
        'Invoked from Local Form Updates

        If Me.InvokeRequired Then
            ' Network updates arrive off the UI thread. Exit Sub stops the body from running a
            ' second time on the calling thread.
            Invoke(New _playerFieldDelegate(AddressOf DoHomePlayer), playerItem, networkMessage) : Exit Sub
        End If

        Try

            'Need to confirm no events that will change the FieldSwitchID value 
            If GlobalMatch.HomeTeam.FieldSwitchID = -1 Then 'No existing selected player is present

                'Update the switch variable
                GlobalMatch.HomeTeam.FieldSwitchID = playerItem.MatchID

                'Hightlight the player button
                SetHomePlayerColours(playerItem, True)

                'Add player to the switch list for UI selections
                _homeFieldSwitchList.Add(playerItem.MatchID)

                ' The position labels apply only to field and bench players. The label for the
                ' current position is disabled.
                If playerItem.Status < FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute Then
                    'Enable Link Labels
                    HomePositionMidfieldLinkLabel.Enabled = Not playerItem.Settings.Position = "Midfield"
                    HomePositionBackLinkLabel.Enabled = Not playerItem.Settings.Position = "Back"
                    HomePositionForwardLinkLabel.Enabled = Not playerItem.Settings.Position = "Forward"
                End If

                'Show the player panel
                ShowPlayerPanel()
                ' Returning here skips ClearHomeFieldRotations, so the first selection stays in
                ' place.
                Exit Sub

            ElseIf GlobalMatch.HomeTeam.FieldSwitchID = playerItem.MatchID Then 'Selected player is the same with no current switch

                'Remove the switch
                GlobalMatch.HomeTeam.FieldSwitchID = -1

                'Remove the highlighting
                SetHomePlayerColours(playerItem, True)

            ElseIf playerItem.Status > FTLibrary.MatchPlayer.MatchPlayerStatus.Field And _
             playerItem.Status = GlobalMatch.HomeTeam.Players(GlobalMatch.HomeTeam.FieldSwitchID).Status Then 'Both players are on the bench Or substitute

                ' Saved before the reset because it indexes the other selected player.
                Dim OldFieldID As Integer = GlobalMatch.HomeTeam.FieldSwitchID

                'Remove the switch
                GlobalMatch.HomeTeam.FieldSwitchID = -1

                'Update positions and rotation
                Dim oldPosition As String = playerItem.Settings.Position
                playerItem.Settings.Position = GlobalMatch.HomeTeam.Players(OldFieldID).Settings.Position
                GlobalMatch.HomeTeam.Players(OldFieldID).Settings.Position = oldPosition

                'Update the highlight of both players buttons
                SetHomePlayerColours(playerItem, True)
                SetHomePlayerColours(GlobalMatch.HomeTeam.Players(OldFieldID), True)

                'Sort bench and players
                SortHomePositionPlayers()

            Else

                'Check not received via network or window doesn't exist, player is substitute and quarter has been played and both players are substitutes - this is to prevent double upadtes during live-match system processing
                If networkMessage And GlobalMatch.CurrentQuarter > 0 And _
                    (playerItem.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute Or _
                     GlobalMatch.HomeTeam.Players(GlobalMatch.HomeTeam.FieldSwitchID).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute) Then Exit Sub

                ' False lets the prompt appear. Relayed substitutions during play have already
                ' exited above, so only a local click prompts.
                DoHomePlayerSwitch(playerItem, GlobalMatch.HomeTeam.Players(GlobalMatch.HomeTeam.FieldSwitchID), False)

            End If

            ClearHomeFieldRotations()

        Catch ex As Exception
            LogMessage(126, ex.Message)
        End Try

    End Sub

    Private Sub DoHomePlayerField(ByRef player As FTLibrary.MatchPlayer, networkMessage As Boolean)

        'Invoked from Match Event Code Updates
        'Invoked from Network Code Updates 
        'Invoked from Local Form Updates

        If Me.InvokeRequired Then
            Invoke(New _playerFieldDelegate(AddressOf DoHomePlayerField), player, networkMessage) : Exit Sub
        End If

        Try

            'Check to see if this field switch list contains the selected player
            If _homeFieldSwitchList.Contains(player.MatchID) Then

                'Player is alreadt selected, now unselect it
                If _homeFieldSwitchList.Count = 1 Then
                    GlobalMatch.HomeTeam.FieldSwitchID = -1
                    _homeFieldSwitchList.Clear()
                    SetHomePlayerColours(player, True)
                    'Hide the player panel
                    HidePlayerPanel()
                End If

            Else

                'Add player to selected list
                _homeFieldSwitchList.Add(player.MatchID)

                ' The first selection becomes FieldSwitchID with the normal highlight. Later ones
                ' are marked pink.
                If _homeFieldSwitchList.Count = 1 Then
                    GlobalMatch.HomeTeam.FieldSwitchID = player.MatchID
                    SetHomePlayerColours(player, True)
                Else
                    homeFieldPlayerButton(player.MatchID).BackColor = Color.Pink
                    homeFieldPlayerButton(player.MatchID).ForeColor = Color.Black
                End If

                'Enable/Disable the actions button based on the number of selected players
                HomeRotationConfirmButton.Visible = _homeFieldSwitchList.Count >= 2
                HomeRotationClearButton.Visible = _homeFieldSwitchList.Count >= 2

                'Show the player panel
                ShowPlayerPanel()

                'Show possible rotations
                PaintHomeRotations()

            End If

        Catch ex As Exception
            LogMessage(127, ex.Message)
        End Try

    End Sub

    Private Sub DoHomePlayerSwitch(ByRef player1 As FTLibrary.MatchPlayer, ByRef player2 As FTLibrary.MatchPlayer, ignoreSubstitutePrompt As Boolean)

        'Invoked from Match Event Code Updates
        'Invoked from Network Code Updates 
        'Invoked from Local Form Updates

        Try

            If ignoreSubstitutePrompt = False Then 'Only check for substitutions when requested

                'MessageBox the user asking for confirmation to continue as playerItem will be substituted, then send network message to all other sub windows
                If GlobalMatch.CurrentQuarter > 0 And player1.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute Then
                    ' Button2 makes Cancel the default, so Enter does not substitute. The outgoing
                    ' player is named first, so the order flips in the branch below.
                    If Windows.Forms.MessageBox.Show(String.Format("[{0}] will be substituted with [{1}]{2}Do you want to continue?", player2.ToString, player1.ToString, vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                        ' The payload is "1" plus both IDs padded to two digits, always player1
                        ' first. For example, 7 and 12 give "10712". IDs of 100 or more add
                        ' digits.
                        SendNetworkMessage(NetworkMessage.MatchPlayerSwitch, 1 & Format(player1.MatchID, "00") & Format(player2.MatchID, "00")) 'Send substitute message and wait for confirmation
                    Else
                        'Nothing, do nothing
                        Exit Sub
                    End If
                ElseIf GlobalMatch.CurrentQuarter > 0 And player2.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute Then
                    If Windows.Forms.MessageBox.Show(String.Format("[{0}] will be substituted with [{1}]{2}Do you want to continue?", player1.ToString, player2.ToString, vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                        SendNetworkMessage(NetworkMessage.MatchPlayerSwitch, 1 & Format(player1.MatchID, "00") & Format(player2.MatchID, "00")) 'Send substitute message and wait for confirmation
                    Else
                        'Nothing, do nothing
                        Exit Sub
                    End If
                End If

            End If

            'Clear fieldswitchID and reset button colour to default
            GlobalMatch.HomeTeam.FieldSwitchID = -1
            ' player1 is added after the selection ID is reset to -1.
            _homeFieldSwitchList.Add(player1.MatchID)

            'Add undo option
            AddUndoRotation("Home")

            'Check that injuryStatus -> To Bench or Substitute
            If player2.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field And _
               player1.InjuryStatus >= FTLibrary.MatchPlayerInjuryStatus.Injured Then 'If the substitute is an interchange player and is being injury status changed, then they are no longer injured

                'Set playerItem pevious status to normal
                player1.InjuryStatus = FTLibrary.MatchPlayerInjuryStatus.Unassigned

                'Add event and line chart entry for injured status changing back to normal
                If GlobalMatch.InProgress Or GlobalMatch.IsPaused = True Then
                    GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)
                End If

            ElseIf player1.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field And _
                   player2.InjuryStatus >= FTLibrary.MatchPlayerInjuryStatus.Injured Then 'If the substitute is an injured player and is being injury status changed, then the playerItem is no longer injured

                'Set playerItem pevious status to normal
                player2.InjuryStatus = FTLibrary.MatchPlayerInjuryStatus.Unassigned

                'Add event and line chart entry for injured status changing back to normal
                If GlobalMatch.InProgress Or GlobalMatch.IsPaused = True Then
                    GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)
                End If

            End If

            'Perform field switching
            Dim previousStatus As Integer = player1.Status
            Dim playerPosition As String = player1.Settings.Position
            Dim playerRotationColour As Color = player1.Settings.RotationColour

            Select Case player2.Status
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Field : DoHomePlayerToField(player1)
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Bench : DoHomePlayerToBench(player1)
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute : DoHomePlayerToSubstitute(player1)
            End Select

            Select Case previousStatus
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Field : DoHomePlayerToField(player2)
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Bench : DoHomePlayerToBench(player2)
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute : DoHomePlayerToSubstitute(player2)
            End Select

            'Update the position
            player1.Settings.Position = player2.Settings.Position
            player2.Settings.Position = playerPosition

            'Inform system rotations are to be switched
            If GlobalSettings.Interchange.RotationSwitchSystem Then
                ' Colours follow the players unless the rotation switch system is on.
                player1.Settings.RotationColour = player2.Settings.RotationColour
                player2.Settings.RotationColour = playerRotationColour
            End If

            ' This uses the statuses after the switch, so the player now on the field is PlayerOn.
            ' It records only while the match is in progress, not when paused. A field-to-field
            ' swap records nothing.
            If GlobalMatch.InProgress And (player1.Status > FTLibrary.MatchPlayer.MatchPlayerStatus.Field Or player2.Status > FTLibrary.MatchPlayer.MatchPlayerStatus.Field) Then
                Dim goalRotation As New MatchTeamGoalRotation
                goalRotation.Time = GlobalMatch.CurrentTime

                If player1.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then
                    goalRotation.PlayerOn = player1.MatchID
                Else
                    goalRotation.PlayerOff = player1.MatchID
                End If

                If player2.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then
                    goalRotation.PlayerOn = player2.MatchID
                Else
                    goalRotation.PlayerOff = player2.MatchID
                End If

                _homeGoalRotationList.Add(goalRotation)
            End If

            ' Runs after the statuses swap, so the incoming player takes the outgoing player's
            ' spot.
            DoHomePlayerRotation(player1, player2)
            SetHomePlayerColours(player1, True)
            SetHomePlayerColours(player2, True)

            'Sort bench and players
            SortHomeBenchListView()
            SortHomeFieldListView()
            SortHomeRotationListView()
            SortHomeFieldBenchPlayers()
            SortHomePositionPlayers()

        Catch ex As Exception
            LogMessage(128, ex.Message)
        End Try

    End Sub

    Private Sub DoHomePlayerRotation(ByRef player1 As FTLibrary.MatchPlayer, ByRef player2 As FTLibrary.MatchPlayer)

        'Invoked from Network Code Updates 
        'Invoked from Local Form Updates
        'Invoked from Match Event Undo Code

        If Me.InvokeRequired Then
            Invoke(New _rotatePlayersDelegate(AddressOf DoHomePlayerRotation), player1, player2) : Exit Sub
        End If

        Try

            ' Point is a structure, so tempPoint keeps player1's old location after the overwrite.
            Dim tempPoint As Point = player1.FieldLocation
            player1.FieldLocation = player2.FieldLocation
            SetHomePlayerControlLocation(player1)

            player2.FieldLocation = tempPoint
            SetHomePlayerControlLocation(player2)

        Catch ex As Exception
            LogMessage(129, ex.Message)
        End Try

    End Sub

    Private Sub UndoHomePlayerSwitch(undoItem As FTLibrary.Undo)

        If Me.InvokeRequired Then
            Invoke(New _undoDelegate(AddressOf UndoHomePlayerSwitch), undoItem) : Exit Sub
        End If

        Try

            'Process the players under same event status for switch
            Dim eventCounter As Integer = 0

            ' And binds tighter than Or: the item went from field to off, or from off to field.
            ' Only these players get a team timeline entry from the switch, so eventCounter tells
            ' how many to drop below.
            For Each item In undoItem.Players

                'Only process the event for players that have been switched, or these under the event that has been moved to bench or substitute
                If item.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field And GlobalMatch.HomeTeam.Players(item.MatchID).Status > FTLibrary.MatchPlayer.MatchPlayerStatus.Field Or _
                   item.Status > FTLibrary.MatchPlayer.MatchPlayerStatus.Field And GlobalMatch.HomeTeam.Players(item.MatchID).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then

                    'Keep the event counter going
                    eventCounter += 1

                    'Undo the time started for players involved in the event
                    GlobalMatch.HomeTeam.Players(item.MatchID).CurrentTime = item.CurrentTime + (GlobalMatch.CurrentTime - undoItem.CurrentTime)

                    'Undo the quarter time
                    GlobalMatch.HomeTeam.Players(item.MatchID).Quarter(GlobalMatch.CurrentQuarter).Time = item.QuarterTime

                    'Undo the status time and modify the quarter statistics
                    If item.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then
                        ' Players who were on the field before the switch keep accruing quarter
                        ' and position time for the elapsed span.
                        GlobalMatch.HomeTeam.Players(item.MatchID).Quarter(GlobalMatch.CurrentQuarter).Time = _
                            GlobalMatch.HomeTeam.Players(item.MatchID).Quarter(GlobalMatch.CurrentQuarter).Time + (GlobalMatch.CurrentTime - undoItem.CurrentTime)
                        'Update the field line data
                        GlobalMatch.HomeTeam.Players(item.MatchID).Quarter(GlobalMatch.CurrentQuarter).Position(item.Position).Time = _
                            GlobalMatch.HomeTeam.Players(item.MatchID).Quarter(GlobalMatch.CurrentQuarter).Position(item.Position).Time + (GlobalMatch.CurrentTime - undoItem.CurrentTime)
                    End If

                End If

                'Undo the status time for players when status does not equal previous status
                If item.Status <> GlobalMatch.HomeTeam.Players(item.MatchID).Status Then
                    'Undo the status time
                    GlobalMatch.HomeTeam.Players(item.MatchID).StatusTime = item.StatusTime + (GlobalMatch.CurrentTime - undoItem.CurrentTime)
                    'Remove the line chart positioning
                    GlobalMatch.HomeTeam.Players(item.MatchID).Quarter(GlobalMatch.CurrentQuarter).Timeline.RemoveAt(GlobalMatch.HomeTeam.Players(item.MatchID).Quarter(GlobalMatch.CurrentQuarter).Timeline.Count - 1)
                End If

                GlobalMatch.HomeTeam.Players(item.MatchID).FieldLocation = item.FieldLocation
                SetHomePlayerControlLocation(GlobalMatch.HomeTeam.Players(item.MatchID))

                'Undo player to quarter status
                Select Case item.Status
                    ' The player returns to the status held before the switch.
                    Case FTLibrary.MatchPlayer.MatchPlayerStatus.Field : UndoHomePlayerToField(GlobalMatch.HomeTeam.Players(item.MatchID))
                    Case FTLibrary.MatchPlayer.MatchPlayerStatus.Bench : UndoHomePlayerToBench(GlobalMatch.HomeTeam.Players(item.MatchID))
                    Case FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute : UndoHomePlayerToSubstitute(GlobalMatch.HomeTeam.Players(item.MatchID))
                End Select

                'Restore the position and rotation colour
                GlobalMatch.HomeTeam.Players(item.MatchID).Settings.Position = item.Position
                GlobalMatch.HomeTeam.Players(item.MatchID).Settings.RotationColour = item.RotationColour

                'Repair the injured status
                If item.InjuryStatus <> GlobalMatch.HomeTeam.Players(item.MatchID).InjuryStatus Then
                    'Change injured status
                    GlobalMatch.HomeTeam.Players(item.MatchID).InjuryStatus = item.InjuryStatus
                    'Update the events and quarter time that had to be removed in reverse order
                    GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2).Time += GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Time
                    GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2).Rotations += GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations
                    'Remove the substitute event, as only one was created for the two players
                    GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.RemoveAt(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 1)
                End If

                SetHomePlayerColours(GlobalMatch.HomeTeam.Players(item.MatchID), True)

                'Reset the font and colours
                If _homeFieldSwitchList.Contains(item.MatchID) Then
                    homeFieldPlayerButton(item.MatchID).BackColor = Color.Pink
                    homeFieldPlayerButton(item.MatchID).ForeColor = Color.Black
                End If

            Next

            'Remove unwanted team timeline entries
            For intX As Integer = 0 To eventCounter - 1
                ' Removes one team timeline entry per on/off change. A bench-to-field swap counts
                ' both players, so two are removed.
                GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Timeline.RemoveAt(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Timeline.Count - 1)
            Next

            'Sort the player positioning and listview
            SortHomeBenchListView()
            SortHomeFieldListView()
            SortHomeFieldBenchPlayers()
            SortHomeRotationListView()
            SortHomePositionPlayers()

        Catch ex As Exception
            LogMessage(130, ex.Message)
        End Try

    End Sub

    Private Sub DoHomePlayerToField(ByRef player As FTLibrary.MatchPlayer)

        'Invoked from Network Code Updates 
        'Invoked from Local Form Updates

        Try

            Select Case player.Status
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Bench : DoHomePlayerToFieldFromBench(player)
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute : DoHomePlayerToFieldFromSubstitute(player)
            End Select

            ' Set after the helper because the Select above branches on the old status. A field
            ' player gets no move, only this assignment.
            player.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field

        Catch ex As Exception
            LogMessage(131, ex.Message)
        End Try

    End Sub

    Private Sub DoHomePlayerToFieldFromBench(ByRef player As FTLibrary.MatchPlayer)

        If Me.InvokeRequired Then
            Invoke(New _playerRefDelegate(AddressOf DoHomePlayerToFieldFromBench), player)
            Exit Sub
        End If

        Try

            'Move the button
            FieldHomeBenchPanel.Controls.Remove(homeFieldPlayerButton(player.MatchID))
            FieldFieldPanel.Controls.Add(homeFieldPlayerButton(player.MatchID))
            homeFieldPlayerButton(player.MatchID).BringToFront()
            ' The size follows the main panel. A panel 400 high and 1000 wide gives 92 by 44.
            homeFieldPlayerButton(player.MatchID).Size = New Size(CInt(FieldMainPanel.Height * 0.23), CInt(FieldMainPanel.Width * 0.044))

            ' Outside play only the button moves, and the times and timelines stay untouched.
            If GlobalMatch.InProgress Then

                'Update the player timeline
                UpdatePlayerTimeline(player)

                'Update team timeline
                UpdateHomeTimeline(player)

                'Create player current timeline
                CreatePlayerTimeline(player, TimelineEventValue.OnField)

                'Create team current timeline
                CreateHomeTimeline(player, MatchTeamTimeline.TimelineTypes.ReplaceIn)

                'Reset player times
                player.CurrentTime = 0
                player.StatusTime = 0
                player.IsSubstituted = False

            End If

        Catch ex As Exception
            LogMessage(132, ex.Message)
        End Try

    End Sub

    Private Sub DoHomePlayerToFieldFromSubstitute(ByRef player As FTLibrary.MatchPlayer)

        If Me.InvokeRequired Then
            Invoke(New _playerRefDelegate(AddressOf DoHomePlayerToFieldFromSubstitute), player)
            Exit Sub
        End If

        Try

            'Move the button
            FieldHomeBenchPanel.Controls.Remove(homeFieldPlayerButton(player.MatchID))
            FieldFieldPanel.Controls.Add(homeFieldPlayerButton(player.MatchID))
            homeFieldPlayerButton(player.MatchID).BringToFront()
            homeFieldPlayerButton(player.MatchID).Size = New Size(CInt(FieldMainPanel.Height * 0.23), CInt(FieldMainPanel.Width * 0.044))

            If GlobalMatch.InProgress Then

                'Update the player timeline
                UpdatePlayerTimeline(player)

                'Update team timeline
                UpdateHomeTimeline(player)

                'Create player current timeline
                CreatePlayerTimeline(player, TimelineEventValue.OnField)

                'Create team current timeline
                CreateHomeTimeline(player, MatchTeamTimeline.TimelineTypes.InjuryIn)

                'Reset player times
                player.CurrentTime = 0
                player.StatusTime = 0
                player.IsSubstituted = False

            End If

        Catch ex As Exception
            LogMessage(133, ex.Message)
        End Try

    End Sub

    Private Sub UndoHomePlayerToField(ByRef player As FTLibrary.MatchPlayer)

        Try

            Select Case player.Status
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Bench : UndoHomePlayerToFieldFromBench(player)
                Case FTLibrary.MatchPlayer.MatchPlayerStatus.Substitute : UndoHomePlayerToFieldFromSubstitute(player)
            End Select

            player.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field

        Catch ex As Exception
            LogMessage(135, ex.Message)
        End Try

    End Sub

#End Region 'End of Home PLAYER LISTVIEW

#End Region 'End of Home PLAYERS

#Region " FIELD "

#Region " Home BUTTONS "

#End Region 'End of Home BUTTONS

#End Region 'END of FIELD

End Class
End Namespace

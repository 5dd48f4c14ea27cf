' Records undoable match events and reverses the newest one, and lets the user drag field player
' buttons around the field panel. Undo entries are appended to _undoList. UndoLastItem always
' works on the last entry: it asks the user to confirm unless the request came from the network,
' dispatches by entry type to UndoInjury, UndoGoal or UndoStartQuarter, tells peers, pops the
' entry and refreshes the Undo button. The drag handlers share _playerFieldStart,
' _playerFieldPoint and _playerFieldDrag, and expect MouseDown to set them before MouseMove or
' MouseUp reads them. Methods that touch controls first check InvokeRequired and re-run themselves
' on the UI thread.
Imports System.IO

Imports FTLibrary

Namespace Interchange

    Partial Public Class MatchForm
        Inherits System.Windows.Forms.Form

#Region " Private Variables "

#End Region

#Region " Private Methods "

        ''' <summary>
        ''' Appends a goal entry that holds the team and the match clock at the moment of the goal.
        ''' </summary>
        Private Sub AddUndoGoal(ByVal team As String)

            If InvokeRequired Then
                ' Re-enters this method on the UI thread with the same team, because UndoButton
                ' may only be changed there.
                Invoke(New _undoGoalDelegate(AddressOf AddUndoGoal), New Object() {team})
            Else
                Try
                    Dim undo As New Undo With {.Type = UndoType.Goal, .Team = team, .CurrentTime = GlobalMatch.CurrentTime}
                    _undoList.Add(undo)
                    UndoButton.Enabled = True
                Catch ex As Exception
                    ' Failures are logged, not rethrown, so a failed record leaves the list and
                    ' the button as they were.
                    LogMessage(226, ex.Message)
                End Try
            End If

        End Sub

        ''' <summary>
        ''' isNetworkMessage is True when a peer asked for the undo. In that case no prompt is shown
        ''' and nothing is sent back, so an undo is not echoed between peers.
        ''' </summary>
        Private Sub UndoLastItem(ByVal isNetworkMessage As Boolean)

            If InvokeRequired Then
                ' Marshals to the UI thread, since the prompts and control updates below must run
                ' there.
                Invoke(New _networkMessageDelegate(AddressOf UndoLastItem), isNetworkMessage)
            Else
                Try
                    ' Reads the newest entry without removing it, so undos always run in reverse
                    ' order of recording.
                    Select Case _undoList.Item(_undoList.Count - 1).Type
                        Case UndoType.Rotation
                            ' Pressing Cancel returns before anything changes, so the network
                            ' send, the removal of the entry and the button refresh are all
                            ' skipped.
                            If isNetworkMessage = False Then
                                If MessageBox.Show("Undo the last rotation?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                                    Exit Sub
                                End If
                            End If

                            ' Only "Home" and "Away" are handled. An entry with any other team
                            ' string changes nothing here, but it is still broadcast and removed
                            ' below.
                            Select Case _undoList.Item(_undoList.Count - 1).Team
                                Case "Home"
                                    UndoHomePlayerSwitch(_undoList.Item(_undoList.Count - 1))
                                Case "Away"
                                    UndoAwayPlayerSwitch(_undoList.Item(_undoList.Count - 1))
                            End Select
                        Case UndoType.InjuryLimitIced
                            ' The prompt wording depends on the player's current status, looked up
                            ' by MatchID in the named team. Injured warns about the injury flag
                            ' and Iced warns about the iced/limit flag. Any other status undoes
                            ' without asking.
                            If (GlobalMatch.Team(_undoList(_undoList.Count - 1).Team).Players(_undoList(_undoList.Count - 1).Players(0).MatchID).InjuryStatus = MatchPlayerInjuryStatus.Injured) And isNetworkMessage = False Then
                                If MessageBox.Show(String.Format("The injury flag will be removed from [{0}].{1}Do you want to continue?", GlobalMatch.Team(_undoList(_undoList.Count - 1).Team).Players(_undoList(_undoList.Count - 1).Players(0).MatchID).ToString, vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                                    Exit Sub
                                End If
                            ElseIf (GlobalMatch.Team(_undoList(_undoList.Count - 1).Team).Players(_undoList(_undoList.Count - 1).Players(0).MatchID).InjuryStatus = MatchPlayerInjuryStatus.Iced) And isNetworkMessage = False Then
                                If MessageBox.Show(String.Format("The iced/limit reached flag will be removed from [{0}].{1}Do you want to continue?", GlobalMatch.Team(_undoList(_undoList.Count - 1).Team).Players(_undoList(_undoList.Count - 1).Players(0).MatchID).ToString, vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                                    Exit Sub
                                End If
                            End If

                            ' Restores the player snapshot held in the entry. UndoInjury catches
                            ' its own errors, so this method carries on and removes the entry even
                            ' if that restore failed partway.
                            UndoInjury(_undoList(_undoList.Count - 1))
                        Case UndoType.Goal
                            If isNetworkMessage = False Then
                                If MessageBox.Show("Undo the last goal?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                                    Exit Sub
                                End If
                            End If

                            ' UndoGoal has no Try of its own. If it throws, control jumps to the
                            ' catch below, and the entry is neither broadcast nor removed.
                            UndoGoal()
                        Case UndoType.StartQuarter
                            If isNetworkMessage = False Then
                                If MessageBox.Show("Are you sure you want to undo starting this quarter?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                                    Exit Sub
                                End If
                            End If

                            ' Resets the current quarter and steps CurrentQuarter back.
                            UndoStartQuarter()
                        Case UndoType.EndQuarter
                            If isNetworkMessage = False Then
                                If MessageBox.Show("Are you sure you want to undo ending this quarter?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                                    Exit Sub
                                End If
                            End If

                            UndoEndQuarter()
                    End Select

                    If isNetworkMessage = False Then
                        ' The message has no payload, so the receiving peer undoes its own newest
                        ' entry. Both undo lists must therefore hold matching entries in the same
                        ' order.
                        SendNetworkMessage(NetworkMessage.UndoLastEvent, "")
                    End If

                    ' Removal comes after the undo succeeds. If an earlier step throws, the catch
                    ' skips this line and the entry stays available. Undoing a quarter start has
                    ' already emptied the list.
                    If _undoList.Count > 0 Then _undoList.RemoveAt(_undoList.Count - 1)

                    ' Both goal rotation lists are emptied after every undo type, not only after a
                    ' goal undo.
                    _homeGoalRotationList.Clear()
                    _awayGoalRotationList.Clear()

                    ' The button stays enabled only while entries remain. After a quarter-start
                    ' undo the list is empty, so the button is disabled.
                    UndoButton.Enabled = _undoList.Count > 0

                    ' Queues a repaint of the field so the restored state is drawn.
                    FieldFieldPanel.Invalidate()
                Catch ex As Exception
                    LogMessage(227, ex.Message)
                End Try
            End If

        End Sub

        ''' <summary>
        ''' Puts a player back into the state saved in undoItem.Players(0), matched by MatchID, and
        ''' unwinds the records that the status change created. It runs on the caller's thread
        ''' without marshalling; UndoLastItem calls it after moving onto the UI thread.
        ''' </summary>
        Private Sub UndoInjury(ByVal undoItem As Undo)

            Try
                Select Case undoItem.Team
                    Case "Home"
                        ' This check must run before the status is overwritten below. Only
                        ' statuses at or above Injured in MatchPlayerInjuryStatus's order drop the last
                        ' Injuries entry, so reordering that enum changes which undos touch the
                        ' list.
                        If GlobalMatch.HomeTeam.Players(undoItem.Players(0).MatchID).InjuryStatus >= MatchPlayerInjuryStatus.Injured Then
                            ' Takes the newest record off the team's Injuries list, on the basis
                            ' that the status being undone added it.
                            GlobalMatch.HomeTeam.Injuries.RemoveAt(GlobalMatch.HomeTeam.Injuries.Count - 1)
                        End If

                        ' Only a change across Injured (to or from injured/iced) added an event.
                        Dim eventAdded As Boolean = (GlobalMatch.HomeTeam.Players(undoItem.Players(0).MatchID).InjuryStatus >= MatchPlayerInjuryStatus.Injured) <> (undoItem.Players(0).InjuryStatus >= MatchPlayerInjuryStatus.Injured)
                        GlobalMatch.HomeTeam.Players(undoItem.Players(0).MatchID).InjuryStatus = undoItem.Players(0).InjuryStatus
                        ' The time that passed since the entry was recorded is added back.
                        ' Example: snapshot StatusTime 120, entry recorded at CurrentTime 500, now
                        ' 530, so StatusTime becomes 150.
                        GlobalMatch.HomeTeam.Players(undoItem.Players(0).MatchID).StatusTime = undoItem.Players(0).StatusTime + (GlobalMatch.CurrentTime - undoItem.CurrentTime)
                        ' Drops the player's newest timeline entry in the current quarter, which
                        ' is taken to be the one the status change added.
                        GlobalMatch.HomeTeam.Players(undoItem.Players(0).MatchID).Quarter(GlobalMatch.CurrentQuarter).Timeline.RemoveAt(GlobalMatch.HomeTeam.Players(undoItem.Players(0).MatchID).Quarter(GlobalMatch.CurrentQuarter).Timeline.Count - 1)
                        ' Folds the last event into the one before it. Its Time and Rotations are
                        ' added to the previous event, then the last event is removed. Example:
                        ' times 300 and 45 become one event of 345. Only done when the change added
                        ' that event, so there are at least two events in the quarter.
                        If eventAdded Then GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Item(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2).Time += GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Time
                        If eventAdded Then GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Item(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2).Rotations += GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations
                        If eventAdded Then GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.RemoveAt(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 1)

                        ' Recolours the player's button and re-sorts the field and bench order for
                        ' the restored status.
                        SetHomePlayerColours(GlobalMatch.HomeTeam.Players(undoItem.Players(0).MatchID), True)
                        SortHomeFieldBenchPlayers()
                    Case "Away"
                        ' Mirrors the Home branch step for step against the away team's players,
                        ' injuries and quarter events.
                        If GlobalMatch.AwayTeam.Players(undoItem.Players(0).MatchID).InjuryStatus >= MatchPlayerInjuryStatus.Injured Then
                            GlobalMatch.AwayTeam.Injuries.RemoveAt(GlobalMatch.AwayTeam.Injuries.Count - 1)
                        End If

                        ' Only a change across Injured (to or from injured/iced) added an event.
                        Dim eventAdded As Boolean = (GlobalMatch.AwayTeam.Players(undoItem.Players(0).MatchID).InjuryStatus >= MatchPlayerInjuryStatus.Injured) <> (undoItem.Players(0).InjuryStatus >= MatchPlayerInjuryStatus.Injured)
                        GlobalMatch.AwayTeam.Players(undoItem.Players(0).MatchID).InjuryStatus = undoItem.Players(0).InjuryStatus
                        GlobalMatch.AwayTeam.Players(undoItem.Players(0).MatchID).StatusTime = undoItem.Players(0).StatusTime + (GlobalMatch.CurrentTime - undoItem.CurrentTime)
                        GlobalMatch.AwayTeam.Players(undoItem.Players(0).MatchID).Quarter(GlobalMatch.CurrentQuarter).Timeline.RemoveAt(GlobalMatch.AwayTeam.Players(undoItem.Players(0).MatchID).Quarter(GlobalMatch.CurrentQuarter).Timeline.Count - 1)
                        If eventAdded Then GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Item(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2).Time += GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Time
                        If eventAdded Then GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Item(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2).Rotations += GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations
                        If eventAdded Then GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.RemoveAt(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Count - 1)

                        SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(undoItem.Players(0).MatchID), True)
                        SortAwayFieldBenchPlayers()
                End Select
            Catch ex As Exception
                ' An error partway through leaves the steps already done in place. It is logged
                ' here and does not reach UndoLastItem.
                LogMessage(228, ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Removes the newest goal of the current quarter and takes back the per-player tallies it
        ''' added. When opposition interchange is recorded, the away team's newest goal is removed
        ''' too, because a goal is stored for both sides.
        ''' </summary>
        Private Sub UndoGoal()

            If InvokeRequired Then
                Invoke(New MethodInvoker(AddressOf UndoGoal))
            Else
                ' Undo Home Team
                Dim homeMatchGoal As MatchTeamGoal = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last

                ' Only players whose snapshot in the goal was on the field were credited. Example:
                ' a goal for the team with three field players and one bench player takes one
                ' GoalsFor away from each of the three.
                For Each exPlayer As MatchPlayerExtended In homeMatchGoal.Players
                    If exPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then
                        ' Finds the live player with the same MatchID. Exit For stops after the
                        ' first match, so each snapshot changes one tally at most.
                        For Each Player As MatchPlayer In GlobalMatch.HomeTeam.Players
                            If Player.MatchID = exPlayer.MatchID Then
                                If homeMatchGoal.GoalFor Then
                                    Player.Quarter(GlobalMatch.CurrentQuarter).GoalsFor -= 1
                                Else
                                    Player.Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst -= 1
                                End If
                                Exit For
                            End If
                        Next
                    End If
                Next

                ' The goal is removed only after the tallies are reversed, because the loop above
                ' reads its player snapshots.
                GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.RemoveAt(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Count - 1)

                ' Away goal lists are kept only when RecordOppositionInterchange is set, so the
                ' away goal is removed only in that case.
                If GlobalMatch.RecordOppositionInterchange Then
                    Dim awayMatchGoal As MatchTeamGoal = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last

                    For Each exPlayer As MatchPlayerExtended In awayMatchGoal.Players
                        If exPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then
                            For Each Player As MatchPlayer In GlobalMatch.AwayTeam.Players
                                If Player.MatchID = exPlayer.MatchID Then
                                    If awayMatchGoal.GoalFor Then
                                        Player.Quarter(GlobalMatch.CurrentQuarter).GoalsFor -= 1
                                    Else
                                        Player.Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst -= 1
                                    End If
                                    Exit For
                                End If
                            Next
                        End If
                    Next

                    GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.RemoveAt(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Count - 1)
                End If

                ' Refreshes the goal buttons to match the shortened goal lists.
                UpdateGoalButtons()
            End If

        End Sub

        ''' <summary>
        ''' Returns the match to its state before the current quarter started. Each stage is in its
        ''' own Try, so a failure in one stage is logged and the later stages still run.
        ''' </summary>
        Private Sub UndoStartQuarter()

            If InvokeRequired Then
                Invoke(New MethodInvoker(AddressOf UndoStartQuarter))
            Else
                Try
                    ' The quarter records are replaced while CurrentQuarter still points at the
                    ' quarter being undone. The decrement comes later, because doing it first
                    ' would wipe the previous quarter instead.
                    GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter) = New MatchTeamQuarter
                    For Each player As MatchPlayer In GlobalMatch.HomeTeam.Players
                        player.Quarter(GlobalMatch.CurrentQuarter) = New MatchPlayerQuarter
                    Next
                Catch ex As Exception
                    LogMessage(229, ex.Message)
                End Try

                Try
                    If GlobalMatch.RecordOppositionInterchange Then
                        ' Away quarter records exist only when opposition interchange is recorded.
                        GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter) = New MatchTeamQuarter
                        For Each player As MatchPlayer In GlobalMatch.AwayTeam.Players
                            player.Quarter(GlobalMatch.CurrentQuarter) = New MatchPlayerQuarter
                        Next
                    End If
                Catch ex As Exception
                    LogMessage(230, ex.Message)
                End Try


                ' Nothing recorded in the abandoned quarter can be undone afterwards, so the whole
                ' list is cleared. UndoLastItem relies on this when it checks Count before
                ' removing.
                _undoList.Clear()

                Try
                    GlobalMatch.Quarter(GlobalMatch.CurrentQuarter) = New MatchQuarter
                    ' Steps back to the previous quarter number and leaves the match stopped and
                    ' unpaused.
                    GlobalMatch.CurrentQuarter -= 1
                    GlobalMatch.InProgress = False
                    GlobalMatch.IsPaused = False

                    ' Stopping MainTimer stops the clock from advancing while the match is not in
                    ' progress.
                    MainTimer.Enabled = False

                    ' Shows the match status text in place of a running time and resets the
                    ' toolstrip for a stopped match.
                    CurrentTimeLabel.Text = GlobalMatch.Status
                    SetToolStripProperties()
                Catch ex As Exception
                    LogMessage(231, ex.Message)
                End Try

                Try
                    ' Saves the restored state first and then deletes the Backup file in the match
                    ' directory. If SaveMatch throws, the delete is skipped and the backup stays.
                    SaveMatch()
                    If File.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, String.Concat("Backup", My.Resources.MatchFileExtension))) Then
                        File.Delete(Path.Combine(GlobalSettings.MatchFileDirectory, String.Concat("Backup", My.Resources.MatchFileExtension)))
                    End If
                Catch ex As Exception
                    LogMessage(232, ex.Message)
                End Try
            End If

        End Sub

        Private Sub UndoEndQuarter()

        End Sub

#Region " Form Methods "

#Region " Home Field Players "

        ''' <summary>
        ''' The button's Tag holds the player's index into the team's Players list, and every
        ''' handler here looks the player up through it.
        ''' </summary>
        Private Sub homeFieldPlayerButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)

            Try
                ' A left press keeps where the button started and where inside it was grabbed. Only
                ' a field player is dragged, and not while field drag is locked.
                _playerFieldStart = GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).FieldLocation
                ' e.Location is relative to the button, so this is the grab offset inside the
                ' button, not a position on the field.
                _playerFieldPoint = e.Location
                _playerFieldDrag = e.Button = MouseButtons.Left And Not GlobalSettings.Interchange.LockFieldDrag And GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).Status = MatchPlayer.MatchPlayerStatus.Field
            Catch ex As Exception
                LogMessage(233, ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' The new top-left corner is the button's position plus the mouse position minus the grab
        ''' offset. Example: Left 100, grab X 10, mouse X 25 gives a new Left of 115.
        ''' </summary>
        Private Sub homeFieldPlayerButton_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)

            Try
                ' The move is applied only if the button stays strictly inside the field panel on
                ' all four sides; otherwise it stays at its last valid spot. It also needs
                ' TrialFlag set or an InterchangeType above 1.
                If _playerFieldDrag AndAlso ((CType(sender, Button).Top + e.Y - _playerFieldPoint.Y > 0) And (CType(sender, Button).Left + e.X - _playerFieldPoint.X > 0)) AndAlso ((CType(sender, Button).Top + e.Y - _playerFieldPoint.Y < FieldFieldPanel.Height - CType(sender, Button).Height) And (CType(sender, Button).Left + e.X - _playerFieldPoint.X < FieldFieldPanel.Width - CType(sender, Button).Width)) AndAlso (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1) Then
                    ' The model's FieldLocation is updated first, and SetHomePlayerControlLocation
                    ' then positions the button from it.
                    GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).FieldLocation = New Point(CType(sender, Button).Left + e.X - _playerFieldPoint.X, CType(sender, Button).Top + e.Y - _playerFieldPoint.Y)
                    SetHomePlayerControlLocation(GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)))
                End If
            Catch ex As Exception
                LogMessage(234, ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Ends a drag. A real move is sent to peers, and the player's position is reset from where
        ''' the button's centre now lies.
        ''' </summary>
        Private Sub homeFieldPlayerButton_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)

            Try
                ' Cleared first so that later mouse moves stop dragging, even if the rest of this
                ' handler throws.
                _playerFieldDrag = False

                ' Check player has moved
                If Not _playerFieldStart.X = 0 And Not _playerFieldStart.Y = 0 And (Not _playerFieldStart.X = GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).FieldLocation.X Or Not _playerFieldStart.Y = GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).FieldLocation.Y) And GlobalMatch.HomeTeam.Players(CInt(CType(sender, Button).Tag)).Status = MatchPlayer.MatchPlayerStatus.Field Then
                    FieldFieldPanel.Invalidate()

                    ' Converts the panel position into field coordinates based on the panel's
                    ' current size before it is sent.
                    Dim realFieldPoint As Point = GetFieldRealLocation(GlobalMatch.HomeTeam.Players(CInt(CType(sender, Button).Tag)), FieldFieldPanel.Size)
                    ' Payload is the tag formatted as two digits, then X and Y each zero-padded to
                    ' four digits. Example: X 35 and Y 120 give "0035" and "0120".
                    SendNetworkMessage(NetworkMessage.PlayerFieldLocation, Format(CType(sender, Button).Tag, "00") & realFieldPoint.X.ToString.PadLeft(4, "0"c) & realFieldPoint.Y.ToString.PadLeft(4, "0"c))

                    ' The band is chosen by the button's vertical centre. Example: Top 80 and
                    ' Height 30 give a centre of 95; with the back line at 100, 95 is below 101.5,
                    ' so the player becomes Back. The back line is checked first.
                    If CType(sender, Button).Location.Y + (CType(sender, Button).Height / 2) < FieldBackLinePanel.Top + 1.5 Then
                        ' Re-sorting happens only when the position actually changes, so a drag
                        ' within the same band leaves the order alone.
                        If GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).Settings.Position <> "Back" Then
                            GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).Settings.Position = "Back"
                            SortHomePositionPlayers()
                        End If
                    ElseIf CType(sender, Button).Location.Y + (CType(sender, Button).Height / 2) > FieldForwardLinePanel.Top + 1.5 Then
                        If GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).Settings.Position <> "Forward" Then
                            GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).Settings.Position = "Forward"
                            SortHomePositionPlayers()
                        End If
                    Else
                        If GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).Settings.Position <> "Midfield" Then
                            GlobalMatch.HomeTeam.Players.Item(CInt(CType(sender, Button).Tag)).Settings.Position = "Midfield"
                            SortHomePositionPlayers()
                        End If
                    End If
                End If
            Catch ex As Exception
                LogMessage(235, ex.Message)
            End Try

        End Sub

#End Region

#Region " Away Field Players "

        ''' <summary>
        ''' Starts a possible drag of an away player. A drag is armed only for a left press on a
        ''' field player while field dragging is unlocked.
        ''' </summary>
        Private Sub awayFieldPlayerButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)

            Try
                ' Same start as the home handler, applied to the away team.
                _playerFieldStart = GlobalMatch.AwayTeam.Players.Item(CInt(CType(sender, Button).Tag)).FieldLocation
                _playerFieldPoint = e.Location
                _playerFieldDrag = e.Button = MouseButtons.Left And Not GlobalSettings.Interchange.LockFieldDrag And GlobalMatch.AwayTeam.Players.Item(CInt(CType(sender, Button).Tag)).Status = MatchPlayer.MatchPlayerStatus.Field
            Catch ex As Exception
                LogMessage(236, ex.Message)
            End Try

        End Sub

        ''' <summary>
        ''' Uses the same bounds check and gate as the home handler, with the away team's player
        ''' list.
        ''' </summary>
        Private Sub awayFieldPlayerButton_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)

            Try
                If _playerFieldDrag AndAlso ((CType(sender, Button).Top + e.Y - _playerFieldPoint.Y > 0) And (CType(sender, Button).Left + e.X - _playerFieldPoint.X > 0)) AndAlso ((CType(sender, Button).Top + e.Y - _playerFieldPoint.Y < FieldFieldPanel.Height - CType(sender, Button).Height) And (CType(sender, Button).Left + e.X - _playerFieldPoint.X < FieldFieldPanel.Width - CType(sender, Button).Width)) AndAlso (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1) Then
                    GlobalMatch.AwayTeam.Players.Item(CInt(CType(sender, Button).Tag)).FieldLocation = New Point(CType(sender, Button).Left + e.X - _playerFieldPoint.X, CType(sender, Button).Top + e.Y - _playerFieldPoint.Y)
                    ' Moves the away button to match the FieldLocation just set.
                    SetAwayPlayerControlLocation(GlobalMatch.AwayTeam.Players.Item(CInt(CType(sender, Button).Tag)))
                End If
            Catch ex As Exception
                LogMessage(237, ex.Message)
            End Try

        End Sub


#End Region

#End Region

#End Region

    End Class

End Namespace

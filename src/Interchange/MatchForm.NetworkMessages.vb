' Decodes numeric network messages and replays each one onto the match state and the form's
' controls, so that connected instances apply the same interchange actions. A message arrives as a
' Long, and its decimal text is cut into fixed-width digit fields: the sender prefix, a
' three-digit command code, then a payload whose layout depends on the command. The handler first
' moves itself onto the UI thread, then dispatches on the command. Most branches update
' GlobalMatch and then call the form's own Do..., Set... and Sort... helpers to redraw. Calls made
' because of a message pass True where the helper takes a flag, while the Do...ToBench,
' Do...ToSubstitute, Set...Colours and Sort... helpers are called as in any other path.
Option Explicit On
Option Strict On

Imports FTLibrary
Imports FTLibrary.MatchModule

Imports LanmeRel.NetworkClient.NetworkClientModule
Imports LanmeRel.NetworkServer.NetworkServerModule
Imports WMPLib

Namespace Interchange

Partial Public Class MatchForm
    Inherits Form

    ''' <summary>
    ''' Entry point for every incoming message, from client or server code, on whatever thread
    ''' delivered it. Messages that are too short, have non-digit fields or refer to a missing
    ''' player fail inside the Try and are only logged. Changes made before the failure are kept,
    ''' because nothing is rolled back.
    ''' </summary>
    Public Sub HandleNetworkMessage(receivedMessage As Long)
        ' Form controls may only be touched on the thread that created them. Invoke re-enters this
        ' same method on the UI thread with the same value and blocks the caller until it returns,
        ' so messages are applied one at a time in arrival order.
        If Me.InvokeRequired Then
            Dim d As New _handleNetworkMessageDelegate(AddressOf HandleNetworkMessage)
            Me.Invoke(d, New Object() {receivedMessage})
        Else
            Try

                ' Digits 3 to 5 of the decimal text are the command. For example, 105201 splits
                ' into prefix "105" and command "201", which starts the quarter. Because a Long
                ' drops leading zeros, every field offset below holds only while the prefix stays
                ' three digits long.
                Dim command As Integer = CInt(receivedMessage.ToString.Substring(3, 3))

                ' Commands not listed here fall through without effect, and no error is logged for
                ' them.
                Select Case command
                    ' The same command means different things by role. A client drops its own
                    ' server link, while the server drops only the client that sent the message.
                    Case 102
                        If IsNetworkClient() Then
                            DisconnectFromServer(False)
                        Else
                            ' The first three digits carry the connection id plus 100. Prefix
                            ' "107" gives connection 7, and the offset keeps the prefix at three
                            ' digits even for id 0.
                            Dim connectionID As Integer = CInt(receivedMessage.ToString.Substring(0, 3)) - 100

                            DisconnectClient(connectionID)
                        End If
                    ' Quarter clock commands take no payload. Only the command digits are read.
                    Case 201
                        StartQuarter()
                    Case 202
                        EndQuarter()
                    Case 203
                        PauseQuarter()
                    ' Goals are created with the flag set to True, the same flag the player
                    ' helpers below receive for replayed messages.
                    Case 401
                        CreateGoal("Home", True)
                    Case 402
                        CreateGoal("Away", True)
                    ' In the four player-selection commands, digits 6 and 7 are the player's index
                    ' in the team's Players collection. For example, "09" selects Players(9).
                    Case NetworkMessage.HomePlayer
                        DoHomePlayer(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))), True)
                    Case NetworkMessage.HomePlayerField
                        DoHomePlayerField(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))), True)
                    Case 405
                        DoAwayPlayer(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))), True)
                    Case 406
                        DoAwayPlayerField(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))), True)
                    ' Layout is player index in digits 6 and 7, X in digits 8 to 11 and Y in
                    ' digits 12 to 15. For example, payload 0501200340 moves home player 5 to
                    ' (120, 340). A message shorter than 16 digits throws from Substring and is
                    ' only logged.
                    Case NetworkMessage.PlayerFieldLocation
                        Dim tmpLoc As New Point(CInt(receivedMessage.ToString.Substring(8, 4)), CInt(receivedMessage.ToString.Substring(12, 4)))

                        ' The received coordinates are stored first, so GetFieldScreenLocation
                        ' computes from them. Its result then replaces them before the button is
                        ' repositioned.
                        GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).FieldLocation = tmpLoc
                        GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).FieldLocation = GetFieldScreenLocation(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))))

                        SetHomePlayerControlLocation(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))))

                        ' The button's vertical centre decides the position. Height / 2 is a
                        ' Double, so a button at Y = 100 with Height 40 has a centre of 120.0. If
                        ' the back line panel's Top is 130, then 120 < 131.5 and the player
                        ' becomes a Back. A centre below the forward line's Top + 1.5 makes a
                        ' Forward, and anything between makes a Midfield.
                        If (homeFieldPlayerButton(CInt(receivedMessage.ToString.Substring(6, 2))).Location.Y + homeFieldPlayerButton(CInt(receivedMessage.ToString.Substring(6, 2))).Height / 2) < FieldBackLinePanel.Top + 1.5 Then
                            ' The home position list is re-sorted only when the position actually
                            ' changes, so repeated moves inside one zone leave the list alone.
                            If GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position <> "Back" Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position = "Back"

                                SortHomePositionPlayers()
                            End If
                        ElseIf (homeFieldPlayerButton(CInt(receivedMessage.ToString.Substring(6, 2))).Location.Y + homeFieldPlayerButton(CInt(receivedMessage.ToString.Substring(6, 2))).Height / 2) > FieldForwardLinePanel.Top + 1.5 Then
                            If GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position <> "Forward" Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position = "Forward"

                                SortHomePositionPlayers()
                            End If
                        Else
                            If GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position <> "Midfield" Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position = "Midfield"

                                SortHomePositionPlayers()
                            End If
                        End If
                    ' Same payload layout and screen conversion as the home move, applied to the
                    ' away team's players and buttons.
                    Case NetworkMessage.AwayFieldPlayerMove
                        Dim tmpLoc As New Point(CInt(receivedMessage.ToString.Substring(8, 4)), CInt(receivedMessage.ToString.Substring(12, 4)))

                        GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).FieldLocation = tmpLoc
                        GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).FieldLocation = GetFieldScreenLocation(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))))

                        SetAwayPlayerControlLocation(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))))

                        ' The zones are mirrored for the away side. A centre above the back line
                        ' makes a Forward and one below the forward line makes a Back. No position
                        ' list is re-sorted in this branch.
                        If (awayFieldPlayerButton(CInt(receivedMessage.ToString.Substring(6, 2))).Location.Y + awayFieldPlayerButton(CInt(receivedMessage.ToString.Substring(6, 2))).Height / 2) < FieldBackLinePanel.Top + 1.5 Then
                            If GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position <> "Forward" Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position = "Forward"

                            End If
                        ElseIf (awayFieldPlayerButton(CInt(receivedMessage.ToString.Substring(6, 2))).Location.Y + awayFieldPlayerButton(CInt(receivedMessage.ToString.Substring(6, 2))).Height / 2) > FieldForwardLinePanel.Top + 1.5 Then
                            If GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position <> "Back" Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position = "Back"

                            End If
                        Else
                            If GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position <> "Midfield" Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Settings.Position = "Midfield"

                            End If
                        End If
                    ' The rotation commands carry no payload. 409 and 411 apply the pending home
                    ' or away rotations, while the Clear... commands discard them.
                    Case 409
                        DoHomeFieldRotations(True)
                    Case NetworkMessage.ClearHomeFieldPlayerSwitchList
                        ClearHomeFieldRotations()
                    Case 411
                        DoAwayFieldRotations(True)
                    Case 412
                        ClearAwayFieldRotations()
                    ' Layout is team digit 6 (1 home, 2 away), player index in digits 7 and 8, and
                    ' new status in digit 9. For example, payload 1073 sets home player 7 to
                    ' status 3.
                    Case NetworkMessage.MatchPlayerInjuryStatus
                        ' A team digit other than 1 or 2 leaves _selectedContextType as set by
                        ' whatever used it last, so the update lands on that team.
                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                _selectedContextType = "Home"
                            Case 2
                                _selectedContextType = "Away"
                        End Select

                        _selectedContextID = CInt(receivedMessage.ToString.Substring(7, 2))

                        Dim newInjuryStatus As Integer = CInt(receivedMessage.ToString.Substring(9, 1))

                        ' The old status must be read here, before SetPlayerInjuryStatus at the
                        ' end of this branch overwrites it, because the event check below compares
                        ' old and new.
                        Dim oldInjuryStatus As Integer = GlobalMatch.Team(_selectedContextType).Players(_selectedContextID).InjuryStatus

                        ' An injury record is added only when the new status is Injured or above.
                        ' It snapshots the extended player together with the current quarter and
                        ' clock time, and then carries the new status.
                        If newInjuryStatus >= MatchPlayerInjuryStatus.Injured Then
                            GlobalMatch.Team(_selectedContextType).Injuries.Add(New MatchPlayerInjury())
                            GlobalMatch.Team(_selectedContextType).Injuries.Last.Player = CType(GetMatchPlayerExtended(GlobalMatch.Team(_selectedContextType).Players(_selectedContextID)), MatchPlayerExtended)
                            GlobalMatch.Team(_selectedContextType).Injuries.Last.Quarter = GlobalMatch.CurrentQuarter
                            GlobalMatch.Team(_selectedContextType).Injuries.Last.QuarterTime = GlobalMatch.CurrentTime

                            GlobalMatch.Team(_selectedContextType).Injuries.Last.Player.InjuryStatus = newInjuryStatus
                        End If

                        ' An undo entry is recorded for every injury message, including ones that
                        ' add no injury record. It is made before the player's status is changed.
                        AddUndoInjury(_selectedContextType, GlobalMatch.Team(_selectedContextType).Players(_selectedContextID))

                        ' A team event is logged only when the status crosses between
                        ' Assessing-or-below and Injured-or-above, in either direction, and only
                        ' while the match is running or paused. A change from Injured to a higher
                        ' status, or any change before the match starts, adds no event.
                        If (((newInjuryStatus >= MatchPlayerInjuryStatus.Injured And oldInjuryStatus <= MatchPlayerInjuryStatus.Assessing) Or (newInjuryStatus <= MatchPlayerInjuryStatus.Assessing And oldInjuryStatus >= MatchPlayerInjuryStatus.Injured)) And (GlobalMatch.InProgress Or GlobalMatch.IsPaused)) Then
                            GlobalMatch.Team(_selectedContextType).Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent())
                        End If

                        ' The player's status is applied last, after the record, the undo entry
                        ' and the event have been made.
                        SetPlayerInjuryStatus(_selectedContextType, _selectedContextID, newInjuryStatus)
                    ' The three position commands share one layout: team digit 6 (1 home, 2 away)
                    ' and player index in digits 7 and 8. They only set the position. No list is
                    ' re-sorted and no control is moved.
                    Case NetworkMessage.ChangePlayerPositionToBack
                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).Settings.Position = "Back"
                            Case 2
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).Settings.Position = "Back"
                        End Select
                    Case NetworkMessage.ChangePlayerPositionToForward
                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).Settings.Position = "Forward"
                            Case 2
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).Settings.Position = "Forward"
                        End Select
                    Case NetworkMessage.ChangePlayerPositionToMidfield
                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).Settings.Position = "Midfield"
                            Case 2
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).Settings.Position = "Midfield"
                        End Select
                    ' Layout is team digit 6, player index in digits 7 and 8, and colour code in
                    ' digit 9.
                    Case NetworkMessage.SetPlayerRotation
                        Dim colour As Color = Color.Transparent

                        ' Codes 1 to 7 select the seven rotation colours. Any other digit, such as
                        ' 0 or 8, keeps Transparent.
                        Select Case CInt(receivedMessage.ToString.Substring(9, 1))
                            Case 1
                                colour = Color.Blue
                            Case 2
                                colour = Color.LawnGreen
                            Case 3
                                colour = Color.Orange
                            Case 4
                                colour = Color.DeepPink
                            Case 5
                                colour = Color.Purple
                            Case 6
                                colour = Color.Red
                            Case 7
                                colour = Color.Yellow
                        End Select

                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                SetPlayerRotationColour("Home", CInt(receivedMessage.ToString.Substring(7, 2)), colour)
                            Case 2
                                SetPlayerRotationColour("Away", CInt(receivedMessage.ToString.Substring(7, 2)), colour)
                        End Select

                        ' The home rotation list is re-sorted only when opposition interchanges
                        ' are not being recorded. An away colour change also triggers this sort.
                        If Not GlobalMatch.RecordOppositionInterchange Then
                            SortHomeRotationListView()
                        End If
                    ' Layout is team digit 6, player index in digits 7 and 8, and destination
                    ' digit 9. A 0 sends the player to the bench and a 1 makes them a substitute,
                    ' while other digits do nothing.
                    Case NetworkMessage.MatchPlayerFieldToBench
                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                ' The home branches also re-sort the position list after moving
                                ' the player. The away branches re-sort only the field and bench
                                ' list.
                                Select Case CInt(receivedMessage.ToString.Substring(9, 1))
                                    Case 0
                                        DoHomePlayerToBench(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))))

                                        SetHomePlayerColours(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))), True)

                                        SortHomeFieldBenchPlayers()

                                        SortHomePositionPlayers()
                                    Case 1
                                        DoHomePlayerToSubstitute(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))))

                                        SetHomePlayerColours(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))), True)

                                        SortHomeFieldBenchPlayers()

                                        SortHomePositionPlayers()
                                End Select
                            Case 2
                                Select Case CInt(receivedMessage.ToString.Substring(9, 1))
                                    Case 0
                                        DoAwayPlayerToBench(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))))

                                        SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))), True)

                                        SortAwayFieldBenchPlayers()
                                    Case 1
                                        DoAwayPlayerToSubstitute(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))))

                                        SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))), True)

                                        SortAwayFieldBenchPlayers()
                                End Select
                        End Select
                    ' The alert status is the single digit 9, so only values 0 to 9 can be sent.
                    ' The player's colours are refreshed so the alert shows at once.
                    Case NetworkMessage.ManualAlertPlayer
                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).AlertStatus = CInt(receivedMessage.ToString.Substring(9, 1))

                                SetHomePlayerColours(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))), True)
                            Case 2
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).AlertStatus = CInt(receivedMessage.ToString.Substring(9, 1))

                                SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))), True)
                        End Select
                    ' Two player indices follow the team digit: digits 7 and 8 for the first
                    ' player and digits 9 and 10 for the second. For example, payload 10412
                    ' switches home players 4 and 12.
                    Case NetworkMessage.MatchPlayerSwitch
                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                DoHomePlayerSwitch(GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))), GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))), True)
                            Case 2
                                DoAwayPlayerSwitch(GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))), GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))), True)
                        End Select
                    ' Digit 9 selects the position: 1 is Midfield, 2 is Back and 3 is Forward. Any
                    ' other digit leaves the empty string, which is still assigned to the player.
                    Case NetworkMessage.HomePositionSwitch
                        Dim position As String = ""

                        Select Case CInt(receivedMessage.ToString.Substring(9, 1))
                            Case 1
                                position = "Midfield"
                            Case 2
                                position = "Back"
                            Case 3
                                position = "Forward"
                        End Select

                        ' Only team digit 1 acts. Pending home rotations are cleared and the
                        ' position list is re-sorted after the new position is set.
                        Select Case CInt(receivedMessage.ToString.Substring(6, 1))
                            Case 1
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(7, 2))).Settings.Position = position
                                ClearHomeFieldRotations()

                                SortHomePositionPlayers()
                            Case 2

                        End Select
                    ' True is passed because this undo comes from the network.
                    Case NetworkMessage.UndoLastEvent
                        UndoLastItem(True)

                    ' Layout is the first player in digits 6 and 7 with their new status in digit
                    ' 8, and the second player in digits 9 and 10 with their new status in digit
                    ' 11. The message corrects which players the home team's latest goal of the
                    ' current quarter counts as on the field. An empty goal list makes Last throw,
                    ' and the exception is only logged.
                    Case 430
                        ' A goal with GoalFor False changes the players' GoalsAgainst, while True
                        ' changes GoalsFor. The rest of the logic is identical in both branches.
                        If GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.GoalFor = False Then
                            ' The new status from the message is compared with the status saved in
                            ' the goal's player snapshot. For example, if the snapshot says Bench
                            ' and the message says Field, the live player's current-quarter tally
                            ' rises by 1. The reverse move takes 1 away, and an unchanged status
                            ' leaves the tally alone.
                            If ((CInt(receivedMessage.ToString.Substring(8, 1)) = MatchPlayer.MatchPlayerStatus.Field) And GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status >= MatchPlayer.MatchPlayerStatus.Bench) Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst += 1
                            ElseIf ((CInt(receivedMessage.ToString.Substring(8, 1)) >= MatchPlayer.MatchPlayerStatus.Bench) And GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status = MatchPlayer.MatchPlayerStatus.Field) Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst -= 1
                            End If

                            ' The same comparison is applied to the second player, independently
                            ' of the first.
                            If ((CInt(receivedMessage.ToString.Substring(11, 1)) = MatchPlayer.MatchPlayerStatus.Field) And GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status >= MatchPlayer.MatchPlayerStatus.Bench) Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst += 1
                            ElseIf ((CInt(receivedMessage.ToString.Substring(11, 1)) >= MatchPlayer.MatchPlayerStatus.Bench) And GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status = MatchPlayer.MatchPlayerStatus.Field) Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst -= 1
                            End If
                        ElseIf GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.GoalFor = True Then
                            If ((CInt(receivedMessage.ToString.Substring(8, 1)) = MatchPlayer.MatchPlayerStatus.Field) And GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status >= MatchPlayer.MatchPlayerStatus.Bench) Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsFor += 1
                            ElseIf ((CInt(receivedMessage.ToString.Substring(8, 1)) >= MatchPlayer.MatchPlayerStatus.Bench) And GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status = MatchPlayer.MatchPlayerStatus.Field) Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsFor -= 1
                            End If

                            If ((CInt(receivedMessage.ToString.Substring(11, 1)) = MatchPlayer.MatchPlayerStatus.Field) And GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status >= MatchPlayer.MatchPlayerStatus.Bench) Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsFor += 1
                            ElseIf ((CInt(receivedMessage.ToString.Substring(11, 1)) >= MatchPlayer.MatchPlayerStatus.Bench) And GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status = MatchPlayer.MatchPlayerStatus.Field) Then
                                GlobalMatch.HomeTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsFor -= 1
                            End If
                        End If

                        ' The snapshot statuses are overwritten only after both comparisons,
                        ' because the comparisons need the old values. If this came earlier, no
                        ' tally would ever change.
                        GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status = CInt(receivedMessage.ToString.Substring(8, 1))
                        GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status = CInt(receivedMessage.ToString.Substring(11, 1))
                    ' This is the away mirror of 430, using the away team's latest goal, snapshots
                    ' and player tallies.
                    Case 431
                        If GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.GoalFor = False Then
                            If ((CInt(receivedMessage.ToString.Substring(8, 1)) = MatchPlayer.MatchPlayerStatus.Field) And GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status >= MatchPlayer.MatchPlayerStatus.Bench) Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst += 1
                            ElseIf ((CInt(receivedMessage.ToString.Substring(8, 1)) >= MatchPlayer.MatchPlayerStatus.Bench) And GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status = MatchPlayer.MatchPlayerStatus.Field) Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst -= 1
                            End If

                            If ((CInt(receivedMessage.ToString.Substring(11, 1)) = MatchPlayer.MatchPlayerStatus.Field) And GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status >= MatchPlayer.MatchPlayerStatus.Bench) Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst += 1
                            ElseIf ((CInt(receivedMessage.ToString.Substring(11, 1)) >= MatchPlayer.MatchPlayerStatus.Bench) And GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status = MatchPlayer.MatchPlayerStatus.Field) Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst -= 1
                            End If
                        ElseIf GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.GoalFor Then
                            If ((CInt(receivedMessage.ToString.Substring(8, 1)) = MatchPlayer.MatchPlayerStatus.Field) And GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status >= MatchPlayer.MatchPlayerStatus.Bench) Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsFor += 1
                            ElseIf ((CInt(receivedMessage.ToString.Substring(8, 1)) >= MatchPlayer.MatchPlayerStatus.Bench) And GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status = MatchPlayer.MatchPlayerStatus.Field) Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsFor -= 1
                            End If

                            If ((CInt(receivedMessage.ToString.Substring(11, 1)) = MatchPlayer.MatchPlayerStatus.Field) And GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status >= MatchPlayer.MatchPlayerStatus.Bench) Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsFor += 1
                            ElseIf ((CInt(receivedMessage.ToString.Substring(11, 1)) >= MatchPlayer.MatchPlayerStatus.Bench) And GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status = MatchPlayer.MatchPlayerStatus.Field) Then
                                GlobalMatch.AwayTeam.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Quarter(GlobalMatch.CurrentQuarter).GoalsFor -= 1
                            End If
                        End If

                        GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(6, 2))).Status = CInt(receivedMessage.ToString.Substring(8, 1))
                        GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Last.Players(CInt(receivedMessage.ToString.Substring(9, 2))).Status = CInt(receivedMessage.ToString.Substring(11, 1))
                    ' The three time thresholds are four digits each: warning in digits 6 to 9,
                    ' alert in digits 10 to 13 and ready-to-go in digits 14 to 17. For example,
                    ' payload 003000600090 gives 30, 60 and 90. Only the first player in the home
                    ' field switch list is changed, and only for the current quarter. An empty
                    ' list throws and is only logged.
                    Case 432
                        GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).FieldWarning = CInt(receivedMessage.ToString.Substring(6, 4))
                        GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).FieldAlert = CInt(receivedMessage.ToString.Substring(10, 4))
                        GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).ReadyToGo = CInt(receivedMessage.ToString.Substring(14, 4))

                        ' The switch list is read above, before ClearHomeFieldRotations runs.
                        ClearHomeFieldRotations()
                    Case 433
                        ' Same payload as 432, but the thresholds are written to quarters 1 to 4
                        ' of the first selected home player.
                        For quarterNumber As Integer = 1 To 4
                            GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(quarterNumber).FieldWarning = CInt(receivedMessage.ToString.Substring(6, 4))
                            GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(quarterNumber).FieldAlert = CInt(receivedMessage.ToString.Substring(10, 4))
                            GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(quarterNumber).ReadyToGo = CInt(receivedMessage.ToString.Substring(14, 4))
                        Next

                        ClearHomeFieldRotations()
                    ' Same payload again, written to quarters 1 to 4 of every home player. The
                    ' away team is left unchanged.
                    Case 434
                        For Each player As MatchPlayer In GlobalMatch.HomeTeam.Players
                            For quarterNumber As Integer = 1 To 4
                                player.Settings.Quarter(quarterNumber).FieldWarning = CInt(receivedMessage.ToString.Substring(6, 4))
                                player.Settings.Quarter(quarterNumber).FieldAlert = CInt(receivedMessage.ToString.Substring(10, 4))
                                player.Settings.Quarter(quarterNumber).ReadyToGo = CInt(receivedMessage.ToString.Substring(14, 4))
                            Next
                        Next

                        ClearHomeFieldRotations()
                End Select

            Catch ex As Exception
                ' Every failure in decoding or applying a message is logged with code 217 and its
                ' text, then dropped. The caller and the sender are not told.
                LogMessage(217, ex.Message)
            End Try
        End If
    End Sub
End Class
End Namespace

' Carries out or abandons a pending interchange rotation for each team. A per-team switch list of
' player indexes forms a cycle: each listed player takes the status, position, rotation colour and
' field location of the next entry, and the last entry takes those of the first. The confirm
' buttons call DoHomeFieldRotations or DoAwayFieldRotations with networkMessage False, which asks
' before substitutions and sends a network message; with True the prompt and the send are skipped.
' The clear buttons send a message and then empty the list through the Clear methods. Work is
' marshalled to the UI thread through Invoke, errors are logged with a numeric code, and
' PaintAwayRotations draws the pending away cycle as arrows.
Imports System.Drawing.Drawing2D
Imports FTLibrary
Imports System.Deployment.Application

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the cycle in _homeFieldSwitchList in a fixed order: confirmation and send, then
    ''' goal-rotation records taken from the statuses before any change, then the shuffle, then view
    ''' refresh and cleanup. The list needs at least one entry. When it is empty, reading element 0
    ''' throws, and that exception is caught and logged.
    ''' </summary>
    Private Sub DoHomeFieldRotations(ByVal networkMessage As Boolean)
        If Me.InvokeRequired Then
            ' Re-enters on the UI thread with the same flag, because every step below touches
            ' controls.
            Me.Invoke(New _networkMessageDelegate(AddressOf DoHomeFieldRotations), networkMessage)
        Else
            Try
                If Not networkMessage Then
                    ' Substitution prompts only appear once a quarter has started, that is when
                    ' CurrentQuarter is above zero.
                    If GlobalMatch.CurrentQuarter > 0 Then
                        For switchIndex As Integer = 0 To _homeFieldSwitchList.Count - 1
                            If GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).Status = MatchPlayer.MatchPlayerStatus.Substitute Then
                                ' A player takes the next entry's status, so the player who
                                ' becomes a substitute is the previous entry, or the last entry
                                ' when the index is 0. Example: with [A, S] where S is a
                                ' substitute, the prompt at index 1 names A. Cancel is the default
                                ' button.
                                Dim response As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show(String.Format("[{0}] will be substituted.{1}Do you want to continue?", If(switchIndex = 0, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(_homeFieldSwitchList.Count - 1)).ToString, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex - 1)).ToString), vbCrLf), My.Resources.MessageBoxCaption, System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2)
                                ' Cancel leaves the whole method before anything is sent or
                                ' changed, and the switch list stays as it was.
                                If response = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                            End If
                        Next
                    End If

                    ' *** NETWORK ***
                    SendNetworkMessage(409, "")
                End If

                ' The undo entry and the goal-rotation records are only made while the match is in
                ' progress. The player shuffle below runs in every case.
                If GlobalMatch.InProgress Then
                    ' DO ROTATION GOALS
                    AddUndoRotation("Home")

                    ' Both lists compare each entry with its successor, wrapping to element 0,
                    ' before any status changes. A field player whose successor has a status
                    ' ordered above Field goes off, and a non-field player whose successor is on
                    ' the field comes on.
                    Dim playersOff, playersOn As New List(Of Integer)
                    For switchIndex As Integer = 0 To _homeFieldSwitchList.Count - 1
                        ' Example: for [A Field, B Bench], A goes into playersOff because B is
                        ' above Field. B goes into playersOn because its wrapped successor A is on
                        ' the field.
                        If GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).Status = MatchPlayer.MatchPlayerStatus.Field And If(switchIndex = _homeFieldSwitchList.Count - 1, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Status, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex + 1)).Status) > MatchPlayer.MatchPlayerStatus.Field Then
                            playersOff.Add(_homeFieldSwitchList(switchIndex))
                        ElseIf GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).Status > MatchPlayer.MatchPlayerStatus.Field And If(switchIndex = _homeFieldSwitchList.Count - 1, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Status, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex + 1)).Status) = MatchPlayer.MatchPlayerStatus.Field Then
                            playersOn.Add(_homeFieldSwitchList(switchIndex))
                        End If
                    Next
                    ' Off and on players are paired in the order they were found, and each pair is
                    ' stamped with the current match time.
                    For switchIndex As Integer = 0 To playersOff.Count - 1
                        ' When there are more off players than on players, the missing partner
                        ' raises an index error that is swallowed here, so that pair goes
                        ' unrecorded and the loop continues. Surplus on players are never read.
                        Try
                            _homeGoalRotationList.Add(New MatchTeamGoalRotation With {.Time = GlobalMatch.CurrentTime, .PlayerOff = playersOff(switchIndex), .PlayerOn = playersOn(switchIndex)})
                        Catch ex As Exception

                        End Try
                    Next
                End If

                ' Resets FieldSwitchID to -1, the same value the clear path sets.
                GlobalMatch.HomeTeam.FieldSwitchID = -1

                ' Player one's values are copied first because index 0 is overwritten in the first
                ' pass, and the last entry still needs the originals. Example: for [A, B, C], A
                ' takes B's values, B takes C's, and C takes A's saved ones.
                Dim playerOneStatus As MatchPlayer.MatchPlayerStatus = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Status
                Dim playerOneLocation As Point = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).FieldLocation
                Dim playerOnePosition As String = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Position
                Dim playerOneRotation As Color = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.RotationColour
                Dim playerOneSize As Size = homeFieldPlayerButton(_homeFieldSwitchList(0)).Size

                ' The loop walks forward, so each successor is read before its own pass overwrites
                ' it.
                For switchIndex As Integer = 0 To _homeFieldSwitchList.Count - 1
                    Dim newStatus As MatchPlayer.MatchPlayerStatus = If(switchIndex = _homeFieldSwitchList.Count - 1, playerOneStatus, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex + 1)).Status)
                    ' Player is rotating onto the field and is injured
                    If newStatus = MatchPlayer.MatchPlayerStatus.Field And GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).InjuryStatus >= MatchPlayerInjuryStatus.Injured Then
                        ' A player who is injured or worse and is moving onto the field has the
                        ' injury cleared. While the match is in progress or paused, an event is
                        ' also added to the current quarter.
                        GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).InjuryStatus = MatchPlayerInjuryStatus.Unassigned
                        ' No need to set status to Field as it will be set below

                        ' If game in progress then add injury clear event
                        If GlobalMatch.InProgress Or GlobalMatch.IsPaused Then
                            ' Clear injured
                            GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)
                        End If
                    End If

                    ' Reset player's status so it doesn't show an ONFIELD icon when injured
                    If GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).Status <> newStatus Then
                        ' A move routine runs only when the status actually changes. A new status
                        ' other than Field, Bench or Substitute calls nothing.
                        Select Case newStatus
                            Case MatchPlayer.MatchPlayerStatus.Field : DoHomePlayerToField(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)))
                            Case MatchPlayer.MatchPlayerStatus.Bench : DoHomePlayerToBench(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)))
                            Case MatchPlayer.MatchPlayerStatus.Substitute : DoHomePlayerToSubstitute(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)))
                        End Select
                    End If

                    ' Position passes round the cycle even when the status is unchanged, so two
                    ' field players can swap positions.
                    GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).Settings.Position = If(switchIndex = _homeFieldSwitchList.Count - 1, playerOnePosition, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex + 1)).Settings.Position)
                    ' Rotation colours only travel with the cycle when RotationSwitchSystem is on;
                    ' otherwise each player keeps their own colour.
                    If GlobalSettings.Interchange.RotationSwitchSystem Then
                        GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).Settings.RotationColour = If(switchIndex = _homeFieldSwitchList.Count - 1, playerOneRotation, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex + 1)).Settings.RotationColour)
                    End If
                    ' Recolours with False, as the clear path does, once the new status and
                    ' position are in place.
                    SetHomePlayerColours(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)), False)
                    ' FieldLocation is set before the control is moved, so the button is placed at
                    ' the spot it took over.
                    GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)).FieldLocation = If(switchIndex = _homeFieldSwitchList.Count - 1, playerOneLocation, GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex + 1)).FieldLocation)
                    SetHomePlayerControlLocation(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)))
                Next

                ' The views are re-sorted once, after the whole cycle, so they show the final
                ' state rather than an intermediate one.
                SortHomeBenchListView()
                SortHomeFieldListView()
                SortHomeFieldBenchPlayers()
                SortHomeRotationListView()
                SortHomePositionPlayers()
                _homeFieldSwitchList.Clear()
                HomeRotationConfirmButton.Visible = False
                HomeRotationClearButton.Visible = False
                HidePlayerPanel()
                ' Emptying the list and hiding the buttons ends the pending rotation. Invalidate
                ' then redraws the panel from the new state.
                Me.FieldFieldPanel.Invalidate()
            Catch ex As Exception
                ' A failure is logged with code 240 and not rethrown, so a rotation can stop
                ' partway with some players already changed.
                LogMessage(240, ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Drops the pending home rotation without changing any player. Listed players are recoloured,
    ''' the list is emptied, the buttons and player panel are hidden, and the three position links
    ''' are disabled.
    ''' </summary>
    Private Sub ClearHomeFieldRotations()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf ClearHomeFieldRotations))
        Else
            Try
                GlobalMatch.HomeTeam.FieldSwitchID = -1
                For switchIndex As Integer = 0 To _homeFieldSwitchList.Count - 1
                    SetHomePlayerColours(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(switchIndex)), False)
                Next

                _homeFieldSwitchList.Clear()
                HomeRotationConfirmButton.Visible = False
                HomeRotationClearButton.Visible = False
                HidePlayerPanel()
                HomePositionMidfieldLinkLabel.Enabled = False
                HomePositionBackLinkLabel.Enabled = False
                HomePositionForwardLinkLabel.Enabled = False
                Me.FieldFieldPanel.Invalidate()
            Catch ex As Exception
                LogMessage(241, ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Always takes the local path with False, so the prompts appear and the rotation is sent.
    ''' </summary>
    Private Sub HomeRotationConfirmButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeRotationConfirmButton.Click
        DoHomeFieldRotations(False)
    End Sub

    ''' <summary>
    ''' The clear is sent before the local list is emptied.
    ''' </summary>
    Private Sub HomeRotationClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeRotationClearButton.Click
        ' *** NETWORK ***
        SendNetworkMessage(NetworkMessage.ClearHomeFieldPlayerSwitchList, "")
        ClearHomeFieldRotations()
    End Sub

    ''' <summary>
    ''' Draws one yellow arrow for each consecutive pair in the away switch list, from an entry to
    ''' the next. No arrow closes the cycle from the last entry back to the first, and nothing is
    ''' drawn with fewer than two entries.
    ''' </summary>
    Private Sub PaintAwayRotations()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf PaintAwayRotations))
        Else
            Try
                If _awayFieldSwitchList.Count >= 2 Then
                    For switchIndex As Integer = 0 To _awayFieldSwitchList.Count - 2
                        ' Both ends start at button centres. Example: a button at Left 100, Top
                        ' 50, sized 80 by 40, gives (140, 70). If the next button's Top is 120, it
                        ' is lower, so the ends become Y 92 and Y 118.
                        Dim pointA As New Point(awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Left + (awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Width / 2), awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Top + (awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Height / 2))
                        Dim pointB As New Point(awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Left + (awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Width / 2), awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Top + (awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Height / 2))
                        ' When the next button's top is below this button's top, the arrow runs
                        ' from this button's bottom to the next one's top, 2 pixels clear. When it
                        ' is above, the arrow runs the other way. On the same row the centre
                        ' points are kept.
                        If awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Top > awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Top Then
                            pointA.Y = awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Bottom + 2
                            pointB.Y = awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Top - 2
                        ElseIf awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Top < awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Top Then
                            pointA.Y = awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Top - 2
                            pointB.Y = awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Bottom + 2
                        End If
                        ' A player whose status is above Field is anchored at the panel's right
                        ' edge, 21 pixels below the button's top, replacing the vertical
                        ' adjustment above.
                        If GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).Status > MatchPlayer.MatchPlayerStatus.Field Then
                            pointA.X = FieldFieldPanel.Width
                            pointA.Y = awayFieldPlayerButton(_awayFieldSwitchList(switchIndex)).Top + 21
                        End If
                        If GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex + 1)).Status > MatchPlayer.MatchPlayerStatus.Field Then
                            pointB.X = FieldFieldPanel.Width
                            pointB.Y = awayFieldPlayerButton(_awayFieldSwitchList(switchIndex + 1)).Top + 21
                        End If

                        ' Drawing goes straight onto the panel through CreateGraphics, so the
                        ' arrows are not retained. A later repaint, such as the Invalidate calls
                        ' in this class, clears them unless this method runs again.
                        Dim g As Graphics = FieldFieldPanel.CreateGraphics
                        g.SmoothingMode = SmoothingMode.AntiAlias
                        Dim arrowPen As Pen
                        arrowPen = New Pen(Brushes.Yellow, 10)
                        arrowPen.StartCap = LineCap.Flat
                        arrowPen.EndCap = LineCap.ArrowAnchor
                        g.DrawLine(arrowPen, pointA, pointB)
                        ' Pen and Graphics are created and disposed on every pass of the loop.
                        arrowPen.Dispose()
                        g.Dispose()
                    Next
                End If
            Catch ex As Exception
                LogMessage(244, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs the same cycle as DoHomeFieldRotations for the away team, sending 411 and logging 245.
    ''' Position and colour copies sit in their own Try blocks. Fewer views are re-sorted, and the
    ''' player panel is left alone.
    ''' </summary>
    Private Sub DoAwayFieldRotations(ByVal networkMessage As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New _networkMessageDelegate(AddressOf DoAwayFieldRotations), networkMessage)
        Else
            Try
                ' From the network path, the prompt and send are skipped and only the rotation is
                ' applied.
                If Not networkMessage Then
                    If GlobalMatch.CurrentQuarter > 0 Then
                        For switchIndex As Integer = 0 To _awayFieldSwitchList.Count - 1
                            If GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).Status = MatchPlayer.MatchPlayerStatus.Substitute Then
                                ' The prompt names the previous entry, wrapping to the last,
                                ' because that player inherits the Substitute status.
                                Dim response As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show(String.Format("[{0}] will be substituted.{1}Do you want to continue?", If(switchIndex = 0, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(_awayFieldSwitchList.Count - 1)).ToString, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex - 1)).ToString), vbCrLf), My.Resources.MessageBoxCaption, System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2)
                                If response = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                            End If
                        Next
                    End If

                    ' *** NETWORK ***
                    SendNetworkMessage(411, "")
                End If

                If GlobalMatch.InProgress Then
                    ' DO ROTATION GOALS
                    AddUndoRotation("Away")

                    ' The statuses are compared before the shuffle, exactly as for the home side.
                    Dim playersOff, playersOn As New List(Of Integer)
                    For switchIndex As Integer = 0 To _awayFieldSwitchList.Count - 1
                        If GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).Status = MatchPlayer.MatchPlayerStatus.Field And If(switchIndex = _awayFieldSwitchList.Count - 1, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(0)).Status, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex + 1)).Status) > MatchPlayer.MatchPlayerStatus.Field Then
                            playersOff.Add(_awayFieldSwitchList(switchIndex))
                        ElseIf GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).Status > MatchPlayer.MatchPlayerStatus.Field And If(switchIndex = _awayFieldSwitchList.Count - 1, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(0)).Status, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex + 1)).Status) = MatchPlayer.MatchPlayerStatus.Field Then
                            playersOn.Add(_awayFieldSwitchList(switchIndex))
                        End If
                    Next
                    ' An unmatched off player raises an index error that is swallowed, so that
                    ' pair is skipped.
                    For switchIndex As Integer = 0 To playersOff.Count - 1
                        Try
                            _awayGoalRotationList.Add(New MatchTeamGoalRotation With {.Time = GlobalMatch.CurrentTime, .PlayerOff = playersOff(switchIndex), .PlayerOn = playersOn(switchIndex)})
                        Catch ex As Exception

                        End Try
                    Next
                End If

                GlobalMatch.AwayTeam.FieldSwitchID = -1

                ' These captures must come before the loop, which overwrites entry 0 first.
                Dim playerOneStatus As MatchPlayer.MatchPlayerStatus = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(0)).Status
                Dim playerOneLocation As Point = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(0)).FieldLocation
                Dim playerOnePosition As String = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(0)).Settings.Position
                Dim playerOneRotation As Color = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(0)).Settings.RotationColour
                Dim playerOneSize As Size = awayFieldPlayerButton(_awayFieldSwitchList(0)).Size

                For switchIndex As Integer = 0 To _awayFieldSwitchList.Count - 1
                    Dim newStatus As MatchPlayer.MatchPlayerStatus = If(switchIndex = _awayFieldSwitchList.Count - 1, playerOneStatus, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex + 1)).Status)
                    ' Player is rotating onto the field and is injured
                    If newStatus = MatchPlayer.MatchPlayerStatus.Field And GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).InjuryStatus >= MatchPlayerInjuryStatus.Injured Then
                        GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).InjuryStatus = MatchPlayerInjuryStatus.Unassigned
                        ' No need to set status to Field as it will be set below

                        ' If game in progress then add injury clear event
                        If GlobalMatch.InProgress Or GlobalMatch.IsPaused Then
                            ' Clear injured
                            GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)
                        End If
                    End If

                    ' Reset player's status so it doesn't show an ONFIELD icon when injured
                    If GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).Status <> newStatus Then
                        Select Case newStatus
                            Case MatchPlayer.MatchPlayerStatus.Field : DoAwayPlayerToField(GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)))
                            Case MatchPlayer.MatchPlayerStatus.Bench : DoAwayPlayerToBench(GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)))
                            Case MatchPlayer.MatchPlayerStatus.Substitute : DoAwayPlayerToSubstitute(GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)))
                        End Select
                    End If

                    ' A failed position copy is ignored, so the colour, location and control
                    ' updates for this player still run.
                    Try
                        GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).Settings.Position = If(switchIndex = _awayFieldSwitchList.Count - 1, playerOnePosition, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex + 1)).Settings.Position)
                    Catch ex As Exception

                    End Try
                    ' Colour travels only when RotationSwitchSystem is on, and a failure leaves
                    ' the player's colour unchanged.
                    Try
                        If GlobalSettings.Interchange.RotationSwitchSystem Then
                            GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).Settings.RotationColour = If(switchIndex = _awayFieldSwitchList.Count - 1, playerOneRotation, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex + 1)).Settings.RotationColour)
                        End If
                    Catch ex As Exception

                    End Try
                    SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)), False)
                    GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)).FieldLocation = If(switchIndex = _awayFieldSwitchList.Count - 1, playerOneLocation, GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex + 1)).FieldLocation)
                    SetAwayPlayerControlLocation(GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)))
                Next

                ' Only the bench, field and field-bench views are re-sorted for the away side.
                SortAwayBenchListView()
                SortAwayFieldListView()
                SortAwayFieldBenchPlayers()
                _awayFieldSwitchList.Clear()
                AwayRotationConfirmButton.Visible = False
                AwayRotationClearButton.Visible = False
                Me.FieldFieldPanel.Invalidate()
            Catch ex As Exception
                LogMessage(245, ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Drops the pending away rotation. Unlike the home clear, it leaves the player panel and the
    ''' position links untouched.
    ''' </summary>
    Private Sub ClearAwayFieldRotations()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf ClearAwayFieldRotations))
        Else
            Try
                GlobalMatch.AwayTeam.FieldSwitchID = -1
                For switchIndex As Integer = 0 To _awayFieldSwitchList.Count - 1
                    SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(switchIndex)), False)
                Next

                _awayFieldSwitchList.Clear()
                AwayRotationConfirmButton.Visible = False
                AwayRotationClearButton.Visible = False
                Me.FieldFieldPanel.Invalidate()
            Catch ex As Exception
                LogMessage(246, ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Always runs the local path, so the prompts appear and message 411 is sent.
    ''' </summary>
    Private Sub AwayRotationConfirmButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayRotationConfirmButton.Click
        DoAwayFieldRotations(False)
    End Sub

    ''' <summary>
    ''' The clear message is sent before the local list is emptied.
    ''' </summary>
    Private Sub AwayRotationClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayRotationClearButton.Click
        ' *** NETWORK ***
        SendNetworkMessage(412, "")
        ClearAwayFieldRotations()
    End Sub

End Class
End Namespace

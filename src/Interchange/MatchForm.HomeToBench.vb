' Moves home-team players between the field, bench and substitute states on the match form, and
' reverses some of those moves. The dispatchers DoHomePlayerToBench, UndoHomePlayerToBench and
' DoHomePlayerToSubstitute branch on the player's current Status and only then overwrite it, so
' Status must still hold the old state when they are called. The worker methods move the player's
' button between the field panel and the home bench panel. They also adjust rotation counters on
' the player, the player's position, the home team's quarter and that quarter's last event, then
' rewrite the list views and labels that show those counts. Most workers re-invoke themselves on
' the UI thread through _playerRefDelegate, and each method wraps its work in a Try that logs
' failures under a fixed numeric code instead of raising them.
Imports Microsoft.Reporting.WinForms

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the player's button back on the field panel and takes one rotation off the player's
    ''' quarter, the player's position, the home team's quarter and its last event, then refreshes
    ''' every rotation display; it does not change player.Status.
    ''' </summary>
    Private Sub UndoHomePlayerToFieldFromBench(ByRef player As FTLibrary.MatchPlayer)
        
        ' Controls may only be touched on the thread that created them, so a call from another
        ' thread re-runs this method through Invoke with the same player, blocking until the UI
        ' thread has finished.
        If Me.InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf UndoHomePlayerToFieldFromBench)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                
                ' Update the player's interface button on the field
                Me.FieldHomeBenchPanel.Controls.Remove(Me.homeFieldPlayerButton(player.MatchID))
                Me.FieldFieldPanel.Controls.Add(Me.homeFieldPlayerButton(player.MatchID))
                ' Raises the button in the field panel's z-order so it draws above the other
                ' controls already there.
                Me.homeFieldPlayerButton(player.MatchID).BringToFront()
                ' The button's width comes from the main panel's height and its height from the
                ' main panel's width; for a main panel 600 high and 1000 wide this gives 138 by
                ' 44.
                Me.homeFieldPlayerButton(player.MatchID).Size = New System.Drawing.Size(Me.FieldMainPanel.Height * 0.23, Me.FieldMainPanel.Width * 0.044)
    
                ' Undo adding a rotation
                player.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations -= 1
                
                ' Update this position's rotation
                Try
                    ' Has its own empty Catch, so a failure to find or decrement this position's
                    ' counter is dropped and the team counters below are still decremented.
                    player.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Position(player.Settings.Position).Rotations -= 1
                Catch ex As Exception
                    
                End Try
                
                ' Update this team's quarter rotations
                GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations -= 1
                ' If this or any later step throws, the outer Catch logs code 136 and the
                ' remaining displays are not refreshed, while the counters already decremented
                ' stay changed.
                GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Events.Last.Rotations -= 1
                
                ' Update the Player's list interface
                Me.HomeFieldListView.Items(player.FieldListID).SubItems(Me.HomeFieldRotationsColumn.Index).Text = player.MatchRotations
                ' MonitorListID is only read for monitored players, since only they have a row in
                ' the monitor list.
                If player.IsMonitored Then
                    Me.HomeMonitorListView.Items(player.MonitorListID).SubItems(Me.HomeMonitorRotationsColumn.Index).Text = player.MatchRotations
                End If
                
                ' Update this team's interface
                Me.HomeRotationsListView.Items(GlobalModule.GlobalMatch.CurrentQuarter - 1).SubItems(Me.HomeRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                ' These labels carry a "Rotations: " prefix, while the field count labels below
                ' show the bare number.
                Me.HomePositionRotationsQuarterCountLabel.Text = "Rotations: " & CStr(GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations)
                Me.HomePositionRotationsMatchCountLabel.Text = "Rotations: " & CStr(GlobalModule.GlobalMatch.HomeTeam.MatchRotations)
                
                Me.FieldRotationCountQuarterLabel.Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                ' Centres the label in its panel as (panel width − label width) / 2, for example
                ' (120 − 40) / 2 = 40; it follows the Text change so that a label sized to its
                ' text is measured with the new value.
                Me.FieldRotationCountQuarterLabel.Left = (Me.FieldRotationCountQuarterPanel.Width - Me.FieldRotationCountQuarterLabel.Width) / 2
                Me.FieldRotationCountMatchLabel.Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                Me.FieldRotationCountMatchLabel.Left = (Me.FieldRotationCountMatchPanel.Width - Me.FieldRotationCountMatchLabel.Width) / 2
                
                ' In these rotation views, rows 0 onward hold quarters, so quarter 3 writes row 2,
                ' and the last row holds the match total.
                Me.HomeRotationsListView.Items(Me.HomeRotationsListView.Items.Count - 1).SubItems(Me.HomeRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                ' The field list's last row is a total row, so it gets the team's match total next
                ' to the per-player rows addressed by FieldListID.
                Me.HomeFieldListView.Items(Me.HomeFieldListView.Items.Count - 1).SubItems(Me.HomeFieldRotationsColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                
                ' Same quarter-row and total-row layout as the team rotations view, kept in step
                ' so the field tab shows the same counts.
                Me.HomeFieldRotationsListView.Items(GlobalModule.GlobalMatch.CurrentQuarter - 1).SubItems(Me.HomeFieldRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                Me.HomeFieldRotationsListView.Items(Me.HomeFieldRotationsListView.Items.Count - 1).SubItems(Me.HomeFieldRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                
                ' Same layout again for the position tab; unlike the substitute undo below, this
                ' path also updates this view and the two count labels.
                Me.HomePositionRotationsListView.Items(GlobalModule.GlobalMatch.CurrentQuarter - 1).SubItems(Me.HomePositionRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                Me.HomePositionRotationsListView.Items(Me.HomePositionRotationsListView.Items.Count - 1).SubItems(Me.HomePositionRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                
            Catch ex As Exception
                LogModule.LogMessage(136, ex.Message)
            End Try
        End If
        
    End Sub
    ''' <summary>
    ''' Returns the button to the field and undoes a rotation like the bench version, but leaves the
    ''' position counter, the count labels and the position view alone; it also clears the
    ''' substitution flag and restores the bench time cell.
    ''' </summary>
    Private Sub UndoHomePlayerToFieldFromSubstitute(ByRef player As FTLibrary.MatchPlayer)
    
        ' Marshals onto the UI thread exactly as the bench version does.
        If Me.InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf UndoHomePlayerToFieldFromSubstitute)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                
                ' Update the player's interface button on the field
                Me.FieldHomeBenchPanel.Controls.Remove(Me.homeFieldPlayerButton(player.MatchID))
                Me.FieldFieldPanel.Controls.Add(Me.homeFieldPlayerButton(player.MatchID))
                Me.homeFieldPlayerButton(player.MatchID).BringToFront()
                Me.homeFieldPlayerButton(player.MatchID).Size = New System.Drawing.Size(Me.FieldMainPanel.Height * 0.23, Me.FieldMainPanel.Width * 0.044)
                
                ' Undo adding a rotation
                player.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations -= 1
                
                ' Update this team's quarter rotations
                GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations -= 1
                ' Decrements the same quarter event that the forward move to the bench increments;
                ' a failure here logs code 137 and skips the display updates.
                GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Events.Last.Rotations -= 1
                
                ' Update interface
                Me.HomeFieldListView.Items(player.FieldListID).SubItems(Me.HomeFieldRotationsColumn.Index).Text = player.MatchRotations
                ' Only monitored players have a monitor-list row to refresh.
                If player.IsMonitored Then
                    Me.HomeMonitorListView.Items(player.MonitorListID).SubItems(Me.HomeMonitorRotationsColumn.Index).Text = player.MatchRotations
                End If
                
                ' Update this team's interface
                Me.HomeRotationsListView.Items(GlobalModule.GlobalMatch.CurrentQuarter - 1).SubItems(Me.HomeRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                ' Writes the match total into the last row, after the quarter row indexed by
                ' CurrentQuarter − 1.
                Me.HomeRotationsListView.Items(Me.HomeRotationsListView.Items.Count - 1).SubItems(Me.HomeRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                
                Me.HomeFieldListView.Items(Me.HomeFieldListView.Items.Count - 1).SubItems(Me.HomeFieldRotationsColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                
                Me.HomeFieldRotationsListView.Items(GlobalModule.GlobalMatch.CurrentQuarter - 1).SubItems(Me.HomeFieldRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                Me.HomeFieldRotationsListView.Items(Me.HomeFieldRotationsListView.Items.Count - 1).SubItems(Me.HomeFieldRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                
                ' Replaces the "-" that DoHomePlayerToSubstitute writes into the bench
                ' current-time cell with the player's CurrentTime formatted by CalcMinutes.
                player.IsSubstituted = False
                Me.HomeBenchListView.Items(player.BenchListID).SubItems(Me.HomeBenchCurrentColumn.Index).Text = CalculationsModule.CalcMinutes(player.CurrentTime, False)
                
            Catch ex As Exception
                LogModule.LogMessage(137, ex.Message)
            End Try
            
        End If
        
    End Sub
    ''' <summary>
    ''' Dispatches on where the player is now: Field runs the full field-to-bench move, Substitute
    ''' runs the timeline-only substitute path, and Bench or any other status runs no helper before
    ''' Status is set to Bench.
    ''' </summary>
    Private Sub DoHomePlayerToBench(ByRef player As FTLibrary.MatchPlayer)

        Try
            
            Select Case player.Status
                Case MatchPlayer.MatchPlayerStatus.Field ' From Field
                    Me.DoHomePlayerToBenchFromField(player)
                Case MatchPlayer.MatchPlayerStatus.Bench ' At Bench
                    ' No need to update the player on the field, however timing updating will be updated for quarterly and match totals
                Case MatchPlayer.MatchPlayerStatus.Substitute ' From Substitute
                    Me.DoHomePlayerToBenchFromSubstitute(player)
            End Select
            ' Because the helpers log their own exceptions instead of raising them, Status becomes
            ' Bench even when the helper's work failed partway.
            player.Status = MatchPlayer.MatchPlayerStatus.Bench
            
        Catch ex As Exception
            LogModule.LogMessage(138, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The button always moves to the bench panel; timelines, times and rotations change only while
    ''' the match is in progress.
    ''' </summary>
    Private Sub DoHomePlayerToBenchFromField(ByRef player As FTLibrary.MatchPlayer)
        
        If Me.InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf DoHomePlayerToBenchFromField)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                
                ' Update the player's interface button on the field
                Me.FieldFieldPanel.Controls.Remove(Me.homeFieldPlayerButton(player.MatchID))
                Me.FieldHomeBenchPanel.Controls.Add(Me.homeFieldPlayerButton(player.MatchID))
                ' On the bench the button fills the bench panel's width less 10 pixels, for
                ' example 140 for a 150-wide panel, and keeps the field height rule of 4.4% of the
                ' main panel's width.
                Me.homeFieldPlayerButton(player.MatchID).Size = New System.Drawing.Size(Me.FieldHomeBenchPanel.Width - 10, Me.FieldMainPanel.Width * 0.044)
                
                ' Outside a running match only the button moves, so the counters and colours stay
                ' as they were.
                If GlobalModule.GlobalMatch.InProgress Then
                    
                    ' Update the player's timeline
                    PlayerMatchModule.UpdatePlayerTimeline(player)
                    ' The existing player and team timelines are updated first, and only then are
                    ' the new entries created, OnBench for the player and ReplaceOut for the team.
                    HomeMatchModule.UpdateHomeTimeline(player)
                    
                    ' Create the player's next timeline
                    PlayerMatchModule.CreatePlayerTimeline(player, TimelineEventValue.OnBench)
                    HomeMatchModule.CreateHomeTimeline(player, MatchTeamTimeline.TimelineTypes.ReplaceOut)
                    
                    ' Reset the substitution time
                    player.CurrentTime = 0
                    ' Both CurrentTime and StatusTime are reset here, whereas the
                    ' substitute-to-bench path resets only StatusTime.
                    player.StatusTime = 0
                    
                    ' Clear the player's substitution flag and time
                    player.IsSubstituted = False
                    
                    ' Once the player has been moved, add a rotation
                    player.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations += 1
                    
                    ' Update this position's rotation
                    Try
                        ' Wrapped in its own empty Catch, so a failure on the position counter
                        ' does not stop the team counters from being incremented.
                        player.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Position(player.Settings.Position).Rotations += 1
                    Catch ex As Exception
                        
                    End Try
                    
                    ' Update this team's quarter rotations
                    GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations += 1
                    ' The rotation is also counted on the quarter's last event, the same counter
                    ' that both field undo methods decrement.
                    GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Events.Last.Rotations += 1
                    
                    ' Update the Player's list interface
                    Me.HomeFieldListView.Items(player.FieldListID).SubItems(Me.HomeFieldRotationsColumn.Index).Text = player.MatchRotations
                    If player.IsMonitored Then
                        Me.HomeMonitorListView.Items(player.MonitorListID).SubItems(Me.HomeMonitorRotationsColumn.Index).Text = player.MatchRotations
                    End If
                    
                    ' Update this team's interface
                    Me.HomeRotationsListView.Items(GlobalModule.GlobalMatch.CurrentQuarter - 1).SubItems(Me.HomeRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                    Me.HomePositionRotationsQuarterCountLabel.Text = "Rotations: " & CStr(GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations)
                    Me.HomePositionRotationsMatchCountLabel.Text = "Rotations: " & CStr(GlobalModule.GlobalMatch.HomeTeam.MatchRotations)
                    
                    Me.FieldRotationCountQuarterLabel.Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                    Me.FieldRotationCountQuarterLabel.Left = (Me.FieldRotationCountQuarterPanel.Width - Me.FieldRotationCountQuarterLabel.Width) / 2
                    Me.FieldRotationCountMatchLabel.Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                    Me.FieldRotationCountMatchLabel.Left = (Me.FieldRotationCountMatchPanel.Width - Me.FieldRotationCountMatchLabel.Width) / 2
                    
                    Me.HomeRotationsListView.Items(Me.HomeRotationsListView.Items.Count - 1).SubItems(Me.HomeRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                    Me.HomeFieldListView.Items(Me.HomeFieldListView.Items.Count - 1).SubItems(Me.HomeFieldRotationsColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                    
                    Me.HomeFieldRotationsListView.Items(GlobalModule.GlobalMatch.CurrentQuarter - 1).SubItems(Me.HomeFieldRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                    Me.HomeFieldRotationsListView.Items(Me.HomeFieldRotationsListView.Items.Count - 1).SubItems(Me.HomeFieldRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                    
                    Me.HomePositionRotationsListView.Items(GlobalModule.GlobalMatch.CurrentQuarter - 1).SubItems(Me.HomePositionRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations
                    Me.HomePositionRotationsListView.Items(Me.HomePositionRotationsListView.Items.Count - 1).SubItems(Me.HomePositionRotationsCountColumn.Index).Text = GlobalModule.GlobalMatch.HomeTeam.MatchRotations
                    
                    ' Alert is tested before Warning, so a count meeting both shows the alert
                    ' colour, and a threshold of 0 or less turns that level off; with Warning 8
                    ' and Alert 10, counts up to 7 show light green, 8 and 9 warning, and 10 or
                    ' more alert.
                    If GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations >= GlobalModule.GlobalSettings.Interchange.QuarterAlert And GlobalModule.GlobalSettings.Interchange.QuarterAlert > 0 Then
                        Me.FieldRotationCountQuarterPanel.BackColor = ColourModule.AlertColour
                        Me.FieldRotationCountQuarterPanel.ForeColor = ColourModule.AlertForeColour
                    ElseIf GlobalModule.GlobalMatch.HomeTeam.Quarter(GlobalModule.GlobalMatch.CurrentQuarter).Rotations >= GlobalModule.GlobalSettings.Interchange.QuarterWarning And GlobalModule.GlobalSettings.Interchange.QuarterWarning > 0 Then
                        Me.FieldRotationCountQuarterPanel.BackColor = ColourModule.WarningColour
                        Me.FieldRotationCountQuarterPanel.ForeColor = ColourModule.WarningForeColour
                    Else
                        Me.FieldRotationCountQuarterPanel.BackColor = Color.LightGreen
                        Me.FieldRotationCountQuarterPanel.ForeColor = Color.Black
                    End If
                    
                    ' The same two-level colouring as the quarter panel, applied to the team's
                    ' match total with the match thresholds.
                    If GlobalModule.GlobalMatch.HomeTeam.MatchRotations >= GlobalModule.GlobalSettings.Interchange.MatchAlert And GlobalModule.GlobalSettings.Interchange.MatchAlert > 0 Then
                        Me.FieldRotationCountMatchPanel.BackColor = ColourModule.AlertColour
                        Me.FieldRotationCountMatchPanel.ForeColor = ColourModule.AlertForeColour
                    ElseIf GlobalModule.GlobalMatch.HomeTeam.MatchRotations >= GlobalModule.GlobalSettings.Interchange.MatchWarning And GlobalModule.GlobalSettings.Interchange.MatchWarning > 0 Then
                        Me.FieldRotationCountMatchPanel.BackColor = ColourModule.WarningColour
                        Me.FieldRotationCountMatchPanel.ForeColor = ColourModule.WarningForeColour
                    Else                    
                        Me.FieldRotationCountMatchPanel.BackColor = Color.LightGreen
                        Me.FieldRotationCountMatchPanel.ForeColor = Color.Black
                    End If

                End If
                
            Catch ex As Exception
                LogModule.LogMessage(139, ex.Message)
            End Try
        End If
    
    End Sub
    ''' <summary>
    ''' Touches no controls, so it runs on the caller's thread without Invoke; while the match is in
    ''' progress it records a SubRecall timeline entry and resets StatusTime, but adds no rotation
    ''' and leaves CurrentTime and the bench time cell unchanged.
    ''' </summary>
    Private Sub DoHomePlayerToBenchFromSubstitute(ByRef player As FTLibrary.MatchPlayer)

        Try
            
            If GlobalModule.GlobalMatch.InProgress Then
                
                ' Update the player's timeline
                PlayerMatchModule.UpdatePlayerTimeline(player)
                HomeMatchModule.UpdateHomeTimeline(player)
                
                ' Create the player's next timeline
                PlayerMatchModule.CreatePlayerTimeline(player, TimelineEventValue.OnBench)
                ' The team entry here is SubRecall, where the field path writes ReplaceOut.
                HomeMatchModule.CreateHomeTimeline(player, MatchTeamTimeline.TimelineTypes.SubRecall)
                
                ' Reset the current stopwatch
                player.StatusTime = 0
                
                ' Clear the player's substitution flag and time
                player.IsSubstituted = False
                
            End If
            
        Catch ex As Exception
            ' Failures are logged under code 140 and the caller still sets Status to Bench.
            LogModule.LogMessage(140, ex.Message)
        End Try
    
    End Sub
    ''' <summary>
    ''' Mirrors DoHomePlayerToBench, dispatching on the player's current Status and then setting it
    ''' to Bench whatever helper ran.
    ''' </summary>
    Private Sub UndoHomePlayerToBench(ByRef player As FTLibrary.MatchPlayer)

        Try
            
            Select Case player.Status
                Case MatchPlayer.MatchPlayerStatus.Field ' From Field
                    UndoHomePlayerToBenchFromField(player)
                Case MatchPlayer.MatchPlayerStatus.Bench ' At Bench
                    ' No need to update the player on the field, however timing updating will be updated for quarterly and match totals
                Case MatchPlayer.MatchPlayerStatus.Substitute ' From Substitute
                    UndoHomePlayerToBenchFromSubstitute(player)
            End Select
            ' As in the forward dispatcher, this runs even when the helper logged a failure.
            player.Status = MatchPlayer.MatchPlayerStatus.Bench

        Catch ex As Exception
            LogModule.LogMessage(142, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Only moves the button back to the bench panel and resizes it; the rotation counters,
    ''' timelines and times are left as they are.
    ''' </summary>
    Private Sub UndoHomePlayerToBenchFromField(ByRef player As FTLibrary.MatchPlayer)
        
        If Me.InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf UndoHomePlayerToBenchFromField)
            Me.Invoke(d, New Object() {player})
        Else
            Try

                ' Update the player's interface button on the field
                Me.FieldFieldPanel.Controls.Remove(Me.homeFieldPlayerButton(player.MatchID))
                Me.FieldHomeBenchPanel.Controls.Add(Me.homeFieldPlayerButton(player.MatchID))
                ' Uses the same bench sizing rule as DoHomePlayerToBenchFromField.
                Me.homeFieldPlayerButton(player.MatchID).Size = New System.Drawing.Size(Me.FieldHomeBenchPanel.Width - 10, Me.FieldMainPanel.Width * 0.044)
                
            Catch ex As Exception
                LogModule.LogMessage(143, ex.Message)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Clears the substitution flag and restores the bench time cell from CurrentTime; the
    ''' timelines and StatusTime are left unchanged.
    ''' </summary>
    Private Sub UndoHomePlayerToBenchFromSubstitute(ByRef player As FTLibrary.MatchPlayer)
        
        If Me.InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf UndoHomePlayerToBenchFromSubstitute)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                
                ' Clear the player's substitution flag and time
                player.IsSubstituted = False
                Me.HomeBenchListView.Items(player.BenchListID).SubItems(Me.HomeBenchCurrentColumn.Index).Text = CalculationsModule.CalcMinutes(player.CurrentTime, False)
                
            Catch ex As Exception
                LogModule.LogMessage(144, ex.Message)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' The whole method, including the dispatch and the Status change, runs on the UI thread
    ''' because the bench list cell is written at the end.
    ''' </summary>
    Private Sub DoHomePlayerToSubstitute(ByRef player As FTLibrary.MatchPlayer)
        
        If Me.InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf DoHomePlayerToSubstitute)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                
                ' From Field or Bench the matching helper runs; a player already marked Substitute
                ' runs no helper and only passes through the steps below.
                Select Case player.Status
                    Case MatchPlayer.MatchPlayerStatus.Field ' From Field
                        Me.DoHomePlayerToSubstituteFromField(player)
                    Case MatchPlayer.MatchPlayerStatus.Bench ' From Bench
                        Me.DoHomePlayerToSubstituteFromBench(player)
                    Case MatchPlayer.MatchPlayerStatus.Substitute ' Already a Substitute? THIS SHOULD NEVER HAPPEN!
                        ' No need to update the player on the field, however timing updating will be updated for quarterly and match totals
                End Select
                player.Status = MatchPlayer.MatchPlayerStatus.Substitute
                ' Before the first quarter (CurrentQuarter 0) the status still becomes Substitute,
                ' but IsSubstituted and the bench time cell are left unchanged.
                If GlobalModule.GlobalMatch.CurrentQuarter > 0 Then
                    player.IsSubstituted = True
                    ' The "-" placeholder stays until one of the undo methods writes the formatted
                    ' CurrentTime back into this cell.
                    Me.HomeBenchListView.Items(player.BenchListID).SubItems(Me.HomeBenchCurrentColumn.Index).Text = "-"
                End If
                
            Catch ex As Exception
                ' Logged under code 145; the Status change above may already have happened when a
                ' later step fails.
                LogModule.LogMessage(145, ex.Message)
            End Try
        End If
        
    End Sub
    
End Class
End Namespace

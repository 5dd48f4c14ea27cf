' Advances the match clock by one tick for every player and refreshes the interchange screens to
' match. Each Tick method checks InvokeRequired and, if it is off the UI thread, re-enters itself
' on the form's thread through Invoke, so all list-view and button writes happen on the UI thread.
' For home players, TickHomePlayers bumps each player's counters, hands the player to
' TickHomeFieldPlayer or TickHomeBenchPlayer by status, and both of those end in
' TickHomePlayerAlert for threshold colouring. TickAwayTeam updates the away team's quarter and
' match rotation rows and prunes old goal-check rotations, while TickAwayPlayers repeats the home
' per-player loop in reduced form. Exceptions are caught and logged only when the side's log flag
' is set.
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits Form

#Region " Home Match Tick "

    ''' <summary>
    ''' Runs one tick for all home players. CurrentTime and StatusTime are incremented before the
    ''' field or bench handler runs, so the time displays and alert thresholds there see the new
    ''' value. The Try sits inside the loop, so an error on one player is logged and the remaining
    ''' players are still processed.
    ''' </summary>
    Private Sub TickHomePlayers()
        If Me.InvokeRequired Then
            ' Invoke is synchronous: the calling thread waits until the UI thread has finished the
            ' whole tick.
            Me.Invoke(New MethodInvoker(AddressOf TickHomePlayers))
        Else
            For Each homePlayer As MatchPlayer In GlobalMatch.HomeTeam.Players
                Try
                    homePlayer.CurrentTime += 1
                    homePlayer.StatusTime += 1

                    ' Any status other than Field is handled as bench.
                    If homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then TickHomeFieldPlayer(homePlayer) Else TickHomeBenchPlayer(homePlayer)

                    ' Button text is rebuilt after the field or bench handler, so it reflects the
                    ' quarter time just incremented for field players.
                    homeFieldPlayerButton(homePlayer.MatchID).Text = PlayerFieldButtonText(homePlayer, DisplayNumberMenuItem.Checked)
                    homePositionPlayerButton(homePlayer.MatchID).Text = PlayerPositionButtonText(homePlayer, DisplayNumberMenuItem.Checked)

                    SetHomePlayerColours(homePlayer, True)


                    ' Monitor rows are addressed by MonitorListID and are touched only for
                    ' monitored players. An unmonitored player's MonitorListID is never used here.
                    If homePlayer.IsMonitored Then
                        HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorCurrentColumn.Index).Text = CalcMinutes(homePlayer.CurrentTime, False)
                        ' Quarter share is the player's field time this quarter against the
                        ' elapsed quarter clock. For example, 450 field ticks out of 600 gives 75
                        ' percent.
                        HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorQuarterPercentColumn.Index).Text = CalcPercent(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True)
                        HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorMatchPercentColumn.Index).Text = CalcPercent(homePlayer.MatchTime, GlobalMatch.MatchTime, True)
                    End If
                Catch ex As Exception
                    If _homeLogTimerError Then LogModule.LogMessage(LogMessageType.TickHomePlayersError, ex.Message)
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one tick of on-field time to the current quarter, then rewrites the player's row in the
    ''' field list. The InvokeRequired branch only matters when this is called from another thread;
    ''' from TickHomePlayers it is already on the UI thread.
    ''' </summary>
    Private Sub TickHomeFieldPlayer(ByVal homePlayer As MatchPlayer)
        If Me.InvokeRequired Then
            Me.Invoke(New _tickHomePlayerDelegate(AddressOf TickHomeFieldPlayer), homePlayer)
        Else
            Try
                ' Quarter field time is the only time counter this method increments. MatchTime is
                ' read but not changed here.
                With homePlayer.Quarter(GlobalMatch.CurrentQuarter)
                    .Time += 1
                End With

                ' The current-stint cell is left unchanged for a substituted player, while the
                ' quarter and match columns below still update.
                If Not homePlayer.IsSubstituted Then HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldCurrentColumn.Index).Text = CalcMinutes(homePlayer.CurrentTime, False)
                HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldQuarterColumn.Index).Text = CalcMinutes(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, False)
                HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldQuarterPercentColumn.Index).Text = CalcPercent(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True)
                HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldMatchColumn.Index).Text = CalcMinutes(homePlayer.MatchTime, False)
                HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldMatchPercentColumn.Index).Text = CalcPercent(homePlayer.MatchTime, GlobalMatch.MatchTime, True)

                If homePlayer.IsMonitored Then
                    HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorQuarterColumn.Index).Text = CalcMinutes(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, False)
                    HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorMatchColumn.Index).Text = CalcMinutes(homePlayer.MatchTime, False)
                End If

                ' The rotation list's time cell is kept only when opposition interchanges are not
                ' being recorded.
                If GlobalMatch.RecordOppositionInterchange = False Then HomeRotationListView.Items(homePlayer.RotationListID).SubItems(HomeRotationTimeColumn.Index).Text = CalcMinutes(homePlayer.CurrentTime, False)

                ' Position time is tracked per quarter under the player's position string. An
                ' empty position records nothing.
                If homePlayer.Settings.Position <> "" Then
                    With homePlayer.Quarter(GlobalMatch.CurrentQuarter).Position(homePlayer.Settings.Position)
                        .Time += 1
                    End With
                End If

                ' Alert colouring only applies to players with an Unassigned injury status, alerts
                ' not disabled, and the global alert system switched on. Otherwise cell colours
                ' are left as they were.
                If homePlayer.InjuryStatus = MatchPlayerInjuryStatus.Unassigned And homePlayer.Settings.DisableAlerts = False And GlobalSettings.Interchange.AlertSystem = True Then
                    ' The alert threshold is tested before the warning threshold, so a time over
                    ' both gets the alert colour.
                    If homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsFieldAlert(homePlayer.CurrentTime) Then
                        HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldCurrentColumn.Index).BackColor = AlertColour
                        If homePlayer.IsMonitored Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorCurrentColumn.Index).BackColor = AlertColour
                    ElseIf homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsFieldWarning(homePlayer.CurrentTime) Then
                        HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldCurrentColumn.Index).BackColor = WarningColour
                        If homePlayer.IsMonitored Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorCurrentColumn.Index).BackColor = WarningColour
                    Else
                        ' Falling below both thresholds resets the cell to Cornsilk, which clears
                        ' an earlier warning or alert colour.
                        HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldCurrentColumn.Index).BackColor = Color.Cornsilk
                        If homePlayer.IsMonitored Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorCurrentColumn.Index).BackColor = Color.Cornsilk
                    End If

                    TickHomePlayerAlert(homePlayer)
                End If
            Catch ex As Exception
                If _homeLogTimerError Then LogModule.LogMessage(LogMessageType.TickHomeFieldPlayerError, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refreshes a bench player's row. Bench time this quarter is derived, not counted: the elapsed
    ''' quarter clock minus the player's field time this quarter. For example, a quarter clock of
    ''' 600 and 450 field ticks shows 150 on the bench.
    ''' </summary>
    Private Sub TickHomeBenchPlayer(ByVal homePlayer As MatchPlayer)
        If Me.InvokeRequired Then
            Me.Invoke(New _tickHomePlayerDelegate(AddressOf TickHomeBenchPlayer), homePlayer)
        Else
            Try
                ' As in the field handler, a substituted player's current-stint cell is not
                ' rewritten.
                If Not homePlayer.IsSubstituted Then HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchCurrentColumn.Index).Text = CalcMinutes(homePlayer.CurrentTime, False)
                HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchBenchColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime - homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, False)
                HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchQuarterPercentColumn.Index).Text = CalcPercent(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True)

                If homePlayer.IsMonitored Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorBenchColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime - homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, False)

                If homePlayer.InjuryStatus = MatchPlayerInjuryStatus.Unassigned And homePlayer.Settings.DisableAlerts = False And GlobalSettings.Interchange.AlertSystem = True Then
                    ' When the player's current time reaches the ready-to-go point, the bench
                    ' cell, the monitor cell and the player's field button all take the
                    ' ready-to-go colours.
                    If homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsReadyToGo(homePlayer.CurrentTime) Then
                        HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchCurrentColumn.Index).BackColor = ReadyToGoColour
                        If homePlayer.IsMonitored Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorCurrentColumn.Index).BackColor = ReadyToGoColour

                        homeFieldPlayerButton(homePlayer.MatchID).BackColor = ReadyToGoColour
                        homeFieldPlayerButton(homePlayer.MatchID).ForeColor = ReadyToGoForeColour
                    Else
                        ' The Else branch resets the list and monitor cells to Cornsilk.
                        HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchCurrentColumn.Index).BackColor = Color.Cornsilk
                        If homePlayer.IsMonitored Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorCurrentColumn.Index).BackColor = Color.Cornsilk
                    End If

                    TickHomePlayerAlert(homePlayer)
                End If
            Catch ex As Exception
                If _homeLogTimerError Then LogModule.LogMessage(LogMessageType.TickHomeBenchPlayerError, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Colours the quarter-time, quarter-percent, match-time and match-percent cells against the
    ''' player's per-quarter and whole-match thresholds. Each cell is written in the field list or
    ''' the bench list depending on the player's status. Monitored players also get the matching
    ''' cell in the monitor list.
    ''' </summary>
    Private Sub TickHomePlayerAlert(ByVal homePlayer As MatchPlayer)
        If Me.InvokeRequired Then
            Me.Invoke(New _tickHomePlayerDelegate(AddressOf TickHomePlayerAlert), homePlayer)
        Else
            Try
                ' Quarter minutes are judged on field time in the current quarter, not on the
                ' current stint.
                If homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsMinutesAlert(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time) Then
                    If homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldQuarterColumn.Index).BackColor = AlertColour Else HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchQuarterColumn.Index).BackColor = AlertColour
                    If homePlayer.IsMonitored = True Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorQuarterColumn.Index).BackColor = AlertColour
                ElseIf homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsMinutesWarning(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time) Then
                    If homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldQuarterColumn.Index).BackColor = WarningColour Else HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchQuarterColumn.Index).BackColor = WarningColour
                    If homePlayer.IsMonitored = True Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorQuarterColumn.Index).BackColor = WarningColour
                End If

                ' AntiqueWhite is the neutral background for the quarter-percent cell when neither
                ' the alert nor the warning threshold is reached.
                Dim percentageColour As Color = Color.AntiqueWhite
                ' CalcPercent is called with False here and the result is handed to the threshold
                ' checks. The display cells elsewhere use the True form.
                If homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsPercentAlert(CalcPercent(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, False)) Then
                    percentageColour = AlertColour
                ElseIf homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsPercentWarning(CalcPercent(homePlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, False)) Then
                    percentageColour = WarningColour
                End If
                If homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldQuarterPercentColumn.Index).BackColor = percentageColour Else HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchQuarterPercentColumn.Index).BackColor = percentageColour
                If homePlayer.IsMonitored = True Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorQuarterPercentColumn.Index).BackColor = percentageColour

                ' Match-level thresholds come directly from Settings, not from a quarter's
                ' settings, and are tested against the player's MatchTime.
                If homePlayer.Settings.IsMinutesAlert(homePlayer.MatchTime) Then
                    If homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldMatchColumn.Index).BackColor = AlertColour Else HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchMatchColumn.Index).BackColor = AlertColour
                    If homePlayer.IsMonitored = True Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorMatchColumn.Index).BackColor = AlertColour
                ElseIf homePlayer.Settings.IsMinutesWarning(homePlayer.MatchTime) Then
                    If homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldMatchColumn.Index).BackColor = WarningColour Else HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchMatchColumn.Index).BackColor = WarningColour
                    If homePlayer.IsMonitored = True Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorMatchColumn.Index).BackColor = WarningColour
                End If

                ' LemonChiffon is the neutral background for the match-percent cell, kept separate
                ' from the quarter-percent neutral colour.
                percentageColour = Color.LemonChiffon
                If homePlayer.Settings.IsPercentAlert(CalcPercent(homePlayer.MatchTime, GlobalMatch.MatchTime, False)) Then
                    percentageColour = AlertColour
                ElseIf homePlayer.Settings.IsPercentWarning(CalcPercent(homePlayer.MatchTime, GlobalMatch.MatchTime, False)) Then
                    percentageColour = WarningColour
                End If

                If homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldMatchPercentColumn.Index).BackColor = percentageColour Else HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchMatchPercentColumn.Index).BackColor = percentageColour
                If homePlayer.IsMonitored Then HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorMatchPercentColumn.Index).BackColor = percentageColour
            Catch ex As Exception
                If _homeLogTimerError Then LogModule.LogMessage(LogMessageType.TickHomePlayerAlertError, ex.Message)
            End Try
        End If
    End Sub

#End Region

#Region " Away Match Tick "

    ''' <summary>
    ''' Runs one tick of the away team's aggregate figures: the last row of the away field list, the
    ''' running time of the latest event, and the quarter and match rows of both rotation lists. Any
    ''' exception skips the rest of this tick's updates and is logged only when _awayLogTimerError
    ''' is set.
    ''' </summary>
    Private Sub TickAwayTeam()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf TickAwayTeam))
        Else
            Try
                ' The last item of the field list receives the quarter and match clocks.
                With AwayFieldListView.Items.Item(AwayFieldListView.Items.Count - 1)
                    .SubItems(AwayFieldQuarterColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime, False)
                    .SubItems(AwayFieldMatchColumn.Index).Text = CalcMinutes(GlobalMatch.MatchTime, False)
                End With

                ' Only the latest event in the current quarter grows by a tick, so the open event
                ' accumulates its duration until another event is appended.
                With GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last
                    .Time += 1
                End With

                ' Rotation speed is recalculated and stored on the quarter before the rotation
                ' rows below read it.
                GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed = CalcRotationsSpeed("Away")

                ' Quarter rows are indexed CurrentQuarter - 1, so CurrentQuarter is treated as
                ' 1-based and quarter N sits in row N-1.
                AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime, False)
                AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsProjectedColumn.Index).Text = CalcAwayProjectedRotations()
                AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsSpeedColumn.Index).Text = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed.ToString("N1")
                AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsRateColumn.Index).Text = CalcRotationsRate(GlobalMatch.CurrentTime, GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations, True)

                AwayFieldRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayFieldRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime, False)

                ' The last row of the rotations list holds whole-match totals.
                AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.MatchTime, False)
                ' The match's projected rotations are the sum of rows 0 to 3, so this expects four
                ' quarter rows whose projected cells parse as integers. A cell that fails CInt
                ' throws, and the rest of this tick is skipped.
                AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsProjectedColumn.Index).Text = CInt(AwayRotationsListView.Items(0).SubItems(AwayRotationsProjectedColumn.Index).Text) + CInt(AwayRotationsListView.Items(1).SubItems(AwayRotationsProjectedColumn.Index).Text) + CInt(AwayRotationsListView.Items(2).SubItems(AwayRotationsProjectedColumn.Index).Text) + CInt(AwayRotationsListView.Items(3).SubItems(AwayRotationsProjectedColumn.Index).Text)
                AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsSpeedColumn.Index).Text = GlobalMatch.AwayTeam.MatchRotationSpeed.ToString("N1")
                AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsRateColumn.Index).Text = CalcRotationsRate(GlobalMatch.MatchTime, GlobalMatch.AwayTeam.MatchRotations, True)

                AwayFieldRotationsListView.Items(AwayFieldRotationsListView.Items.Count - 1).SubItems(AwayFieldRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.MatchTime, False)

                ' Drops goal-check rotations older than GoalCheckLength. For example, with a
                ' length of 30 and CurrentTime 100, a rotation at 65 (age 35) is removed and one
                ' at 80 (age 20) is kept.
                If GlobalSettings.Interchange.GoalCheckSystem = True Then
                    Do
                        For Each rotation As MatchTeamGoalRotation In _awayGoalRotationList
                            If GlobalMatch.CurrentTime - rotation.Time >= GlobalSettings.Interchange.GoalCheckLength Then
                                ' Removing inside For Each invalidates the enumerator, so after
                                ' each removal Continue Do restarts the scan from the start of the
                                ' list.
                                _awayGoalRotationList.Remove(rotation)
                                Continue Do
                            End If
                        Next
                        ' Reached only after a full pass removes nothing, which ends the pruning.
                        Exit Do
                    Loop
                End If
            Catch ex As Exception
                If _awayLogTimerError Then LogModule.LogMessage(LogMessageType.TickAwayTeamError, ex.Message)
            End Try
        End If
    End Sub

#End Region

#Region " Away Players Tick "

    ''' <summary>
    ''' Runs one tick for every away player, mirroring TickHomePlayers. It increments CurrentTime
    ''' and StatusTime before dispatching to the field or bench handler, then refreshes the field
    ''' button and monitor row. Unlike the home loop, it does not update a position button or call a
    ''' colour routine.
    ''' </summary>
    Private Sub TickAwayPlayers()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf TickAwayPlayers))
        Else
            For Each awayPlayer As MatchPlayer In GlobalMatch.AwayTeam.Players
                Try
                    awayPlayer.CurrentTime += 1
                    awayPlayer.StatusTime += 1

                    ' Dispatch happens after the increments, so the handlers see this tick's time.
                    ' Any status other than Field goes to the bench handler.
                    If awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then TickAwayFieldPlayer(awayPlayer) Else TickAwayBenchPlayer(awayPlayer)

                    awayFieldPlayerButton(awayPlayer.MatchID).Text = PlayerFieldButtonText(awayPlayer, DisplayNumberMenuItem.Checked)

                    If awayPlayer.IsMonitored Then
                        AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorCurrentColumn.Index).Text = CalcMinutes(awayPlayer.CurrentTime, False)
                        AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorQuarterPercentColumn.Index).Text = CalcPercent(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True)
                        AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorMatchPercentColumn.Index).Text = CalcPercent(awayPlayer.MatchTime, GlobalMatch.MatchTime, True)
                    End If
                Catch ex As Exception
                    ' The error is logged and the loop moves on to the next away player.
                    If _awayLogTimerError Then LogModule.LogMessage(LogMessageType.TickAwayPlayersError, ex.Message)
                End Try
            Next
        End If
    End Sub

#End Region

End Class
End Namespace

' Maintains the away team's side of the interchange form. It builds the per-quarter and match
' rotation rows, resets and closes each player's quarter state, and keeps the field, bench and
' monitor list views in step with each player's cached row index (FieldListID, BenchListID,
' MonitorListID). It also colours player buttons and rows by switch, injury and alert state. Each
' method re-enters itself on the UI thread through Invoke when InvokeRequired, and most log
' exceptions through LogMessage instead of rethrowing. EndAwayQuarter finds rows by position, so
' it depends on CreateAwayRotations having laid out four quarter rows followed by the match row,
' and the quarter methods depend on the Add methods having set each player's list index.
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits Form

#Region " GLOBAL VARIABLES "

#End Region

#Region " TEAM ROTATIONS "

    ''' <summary>
    ''' Appends one row per quarter (1 to 4) and then a final "Match" row to both rotation list
    ''' views. Quarter n ends up at row n-1 and the match row is last, which is the layout
    ''' EndAwayQuarter indexes into.
    ''' </summary>
    Private Sub CreateAwayRotations()

        ' When called off the UI thread, Invoke runs this same method synchronously on the thread
        ' that owns the controls, so the Else branch only ever touches controls on that thread.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf CreateAwayRotations))
        Else
            Try

                ' GlobalMatch.Quarter and AwayTeam.Quarter are indexed directly with 1 to 4 here,
                ' so quarter numbers are 1-based.
                For i As Integer = 1 To 4

                    ' The column order is: label, quarter minutes, rotations, projected rotations,
                    ' rotation speed and rotation rate. UseItemStyleForSubItems is False so the
                    ' per-subitem AliceBlue below is honoured; with the default True, the item's
                    ' own style would override the subitem colours.
                    Dim rotationsTotalItem As New ListViewItem(New String() {"Quarter " & i, CalcMinutes(GlobalMatch.Quarter(i).Time, False), GlobalMatch.AwayTeam.Quarter(i).Rotations, GlobalMatch.AwayTeam.Quarter(i).ProjectedRotations, GlobalMatch.AwayTeam.Quarter(i).RotationSpeed, CalcRotationsRate(GlobalMatch.Quarter(i).Time, GlobalMatch.AwayTeam.Quarter(i).Rotations, True)}) With {.UseItemStyleForSubItems = False}
                    With rotationsTotalItem
                        .SubItems(0).BackColor = Color.AliceBlue
                        .SubItems(AwayRotationsQuarterColumn.Index).BackColor = Color.AliceBlue
                    End With
                    AwayRotationsListView.Items.Add(rotationsTotalItem)

                    ' The field rotations list gets a compact three-column version of the same
                    ' row, labelled "Q1" to "Q4".
                    Dim fieldRotationsTotalItem As New ListViewItem(New String() {"Q" & i, CalcMinutes(GlobalMatch.Quarter(i).Time, False), GlobalMatch.AwayTeam.Quarter(i).Rotations}) With {.UseItemStyleForSubItems = False}
                    With fieldRotationsTotalItem
                        .SubItems(0).BackColor = Color.AliceBlue
                        .SubItems(AwayFieldRotationsQuarterColumn.Index).BackColor = Color.AliceBlue
                    End With
                    AwayFieldRotationsListView.Items.Add(fieldRotationsTotalItem)

                Next

                ' The match projection is asked for as of GlobalMatch.CurrentQuarter. This row
                ' keeps the default UseItemStyleForSubItems, so the item-level MidnightBlue/White
                ' colours the whole row.
                Dim rotationsMatchItem As New ListViewItem(New String() {"Match", CalcMinutes(GlobalMatch.MatchTime, False), GlobalMatch.AwayTeam.MatchRotations, GlobalMatch.AwayTeam.MatchProjectedRotations(GlobalMatch.CurrentQuarter), GlobalMatch.AwayTeam.MatchRotationSpeed, CalcRotationsRate(GlobalMatch.MatchTime, GlobalMatch.AwayTeam.MatchRotations, True)}) With {.BackColor = Color.MidnightBlue, .ForeColor = Color.White}
                AwayRotationsListView.Items.Add(rotationsMatchItem)

                Dim fieldRotationsMatchItem As New ListViewItem(New String() {"M", CalcMinutes(GlobalMatch.MatchTime, False), GlobalMatch.AwayTeam.MatchRotations}) With {.BackColor = Color.MidnightBlue, .ForeColor = Color.White}
                AwayFieldRotationsListView.Items.Add(fieldRotationsMatchItem)

            Catch ex As Exception
                ' The exception is only logged, so a failure partway through can leave the lists
                ' with only some of their rows.
                LogMessage(111, ex.Message)
            End Try

        End If

    End Sub

#End Region

#Region " QUARTER VARIABLES "

    ''' <summary>
    ''' Prepares the away team for the quarter given by GlobalMatch.CurrentQuarter, so that value
    ''' must already point at the new quarter. It adds a fresh MatchTeamEvent, empties the goal
    ''' rotation list, resets each player's quarter columns and timers, snapshots the starting bench
    ''' and starts a timeline entry per player.
    ''' </summary>
    Private Sub StartAwayQuarter()

        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf StartAwayQuarter))
        Else
            Try
                ' Update team rotations
                GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)

                ' Clear current array list
                _awayGoalRotationList.Clear()

                ' Update player listviews and arraylists
                For Each awayPlayer As MatchPlayer In GlobalMatch.AwayTeam.Players
                    ' Field players show a zero quarter time, a blank bench time and 100% of the
                    ' quarter; bench and substitute players show the mirror image. A player with
                    ' any other status skips the list updates but still has its timers reset
                    ' below.
                    Select Case awayPlayer.Status
                        Case MatchPlayer.MatchPlayerStatus.Field
                            ' These writes rely on FieldListID and BenchListID being current, as
                            ' kept by the Add and Remove list-view methods.
                            AwayFieldListView.Items.Item(awayPlayer.FieldListID).SubItems(AwayFieldQuarterColumn.Index).Text = "00:00"
                            AwayFieldListView.Items.Item(awayPlayer.FieldListID).SubItems(AwayFieldBenchColumn.Index).Text = String.Empty
                            AwayFieldListView.Items.Item(awayPlayer.FieldListID).SubItems(AwayFieldQuarterPercentColumn.Index).Text = "100%"
                        Case MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute
                            AwayBenchListView.Items.Item(awayPlayer.BenchListID).SubItems(AwayBenchQuarterColumn.Index).Text = String.Empty
                            AwayBenchListView.Items.Item(awayPlayer.BenchListID).SubItems(AwayBenchBenchColumn.Index).Text = "00:00"
                            AwayBenchListView.Items.Item(awayPlayer.BenchListID).SubItems(AwayBenchQuarterPercentColumn.Index).Text = "0%"
                            ' Every bench or substitute player at quarter start is recorded in the
                            ' quarter's StartingBench, alongside the EndingBench built in
                            ' EndAwayQuarter.
                            GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).StartingBench.Add(GetMatchPlayerExtended(awayPlayer))
                    End Select
                    ' Both timers restart from 0 for every player. The alert tests in
                    ' SetAwayPlayerColours read CurrentTime, so alerts count from the start of
                    ' each quarter.
                    awayPlayer.CurrentTime = 0
                    awayPlayer.StatusTime = 0
                    CreatePlayerTimeline(awayPlayer, awayPlayer.Status)
                Next

            Catch ex As Exception
                LogMessage(112, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Closes the current quarter. It ends each player's timeline, refreshes colours, records the
    ''' ending bench, drops any pending switch selections, and freezes the quarter's projected
    ''' rotations at the actual count.
    ''' </summary>
    Private Sub EndAwayQuarter()

        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf EndAwayQuarter))
        Else
            Try

                For Each awayPlayer In GlobalMatch.AwayTeam.Players
                    UpdatePlayerTimeline(awayPlayer)
                    SetAwayPlayerColours(awayPlayer)
                    ' The test Status > Field treats every status ordered after Field as off the
                    ' ground. The same comparison is used when renumbering bench rows.
                    If awayPlayer.Status > MatchPlayer.MatchPlayerStatus.Field Then GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).EndingBench.Add(GetMatchPlayerExtended(awayPlayer))
                Next

                GlobalMatch.AwayTeam.FieldSwitchList.Clear()
                GlobalMatch.AwayTeam.BenchSwitchList.Clear()
                ' -1 marks that no field or substitute player is selected for a switch.
                GlobalMatch.AwayTeam.FieldSwitchID = -1
                GlobalMatch.AwayTeam.SubstituteSwitchID = -1

                ' Once a quarter is over, its projection equals its actual rotations. For example,
                ' 18 rotations in quarter 2 sets ProjectedRotations to 18.
                GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).ProjectedRotations = GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                ' Row CurrentQuarter - 1 is the quarter's row, so quarter 3 updates row 2.
                ' Items.Count - 1 is the trailing Match row, whose projection is recomputed for
                ' the current quarter.
                AwayRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(AwayRotationsProjectedColumn.Index).Text = CStr(GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).ProjectedRotations)
                AwayRotationsListView.Items(AwayRotationsListView.Items.Count - 1).SubItems(AwayRotationsProjectedColumn.Index).Text = CStr(GlobalMatch.AwayTeam.MatchProjectedRotations(GlobalMatch.CurrentQuarter))

            Catch ex As Exception
                LogMessage(113, ex.Message)
            End Try
        End If

    End Sub

#End Region

#Region " PLAYER LISTS "

    ''' <summary>
    ''' Toggles monitoring of a player. Matching IsMonitored against the constant removing means an
    ''' unmonitored player is added and a monitored one is removed. The monitor panel is expanded
    ''' here whenever MonitorCount is above zero, and it is collapsed by
    ''' RemoveAwayPlayerFromMonitorListView when that list empties.
    ''' </summary>
    Private Sub MonitorAwayPlayer(ByRef player As MatchPlayer)

        Const removing As Boolean = True

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf MonitorAwayPlayer), player)
        Else
            Try
                Select Case player.IsMonitored
                    Case Not removing
                        player.IsMonitored = True
                        AddAwayPlayerToMonitorListView(player)
                        AwaySplitContainer2.Panel2Collapsed = Not (GlobalMatch.AwayTeam.MonitorCount > 0)
                    Case removing
                        player.IsMonitored = False
                        RemoveAwayPlayerFromMonitorListView(player)
                End Select
                ' Colours are reapplied after the toggle so a newly added monitor row picks up the
                ' player's current colours.
                SetAwayPlayerColours(player)
            Catch ex As Exception
                LogMessage(114, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Appends the player's row, stores that row's position as FieldListID, counts the player in
    ''' _awayFieldCount (reset to 0 by RecreateAwayPlayers), and then sorts the field list.
    ''' </summary>
    Private Sub AddAwayPlayerToFieldListView(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf AddAwayPlayerToFieldListView), player)
        Else
            Try
                AwayFieldListView.Items.Add(GetPlayerListViewItem(player))

                player.FieldListID = AwayFieldListView.Items.Count - 1
                _awayFieldCount += 1
                SortAwayFieldListView()
            Catch ex As Exception
                LogMessage(115, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Removes the player's field row and then closes the gap in the cached indices. Every field
    ''' player whose FieldListID was above the removed one moves down by one; for example, removing
    ''' row 2 turns rows 3 and 4 into 2 and 3. There is no Try here, so an error reaches the caller.
    ''' </summary>
    Private Sub RemoveAwayPlayerFromFieldListView(player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerValDelegate(AddressOf RemoveAwayPlayerFromFieldListView), player)
        Else
            AwayFieldListView.Items(player.FieldListID).Remove()
            _awayFieldCount -= 1
            For Each awayPlayer In GlobalMatch.AwayTeam.Players
                ' The removed player's own FieldListID is not greater than itself, so it is left
                ' unchanged.
                If awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field And awayPlayer.FieldListID > player.FieldListID Then
                    awayPlayer.FieldListID -= 1
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the field list: append, record BenchListID from the new row's position, then
    ''' sort. No count is kept for the bench.
    ''' </summary>
    Private Sub AddAwayPlayerToBenchListView(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf AddAwayPlayerToBenchListView), player)
        Else
            Try
                AwayBenchListView.Items.Add(GetPlayerListViewItem(player))
                player.BenchListID = AwayBenchListView.Items.Count - 1
                SortAwayBenchListView()
            Catch ex As Exception
                LogMessage(116, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Removes the bench row and shifts down the BenchListID of every off-field player whose row
    ''' came after it. Players are picked with the same Status &gt; Field test used in
    ''' EndAwayQuarter.
    ''' </summary>
    Private Sub RemoveAwayPlayerFromBenchListView(player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerValDelegate(AddressOf RemoveAwayPlayerFromBenchListView), player)
        Else
            AwayBenchListView.Items(player.BenchListID).Remove()
            For Each awayPlayer In GlobalMatch.AwayTeam.Players
                If awayPlayer.Status > MatchPlayer.MatchPlayerStatus.Field And awayPlayer.BenchListID > player.BenchListID Then
                    awayPlayer.BenchListID -= 1
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Records the new monitor row's position as MonitorListID. SetAwayPlayerColours and
    ''' RemoveAwayPlayerAlert later use that value to reach this row.
    ''' </summary>
    Private Sub AddAwayPlayerToMonitorListView(ByRef player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerRefDelegate(AddressOf AddAwayPlayerToMonitorListView), player)
        Else
            Try
                AwayMonitorListView.Items.Add(GetPlayerListViewItem(player))
                player.MonitorListID = AwayMonitorListView.Items.Count - 1
            Catch ex As Exception
                LogMessage(117, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Deletes the monitor row. When the list becomes empty it only collapses the panel, since
    ''' there are no other indices to shift; otherwise each monitored player after the removed row
    ''' moves down one, so rows 1 and 2 become 0 and 1 when row 0 goes.
    ''' </summary>
    Private Sub RemoveAwayPlayerFromMonitorListView(player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerValDelegate(AddressOf RemoveAwayPlayerFromMonitorListView), player)
        Else
            AwayMonitorListView.Items(player.MonitorListID).Remove()
            If AwayMonitorListView.Items.Count = 0 Then
                AwaySplitContainer2.Panel2Collapsed = True
            Else
                For Each awayPlayer In GlobalMatch.AwayTeam.Players
                    If awayPlayer.IsMonitored And awayPlayer.MonitorListID > player.MonitorListID Then
                        awayPlayer.MonitorListID -= 1
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends a summary row to the field list. Its nine columns carry the current time at position
    ''' 3, the match time at position 6 and the match rotations at position 8, with blanks
    ''' elsewhere, and the whole row is coloured MidnightBlue/White.
    ''' </summary>
    Private Sub AddAwayTotalToFieldListView()

        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf AddAwayTotalToFieldListView))
        Else
            Dim totalItem As New ListViewItem(New String() {"", "", "", CalcMinutes(GlobalMatch.CurrentTime, False), "", "", CalcMinutes(GlobalMatch.MatchTime, False), "", GlobalMatch.AwayTeam.MatchRotations}) With {.BackColor = Color.MidnightBlue, .ForeColor = Color.White}
            AwayFieldListView.Items.Add(totalItem)
        End If

    End Sub

    ''' <summary>
    ''' Chooses one background/foreground pair and an optional icon per player, then applies them to
    ''' both buttons and to the player's rows. Precedence is: a switch highlight (only when
    ''' displaySwitch is True); otherwise injury state; otherwise bench or substitute colours, which
    ''' can then be overridden by alert colours. An uninjured field player with no alert keeps the
    ''' AliceBlue/Black defaults.
    ''' </summary>
    Private Sub SetAwayPlayerColours(awayPlayer As MatchPlayer, Optional displaySwitch As Boolean = True)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerColourDelegate(AddressOf SetAwayPlayerColours), awayPlayer, displaySwitch)
        Else
            Try
                Dim BackgroundColour As Color = Color.AliceBlue
                Dim ForegroundColour As Color = Color.Black
                Dim ImageResource As Image = Nothing

                ' A player counts as selected for a switch if it is the team's FieldSwitchID or
                ' appears in the form's _awayFieldSwitchList.
                If (GlobalMatch.AwayTeam.FieldSwitchID = awayPlayer.MatchID Or _awayFieldSwitchList.Contains(awayPlayer.MatchID)) And displaySwitch Then
                    ' Switch player
                    BackgroundColour = SwitchColour
                    ForegroundColour = SwitchForeColour

                    ' An injured player selected for a switch still shows the injury icon, even
                    ' though the switch colours win.
                    If awayPlayer.InjuryStatus > MatchPlayerInjuryStatus.Unassigned Then ImageResource = My.Resources.InjuredIcon
                Else
                    ' Colour code players
                    Select Case awayPlayer.InjuryStatus
                        Case MatchPlayerInjuryStatus.Unassigned
                            ' Field and bench players
                            Select Case awayPlayer.Status
                                Case MatchPlayer.MatchPlayerStatus.Bench
                                    BackgroundColour = BenchColour
                                    ForegroundColour = BenchForeColour
                                Case MatchPlayer.MatchPlayerStatus.Substitute
                                    If awayPlayer.IsSubstituted Then
                                        BackgroundColour = SubstitutedColour
                                        ForegroundColour = SubstitutedForeColour
                                    Else
                                        BackgroundColour = SubstituteColour
                                        ForegroundColour = SubstituteForeColour
                                    End If
                            End Select
                            ' Alert colours apply only once a quarter has started (CurrentQuarter
                            ' > 0) and only when alerts are enabled both globally and for this
                            ' player.
                            If GlobalMatch.CurrentQuarter > 0 And Not awayPlayer.Settings.DisableAlerts And GlobalSettings.Interchange.AlertSystem Then
                                ' A manual alert wins first. Then come the field alert and field
                                ' warning thresholds for field players, and then ready-to-go for
                                ' bench players, each tested against the player's CurrentTime in
                                ' this quarter's settings.
                                If awayPlayer.AlertStatus = SystemAlert.ManualAlert Then
                                    BackgroundColour = AlertColour
                                    ForegroundColour = AlertForeColour
                                ElseIf awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field And awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsFieldAlert(awayPlayer.CurrentTime) Then
                                    BackgroundColour = AlertColour
                                    ForegroundColour = AlertForeColour
                                ElseIf awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field And awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsFieldWarning(awayPlayer.CurrentTime) Then
                                    BackgroundColour = WarningColour
                                    ForegroundColour = WarningForeColour
                                ElseIf awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Bench And awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsReadyToGo(awayPlayer.CurrentTime) Then
                                    BackgroundColour = ReadyToGoColour
                                    ForegroundColour = ReadyToGoForeColour
                                End If
                            End If
                        Case MatchPlayerInjuryStatus.Assessing
                            BackgroundColour = AssessingColour
                            ForegroundColour = AssessingForeColour
                            ImageResource = My.Resources.InjuredIcon
                        Case MatchPlayerInjuryStatus.Injured
                            BackgroundColour = InjuryColour
                            ForegroundColour = InjuryForeColour
                            ImageResource = My.Resources.InjuredIcon
                        Case MatchPlayerInjuryStatus.Iced
                            BackgroundColour = IcedColour
                            ForegroundColour = IcedForeColour
                            ImageResource = My.Resources.InjuredIcon
                    End Select
                End If

                'Get/set field lists buttons
                awayPlayerButton(awayPlayer.MatchID).BackColor = BackgroundColour
                awayPlayerButton(awayPlayer.MatchID).ForeColor = ForegroundColour
                awayPlayerButton(awayPlayer.MatchID).Image = ImageResource
                ' On the field button, the default AliceBlue background becomes black with white
                ' text unless InvertFieldColours is set. Any state colour other than AliceBlue is
                ' copied across unchanged.
                If BackgroundColour = Color.AliceBlue And Not GlobalSettings.Interchange.InvertFieldColours Then
                    awayFieldPlayerButton(awayPlayer.MatchID).BackColor = Color.Black
                    awayFieldPlayerButton(awayPlayer.MatchID).ForeColor = Color.White
                Else
                    awayFieldPlayerButton(awayPlayer.MatchID).BackColor = BackgroundColour
                    awayFieldPlayerButton(awayPlayer.MatchID).ForeColor = ForegroundColour
                End If
                awayFieldPlayerButton(awayPlayer.MatchID).Image = ImageResource

                'Set field lists
                Select Case awayPlayer.Status
                    Case MatchPlayer.MatchPlayerStatus.Field
                        ' Only the number and name cells take the state colours. The time and
                        ' percentage cells keep their own backgrounds, which RemoveAwayPlayerAlert
                        ' restores.
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldNumberColumn.Index).BackColor = BackgroundColour
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldNumberColumn.Index).ForeColor = ForegroundColour
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldNameColumn.Index).BackColor = BackgroundColour
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldNameColumn.Index).ForeColor = ForegroundColour
                    Case MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute
                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchNumberColumn.Index).BackColor = BackgroundColour
                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchNumberColumn.Index).ForeColor = ForegroundColour
                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchNameColumn.Index).BackColor = BackgroundColour
                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchNameColumn.Index).ForeColor = ForegroundColour
                End Select
                ' The monitor row is coloured only when IsMonitored is set, because MonitorListID
                ' is only meaningful then.
                If awayPlayer.IsMonitored Then
                    AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorNumberColumn.Index).BackColor = BackgroundColour
                    AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorNumberColumn.Index).ForeColor = ForegroundColour
                    AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorNameColumn.Index).BackColor = BackgroundColour
                    AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorNameColumn.Index).ForeColor = ForegroundColour
                End If

                ' Set rotation button
                Dim borderSize As Integer = 1
                Dim borderColour As Color = Color.Black
                ' A player's rotation colour becomes a 5-pixel border only when it is not
                ' Transparent, not the one excluded ARGB value and not named "0". Any of those
                ' leaves the 1-pixel black border.
                If awayPlayer.Settings.RotationColour <> Color.Transparent And awayPlayer.Settings.RotationColour.ToArgb <> -984833 And awayPlayer.Settings.RotationColour.Name <> "0" Then
                    borderSize = 5
                    borderColour = awayPlayer.Settings.RotationColour
                End If
                ' Both the player's button and its field button get the same border, so they stay
                ' visually matched.
                awayPlayerButton(awayPlayer.MatchID).FlatAppearance.BorderSize = borderSize
                awayPlayerButton(awayPlayer.MatchID).FlatAppearance.BorderColor = borderColour
                awayFieldPlayerButton(awayPlayer.MatchID).FlatAppearance.BorderSize = borderSize
                awayFieldPlayerButton(awayPlayer.MatchID).FlatAppearance.BorderColor = borderColour
            Catch ex As Exception
                LogMessage(118, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Puts the time and percentage cells back to their resting backgrounds: Cornsilk for current,
    ''' Transparent for quarter and match, AntiqueWhite for quarter % and LemonChiffon for match %.
    ''' This is done on the monitor row if there is one and on the player's field or bench row.
    ''' </summary>
    Private Sub RemoveAwayPlayerAlert(player As MatchPlayer)

        If Me.InvokeRequired Then
            Me.Invoke(New _playerValDelegate(AddressOf RemoveAwayPlayerAlert), player)
        Else
            If player.IsMonitored Then
                AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorCurrentColumn.Index).BackColor = Color.Cornsilk
                AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorQuarterColumn.Index).BackColor = Color.Transparent
                AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorQuarterPercentColumn.Index).BackColor = Color.AntiqueWhite
                AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorMatchColumn.Index).BackColor = Color.Transparent
                AwayMonitorListView.Items(player.MonitorListID).SubItems(AwayMonitorMatchPercentColumn.Index).BackColor = Color.LemonChiffon
            End If
            ' Players whose status is neither field, bench nor substitute have no field or bench
            ' row to reset.
            Select Case player.Status
                Case MatchPlayer.MatchPlayerStatus.Field
                    AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldCurrentColumn.Index).BackColor = Color.Cornsilk
                    AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldQuarterColumn.Index).BackColor = Color.Transparent
                    AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldQuarterPercentColumn.Index).BackColor = Color.AntiqueWhite
                    AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldMatchColumn.Index).BackColor = Color.Transparent
                    AwayFieldListView.Items(player.FieldListID).SubItems(AwayFieldMatchPercentColumn.Index).BackColor = Color.LemonChiffon
                Case MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute
                    AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchCurrentColumn.Index).BackColor = Color.Cornsilk
                    AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchQuarterColumn.Index).BackColor = Color.Transparent
                    AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchQuarterPercentColumn.Index).BackColor = Color.AntiqueWhite
                    AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchMatchColumn.Index).BackColor = Color.Transparent
                    AwayBenchListView.Items(player.BenchListID).SubItems(AwayBenchMatchPercentColumn.Index).BackColor = Color.LemonChiffon
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the away players only when GlobalMatch.RecordOppositionInterchange is set. It
    ''' empties all three lists and removes the control at index 1 of AwayTableLayoutPanel2. Adding
    ''' the rotation buttons and the field rotations list to the field panels moves them there,
    ''' since a control added to another Controls collection leaves its previous parent.
    ''' </summary>
    Private Sub RecreateAwayPlayers()

        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf RecreateAwayPlayers))
        Else
            Try
                If GlobalMatch.RecordOppositionInterchange Then
                    AwayFieldListView.Items.Clear()
                    AwayBenchListView.Items.Clear()
                    AwayMonitorListView.Items.Clear()
                    AwayTableLayoutPanel2.Controls.RemoveAt(1)
                    FieldFieldPanel.Controls.Add(AwayRotationConfirmButton)
                    FieldFieldPanel.Controls.Add(AwayRotationClearButton)
                    FieldAwayBenchPanel.Controls.Add(AwayFieldRotationsListView)

                    ' The count must be zeroed before CreateAwayPlayers, so that adding players
                    ' through AddAwayPlayerToFieldListView counts from nothing.
                    _awayFieldCount = 0

                    CreateAwayPlayers()

                    SortAwayFieldBenchPlayers()
                End If
            Catch ex As Exception
                LogMessage(120, ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Moves the home player's field button to the player's stored FieldLocation. BringToFront
    ''' makes it draw above any buttons it overlaps.
    ''' </summary>
    Private Sub SetHomePlayerControlLocation(player As MatchPlayer)
        If Me.InvokeRequired Then
            Me.Invoke(New _playerValDelegate(AddressOf SetHomePlayerControlLocation), player)
        Else
            Try
                homeFieldPlayerButton(player.MatchID).Location = player.FieldLocation
                homeFieldPlayerButton(player.MatchID).BringToFront()
            Catch ex As Exception
                LogMessage(121, ex.Message)
            End Try
        End If

    End Sub
#End Region


End Class
End Namespace

' Moves a home player into the substitute role, from the field or the bench, and reverses that
' move, recording timeline entries and rotation counts while the match is in progress. It also
' lays out the home bench and reserve buttons, and handles left-clicks on away player buttons.
' Away clicks either open the player's report at full time or drive a selection held in
' GlobalMatch.AwayTeam.FieldSwitchID (-1 means nothing selected) and _awayFieldSwitchList. Methods
' that touch controls re-enter themselves on the UI thread through Invoke when called from another
' thread, and each logs failures under its own numeric code.
Imports LanmeRel.Data
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form


#Region "Form Declarations"

#End Region

#Region "Home Players"

    ''' <summary>
    ''' Moves the player's field button onto the home bench panel, and during play closes the
    ''' current timeline entries, opens substitute entries and counts one rotation. The button,
    ''' timeline and list rows are all looked up by player.MatchID.
    ''' </summary>
    Private Sub DoHomePlayerToSubstituteFromField(ByRef player As MatchPlayer)
        ' When called off the UI thread, the same method is re-run on the UI thread through
        ' Invoke, and the call blocks until it returns.
        If InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf DoHomePlayerToSubstituteFromField)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                FieldFieldPanel.Controls.Remove(homeFieldPlayerButton(player.MatchID))
                FieldHomeBenchPanel.Controls.Add(homeFieldPlayerButton(player.MatchID))
                ' The button height follows the main panel's width: a 1000-pixel-wide main panel
                ' gives 44-pixel-tall buttons, and the width leaves 10 pixels of the bench panel
                ' free.
                homeFieldPlayerButton(player.MatchID).Size = New Size(FieldHomeBenchPanel.Width - 10, FieldMainPanel.Width * 0.044)
                If GlobalMatch.InProgress Then
                    ' The update calls run while CurrentTime and StatusTime still hold their
                    ' values from before this substitution. The create calls start the new entries
                    ' before the times are zeroed below.
                    UpdatePlayerTimeline(player)
                    UpdateHomeTimeline(player)
                    CreatePlayerTimeline(player, TimelineEventValue.OnSubstitute)
                    CreateHomeTimeline(player, MatchTeamTimeline.TimelineTypes.InjuryOut)
                    'Then we have to deduct the total time played before being subbed off. Set the time back to 0.
                    player.CurrentTime = 0
                    ' Resetting StatusTime here means the substitute time is counted from this
                    ' moment.
                    player.StatusTime = 0
                    'We have to add the rotation to the player quarter.
                    player.Quarter(GlobalMatch.CurrentQuarter).Rotations += 1
                    'We have to add the rotation to the player team quarter.
                    GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations += 1
                    'We have to add the rotation to the player team quarter.
                    GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations += 1

                    'We have to add the rotations to the field rotations list. Draws from HomeBenchList.
                    HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldRotationsColumn.Index).Text = player.MatchRotations
                    If player.IsMonitored Then HomeMonitorListView.Items(player.MonitorListID).SubItems(HomeMonitorRotationsColumn.Index).Text = player.MatchRotations
                    ' Rotation rows are indexed by quarter minus one, so quarter 1 writes row 0.
                    HomeRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomeRotationsCountColumn.Index).Text = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    ' The quarter and match counters are pushed to every rotations view and label,
                    ' so all of them show the same totals after the increments above.
                    HomePositionRotationsQuarterCountLabel.Text = "Rotations: " & GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    HomePositionRotationsMatchCountLabel.Text = "Rotations: " & GlobalMatch.HomeTeam.MatchRotations
                    FieldRotationCountQuarterLabel.Text = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    ' Recentres the label inside its panel after its text changed: a 100-pixel
                    ' panel with a 20-pixel label gives Left = 40.
                    FieldRotationCountQuarterLabel.Left = (FieldRotationCountQuarterPanel.Width - FieldRotationCountQuarterLabel.Width) / 2
                    FieldRotationCountMatchLabel.Text = GlobalMatch.HomeTeam.MatchRotations
                    FieldRotationCountMatchLabel.Left = (FieldRotationCountMatchPanel.Width - FieldRotationCountMatchLabel.Width) / 2

                    ' The last row of each rotations list view receives the match total, unlike
                    ' the per-quarter rows written above.
                    HomeRotationsListView.Items(HomeRotationsListView.Items.Count - 1).SubItems(HomeRotationsCountColumn.Index).Text = GlobalMatch.HomeTeam.MatchRotations
                    HomeFieldListView.Items(HomeFieldListView.Items.Count - 1).SubItems(HomeFieldRotationsColumn.Index).Text = GlobalMatch.HomeTeam.MatchRotations
                    HomeFieldRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomeFieldRotationsCountColumn.Index).Text = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    HomeFieldRotationsListView.Items(HomeFieldRotationsListView.Items.Count - 1).SubItems(HomeFieldRotationsCountColumn.Index).Text = GlobalMatch.HomeTeam.MatchRotations
                    HomePositionRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomePositionRotationsCountColumn.Index).Text = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations
                    HomePositionRotationsListView.Items(HomePositionRotationsListView.Items.Count - 1).SubItems(HomePositionRotationsCountColumn.Index).Text = GlobalMatch.HomeTeam.MatchRotations

                    ' Alert is tested before warning, and a threshold of 0 disables that level.
                    ' With QuarterWarning 5 and QuarterAlert 8, 6 rotations show the warning
                    ' colour and 8 show the alert colour.
                    If GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations >= GlobalSettings.Interchange.QuarterAlert And GlobalSettings.Interchange.QuarterAlert > 0 Then
                        FieldRotationCountQuarterPanel.BackColor = ColourModule.AlertColour
                        FieldRotationCountQuarterPanel.ForeColor = ColourModule.AlertForeColour
                    ElseIf GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations >= GlobalSettings.Interchange.QuarterWarning And GlobalSettings.Interchange.QuarterWarning > 0 Then
                        FieldRotationCountQuarterPanel.BackColor = ColourModule.WarningColour
                        FieldRotationCountQuarterPanel.ForeColor = ColourModule.WarningForeColour
                    Else
                        FieldRotationCountQuarterPanel.BackColor = Color.LightGreen
                        FieldRotationCountQuarterPanel.ForeColor = Color.Black
                    End If

                    ' The match counter uses the same two-level rule, with its own MatchWarning
                    ' and MatchAlert thresholds.
                    If GlobalMatch.HomeTeam.MatchRotations >= GlobalSettings.Interchange.MatchAlert And GlobalSettings.Interchange.MatchAlert > 0 Then
                        FieldRotationCountMatchPanel.BackColor = ColourModule.AlertColour
                        FieldRotationCountMatchPanel.ForeColor = ColourModule.AlertForeColour
                    ElseIf GlobalMatch.HomeTeam.MatchRotations >= GlobalSettings.Interchange.MatchWarning And GlobalSettings.Interchange.MatchWarning > 0 Then
                        FieldRotationCountMatchPanel.BackColor = ColourModule.WarningColour
                        FieldRotationCountMatchPanel.ForeColor = ColourModule.WarningForeColour
                    Else
                        FieldRotationCountMatchPanel.BackColor = Color.LightGreen
                        FieldRotationCountMatchPanel.ForeColor = Color.Black
                    End If

                End If
            Catch ex As Exception
                ' If any lookup fails, for example Events.Last on an empty event list, the error
                ' is logged. Increments made before the failure stay applied.
                LogMessage(146, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' From the bench, no button moves and no rotation is counted. Only the timelines change, and
    ''' only during play.
    ''' </summary>
    Private Sub DoHomePlayerToSubstituteFromBench(ByRef player As MatchPlayer)
        Try
            ' Outside play the player is left untouched here, including StatusTime.
            If GlobalMatch.InProgress Then
                UpdatePlayerTimeline(player)
                UpdateHomeTimeline(player)
                'Create a new current time negative of quarter.
                CreatePlayerTimeline(player, TimelineEventValue.OnSubstitute)
                CreateHomeTimeline(player, MatchTeamTimeline.TimelineTypes.InjuryOut)
                'This statement remains the same no matter if being subbed off the bench or not.
                player.StatusTime = 0
            End If
        Catch ex As Exception
            LogMessage(147, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Undoes a substitution by dispatching on the player's current status, then forcing Substitute
    ''' status. A player who is already a substitute falls through to the common steps only.
    ''' </summary>
    Private Sub UndoHomePlayerToSubstitute(ByRef player As MatchPlayer)
        If InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf UndoHomePlayerToSubstitute)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                Select Case player.Status
                    Case MatchPlayer.MatchPlayerStatus.Field
                        UndoHomePlayerToSubstituteFromField(player)
                    Case MatchPlayer.MatchPlayerStatus.Bench
                        UndoHomePlayerToSubstituteFromBench(player)
                    Case MatchPlayer.MatchPlayerStatus.Substitute
                End Select
                ' These common steps run after whichever branch was taken, so the bench row always
                ' shows the player's current time in minutes afterwards.
                player.Status = MatchPlayer.MatchPlayerStatus.Substitute
                player.IsSubstituted = False
                HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchCurrentColumn.Index).Text = CalculationsModule.CalcMinutes(player.CurrentTime)
            Catch ex As Exception
                LogMessage(149, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Puts the field button back on the home bench panel with the same sizing rule used when
    ''' substituting from the field. No timeline or rotation values change here.
    ''' </summary>
    Private Sub UndoHomePlayerToSubstituteFromField(ByRef player As MatchPlayer)
        If InvokeRequired Then
            Dim d As New _playerRefDelegate(AddressOf UndoHomePlayerToSubstituteFromField)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                FieldFieldPanel.Controls.Remove(homeFieldPlayerButton(player.MatchID))
                FieldHomeBenchPanel.Controls.Add(homeFieldPlayerButton(player.MatchID))
                homeFieldPlayerButton(player.MatchID).Size = New Size(FieldHomeBenchPanel.Width - 10, FieldMainPanel.Width * 0.044)
            Catch ex As Exception
                LogMessage(150, ex.Message)
            End Try
        End If
    End Sub

    Private Sub UndoHomePlayerToSubstituteFromBench(ByRef player As MatchPlayer)
        Try
        Catch ex As Exception
            LogMessage(151, ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the home bench layout. Uninjured bench players are stacked from the top in
    ''' descending order of CurrentTime. Substitutes and injured or iced bench players are stacked
    ''' upward from just above HomeFieldRotationsListView.
    ''' </summary>
    Private Sub SortHomeFieldBenchPlayers()
        If InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SortHomeFieldBenchPlayers))
        Else
            Try
                'We need to get all the players currently on the bench and create a new list for them.
                If homeFieldPlayerButton(0) IsNot Nothing Then
                    Dim reservePlayers As New List(Of MatchPlayer)
                    Dim benchPlayers As New List(Of MatchPlayer)
                    'We need to get all the players currently off the field and create a new list for them.
                    For Each player In GlobalMatch.HomeTeam.Players
                        ' Status 2 players and injured Status 1 players (InjuryStatus 2 or 3) go
                        ' to reservePlayers. Other Status 1 players go to benchPlayers. Status 0
                        ' players are not repositioned here.
                        If player.Status = MatchPlayer.MatchPlayerStatus.Substitute Or (player.Status = MatchPlayer.MatchPlayerStatus.Bench And (player.InjuryStatus = MatchPlayerInjuryStatus.Injured Or player.InjuryStatus = MatchPlayerInjuryStatus.Iced)) Then
                            reservePlayers.Add(player)
                        ElseIf player.Status = MatchPlayer.MatchPlayerStatus.Bench Then
                            benchPlayers.Add(player)
                        End If
                    Next
                    'Now sort the players in the list based on their current time on the bench.
                    Dim maxI As Long = benchPlayers.Count - 1
                    Dim i As Long
                    Dim j As Long
                    Dim tempPlayer As MatchPlayer

                    ' A bubble sort in descending order of CurrentTime. Times 30, 90, 60 become
                    ' 90, 30, 60 and then 90, 60, 30 in the first pass. For an empty or one-item
                    ' list, maxI is -1 or 0 and no pass runs.
                    For i = 0 To maxI - 1
                        For j = 0 To maxI - i - 1
                            If benchPlayers(j).CurrentTime < benchPlayers(j + 1).CurrentTime Then
                                tempPlayer = benchPlayers(j)
                                benchPlayers(j) = benchPlayers(j + 1)
                                benchPlayers(j + 1) = tempPlayer
                            End If
                        Next
                    Next
                    ' The first bench button sits 3 pixels from the top, and each following button
                    ' is placed directly below the previous one by adding the button's height.
                    Dim fieldTop As Integer = 3

                    For Each player In benchPlayers
                        ' The matching team player is looked up by MatchID so the location is set
                        ' on the object held in the team's player list.
                        For Each tmpPlayer In GlobalMatch.HomeTeam.Players
                            If player.MatchID = tmpPlayer.MatchID Then
                                tmpPlayer.FieldLocation = New Point(4, fieldTop)
                                SetHomePlayerControlLocation(tmpPlayer)
                                fieldTop += homeFieldPlayerButton(player.MatchID).Height
                                Exit For
                            End If
                        Next
                    Next
                    'When then loop through the list and set the new location of them to the buttons.
                    Dim benchTop As Integer = HomeFieldRotationsListView.Top - 3

                    For Each player In reservePlayers
                        benchTop -= homeFieldPlayerButton(player.MatchID).Height
                        player.FieldLocation = New Point(4, benchTop)
                        SetHomePlayerControlLocation(player)
                    Next
                End If
            Catch ex As Exception
                LogMessage(156, ex.Message)
            End Try
        End If
    End Sub

#Region "Away Players"

    ''' <summary>
    ''' Places the away button at the player's stored FieldLocation and brings it above overlapping
    ''' controls.
    ''' </summary>
    Private Sub SetAwayPlayerControlLocation(ByVal player As MatchPlayer)
        If InvokeRequired Then
            Dim d As New _playerValDelegate(AddressOf SetAwayPlayerControlLocation)
            Me.Invoke(d, New Object() {player})
        Else
            Try
                awayFieldPlayerButton(player.MatchID).Location = player.FieldLocation
                awayFieldPlayerButton(player.MatchID).BringToFront()
            Catch ex As Exception
                LogMessage(157, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' At full time a left-click opens the player's match report, with the button Tag as the player
    ''' ID. Otherwise the click is broadcast as message 405 with the Tag padded to two digits (7
    ''' gives "07") and handled locally as a non-network selection.
    ''' </summary>
    Private Sub awayPlayerButton_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then
                Select Case GlobalMatch.Status
                    Case "FULL TIME"
                        PlayerMatchReportForm.TeamType = "Away"
                        PlayerMatchReportForm.PlayerID = sender.Tag
                        PlayerMatchReportForm.Show()
                    Case Else
                        SendNetworkMessage(405, Format(sender.Tag, "00"))
                        DoAwayPlayer(GlobalMatch.AwayTeam.Players(sender.Tag), False)
                End Select
            End If
        Catch ex As Exception
            LogMessage(159, ex.Message)
        End Try
    End Sub

    Private Sub awayFieldPlayerButton_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Select Case GlobalMatch.Status
                    Case "FULL TIME"
                        PlayerMatchReportForm.TeamType = "Away"
                        PlayerMatchReportForm.PlayerID = sender.Tag
                        PlayerMatchReportForm.Show()
                    Case Else
                        ' The click counts as a selection only when the player is off the field,
                        ' when field dragging is locked, or when the button has not moved since
                        ' _playerFieldStart. A click that ended a drag is therefore ignored.
                        If GlobalMatch.AwayTeam.Players(sender.Tag).Status > MatchPlayer.MatchPlayerStatus.Field Or GlobalSettings.Interchange.LockFieldDrag Or (_playerFieldStart.X = GlobalMatch.AwayTeam.Players(sender.Tag).FieldLocation.X And _playerFieldStart.Y = GlobalMatch.AwayTeam.Players(sender.Tag).FieldLocation.Y) Then
                            SendNetworkMessage(406, Format(sender.Tag, "00"))
                            DoAwayPlayerField(GlobalMatch.AwayTeam.Players(sender.Tag), False)
                        End If
                End Select
            End If
        Catch ex As Exception
            LogMessage(161, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Two-step selection. The first click stores the player in FieldSwitchID, and clicking the
    ''' same player again clears it. Two off-field players with the same status only cancel the
    ''' selection. Any other pair is swapped through DoAwayPlayerSwitch.
    ''' </summary>
    Private Sub DoAwayPlayer(ByRef player As MatchPlayer, ByVal networkMessage As Boolean)
        Try
            'If the field switch id is -1 then in no action has been taken yet on any other player. So set it to this
            'player's id. If networkMessage is false then the DoAwayPlayer click was caused by a touchscreen event
            'and so it needs to be colour coded for proper identification.
            If GlobalMatch.AwayTeam.FieldSwitchID = -1 Then
                GlobalMatch.AwayTeam.FieldSwitchID = player.MatchID
                SetAwayPlayerColours(player, True)
                'added to manage list selection of players for positin rotations
                _awayFieldSwitchList.Add(player.MatchID)
                ' Returning here keeps ClearAwayFieldRotations from running on the first
                ' selection.
                Exit Sub
                'Now we need to see if the selected player has the same id as the current field switch id. If yes
                'then we need to switch it off. Otherwise if the status are the same then we need to swap their field positions.
            ElseIf GlobalMatch.AwayTeam.FieldSwitchID = player.MatchID Then
                GlobalMatch.AwayTeam.FieldSwitchID = -1
                SetAwayPlayerColours(player, True)
            ElseIf player.Status > MatchPlayer.MatchPlayerStatus.Field And player.Status = GlobalMatch.AwayTeam.Players(GlobalMatch.AwayTeam.FieldSwitchID).Status Then
                Dim tmpSwitchid As Integer = GlobalMatch.AwayTeam.FieldSwitchID
                GlobalMatch.AwayTeam.FieldSwitchID = -1
                SetAwayPlayerColours(player, True)
                SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(tmpSwitchid), True)
                'Else we need to swap them over and if applicable pass in the network message.
            Else
                ' During play, a networked request involving a substitute is dropped. It also
                ' skips the rotation clearing below.
                If networkMessage And GlobalMatch.CurrentQuarter > 0 And (player.Status = MatchPlayer.MatchPlayerStatus.Substitute Or GlobalMatch.AwayTeam.Players(GlobalMatch.AwayTeam.FieldSwitchID).Status = MatchPlayer.MatchPlayerStatus.Substitute) Then
                    Exit Sub
                Else
                    DoAwayPlayerSwitch(player, GlobalMatch.AwayTeam.Players(GlobalMatch.AwayTeam.FieldSwitchID), False)
                End If
            End If
            ClearAwayFieldRotations()
        Catch ex As Exception
            LogMessage(162, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Multi-select for field rotations. The first player added becomes FieldSwitchID, and later
    ''' players are marked pink.
    ''' </summary>
    Private Sub DoAwayPlayerField(ByRef player As MatchPlayer, ByVal networkMessage As Boolean)
        If InvokeRequired Then
            Dim d As New _playerFieldDelegate(AddressOf DoAwayPlayerField)
            Me.Invoke(d, New Object() {player, networkMessage})
        Else
            Try
                ' If the selection is made by clicking the field Add the player Id to _awayFieldSwitchList list
                If _awayFieldSwitchList.Contains(player.MatchID) Then
                    ' A selected player can only be deselected while they are the sole entry. With
                    ' two or more entries, clicking a listed player changes nothing.
                    If _awayFieldSwitchList.Count = 1 Then
                        GlobalMatch.AwayTeam.FieldSwitchID = -1
                        _awayFieldSwitchList.Clear()
                        SetAwayPlayerColours(player, True)
                    Else
                        'does nothing
                    End If
                Else
                    _awayFieldSwitchList.Add(player.MatchID)
                    If _awayFieldSwitchList.Count = 1 Then
                        GlobalMatch.AwayTeam.FieldSwitchID = player.MatchID
                        SetAwayPlayerColours(player, True)
                    Else
                        awayFieldPlayerButton(player.MatchID).BackColor = Color.Pink
                        awayFieldPlayerButton(player.MatchID).ForeColor = Color.Black
                    End If
                End If
                ' Confirm and clear are offered only once at least two players are selected.
                If _awayFieldSwitchList.Count >= 2 Then
                    AwayRotationConfirmButton.Visible = True
                    AwayRotationClearButton.Visible = True
                Else
                    AwayRotationConfirmButton.Visible = False
                    AwayRotationClearButton.Visible = False
                End If


                ' Repaints every time, including when the selection did not change.
                PaintAwayRotations()

            Catch ex As Exception
                LogMessage(163, ex.Message)
            End Try
        End If
    End Sub

#End Region

End Class
End Namespace

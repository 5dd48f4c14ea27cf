' Builds, colours and lays out the player controls on the match form for both teams.
' SetHomePlayerColours derives one background colour, foreground colour and icon from a home
' player's switch, injury, status and alert state. It copies that result to the player's three
' buttons and to its list-view rows. SortHomePositionPlayers counts players per position and
' status, sizes the position grid and places the buttons with the longest current time first, then
' ResizeHomePositionPlayerFonts picks a font from the resulting button sizes. RecreateHomePlayers
' and SetAwayProperties rebuild a team's controls; CreateAwayPlayers numbers away players by
' MatchID in list order, and MatchID is the index into the per-player button arrays. Each method
' calls itself again through Invoke when it is called off the UI thread.
Imports FTLibrary

Namespace Interchange
Partial Class MatchForm
    Inherits Form

#Region "Player button creation and appearance for both teams"
    ''' <summary>
    ''' Changes the colours of a player button according to the player's current status
    ''' </summary>
    ''' <param name="homePlayer"></param>
    ''' <param name="displaySwitch">Forces the colour of the button to switch colour</param>
    ''' <remarks></remarks>
    Private Sub SetHomePlayerColours(ByVal homePlayer As MatchPlayer, Optional ByVal displaySwitch As Boolean = True)
        ' When called from another thread, the same arguments are passed back through Invoke, so
        ' the Else branch only ever runs on the thread that owns the controls.
        If Me.InvokeRequired Then
            Me.Invoke(New _playerColourDelegate(AddressOf SetHomePlayerColours), New Object() {homePlayer, displaySwitch})
        Else
            Try
                ' AliceBlue stands for a player with no status colour; the field-button step
                ' further down tests for exactly this value to decide whether the inverted scheme
                ' applies.
                Dim backColour As Color = Color.AliceBlue
                Dim foreColour As Color = Color.Black
                ' Stays Nothing unless an injury state applies, so any icon left on the buttons
                ' from an earlier call is cleared.
                Dim playerImage As Image = Nothing

                'Select switch
                If (GlobalMatch.HomeTeam.FieldSwitchID = homePlayer.MatchID Or _homeFieldSwitchList.Contains(homePlayer.MatchID)) And displaySwitch Then
                    ' A player marked for a switch, either as the team's single FieldSwitchID or
                    ' in the multi-select switch list, shows the switch colours over every other
                    ' state, but only when displaySwitch is True; passing False shows the
                    ' underlying status instead.
                    backColour = ColourModule.SwitchColour
                    foreColour = ColourModule.SwitchForeColour
                    ' Even while switch colours are shown, any injury state above Unassigned keeps
                    ' the injury icon visible.
                    If homePlayer.InjuryStatus > MatchPlayerInjuryStatus.Unassigned Then
                        playerImage = My.Resources.InjuredIcon
                    End If
                Else
                    ' Without a switch, the injury state decides first; status and alert colours
                    ' are only worked out for players whose injury status is Unassigned.
                    Select Case homePlayer.InjuryStatus
                        Case MatchPlayerInjuryStatus.Unassigned
                            ' Field players have no case here, so they keep the default colours
                            ' unless an alert below overrides them.
                            Select Case homePlayer.Status
                                Case MatchPlayer.MatchPlayerStatus.Bench
                                    backColour = ColourModule.BenchColour
                                    foreColour = ColourModule.BenchForeColour
                                Case MatchPlayer.MatchPlayerStatus.Substitute
                                    ' IsSubstituted separates a substitute who has already been
                                    ' used from one still available, and each gets its own colour
                                    ' pair.
                                    If homePlayer.IsSubstituted Then
                                        backColour = ColourModule.SubstitutedColour
                                        foreColour = ColourModule.SubstitutedForeColour
                                    Else
                                        backColour = ColourModule.SubstituteColour
                                        foreColour = ColourModule.SubstituteForeColour
                                    End If
                            End Select

                            ' Alerts apply only once a quarter has started (CurrentQuarter above
                            ' zero), when the player has not disabled alerts, and when the alert
                            ' system is switched on globally; otherwise the status colours above
                            ' stand.
                            If GlobalMatch.CurrentQuarter > 0 And Not homePlayer.Settings.DisableAlerts And GlobalSettings.Interchange.AlertSystem Then
                                ' The checks run in priority order and the first match wins: a
                                ' manual alert (AlertStatus 1) beats the field alert threshold,
                                ' which beats the field warning. Only bench players can show
                                ' ready-to-go. Each threshold is read from the current quarter's
                                ' settings and tested against CurrentTime.
                                If homePlayer.AlertStatus = 1 Then
                                    'Manual alert
                                    backColour = ColourModule.AlertColour
                                    foreColour = ColourModule.AlertForeColour
                                ElseIf homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field And homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsFieldAlert(homePlayer.CurrentTime) Then
                                    backColour = ColourModule.AlertColour
                                    foreColour = ColourModule.AlertForeColour
                                ElseIf homePlayer.Status = MatchPlayer.MatchPlayerStatus.Field And homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsFieldWarning(homePlayer.CurrentTime) Then
                                    backColour = ColourModule.WarningColour
                                    foreColour = ColourModule.WarningForeColour
                                ElseIf homePlayer.Status = MatchPlayer.MatchPlayerStatus.Bench And homePlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsReadyToGo(homePlayer.CurrentTime) Then
                                    backColour = ColourModule.ReadyToGoColour
                                    foreColour = ColourModule.ReadyToGoForeColour
                                End If
                            End If
                        Case MatchPlayerInjuryStatus.Assessing
                            backColour = ColourModule.AssessingColour
                            foreColour = ColourModule.AssessingForeColour
                            playerImage = My.Resources.InjuredIcon
                        Case MatchPlayerInjuryStatus.Injured
                            backColour = ColourModule.InjuryColour
                            foreColour = ColourModule.InjuryForeColour
                            playerImage = My.Resources.InjuredIcon
                        Case MatchPlayerInjuryStatus.Iced
                            backColour = ColourModule.IcedColour
                            foreColour = ColourModule.IcedForeColour
                            playerImage = My.Resources.InjuredIcon
                    End Select
                End If

                'Select button in master list
                homePlayerButton(homePlayer.MatchID).BackColor = backColour
                ' The master list button takes the chosen colours and icon unchanged.
                homePlayerButton(homePlayer.MatchID).ForeColor = foreColour
                homePlayerButton(homePlayer.MatchID).Image = playerImage

                'Select button in field
                If backColour = Color.AliceBlue And GlobalSettings.Interchange.InvertFieldColours Then
                    ' With InvertFieldColours on, an otherwise uncoloured player shows white on
                    ' black in the field view only, while any status colour is kept as is.
                    ' Example: an uninjured field player with no alert gets AliceBlue/Black in the
                    ' master list but Black/White on the field.
                    homeFieldPlayerButton(homePlayer.MatchID).BackColor = Color.Black
                    homeFieldPlayerButton(homePlayer.MatchID).ForeColor = Color.White
                Else
                    homeFieldPlayerButton(homePlayer.MatchID).BackColor = backColour
                    homeFieldPlayerButton(homePlayer.MatchID).ForeColor = foreColour
                End If
                ' The icon is applied whether or not the field colours were inverted.
                homeFieldPlayerButton(homePlayer.MatchID).Image = playerImage

                'Select button in position
                homePositionPlayerButton(homePlayer.MatchID).BackColor = backColour
                ' The position-grid button mirrors the master list without inversion.
                homePositionPlayerButton(homePlayer.MatchID).ForeColor = foreColour
                homePositionPlayerButton(homePlayer.MatchID).Image = playerImage

                ' Only the number and name columns of the list row are recoloured. The row is
                ' found through the list index the player holds for the list that matches its
                ' status, and a status other than Field, Bench or Substitute touches no list row.
                Select Case homePlayer.Status
                    Case MatchPlayer.MatchPlayerStatus.Field
                        HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldNumberColumn.Index).BackColor = backColour
                        HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldNumberColumn.Index).ForeColor = foreColour
                        HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldNameColumn.Index).BackColor = backColour
                        HomeFieldListView.Items(homePlayer.FieldListID).SubItems(HomeFieldNameColumn.Index).ForeColor = foreColour
                    Case MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute
                        HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchNumberColumn.Index).BackColor = backColour
                        HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchNumberColumn.Index).ForeColor = foreColour
                        HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchNameColumn.Index).BackColor = backColour
                        HomeBenchListView.Items(homePlayer.BenchListID).SubItems(HomeBenchNameColumn.Index).ForeColor = foreColour
                End Select

                ' A monitored player also has a row in the monitor list, addressed by
                ' MonitorListID, which gets the same colours.
                If homePlayer.IsMonitored Then
                    HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorNumberColumn.Index).BackColor = backColour
                    HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorNumberColumn.Index).ForeColor = foreColour
                    HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorNameColumn.Index).BackColor = backColour
                    HomeMonitorListView.Items(homePlayer.MonitorListID).SubItems(HomeMonitorNameColumn.Index).ForeColor = foreColour
                End If

                ' Set player rotation
                Dim borderSize As Integer = 1
                ' A rotation colour widens the border from 1 to 5 pixels on all three buttons.
                ' Transparent, the ARGB value -984833 and a colour whose Name is "0" all count as
                ' no rotation and keep the thin black border.
                Dim borderColour As Color = Color.Black
                If homePlayer.Settings.RotationColour <> Color.Transparent And homePlayer.Settings.RotationColour.ToArgb <> -984833 And homePlayer.Settings.RotationColour.Name <> "0" Then
                    borderSize = 5
                    borderColour = homePlayer.Settings.RotationColour
                End If

                ' The border is written on every call, so removing a rotation colour puts the thin
                ' black border back.
                homePlayerButton(homePlayer.MatchID).FlatAppearance.BorderSize = borderSize
                homePlayerButton(homePlayer.MatchID).FlatAppearance.BorderColor = borderColour
                homeFieldPlayerButton(homePlayer.MatchID).FlatAppearance.BorderSize = borderSize
                homeFieldPlayerButton(homePlayer.MatchID).FlatAppearance.BorderColor = borderColour
                homePositionPlayerButton(homePlayer.MatchID).FlatAppearance.BorderSize = borderSize
                homePositionPlayerButton(homePlayer.MatchID).FlatAppearance.BorderColor = borderColour
            Catch ex As Exception
                ' Any exception is logged with code 107, and the updates after the failing line
                ' are not made.
                LogModule.LogMessage(107, ex.Message)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Redraws the position group list according to players' current status
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SortHomePositionPlayers()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SortHomePositionPlayers))
        Else
            ' Per-position counts of field players (vertMid, vertBack, vertFor) and bench players
            ' (the Sub variants); reserves counts the players who go into the three-wide reserve
            ' block instead.
            Dim vertMid As Integer = 0
            Dim vertMidSub As Integer = 0
            Dim vertBack As Integer = 0
            Dim vertBackSub As Integer = 0
            Dim vertFor As Integer = 0
            Dim vertForSub As Integer = 0
            Dim reserves As Integer = 0

            Dim vertMaxField As Integer
            Dim vertMaxSub As Integer
            Dim injRows As Integer

            For Each player In GlobalMatch.HomeTeam.Players
                ' Reserves are substitutes plus any player at or beyond Bench in the status
                ' ordering whose injury is Injured or worse. Each is counted once and skips the
                ' position tally, so it never takes a cell in a position column.
                If player.Status = MatchPlayer.MatchPlayerStatus.Substitute Or (player.Status >= MatchPlayer.MatchPlayerStatus.Bench And player.InjuryStatus >= MatchPlayerInjuryStatus.Injured) Then
                    reserves += 1
                    Continue For
                End If
                ' Only the three exact strings are counted; a player with any other position is
                ' neither counted nor given a cell below.
                Select Case player.Settings.Position
                    Case "Midfield"
                        If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                            vertMid += 1
                        ElseIf player.Status = MatchPlayer.MatchPlayerStatus.Bench Then
                            vertMidSub += 1
                        End If
                    Case "Back"
                        If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                            vertBack += 1
                        ElseIf player.Status = MatchPlayer.MatchPlayerStatus.Bench Then
                            vertBackSub += 1
                        End If
                    Case "Forward"
                        If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                            vertFor += 1
                        ElseIf player.Status = MatchPlayer.MatchPlayerStatus.Bench Then
                            vertForSub += 1
                        End If
                End Select
            Next

            ' The field block needs as many rows as the busiest of the three position columns, and
            ' the bench block is sized the same way from the bench counts.
            vertMaxField = vertMid
            If vertBack > vertMaxField Then
                vertMaxField = vertBack
            End If
            If vertFor > vertMaxField Then
                vertMaxField = vertFor
            End If

            vertMaxSub = vertMidSub
            If vertBackSub > vertMaxSub Then
                vertMaxSub = vertBackSub
            End If
            If vertForSub > vertMaxSub Then
                vertMaxSub = vertForSub
            End If

            ' Reserves fill rows of three, rounded up: 7 reserves need Math.Ceiling(7 / 3) = 3
            ' rows, while 0 reserves need none.
            injRows = Math.Ceiling(reserves / 3)

            ' Row 0 is never given a player button; after it come the field rows, the bench rows
            ' and the reserve rows. Example: 4 midfield, 5 back and 6 forward on the field
            ' (maximum 6), a bench maximum of 2 and 7 reserves give 6 + 2 + 3 + 1 = 12 rows.
            HomePositionLayoutPanel.RowCount = vertMaxField + vertMaxSub + injRows + 1

            'Remove any excess rows
            If HomePositionLayoutPanel.RowStyles.Count < HomePositionLayoutPanel.RowCount Then
                ' RowStyles is kept in step with RowCount, and each added row gets an equal 100
                ' percent weight.
                For count = HomePositionLayoutPanel.RowStyles.Count + 1 To HomePositionLayoutPanel.RowCount
                    HomePositionLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F))
                Next
            ElseIf HomePositionLayoutPanel.RowStyles.Count > HomePositionLayoutPanel.RowCount Then
                For count = HomePositionLayoutPanel.RowStyles.Count - 1 To HomePositionLayoutPanel.RowCount Step -1
                    HomePositionLayoutPanel.RowStyles.RemoveAt(count)
                Next
            End If

            'Reset row styles (except middle row)
            For count = 1 To HomePositionLayoutPanel.RowStyles.Count - 1
                ' Row 0 keeps whatever style it already has, while every other row is set back to
                ' an equal percent share, so those rows divide the remaining height evenly.
                HomePositionLayoutPanel.RowStyles(count).SizeType = SizeType.Percent
                HomePositionLayoutPanel.RowStyles(count).Height = 100.0F
            Next

            ' HomePositionPanel is stretched over the full new row count so it covers the whole
            ' grid height.
            HomePositionLayoutPanel.SetRowSpan(HomePositionPanel, vertMaxField + vertMaxSub + injRows + 1)

            'Place players in the correct cells
            'Sort players
            Dim playerList As New List(Of MatchPlayer)
            ' A separate list is sorted, so the team's own Players collection keeps its order.
            For Each player As MatchPlayer In GlobalMatch.HomeTeam.Players
                playerList.Add(player)
            Next

            ' Bubble sort by descending CurrentTime: each pass moves the smallest remaining time
            ' to the end, and players with equal times keep their order because only a strictly
            ' smaller time is swapped. An empty team gives -1 here and the loops do not run.
            Dim highestPlayerID As Long = playerList.Count - 1
            Dim playerTemp As MatchPlayer
            For playerCount = 0 To highestPlayerID - 1
                For posCount = 0 To highestPlayerID - playerCount - 1
                    'Place largest at front
                    If playerList(posCount).CurrentTime < playerList(posCount + 1).CurrentTime Then
                        playerTemp = playerList(posCount)
                        playerList(posCount) = playerList(posCount + 1)
                        playerList(posCount + 1) = playerTemp
                    End If
                Next
            Next

            'Order players (this preserves time)
            Dim vertMidCount As Integer = 1
            ' Each counter is the next free row in its column. Field players fill from row 1 down,
            ' bench players start just below the tallest field column, and reserves start just
            ' below the tallest bench column. Because the list is sorted, the player with the most
            ' time sits at the top of each column.
            Dim vertMidSubCount As Integer = vertMaxField + 1
            Dim vertBackCount As Integer = 1
            Dim vertBackSubCount As Integer = vertMaxField + 1
            Dim vertForCount As Integer = 1
            Dim vertForSubCount As Integer = vertMaxField + 1
            Dim reserveHorzCount As Integer = 0
            Dim reserveVertCount As Integer = vertMaxField + vertMaxSub + 1
            For Each player As MatchPlayer In playerList
                If player.Status = MatchPlayer.MatchPlayerStatus.Substitute Or (player.Status >= MatchPlayer.MatchPlayerStatus.Bench And player.InjuryStatus >= MatchPlayerInjuryStatus.Injured) Then
                    ' Reserves fill columns 0, 1 and 2 from left to right and move to the next row
                    ' after column 2; for example, the fourth reserve lands in column 0 of the
                    ' second reserve row.
                    HomePositionLayoutPanel.SetCellPosition(homePositionPlayerButton(player.MatchID), New TableLayoutPanelCellPosition(reserveHorzCount, reserveVertCount))
                    If reserveHorzCount = 2 Then
                        reserveHorzCount = 0
                        reserveVertCount += 1
                    Else
                        reserveHorzCount += 1
                    End If
                    Continue For
                End If
                Select Case player.Settings.Position
                    Case "Midfield"
                        If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                            ' Column 0 is Midfield, column 1 is Back and column 2 is Forward,
                            ' matching the counting loop above.
                            HomePositionLayoutPanel.SetCellPosition(homePositionPlayerButton(player.MatchID), New TableLayoutPanelCellPosition(0, vertMidCount))
                            vertMidCount += 1
                        ElseIf player.Status = MatchPlayer.MatchPlayerStatus.Bench Then
                            HomePositionLayoutPanel.SetCellPosition(homePositionPlayerButton(player.MatchID), New TableLayoutPanelCellPosition(0, vertMidSubCount))
                            vertMidSubCount += 1
                        End If
                    Case "Back"
                        If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                            HomePositionLayoutPanel.SetCellPosition(homePositionPlayerButton(player.MatchID), New TableLayoutPanelCellPosition(1, vertBackCount))
                            vertBackCount += 1
                        ElseIf player.Status = MatchPlayer.MatchPlayerStatus.Bench Then
                            HomePositionLayoutPanel.SetCellPosition(homePositionPlayerButton(player.MatchID), New TableLayoutPanelCellPosition(1, vertBackSubCount))
                            vertBackSubCount += 1
                        End If
                    Case "Forward"
                        If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                            HomePositionLayoutPanel.SetCellPosition(homePositionPlayerButton(player.MatchID), New TableLayoutPanelCellPosition(2, vertForCount))
                            vertForCount += 1
                        ElseIf player.Status = MatchPlayer.MatchPlayerStatus.Bench Then
                            HomePositionLayoutPanel.SetCellPosition(homePositionPlayerButton(player.MatchID), New TableLayoutPanelCellPosition(2, vertForSubCount))
                            vertForSubCount += 1
                        End If
                End Select
            Next

        End If

        ' Fonts are recalculated after the layout changes, because they depend on the new cell
        ' sizes.
        ResizeHomePositionPlayerFonts()
    End Sub

    ''' <summary>
    ''' Calculates and sets the home player buttons to a suitable font size
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResizeHomePositionPlayerFonts()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf ResizeHomePositionPlayerFonts))
        Else
            For Each player In GlobalMatch.HomeTeam.Players
                ' Font size steps with button size. Narrower than 126 or shorter than 44 gives 6
                ' point, narrower than 152 or shorter than 52 gives 8 point, and anything else
                ' gives 10 point, all Tahoma Bold. Example: a 140 by 60 button passes the first
                ' test but is narrower than 152, so it gets 8 point.
                If homePositionPlayerButton(player.MatchID).Width < 126 Or homePositionPlayerButton(player.MatchID).Height < 44 Then
                    homePositionPlayerButton(player.MatchID).Font = New Font("Tahoma", 6, FontStyle.Bold)
                ElseIf homePositionPlayerButton(player.MatchID).Width < 152 Or homePositionPlayerButton(player.MatchID).Height < 52 Then
                    homePositionPlayerButton(player.MatchID).Font = New Font("Tahoma", 8, FontStyle.Bold)
                Else
                    homePositionPlayerButton(player.MatchID).Font = New Font("Tahoma", 10, FontStyle.Bold)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes the alert flag from home players' monitor relevant columns
    ''' </summary>
    ''' <param name="player"></param>
    ''' <remarks></remarks>
    Private Sub RemoveHomePlayerAlert(ByVal player As MatchPlayer)
        If Me.InvokeRequired Then
            Me.Invoke(New _playerValDelegate(AddressOf RemoveHomePlayerAlert), New Object() {player})
        Else

            ' Restores the default backgrounds of the five time columns (current, quarter, quarter
            ' percent, match and match percent). The number and name columns coloured by
            ' SetHomePlayerColours are left as they are.
            If player.IsMonitored Then
                HomeMonitorListView.Items(player.MonitorListID).SubItems(HomeMonitorCurrentColumn.Index).BackColor = Color.Cornsilk
                HomeMonitorListView.Items(player.MonitorListID).SubItems(HomeMonitorQuarterColumn.Index).BackColor = Color.Transparent
                HomeMonitorListView.Items(player.MonitorListID).SubItems(HomeMonitorQuarterPercentColumn.Index).BackColor = Color.AntiqueWhite
                HomeMonitorListView.Items(player.MonitorListID).SubItems(HomeMonitorMatchColumn.Index).BackColor = Color.Transparent
                HomeMonitorListView.Items(player.MonitorListID).SubItems(HomeMonitorMatchPercentColumn.Index).BackColor = Color.LemonChiffon
            End If

            ' As in SetHomePlayerColours, the field or bench row is picked by the player's current
            ' status and addressed by the matching list index.
            Select Case player.Status
                Case MatchPlayer.MatchPlayerStatus.Field
                    HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldCurrentColumn.Index).BackColor = Color.Cornsilk
                    HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldQuarterColumn.Index).BackColor = Color.Transparent
                    HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldQuarterPercentColumn.Index).BackColor = Color.AntiqueWhite
                    HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldMatchColumn.Index).BackColor = Color.Transparent
                    HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldMatchPercentColumn.Index).BackColor = Color.LemonChiffon
                Case MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute
                    HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchCurrentColumn.Index).BackColor = Color.Cornsilk
                    HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchQuarterColumn.Index).BackColor = Color.Transparent
                    HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchQuarterPercentColumn.Index).BackColor = Color.AntiqueWhite
                    HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchMatchColumn.Index).BackColor = Color.Transparent
                    HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchMatchPercentColumn.Index).BackColor = Color.LemonChiffon
            End Select
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Re-creates all home team players, including deleting existing, refreshing colours etc 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RecreateHomePlayers()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf RecreateHomePlayers))
        Else
            Try
                ' Every home list view is emptied before the players are created again.
                HomeFieldListView.Items.Clear()
                HomeBenchListView.Items.Clear()
                HomeMonitorListView.Items.Clear()
                HomeRotationListView.Items.Clear()
                ' RemoveAt throws if HomeTableLayoutPanel2 has no control at index 1; the Catch
                ' below then logs it and none of the later steps run.
                HomeTableLayoutPanel2.Controls.RemoveAt(1)

                ' Clear removes every child of these panels, so the rotation controls that belong
                ' in them are added back explicitly right after.
                FieldFieldPanel.Controls.Clear()
                FieldHomeBenchPanel.Controls.Clear()
                FieldAwayBenchPanel.Controls.Clear()
                FieldFieldPanel.Controls.Add(HomeRotationConfirmButton)
                FieldFieldPanel.Controls.Add(HomeRotationClearButton)
                FieldHomeBenchPanel.Controls.Add(HomeFieldRotationsListView)
                FieldAwayBenchPanel.Controls.Add(HomeRotationListView)
                FieldAwayBenchPanel.Controls.Add(FieldPlayerPanel)

                _homeFieldCount = 0

                ' CreateHomePlayers runs before SortHomeFieldBenchPlayers, the same
                ' create-then-sort order that SetAwayProperties uses for the away team.
                CreateHomePlayers()
                SortHomeFieldBenchPlayers()
            Catch ex As Exception
                ' Any failure during the rebuild is logged with code 109.
                LogModule.LogMessage(109, ex.Message)
            End Try
        End If
    End Sub

#Region "Player button creation for away team"
    ''' <summary>
    ''' Removes current away players and recreates them using current settings and values
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetAwayProperties()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SetAwayProperties))
        Else
            ' Both switch selections are cleared first. Because CreateAwayPlayers numbers MatchIDs
            ' from 0, the value -1 matches no away player.
            GlobalMatch.AwayTeam.FieldSwitchID = -1
            GlobalMatch.AwayTeam.SubstituteSwitchID = -1
            ' The players are created and their MatchIDs assigned before the sort and the rotation
            ' steps run.
            CreateAwayPlayers()
            SortAwayFieldBenchPlayers()
            SetAwayProjectedRotations()
            CreateAwayRotations()
            ' The tab caption shows the away team's name.
            AwayTabPage.Text = GlobalMatch.AwayTeam.Name
        End If
    End Sub

    ''' <summary>
    ''' Creates and adds an away in match player
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateAwayPlayers()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf CreateAwayPlayers))
        Else
            Try
                ' A new two-column grid holds the away master-list buttons and is added at cell
                ' 0,0 of AwayTableLayoutPanel2: the first half of the players go in column 0 and
                ' the rest in column 1.
                Dim playerListLayout As New TableLayoutPanel With {
            .ColumnCount = 2,
            .RowCount = 16,
            .Dock = DockStyle.Fill,
            .Name = "awayPlayerLayoutPanel"
        }
                With playerListLayout
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
                End With

                AwayTableLayoutPanel2.Controls.Add(playerListLayout, 0, 0)

                ' MatchID is reassigned here from list order, starting at 0, so it is also the
                ' index into awayPlayerButton and awayFieldPlayerButton.
                Dim playerID As Integer = 0

                For Each player As MatchPlayer In GlobalMatch.AwayTeam.Players
                    player.MatchID = playerID
                    playerID += 1

                    ' Each control carries Name "Away" and the MatchID in Tag, the same pair that
                    ' is set on the report menu item below.
                    awayPlayerButton(player.MatchID) = New Button With {
                    .Name = "Away",
                    .Tag = player.MatchID,
                    .AutoEllipsis = True,
                    .Dock = DockStyle.Fill,
                    .ContextMenuStrip = PlayerContextMenu,
                    .FlatStyle = FlatStyle.Flat,
                    .ImageAlign = ContentAlignment.MiddleRight,
                    .Font = New Font("Tahoma", 10, FontStyle.Bold),
                    .Text = player.FullName(GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)
                    }

                    awayPlayerButton(player.MatchID).FlatAppearance.BorderSize = 1
                    awayPlayerButton(player.MatchID).FlatAppearance.BorderColor = Color.Black

                    ' The field-view button gets a fixed size from PlayerFieldButtonSize instead
                    ' of docking, since SetAwayPlayerControlLocation places it below.
                    awayFieldPlayerButton(player.MatchID) = New Button With {
                    .Name = "Away",
                    .Tag = player.MatchID,
                    .AutoEllipsis = True,
                    .ContextMenuStrip = PlayerContextMenu,
                    .Size = PlayerMatchModule.PlayerFieldButtonSize(),
                    .FlatStyle = FlatStyle.Flat,
                    .ImageAlign = ContentAlignment.MiddleRight,
                    .Font = New Font("Tahoma", 8, FontStyle.Bold),
                    .Text = PlayerMatchModule.PlayerFieldButtonText(player, DisplayNumberMenuItem.Checked)
                    }

                    awayFieldPlayerButton(player.MatchID).FlatAppearance.BorderSize = 1
                    awayFieldPlayerButton(player.MatchID).FlatAppearance.BorderColor = Color.Black

                    AddHandler awayPlayerButton(player.MatchID).MouseClick, AddressOf awayPlayerButton_MouseClick
                    AddHandler awayFieldPlayerButton(player.MatchID).MouseClick, AddressOf awayFieldPlayerButton_MouseClick

                    ' Only the field button gets MouseDown, MouseMove and MouseUp handlers on top
                    ' of the click handler.
                    AddHandler awayFieldPlayerButton(player.MatchID).MouseDown, AddressOf awayFieldPlayerButton_MouseDown
                    AddHandler awayFieldPlayerButton(player.MatchID).MouseMove, AddressOf awayFieldPlayerButton_MouseMove
                    AddHandler awayFieldPlayerButton(player.MatchID).MouseUp, AddressOf awayFieldPlayerButton_MouseUp

                    ' A row style is added for each player in the first half, so the row count
                    ' matches column 0. Example with 15 players: MatchIDs 0 to 7 are below 7.5,
                    ' giving 8 rows in column 0, and IDs 8 to 14 go to column 1 at rows 8 - 8 = 0
                    ' through 6.
                    If player.MatchID < GlobalMatch.AwayTeam.Players.Count / 2 Then
                        playerListLayout.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                    End If

                    If player.MatchID < (GlobalMatch.AwayTeam.Players.Count / 2) Then
                        playerListLayout.Controls.Add(awayPlayerButton(player.MatchID), 0, player.MatchID)
                    Else
                        playerListLayout.Controls.Add(awayPlayerButton(player.MatchID), 1, player.MatchID - CInt(Math.Ceiling(GlobalMatch.AwayTeam.Players.Count / 2)))
                    End If

                    ' Field players go on the field panel and are brought to the front there; all
                    ' other statuses go to the away bench panel.
                    If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                        FieldFieldPanel.Controls.Add(awayFieldPlayerButton(player.MatchID))
                        awayFieldPlayerButton(player.MatchID).BringToFront()
                    Else
                        FieldAwayBenchPanel.Controls.Add(awayFieldPlayerButton(player.MatchID))
                    End If
                    ' The location is set only after the button has been added to its panel.
                    SetAwayPlayerControlLocation(player)

                    If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                        AddAwayPlayerToFieldListView(player)
                    Else
                        AddAwayPlayerToBenchListView(player)
                    End If

                    ' SetMatchPlayerSettings runs before IsMonitored and Settings.RotationColour
                    ' are read below.
                    SetMatchPlayerSettings(player)
                    If player.IsMonitored Then
                        AddAwayPlayerToMonitorListView(player)
                    End If
                    SetPlayerRotationColour("Away", player.MatchID, player.Settings.RotationColour)

                    ' Colours are set only after this player's buttons and list rows have been
                    ' added, with displaySwitch True.
                    SetAwayPlayerColours(player, True)

                    'Create player reporting menu item
                    Dim reportMenuItem As New ToolStripMenuItem With {
                    .Text = player.FullName(GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked),
                    .Name = "Away",
                    .Tag = player.MatchID
                    }
                    ' Each away player gets a report menu entry carrying the same Name and Tag
                    ' pair as its buttons, and all of these entries share one Click handler.
                    AddHandler reportMenuItem.Click, AddressOf playerReportMenuItem_Click

                    AwayPlayerMatchReportMenuItem.DropDownItems.Add(reportMenuItem)
                Next
            Catch ex As Exception
                ' An exception stops the loop, leaving the remaining players uncreated, and is
                ' logged with code 110.
                LogModule.LogMessage(110, ex.Message)
            End Try
        End If
    End Sub

#End Region

End Class
End Namespace

' Keeps the match form's field view scaled to its tab page and drives the once-per-second match
' clock. ResizeFieldView fits the field panel to a 1000:648 shape with that size as a minimum. It
' then places the line panels, labels, player buttons, rotation controls and list view columns in
' proportion to the new size. Player buttons are moved by the ratio between the new field panel
' size and GlobalMatch.FieldPanelSize, which holds the size from the previous resize.
' MainTimer_Tick advances the current quarter's time, makes periodic backups, refreshes the
' selected home player's panels and calls TickHomeTeam, plus the away ticks when opposition
' interchanges are recorded. PowerChanged logs power events and disconnects the network on
' suspend.
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits Form

    Private Sub ResizeFieldView()
        ' When called off the UI thread, the method re-runs itself through Invoke and exits, so
        ' the layout work below only ever runs on the UI thread.
        If Me.InvokeRequired = True Then
            Me.Invoke(New MethodInvoker(AddressOf ResizeFieldView))
            Exit Sub
        End If

        Dim newHeight As Integer
        Dim newWidth As Integer

        ' Overall field size
        newHeight = IIf(FieldTabPage.Height < 648, 648, FieldTabPage.Height)
        ' Each dimension is raised to at least 1000 by 648, then the height is capped at 0.648 of
        ' the width. A 1200x900 tab gives 900 > 777.6, so the height becomes 777.6, rounded to 778
        ' when stored in the Integer.
        newWidth = IIf(FieldTabPage.Width < 1000, 1000, FieldTabPage.Width)
        If newHeight > newWidth * (648 / 1000) Then newHeight = newWidth * (648 / 1000)

        FieldMainPanel.Height = newHeight
        ' The width follows the capped height at 1000/648, so a 700 height gives 1080. A tab
        ' narrower than 1000 keeps the 1000 minimum, leaving the panel wider than the page.
        FieldMainPanel.Width = IIf(FieldTabPage.Width < 1000, 1000, FieldMainPanel.Height * (1000 / 648))

        ' Field Panel Location
        If FieldTabPage.Width <= 1000 Or FieldTabPage.Height <= 648 Then
            FieldMainPanel.Location = New Point(0, 0)
        Else
            ' The panel is centred horizontally only when the page exceeds both minimums. A 1200
            ' wide page with a 1080 wide panel gives an X of 60.
            FieldMainPanel.Location = New Point((FieldTabPage.Width - FieldMainPanel.Width) / 2, 0)
        End If

        ' Field Lines Position
        FieldBackLinePanel.Top = IIf(FieldFieldPanel.Height = 648, 235, FieldFieldPanel.Height * (235 / 648))
        ' The back and forward lines sit at 235/648 and 415/648 of the field panel height, with
        ' exact pixel values at height 648. At height 700 they land at 254 and 448.
        FieldForwardLinePanel.Top = IIf(FieldFieldPanel.Height = 648, 415, FieldFieldPanel.Height * (415 / 648))

        ' - Home Labels
        FieldHomeBackLabel.Top = FieldBackLinePanel.Location.Y - 3 - FieldHomeBackLabel.Height
        ' Each label sits 3 pixels off a line panel: the back label above the back line, the
        ' midfield label below it, and the forward label below the forward line.
        FieldHomeMidfieldLabel.Top = FieldBackLinePanel.Location.Y + FieldBackLinePanel.Height + 3
        FieldHomeForwardLabel.Top = FieldForwardLinePanel.Location.Y + FieldForwardLinePanel.Height + 3

        ' - Away Labels
        FieldAwayForwardLabel.Top = FieldBackLinePanel.Location.Y - 3 - FieldAwayForwardLabel.Height
        ' Away labels mirror the home ones: the away forward label goes above the back line and
        ' the away back label below the forward line.
        FieldAwayMidfieldLabel.Top = FieldBackLinePanel.Location.Y + FieldBackLinePanel.Height + 3
        FieldAwayBackLabel.Top = FieldForwardLinePanel.Location.Y + FieldBackLinePanel.Height + 3

        ' All Buttons
        Try
            ' Buttons are looked up by each player's MatchID. Any exception ends this loop for the
            ' remaining home players and is discarded, so the away loop and the rest of the layout
            ' still run.
            For Each p As MatchPlayer In GlobalMatch.HomeTeam.Players
                If p.Status = MatchPlayer.MatchPlayerStatus.Field Then
                    ' A field button is 149/648 of the main panel height wide and 11/250 of its
                    ' width tall. A 1080x700 main panel gives 161 by 48.
                    homeFieldPlayerButton(p.MatchID).Size = New Size(FieldMainPanel.Height * (149 / 648), FieldMainPanel.Width * (11 / 250))
                    ' The old position is scaled by new size over previous size. A button at Left
                    ' 300 with a previous width of 1000 and a new width of 1200 moves to 360.
                    p.FieldLocation = New Point(FieldFieldPanel.Width * (homeFieldPlayerButton(p.MatchID).Left / GlobalMatch.FieldPanelSize.Width), FieldFieldPanel.Height * (homeFieldPlayerButton(p.MatchID).Top / GlobalMatch.FieldPanelSize.Height))
                Else
                    ' Bench buttons fill the bench panel width less 10 and stay at X 4, so only
                    ' their vertical position is rescaled.
                    homeFieldPlayerButton(p.MatchID).Size = New Size(FieldHomeBenchPanel.Width - 10, FieldMainPanel.Width * (11 / 250))
                    p.FieldLocation = New Point(4, FieldFieldPanel.Height * (homeFieldPlayerButton(p.MatchID).Top / GlobalMatch.FieldPanelSize.Height))
                End If
                ' The font is 7/44 of the button height, so a 48-pixel button gets CInt(7.6) = 8
                ' point bold.
                homeFieldPlayerButton(p.MatchID).Font = New Font("Tahoma", CInt(homeFieldPlayerButton(p.MatchID).Height * (7 / 44)), FontStyle.Bold)
                ' The player, now carrying its updated FieldLocation, is handed to
                ' SetHomePlayerControlLocation for positioning.
                SetHomePlayerControlLocation(p)
            Next
        Catch ex As Exception

        End Try

        Try
            ' Away buttons repeat the home sizing inside their own Try, so a failure on one side
            ' doesn't stop the other.
            For Each p As MatchPlayer In GlobalMatch.AwayTeam.Players
                If p.Status = MatchPlayer.MatchPlayerStatus.Field Then
                    awayFieldPlayerButton(p.MatchID).Size = New Size(FieldMainPanel.Height * (149 / 648), FieldMainPanel.Width * (11 / 250))
                    p.FieldLocation = New Point(FieldFieldPanel.Width * (awayFieldPlayerButton(p.MatchID).Left / GlobalMatch.FieldPanelSize.Width), FieldFieldPanel.Height * (awayFieldPlayerButton(p.MatchID).Top / GlobalMatch.FieldPanelSize.Height))
                Else
                    awayFieldPlayerButton(p.MatchID).Size = New Size(FieldAwayBenchPanel.Width - 10, FieldMainPanel.Width * (11 / 250))
                    p.FieldLocation = New Point(4, FieldFieldPanel.Height * (awayFieldPlayerButton(p.MatchID).Top / GlobalMatch.FieldPanelSize.Height))
                End If
                awayFieldPlayerButton(p.MatchID).Font = New Font("Tahoma", CInt(awayFieldPlayerButton(p.MatchID).Height * (7 / 44)), FontStyle.Bold)
                SetAwayPlayerControlLocation(p)
            Next
        Catch ex As Exception

        End Try

        ' This must come after both loops, because each loop divides by the previous size.
        ' Updating it earlier would make every ratio 1 and stop the buttons from moving.
        GlobalMatch.FieldPanelSize = FieldFieldPanel.Size ' record the last field panel size for rescaling next resize

        ' Rotation Confirm/Clear Buttons
        HomeRotationConfirmButton.Size = New Size(FieldFieldPanel.Height * 0.185, FieldFieldPanel.Width * 0.054)
        ' Rotation buttons are 0.185 of the field height wide and 0.054 of the field width tall.
        ' The home Clear button sits 3 pixels to the right of Confirm.
        HomeRotationClearButton.Size = New Size(FieldFieldPanel.Height * 0.185, FieldFieldPanel.Width * 0.054)
        HomeRotationClearButton.Location = New Point(HomeRotationConfirmButton.Right + 3, HomeRotationClearButton.Location.Y)

        AwayRotationClearButton.Size = New Size(FieldFieldPanel.Height * 0.185, FieldFieldPanel.Width * 0.054)
        ' Away buttons are right-aligned: Clear is placed first, 3 pixels from the right edge, and
        ' Confirm is placed 3 pixels left of Clear's Left. That's why Clear must be positioned
        ' before Confirm.
        AwayRotationClearButton.Location = New Point(FieldFieldPanel.Width - 3 - AwayRotationClearButton.Width, AwayRotationClearButton.Location.Y)
        AwayRotationConfirmButton.Size = New Size(FieldFieldPanel.Height * 0.185, FieldFieldPanel.Width * 0.054)
        AwayRotationConfirmButton.Location = New Point(AwayRotationClearButton.Left - 3 - AwayRotationConfirmButton.Width, AwayRotationConfirmButton.Location.Y)

        ' Rotation Count
        FieldRotationCountLayoutPanel.Size = New Size(FieldFieldPanel.Height * (125 / 335), FieldFieldPanel.Width * (48 / 649))
        ' The rotation count block is pinned 3 pixels in from the field panel's top-right corner.
        FieldRotationCountLayoutPanel.Location = New Point(FieldFieldPanel.Width - 3 - FieldRotationCountLayoutPanel.Width, 3)

        ' -- Quarter
        FieldRotationCountQuarterHeaderLabel.Location = New Point((FieldRotationCountQuarterPanel.Width - FieldRotationCountQuarterHeaderLabel.Width) / 2, -2)
        ' The font size is a point size derived from the panel's pixel height at 39/72. The next
        ' line rebuilds the font in bold from this one.
        FieldRotationCountQuarterLabel.Font = New Font("Segoe UI", FieldRotationCountQuarterPanel.Height * (39 / 72))
        FieldRotationCountQuarterLabel.Font = New Font(FieldRotationCountQuarterLabel.Font, FontStyle.Bold)
        ' The label is placed after its font is set, so centring uses its size at that point. It
        ' is centred horizontally and vertically within the space below the header, shifted by the
        ' header's bottom less 3.
        FieldRotationCountQuarterLabel.Location = New Point((FieldRotationCountQuarterPanel.Width - FieldRotationCountQuarterLabel.Width) / 2, (FieldRotationCountQuarterPanel.Height - FieldRotationCountQuarterHeaderLabel.Height - FieldRotationCountQuarterLabel.Height) / 2 + FieldRotationCountQuarterHeaderLabel.Bottom - 3)

        ' -- Match
        FieldRotationCountMatchHeaderLabel.Location = New Point((FieldRotationCountMatchPanel.Width - FieldRotationCountMatchHeaderLabel.Width) / 2, -2)
        FieldRotationCountMatchLabel.Font = New Font("Segoe UI", FieldRotationCountQuarterPanel.Height * (39 / 72))
        FieldRotationCountMatchLabel.Font = New Font(FieldRotationCountMatchLabel.Font, FontStyle.Bold)
        FieldRotationCountMatchLabel.Location = New Point((FieldRotationCountMatchPanel.Width - FieldRotationCountMatchLabel.Width) / 2, (FieldRotationCountMatchPanel.Height - FieldRotationCountMatchHeaderLabel.Height - FieldRotationCountMatchLabel.Height) / 2 + FieldRotationCountMatchHeaderLabel.Bottom - 3)

        ' -- Speed
        FieldRotationCountSpeedHeaderLabel.Location = New Point((FieldRotationCountSpeedPanel.Width - FieldRotationCountSpeedHeaderLabel.Width) / 2, -2)
        ' The speed value uses a smaller 27/72 ratio and stays regular weight. TickHomeTeam
        ' re-centres it each second as its text changes.
        FieldRotationCountSpeedLabel.Font = New Font("Segoe UI", FieldRotationCountSpeedPanel.Height * (27 / 72))
        FieldRotationCountSpeedLabel.Location = New Point((FieldRotationCountSpeedPanel.Width - FieldRotationCountSpeedLabel.Width) / 2, (FieldRotationCountSpeedPanel.Height - FieldRotationCountSpeedHeaderLabel.Height - FieldRotationCountSpeedLabel.Height) / 2 + FieldRotationCountSpeedHeaderLabel.Bottom - 3)

        ' Home Rotations
        HomeRotationNumberColumn.Width = (HomeRotationListView.Width - 5) * (25 / 158)
        ' The columns share the list width less 5 in the ratio 25:93:40, which sums to 158. The
        ' font is 8 point when the list is 163 pixels wide.
        HomeRotationPlayerColumn.Width = (HomeRotationListView.Width - 5) * (93 / 158)
        HomeRotationTimeColumn.Width = (HomeRotationListView.Width - 5) * (40 / 158)
        HomeRotationListView.Font = New Font("Segoe UI", HomeRotationListView.Width * (8 / 163))

        ' - All Rotations
        HomeFieldRotationsQuarterColumn.Width = (HomeFieldRotationsListView.Width - 5) * (36 / 158)
        ' The quarter, time and count columns split the width less 5 as 36:60:62 of 158. The
        ' list's height is 113/649 of the bench panel height.
        HomeFieldRotationsTimeColumn.Width = (HomeFieldRotationsListView.Width - 5) * (60 / 158)
        HomeFieldRotationsCountColumn.Width = (HomeFieldRotationsListView.Width - 5) * (62 / 158)
        HomeFieldRotationsListView.Font = New Font("Segoe UI", HomeFieldRotationsListView.Width * (8 / 163))
        HomeFieldRotationsListView.Height = FieldHomeBenchPanel.Height * (113 / 649)

        ' Away Rotations
        ' - All Rotations
        AwayFieldRotationsQuarterColumn.Width = (AwayFieldRotationsListView.Width - 5) * (36 / 158)
        ' The away totals list uses the same ratios against the away bench panel.
        AwayFieldRotationsTimeColumn.Width = (AwayFieldRotationsListView.Width - 5) * (60 / 158)
        AwayFieldRotationsCountColumn.Width = (AwayFieldRotationsListView.Width - 5) * (62 / 158)
        AwayFieldRotationsListView.Font = New Font("Segoe UI", AwayFieldRotationsListView.Width * (8 / 163))
        AwayFieldRotationsListView.Height = FieldAwayBenchPanel.Height * (113 / 649)

        ' Bench ordering is refreshed after resizing; the away bench only when opposition
        ' interchanges are recorded.
        SortHomeFieldBenchPlayers()
        If GlobalMatch.RecordOppositionInterchange = True Then SortAwayFieldBenchPlayers()

    End Sub

    Private Sub MatchForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize events do nothing until _formLoaded is True, and they go through ResizeForm.
        If _formLoaded = True Then
            ResizeForm()
        End If
    End Sub

#Region "Timer"

    ' Game time timer 
    Private Sub PowerChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.PowerModeChangedEventArgs)
        ' Resume and other modes are only logged. Suspend also calls
        ' NetworkModule.Disconnect(False).
        If e.Mode = Microsoft.Win32.PowerModes.Resume Then
            LogModule.LogMessage(66, "Power Changed - Resume")
        ElseIf e.Mode = Microsoft.Win32.PowerModes.Suspend Then
            LogModule.LogMessage(67, "Power Changed - Suspend")
            NetworkModule.Disconnect(False)
        Else
            ' Any other mode is logged with its enum value appended to the text.
            LogModule.LogMessage(68, "Power Changed - " & e.Mode)
        End If
    End Sub

    Private Sub MainTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainTimer.Tick
        Try
            'Secondary Save backup, every 30 seconds of the quarter
            If GlobalMatch.CurrentTime Mod 30 = 0 Then
                ' The backup check runs before this tick's time increment, so it also fires at
                ' time 0. A failed backup is discarded so the clock keeps running.
                Try
                    SaveModule.SaveMatchBackup()
                Catch ex As Exception

                End Try
            End If
            ' Only the current quarter's time is incremented here. The label then shows
            ' GlobalMatch.CurrentTime as read after this increment.
            GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time += 1
            CurrentTimeLabel.Text = String.Format("Current Time: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime, False), GlobalMatch.CurrentQuarter)

            ' The team totals and player times are ticked before the panels below read the
            ' selected player's times.
            TickHomeTeam()
            TickHomePlayers()
            ' These panels show the first entry of _homeFieldSwitchList, so they are updated only
            ' while a player is selected (the home panel stays Visible, hidden by its column).
            If (HomePlayerPanel.Visible = True Or HomePositionPlayerPanel.Visible = True Or FieldPlayerPanel.Visible = True) And _homeFieldSwitchList.Count >= 1 Then
                ' The three panel sets all show the same current, quarter and match times for the
                ' first selected player.
                HomePlayerPanelCurrentLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).CurrentTime, False)
                HomePositionPlayerPanelCurrentLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).CurrentTime, False)
                FieldPlayerPanelCurrentLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).CurrentTime, False)
                HomePlayerPanelQuarterLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Quarter(GlobalMatch.CurrentQuarter).Time, False)
                HomePositionPlayerPanelQuarterLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Quarter(GlobalMatch.CurrentQuarter).Time, False)
                FieldPlayerPanelQuarterLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Quarter(GlobalMatch.CurrentQuarter).Time, False)
                HomePlayerPanelMatchLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).MatchTime, False)
                HomePositionPlayerPanelMatchLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).MatchTime, False)
                FieldPlayerPanelMatchLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).MatchTime, False)
            End If
            ' Away team and player ticks run only when opposition interchanges are being recorded.
            If GlobalMatch.RecordOppositionInterchange = True Then
                TickAwayTeam()
                TickAwayPlayers()
            End If

        Catch ex As Exception
            ' Errors are logged only when _logTimerError is True and are otherwise dropped,
            ' leaving the timer running.
            If _logTimerError = True Then LogModule.LogMessage(69, ex.Message)
        End Try

    End Sub

    ' Tick the total time for the home team
    Private Sub TickHomeTeam()
        ' The method marshals to the UI thread the same way ResizeFieldView does before touching
        ' any list view.
        If Me.InvokeRequired = True Then
            Me.Invoke(New MethodInvoker(AddressOf TickHomeTeam))
            Exit Sub
        End If

        Try
            ' - Field Rotation List - ensure correct elapsed time
            With HomeFieldListView.Items(HomeFieldListView.Items.Count - 1)
                ' Only the last row of the field rotation list gets its quarter and match times
                ' refreshed.
                .SubItems(HomeFieldQuarterColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime, False)
                .SubItems(HomeFieldMatchColumn.Index).Text = CalcMinutes(GlobalMatch.MatchTime, False)
            End With

            ' - Home events
            GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Last.Time += 1

            ' - Home rotations list views
            ' -- speed
            GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed = CalcRotationsSpeed("Home")
            ' Quarter rows are indexed as CurrentQuarter - 1, so quarter 1 uses row 0. The last
            ' row of each list holds the match totals.
            HomeRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomeRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime, False)
            HomeRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomeRotationsProjectedColumn.Index).Text = CalcHomeProjectedRotations()
            HomeRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomeRotationsSpeedColumn.Index).Text = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed.ToString("N1")
            HomeRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomeRotationsRateColumn.Index).Text = CalcRotationsRate(GlobalMatch.CurrentTime, GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations, True)
            HomeFieldRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomeFieldRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime, False)
            HomePositionRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomePositionRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime, False)
            HomeRotationsListView.Items(HomeRotationsListView.Items.Count - 1).SubItems(HomeRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.MatchTime, False)
            ' The match projection is the sum of the first four rows' projected text parsed with
            ' CInt. Non-numeric text or fewer than four rows throws, and the handler at the end of
            ' this method catches it.
            HomeRotationsListView.Items(HomeRotationsListView.Items.Count - 1).SubItems(HomeRotationsProjectedColumn.Index).Text = CInt(HomeRotationsListView.Items(0).SubItems(HomeRotationsProjectedColumn.Index).Text) + CInt(HomeRotationsListView.Items(1).SubItems(HomeRotationsProjectedColumn.Index).Text) + CInt(HomeRotationsListView.Items(2).SubItems(HomeRotationsProjectedColumn.Index).Text) + CInt(HomeRotationsListView.Items(3).SubItems(HomeRotationsProjectedColumn.Index).Text)
            HomeRotationsListView.Items(HomeRotationsListView.Items.Count - 1).SubItems(HomeRotationsSpeedColumn.Index).Text = GlobalMatch.HomeTeam.MatchRotationSpeed.ToString("N1")
            HomeRotationsListView.Items(HomeRotationsListView.Items.Count - 1).SubItems(HomeRotationsRateColumn.Index).Text = CalcRotationsRate(GlobalMatch.MatchTime, GlobalMatch.HomeTeam.MatchRotations, True)
            HomeFieldRotationsListView.Items(HomeFieldRotationsListView.Items.Count - 1).SubItems(HomeFieldRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.MatchTime, False)
            HomePositionRotationsListView.Items(HomePositionRotationsListView.Items.Count - 1).SubItems(HomePositionRotationsTimeColumn.Index).Text = CalcMinutes(GlobalMatch.MatchTime, False)

            ' - Quarter details on Home position panel
            HomePositionRotationsQuarterRateLabel.Text = "Rate: " & CalcRotationsRate(GlobalMatch.CurrentTime, GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations, False)
            HomePositionRotationsQuarterSpeedLabel.Text = "Speed: " & GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed.ToString("N1")
            HomePositionRotationsMatchRateLabel.Text = "Rate: " & CalcRotationsRate(GlobalMatch.MatchTime, GlobalMatch.HomeTeam.MatchRotations, False)
            HomePositionRotationsMatchSpeedLabel.Text = "Speed: " & GlobalMatch.HomeTeam.MatchRotationSpeed.ToString("N1")

            ' - Rotation Count Layout
            FieldRotationCountSpeedLabel.Text = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed.ToString("N1")
            With FieldRotationCountSpeedLabel
                .Location = New Point((FieldRotationCountSpeedPanel.Width - FieldRotationCountSpeedLabel.Width) / 2, (FieldRotationCountSpeedPanel.Height - FieldRotationCountSpeedHeaderLabel.Height - FieldRotationCountSpeedLabel.Height) / 2 + FieldRotationCountSpeedHeaderLabel.Bottom - 3)
                ' The alert threshold is checked first, so a speed under both limits shows the
                ' alert colours. With an alert of 3 and a warning of 5, a speed of 4.2 shows
                ' warning colours and 5.0 shows light green.
                If GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed < GlobalSettings.Interchange.SpeedAlert Then
                    FieldRotationCountSpeedPanel.BackColor = AlertColour
                    FieldRotationCountSpeedPanel.ForeColor = AlertForeColour
                ElseIf GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).RotationSpeed < GlobalSettings.Interchange.SpeedWarning Then
                    FieldRotationCountSpeedPanel.BackColor = WarningColour
                    FieldRotationCountSpeedPanel.ForeColor = WarningForeColour
                Else
                    FieldRotationCountSpeedPanel.BackColor = Color.LightGreen
                    FieldRotationCountSpeedPanel.ForeColor = Color.Black
                End If

                ' Goal rotations at least GoalCheckLength old are removed one at a time,
                ' restarting the For Each after each removal. This avoids modifying the list while
                ' it is being enumerated. At time 400 with a length of 120, an entry at 270 (130
                ' old) is dropped.
                If GlobalSettings.Interchange.GoalCheckSystem = True Then
                    Dim removed As Boolean
                    Do
                        removed = False
                        For Each r As MatchTeamGoalRotation In _homeGoalRotationList
                            If GlobalMatch.CurrentTime - r.Time >= GlobalSettings.Interchange.GoalCheckLength Then
                                _homeGoalRotationList.Remove(r)
                                removed = True
                                Exit For
                            End If
                        Next
                    Loop While removed = True
                End If
            End With

        Catch ex As Exception
            ' Failures are logged only when _homeLogTimerError is True. Either way, the remaining
            ' updates for this tick are skipped.
            If _homeLogTimerError = True Then LogModule.LogMessage(70, ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace

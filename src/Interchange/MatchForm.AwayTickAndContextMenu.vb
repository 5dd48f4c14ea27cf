' Updates the away team's interchange display once per tick and builds the player right-click
' menu. A caller passes each away player to the field or bench tick routine. That routine moves
' onto the UI thread, advances the field player's quarter and position counters, and rewrites the
' time and percentage cells in the field, bench and monitor list views. When alerts apply, it
' colours the current-time cell and then runs the shared alert routine for the quarter, match and
' percentage cells. The menu's Opening handler stores the right-clicked player in
' _selectedContextID and _selectedContextType, and the Interchange click handler reads them later,
' so Opening must have run first.
Option Explicit On

Imports System.ComponentModel
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region "Class variables"

#End Region

#Region "Tick methods"

    ''' <summary>
    ''' Per-tick update for an away player on the field. This is the only routine here that adds
    ''' time. It adds one to the player's current-quarter time and, if a position is set, to that
    ''' position's time. The bench routine only redraws cells.
    ''' </summary>
    Private Sub TickAwayFieldPlayer(ByVal awayPlayer As MatchPlayer)

        ' List view cells may only be touched on the UI thread. A call from another thread
        ' re-enters this same method through Invoke, which blocks until the UI thread has run it,
        ' so the counter is bumped exactly once.
        If Me.InvokeRequired Then
            Dim d As New _tickAwayPlayerDelegate(AddressOf TickAwayFieldPlayer)
            Me.Invoke(d, New Object() {awayPlayer})
        Else

            Try

                ' The quarter counter is advanced before any cell is drawn, so every column below
                ' reflects this tick.
                awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time += 1

                ' The Current column is left frozen once the player is marked substituted. The
                ' other columns keep updating.
                If Not awayPlayer.IsSubstituted Then AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldCurrentColumn.Index).Text = CalcMinutes(awayPlayer.CurrentTime, False)

                ' Quarter percent compares the player's quarter time with the quarter clock. For
                ' example, 300 of 600 ticks gives 50%. The True form of CalcPercent is the one
                ' displayed, while the alert tests further down receive the False form.
                AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldQuarterColumn.Index).Text = CalcMinutes(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, False)
                AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldQuarterPercentColumn.Index).Text = CalcPercent(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True)
                AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldMatchColumn.Index).Text = CalcMinutes(awayPlayer.MatchTime, False)
                AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldMatchPercentColumn.Index).Text = CalcPercent(awayPlayer.MatchTime, GlobalMatch.MatchTime, True)

                ' Monitored players also appear in the monitor list, at MonitorListID, and that
                ' row is kept in step with the field row.
                If awayPlayer.IsMonitored Then
                    AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorQuarterColumn.Index).Text = CalcMinutes(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, False)
                    AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorMatchColumn.Index).Text = CalcMinutes(awayPlayer.MatchTime, False)
                End If

                ' An empty Position means no position is assigned, and then no per-position time
                ' accrues.
                If awayPlayer.Settings.Position <> "" Then awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Position(awayPlayer.Settings.Position).Time += 1

                ' Colouring happens only for a player with no injury status, with per-player
                ' alerts enabled, and with the global alert system on. Otherwise every cell keeps
                ' whatever colour it already had.
                If awayPlayer.InjuryStatus = MatchPlayerInjuryStatus.Unassigned And Not awayPlayer.Settings.DisableAlerts And GlobalSettings.Interchange.AlertSystem Then

                    ' Alert is tested before warning, so a time meeting both thresholds shows the
                    ' alert colour.
                    If awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsFieldAlert(awayPlayer.CurrentTime) Then

                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldCurrentColumn.Index).BackColor = AlertColour

                        If awayPlayer.IsMonitored Then
                            AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorCurrentColumn.Index).BackColor = AlertColour
                        End If

                    ElseIf awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsFieldWarning(awayPlayer.CurrentTime) Then

                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldCurrentColumn.Index).BackColor = WarningColour

                        If awayPlayer.IsMonitored Then
                            AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorCurrentColumn.Index).BackColor = WarningColour
                        End If

                    Else

                        ' Below both thresholds the Current cell goes back to Cornsilk, clearing
                        ' any colour from an earlier tick.
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldCurrentColumn.Index).BackColor = Color.Cornsilk

                        If awayPlayer.IsMonitored Then
                            AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorCurrentColumn.Index).BackColor = Color.Cornsilk
                        End If

                    End If

                    ' The quarter, match and percentage cells are coloured by the shared routine,
                    ' which picks the field or bench list from the player's Status.
                    TickAwayPlayerAlert(awayPlayer)

                End If

            Catch ex As Exception

                ' Errors are swallowed so one bad row does not stop the remaining players' ticks.
                ' They are logged, under code 77, only while _awayLogTimerError is set.
                If _awayLogTimerError Then LogMessage(77, ex.Message)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Per-tick redraw for an away player who is off the field. Nothing is incremented here,
    ''' because bench time is derived from the quarter clock minus the player's field time.
    ''' </summary>
    Private Sub TickAwayBenchPlayer(ByVal awayPlayer As MatchPlayer)

        If Me.InvokeRequired Then
            Dim d As New _tickAwayPlayerDelegate(AddressOf TickAwayBenchPlayer)
            Me.Invoke(d, New Object() {awayPlayer})
        Else

            Try

                ' As on the field, a substituted player's Current column stops updating.
                If Not awayPlayer.IsSubstituted Then AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchCurrentColumn.Index).Text = CalcMinutes(awayPlayer.CurrentTime, False)

                ' Bench time is quarter clock minus quarter field time. For example, with 600
                ' ticks elapsed and 420 on the field, the cell shows 180 ticks formatted by
                ' CalcMinutes.
                AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchBenchColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime - awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, False)
                AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchQuarterPercentColumn.Index).Text = CalcPercent(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True)

                If awayPlayer.IsMonitored Then
                    AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorBenchColumn.Index).Text = CalcMinutes(GlobalMatch.CurrentTime - awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, False)
                End If

                ' Uses the same gate as the field tick: no injury status, alerts not disabled, and
                ' the alert system on.
                If awayPlayer.InjuryStatus = MatchPlayerInjuryStatus.Unassigned And Not awayPlayer.Settings.DisableAlerts And GlobalSettings.Interchange.AlertSystem Then

                    ' A bench player has only one colour state, ready-to-go, tested against
                    ' CurrentTime. Anything else resets the cell to Cornsilk.
                    If awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsReadyToGo(awayPlayer.CurrentTime) Then

                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchCurrentColumn.Index).BackColor = ReadyToGoColour

                        If awayPlayer.IsMonitored Then
                            AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorCurrentColumn.Index).BackColor = ReadyToGoColour
                        End If

                    Else

                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchCurrentColumn.Index).BackColor = Color.Cornsilk

                        If awayPlayer.IsMonitored Then
                            AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorCurrentColumn.Index).BackColor = Color.Cornsilk
                        End If

                    End If

                    ' Bench players still get quarter and match colouring, which lands in the
                    ' bench list columns because Status is not Field.
                    TickAwayPlayerAlert(awayPlayer)

                End If

            Catch ex As Exception

                If _awayLogTimerError Then LogMessage(78, ex.Message)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Colours the quarter-minutes, quarter-percent, match-minutes and match-percent cells from the
    ''' player's thresholds. Each colour is written to the row in the list that matches Status, and
    ''' to the monitor row if the player is monitored.
    ''' </summary>
    Private Sub TickAwayPlayerAlert(ByVal awayPlayer As MatchPlayer)

        ' The field and bench ticks call this already on the UI thread, so the Invoke path is
        ' taken only for a call from another thread.
        If Me.InvokeRequired Then
            Dim d As New _tickAwayPlayerDelegate(AddressOf TickAwayPlayerAlert)
            Me.Invoke(d, New Object() {awayPlayer})
        Else

            Try

                ' Quarter-minutes thresholds come from the current quarter's settings. When
                ' neither alert nor warning holds, these cells are not recoloured here.
                If awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsMinutesAlert(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time) Then

                    ' Status chooses the row. Field uses FieldListID in the field list, and any
                    ' other status uses BenchListID in the bench list.
                    If awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldQuarterColumn.Index).BackColor = AlertColour
                    Else
                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchQuarterColumn.Index).BackColor = AlertColour
                    End If

                    If awayPlayer.IsMonitored Then AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorQuarterColumn.Index).BackColor = AlertColour

                ElseIf awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsMinutesWarning(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time) Then

                    If awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldQuarterColumn.Index).BackColor = WarningColour
                    Else
                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchQuarterColumn.Index).BackColor = WarningColour
                    End If

                    If awayPlayer.IsMonitored Then AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorQuarterColumn.Index).BackColor = WarningColour

                End If

                ' The percent cells always get a colour. AntiqueWhite is the default, and it is
                ' replaced by an alert or warning colour when a threshold is met, alert taking
                ' precedence.
                Dim qperColor As Color = Color.AntiqueWhite

                If awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsPercentAlert(CalcPercent(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, False)) Then
                    qperColor = AlertColour
                ElseIf awayPlayer.Settings.Quarter(GlobalMatch.CurrentQuarter).IsPercentWarning(CalcPercent(awayPlayer.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, False)) Then
                    qperColor = WarningColour
                End If

                If awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then
                    AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldQuarterPercentColumn.Index).BackColor = qperColor
                Else
                    AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchQuarterPercentColumn.Index).BackColor = qperColor
                End If

                If awayPlayer.IsMonitored Then AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorQuarterPercentColumn.Index).BackColor = qperColor

                ' Match-minutes thresholds use the player's whole-match settings rather than a
                ' quarter's, tested against MatchTime.
                If awayPlayer.Settings.IsMinutesAlert(awayPlayer.MatchTime) Then

                    If awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldMatchColumn.Index).BackColor = AlertColour
                    Else
                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchMatchColumn.Index).BackColor = AlertColour
                    End If

                    If awayPlayer.IsMonitored Then AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorMatchColumn.Index).BackColor = AlertColour

                ElseIf awayPlayer.Settings.IsMinutesWarning(awayPlayer.MatchTime) Then

                    If awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then
                        AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldMatchColumn.Index).BackColor = WarningColour
                    Else
                        AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchMatchColumn.Index).BackColor = WarningColour
                    End If

                    If awayPlayer.IsMonitored Then AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorMatchColumn.Index).BackColor = WarningColour

                End If

                ' The match-percent default is LemonChiffon, kept distinct from the
                ' quarter-percent default.
                Dim matchperColor As Color = Color.LemonChiffon

                ' Match percent is player match time over the match clock. For example, 1800 of
                ' 2400 ticks is 75%, and that value is then tested against the alert and warning
                ' thresholds.
                If awayPlayer.Settings.IsPercentAlert(CalcPercent(awayPlayer.MatchTime, GlobalMatch.MatchTime, False)) Then
                    matchperColor = AlertColour
                ElseIf awayPlayer.Settings.IsPercentWarning(CalcPercent(awayPlayer.MatchTime, GlobalMatch.MatchTime, False)) Then
                    matchperColor = WarningColour
                End If

                If awayPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then
                    AwayFieldListView.Items(awayPlayer.FieldListID).SubItems(AwayFieldMatchPercentColumn.Index).BackColor = matchperColor
                Else
                    AwayBenchListView.Items(awayPlayer.BenchListID).SubItems(AwayBenchMatchPercentColumn.Index).BackColor = matchperColor
                End If

                If awayPlayer.IsMonitored Then AwayMonitorListView.Items(awayPlayer.MonitorListID).SubItems(AwayMonitorMatchPercentColumn.Index).BackColor = matchperColor

            Catch ex As Exception

                ' Logged under code 79, only when _awayLogTimerError is set, matching the tick
                ' routines.
                If _awayLogTimerError Then LogMessage(79, ex.Message)

            End Try

        End If

    End Sub

#End Region

#Region "Context menu handlers"

    ''' <summary>
    ''' Runs before the menu is shown. It records which player was clicked and sets each item's
    ''' visibility and check state from the match state and that player's settings.
    ''' </summary>
    Private Sub PlayerContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PlayerContextMenu.Opening

        Try

            ' The clicked control's Tag holds the player's index in its team, and its Name is the
            ' team key. The Interchange handler matches that key against "Home" and "Away".
            _selectedContextID = CInt(PlayerContextMenu.SourceControl.Tag)
            _selectedContextType = PlayerContextMenu.SourceControl.Name

            Dim contextPlayer As New MatchPlayer
            ' The player is looked up by team key and index, so a control whose Tag or Name does
            ' not match a player raises an error and lands in the catch.
            contextPlayer = GlobalMatch.Team(_selectedContextType).Players(_selectedContextID)

            PlayerNameContextItem.Text = contextPlayer.FullName(GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)

            ' Manual interchange is offered only in a practice match or a NABCup match. Switching
            ' teams further needs opposition interchange recording.
            InterchangeContextItem.Visible = GlobalMatch.PracticeMatch Or GlobalMatch.NABCup
            SwitchTeamsContextMenu.Visible = (GlobalMatch.PracticeMatch Or GlobalMatch.NABCup) And GlobalMatch.RecordOppositionInterchange
            ' Substitute toggling is available only before the first quarter starts (quarter 0),
            ' and only when substitute rules apply.
            SubstituteContextItem.Visible = GlobalMatch.CurrentQuarter = 0 And GlobalMatch.SubstituteRules

            SubstituteContextItem.Checked = contextPlayer.Status = MatchPlayer.MatchPlayerStatus.Substitute

            ' Manual alerts need the match to be under way and not at full time, and the
            ' certificate must either carry the trial flag or have an InterchangeType above 1.
            ManualAlertContextItem.Visible = GlobalMatch.Status <> "FULL TIME" And GlobalMatch.CurrentQuarter > 0 And (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
            ManualAlertContextItem.Checked = contextPlayer.AlertStatus = 1

            ' Disabling alerts is meaningful only while the global alert system is on, so the item
            ' is hidden otherwise.
            DisableAlertsContextItem.Visible = GlobalSettings.Interchange.AlertSystem And GlobalMatch.Status <> "FULL TIME" And (GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1)
            DisableAlertsContextItem.Checked = contextPlayer.Settings.DisableAlerts

            AssessingContextItem.Visible = GlobalMatch.Status <> "FULL TIME" And GlobalMatch.CurrentQuarter > 0
            ' These tests depend on the MatchPlayerStatus ordering: Field is below the other
            ' statuses, so "> Field" picks every non-starter. The same ordering is used by "<
            ' Substitute" and ">= Bench" below.
            InjuredContextItem.Visible = GlobalMatch.CurrentQuarter > 0 And contextPlayer.Status > MatchPlayer.MatchPlayerStatus.Field
            IcedUpContextItem.Visible = GlobalMatch.CurrentQuarter > 0 And contextPlayer.Status > MatchPlayer.MatchPlayerStatus.Field

            AssessingContextItem.Checked = contextPlayer.InjuryStatus = MatchPlayerInjuryStatus.Assessing
            InjuredContextItem.Checked = contextPlayer.InjuryStatus = MatchPlayerInjuryStatus.Injured
            IcedUpContextItem.Checked = contextPlayer.InjuryStatus = MatchPlayerInjuryStatus.Iced

            ' Position is offered to starters only, going by the existing ordering note, and not
            ' after full time.
            PositionContextItem.Visible = contextPlayer.Status < MatchPlayer.MatchPlayerStatus.Substitute And GlobalMatch.Status <> "FULL TIME"

            PositionBackContextItem.Checked = contextPlayer.Settings.Position = "Back"
            PositionForwardContextItem.Checked = contextPlayer.Settings.Position = "Forward"
            PositionMidfieldContextItem.Checked = contextPlayer.Settings.Position = "Midfield"

            RotationContextItem.Visible = GlobalMatch.Status <> "FULL TIME"

            ' Each rotation item is checked by exact colour equality. If the stored colour is none
            ' of these, no rotation item is checked.
            RotationNoneContextItem.Checked = contextPlayer.Settings.RotationColour = Color.Transparent
            RotationBlueContextItem.Checked = contextPlayer.Settings.RotationColour = Color.Blue
            RotationGreenContextItem.Checked = contextPlayer.Settings.RotationColour = Color.LawnGreen
            RotationOrangeContextItem.Checked = contextPlayer.Settings.RotationColour = Color.Orange
            RotationPinkContextItem.Checked = contextPlayer.Settings.RotationColour = Color.DeepPink
            RotationPurpleContextItem.Checked = contextPlayer.Settings.RotationColour = Color.Purple
            RotationRedContextItem.Checked = contextPlayer.Settings.RotationColour = Color.Red
            RotationYellowContextItem.Checked = contextPlayer.Settings.RotationColour = Color.Yellow

            ' Each separator follows the visibility of the group it divides, so the menu shows no
            ' stray dividers when that group is hidden.
            ContextMenuSeperator2.Visible = GlobalMatch.CurrentQuarter = 0 And GlobalMatch.SubstituteRules And GlobalMatch.Status <> "FULL TIME"
            ContextMenuSeperator3.Visible = GlobalMatch.Status <> "FULL TIME"
            ContextMenuSeperator4.Visible = GlobalMatch.CurrentQuarter > 0 And (GlobalMatch.Status <> "FULL TIME" Or contextPlayer.Status >= MatchPlayer.MatchPlayerStatus.Bench)
            ContextMenuSeperator5.Visible = GlobalMatch.Status <> "FULL TIME"

        Catch ex As Exception

            ' Unlike the tick routines, a failure here is always logged, under code 80.
            LogMessage(80, ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Moves the player recorded by the Opening handler between field and bench, either way round,
    ''' then redraws and re-sorts that team's lists.
    ''' </summary>
    Private Sub InterchangeContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InterchangeContextItem.Click

        ' show error message and exit sub when bench is full
        Dim benchSize As Integer = 0

        ' Every non-starter is counted, including the clicked player if already on the bench. The
        ' limit applies only when a starter is moved to the bench.
        For Each benchPlayer As MatchPlayer In GlobalMatch.Team(_selectedContextType).Players
            If benchPlayer.Status > MatchPlayer.MatchPlayerStatus.Field Then benchSize += 1
        Next

        ' The bench is capped at 12 non-starters. For example, with 12 already off the field,
        ' clicking a field player shows the error and stops, while clicking a bench player still
        ' lets them go to the field.
        If benchSize >= 12 And GlobalMatch.Team(_selectedContextType).Players(_selectedContextID).Status = MatchPlayer.MatchPlayerStatus.Field Then
            MessageBox.Show(String.Format("Maximum bench players (12) reached for [{0}].{1}[{2}] cannot be moved.", GlobalMatch.Team(_selectedContextType).Name, vbCrLf, GlobalMatch.Team(_selectedContextType).Players(_selectedContextID).ToString), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' The team key from the Opening handler selects the home or away controls. A key matching
        ' neither case does nothing.
        Select Case _selectedContextType
            Case "Home"
                ' A status above Field means the player is currently off the field, so this branch
                ' brings them on.
                If GlobalMatch.HomeTeam.Players(_selectedContextID).Status > MatchPlayer.MatchPlayerStatus.Field Then
                    ' The button is resized to field proportions before the move. The location set
                    ' after the move uses this new size.
                    homeFieldPlayerButton(_selectedContextID).Size = New Size(CInt(FieldMainPanel.Height * 0.23), CInt(FieldMainPanel.Width * 0.044))
                    DoHomePlayerToField(GlobalMatch.HomeTeam.Players(_selectedContextID))
                    ' A home player brought on is placed 4 pixels in from the bottom-left corner
                    ' of the field panel.
                    GlobalMatch.HomeTeam.Players(_selectedContextID).FieldLocation = New Point(4, FieldFieldPanel.Height - homeFieldPlayerButton(_selectedContextID).Height - 4)
                    SetHomePlayerControlLocation(GlobalMatch.HomeTeam.Players(_selectedContextID))
                Else
                    ' Going to the bench, the button is sized to the bench panel's width less 10
                    ' pixels.
                    homeFieldPlayerButton(_selectedContextID).Size = New Size(FieldHomeBenchPanel.Width - 10, CInt(FieldMainPanel.Width * 0.044))
                    DoHomePlayerToBench(GlobalMatch.HomeTeam.Players(_selectedContextID))
                End If
                ' Colours are reapplied after the move so the button matches its new status. The
                ' sorts then reorder every view that depends on status.
                SetHomePlayerColours(GlobalMatch.HomeTeam.Players(_selectedContextID), True)
                SortHomeBenchListView()
                SortHomeFieldListView()
                SortHomeFieldBenchPlayers()
                SortHomeRotationListView()
                SortHomePositionPlayers()
            Case "Away"
                If GlobalMatch.AwayTeam.Players(_selectedContextID).Status > MatchPlayer.MatchPlayerStatus.Field Then
                    awayFieldPlayerButton(_selectedContextID).Size = New Size(CInt(FieldMainPanel.Height * 0.23), CInt(FieldMainPanel.Width * 0.044))
                    DoAwayPlayerToField(GlobalMatch.AwayTeam.Players(_selectedContextID))
                    ' An away player brought on is placed 4 pixels in from the bottom-right
                    ' corner, using the button's new width and height.
                    GlobalMatch.AwayTeam.Players(_selectedContextID).FieldLocation = New Point(FieldFieldPanel.Width - awayFieldPlayerButton(_selectedContextID).Width - 4, FieldFieldPanel.Height - awayFieldPlayerButton(_selectedContextID).Height - 4)
                    SetAwayPlayerControlLocation(GlobalMatch.AwayTeam.Players(_selectedContextID))
                Else
                    awayFieldPlayerButton(_selectedContextID).Size = New Size(FieldAwayBenchPanel.Width - 10, CInt(FieldMainPanel.Width * 0.044))
                    DoAwayPlayerToBench(GlobalMatch.AwayTeam.Players(_selectedContextID))
                End If
                ' Colours are reapplied and the away bench, field and field/bench views are
                ' re-sorted for the new status.
                SetAwayPlayerColours(GlobalMatch.AwayTeam.Players(_selectedContextID), True)
                SortAwayBenchListView()
                SortAwayFieldListView()
                SortAwayFieldBenchPlayers()
        End Select

    End Sub
#End Region

End Class
End Namespace

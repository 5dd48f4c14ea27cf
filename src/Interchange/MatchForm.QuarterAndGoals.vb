' Manages a match's quarters and goals on the match form: ending or pausing a quarter, refreshing
' player names, building list rows, recording goals and setting up the home side. Most methods
' first check InvokeRequired and re-run themselves on the UI thread, so timer or network code can
' call them from other threads. The methods share GlobalMatch, GlobalSettings and the per-team
' goal rotation lists. CreateGoal reads the rotation lists that build up between goals and clears
' them after use. CreateGoal also calls UpdateGoalButtons, which rebuilds both goal counts from
' the stored goal lists.
Imports System.Windows.Forms
Imports LanmeRel.My.Resources
Imports LanmeRel.My.Resources.Resources
Imports System.IO
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
	Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Buttons"

#End Region

	''' <summary>
	''' Closes the current quarter by stopping the clock, saving the match and optionally showing
	''' the report and scoreboard. Each stage has its own Try block, so a failure while updating the
	''' display does not stop the save from running.
	''' </summary>
	Private Sub EndQuarter()
		If Me.InvokeRequired Then
			' Invoke blocks until the UI thread has run the method, and Return stops the calling
			' thread from running the body a second time.
			Me.Invoke(New MethodInvoker(AddressOf EndQuarter))
			Return
		End If

		EndHomeQuarter()

		If GlobalMatch.RecordOppositionInterchange = True Then
			' The away side keeps its own quarter records only when opposition interchange is
			' recorded.
			EndAwayQuarter()
		End If

		' Clearing the undo list means that no undo can reach back into a quarter that has already
		' ended.
		_undoList.Clear()

		' The replay flag is cleared here so it applies to a single quarter, and the match goes
		' back to full time, where the replay started.
		If GlobalMatch.ReplayQuarter = True Then
			GlobalMatch.ReplayQuarter = False
			GlobalMatch.CurrentQuarter = 4
		End If

		Try
			GlobalMatch.InProgress = False
			GlobalMatch.IsPaused = False
			' Disabling the timer stops the clock. The label then shows GlobalMatch.Status instead
			' of a running time.
			MainTimer.Enabled = False
			CurrentTimeLabel.Text = GlobalMatch.Status

			SetToolStripProperties()
		Catch ex As Exception
			LogMessage(89, ex.Message)
		End Try

		Try
			' The backup file is deleted only after SaveMatch returns without an exception. If the
			' save fails, control jumps to the Catch and the backup is kept.
			SaveMatch()
			If File.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & MatchFileExtension)) Then _
			File.Delete(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & MatchFileExtension))
		Catch ex As Exception
			LogMessage(90, ex.Message)
			MessageBox.Show(String.Format("Error: Unable to save the match.{0}{1}", vbCrLf, ex.Message), MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
		End Try

		Try
			If GlobalSettings.MatchReportAtInterval = True Then
				MatchReportForm.TeamType = "Home"
				' The report form uses Show, so it does not block. ShowDialog for the scoreboard
				' blocks until that form is closed, so the lines after it run only then.
				MatchReportForm.Show()
			End If

			If GlobalSettings.ScoreboardAtInterval = True Then
				ScoreboardForm.ShowDialog()
			End If
		Catch ex As Exception
			LogMessage(91, ex.Message)
		End Try

		' Replay is offered only at full time, on a machine that is not a network client and whose
		' server is stopped. All three conditions must hold, because And is applied to the full
		' expression.
		ReplayQuarterButton.Visible = ((GlobalMatch.Status = "FULL TIME") And (IsNetworkClient() = False) And (ConnectionLabel.Text = "Server Stopped"))

	End Sub

	''' <summary>
	''' Toggles between paused and running. Each branch sets the flag, the button caption, the time
	''' label and the timer together, so they stay in step with each other.
	''' </summary>
	Private Sub PauseQuarter()
		If Me.InvokeRequired Then
			Me.Invoke(New MethodInvoker(AddressOf PauseQuarter))
			Return
		End If

		Try
			Select Case GlobalMatch.IsPaused
				Case False
					GlobalMatch.IsPaused = True
					PauseQuarterButton.Text = "Resume Quarter"
					CurrentTimeLabel.Text = String.Format("Quarter Paused: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime, False), GlobalMatch.CurrentQuarter)
					MainTimer.Stop()
				Case True
					GlobalMatch.IsPaused = False
					PauseQuarterButton.Text = "Pause Quarter"
					CurrentTimeLabel.Text = String.Format("Current Time: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime, False), GlobalMatch.CurrentQuarter)
					MainTimer.Start()
			End Select

			' Goals cannot be entered while the clock is stopped, because both goal buttons follow
			' the pause flag.
			HomeGoalButton.Enabled = Not GlobalMatch.IsPaused
			AwayGoalButton.Enabled = Not GlobalMatch.IsPaused
		Catch ex As Exception
			LogMessage(92, ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Works out a name display mode from the menu ticks, saves it, and then rewrites every place a
	''' home or away player's name is shown.
	''' </summary>
	Private Sub SetPlayerNames()

		If InvokeRequired Then
			Me.Invoke(New MethodInvoker(AddressOf SetPlayerNames))
			Return
		End If

		Try
			' The mode is built in order, so a later tick replaces an earlier one and the number
			' tick adds 1. First initial plus number gives 2 + 1 = 3. Custom name overrides first
			' name and gives 6. Number alone gives 1.
			Dim nameDisplay As Integer = 0
			If DisplayFirstInitialMenuItem.Checked = True Then nameDisplay = 2
			If DisplayFirstNameMenuItem.Checked = True Then nameDisplay = 4
			If DisplayCustomNameMenuItem.Checked = True Then nameDisplay = 6
			If DisplayNumberMenuItem.Checked = True Then nameDisplay += 1
			GlobalSettings.PlayerNameDisplayMode = nameDisplay
			' The mode is saved before the loops. GetPlayerListViewItem reads the saved setting
			' when it builds new rows later.
			SaveSettings()

			For Each HomePlayer As MatchPlayer In GlobalMatch.HomeTeam.Players

				homePlayerButton(HomePlayer.MatchID).Text = HomePlayer.FullName(nameDisplay, DisplayNumberMenuItem.Checked)
				homeFieldPlayerButton(HomePlayer.MatchID).Text = PlayerFieldButtonText(HomePlayer, DisplayNumberMenuItem.Checked)
				homePositionPlayerButton(HomePlayer.MatchID).Text = PlayerPositionButtonText(HomePlayer, DisplayNumberMenuItem.Checked)

				Select Case HomePlayer.Status
					Case MatchPlayer.MatchPlayerStatus.Field
						' A player appears in the field list or the bench list depending on
						' status, each at the row index stored on the player. Substitutes share
						' the bench list.
						HomeFieldListView.Items.Item(HomePlayer.FieldListID).SubItems(HomeFieldNameColumn.Index).Text = HomePlayer.FullName(nameDisplay, False)
					Case MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute
						HomeBenchListView.Items.Item(HomePlayer.BenchListID).SubItems(HomeBenchNameColumn.Index).Text = HomePlayer.FullName(nameDisplay, False)
				End Select

				If HomePlayer.IsMonitored Then HomeMonitorListView.Items.Item(HomePlayer.MonitorListID).SubItems(HomeMonitorNameColumn.Index).Text = HomePlayer.FullName(nameDisplay, False)

				' The home rotation list is only updated when opposition interchange is off, and
				' only for players on the field.
				If Not GlobalMatch.RecordOppositionInterchange And HomePlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then HomeRotationListView.Items.Item(HomePlayer.RotationListID).SubItems(HomeRotationPlayerColumn.Index).Text = HomePlayer.FullName(nameDisplay, False)

				If GlobalMatch.RecordOppositionInterchange Then
					HomePlayerMatchReportMenuItem.DropDownItems.Item(HomePlayer.MatchID).Text = HomePlayer.FullName(nameDisplay, DisplayNumberMenuItem.Checked)
				Else
					' In this shared menu, the home player items sit two places after their
					' MatchID. The per-team menus used when the opposition is recorded index
					' directly by MatchID.
					PlayerMatchReportMenuItem.DropDownItems.Item(HomePlayer.MatchID + 2).Text = HomePlayer.FullName(nameDisplay, DisplayNumberMenuItem.Checked)
				End If
			Next

			' The open switch panel labels show the first player in the home field switch list.
			' The guard skips this when no panel is visible or the list is empty.
			If (HomePlayerPanel.Visible Or HomePositionPlayerPanel.Visible Or FieldPlayerPanel.Visible) And _homeFieldSwitchList.Count >= 1 Then
				HomePlayerPanelNameLabel.Text = GlobalMatch.HomeTeam.Players.Item(_homeFieldSwitchList.Item(0)).FullName(nameDisplay, DisplayNumberMenuItem.Checked)
				HomePositionPlayerPanelNameLabel.Text = GlobalMatch.HomeTeam.Players.Item(_homeFieldSwitchList.Item(0)).FullName(nameDisplay, DisplayNumberMenuItem.Checked)
				FieldPlayerPanelNameLabel.Text = GlobalMatch.HomeTeam.Players.Item(_homeFieldSwitchList.Item(0)).FullName(nameDisplay, DisplayNumberMenuItem.Checked)
			End If

			For Each AwayPlayer As MatchPlayer In GlobalMatch.AwayTeam.Players
				awayPlayerButton(AwayPlayer.MatchID).Text = AwayPlayer.FullName(nameDisplay, DisplayNumberMenuItem.Checked)
				awayFieldPlayerButton(AwayPlayer.MatchID).Text = PlayerFieldButtonText(AwayPlayer, DisplayNumberMenuItem.Checked)

				Select Case AwayPlayer.Status
					Case MatchPlayer.MatchPlayerStatus.Field
						AwayFieldListView.Items.Item(AwayPlayer.FieldListID).SubItems(AwayFieldNameColumn.Index).Text = AwayPlayer.FullName(nameDisplay, False)
					Case MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute
						AwayBenchListView.Items.Item(AwayPlayer.BenchListID).SubItems(AwayBenchNameColumn.Index).Text = AwayPlayer.FullName(nameDisplay, False)
				End Select

				If AwayPlayer.IsMonitored Then AwayMonitorListView.Items.Item(AwayPlayer.MonitorListID).SubItems(AwayMonitorNameColumn.Index).Text = AwayPlayer.FullName(nameDisplay, False)

				AwayPlayerMatchReportMenuItem.DropDownItems.Item(AwayPlayer.MatchID).Text = AwayPlayer.FullName(nameDisplay, DisplayNumberMenuItem.Checked)
			Next

		Catch ex As Exception
			LogMessage(93, ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Builds one list row for a player: number, name, current stint, quarter time, remaining
	''' quarter time, quarter percentage, match time, match percentage and rotations.
	''' </summary>
	Private Function GetPlayerListViewItem(ByVal player As MatchPlayer) As ListViewItem

		Dim playerPercentMinutes As String = "-"
		' A player who has been substituted shows "-" instead of a current-stint time.
		If Not player.IsSubstituted Then playerPercentMinutes = CalcMinutes(player.CurrentTime)

		' The fifth column is the quarter's elapsed time minus the player's time in that quarter.
		' For example, a quarter at 20:00 with a player on for 15:00 gives 5:00.
		Dim playerItem = New ListViewItem(New String() _
			{player.Number,
			player.FullName(GlobalSettings.PlayerNameDisplayMode, False),
			playerPercentMinutes,
			CalcMinutes(player.Quarter(GlobalMatch.CurrentQuarter).Time),
			CalcMinutes(GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time - player.Quarter(GlobalMatch.CurrentQuarter).Time, True),
			CalcPercent(player.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time, True),
			CalcMinutes(player.MatchTime),
			CalcPercent(player.MatchTime, GlobalMatch.MatchTime(), True),
			CStr(player.MatchRotations)})
		' Without this setting, the sub-item back and fore colours set below would be ignored and
		' the item's own style used instead.
		playerItem.UseItemStyleForSubItems = False
		' The tag stores MatchID so that a selected row can be mapped back to its player.
		playerItem.Tag = player.MatchID

		Dim playerBackColour = Color.AliceBlue
		Dim playerForeColor = Color.Black

		' Injury status is checked first, so an injured, iced or assessed player's colour replaces
		' the bench or substitute colour. An uninjured field player keeps AliceBlue on black.
		Select Case player.InjuryStatus
			Case MatchPlayerInjuryStatus.Unassigned
				Select Case player.Status
					Case MatchPlayer.MatchPlayerStatus.Bench
						playerBackColour = BenchColour
					Case MatchPlayer.MatchPlayerStatus.Substitute
						If player.IsSubstituted Then
							playerBackColour = SubstitutedColour
							playerForeColor = Color.White
						Else
							playerBackColour = SubstituteColour
						End If
				End Select
			Case MatchPlayerInjuryStatus.Assessing
				playerBackColour = AssessingColour
			Case MatchPlayerInjuryStatus.Injured
				playerBackColour = InjuryColour
				playerForeColor = Color.White
			Case MatchPlayerInjuryStatus.Iced
				playerBackColour = IcedColour
				playerForeColor = Color.White
		End Select

		' Cells are coloured by the home field list's column indexes, so the row's column order
		' must match that list.
		playerItem.SubItems(HomeFieldNumberColumn.Index).BackColor = playerBackColour
		playerItem.SubItems(HomeFieldNumberColumn.Index).ForeColor = playerForeColor
		playerItem.SubItems(HomeFieldNameColumn.Index).BackColor = playerBackColour
		playerItem.SubItems(HomeFieldNameColumn.Index).ForeColor = playerForeColor
		playerItem.SubItems(HomeFieldCurrentColumn.Index).BackColor = Color.Cornsilk
		playerItem.SubItems(HomeFieldQuarterPercentColumn.Index).BackColor = Color.AntiqueWhite
		playerItem.SubItems(HomeFieldMatchPercentColumn.Index).BackColor = Color.LemonChiffon
		playerItem.SubItems(HomeFieldRotationsColumn.Index).BackColor = Color.LavenderBlush

		Return playerItem

	End Function

	''' <summary>
	''' Records one goal as a snapshot of each side's player statuses, credits field players with a
	''' goal for or against in the current quarter, and pushes an undo entry. The networkMessage
	''' flag is True when the goal came over the network; in that case the confirmation questions
	''' are skipped.
	''' </summary>
	Private Sub CreateGoal(ByVal teamType As String, ByVal networkMessage As Boolean)

		Dim thisGoal As MatchTeamGoal

		thisGoal = New MatchTeamGoal
		thisGoal.QuarterTime = GlobalMatch.CurrentTime

		' The home snapshot marks the goal as "for" only when teamType is "Home". The away
		' snapshot below does the same with "Away", so exactly one side scores.
		thisGoal.GoalFor = teamType = "Home"

		For Each thisPlayer As MatchPlayer In GlobalMatch.HomeTeam.Players
			thisGoal.Players.Add(GetMatchPlayerExtended(thisPlayer))
		Next

		If GlobalSettings.Interchange.GoalCheckSystem = True And networkMessage = False Then

			Dim playerCheck As New List(Of Integer)

			For Each thisPlayer As MatchPlayer In GlobalMatch.HomeTeam.Players
				Try
					If Not playerCheck.Contains(thisPlayer.MatchID) Then
						' Each rotation made since the last goal is shown to the user. Answering
						' Yes swaps the two players' statuses in the snapshot, so credit goes to
						' the line-up as it was before that rotation.
						For Each goalRotation As MatchTeamGoalRotation In _homeGoalRotationList
							If goalRotation.PlayerOn = thisPlayer.MatchID Or goalRotation.PlayerOff = thisPlayer.MatchID Then
								If MessageBox.Show(String.Format("Was [{0}] on the field during the lead up to the goal?", GlobalMatch.HomeTeam.Players.Item(goalRotation.PlayerOff)), MessageBoxCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
									Dim playerOnStatus As Integer = thisGoal.Players.Item(goalRotation.PlayerOn).Status
									Dim playerOffStatus As Integer = thisGoal.Players.Item(goalRotation.PlayerOff).Status
									thisGoal.Players.Item(goalRotation.PlayerOn).Status = playerOffStatus
									thisGoal.Players.Item(goalRotation.PlayerOff).Status = playerOnStatus
									' Peers receive the swap as a two-digit on-player id, the new
									' on-player status, a two-digit off-player id and the new
									' off-player status. For players 3 and 12 the message starts
									' with "03" and has "12" in the middle.
									SendNetworkMessage(430, Format(goalRotation.PlayerOn, "00") & playerOffStatus & Format(goalRotation.PlayerOff, "00") & playerOnStatus)

								End If
								' Both ids are added to playerCheck, so the same rotation is not
								' asked about again when the loop reaches the other player.
								playerCheck.Add(goalRotation.PlayerOn)
								playerCheck.Add(goalRotation.PlayerOff)
							End If
						Next
					End If
				Catch ex As Exception
					LogMessage(94, ex.Message)
				End Try
			Next
		End If

		For Each thisPlayer As MatchPlayerExtended In thisGoal.Players
			Try
				' Only players marked as on the field in the snapshot, possibly after swaps, are
				' credited in the current quarter's totals.
				If thisPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then

					If thisGoal.GoalFor = True Then
						GlobalMatch.HomeTeam.Players.Item(thisPlayer.MatchID).Quarter(GlobalMatch.CurrentQuarter).GoalsFor += 1
					Else
						GlobalMatch.HomeTeam.Players.Item(thisPlayer.MatchID).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst += 1
					End If

				End If
			Catch ex As Exception
				LogMessage(95, ex.Message)
			End Try
		Next

		GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Add(thisGoal)
		' The rotation list is cleared, so the next goal only considers rotations made after this
		' one.
		_homeGoalRotationList.Clear()

		If GlobalMatch.RecordOppositionInterchange Then
			thisGoal = New MatchTeamGoal
			thisGoal.QuarterTime = GlobalMatch.CurrentTime
			thisGoal.GoalFor = teamType = "Away"
			For Each thisPlayer As MatchPlayer In GlobalMatch.AwayTeam.Players
				thisGoal.Players.Add(GetMatchPlayerExtended(thisPlayer))
			Next

			If GlobalSettings.Interchange.GoalCheckSystem = True And networkMessage = False Then

				Dim playerCheck As New List(Of Integer)

				For Each thisPlayer As MatchPlayer In GlobalMatch.AwayTeam.Players
					Try
						If Not playerCheck.Contains(thisPlayer.MatchID) Then
							For Each goalRotation As MatchTeamGoalRotation In _awayGoalRotationList
								If goalRotation.PlayerOn = thisPlayer.MatchID Or goalRotation.PlayerOff = thisPlayer.MatchID Then
									If MessageBox.Show(String.Format("Was [{0}] on the field during the lead up to the goal?", GlobalMatch.AwayTeam.Players.Item(goalRotation.PlayerOff)), MessageBoxCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
										Dim playerOnStatus As Integer = thisGoal.Players.Item(goalRotation.PlayerOn).Status
										Dim playerOffStatus As Integer = thisGoal.Players.Item(goalRotation.PlayerOff).Status
										thisGoal.Players.Item(goalRotation.PlayerOn).Status = playerOffStatus
										thisGoal.Players.Item(goalRotation.PlayerOff).Status = playerOnStatus
										SendNetworkMessage(431, Format(goalRotation.PlayerOn, "00") & playerOffStatus & Format(goalRotation.PlayerOff, "00") & playerOnStatus)
									End If
									playerCheck.Add(goalRotation.PlayerOn)
									playerCheck.Add(goalRotation.PlayerOff)
								End If
							Next
						End If
					Catch ex As Exception
						LogMessage(96, ex.Message)
					End Try
				Next
			End If

			For Each thisPlayer As MatchPlayerExtended In thisGoal.Players
				Try
					If thisPlayer.Status = MatchPlayer.MatchPlayerStatus.Field Then

						If thisGoal.GoalFor = True Then
							GlobalMatch.AwayTeam.Players.Item(thisPlayer.MatchID).Quarter(GlobalMatch.CurrentQuarter).GoalsFor += 1
						Else
							GlobalMatch.AwayTeam.Players.Item(thisPlayer.MatchID).Quarter(GlobalMatch.CurrentQuarter).GoalsAgainst += 1
						End If

					End If
				Catch ex As Exception
					LogMessage(97, ex.Message)
				End Try

			Next

			If GlobalMatch.RecordOppositionInterchange Then
				GlobalMatch.AwayTeam.Quarter(GlobalMatch.CurrentQuarter).GoalList.Add(thisGoal)
				_awayGoalRotationList.Clear()
			End If
		End If

		' The undo entry is pushed before the button captions are refreshed.
		AddUndoGoal(teamType)
		UpdateGoalButtons()

	End Sub

	''' <summary>
	''' Recounts both scores from the home team's goal lists for quarters 1 to 4. These lists hold
	''' every goal, tagged by GoalFor. Three entries marked for and two against would show home [3]
	''' and away [2].
	''' </summary>
	Private Sub UpdateGoalButtons()

		If Me.InvokeRequired Then
			Me.Invoke(New MethodInvoker(AddressOf UpdateGoalButtons))
			Return
		End If

		Dim homeGoals, awayGoals As Integer

		For thisQuarter As Integer = 1 To 4

			For Each thisGoal As MatchTeamGoal In GlobalMatch.HomeTeam.Quarter(thisQuarter).GoalList
				If thisGoal.GoalFor Then
					homeGoals = homeGoals + 1
				Else
					awayGoals = awayGoals + 1
				End If
			Next

		Next

		HomeGoalButton.Text = String.Format("{0} Goal [{1}]", GlobalMatch.HomeTeam.Name, homeGoals)
		AwayGoalButton.Text = String.Format("{0} Goal [{1}]", GlobalMatch.AwayTeam.Name, awayGoals)

	End Sub

	''' <summary>
	''' Resets the home side's switch selections to -1 and rebuilds its players, sort orders, fonts
	''' and rotations before colouring the rotation count panels.
	''' </summary>
	Private Sub SetHomeProperties()
		If Me.InvokeRequired = True Then
			Me.Invoke(New MethodInvoker(AddressOf SetHomeProperties))
			Return
		End If
		GlobalMatch.HomeTeam.FieldSwitchID = -1
		GlobalMatch.HomeTeam.SubstituteSwitchID = -1

		CreateHomePlayers()
		SortHomeFieldBenchPlayers()
		SortHomePositionPlayers()
		ResizeHomePositionPlayerFonts()
		SetHomeProjectedRotations()
		CreateHomeRotations()
		If GlobalMatch.RecordOppositionInterchange = False Then SortHomeRotationListView()
		HomeTabPage.Text = GlobalMatch.HomeTeam.Name

		' The quarter panel is only coloured once a quarter has started. It checks the alert
		' threshold before the warning threshold, and a threshold of 0 turns that level off. With
		' warning 5, alert 8 and 6 rotations, the panel shows the warning colour.
		If GlobalMatch.CurrentQuarter > 0 Then
			If GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations >= GlobalSettings.Interchange.QuarterAlert And GlobalSettings.Interchange.QuarterAlert > 0 Then
				FieldRotationCountQuarterPanel.BackColor = AlertColour
				FieldRotationCountQuarterPanel.ForeColor = AlertForeColour
			ElseIf GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations >= GlobalSettings.Interchange.QuarterWarning And GlobalSettings.Interchange.QuarterWarning > 0 Then
				FieldRotationCountQuarterPanel.BackColor = WarningColour
				FieldRotationCountQuarterPanel.ForeColor = WarningForeColour
			End If
		End If

		' The match-wide panel follows the same rules, using the team's total rotations for the
		' match and the match thresholds.
		If GlobalMatch.HomeTeam.MatchRotations >= GlobalSettings.Interchange.MatchAlert And GlobalSettings.Interchange.MatchAlert > 0 Then
			FieldRotationCountMatchPanel.BackColor = AlertColour
			FieldRotationCountMatchPanel.ForeColor = AlertForeColour
		ElseIf GlobalMatch.HomeTeam.MatchRotations >= GlobalSettings.Interchange.MatchWarning And GlobalSettings.Interchange.MatchWarning > 0 Then
			FieldRotationCountMatchPanel.BackColor = WarningColour
			FieldRotationCountMatchPanel.ForeColor = WarningForeColour
		End If
	End Sub

End Class


End Namespace

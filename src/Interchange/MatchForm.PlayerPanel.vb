' Two jobs for the match form. First, it ends a drag of an away field player's button: it sends
' the new spot to the opposition and sets the player's position from where the button was dropped.
' Second, it drives a home player detail panel that is shown three times (Home, HomePosition and
' Field sets of controls), always for the player at index 0 of _homeFieldSwitchList.
' ShowPlayerPanel copies that player's times, status choices, rotation colour, alert flag and
' quarter thresholds into all three sets, and HidePlayerPanel restores the layout. The event
' handlers keep the three copies in step, write changes back to GlobalMatch and report them
' through SendNetworkMessage.
#Region " Imports "

Imports LanmeRel.Interchange.VersionPrimitives
Imports LanmeRel.Interchange.Logging
Imports FTLibrary
Imports FTLibrary.GlobalPrimitives
Imports FTLibrary.UtilityPrimitives

#End Region

Namespace Interchange

	Partial Public Class MatchForm

#Region " Field Players "

		''' <summary>
		''' Ends a drag of an away player button whose Tag holds the player's index. If the move
		''' counts, it sends AwayFieldPlayerMove with the index padded to two digits and X and Y
		''' padded to four. A Tag of 7 dropped at (123, 45) gives "0701230045", and the payload
		''' keeps that width while both coordinates stay in 0 to 9999. It then picks Forward,
		''' Midfield or Back from the button's vertical centre.
		''' </summary>
		Private Sub awayFieldPlayerButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

			' Any failure in the handler is caught and logged instead of reaching the caller, such
			' as a Tag that won't convert to Integer or an index outside Players.
			Try
				' The flag is cleared before any test, so the drag ends even when the move is
				' rejected or throws.
				_playerFieldDrag = False

				' VB And/Or evaluate every operand, so the player lookup by Tag runs even when the
				' start point fails the test. A start with either coordinate at zero counts as no
				' drag. The move is handled only if the player has moved and its Status is Field.
				If Not _playerFieldStart.X = 0 And Not _playerFieldStart.Y = 0 _
					And _
					(_playerFieldStart.X <> GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)). _
					FieldLocation.X _
					Or _
					_playerFieldStart.
						Y <> _
					GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)).FieldLocation.Y) _
					And _
					GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)).Status = MatchPlayer.MatchPlayerStatus.Field Then

					' Redraw the background line.

					FieldFieldPanel.Invalidate()

					' Determine the player location.

					Dim location As Point = GetFieldRealLocation(GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)), FieldFieldPanel.Size)

					' Send command only to opposition. Don't send to self (refreshed then removed).

					SendNetworkMessage(NetworkMessage.AwayFieldPlayerMove, Format(CType(sender, Button).Tag, "00") _
									   & location.X.ToString.PadLeft(4, "0"c) _
									   & location.Y.ToString.PadLeft(4, "0"c))

					' Determine the player position.

					If CType(sender, Button).Location.Y + (CType(sender, Button).Height / 2) < _
						FieldBackLinePanel.Top + 1.5 Then

						' The centre is Location.Y plus half the Height, tested against the line
						' panel tops offset by 1.5. A button at Y 100 with Height 30 has its
						' centre at 115. With FieldBackLinePanel.Top at 120, 115 < 121.5, so the
						' player becomes Forward.
						If GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)).Settings.Position _
							<> "Forward" Then

							' The position is written only when it differs from the current one.
							GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)) _
								.Settings.Position = "Forward"

						End If

					ElseIf CType(sender, Button).Location.Y + (CType(sender, Button).Height / 2) > _
						FieldForwardLinePanel.Top + 1.5 Then

						' Reached only when the Forward test failed. A centre of 300 with
						' FieldForwardLinePanel.Top at 250 gives 300 > 251.5, so the player
						' becomes Back.
						If GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)).Settings.Position _
							<> "Back" Then

							GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)) _
								.Settings.Position = "Back"

						End If

					Else
						' Midfield covers the band between the two tests, including a centre that
						' lands exactly on either line top plus 1.5.
						If GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)).Settings.Position _
							<> "Midfield" Then

							GlobalMatch.AwayTeam.Players(CType(CType(sender, Button).Tag, Integer)) _
								.Settings.Position = "Midfield"

						End If
					End If

				End If

			Catch ex As Exception
				' Only the exception message is logged; the stack trace is not kept.
				LogMessage(LogMessageType.ArrangePlayersError, ex.Message)
			End Try

		End Sub

#End Region

#Region " Appearance "

		''' <summary>
		''' Fills all three player panels from the first entry in _homeFieldSwitchList and shows
		''' them. It may be called from any thread.
		''' </summary>
		Private Sub ShowPlayerPanel()

			' Invoke re-enters this method on the UI thread and blocks the caller until that run
			' has finished.
			If InvokeRequired Then
				Invoke(New MethodInvoker(AddressOf ShowPlayerPanel))
			Else

				' VB And evaluates both operands. If the list is empty or the setting hides the
				' panel, nothing changes at all, including which panels are visible.
				If _homeFieldSwitchList.Count >= 1 And Not GlobalSettings.Interchange.HidePlayerPanel Then

					' Each value is written to the matching control in all three sets, so the
					' panels show the same player whichever one is visible.
					HomePlayerPanelNameLabel.Text = _
						GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).FullName( _
							GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)

					HomePositionPlayerPanelNameLabel.Text = _
						GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).FullName( _
							GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)

					FieldPlayerPanelNameLabel.Text = _
						GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).FullName( _
							GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)

					' CurrentTime, the current quarter's Time and MatchTime all go through
					' CalcMinutes with the same False argument as the threshold boxes below.
					HomePlayerPanelCurrentLabel.Text = CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)) _
																	.CurrentTime, False)

					HomePositionPlayerPanelCurrentLabel.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).CurrentTime, False)

					FieldPlayerPanelCurrentLabel.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).CurrentTime, False)

					' Quarter(GlobalMatch.CurrentQuarter) selects the player's record for the
					' quarter now in play.
					HomePlayerPanelQuarterLabel.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Quarter(
						GlobalMatch.CurrentQuarter).Time, False)

					HomePositionPlayerPanelQuarterLabel.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Quarter(
						GlobalMatch.CurrentQuarter).Time, False)

					FieldPlayerPanelQuarterLabel.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Quarter(
						GlobalMatch.CurrentQuarter).Time, False)

					HomePlayerPanelMatchLabel.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).MatchTime, False)

					HomePositionPlayerPanelMatchLabel.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).MatchTime, False)

					FieldPlayerPanelMatchLabel.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).MatchTime, False)

					HomePlayerPanelRotationsLabel.Text = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)) _
						.MatchRotations

					HomePositionPlayerPanelRotationsLabel.Text = _
						GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).MatchRotations

					FieldPlayerPanelRotationsLabel.Text = _
						GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).MatchRotations

					' The status items are rebuilt on each show. Their order (Normal, Assessing,
					' Injured, Iced) must match the InjuryStatus values, because the status
					' handler uses SelectedIndex directly as the status.
					HomePlayerPanelStatusComboBox.Items.Clear()

					HomePositionPlayerPanelStatusComboBox.Items.Clear()

					FieldPlayerPanelStatusComboBox.Items.Clear()

					HomePlayerPanelStatusComboBox.Items.Add("Normal")

					HomePositionPlayerPanelStatusComboBox.Items.Add("Normal")

					FieldPlayerPanelStatusComboBox.Items.Add("Normal")

					' With CurrentQuarter at 0, only Normal is listed.
					If GlobalMatch.CurrentQuarter > 0 Then
						HomePlayerPanelStatusComboBox.Items.Add("Assessing")
						HomePositionPlayerPanelStatusComboBox.Items.Add("Assessing")
						FieldPlayerPanelStatusComboBox.Items.Add("Assessing")
						' Injured and Iced are offered only when the player's Status compares at
						' or above Bench in the MatchPlayerStatus ordering.
						If GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Status >= MatchPlayer.MatchPlayerStatus.Bench Then
							HomePlayerPanelStatusComboBox.Items.Add("Injured")
							HomePositionPlayerPanelStatusComboBox.Items.Add("Injured")
							FieldPlayerPanelStatusComboBox.Items.Add("Injured")
							HomePlayerPanelStatusComboBox.Items.Add("Iced / Limit Reached")
							HomePositionPlayerPanelStatusComboBox.Items.Add("Iced / Limit Reached")
							FieldPlayerPanelStatusComboBox.Items.Add("Iced / Limit Reached")
						End If
					End If

					' Setting SelectedIndex raises SelectedIndexChanged. The status handler then
					' sees the stored value again and exits. A stored value at or beyond the
					' number of items just added makes this assignment throw.
					HomePlayerPanelStatusComboBox.SelectedIndex = _
						GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).InjuryStatus
					HomePositionPlayerPanelStatusComboBox.SelectedIndex = _
						GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).InjuryStatus
					FieldPlayerPanelStatusComboBox.SelectedIndex = _
						GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).InjuryStatus


					' Color equality also compares how a colour was made, so only the named
					' colours match a case. Any other colour leaves the combo text as it was.
					Select Case GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.RotationColour

						Case Color.Transparent

							HomePlayerPanelRotationGroupComboBox.Text = "None"
							HomePositionPlayerPanelRotationGroupComboBox.Text = "None"
							FieldPlayerPanelRotationGroupComboBox.Text = "None"

						Case Color.Blue

							HomePlayerPanelRotationGroupComboBox.Text = "Blue"
							HomePositionPlayerPanelRotationGroupComboBox.Text = "Blue"
							FieldPlayerPanelRotationGroupComboBox.Text = "Blue"

						Case Color.LawnGreen

							HomePlayerPanelRotationGroupComboBox.Text = "Green"
							HomePositionPlayerPanelRotationGroupComboBox.Text = "Green"
							FieldPlayerPanelRotationGroupComboBox.Text = "Green"

						Case Color.Orange

							HomePlayerPanelRotationGroupComboBox.Text = "Orange"
							HomePositionPlayerPanelRotationGroupComboBox.Text = "Orange"
							FieldPlayerPanelRotationGroupComboBox.Text = "Orange"

						Case Color.DeepPink

							HomePlayerPanelRotationGroupComboBox.Text = "Pink"
							HomePositionPlayerPanelRotationGroupComboBox.Text = "Pink"
							FieldPlayerPanelRotationGroupComboBox.Text = "Pink"

						Case Color.Purple

							HomePlayerPanelRotationGroupComboBox.Text = "Purple"
							HomePositionPlayerPanelRotationGroupComboBox.Text = "Purple"
							FieldPlayerPanelRotationGroupComboBox.Text = "Purple"

						Case Color.Red

							HomePlayerPanelRotationGroupComboBox.Text = "Red"
							HomePositionPlayerPanelRotationGroupComboBox.Text = "Red"
							FieldPlayerPanelRotationGroupComboBox.Text = "Red"

						Case Color.Yellow

							HomePlayerPanelRotationGroupComboBox.Text = "Yellow"
							HomePositionPlayerPanelRotationGroupComboBox.Text = "Yellow"
							FieldPlayerPanelRotationGroupComboBox.Text = "Yellow"

					End Select

					' The boxes show the inverse of DisableAlerts. Setting Checked from code does
					' not raise Click, so the alert handler is not re-entered here.
					HomePlayerPanelAlertEnabledCheckBox.Checked = _
						Not GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.DisableAlerts

					HomePositionPlayerPanelAlertEnabledCheckBox.Checked = _
						Not GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.DisableAlerts

					FieldPlayerPanelAlertEnabledCheckBox.Checked = _
						Not GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.DisableAlerts

					' The Warning, Alert and Bench boxes take the player's FieldWarning,
					' FieldAlert and ReadyToGo settings for the current quarter.
					HomePlayerPanelWarningTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).FieldWarning, False)

					HomePositionPlayerPanelWarningTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).FieldWarning, False)

					FieldPlayerPanelWarningTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).FieldWarning, False)

					HomePlayerPanelAlertTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).FieldAlert, False)

					HomePositionPlayerPanelAlertTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).FieldAlert, False)

					FieldPlayerPanelAlertTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).FieldAlert, False)

					HomePlayerPanelBenchTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).ReadyToGo, False)

					HomePositionPlayerPanelBenchTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).ReadyToGo, False)

					FieldPlayerPanelBenchTextBox.Text = _
						CalcMinutes(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(
						GlobalMatch.CurrentQuarter).ReadyToGo, False)

					' The 65/35 split opens the second column for the panel. HidePlayerPanel sets
					' it back to 100/0.
					HomeTableLayoutPanel3.ColumnStyles(0) = New ColumnStyle(SizeType.Percent, 65)
					HomeTableLayoutPanel3.ColumnStyles(1) = New ColumnStyle(SizeType.Percent, 35)

					HomePositionPlayerPanel.Visible = True
					HomePositionDetailsPanel.Visible = False

					' The Field panel appears only when opposition interchange is not being
					' recorded, but HidePlayerPanel hides it in every case.
					If Not GlobalMatch.RecordOppositionInterchange Then FieldPlayerPanel.Visible = True

				End If

			End If

		End Sub

		''' <summary>
		''' Undoes ShowPlayerPanel's layout changes whatever the state of the switch list,
		''' marshalling to the UI thread the same way.
		''' </summary>
		Private Sub HidePlayerPanel()

			If InvokeRequired Then
				Invoke(New MethodInvoker(AddressOf HidePlayerPanel))
			Else

				HomeTableLayoutPanel3.ColumnStyles(0) = New ColumnStyle(SizeType.Percent, 100)
				HomeTableLayoutPanel3.ColumnStyles(1) = New ColumnStyle(SizeType.Percent, 0)
				HomePositionPlayerPanel.Visible = False
				HomePositionDetailsPanel.Visible = True

				FieldPlayerPanel.Visible = False

			End If

		End Sub

#End Region

#Region " Events (Player Panel) "

		''' <summary>
		''' Any of the three close buttons first tells the opposition to clear its home switch list,
		''' with an empty payload, and then clears it locally.
		''' </summary>
		Private Sub PlayerPanelCloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelCloseButton.Click, HomePositionPlayerPanelCloseButton.Click, FieldPlayerPanelCloseButton.Click

			SendNetworkMessage(NetworkMessage.ClearHomeFieldPlayerSwitchList, "")
			ClearHomeFieldRotations()

		End Sub

		''' <summary>
		''' Click fires after the box has toggled, so the sender's Checked is already the new state.
		''' That state is stored inverted as DisableAlerts and copied to the other two boxes. Those
		''' copies raise no Click.
		''' </summary>
		Private Sub PlayerPanelAlertEnabledCheckBox_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelAlertEnabledCheckBox.Click, HomePositionPlayerPanelAlertEnabledCheckBox.Click, FieldPlayerPanelAlertEnabledCheckBox.Click

			GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.DisableAlerts = _
				Not CType(sender, CheckBox).Checked

			HomePlayerPanelAlertEnabledCheckBox.Checked = _
				CType(sender, CheckBox).Checked

			HomePositionPlayerPanelAlertEnabledCheckBox.Checked = _
				CType(sender, CheckBox).Checked

			FieldPlayerPanelAlertEnabledCheckBox.Checked = _
				CType(sender, CheckBox).Checked

			If Not CType(sender, CheckBox).Checked Then

				' Turning alerts off also removes any alert already showing for this player.
				RemoveHomePlayerAlert(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)))

			End If

		End Sub

		''' <summary>
		''' Each Up button adds 30 of TimeToTicks' units and reformats the value through
		''' CalcMinutes. There is no upper limit. Only this text box changes; the player's Settings
		''' and the other two panels keep their values.
		''' </summary>
		Private Sub PlayerSettingsWarningUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles FieldPlayerPanelWarningUpButton.Click

			FieldPlayerPanelWarningTextBox.Text = CalcMinutes(TimeToTicks(FieldPlayerPanelWarningTextBox.Text) + 30, False)

		End Sub

		Private Sub PlayerSettingsWarningDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles FieldPlayerPanelWarningDownButton.Click

			' The guard matches only the exact text "00:00". Any other text is converted and
			' reduced by 30.
			If FieldPlayerPanelWarningTextBox.Text = "00:00" Then Exit Sub

			FieldPlayerPanelWarningTextBox.Text = CalcMinutes(TimeToTicks(FieldPlayerPanelWarningTextBox.Text) - 30, False)

		End Sub

		''' <summary>
		''' Same 30-unit step as the warning buttons, applied to the Field panel's alert box.
		''' </summary>
		Private Sub PlayerSettingsAlertUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles FieldPlayerPanelAlertUpButton.Click

			FieldPlayerPanelAlertTextBox.Text = CalcMinutes(TimeToTicks(FieldPlayerPanelAlertTextBox.Text) + 30, False)

		End Sub

		Private Sub PlayerSettingsAlertDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles FieldPlayerPanelAlertDownButton.Click

			If FieldPlayerPanelAlertTextBox.Text = "00:00" Then Exit Sub

			FieldPlayerPanelAlertTextBox.Text = CalcMinutes(TimeToTicks(FieldPlayerPanelAlertTextBox.Text) - 30, False)

		End Sub

		''' <summary>
		''' Same 30-unit step, applied to the Field panel's bench box.
		''' </summary>
		Private Sub PlayerSettingsBenchUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles FieldPlayerPanelBenchUpButton.Click

			FieldPlayerPanelBenchTextBox.Text = CalcMinutes(TimeToTicks(FieldPlayerPanelBenchTextBox.Text) + 30, False)

		End Sub

		Private Sub PlayerSettingsBenchDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles FieldPlayerPanelBenchDownButton.Click

			If FieldPlayerPanelBenchTextBox.Text = "00:00" Then Exit Sub

			FieldPlayerPanelBenchTextBox.Text = CalcMinutes(TimeToTicks(FieldPlayerPanelBenchTextBox.Text) - 30, False)

		End Sub

		''' <summary>
		''' The Home panel's six buttons repeat the Field panel's steps on their own text boxes,
		''' with no syncing across panels.
		''' </summary>
		Private Sub HomePlayerPanelWarningUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelWarningUpButton.Click

			HomePlayerPanelWarningTextBox.Text = CalcMinutes(TimeToTicks(HomePlayerPanelWarningTextBox.Text) + 30, False)

		End Sub

		''' <summary>
		''' As with the Field panel, decrementing stops only when the box reads exactly "00:00".
		''' </summary>
		Private Sub HomePlayerPanelWarningDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelWarningDownButton.Click

			If HomePlayerPanelWarningTextBox.Text = "00:00" Then Exit Sub

			HomePlayerPanelWarningTextBox.Text = CalcMinutes(TimeToTicks(HomePlayerPanelWarningTextBox.Text) - 30, False)

		End Sub

		Private Sub HomePlayerPanelAlertUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelAlertUpButton.Click

			HomePlayerPanelAlertTextBox.Text = CalcMinutes(TimeToTicks(HomePlayerPanelAlertTextBox.Text) + 30, False)

		End Sub

		Private Sub HomePlayerPanelAlertDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelAlertDownButton.Click

			If HomePlayerPanelAlertTextBox.Text = "00:00" Then Exit Sub

			HomePlayerPanelAlertTextBox.Text = CalcMinutes(TimeToTicks(HomePlayerPanelAlertTextBox.Text) - 30, False)

		End Sub

		Private Sub HomePlayerPanelBenchUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelBenchUpButton.Click

			HomePlayerPanelBenchTextBox.Text = CalcMinutes(TimeToTicks(HomePlayerPanelBenchTextBox.Text) + 30, False)

		End Sub

		Private Sub HomePlayerPanelBenchDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelBenchDownButton.Click

			If HomePlayerPanelBenchTextBox.Text = "00:00" Then Exit Sub

			HomePlayerPanelBenchTextBox.Text = CalcMinutes(TimeToTicks(HomePlayerPanelBenchTextBox.Text) - 30, False)

		End Sub

		''' <summary>
		''' The HomePosition panel's buttons follow the same pattern on their own text boxes.
		''' </summary>
		Private Sub HomePositionPlayerPanelWarningUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePositionPlayerPanelWarningUpButton.Click

			HomePositionPlayerPanelWarningTextBox.Text = CalcMinutes(TimeToTicks(HomePositionPlayerPanelWarningTextBox.Text) + 30, False)

		End Sub

		Private Sub HomePositionPlayerPanelWarningDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePositionPlayerPanelWarningDownButton.Click

			If HomePositionPlayerPanelWarningTextBox.Text = "00:00" Then Exit Sub

			HomePositionPlayerPanelWarningTextBox.Text = CalcMinutes(TimeToTicks(HomePositionPlayerPanelWarningTextBox.Text) - 30, False)

		End Sub

		Private Sub HomePositionPlayerPanelAlertUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePositionPlayerPanelAlertUpButton.Click

			HomePositionPlayerPanelAlertTextBox.Text = CalcMinutes(TimeToTicks(HomePositionPlayerPanelAlertTextBox.Text) + 30, False)

		End Sub

		Private Sub HomePositionPlayerPanelAlertDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePositionPlayerPanelAlertDownButton.Click

			If HomePositionPlayerPanelAlertTextBox.Text = "00:00" Then Exit Sub

			HomePositionPlayerPanelAlertTextBox.Text = CalcMinutes(TimeToTicks(HomePositionPlayerPanelAlertTextBox.Text) - 30, False)

		End Sub

		Private Sub HomePositionPlayerPanelBenchUpButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePositionPlayerPanelBenchUpButton.Click

			HomePositionPlayerPanelBenchTextBox.Text = CalcMinutes(TimeToTicks(HomePositionPlayerPanelBenchTextBox.Text) + 30, False)

		End Sub

		''' <summary>
		''' Last of the decrement handlers; it has the same exact-text floor at "00:00".
		''' </summary>
		Private Sub HomePositionPlayerPanelBenchDownButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePositionPlayerPanelBenchDownButton.Click

			If HomePositionPlayerPanelBenchTextBox.Text = "00:00" Then Exit Sub

			HomePositionPlayerPanelBenchTextBox.Text = CalcMinutes(TimeToTicks(HomePositionPlayerPanelBenchTextBox.Text) - 30, False)

		End Sub

		''' <summary>
		''' Shared by all three status boxes. SelectedIndex is treated directly as a MatchPlayerInjuryStatus
		''' value, so it only means something while the item order built in ShowPlayerPanel matches
		''' the status values. Changes made while no player panel is visible are ignored.
		''' </summary>
		Private Sub PlayerPanelStatusComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
			Handles HomePlayerPanelStatusComboBox.SelectedIndexChanged, HomePositionPlayerPanelStatusComboBox.SelectedIndexChanged, FieldPlayerPanelStatusComboBox.SelectedIndexChanged

			' VB Or evaluates all three. While no panel is visible the change is ignored, even
			' though a box's selection has already moved.
			If HomePlayerPanel.Visible Or HomePositionPlayerPanel.Visible Or FieldPlayerPanel.Visible Then

				' The new index is compared with the stored status so that only real user changes
				' get past the checks below.
				Dim newInjuryStatus As Integer = CType(sender, ComboBox).SelectedIndex
				Dim oldInjuryStatus As Integer = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).InjuryStatus

				' Equal values come from code, such as the revert after Cancel or the resync at
				' the end of this handler, so these re-entries stop here.
				If newInjuryStatus = oldInjuryStatus Then
					' Do nothing (triggered manually).
					Exit Sub
				ElseIf newInjuryStatus = MatchPlayerInjuryStatus.Injured Then
					' Setting a flag is tested before removing one. A change from Injured to Iced
					' therefore shows only the iced prompt. Cancel is the default button.
					If MessageBox.Show("This will flag [" & GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).ToString & "] as injured." & vbNewLine & _
						   My.Resources.MessageBoxQuestionContinue, My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
						   MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
						' Reverting re-enters this handler with equal values, which exits at once,
						' and then this call exits too.
						CType(sender, ComboBox).SelectedIndex = oldInjuryStatus
						Exit Sub
					End If
				ElseIf newInjuryStatus = MatchPlayerInjuryStatus.Iced Then
					If MessageBox.Show("This will flag [" & GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).ToString & "] as iced/limit reached." & vbNewLine & _
						   My.Resources.MessageBoxQuestionContinue, My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
						   MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
						CType(sender, ComboBox).SelectedIndex = oldInjuryStatus
						Exit Sub
					End If
				ElseIf oldInjuryStatus = MatchPlayerInjuryStatus.Injured Then
					' Leaving Injured for Normal or Assessing asks for confirmation before the
					' flag is removed.
					If MessageBox.Show("The injury flag will be removed from [" & GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).ToString & "]." & vbNewLine & _
						   My.Resources.MessageBoxQuestionContinue, My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
						   MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
						CType(sender, ComboBox).SelectedIndex = oldInjuryStatus
						Exit Sub
					End If
				ElseIf oldInjuryStatus = MatchPlayerInjuryStatus.Iced Then
					If MessageBox.Show("The iced/limit reached flag will be removed from [" & GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).ToString & "]." & vbNewLine & _
						   My.Resources.MessageBoxQuestionContinue, My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
						   MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
						CType(sender, ComboBox).SelectedIndex = oldInjuryStatus
						Exit Sub
					End If
				End If

				' Injured and Iced, the values at or above Injured, each add an injury record. The
				' record holds an extended copy of the player, the current quarter, the clock time
				' and the new status. Count - 1 addresses the entry just added.
				If newInjuryStatus >= MatchPlayerInjuryStatus.Injured Then

					GlobalMatch.HomeTeam.Injuries.Add(New MatchPlayerInjury())
					GlobalMatch.HomeTeam.Injuries(GlobalMatch.HomeTeam.Injuries.Count - 1).Player = _
						GetMatchPlayerExtended(GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)))
					GlobalMatch.HomeTeam.Injuries(GlobalMatch.HomeTeam.Injuries.Count - 1).Quarter = GlobalMatch.CurrentQuarter
					GlobalMatch.HomeTeam.Injuries(GlobalMatch.HomeTeam.Injuries.Count - 1).QuarterTime = GlobalMatch.CurrentTime
					GlobalMatch.HomeTeam.Injuries(GlobalMatch.HomeTeam.Injuries.Count - 1).Player.InjuryStatus = newInjuryStatus

				End If


				' An undo entry is recorded for each accepted change, before the new status is
				' applied.
				AddUndoInjury("Home", GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)))


				' Register a change event for the injury status. This propagates updates to rosters and
				' lineup reports, works with round robins and tracks changes in the eventlogs for in game substitutions.

				If (((newInjuryStatus >= MatchPlayerInjuryStatus.Injured And oldInjuryStatus < MatchPlayerInjuryStatus.Injured) Or _
					(newInjuryStatus < MatchPlayerInjuryStatus.Injured And oldInjuryStatus >= MatchPlayerInjuryStatus.Injured)) And _
					(GlobalMatch.InProgress Or GlobalMatch.IsPaused)) Then _
					GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent())


				' Inform opposition if any and update home players.

				SendNetworkMessage(NetworkMessage.MatchPlayerInjuryStatus, "1" _
								   & Format(_homeFieldSwitchList(0), "00") _
								   & CType(newInjuryStatus, Byte))

				' The network payload above is "1", then the player index padded to two digits,
				' then the status as a byte. Player 3 set to status 2 sends "1032". The local
				' status is applied only after that message.
				SetPlayerInjuryStatus("Home", _homeFieldSwitchList(0), newInjuryStatus)

				' The three boxes are resynced from the stored status. Each assignment re-enters
				' the handler and exits on equal values.
				HomePlayerPanelStatusComboBox.SelectedIndex = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)) _
					.InjuryStatus
				HomePositionPlayerPanelStatusComboBox.SelectedIndex = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)) _
					.InjuryStatus
				FieldPlayerPanelStatusComboBox.SelectedIndex = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)) _
					.InjuryStatus

			End If

		End Sub

#End Region

	End Class

End Namespace

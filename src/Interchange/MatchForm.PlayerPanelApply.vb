' Edits and shows the warning, alert and bench times and the rotation colour of the home player
' held at index 0 of _homeFieldSwitchList, through three look-alike panels (Home, HomePosition and
' Field), and draws rotation arrows on the field. Each Apply handler writes the three mask box
' times into GlobalMatch as ticks, sends one network message (432 for the current quarter, 433 for
' all four quarters of that player, 434 for every home player), and then calls
' ClearHomeFieldRotations. A rotation colour change updates the player, sends SetPlayerRotation,
' re-sorts the home rotation list and sets all three colour combo boxes to the stored value.
' PaintHomeRotations draws an arrow between each pair of neighbouring entries in
' _homeFieldSwitchList, and FieldFieldPanel_Paint skips it while _playerFieldDrag is set.
Imports System.Drawing.Printing
Imports System.Net.Sockets
Imports AxWMPLib
Imports FTLibrary
Imports Microsoft.Reporting.WinForms
Imports WMPLib

Namespace Interchange
Partial Public Class MatchForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' One handler serves the colour combo boxes of all three panels. It acts only on the player at
	''' index 0 of _homeFieldSwitchList, so that list must hold at least one entry whenever a panel
	''' is visible.
	''' </summary>
	Private Sub PlayerPanelRotationGroupComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldPlayerPanelRotationGroupComboBox.SelectedIndexChanged, HomePositionPlayerPanelRotationGroupComboBox.SelectedIndexChanged, HomePlayerPanelRotationGroupComboBox.SelectedIndexChanged

		' Does nothing while all three panels are hidden. Or evaluates every operand, which is
		' harmless here because each operand is a plain property read.
		If HomePlayerPanel.Visible = True Or HomePositionPlayerPanel.Visible = True Or FieldPlayerPanel.Visible = True Then
			Dim selectedColour As Color = Color.Transparent
			Dim colourCode As Integer = 0

			' Any text that matches no case, such as "None", leaves selectedColour as Transparent,
			' which maps to code 0.
			Select Case CType(sender, ComboBox).Text
				Case "Blue"
					selectedColour = Color.Blue
				Case "Green"
					selectedColour = Color.LawnGreen
				Case "Orange"
					selectedColour = Color.Orange
				Case "Pink"
					selectedColour = Color.DeepPink
				Case "Purple"
					selectedColour = Color.Purple
				Case "Red"
					selectedColour = Color.Red
				Case "Yellow"
					selectedColour = Color.Yellow
			End Select

			' An unchanged colour exits before anything is sent or re-sorted. If setting the Text
			' of the other boxes below raises this handler again, this check ends that call once
			' the stored colour matches.
			If GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.RotationColour = selectedColour Then
				Exit Sub
			End If

			' Turns the colour into the single digit used on the network. For example, "Pink"
			' selects DeepPink, which gives code 4, and any unmatched text stays Transparent and
			' gives 0.
			Select Case selectedColour
				Case Color.Transparent
					colourCode = 0
				Case Color.Blue
					colourCode = 1
				Case Color.LawnGreen
					colourCode = 2
				Case Color.Orange
					colourCode = 3
				Case Color.DeepPink
					colourCode = 4
				Case Color.Purple
					colourCode = 5
				Case Color.Red
					colourCode = 6
				Case Color.Yellow
					colourCode = 7
			End Select

			' The payload is "1", then the player index padded to two digits, then the colour
			' digit. Player 7 set to Pink gives "1" & "07" & "4" = "1074". Codes run from 0 to 7,
			' so each payload is four characters long for indexes below 100.
			SendNetworkMessage(NetworkMessage.SetPlayerRotation, "1" & Format(_homeFieldSwitchList(0), "00") & colourCode)

			' The message is sent before the local change, so it carries the colour chosen in the
			' box and not a value read back from the player.
			SetPlayerRotationColour("Home", _homeFieldSwitchList(0), selectedColour)

			' Re-sorts after the colour is stored, so the home rotation list is ordered by the new
			' colour.
			SortHomeRotationListView()

			' Reads back the stored colour rather than selectedColour, so all three panels show the
			' value actually held for the player.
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
		End If
	End Sub

	Private Sub HomePlayerPanelTextBox_KeyUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePlayerPanelBenchTextBox.KeyUp, HomePlayerPanelAlertTextBox.KeyUp, HomePlayerPanelWarningTextBox.KeyUp
		' MaskCompleted is True only when every required position of the box's mask is filled. The
		' three Apply buttons are enabled only when all three boxes are complete.
		HomePlayerPanelApplyButton.Enabled = HomePlayerPanelBenchTextBox.MaskCompleted And HomePlayerPanelAlertTextBox.MaskCompleted And HomePlayerPanelWarningTextBox.MaskCompleted
		' The per-quarter and all-players buttons follow the single Apply button, so all three
		' need the same three complete masks. The check runs on KeyUp only, so a change of text
		' that raises no key event leaves the button states unchanged.
		HomePlayerPanelApplyQuarterButton.Enabled = HomePlayerPanelApplyButton.Enabled
		HomePlayerPanelApplyPlayerButton.Enabled = HomePlayerPanelApplyButton.Enabled
	End Sub

	''' <summary>
	''' Uses the same enabling rule as the Home panel, applied to the HomePosition panel's three
	''' boxes and buttons.
	''' </summary>
	Private Sub HomePositionPlayerPanelTextBox_KeyUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePositionPlayerPanelBenchTextBox.KeyUp, HomePositionPlayerPanelAlertTextBox.KeyUp, HomePositionPlayerPanelWarningTextBox.KeyUp
		HomePositionPlayerPanelApplyButton.Enabled = HomePositionPlayerPanelBenchTextBox.MaskCompleted And HomePositionPlayerPanelAlertTextBox.MaskCompleted And HomePositionPlayerPanelWarningTextBox.MaskCompleted
		HomePositionPlayerPanelApplyQuarterButton.Enabled = HomePositionPlayerPanelApplyButton.Enabled
		HomePositionPlayerPanelApplyPlayerButton.Enabled = HomePositionPlayerPanelApplyButton.Enabled
	End Sub

	''' <summary>
	''' Uses the same enabling rule as the Home panel, applied to the Field panel's three boxes and
	''' buttons.
	''' </summary>
	Private Sub FieldPlayerPanelTextBox_KeyUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldPlayerPanelBenchTextBox.KeyUp, FieldPlayerPanelAlertTextBox.KeyUp, FieldPlayerPanelWarningTextBox.KeyUp
		FieldPlayerPanelApplyButton.Enabled = FieldPlayerPanelBenchTextBox.MaskCompleted And FieldPlayerPanelAlertTextBox.MaskCompleted And FieldPlayerPanelWarningTextBox.MaskCompleted
		FieldPlayerPanelApplyQuarterButton.Enabled = FieldPlayerPanelApplyButton.Enabled
		FieldPlayerPanelApplyPlayerButton.Enabled = FieldPlayerPanelApplyButton.Enabled
	End Sub

	''' <summary>
	''' Whichever panel's button is pressed, the report is for the home player at index 0 of
	''' _homeFieldSwitchList.
	''' </summary>
	Private Sub PlayerPanelReportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldPlayerPanelReportButton.Click, HomePositionPlayerPanelReportButton.Click, HomePlayerPanelReportButton.Click
		Try
			PlayerMatchReportForm.TeamType = "Home"
			PlayerMatchReportForm.PlayerID = _homeFieldSwitchList(0)
			PlayerMatchReportForm.Show()
		Catch ex As Exception
			' The error text is laid out as a fixed first line, then the ReportViewerError
			' resource, then the exception message, each on its own line.
			MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", vbCrLf, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	''' <summary>
	''' Stores the times for the current quarter only. Warning maps to FieldWarning, Alert to
	''' FieldAlert and Bench to ReadyToGo.
	''' </summary>
	Private Sub HomePlayerPanelApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePlayerPanelApplyButton.Click
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).FieldWarning = TimeToTicks(HomePlayerPanelWarningTextBox.Text)
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).FieldAlert = TimeToTicks(HomePlayerPanelAlertTextBox.Text)
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).ReadyToGo = TimeToTicks(HomePlayerPanelBenchTextBox.Text)
		' The payload joins three "0000" fields in the order warning, alert, bench. A tick value
		' of 90 becomes "0090", and a value of 10000 or more prints five digits, which lengthens
		' its field. The payload holds no player index.
		SendNetworkMessage(432, Format(TimeToTicks(HomePlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(HomePlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(HomePlayerPanelBenchTextBox.Text), "0000"))
		' Runs last, after every read of _homeFieldSwitchList(0) in this method.
		ClearHomeFieldRotations()
	End Sub

	''' <summary>
	''' Follows the same steps as the Home panel's Apply, reading the HomePosition panel's boxes and
	''' sending message 432.
	''' </summary>
	Private Sub HomePositionPlayerPanelApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePositionPlayerPanelApplyButton.Click
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).FieldWarning = TimeToTicks(HomePositionPlayerPanelWarningTextBox.Text)
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).FieldAlert = TimeToTicks(HomePositionPlayerPanelAlertTextBox.Text)
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).ReadyToGo = TimeToTicks(HomePositionPlayerPanelBenchTextBox.Text)
		SendNetworkMessage(432, Format(TimeToTicks(HomePositionPlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(HomePositionPlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(HomePositionPlayerPanelBenchTextBox.Text), "0000"))
		ClearHomeFieldRotations()
	End Sub

	''' <summary>
	''' Follows the same steps as the Home panel's Apply, reading the Field panel's boxes and
	''' sending message 432.
	''' </summary>
	Private Sub FieldPlayerPanelApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldPlayerPanelApplyButton.Click
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).FieldWarning = TimeToTicks(FieldPlayerPanelWarningTextBox.Text)
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).FieldAlert = TimeToTicks(FieldPlayerPanelAlertTextBox.Text)
		GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(GlobalMatch.CurrentQuarter).ReadyToGo = TimeToTicks(FieldPlayerPanelBenchTextBox.Text)
		SendNetworkMessage(432, Format(TimeToTicks(FieldPlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(FieldPlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(FieldPlayerPanelBenchTextBox.Text), "0000"))
		ClearHomeFieldRotations()
	End Sub

	''' <summary>
	''' Cancel is the default button, so pressing Enter at once writes nothing. Only OK overwrites
	''' the selected player's quarters.
	''' </summary>
	Private Sub HomePlayerPanelApplyQuarterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePlayerPanelApplyQuarterButton.Click
		If MessageBox.Show(String.Format("Warning: This will apply the current Warnings/Alerts to all quarters for [{0}] in this match and overwrite any previous Warnings/Alerts.{1}Do you want to continue?{1}{1}Note: This will only apply to the current match.", GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).ToString(), vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then
			Dim Quarter As Integer

			' Quarter numbers run from 1 to 4, so the Quarter collection is indexed from 1 here.
			' The current quarter is ignored, and each of the four quarters gets the same three
			' values.
			For Quarter = 1 To 4
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).FieldWarning = TimeToTicks(HomePlayerPanelWarningTextBox.Text)
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).FieldAlert = TimeToTicks(HomePlayerPanelAlertTextBox.Text)
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).ReadyToGo = TimeToTicks(HomePlayerPanelBenchTextBox.Text)
			Next

			' Uses message 433 with the same three-field payload layout as 432.
			SendNetworkMessage(433, Format(TimeToTicks(HomePlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(HomePlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(HomePlayerPanelBenchTextBox.Text), "0000"))
			ClearHomeFieldRotations()
		End If
	End Sub

	''' <summary>
	''' Repeats the all-quarters steps for the HomePosition panel's boxes.
	''' </summary>
	Private Sub HomePositionPlayerPanelApplyQuarterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePositionPlayerPanelApplyQuarterButton.Click
		If MessageBox.Show(String.Format("Warning: This will apply the current Warnings/Alerts to all quarters for [{0}] in this match and overwrite any previous Warnings/Alerts.{1}Do you want to continue?{1}{1}Note: This will only apply to the current match.", GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).ToString(), vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then
			Dim Quarter As Integer

			For Quarter = 1 To 4
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).FieldWarning = TimeToTicks(HomePositionPlayerPanelWarningTextBox.Text)
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).FieldAlert = TimeToTicks(HomePositionPlayerPanelAlertTextBox.Text)
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).ReadyToGo = TimeToTicks(HomePositionPlayerPanelBenchTextBox.Text)
			Next

			SendNetworkMessage(433, Format(TimeToTicks(HomePositionPlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(HomePositionPlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(HomePositionPlayerPanelBenchTextBox.Text), "0000"))
			ClearHomeFieldRotations()
		End If
	End Sub

	''' <summary>
	''' Repeats the all-quarters steps for the Field panel's boxes.
	''' </summary>
	Private Sub FieldPlayerPanelApplyQuarterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldPlayerPanelApplyQuarterButton.Click
		If MessageBox.Show(String.Format("Warning: This will apply the current Warnings/Alerts to all quarters for [{0}] in this match and overwrite any previous Warnings/Alerts.{1}Do you want to continue?{1}{1}Note: This will only apply to the current match.", GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).ToString(), vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then
			Dim Quarter As Integer

			For Quarter = 1 To 4
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).FieldWarning = TimeToTicks(FieldPlayerPanelWarningTextBox.Text)
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).FieldAlert = TimeToTicks(FieldPlayerPanelAlertTextBox.Text)
				GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(0)).Settings.Quarter(Quarter).ReadyToGo = TimeToTicks(FieldPlayerPanelBenchTextBox.Text)
			Next

			SendNetworkMessage(433, Format(TimeToTicks(FieldPlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(FieldPlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(FieldPlayerPanelBenchTextBox.Text), "0000"))
			ClearHomeFieldRotations()
		End If
	End Sub

	''' <summary>
	''' The prompt names no player because the values go to every home player, not only the selected
	''' one.
	''' </summary>
	Private Sub HomePlayerPanelApplyPlayerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePlayerPanelApplyPlayerButton.Click
		If MessageBox.Show(String.Format("Warning: This will apply the current Warnings/Alerts to all players in this match and overwrite any previous Warnings/Alerts.{0}Do you want to continue?{0}{0}Note: This will only apply to the current match.", vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then
			Dim Quarter As Integer

			' Walks every entry of HomeTeam.Players, whatever its status, and overwrites all four
			' quarters of each.
			For Each CurrentPlayer As MatchPlayer In GlobalMatch.HomeTeam.Players
				For Quarter = 1 To 4
					CurrentPlayer.Settings.Quarter(Quarter).FieldWarning = TimeToTicks(HomePlayerPanelWarningTextBox.Text)
					CurrentPlayer.Settings.Quarter(Quarter).FieldAlert = TimeToTicks(HomePlayerPanelAlertTextBox.Text)
					CurrentPlayer.Settings.Quarter(Quarter).ReadyToGo = TimeToTicks(HomePlayerPanelBenchTextBox.Text)
				Next
			Next

			' Uses message 434 with the same warning, alert, bench layout.
			SendNetworkMessage(434, Format(TimeToTicks(HomePlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(HomePlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(HomePlayerPanelBenchTextBox.Text), "0000"))
			ClearHomeFieldRotations()
		End If

	End Sub

	''' <summary>
	''' Repeats the all-players steps for the HomePosition panel's boxes.
	''' </summary>
	Private Sub HomePositionPlayerPanelApplyPlayerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePositionPlayerPanelApplyPlayerButton.Click
		If MessageBox.Show(String.Format("Warning: This will apply the current Warnings/Alerts to all players in this match and overwrite any previous Warnings/Alerts.{0}Do you want to continue?{0}{0}Note: This will only apply to the current match.", vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then
			Dim Quarter As Integer

			For Each CurrentPlayer As MatchPlayer In GlobalMatch.HomeTeam.Players
				For Quarter = 1 To 4
					CurrentPlayer.Settings.Quarter(Quarter).FieldWarning = TimeToTicks(HomePositionPlayerPanelWarningTextBox.Text)
					CurrentPlayer.Settings.Quarter(Quarter).FieldAlert = TimeToTicks(HomePositionPlayerPanelAlertTextBox.Text)
					CurrentPlayer.Settings.Quarter(Quarter).ReadyToGo = TimeToTicks(HomePositionPlayerPanelBenchTextBox.Text)
				Next
			Next

			SendNetworkMessage(434, Format(TimeToTicks(HomePositionPlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(HomePositionPlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(HomePositionPlayerPanelBenchTextBox.Text), "0000"))
			ClearHomeFieldRotations()
		End If

	End Sub

	''' <summary>
	''' Repeats the all-players steps for the Field panel's boxes.
	''' </summary>
	Private Sub FieldPlayerPanelApplyPlayerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldPlayerPanelApplyPlayerButton.Click
		If MessageBox.Show(String.Format("Warning: This will apply the current Warnings/Alerts to all players in this match and overwrite any previous Warnings/Alerts.{0}Do you want to continue?{0}{0}Note: This will only apply to the current match.", vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then
			Dim Quarter As Integer

			For Each CurrentPlayer As MatchPlayer In GlobalMatch.HomeTeam.Players
				For Quarter = 1 To 4
					CurrentPlayer.Settings.Quarter(Quarter).FieldWarning = TimeToTicks(FieldPlayerPanelWarningTextBox.Text)
					CurrentPlayer.Settings.Quarter(Quarter).FieldAlert = TimeToTicks(FieldPlayerPanelAlertTextBox.Text)
					CurrentPlayer.Settings.Quarter(Quarter).ReadyToGo = TimeToTicks(FieldPlayerPanelBenchTextBox.Text)
				Next
			Next

			SendNetworkMessage(434, Format(TimeToTicks(FieldPlayerPanelWarningTextBox.Text), "0000") & Format(TimeToTicks(FieldPlayerPanelAlertTextBox.Text), "0000") & Format(TimeToTicks(FieldPlayerPanelBenchTextBox.Text), "0000"))
			ClearHomeFieldRotations()
		End If

	End Sub

	''' <summary>
	''' Can be called from any thread. Off the UI thread it re-invokes itself through Invoke, which
	''' blocks until the UI thread has run it.
	''' </summary>
	Private Sub DisplayPositionLabels()
		If InvokeRequired Then
			Invoke(New MethodInvoker(AddressOf DisplayPositionLabels))
		Else
			' The home line panels and labels depend only on HidePositionLabels. The three away
			' labels also need RecordOppositionInterchange to be True.
			FieldBackLinePanel.Visible = (Not GlobalSettings.Interchange.HidePositionLabels)
			FieldForwardLinePanel.Visible = (Not GlobalSettings.Interchange.HidePositionLabels)
			FieldHomeBackLabel.Visible = (Not GlobalSettings.Interchange.HidePositionLabels)
			FieldHomeMidfieldLabel.Visible = (Not GlobalSettings.Interchange.HidePositionLabels)
			FieldHomeForwardLabel.Visible = (Not GlobalSettings.Interchange.HidePositionLabels)
			FieldAwayForwardLabel.Visible = (Not GlobalSettings.Interchange.HidePositionLabels) And (GlobalMatch.RecordOppositionInterchange)
			FieldAwayMidfieldLabel.Visible = (Not GlobalSettings.Interchange.HidePositionLabels) And (GlobalMatch.RecordOppositionInterchange)
			FieldAwayBackLabel.Visible = (Not GlobalSettings.Interchange.HidePositionLabels) And (GlobalMatch.RecordOppositionInterchange)
		End If
	End Sub

	Private Sub FieldFieldPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles FieldFieldPanel.Paint
		' Draws no rotation arrows while a player is being dragged on the field. Away arrows are
		' drawn only when opposition interchange is recorded.
		If _playerFieldDrag = False Then
			PaintHomeRotations()
			If GlobalMatch.RecordOppositionInterchange = True Then
				PaintAwayRotations()
			End If
		End If
	End Sub

	''' <summary>
	''' For a list of n entries, draws n - 1 arrows, each from entry i to entry i + 1. A list with
	''' fewer than two entries draws nothing.
	''' </summary>
	Private Sub PaintHomeRotations()
		If InvokeRequired Then
			Invoke(New MethodInvoker(AddressOf PaintHomeRotations))
		Else
			Try
				If _homeFieldSwitchList.Count >= 2 Then
					Dim p1 As System.Drawing.Point
					Dim p2 As System.Drawing.Point
					Dim g As System.Drawing.Graphics
					Dim i As Integer

					For i = 0 To _homeFieldSwitchList.Count - 2
						' Each end starts at the centre of its button. The / operator gives a
						' Double that is rounded to Integer, so Left 100 and Width 45 give 122.5,
						' which rounds to the even value 122.
						p1 = New System.Drawing.Point(homeFieldPlayerButton(_homeFieldSwitchList(i)).Left + (homeFieldPlayerButton(_homeFieldSwitchList(i)).Width / 2), homeFieldPlayerButton(_homeFieldSwitchList(i)).Top + (homeFieldPlayerButton(_homeFieldSwitchList(i)).Height / 2))
						p2 = New System.Drawing.Point(homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Left + (homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Width / 2), homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Top + (homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Height / 2))

						' When the next button is lower, the arrow runs from 2 pixels below the
						' first button's bottom to 2 pixels above the next button's top. When it
						' is higher, the arrow runs the other way. Equal tops keep the
						' centre-to-centre line.
						If homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Top > homeFieldPlayerButton(_homeFieldSwitchList(i)).Top Then
							p1.Y = homeFieldPlayerButton(_homeFieldSwitchList(i)).Bottom + 2
							p2.Y = homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Top - 2
						ElseIf homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Top < homeFieldPlayerButton(_homeFieldSwitchList(i)).Top Then
							p1.Y = homeFieldPlayerButton(_homeFieldSwitchList(i)).Top - 2
							p2.Y = homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Bottom + 2
						End If

						' A player whose status is later than Field in MatchPlayerStatus is drawn
						' from the panel's left edge, at 21 pixels below that button's top,
						' instead of from the button.
						If GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).Status > MatchPlayer.MatchPlayerStatus.Field Then
							p1.X = 0
							p1.Y = homeFieldPlayerButton(_homeFieldSwitchList(i)).Top + 21
						End If

						If GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i + 1)).Status > MatchPlayer.MatchPlayerStatus.Field Then
							p2.X = 0
							p2.Y = homeFieldPlayerButton(_homeFieldSwitchList(i + 1)).Top + 21
						End If

						' A Graphics object from CreateGraphics draws straight onto the panel and
						' keeps nothing, so the next repaint erases the arrows.
						' FieldFieldPanel_Paint calls this method again to redraw them.
						g = FieldFieldPanel.CreateGraphics
						g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

						' A 10-pixel red pen with an ArrowAnchor end cap puts the arrowhead at p2,
						' the later entry in the list. The pen and the Graphics are created and
						' disposed on each pass of the loop.
						Dim arrowPen As New System.Drawing.Pen(Brushes.Red, 10)
						arrowPen.StartCap = Drawing2D.LineCap.Flat
						arrowPen.EndCap = Drawing2D.LineCap.ArrowAnchor

						g.DrawLine(arrowPen, p1, p2)
						arrowPen.Dispose()
						g.Dispose()
					Next
				End If

			Catch ex As Exception
				' Any failure while drawing is logged with code 239 and is not passed on, so the
				' paint handler that called this method carries on.
				LogMessage(239, ex.Message)
			End Try
		End If
	End Sub

End Class

End Namespace

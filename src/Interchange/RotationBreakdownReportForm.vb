' Builds a rotation breakdown report for one team of the current match. On load, each player's
' quarter timelines are merged into runs of a single status, and these rows are bound, with logo
' and match headers, to the report viewer. TeamType must be set before the form loads, because
' loading builds the report straight away. Any error during building is logged and shown in a
' message box.
Namespace Interchange
Public Class RotationBreakdownReportForm
	Private _teamType As String
	Private Sub PlayerMatchReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.Icon = My.Resources.LanmeRelIcon
		Me.Text = String.Format("Rotation Breakdown Report{0}", GlobalCertificate.TitleExtension())
		CreateReport()
	End Sub
	Public WriteOnly Property TeamType() As String
		Set(ByVal value As String)
			_teamType = value
		End Set
	End Property
	Sub CreateReport()
		Try
			Dim rows As New List(Of FTReports.RotationBreakdownReport)

			' During a live match each player's timeline is refreshed first, so the open spell
			' counts up to the present.
			For Each player As MatchPlayer In GlobalMatch.Team(_teamType).Players
				If GlobalMatch.InProgress Then UpdatePlayerTimeline(player)
				For q As Integer = 1 To 4
					For Each entry As MatchPlayerTimeline In player.Quarter(q).Timeline
						If rows.Count = 0 Then
							rows.Add(New FTReports.RotationBreakdownReport(player, q, entry.Status, entry))
						Else
							' A new row starts whenever the player or the quarter changes, so a
							' spell never spans two quarters.
							If rows(rows.Count - 1).ID = player.ID And rows(rows.Count - 1).Quarter = q Then
								Dim spellStatus As Integer
								With entry
									' Start, assessing, injured and iced events keep the entry's
									' own status. Other events have their status reversed (Field
									' to Bench, Bench to Field, Substitute to Bench) before being
									' compared with the current spell.
									Select Case .Type
										Case TimelineEventValue.StartOnBench, TimelineEventValue.StartAsSubstitute,
										   TimelineEventValue.Assessing, TimelineEventValue.Injured,
										   TimelineEventValue.Iced
											spellStatus = .Status
										Case Else
											If entry.Status = MatchPlayer.MatchPlayerStatus.Field Then
												spellStatus = MatchPlayer.MatchPlayerStatus.Bench
											ElseIf entry.Status = MatchPlayer.MatchPlayerStatus.Bench Then
												spellStatus = MatchPlayer.MatchPlayerStatus.Field
											ElseIf entry.Status = MatchPlayer.MatchPlayerStatus.Substitute Then
												spellStatus = MatchPlayer.MatchPlayerStatus.Bench
											End If
									End Select
								End With
								' For example, if the last row is Field and a Bench entry is
								' reversed to Field, its length is added to that row instead of
								' opening a new one.
								If rows(rows.Count - 1).Status = spellStatus Then
									rows(rows.Count - 1).Rotation.Length += entry.Length
								Else
									rows.Add(New FTReports.RotationBreakdownReport(player, q, spellStatus, entry))
								End If
							Else
								rows.Add(New FTReports.RotationBreakdownReport(player, q, entry.Status, entry))
							End If
						End If
					Next
				Next
			Next

			LogoHeaderBindingSource.DataSource = New FTReports.LogoHeader(GlobalMatch.Team(_teamType).Name)
			MatchHeaderBindingSource.DataSource = New FTReports.MatchHeader(GlobalMatch)
			RotationBreakdownReportBindingSource.DataSource = rows
			' The viewer is switched to print layout before RefreshReport renders the bound rows.
			MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
			MainReport.LocalReport.DisplayName = "Rotation Breakdown - LanmeRel"
			MainReport.RefreshReport()
		Catch ex As Exception
			LogMessage(LogMessageType.REPORT_ERROR, ex.Message)
			MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
		End Try
	End Sub

	Private Sub PrintMenuItem_Click(sender As Object, e As EventArgs) Handles PrintMenuItem.Click
		MainReport.PrintDialog()
	End Sub
	Private Sub ExitMenuitem_Click(sender As Object, e As EventArgs) Handles ExitMenuitem.Click
		Me.Close()
	End Sub
	Private Sub AboutMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMenuItem.Click
		AboutForm.ShowDialog()
	End Sub

End Class
End Namespace

Namespace Interchange
Public Class RotationBreakdownReportForm
	Private _teamType As String
	Private Sub PlayerMatchReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.Icon = My.Resources.LanmeRelIcon
		Me.Text = String.Format("Rotation Breakdown Report{0}", GlobalCertificate.TitleExtension())
		CreateReport()
	End Sub
	''' <summary>
	''' Set this before the form loads, since Load builds the report from it.
	''' </summary>
	Public WriteOnly Property TeamType() As String
		Set(ByVal value As String)
			_teamType = value
		End Set
	End Property
	Sub CreateReport()
		Const CONTEXT As String = "RotationBreakdownReportForm.CreateReport"
		Try
			Dim _rotation As New List(Of FTReports.RotationBreakdownReport)

			For Each _player As MatchPlayer In GlobalMatch.Team(_teamType).Players
				If GlobalMatch.InProgress Then UpdatePlayerTimeline(_player)
				For q As Integer = 1 To 4
					For Each _entry As MatchPlayerTimeline In _player.Quarter(q).Timeline
						If _rotation.Count = 0 Then
							_rotation.Add(New FTReports.RotationBreakdownReport(_player, q, _entry.Status, _entry))
						Else
							' Consecutive entries of the same player and quarter merge into the
							' last row; a new player or quarter always starts a new row.
							If _rotation(_rotation.Count - 1).ID = _player.ID And _rotation(_rotation.Count - 1).Quarter = q Then
								Dim _curStatus As Integer
								With _entry
									Select Case .Type
										Case TimelineEventValue.StartOnBench, TimelineEventValue.StartAsSubstitute,
										   TimelineEventValue.Assessing, TimelineEventValue.Injured,
										   TimelineEventValue.Iced
											_curStatus = .Status
										' Other entry types swap the status: in play becomes on
										' the bench, on the bench becomes in play, in the stands
										' becomes on the bench.
										Case Else
											If _entry.Status = MatchPlayer.MatchPlayerStatus.Field Then
												_curStatus = MatchPlayer.MatchPlayerStatus.Bench
											ElseIf _entry.Status = MatchPlayer.MatchPlayerStatus.Bench Then
												_curStatus = MatchPlayer.MatchPlayerStatus.Field
											ElseIf _entry.Status = MatchPlayer.MatchPlayerStatus.Substitute Then
												_curStatus = MatchPlayer.MatchPlayerStatus.Bench
											End If
									End Select
								End With
								' A matching status extends the last row, e.g. lengths 4 and 6
								' become one row of 10.
								If _rotation(_rotation.Count - 1).Status = _curStatus Then
									_rotation(_rotation.Count - 1).Rotation.Length += _entry.Length
								Else
									_rotation.Add(New FTReports.RotationBreakdownReport(_player, q, _curStatus, _entry))
								End If
							Else
								' The first entry of a player's quarter keeps its own status,
								' unswapped.
								_rotation.Add(New FTReports.RotationBreakdownReport(_player, q, _entry.Status, _entry))
							End If
						End If
					Next
				Next
			Next

			LogoHeaderBindingSource.DataSource = New FTReports.LogoHeader(GlobalMatch.Team(_teamType).Name)
			MatchHeaderBindingSource.DataSource = New FTReports.MatchHeader(GlobalMatch)
			RotationBreakdownReportBindingSource.DataSource = _rotation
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

' Lets the user view and set the video file and start time for each of the match's four quarters,
' kept in GlobalMatch.Quarter. On load every quarter's text boxes are filled from the match. Each
' Browse button picks a file and opens the preview dialog for its quarter. If that dialog returns
' OK, the quarter's fields are reread from the match. Closing the form by any route saves the
' match.
Option Explicit On

Namespace FootyEdit
Public Class VideoSettingsForm

    Private Sub VideoSettingsForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing fires for the OK button and the window's close box alike, so both paths
        ' save.
        SaveModule.SaveMatch()
    End Sub

	Private Sub VideoSettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Icon = My.Resources.LanmeRelIcon
		Me.Text = "Video Settings" & GlobalModule.GlobalCertificate.TitleExtension

		For q As Integer = 1 To 4
			SetVideoProperties(q)
		Next

	End Sub

	Private Function ShowVideo(ByVal quarter As Integer, ByVal videoLocation As String) As System.Windows.Forms.DialogResult
		' These are set on the preview form's default instance before ShowDialog, so they must all
		' be assigned first. StartTime is reset to zero on every call.
		VideoPreviewForm.ShowStartTime = True
		VideoPreviewForm.CurrentQuarter = quarter
		VideoPreviewForm.VideoLocation = videoLocation
		VideoPreviewForm.StartTime = 0

		Return VideoPreviewForm.ShowDialog

	End Function

	''' <summary>
	''' Quarters are numbered 1 to 4; any other value matches no case and leaves the form unchanged.
	''' </summary>
	Private Sub SetVideoProperties(ByVal quarter As Integer)

		'---------------------------------------------------------------------

        Select Case quarter

            Case 1
                Q1LocationTextBox.Text = GlobalMatch.Quarter(quarter).VideoLocation
                Q1StartTimeTextBox.Text = CalcMinutes(GlobalMatch.Quarter(quarter).VideoStartTime, False)
            Case 2
                Q2LocationTextBox.Text = GlobalMatch.Quarter(quarter).VideoLocation
                Q2StartTimeTextBox.Text = CalcMinutes(GlobalMatch.Quarter(quarter).VideoStartTime, False)
            Case 3
                Q3LocationTextBox.Text = GlobalMatch.Quarter(quarter).VideoLocation
                Q3StartTimeTextBox.Text = CalcMinutes(GlobalMatch.Quarter(quarter).VideoStartTime, False)
            Case 4
                Q4LocationTextBox.Text = GlobalMatch.Quarter(quarter).VideoLocation
                Q4StartTimeTextBox.Text = CalcMinutes(GlobalMatch.Quarter(quarter).VideoStartTime, False)
        End Select

    End Sub

	Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Q4BrowseButton.Click, Q3BrowseButton.Click, Q2BrowseButton.Click, Q1BrowseButton.Click

		'---------------------------------------------------------------------

		Dim oFD As New OpenFileDialog
		With oFD
			.FileName = ""
			.Filter = "Video Files|*.avi;*.mp4;*.m4v;*.mp4v;*.wmv;*.mpg;*.mpeg;*.mov"

			' Any exception in here shows the same message, including one raised by the preview
			' dialog or by the Tag conversion.
			Try
				If (oFD.ShowDialog = DialogResult.OK) Then
                    ' Each Browse button's Tag holds its quarter number. For example, a Tag of "3"
                    ' shows the preview for quarter 3 and later refreshes the Q3 boxes.
                    If (ShowVideo(CInt(sender.Tag), oFD.FileName) = DialogResult.OK) Then
                        SetVideoProperties(CInt(sender.Tag))
                    End If
				End If
			Catch ex As Exception
                MessageBox.Show("Error: Unable to open video file." & vbNewLine & "Please check the file is a valid video and try again.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
			End Try

		End With

	End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    Private Sub VideoMergeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VideoMergeButton.Click
        VideoMergeForm.ShowDialog()
    End Sub
End Class
End Namespace

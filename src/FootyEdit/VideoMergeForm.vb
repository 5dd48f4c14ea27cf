' Collects up to six video paths from paired browse and clear controls, validates them when OK is
' pressed, asks for an MP4 destination, then hands the list and destination to
' VideoMergeProcessingForm for the merge itself. Paths flow from the browse dialogs into the six
' text boxes, which are the only state the form keeps; OkButton_Click reads them in slot order,
' skips empty slots, stops at the first path that no longer exists and requires at least two.
' FileList and SaveLocation must be set on the processing form before it is shown modally. This
' form ends with DialogResult OK only after a file is found at the chosen save path; Cancel_Button
' ends it with Cancel.
Namespace FootyEdit
Public Class VideoMergeForm

#Region "Form Events"

    ''' <summary>
    ''' Empty text is the marker for an unused slot in OkButton_Click, so all six boxes start empty
    ''' and none counts toward the two-file minimum until the user fills it.
    ''' </summary>
    Private Sub VideoMergeForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Set the icon
        Me.Icon = My.Resources.LanmeRelIcon

        ' Update the title
        Me.Text = "Merge Video Files" & GlobalModule.GlobalCertificate.TitleExtension()

        ' Set control defaults
        File1TextBox.Text = ""
        File2TextBox.Text = ""
        File3TextBox.Text = ""
        File4TextBox.Text = ""
        File5TextBox.Text = ""
        File6TextBox.Text = ""
    End Sub

    ''' <summary>
    ''' A fresh dialog is built on each click with an empty FileName, so no name is preselected; the
    ''' filter shows only the eight listed video extensions.
    ''' </summary>
    Private Sub File1BrowseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File1BrowseButton.Click
        ' Set the open file dialog
        Dim openDlg As New OpenFileDialog()
        openDlg.FileName = ""
        openDlg.Filter = "Video Files|*.avi;*.mp4;*.m4v;*.mp4v;*.wmv;*.mpg;*.mpeg;*.mov"

        ' Show the dialog and assign the file name if appropriate
        With openDlg
            ' Only OK overwrites the box, so cancelling the dialog keeps any path already chosen
            ' for this slot.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                File1TextBox.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as File1BrowseButton_Click, writing into File2TextBox; the remaining browse
    ''' handlers differ only in their target box.
    ''' </summary>
    Private Sub File2BrowseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File2BrowseButton.Click
        ' Set the open file dialog
        Dim openDlg As New OpenFileDialog()
        openDlg.FileName = ""
        openDlg.Filter = "Video Files|*.avi;*.mp4;*.m4v;*.mp4v;*.wmv;*.mpg;*.mpeg;*.mov"

        ' Show the dialog and assign the file name if appropriate
        With openDlg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                File2TextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub File3BrowseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File3BrowseButton.Click
        ' Set the open file dialog
        Dim openDlg As New OpenFileDialog()
        openDlg.FileName = ""
        openDlg.Filter = "Video Files|*.avi;*.mp4;*.m4v;*.mp4v;*.wmv;*.mpg;*.mpeg;*.mov"

        ' Show the dialog and assign the file name if appropriate
        With openDlg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                File3TextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub File4BrowseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File4BrowseButton.Click
        ' Set the open file dialog
        Dim openDlg As New OpenFileDialog()
        openDlg.FileName = ""
        openDlg.Filter = "Video Files|*.avi;*.mp4;*.m4v;*.mp4v;*.wmv;*.mpg;*.mpeg;*.mov"

        ' Show the dialog and assign the file name if appropriate
        With openDlg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                File4TextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub File5BrowseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File5BrowseButton.Click
        ' Set the open file dialog
        Dim openDlg As New OpenFileDialog()
        openDlg.FileName = ""
        openDlg.Filter = "Video Files|*.avi;*.mp4;*.m4v;*.mp4v;*.wmv;*.mpg;*.mpeg;*.mov"

        ' Show the dialog and assign the file name if appropriate
        With openDlg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                File5TextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub File6BrowseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File6BrowseButton.Click
        ' Set the open file dialog
        Dim openDlg As New OpenFileDialog()
        openDlg.FileName = ""
        openDlg.Filter = "Video Files|*.avi;*.mp4;*.m4v;*.mp4v;*.wmv;*.mpg;*.mpeg;*.mov"

        ' Show the dialog and assign the file name if appropriate
        With openDlg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                File6TextBox.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Emptying a box makes OkButton_Click skip that slot; slots need not be contiguous, so paths
    ''' in slots 1 and 4 alone still give a valid two-file list.
    ''' </summary>
    Private Sub File1ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File1ClearButton.Click
        File1TextBox.Text = ""
    End Sub

    Private Sub File2ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File2ClearButton.Click
        File2TextBox.Text = ""
    End Sub

    Private Sub File3ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File3ClearButton.Click
        File3TextBox.Text = ""
    End Sub

    Private Sub File4ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File4ClearButton.Click
        File4TextBox.Text = ""
    End Sub

    Private Sub File5ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File5ClearButton.Click
        File5TextBox.Text = ""
    End Sub

    Private Sub File6ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles File6ClearButton.Click
        File6TextBox.Text = ""
    End Sub

    ''' <summary>
    ''' fileList is built in slot order 1 to 6 with empty slots skipped, so its order follows slot
    ''' position, not the order in which files were chosen.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        ' Prepare the file list
        Dim fileList As New Collections.Generic.List(Of String)()

        ' Make sure each video still exists
        If File1TextBox.Text <> "" Then
            ' Existence is checked at OK time because a file may have been moved or deleted after
            ' it was browsed; the first missing file ends the click, the partial list is
            ' discarded, and the user can correct that slot and press OK again.
            If System.IO.File.Exists(File1TextBox.Text) = False Then
                Windows.Forms.MessageBox.Show( _
                "Video File 1 no longer exists." & ControlChars.CrLf & _
                "Please select a new file.", My.Resources.MessageBoxCaption, _
                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, _
                Windows.Forms.MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                fileList.Add(File1TextBox.Text)
            End If
        End If
        ' The test is against the exact empty string, so any other text, even whitespace only, is
        ' passed to File.Exists and fails with the missing-file warning.
        If File2TextBox.Text <> "" Then
            If System.IO.File.Exists(File2TextBox.Text) = False Then
                Windows.Forms.MessageBox.Show( _
                "Video File 2 no longer exists." & ControlChars.CrLf & _
                "Please select a new file.", My.Resources.MessageBoxCaption, _
                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, _
                Windows.Forms.MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                fileList.Add(File2TextBox.Text)
            End If
        End If
        If File3TextBox.Text <> "" Then
            If System.IO.File.Exists(File3TextBox.Text) = False Then
                Windows.Forms.MessageBox.Show( _
                "Video File 3 no longer exists." & ControlChars.CrLf & _
                "Please select a new file.", My.Resources.MessageBoxCaption, _
                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, _
                Windows.Forms.MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                fileList.Add(File3TextBox.Text)
            End If
        End If
        If File4TextBox.Text <> "" Then
            If System.IO.File.Exists(File4TextBox.Text) = False Then
                Windows.Forms.MessageBox.Show( _
                "Video File 4 no longer exists." & ControlChars.CrLf & _
                "Please select a new file.", My.Resources.MessageBoxCaption, _
                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, _
                Windows.Forms.MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                fileList.Add(File4TextBox.Text)
            End If
        End If
        If File5TextBox.Text <> "" Then
            If System.IO.File.Exists(File5TextBox.Text) = False Then
                Windows.Forms.MessageBox.Show( _
                "Video File 5 no longer exists." & ControlChars.CrLf & _
                "Please select a new file.", My.Resources.MessageBoxCaption, _
                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, _
                Windows.Forms.MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                fileList.Add(File5TextBox.Text)
            End If
        End If
        If File6TextBox.Text <> "" Then
            If System.IO.File.Exists(File6TextBox.Text) = False Then
                Windows.Forms.MessageBox.Show( _
                "Video File 6 no longer exists." & ControlChars.CrLf & _
                "Please select a new file.", My.Resources.MessageBoxCaption, _
                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, _
                Windows.Forms.MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                fileList.Add(File6TextBox.Text)
            End If
        End If

        ' Ensure at least two files are added
        If fileList.Count < 2 Then
            ' Reached when zero or one slots hold a path; for example, only slot 3 filled gives a
            ' Count of 1 and the merge is refused before any save dialog appears.
            Windows.Forms.MessageBox.Show( _
                "Please select at least two video files to merge.", My.Resources.MessageBoxCaption, _
                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, _
                Windows.Forms.MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' Proceed with the merge: prompt for target location
        Dim saveDlg As New SaveFileDialog()
        saveDlg.FileName = ""
        saveDlg.Filter = "MP4 Files|*mp4"
        ' With AddExtension set, a name typed without an extension gets DefaultExt appended, so
        ' entering "final" yields "final.mp4".
        saveDlg.DefaultExt = "mp4"
        saveDlg.AddExtension = True

        With saveDlg
            ' The Try covers the save dialog, the processing form and the follow-up check; any
            ' exception raised in them is shown as a message and this form stays open.
            Try
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The processing form reads these two properties, so both are assigned before
                    ' its ShowDialog call; it is used through its default instance rather than a
                    ' new one.
                    VideoMergeProcessingForm.FileList = fileList
                    VideoMergeProcessingForm.SaveLocation = .FileName

                    ' Any result other than OK from processing leaves this form open without a
                    ' further message, so the user can change files or try again.
                    If VideoMergeProcessingForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' Processing reports OK only when ffmpeg succeeded; the file at the save
                        ' path is checked as well.
                        If IO.File.Exists(.FileName) = True Then
                            Windows.Forms.MessageBox.Show(.FileName & " created successfully.", My.Resources.MessageBoxCaption, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1)
                            ' Setting DialogResult before Close passes OK back to whatever code
                            ' showed this form modally.
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                            Me.Close()
                        Else
                            ' Processing reported OK but nothing exists at the save path; the form
                            ' stays open rather than reporting success.
                            Windows.Forms.MessageBox.Show("Error: Unable to create the video file.", My.Resources.MessageBoxCaption, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1)
                        End If
                    End If
                End If

            Catch ex As Exception
                ' The text reads "Error: Unable to save the video file." followed by a line break,
                ' the exception message and a trailing period.
                Windows.Forms.MessageBox.Show(String.Format("Error: Unable to save the video file.{0}{1}.", ControlChars.CrLf, ex.Message), My.Resources.MessageBoxCaption, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Cancel returns Cancel no matter which slots are filled, and no merge takes place.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
End Namespace

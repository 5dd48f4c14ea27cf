' Lets the user pick a date and copy that day's log file for this computer to a location of their
' choice. The click handler checks that the log exists, offers a save dialog, then copies the file
' and reports success or failure in a message box.
Imports System.Globalization
Imports System.IO

Public Class ExportLogsForm

    Private Sub OkButton_Click(sender As System.Object, e As System.EventArgs) Handles OkButton.Click
        ' The date text must be in day/month/year form, because ParseExact throws on anything
        ' else. It becomes eight year-month-day digits, so the file looked for is Logs\ plus those
        ' digits, an underscore, the computer name and the data extension.
        If File.Exists(Path.Combine(DataFileDirectory, "Logs\" & Format(Date.ParseExact(DateComboBox.Text, "dd/MM/yyyy", CultureInfo.InvariantCulture), "yyyyMMdd") & "_" & My.Computer.Name & My.Resources.DataFileExtension)) Then
            Dim SaveFileDialog As New SaveFileDialog()
            SaveFileDialog.Title = "LanmeRel"
            ' The suggested name is the stored log name with a LOG_ prefix.
            SaveFileDialog.FileName = "LOG_" & Format(Date.ParseExact(DateComboBox.Text, "dd/MM/yyyy", CultureInfo.InvariantCulture), "yyyyMMdd") & "_" & My.Computer.Name & My.Resources.DataFileExtension
            SaveFileDialog.DefaultExt = My.Resources.DataFileExtension
            SaveFileDialog.Filter = String.Format("LanmeRel Data Files|*{0}", My.Resources.DataFileExtension)
            With SaveFileDialog
                If .ShowDialog() = DialogResult.OK Then
                    Try
                        ' The path is rebuilt the same way as in the existence check. The
                        ' overwrite flag is True, so a file already at the chosen path is
                        ' replaced.
                        My.Computer.FileSystem.CopyFile(Path.Combine(DataFileDirectory, "Logs\" & Format(Date.ParseExact(DateComboBox.Text, "dd/MM/yyyy", CultureInfo.InvariantCulture), "yyyyMMdd") & "_" & My.Computer.Name & My.Resources.DataFileExtension), .FileName, True)
                        MessageBox.Show("Log file exported successfully.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Catch ex As Exception
                        ' The error is logged under code 38 before the user is told.
                        LogMessage(38, ex.Message)
                        MessageBox.Show(String.Format("Error: Unable to save the selected log file.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                End If
            End With
            SaveFileDialog.Dispose()
        Else
            MessageBox.Show(String.Format("Log file not found for {0}{1}Please select a different date.", DateComboBox.Text, vbNewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub ExportLogsForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = "Export Log Files"

    End Sub
End Class

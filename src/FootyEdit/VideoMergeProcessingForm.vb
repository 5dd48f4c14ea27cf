' Concatenates a list of video clips into one file by running the ffmpeg executable beside the
' application on a background worker, while this form shows a waiting title. Loading the form
' starts the worker. DoWork calls MergeFiles, which builds a concat filter command, waits for
' ffmpeg to exit and returns "Success" or an error text. DoWork sets the dialog result from that
' text, and the completion handler closes the form. FileList and SaveLocation must be set before
' the form is shown.
Imports System.IO
Imports System.ComponentModel

Namespace FootyEdit
Public Class VideoMergeProcessingForm

    Public Property FileList As List(Of String)
    Public Property SaveLocation As String
    Private _worker As BackgroundWorker

    Private Sub VideoMergeProcessingForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = "Processing, Please Wait..."

        _worker = New BackgroundWorker()

        AddHandler _worker.DoWork, AddressOf _worker_DoWork
        AddHandler _worker.RunWorkerCompleted, AddressOf _worker_RunWorkerCompleted

        ' The merge runs off the UI thread, and the form stays open until RunWorkerCompleted
        ' fires.
        _worker.RunWorkerAsync()
    End Sub

    Private Sub _worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim merge As String = MergeFiles(fps:=23)

        ' MergeFiles reports success only through the exact text "Success", so any other text is
        ' treated as an error message for the user.
        If merge <> "Success" Then
            MessageBox.Show(merge, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            DialogResult = DialogResult.Cancel
            Exit Sub
        End If

        DialogResult = DialogResult.OK
    End Sub

    Private Sub _worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        'the worker thread is complete. Close the form.
        Me.Close()
    End Sub

    Private Function MergeFiles(ByVal fps As Integer) As String

        Dim ffmpegFile As String = Path.Combine(My.Application.Info.DirectoryPath, "ffmpeg.exe")

        Dim command As String = ""

        ' Each -i adds one input in list order. The filter's [n:v] and [n:a:0] refer to these
        ' positions, so FileList order sets clip order.
        Dim streams As String = ""
        For i As Integer = 0 To FileList.Count - 1
            command += " -i " & QuoteArgument(FileList(i))
            ' For two files, streams becomes "[0:v] [0:a:0] [1:v] [1:a:0] ", and concat=n=2 then
            ' joins one video stream and the first audio stream from each input.
            streams += String.Format("[{0}:v] [{0}:a:0] ", i)
        Next

        ' -y: the save dialog has already asked whether to replace an existing file.
        command += " -filter_complex """ & streams & "concat=n=" & FileList.Count & ":v=1:a=1 [v] [a]"" -map ""[v]"" -map ""[a]"" -y "

        command += QuoteArgument(SaveLocation)

        'Run the converter
        Dim startInfo As New ProcessStartInfo()
        startInfo.FileName = ffmpegFile
        startInfo.Arguments = command.Trim()
        startInfo.UseShellExecute = False
        startInfo.CreateNoWindow = True
        startInfo.WindowStyle = ProcessWindowStyle.Hidden

        Using ffmpeg = Process.Start(startInfo)
            ffmpeg.WaitForExit()

            ' Only the exit code is checked; ffmpeg's output is never read.
            If ffmpeg.ExitCode <> 0 Then Return String.Format("Error: Unable to merge the video files (ffmpeg exit code {0}).", ffmpeg.ExitCode)
        End Using
        Return "Success"
    End Function

    ''' <summary>
    ''' Wraps a value in double quotes so that standard Windows argument splitting returns it
    ''' unchanged. Backslashes are held back until the next character is known: before a quote they
    ''' are doubled plus one so the quote is escaped, before other characters they stay as they are,
    ''' and at the end they are doubled so the closing quote is not escaped. For example, C:\a b\
    ''' becomes "C:\a b\\".
    ''' </summary>
    Private Shared Function QuoteArgument(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder()
        sb.Append(""""c)
        Dim backslashes As Integer = 0
        For Each c As Char In value
            If c = "\"c Then
                backslashes += 1
            ElseIf c = """"c Then
                sb.Append("\"c, backslashes * 2 + 1)
                sb.Append(c)
                backslashes = 0
            Else
                sb.Append("\"c, backslashes)
                sb.Append(c)
                backslashes = 0
            End If
        Next
        sb.Append("\"c, backslashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

End Class
End Namespace

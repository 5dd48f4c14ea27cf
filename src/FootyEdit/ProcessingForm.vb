' Renders the selected moments while showing a modal progress form. The caller sets QuarterList
' and SaveLocation, and Load starts a BackgroundWorker that processes each quarter in turn.
' ProcessQuarter turns a quarter's moment times into frame numbers at 23 fps, writes an AviSynth
' script of Trim ranges, runs ffmpeg.exe on it and points the quarter's VideoLocation at the
' resulting temporary MP4. When exactly one quarter produced output, that file is copied to
' SaveLocation; otherwise the whole list goes to VideoEdit.AVISYNTH_CutVideo. The outcome comes
' back through DialogResult, and the form closes itself when the worker finishes.
Imports System.IO
Imports System.ComponentModel
Imports FTLibrary.FootyEdit

Namespace FootyEdit
Public Class ProcessingForm

#Region "Properties"
    Private _QuarterList As List(Of VideoQuarter)
    Private _SaveLocation As String

    Public Property QuarterList As List(Of VideoQuarter)
        Get
            Return _QuarterList
        End Get
        Set(value As List(Of VideoQuarter))
            _QuarterList = value
        End Set
    End Property

    Public Property SaveLocation As String
        Get
            Return _SaveLocation
        End Get
        Set(value As String)
            _SaveLocation = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Counts the quarters ProcessQuarter actually rendered; it is reset at the start of each run
    ''' and chooses between the single-copy path and the combine path.
    ''' </summary>
    Private _quarterCount As Integer = 0
    Private _worker As BackgroundWorker

    Private Sub ProcessingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon

        Me.Text = "Processing, Please Wait..."

        ' Work starts on Load, so QuarterList and SaveLocation must already be set before
        ' ShowDialog.
        _worker = New BackgroundWorker()
        AddHandler _worker.DoWork, AddressOf _worker_DoWork
        AddHandler _worker.RunWorkerCompleted, AddressOf _worker_RunWorkerCompleted
        _worker.RunWorkerAsync()
    End Sub

    Private Sub _worker_DoWork(sender As Object, e As DoWorkEventArgs)
        _quarterCount = 0
        For i = 1 To 4
            ' DoWork runs off the UI thread, so label updates go through Invoke, and the label is
            ' recentred horizontally after its text changes.
            Me.Invoke(Sub()
                          StatusLabel.Text = "Processing Quarter " & i
                          StatusLabel.Location = New Point((Me.Width - StatusLabel.Width) / 2, StatusLabel.Location.Y)
                      End Sub)
            ' Uses a fixed 23 fps; index i - 1 maps quarters 1 to 4 onto entries 0 to 3, so the
            ' list must hold four entries.
            ProcessQuarter(QuarterList(i - 1), 23)
        Next

        Dim vidSynthResult As String = ""

        'Check to see if the quarter count equals one. If it does, then set the video as the final, otherwise, synth...
        If _quarterCount = 1 Then
            'Identify quarter with results
            For i = 1 To 4
                ' Finds the one quarter that has moments and an existing file; by now its
                ' VideoLocation points at the processed temporary MP4.
                If QuarterList(i - 1).Moments.Count > 0 And File.Exists(QuarterList(i - 1).VideoLocation) = True Then
                    SingleQuarterFinal(QuarterList(i - 1), 23)
                    vidSynthResult = "Success"
                    Exit For
                End If
            Next
        Else
            Me.Invoke(Sub()
                          StatusLabel.Text = "Creating Final Video"
                          StatusLabel.Location = New Point((Me.Width - StatusLabel.Width) / 2, StatusLabel.Location.Y)
                      End Sub)
            ' Any count other than one, including zero, goes to the library call; its returned
            ' string is "Success" on success and is otherwise shown as the error.
            vidSynthResult = FTLibrary.FootyEdit.VideoEdit.AVISYNTH_CutVideo(QuarterList, SaveLocation, 23)
        End If

        If vidSynthResult <> "Success" Then
            MessageBox.Show(vidSynthResult, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            ' The DialogResult set here is what MatchForm's ShowDialog returns, and MatchForm
            ' opens the saved file only on OK.
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub _worker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        ' Exceptions thrown in DoWork, such as the nonzero-exit error from ProcessQuarter, arrive
        ' here and turn the result into Cancel; the form closes in every case.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub SingleQuarterFinal(ByRef quarter As VideoQuarter, fps As Integer)
        ' Overwrites any existing file at SaveLocation, then deletes the source only when its path
        ' lies under the local application data folder.
        My.Computer.FileSystem.CopyFile(quarter.VideoLocation, SaveLocation, True)
        'Delete video files
        If quarter.VideoLocation.Contains(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)) = True Then
            File.Delete(quarter.VideoLocation)
        End If
    End Sub

    ''' <summary>
    ''' Changes quarter in place: its times become frame numbers and VideoLocation is replaced, so
    ''' running this twice on the same object would scale the times twice.
    ''' </summary>
    Private Sub ProcessQuarter(ByRef quarter As VideoQuarter, fps As Integer)
        'Check that are moments and that the video exists
        If quarter.Moments.Count > 0 And File.Exists(quarter.VideoLocation) = True Then
            Dim ffmpegFile As String = Path.Combine(My.Application.Info.DirectoryPath, "ffmpeg.exe")
            Dim ffms2 As String = Path.Combine(My.Application.Info.DirectoryPath, "ffms2.dll")
            Dim ffms2AVSI As String = Path.Combine(My.Application.Info.DirectoryPath, "ffms2.avsi")

            'Create and run the script
            Dim frameMultiplier As Integer
            frameMultiplier = fps

            For i = 0 To quarter.Moments.Count - 1
                'Update the start and end frames of each frame.
                quarter.Moments(i).StartTime = quarter.Moments(i).StartTime * frameMultiplier
                ' For example, a moment from 12 s to 20 s at 23 fps becomes frames 276 to 460.
                quarter.Moments(i).EndTime = quarter.Moments(i).EndTime * frameMultiplier
                quarter.Moments(i).PreBuffer = quarter.Moments(i).PreBuffer * frameMultiplier
                quarter.Moments(i).PostBuffer = quarter.Moments(i).PostBuffer * frameMultiplier
            Next

            ' The quarter's video start offset is scaled the same way and added to each moment's
            ' computed start and end frames.
            quarter.StartTime = quarter.StartTime * frameMultiplier

            For i = 0 To quarter.Moments.Count - 1
                ' Each moment appends "Trim(start, end) ++ ", where ++ is AviSynth's aligned
                ' splice, joining the clips in moment order.
                quarter.ActionString = quarter.ActionString & "Trim(" & quarter.StartTime + quarter.Moments(i).CalcStartTime & ", " & quarter.StartTime + quarter.Moments(i).CalcEndTime & ") ++ "
            Next

            ' Removes the trailing " ++ " (four characters), so two moments give "Trim(a, b) ++
            ' Trim(c, d)".
            If quarter.ActionString <> "" Then quarter.ActionString = quarter.ActionString.Remove(quarter.ActionString.Length - 4)
            ' GetTempFileName creates an empty file, and the script goes to a sibling name ending
            ' in .avs, so both files are deleted later; the video base works the same way.
            Dim scriptBase As String = Path.GetTempFileName
            Dim scriptFile As String = scriptBase & ".avs"
            Dim scriptWriter As StreamWriter = New StreamWriter(scriptFile)
            scriptWriter.WriteLine("LoadPlugin(""" & ffms2 & """)")
            scriptWriter.WriteLine("Import(""" & ffms2AVSI & """)")
            ' Loads the source at a constant fps/1 rate, so the multiplied frame numbers line up
            ' with the source frames.
            scriptWriter.WriteLine("FFmpegSource2(""" & quarter.VideoLocation & """, fpsnum=" & fps & ", fpsden=1)")
            scriptWriter.WriteLine(quarter.ActionString)
            scriptWriter.Close()

            Dim videoBase As String = Path.GetTempFileName
            quarter.VideoLocation = videoBase & ".mp4"

            Dim startInfo As New ProcessStartInfo
            startInfo.FileName = ffmpegFile
            ' ffmpeg takes the .avs script as its input, encodes with libxvid at quality scale 3,
            ' and -y overwrites the output path.
            startInfo.Arguments = "-i """ & scriptFile & """ -vcodec libxvid -qscale 3 -y """ & quarter.VideoLocation & """"
            startInfo.WindowStyle = ProcessWindowStyle.Hidden
            Dim exitCode As Integer
            Using ffmpeg As Process = Process.Start(startInfo)
                ' Blocks the worker thread until the encode finishes, so quarters are processed
                ' one after another.
                ffmpeg.WaitForExit()
                exitCode = ffmpeg.ExitCode
            End Using
            ' Cleanup failures are ignored; the output MP4 is kept because it is now the quarter's
            ' VideoLocation.
            Try
                File.Delete(scriptFile)
                File.Delete(scriptBase)
                File.Delete(videoBase)
            Catch
            End Try
            ' A nonzero exit throws, which ends DoWork and reaches RunWorkerCompleted as e.Error.
            If exitCode <> 0 Then
                Throw New InvalidOperationException("ffmpeg could not create " & quarter.VideoLocation & " (exit code " & exitCode & ").")
            End If
            ' Counts only quarters that ffmpeg rendered successfully.
            _quarterCount += 1
        End If
    End Sub

End Class
End Namespace

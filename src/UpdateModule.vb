Imports System.IO

Imports System.ComponentModel
Imports System.Threading

Module UpdateModule

    ''' <summary>
    ''' Callers reach this worker through UpdateWorker to start it. Its DoWork handler only launches
    ''' a separate thread.
    ''' </summary>
    Private WithEvents _updateWorker As New BackgroundWorker
    ''' <summary>
    ''' The base address is read from application settings on each use. File names are appended to
    ''' it by plain concatenation, so it must already end with a separator.
    ''' </summary>
    Private ReadOnly Property _serverPath As String
        Get
            Return My.Settings.UpdateServerPath
        End Get
    End Property

#Region "Properties"

    Public ReadOnly Property UpdateWorker() As BackgroundWorker
        Get
            Return _updateWorker
        End Get
    End Property

    ''' <summary>
    ''' DoWork returns as soon as the new thread starts, so the worker reports completion before the
    ''' check has finished. The STA apartment is required by the Windows Forms dialogs that
    ''' CheckForUpdate and DownloadUpdate show.
    ''' </summary>
    Private Sub _updateWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _updateWorker.DoWork
        Dim newThread As New Thread(AddressOf DoWorkDownload)
        newThread.SetApartmentState(ApartmentState.STA)
        newThread.Start()
    End Sub

    ''' <summary>
    ''' Runs the check in automatic mode, so a failed manifest download or an up-to-date result
    ''' shows no message.
    ''' </summary>
    Private Sub DoWorkDownload()
        CheckForUpdate(True)
    End Sub

    ''' <summary>
    ''' Fetches a manifest into a temp file, reads three lines from it, and offers the listed file
    ''' when IsNewVersion reports the listed version as newer. Passing automatic = False adds
    ''' messages for download failure and for being current.
    ''' </summary>
    Public Sub CheckForUpdate(ByVal automatic As Boolean)
        Dim tempFile As String = Path.GetTempFileName()

        Try
            ' The arguments request no progress UI, set a 5000 ms timeout, and allow overwriting
            ' the empty file that GetTempFileName already created. On failure, that temp file is
            ' deleted before returning.
            My.Computer.Network.DownloadFile(_serverPath & "Update.txt", tempFile, "<UPDATE_USERNAME>", "<UPDATE_PASSWORD>", False, 5000, True)
        Catch ex As Exception
            If Not automatic Then
                MessageBox.Show(String.Format("Automatic Update Failed.{0}{1}", vbCrLf, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If

            System.IO.File.Delete(tempFile)
            Return
        End Try

        Dim reader As New StreamReader(tempFile)
        Dim file As String = Trim(Replace(reader.ReadLine(), "FileName:", "", , , CompareMethod.Binary))
        Dim version As String = Trim(Replace(reader.ReadLine(), "Version:", "", , , CompareMethod.Binary))
        Dim message As String = Trim(Replace(reader.ReadLine(), "CustomMessage:", "", , , CompareMethod.Binary))
        reader.Close()
        System.IO.File.Delete(tempFile)

        If IsNewVersion(version) Then
            ' An empty CustomMessage gives the built-in prompt. Otherwise the custom text takes
            ' the place of the first sentence through placeholder {3}.
            If message = String.Empty Then
                If MessageBox.Show(String.Format("An update for LanmeRel has been found.{0}{0}Current Version: {1}{0}New Version: {2}{0}{0}Would you like to download and install now?", vbCrLf, My.Application.Info.Version.ToString, version), My.Resources.MessageBoxCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    DownloadUpdate(file)
                End If
            Else
                If MessageBox.Show(String.Format("{3}{0}{0}Current Version: {1}{0}New Version: {2}{0}{0}Would you like to download and install now?", vbCrLf, My.Application.Info.Version.ToString, version, message), My.Resources.MessageBoxCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    DownloadUpdate(file)
                End If
            End If
        Else
            If Not automatic Then
                MessageBox.Show(String.Format("LanmeRel is up-to-date.{0}Current Version: {1}", vbCrLf, My.Application.Info.Version.ToString), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
        End If
    End Sub

    Private Sub DownloadUpdate(ByVal fileName As String)
        ' The dialog proposes the server's file name and filters for executables.
        Dim saveDialog As New SaveFileDialog With {.Title = "LanmeRel", .FileName = fileName, .DefaultExt = ".exe", .Filter = "Executable Files|*.exe"}

        If saveDialog.ShowDialog = DialogResult.OK Then
            Try
                ' This download shows progress UI and passes no credentials. A failure ends the
                ' update without launching anything.
                My.Computer.Network.DownloadFile(_serverPath & fileName, saveDialog.FileName, Nothing, Nothing, True, 5000, True)
            Catch ex As Exception
                MessageBox.Show(String.Format("Error: The update failed to download.{0}{1}", vbCrLf, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try

            Try
                ' Starts the downloaded file, then exits the application. If starting throws, Exit
                ' is skipped and the program keeps running.
                Process.Start(saveDialog.FileName)
                Application.Exit()
            Catch ex As Exception
                MessageBox.Show(String.Format("Error: The update failed to run automatically.{0}{1}", vbCrLf, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Function IsNewVersion(ByVal latestVersion As String) As Boolean
        Dim tempLat As String() = Split(latestVersion, ".")
        Dim tempCur As String() = Split(My.Application.Info.Version.ToString, ".")

        For i As Integer = 0 To 3
            Dim lat As Integer
            If i >= tempLat.Length OrElse Not Integer.TryParse(tempLat(i), lat) Then Return False
            If lat < CInt(tempCur(i)) Then
                Return False
            ElseIf lat > CInt(tempCur(i)) Then
                Return True
            End If
        Next

        Return False
    End Function

#End Region

End Module

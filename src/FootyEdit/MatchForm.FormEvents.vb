' Manages the match editing window's opening and closing. On load it pauses a running match unless
' acting as a network client, and makes sure a custom stat list exists. It then builds the data
' tag controls, labels the kick-in and 50 buttons with team names, fills the lists and checks the
' quarter videos. On close it asks for confirmation if a quarter is running, saves the stat list,
' match and settings, deletes the backup match file and shows the match list again.
Namespace FootyEdit
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    Private Sub MatchForm_FormClosing(ByVal sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing during a running, unpaused quarter needs confirmation. OK pauses the quarter
        ' before saving, while Cancel aborts the close, so nothing below is saved.
        If GlobalMatch.InProgress And Not GlobalMatch.IsPaused Then
            Dim MessageBoxResult As System.Windows.Forms.DialogResult = MessageBox.Show(String.Format("A quarter is currently in progress.{0}Are you sure you want to close?{0}Note: The current quarter will be paused.", vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            Select Case MessageBoxResult
                Case Windows.Forms.DialogResult.OK
                    GlobalMatch.IsPaused = True
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If

        ' Saving happens before the backup file is deleted, so the backup is removed only after
        ' the save calls have run.
        SaveFootyStatCustomStatList()
        SaveMatch()
        SaveSettings()

        ' A failed delete is only logged, and closing continues to reopen the match list.
        Try
            System.IO.File.Delete(System.IO.Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension))
        Catch ex As Exception
            LogMessage(LogMessageType.Error, ex.Message)
        End Try

        MatchListForm.Show()
    End Sub

    Private Sub MatchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("{0}{1}", GlobalMatch.Title, GlobalCertificate.TitleExtension())

        ' A network client's match is left unpaused when the form opens.
        If GlobalMatch.InProgress And Not IsNetworkClient() Then
            GlobalMatch.IsPaused = True
        End If

        SetMatchStatistics()

        ' Replaces Nothing with an empty list so the fill and save steps have a list to work with.
        If GlobalMatch.CustomStatList Is Nothing Then
            GlobalMatch.CustomStatList = New List(Of FTLibrary.MatchStatCustom)
        End If

        CreateDataTagButtons()
        SetDataTagFormProperties()
        SetDataTagToolStripProperties()

        LoadFilter()
        RegionHomeKickInButton.Text = GlobalMatch.HomeTeam.Name & " KI"
        RegionHomeKickInButton.Tag = GlobalMatch.HomeTeam.Name & " Kick In"
        RegionAwayKickInButton.Text = GlobalMatch.AwayTeam.Name & " KI"
        RegionAwayKickInButton.Tag = GlobalMatch.AwayTeam.Name & " Kick In"
        ' The back zone carries the away team's name and the forward zone the home team's name.
        ZoneBackButton.Text = GlobalMatch.AwayTeam.Name & " 50"
        ZoneBackButton.Tag = GlobalMatch.AwayTeam.Name & " 50"
        ZoneForwardButton.Text = GlobalMatch.HomeTeam.Name & " 50"
        ZoneForwardButton.Tag = GlobalMatch.HomeTeam.Name & " 50"

        FillStatistics()
        FillFootyStatCustomList()
        FillDataTags()
        FillVideoTags()

        VideoCheck()

        '  correct the export toolstripbuttons from what may have been set after filling
        DataTagExportButton.Enabled = Not GlobalCertificate.TrialFlag And DataTagListView.Items.Count > 0 And DataTagListView.CheckedItems.Count > 0
        VideoTagExportButton.Enabled = Not GlobalCertificate.TrialFlag And VideoTagListView.Items.Count > 0 And VideoTagListView.CheckedItems.Count > 0
    End Sub

    Private Sub CompileCheck()
        ' Compiling needs at least one checked statistic.
        StatisticsCompileButton.Enabled = StatisticsListView.Items.Count > 0 And StatisticsListView.CheckedItems.Count > 0
    End Sub

    Private Sub VideoCheck()
        ' A quarter already reached (number ≤ CurrentQuarter) with no video path opens the
        ' settings dialog once and ends the check. For example, CurrentQuarter 2 with quarter 2
        ' empty triggers it, but an empty quarter 3 does not.
        For daCounter As Integer = 1 To 4
            If GlobalMatch.CurrentQuarter >= daCounter And GlobalMatch.Quarter(daCounter).VideoLocation = "" Then
                VideoSettingsForm.ShowDialog()
                Exit Sub
            End If
        Next
        ' Each set path whose file is missing gets a prompt. OK opens the settings dialog and
        ' stops, while Cancel moves on to the next quarter.
        For quarter As Integer = 1 To 4
            If GlobalMatch.Quarter(quarter).VideoLocation <> "" And Not System.IO.File.Exists(GlobalMatch.Quarter(quarter).VideoLocation) Then
                If MessageBox.Show(String.Format("Video for Quarter {0} cannot be found.{1}Click OK to select a new location.", quarter, vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
                    VideoSettingsForm.ShowDialog()
                    Exit Sub
                End If
            End If
        Next
    End Sub

End Class
End Namespace

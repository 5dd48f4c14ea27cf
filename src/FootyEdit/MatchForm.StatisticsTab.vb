' Drives the statistics tab of the match form. A checkbox tree and the toolbar buttons keep a set
' of shared filter collections, and each change rebuilds the statistics list from GlobalMatch
' through FillStatistics. Rows hold their times as display text, so preview and compile turn them
' back into seconds with CalcSeconds. Checked rows are merged into per-quarter moments and passed
' to ProcessingForm with an MP4 save path. The video tag controls mark a start and an end on a
' quarter's video and store the result as a tag on that quarter.
Imports FTLibrary

Namespace FootyEdit
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds five top-level nodes (home, away, neutral, statistics, scores), all checked. Each
    ''' child's Tag is added to the matching filter collection, so the filters start out in step
    ''' with a fully checked tree. Player children are tagged with MatchID, and the team-named child
    ''' is tagged with 99. Neutral children are tagged with the stat names that FillStatistics
    ''' compares against. Statistic children carry the stat ID, and score children carry the score
    ''' name.
    ''' </summary>
    Public Sub LoadFilter()
        StatisticsFilterTreeView.Nodes.Clear()
        ' BeginUpdate and EndUpdate wrap the whole build so the tree repaints once instead of once
        ' per node.
        StatisticsFilterTreeView.BeginUpdate()
        '   Home team
        Dim HTeam As New TreeNodeItem
        HTeam.Text = GlobalMatch.HomeTeam.Name
        HTeam.Tag = "Home"
        HTeam.Checked = True
        'All home players 
        HTeam.Nodes.Add(New TreeNodeItem With {.Text = GlobalMatch.HomeTeam.Name, .Tag = 99, .Checked = True})
        _homeFilter.Add(99)
        For Each homePlayer In GlobalMatch.HomeTeam.Players
            HTeam.Nodes.Add(New TreeNodeItem With {.Text = homePlayer.FullName(4, False), .Tag = homePlayer.MatchID, .Checked = True})
            _homeFilter.Add(homePlayer.MatchID)
        Next
        HTeam.Sort()
        StatisticsFilterTreeView.Nodes.Add(HTeam)
        '   Away team
        Dim ATeam As New TreeNodeItem
        ATeam.Text = GlobalMatch.AwayTeam.Name
        ATeam.Tag = "Away"
        ATeam.Checked = True
        'All away players
        ATeam.Nodes.Add(New TreeNodeItem With {.Text = GlobalMatch.AwayTeam.Name, .Tag = 99, .Checked = True})
        _awayFilter.Add(99)
        For Each awayPlayer In GlobalMatch.AwayTeam.Players
            ATeam.Nodes.Add(New TreeNodeItem With {.Text = awayPlayer.FullName(4, False), .Tag = awayPlayer.MatchID, .Checked = True})
            _awayFilter.Add(awayPlayer.MatchID)
        Next
        ATeam.Sort()
        StatisticsFilterTreeView.Nodes.Add(ATeam)
        'neutral filter
        Dim Neutral As New TreeNodeItem
        Neutral.Text = "Neutral"
        Neutral.Tag = "Neutral"
        Neutral.Checked = True
        ' The Neutral node is never sorted, so its children keep this insertion order. Their tags
        ' are the exact Name strings of neutral stats. The kick-in entries include the team names,
        ' so they only match stats named with the same team text.
        Neutral.Nodes.Add(New TreeNodeItem With {.Text = "Centre Bounce", .Tag = "Centre Bounce", .Checked = True})
        _neutralFilter.Add("Centre Bounce")
        Neutral.Nodes.Add(New TreeNodeItem With {.Text = "Around Ground Bounce", .Tag = "Around Ground Bounce", .Checked = True})
        _neutralFilter.Add("Around Ground Bounce")
        Neutral.Nodes.Add(New TreeNodeItem With {.Text = "Boundary Throw In", .Tag = "Boundary Throw In", .Checked = True})
        _neutralFilter.Add("Boundary Throw In")
        Neutral.Nodes.Add(New TreeNodeItem With {.Text = GlobalMatch.HomeTeam.Name & " Kick In", .Tag = GlobalMatch.HomeTeam.Name & " Kick In", .Checked = True})
        _neutralFilter.Add(GlobalMatch.HomeTeam.Name & " Kick In")
        Neutral.Nodes.Add(New TreeNodeItem With {.Text = GlobalMatch.AwayTeam.Name & " Kick In", .Tag = GlobalMatch.AwayTeam.Name & " Kick In", .Checked = True})
        _neutralFilter.Add(GlobalMatch.AwayTeam.Name & " Kick In")
        StatisticsFilterTreeView.Nodes.Add(Neutral)
        'statistic filter
        Dim Stats As New TreeNodeItem
        Stats.Text = "Statistics"
        Stats.Tag = "Statistics"
        Stats.Checked = True

        For Each statItem In GlobalMatch.StatCollection
            Stats.Nodes.Add(New TreeNodeItem With {.Text = statItem.Name, .Tag = statItem.ID, .Checked = True})
            _statisticFilter.Add(statItem.ID)
        Next
        Stats.Sort()
        StatisticsFilterTreeView.Nodes.Add(Stats)
        'add score to filters
        Dim scoreNode As New TreeNodeItem
        scoreNode.Text = "Scores"
        scoreNode.Tag = "Scores"
        scoreNode.Checked = True

        'goal
        'Behind
        scoreNode.Nodes.Add(New TreeNodeItem With {.Text = "Goal", .Tag = "Goal", .Checked = True})
        _scoreFilter.Add("Goal")
        scoreNode.Nodes.Add(New TreeNodeItem With {.Text = "Behind", .Tag = "Behind", .Checked = True})
        _scoreFilter.Add("Behind")

        StatisticsFilterTreeView.Nodes.Add(scoreNode)
        ' Scrolls the tree so the home team node is visible after the rebuild.
        HTeam.EnsureVisible()
        StatisticsFilterTreeView.EndUpdate()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch on every call. Quarters are visited 1 to 4 in order, and each
    ''' quarter's stats in their stored order, so the list is grouped by quarter. AddMomment depends
    ''' on that grouping, because it merges only with the previous clip.
    ''' </summary>
    Private Sub FillStatistics()

        StatisticsListView.Items.Clear()
        'Find all stats that meet criteria, and add them
        For i = 1 To 4
            If _quarterFilter.Contains(i) Then
                For Each loopStat In GlobalMatch.Quarter(i).Stats
                    ' Region and zone are tested first for every team, so a stat whose region or
                    ' zone button is off is hidden whatever the tree says.
                    If _regionFilter.Contains(loopStat.Region) And _zoneFilter.Contains(loopStat.Zone) Then
                        Select Case loopStat.Team
                            Case "Home"
                                ' And binds tighter than Or, so this reads (player allowed And
                                ' stat ID allowed) Or (score stat And player allowed And score
                                ' name allowed). For example, a home goal by an allowed player
                                ' still shows when its stat ID is unchecked, as long as "Goal" is
                                ' checked. VB's And and Or do not short-circuit, so every Contains
                                ' call runs.
                                If _homeFilter.Contains(loopStat.Player) And _statisticFilter.Contains(loopStat.ID) Or (loopStat.Type = "Score" And _homeFilter.Contains(loopStat.Player) And _scoreFilter.Contains(loopStat.Name)) Then
                                    AddStatistic(i, loopStat)
                                End If
                            Case "Away"
                                If _awayFilter.Contains(loopStat.Player) And _statisticFilter.Contains(loopStat.ID) Or (loopStat.Type = "Score" And _awayFilter.Contains(loopStat.Player) And _scoreFilter.Contains(loopStat.Name)) Then
                                    AddStatistic(i, loopStat)
                                End If
                            Case "Neutral"
                                ' Neutral stats have no player, so they are filtered only by their
                                ' name against the Neutral node's children.
                                If _neutralFilter.Contains(loopStat.Name) Then
                                    AddStatistic(i, loopStat)
                                End If
                        End Select

                    End If
                Next
            End If
        Next
        ' CompileCheck runs after each refill as well as after each check change.
        CompileCheck()
    End Sub

    ''' <summary>
    ''' Column order must match the Statistics column indexes that preview and compile read back.
    ''' That order is a blank first cell, quarter, start, team, player, name, zone, region, end,
    ''' pre-buffer and post-buffer. Times are stored as CalcMinutes text. Any team value other than
    ''' Home or Away is shown as "Neutral".
    ''' </summary>
    Private Sub AddStatistic(ByVal quarter As Integer, ByVal statItem As FTLibrary.MatchStat)
        Dim newItem As New ListViewItem(New String() {"", quarter, CalcMinutes(statItem.StartTime, False),
                                        If(statItem.Team = "Home", GlobalMatch.HomeTeam.Name, If(statItem.Team = "Away", GlobalMatch.AwayTeam.Name, "Neutral")),
                                        GetPlayerName(statItem.Team, statItem.Player).ToString, statItem.Name, statItem.Zone, statItem.Region, CalcMinutes(statItem.EndTime, False), CalcMinutes(statItem.PreBuffer, False), CalcMinutes(statItem.PostBuffer, False)}) With {.Tag = statItem.MatchID, .Checked = StatisticsSelectAllCheckBox.Checked}
        ' The count is taken before the add, so the first row (count 0) stays plain and the second
        ' (count 1) is shaded, alternating from there.
        If StatisticsListView.Items.Count Mod 2 <> 0 Then newItem.BackColor = Color.AliceBlue
        StatisticsListView.Items.Add(newItem)
    End Sub

    Private Sub StatisticsSelectAllCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles StatisticsSelectAllCheckBox.CheckedChanged
        ' Each assignment raises ItemChecked, so CompileCheck runs once per row that changes.
        For i = 0 To StatisticsListView.Items.Count - 1
            StatisticsListView.Items(i).Checked = StatisticsSelectAllCheckBox.Checked
        Next
    End Sub

    ''' <summary>
    ''' Reads the first selected row's cells back from their display text, so the times pass through
    ''' CalcSeconds. The quarter text is converted to Integer implicitly. The row must exist; the
    ''' only caller checks that exactly one row is selected.
    ''' </summary>
    Private Sub PreviewStatistic()
        'Get Stat details to modify time
        Dim quarterIndex As Integer = StatisticsListView.SelectedItems(0).SubItems(StatisticsQuarterColumn.Index).Text
        Dim startTimeindex As Integer = CalcSeconds(StatisticsListView.SelectedItems(0).SubItems(StatisticsStartTimeColumn.Index).Text)
        Dim endTimeIndex As Integer = CalcSeconds(StatisticsListView.SelectedItems(0).SubItems(StatisticsEndTimeColumn.Index).Text)
        Dim preBufferTime As Integer = CalcSeconds(StatisticsListView.SelectedItems(0).SubItems(StatisticsPreBufferColumn.Index).Text)
        Dim postBufferTime As Integer = CalcSeconds(StatisticsListView.SelectedItems(0).SubItems(StatisticsPostBufferColumn.Index).Text)
        'Play video
        PreviewVideo(quarterIndex, startTimeindex, endTimeIndex, preBufferTime, postBufferTime)
    End Sub

    ''' <summary>
    ''' Double-clicking both flips the row's check state and opens a preview of its clip.
    ''' </summary>
    Private Sub StatisticsListView_DoubleClick(sender As Object, e As EventArgs) Handles StatisticsListView.DoubleClick
        If StatisticsListView.SelectedItems.Count = 1 Then
            If StatisticsListView.SelectedItems(0).Checked Then
                StatisticsListView.SelectedItems(0).Checked = False
            Else
                StatisticsListView.SelectedItems(0).Checked = True
            End If
            PreviewStatistic()
        End If
    End Sub

    ''' <summary>
    ''' When the quarter's video file is missing, VideoNotFound opens the settings form and no
    ''' preview plays; the user has to double-click again.
    ''' </summary>
    Private Sub PreviewVideo(ByVal quarter As Integer, ByVal startTime As Integer, ByVal endTime As Integer, ByVal preBuffer As Integer, ByVal postBuffer As Integer)
        'Check if video path is set, if not show video paths form
        If Not System.IO.File.Exists(GlobalMatch.Quarter(quarter).VideoLocation) Then
            VideoNotFound(quarter)
        Else
            With VideoPreviewForm
                'Set properties to create preview
                .ShowStartTime = False
                .VideoLocation = GlobalMatch.Quarter(quarter).VideoLocation
                ' Times are relative to the quarter's VideoStartTime, and the buffers widen the
                ' window. With VideoStartTime 30, start 100, end 110, pre-buffer 5 and post-buffer
                ' 3, the preview runs from 125 to 143.
                .StartTime = GlobalMatch.Quarter(quarter).VideoStartTime + startTime - preBuffer
                .EndTime = GlobalMatch.Quarter(quarter).VideoStartTime + endTime + postBuffer
                'Show form
                .ShowDialog()
            End With
        End If
    End Sub

    Private Sub StatisticsListView_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles StatisticsListView.ItemChecked
        CompileCheck()
    End Sub

    ''' <summary>
    ''' Builds a quarter's moment list from clips that arrive in list order. The first clip is added
    ''' as-is, and later clips either extend the last moment or start a new one.
    ''' </summary>
    Private Sub AddMomment(ByRef quarter As FTLibrary.FootyEdit.VideoQuarter, ByRef stat As FTLibrary.FootyEdit.VideoStat)
        'If videoClip List is empty, add video straight away
        If quarter.Moments.Count = 0 Then
            quarter.Moments.Add(stat)
            Exit Sub
        End If
        ' Only the last moment is compared, so an overlap is detected only with the previous
        ' checked clip in list order. For example, if the last moment's CalcEndTime is 140 and
        ' this clip's CalcStartTime is 135, no new moment is added and the last one is stretched
        ' to the later of the two ends (buffers included).
        If stat.CalcStartTime <= quarter.Moments(quarter.Moments.Count - 1).CalcEndTime Then
            ' The later of the two buffered end times is taken, and the last moment's own
            ' PostBuffer is subtracted before storing it as EndTime.
            quarter.Moments(quarter.Moments.Count - 1).EndTime = Math.Max(quarter.Moments(quarter.Moments.Count - 1).CalcEndTime, stat.CalcEndTime) - quarter.Moments(quarter.Moments.Count - 1).PostBuffer
        Else
            quarter.Moments.Add(stat)
        End If
    End Sub

    Private Sub StatisticsCompileButton_Click(sender As Object, e As EventArgs) Handles StatisticsCompileButton.Click
        ' With nothing checked the button is disabled and no compile happens.
        If StatisticsListView.CheckedItems.Count = 0 Then
            StatisticsCompileButton.Enabled = False
            Exit Sub
        End If

        'Create VideoQuarter List
        Dim quarter1 As New FTLibrary.FootyEdit.VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(1).VideoLocation, .StartTime = GlobalMatch.Quarter(1).VideoStartTime}
        ' All four quarters are created even when some get no clips, and all four go into
        ' quarterList below.
        Dim quarter2 As New FTLibrary.FootyEdit.VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(2).VideoLocation, .StartTime = GlobalMatch.Quarter(2).VideoStartTime}
        Dim quarter3 As New FTLibrary.FootyEdit.VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(3).VideoLocation, .StartTime = GlobalMatch.Quarter(3).VideoStartTime}
        Dim quarter4 As New FTLibrary.FootyEdit.VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(4).VideoLocation, .StartTime = GlobalMatch.Quarter(4).VideoStartTime}
        'Add items to list
        For i = 0 To StatisticsListView.CheckedItems.Count - 1
            ' Each checked row is rebuilt as a VideoStat from its displayed times, read back
            ' through CalcSeconds. The quarter cell must read "1" to "4", as AddStatistic writes
            ' it; any other text drops the row silently.
            Dim clipStat As New FTLibrary.FootyEdit.VideoStat(CalcSeconds(StatisticsListView.CheckedItems(i).SubItems(StatisticsStartTimeColumn.Index).Text), CalcSeconds(StatisticsListView.CheckedItems(i).SubItems(StatisticsEndTimeColumn.Index).Text), CalcSeconds(StatisticsListView.CheckedItems(i).SubItems(StatisticsPreBufferColumn.Index).Text), CalcSeconds(StatisticsListView.CheckedItems(i).SubItems(StatisticsPostBufferColumn.Index).Text))
            Select Case StatisticsListView.CheckedItems(i).SubItems(StatisticsQuarterColumn.Index).Text
                Case "1"
                    AddMomment(quarter1, clipStat)
                Case "2"
                    AddMomment(quarter2, clipStat)
                Case "3"
                    AddMomment(quarter3, clipStat)
                Case "4"
                    AddMomment(quarter4, clipStat)
            End Select
        Next
        'Check if video paths for each quarter with video tags are set
        If quarter1.Moments.Count > 0 And Not System.IO.File.Exists(quarter1.VideoLocation) Then
            VideoNotFound(1)
            Exit Sub
        End If
        If quarter2.Moments.Count > 0 And Not System.IO.File.Exists(quarter2.VideoLocation) Then
            VideoNotFound(2)
            Exit Sub
        End If
        If quarter3.Moments.Count > 0 And Not System.IO.File.Exists(quarter3.VideoLocation) Then
            VideoNotFound(3)
            Exit Sub
        End If
        If quarter4.Moments.Count > 0 And Not System.IO.File.Exists(quarter4.VideoLocation) Then
            VideoNotFound(4)
            Exit Sub
        End If
        Dim quarterList As New List(Of FTLibrary.FootyEdit.VideoQuarter) From {quarter1, quarter2, quarter3, quarter4}
        Dim dlgSave As New SaveFileDialog With {.FileName = "", .Filter = "MP4 Files|*mp4", .DefaultExt = "mp4", .AddExtension = True}
        Try
            'Show the processing report to compile video
            If dlgSave.ShowDialog = DialogResult.OK Then
                With ProcessingForm
                    .QuarterList = quarterList
                    .SaveLocation = dlgSave.FileName
                    ' If ProcessingForm returns OK, the saved file is opened with the system's
                    ' default handler.
                    If ProcessingForm.ShowDialog = DialogResult.OK Then Process.Start(dlgSave.FileName)
                End With
            End If
        Catch ex As Exception
            ' Any exception from the dialogs, the processing form or opening the file ends up here
            ' as an error message box.
            MessageBox.Show("Error: Unable to save the video file." & vbCrLf & ex.Message & ".", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Warns about the missing video and then opens VideoSettingsForm modally. Callers either stop
    ''' or reset their state after it, and none retry automatically.
    ''' </summary>
    Private Sub VideoNotFound(ByVal quarter As Integer)
        MessageBox.Show("Video not found for Quarter " & quarter & vbCrLf & "Please select a valid video file.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        VideoSettingsForm.ShowDialog()
    End Sub

    Private Sub StatisticsListView_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles StatisticsListView.ColumnClick
    End Sub

    ''' <summary>
    ''' The tree's Tag works as a flag. The first AfterCheck in a cascade, seen while Tag is 0,
    ''' turns refilling on and sets Tag to 1, so nested events raised for child nodes leave the flag
    ''' alone. After the single refill, Tag goes back to 0.
    ''' </summary>
    Private Sub StatisticsFilterTreeView_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles StatisticsFilterTreeView.AfterCheck
        'Update Filter Node Checked is changed to all sub statistics
        If StatisticsFilterTreeView.Tag = 0 Then
            _fillStatistics = True
            StatisticsFilterTreeView.Tag = 1
        End If
        ' Setting each child's Checked raises AfterCheck again for that child, which updates the
        ' matching filter collection. _fillStatistics stays False during the loop, so the list is
        ' rebuilt once afterwards instead of once per child.
        If e.Node.Nodes.Count > 0 Then
            'If parent node is checked/unchecked
            _fillStatistics = False
            For Each node As TreeNodeItem In e.Node.Nodes
                ' Only children whose state differs are changed, which avoids raising events that
                ' would not change anything.
                If node.Checked <> e.Node.Checked Then
                    node.Checked = e.Node.Checked
                End If
            Next
            _fillStatistics = True
        Else
            'If Child node is checked/unchecked
            Select Case e.Node.Parent.Tag
                Case "Home"
                    If e.Node.Checked Then
                        _homeFilter.Add(e.Node.Tag)
                    Else
                        _homeFilter.Remove(e.Node.Tag)
                    End If
                Case "Away"
                    If e.Node.Checked Then
                        _awayFilter.Add(e.Node.Tag)
                    Else
                        _awayFilter.Remove(e.Node.Tag)
                    End If
                Case "Neutral"
                    If e.Node.Checked Then
                        _neutralFilter.Add(e.Node.Tag)
                    Else
                        _neutralFilter.Remove(e.Node.Tag)
                    End If
                Case "Statistics"
                    If e.Node.Checked Then
                        _statisticFilter.Add(e.Node.Tag)
                    Else
                        _statisticFilter.Remove(e.Node.Tag)
                    End If
                Case "Scores"
                    If e.Node.Checked Then
                        _scoreFilter.Add(e.Node.Tag)
                    Else
                        _scoreFilter.Remove(e.Node.Tag)
                    End If
            End Select
        End If
        If _fillStatistics Then
            FillStatistics()
            StatisticsFilterTreeView.Tag = 0
        End If
    End Sub

    Private Sub QuarterButton_Click(sender As Object, e As EventArgs) Handles Quarter1Button.Click, Quarter2Button.Click, Quarter3Button.Click, Quarter4Button.Click
        If CType(sender, ToolStripButton).Checked Then
            ' The button Tag is converted to Integer because FillStatistics tests _quarterFilter
            ' with the integer loop index 1 to 4.
            _quarterFilter.Add(CInt(CType(sender, ToolStripButton).Tag))
        Else
            _quarterFilter.Remove(CInt(CType(sender, ToolStripButton).Tag))
        End If
        FillStatistics()
    End Sub

    Private Sub RegionButton_Click(sender As Object, e As EventArgs) Handles RegionFieldButton.Click, RegionCentreBounceButton.Click, RegionAroundBounceButton.Click, RegionThrowInButton.Click, RegionHomeKickInButton.Click, RegionAwayKickInButton.Click
        If CType(sender, ToolStripButton).Checked Then
            ' Region and zone tags are stored uncast and compared with each stat's Region and Zone
            ' values in FillStatistics.
            _regionFilter.Add(CType(sender, ToolStripButton).Tag)
        Else
            _regionFilter.Remove(CType(sender, ToolStripButton).Tag)
        End If
        FillStatistics()
    End Sub

    Private Sub ZoneButton_Click(sender As Object, e As EventArgs) Handles ZoneBackButton.Click, ZoneMidfieldButton.Click, ZoneForwardButton.Click
        If CType(sender, ToolStripButton).Checked Then
            _zoneFilter.Add(CType(sender, ToolStripButton).Tag)
        Else
            _zoneFilter.Remove(CType(sender, ToolStripButton).Tag)
        End If
        FillStatistics()
    End Sub

    Private Sub VideoSettingsMenuItem_Click(sender As Object, e As EventArgs) Handles VideoSettingsMenuItem.Click
        VideoSettingsForm.ShowDialog()
    End Sub

    Private Sub ExitMenuItem_Click(sender As Object, e As EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMenuItem.Click
        AboutForm.ShowDialog()
    End Sub

    Private Sub BufferMenuItem_Click(sender As Object, e As EventArgs) Handles BufferMenuItem.Click
        BufferForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' SelectedIndex 0 to 3 maps to quarters 1 to 4. The player is stopped and closed before a new
    ''' file is loaded so the previous video does not keep playing.
    ''' </summary>
    Private Sub VideoTagQuarterComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles VideoTagQuarterComboBox.SelectedIndexChanged
        If VideoTagQuarterComboBox.SelectedItem IsNot Nothing Then
            'Setup MediaPlayer
            If VideoTagMediaPlayer IsNot Nothing Then
                VideoTagMediaPlayer.Ctlcontrols.stop()
                VideoTagMediaPlayer.close()
            End If
            If Not System.IO.File.Exists(GlobalMatch.Quarter(VideoTagQuarterComboBox.SelectedIndex + 1).VideoLocation) Then
                VideoTagButton.Visible = False
                VideoNotFound(VideoTagQuarterComboBox.SelectedIndex + 1)
                ' Clearing the selection raises this handler again with no item selected, which
                ' the Nothing guard above skips. The tag button stays hidden until a quarter with
                ' a valid video is chosen.
                VideoTagQuarterComboBox.SelectedIndex = -1
            Else
                VideoTagMediaPlayer.URL = GlobalMatch.Quarter(VideoTagQuarterComboBox.SelectedIndex + 1).VideoLocation
                ' Playback starts at the quarter's VideoStartTime, the same offset that tag times
                ' are measured from.
                VideoTagMediaPlayer.Ctlcontrols.currentPosition = GlobalMatch.Quarter(VideoTagQuarterComboBox.SelectedIndex + 1).VideoStartTime
                VideoTagMediaPlayer.stretchToFit = True
                VideoTagButton.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button's Tag is a two-state switch. "Start" opens a new tag and "End" closes it, and
    ''' each branch sets the Tag for the other so clicks alternate.
    ''' </summary>
    Private Sub VideoTagButton_Click(sender As Object, e As EventArgs) Handles VideoTagButton.Click
        Select Case VideoTagButton.Tag
            Case "Start"
                'Increase the match's tag ID by 1
                GlobalMatch.TagID += 1
                ' Start time is the player position minus the quarter's VideoStartTime, rounded by
                ' CInt. For example, a position of 250.6 with a start offset of 30 gives 221.
                _videoTag = New FTLibrary.FootyEdit.DataTag With {.MatchID = GlobalMatch.TagID, .StartTime = CInt(VideoTagMediaPlayer.Ctlcontrols.currentPosition - GlobalMatch.Quarter(VideoTagQuarterComboBox.SelectedIndex + 1).VideoStartTime)}
                _videoTag.PreBuffer = GlobalSettings.FootyEdit.VideoTagPreBuffer
                _videoTag.PostBuffer = GlobalSettings.FootyEdit.VideoTagPostBuffer
                VideoTagButton.BackColor = Color.LightSalmon
                VideoTagButton.Text = "End Tag"
                VideoTagButton.Tag = "End"
                VideoTagTimeLabel.Text = "00:00"
                VideoTagTimeLabel.Visible = True
                VideoTagTimer.Start()
            Case "End"
                _videoTag.EndTime = CInt(VideoTagMediaPlayer.Ctlcontrols.currentPosition - GlobalMatch.Quarter(VideoTagQuarterComboBox.SelectedIndex + 1).VideoStartTime)
                ' The video is paused while the InputBox is open so the footage doesn't run on
                ' while the name is typed. Play resumes right after, whatever the user entered.
                VideoTagMediaPlayer.Ctlcontrols.pause()
                _videoTag.Name = InputBox("Please enter a name/comment for this tag.", My.Resources.MessageBoxCaption)
                VideoTagMediaPlayer.Ctlcontrols.play()
                ' The finished tag is stored on the quarter currently selected in the combo box.
                ' FillVideoTags then refreshes the displayed tags.
                GlobalMatch.Quarter(VideoTagQuarterComboBox.SelectedIndex + 1).VideoTags.Add(_videoTag)
                FillVideoTags()
                VideoTagButton.BackColor = Color.LightGreen
                VideoTagButton.Text = "Start Tag"
                VideoTagButton.Tag = "Start"
                VideoTagTimeLabel.Visible = False
                VideoTagTimer.Stop()
        End Select
    End Sub
End Class
End Namespace

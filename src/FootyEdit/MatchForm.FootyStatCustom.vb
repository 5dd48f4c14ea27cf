' Manages the custom highlight list on the match form. Rows dragged from the statistics list are
' cloned into FootyStatCustomListView and mirrored as MatchStatCustom entries in
' GlobalMatch.CustomStatList. Checked rows are grouped by quarter into four VideoQuarter objects
' and handed to ProcessingForm, which renders them into a chosen MP4 file. The list view and
' CustomStatList must stay in the same order, because deleting rows and saving check states both
' address them by row index. Filling the list, adding a row and changing a check all go through
' FootyStatCustomCompileCheck, which enables the compile button only while some row is checked.
Imports System.IO
Imports FTLibrary
Imports FTLibrary.FootyEdit

Namespace FootyEdit
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    'Compile List View Events

#Region "Footy Stat Custom"
    ''' <summary>
    ''' Builds one VideoQuarter per match quarter, fills them from the checked rows and renders
    ''' them; the early exit also disables a button that was left enabled with nothing checked.
    ''' </summary>
    Private Sub FootyStatCustomCompileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FootyStatCustomCompileButton.Click
        If FootyStatCustomListView.CheckedItems.Count = 0 Then
            FootyStatCustomCompileButton.Enabled = False
            Exit Sub
        End If

        'Create the final list to render
        Dim q1 As VideoQuarter = New VideoQuarter
        ' A quarter with no video location keeps its default VideoLocation and StartTime; that
        ' only matters if a checked row lands in it, and then the File.Exists check below stops
        ' the compile.
        If (GlobalMatch.Quarter(1).VideoLocation <> "") Then
            q1.VideoLocation = GlobalMatch.Quarter(1).VideoLocation
            q1.StartTime = GlobalMatch.Quarter(1).VideoStartTime
        End If
        Dim q2 As VideoQuarter = New VideoQuarter
        If (GlobalMatch.Quarter(2).VideoLocation <> "") Then
            q2.VideoLocation = GlobalMatch.Quarter(2).VideoLocation
            q2.StartTime = GlobalMatch.Quarter(2).VideoStartTime
        End If
        Dim q3 As VideoQuarter = New VideoQuarter
        If (GlobalMatch.Quarter(3).VideoLocation <> "") Then
            q3.VideoLocation = GlobalMatch.Quarter(3).VideoLocation
            q3.StartTime = GlobalMatch.Quarter(3).VideoStartTime
        End If
        Dim q4 As VideoQuarter = New VideoQuarter
        If (GlobalMatch.Quarter(4).VideoLocation <> "") Then
            q4.VideoLocation = GlobalMatch.Quarter(4).VideoLocation
            q4.StartTime = GlobalMatch.Quarter(4).VideoStartTime
        End If

        ' Each row's time cells hold display text, so CalcSeconds parses them back from the text
        ' that CalcMinutes wrote in FillFootyStatCustomList.
        For i As Integer = 0 To FootyStatCustomListView.CheckedItems.Count - 1
            Dim newStat As VideoStat = New VideoStat(CalcSeconds(FootyStatCustomListView.CheckedItems(i).SubItems(FootyStatCustomStartTimeColumn.Index).Text),
                                                     CalcSeconds(FootyStatCustomListView.CheckedItems(i).SubItems(FootyStatCustomEndTimeColumn.Index).Text),
                                                     CalcSeconds(FootyStatCustomListView.CheckedItems(i).SubItems(FootyStatCustomPreBufferColumn.Index).Text),
                                                     CalcSeconds(FootyStatCustomListView.CheckedItems(i).SubItems(FootyStatCustomPostBufferColumn.Index).Text))

            ' The quarter cell text is compared with integer cases through implicit conversion;
            ' any value other than 1 to 4 matches no case, and that row is left out of the render.
            Select Case FootyStatCustomListView.CheckedItems(i).SubItems(FootyStatCustomQuarterColumn.Index).Text
                Case 1
                    AddMomment(q1, newStat)
                Case 2
                    AddMomment(q2, newStat)
                Case 3
                    AddMomment(q3, newStat)
                Case 4
                    AddMomment(q4, newStat)
            End Select
        Next

        'Verify that videos exist
        'Quarter 1
        If q1.Moments.Count > 0 And File.Exists(q1.VideoLocation) = False Then
            ' Only a quarter that received moments needs its video file, so an empty quarter with
            ' a missing file is ignored. The first failing quarter is reported and the compile
            ' stops.
            VideoNotFound(1)
            Exit Sub
        End If
        'Quarter 2
        If q2.Moments.Count > 0 And File.Exists(q2.VideoLocation) = False Then
            VideoNotFound(2)
            Exit Sub
        End If
        'Quarter 3
        If q3.Moments.Count > 0 And File.Exists(q3.VideoLocation) = False Then
            VideoNotFound(3)
            Exit Sub
        End If
        'Quarter 4
        If q4.Moments.Count > 0 And File.Exists(q4.VideoLocation) = False Then
            VideoNotFound(4)
            Exit Sub
        End If

        ' All four quarters go in, including empty ones, in quarter order, because ProcessingForm
        ' reads entries 0 to 3 as quarters 1 to 4 and skips those without moments.
        Dim quarters As List(Of VideoQuarter) = New List(Of VideoQuarter)
        quarters.Add(q1)
        quarters.Add(q2)
        quarters.Add(q3)
        quarters.Add(q4)

        'Show Save dialog, and then run processes
        Dim saveFile As SaveFileDialog = New SaveFileDialog
        'Set the Initial filename
        saveFile.FileName = ""
        saveFile.Filter = "MP4 Files|*mp4"
        ' With AddExtension set, DefaultExt appends .mp4 when the typed name has no extension.
        saveFile.DefaultExt = "mp4"
        saveFile.AddExtension = True
        Try
            If saveFile.ShowDialog = DialogResult.OK Then
                ' These properties must be set before ShowDialog, because ProcessingForm starts
                ' its background render as soon as it loads.
                ProcessingForm.QuarterList = quarters
                ProcessingForm.SaveLocation = saveFile.FileName
                If ProcessingForm.ShowDialog = DialogResult.OK Then
                    ' Opens the finished file with the shell's associated player, but only when
                    ' processing returned OK.
                    Process.Start(saveFile.FileName)
                End If
            End If
        Catch ex As Exception
            ' Exceptions from the save dialog, the processing form or launching the player all end
            ' up here.
            MessageBox.Show("Error: Unable to save the video file." & vbNewLine & ex.Message & ".", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub FootyStatCustomListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles FootyStatCustomListView.ColumnClick

    End Sub

    ''' <summary>
    ''' Toggling the check raises ItemChecked, which updates the compile button, and the clip is
    ''' then previewed.
    ''' </summary>
    Private Sub FootyStatCustomListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FootyStatCustomListView.DoubleClick
        If FootyStatCustomListView.SelectedItems.Count <> 1 Then Exit Sub
        If FootyStatCustomListView.SelectedItems(0).Checked = True Then
            FootyStatCustomListView.SelectedItems(0).Checked = False
        Else
            FootyStatCustomListView.SelectedItems(0).Checked = True
        End If
        PreviewFootyStatCustom()
    End Sub

    Private Sub FootyStatCustomListView_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles FootyStatCustomListView.ItemChecked
        FootyStatCustomCompileCheck()
    End Sub

    ''' <summary>
    ''' A checked item implies Items.Count &gt; 0, so the button is enabled exactly when at least
    ''' one row is checked.
    ''' </summary>
    Private Sub FootyStatCustomCompileCheck()
        If FootyStatCustomListView.Items.Count > 0 And FootyStatCustomListView.CheckedItems.Count > 0 Then
            FootyStatCustomCompileButton.Enabled = True
        Else
            FootyStatCustomCompileButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads SelectedItems(0), so callers must ensure a row is selected; both callers require
    ''' exactly one first. The quarter is passed as cell text and the times as seconds.
    ''' </summary>
    Private Sub PreviewFootyStatCustom()
        PreviewVideo(FootyStatCustomListView.SelectedItems(0).SubItems(FootyStatCustomQuarterColumn.Index).Text,
                         CalcSeconds(FootyStatCustomListView.SelectedItems(0).SubItems(FootyStatCustomStartTimeColumn.Index).Text),
                         CalcSeconds(FootyStatCustomListView.SelectedItems(0).SubItems(FootyStatCustomEndTimeColumn.Index).Text),
                         CalcSeconds(FootyStatCustomListView.SelectedItems(0).SubItems(FootyStatCustomPreBufferColumn.Index).Text),
                         CalcSeconds(FootyStatCustomListView.SelectedItems(0).SubItems(FootyStatCustomPostBufferColumn.Index).Text))

    End Sub

    Private Sub FootyStatCustomListView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FootyStatCustomListView.KeyUp
        If FootyStatCustomListView.SelectedItems.Count <> 1 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Enter
                PreviewFootyStatCustom()
            Case Keys.Delete
                ' Removes the CustomStatList entry at the row's index before removing the row
                ' itself, which relies on both lists sharing the same order.
                GlobalMatch.CustomStatList.RemoveAt(FootyStatCustomListView.SelectedItems(0).Index)
                FootyStatCustomListView.SelectedItems(0).Remove()
                For i As Integer = 0 To FootyStatCustomListView.Items.Count - 1
                    ' After a removal, rows shift and are restriped: for example rows 0, 1, 2
                    ' become White, AliceBlue, White.
                    If i Mod 2 <> 0 Then
                        FootyStatCustomListView.Items(i).BackColor = Color.AliceBlue
                    Else
                        FootyStatCustomListView.Items(i).BackColor = Color.White
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the rows from CustomStatList in list order, which sets up the index match that
    ''' deletion and SaveFootyStatCustomStatList depend on.
    ''' </summary>
    Private Sub FillFootyStatCustomList()
        FootyStatCustomListView.Items.Clear()

        For Each Stat As MatchStatCustom In GlobalMatch.CustomStatList
            ' The cell order must match the list view's columns, because other handlers read cells
            ' by column Index. The team cell maps "Home" and "Away" to the team names and shows
            ' "Neutral" for anything else.
            Dim match As ListViewItem = New ListViewItem({"",                                                          'Image
                                                           Stat.Quarter,
                                                           CalcMinutes(Stat.StartTime, False),                         'Start Time
                                                           If(Stat.Team = "Home", GlobalMatch.HomeTeam.Name,
                                                              If(Stat.Team = "Away", GlobalMatch.AwayTeam.Name, "Neutral")),
                                                           GetPlayerName(Stat.Team, Stat.Player).ToString,             'Player
                                                           Stat.Name,                                                  'Stat
                                                           Stat.Zone,                                                  'Zone
                                                           Stat.Region,                                                'Region
                                                           CalcMinutes(Stat.EndTime, False),                           'End Time
                                                           CalcMinutes(Stat.PreBuffer, False),                         'Pre-Buffer length
                                                           CalcMinutes(Stat.PostBuffer, False)})                       'Post-Buffer length

            ' The MatchID in Tag is the key that drag-drop uses to reject a stat already in the
            ' list.
            match.Tag = Stat.MatchID
            match.Checked = Stat.Checked

            Dim lvItem As ListViewItem = match

            ' Counts rows before the add, so the new row's own index decides the stripe: odd
            ' indexes get AliceBlue and even ones keep the default.
            If FootyStatCustomListView.Items.Count Mod 2 <> 0 Then
                lvItem.BackColor = Color.AliceBlue
            End If
            FootyStatCustomListView.Items.Add(lvItem)
        Next

        ' Re-checks the button once after the whole list has been rebuilt.
        FootyStatCustomCompileCheck()
    End Sub

    ''' <summary>
    ''' Copies each row's check state into the CustomStatList entry at the same index; this assumes
    ''' both lists have equal length and the same order.
    ''' </summary>
    Private Sub SaveFootyStatCustomStatList()
        For i As Integer = 0 To FootyStatCustomListView.Items.Count - 1
            GlobalMatch.CustomStatList(i).Checked = FootyStatCustomListView.Items(i).Checked
        Next
    End Sub

#End Region

    'Stats

    Private Sub StatisticsListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles StatisticsListView.ItemDrag
        'Figure out what object that source is from and validate it...
        If sender Is Nothing Then Return

        If (TypeOf sender Is ListView) = False Then Return

        Dim sourceLV As ListView = DirectCast(sender, ListView)
        ' The dragged ListViewItem itself is the payload, and the custom list's DragDrop clones
        ' it, so the source list keeps its row.
        sourceLV.DoDragDrop(e.Item, DragDropEffects.Move)
        sourceLV = Nothing
    End Sub

    Private Sub StatisticsListView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles StatisticsListView.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                If StatisticsListView.SelectedItems.Count <> 1 Then Exit Sub
                PreviewStatistic()
        End Select
    End Sub

    Private Sub FootyStatCustomListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FootyStatCustomListView.DragEnter
        'Make sure that the sender and the data being passed are okay...
        If sender Is Nothing Then Return

        If (TypeOf sender Is ListView) = False Then Return

        ' Only a payload that carries a ListViewItem gets the Move effect; anything else leaves
        ' Effect at None and the drop is refused.
        If (e.Data.GetDataPresent(GetType(ListViewItem))) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub FootyStatCustomListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FootyStatCustomListView.DragDrop
        'Make sure that the sender and the data being passed are okay
        If sender Is Nothing Then Return

        If (TypeOf sender Is ListView) = False Then Return

        Dim targetLV As ListView = DirectCast(sender, ListView)

        If (e.Data.GetDataPresent(GetType(ListViewItem))) Then
            'Retrieve the data and the drop location
            Dim draggedItem As ListViewItem = DirectCast(e.Data.GetData(GetType(ListViewItem)), ListViewItem)

            'Check to see if MomentID has already been added
            For i As Integer = 0 To FootyStatCustomListView.Items.Count - 1
                ' Tags hold MatchIDs, so a stat that is already in the custom list is dropped
                ' silently.
                If FootyStatCustomListView.Items(i).Tag = draggedItem.Tag Then Exit Sub
            Next

            ' The clone reuses the source row's cell texts, so the statistics list must share the
            ' custom list's column layout for the later index-based reads to work.
            Dim dragItem As ListViewItem = DirectCast(draggedItem.Clone(), ListViewItem)
            If FootyStatCustomListView.Items.Count Mod 2 <> 0 Then
                dragItem.BackColor = Color.AliceBlue
            Else
                dragItem.BackColor = Color.White
            End If

            targetLV.Items.Add(dragItem)
            ' Mono raises no ItemChecked for an added checked row, so the button is checked here.
            FootyStatCustomCompileCheck()

            'Add the moment to the stat list
            For Each stat As MatchStat In GlobalMatch.Quarter(draggedItem.SubItems(StatisticsQuarterColumn.Index).Text).Stats
                ' Finds the MatchStat with this MatchID in the quarter named by the dragged row,
                ' copies its fields into a new MatchStatCustom and appends it, keeping
                ' CustomStatList in step with the row just added. Only the first match is used.
                If stat.MatchID = draggedItem.Tag Then
                    Dim NewMomentDrag As MatchStatCustom = New MatchStatCustom
                    With NewMomentDrag
                        .Quarter = draggedItem.SubItems(StatisticsQuarterColumn.Index).Text
                        .ID = stat.ID
                        .MatchID = stat.MatchID
                        .Name = stat.Name
                        .Type = stat.Type
                        .StartTime = stat.StartTime
                        .EndTime = stat.EndTime
                        .Zone = stat.Zone
                        .Region = stat.Region
                        .Team = stat.Team
                        .Player = stat.Player
                        .PreBuffer = stat.PreBuffer
                        .PostBuffer = stat.PostBuffer
                    End With
                    GlobalMatch.CustomStatList.Add(NewMomentDrag)
                    Exit For
                End If
            Next
        End If
        targetLV = Nothing
    End Sub
    'Video Tagging

    Private Sub VideoTagTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VideoTagTimer.Tick
        ' Shows elapsed time in seconds from the tag's start. For example, player position 400,
        ' quarter video start 100 and tag start 60 give 240, which CalcMinutes then formats.
        VideoTagTimeLabel.Text = CalcMinutes(VideoTagMediaPlayer.Ctlcontrols.currentPosition - GlobalMatch.Quarter(VideoTagQuarterComboBox.SelectedIndex + 1).VideoStartTime - _videoTag.StartTime, False)
    End Sub

    Private Sub VideoMergeMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VideoMergeMenuItem.Click
        ' Opens the merge form modally, blocking this form until it closes.
        VideoMergeForm.ShowDialog()
    End Sub

End Class
End Namespace

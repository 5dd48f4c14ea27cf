' Drives the match form's two tagging tabs. Video tags are listed by quarter, and the checked rows
' are parsed back into per-quarter moment lists, which go to ProcessingForm along with a chosen
' save path. Data tags are recorded live: a grid of buttons built from the configured tag types
' stamps the running quarter clock into a new tag, while a timer advances that clock and writes
' periodic backups. Starting, pausing, ending and undoing a quarter move GlobalMatch's
' CurrentQuarter, InProgress and IsPaused together and then refresh the toolstrip. Ending or
' undoing a quarter also saves the match and removes the backup file.
Imports FTLibrary.FootyEdit
Imports FTLibrary

Namespace FootyEdit
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region "Properties"

#End Region

#Region "VideoTag Functions"

    ''' <summary>
    ''' Rebuilds the video tag list from GlobalMatch. It walks quarters 4 down to 1, and each
    ''' quarter's sorted tags from last to first, so the top row is quarter 4's last tag in sort
    ''' order. Sort reorders each quarter's list in place. The columns are the blank check column,
    ''' quarter, start, name, end, pre-buffer and post-buffer, with times formatted by CalcMinutes.
    ''' </summary>
    Private Sub FillVideoTags()
        VideoTagListView.Items.Clear()
        For i = 4 To 1 Step -1
            '   Sort video tags
            GlobalMatch.Quarter(i).VideoTags.Sort()
            For j = GlobalMatch.Quarter(i).VideoTags.Count - 1 To 0 Step -1
                Dim tagItem As New ListViewItem({"", i, CalcMinutes(GlobalMatch.Quarter(i).VideoTags(j).StartTime, False), GlobalMatch.Quarter(i).VideoTags(j).Name, CalcMinutes(GlobalMatch.Quarter(i).VideoTags(j).EndTime, False), CalcMinutes(GlobalMatch.Quarter(i).VideoTags(j).PreBuffer, False), CalcMinutes(GlobalMatch.Quarter(i).VideoTags(j).PostBuffer, False)})
                tagItem.Tag = GlobalMatch.Quarter(i).VideoTags(j).MatchID
                tagItem.Checked = VideoTagSelectAllCheckBox.Checked
                ' Shading is decided by the row count before the add, so the rows at index 1, 3, 5
                ' and so on are tinted.
                If VideoTagListView.Items.Count Mod 2 <> 0 Then tagItem.BackColor = Color.AliceBlue
                VideoTagListView.Items.Add(tagItem)
            Next
        Next

        ' Check the compile button
        VideoTagCompileCheck()
    End Sub

    ''' <summary>
    ''' Builds one VideoQuarter per quarter from the checked rows' text, which CalcSeconds parses
    ''' back to seconds, and hands all four to ProcessingForm. The output file is opened only when
    ''' ProcessingForm returns OK.
    ''' </summary>
    Private Sub VideoTagCompileButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VideoTagCompileButton.Click
        ' With nothing checked the button is also disabled, and it stays off until
        ' VideoTagCompileCheck runs again.
        If VideoTagListView.CheckedItems.Count = 0 Then
            VideoTagCompileButton.Enabled = False
            Exit Sub
        End If

        ' We will need video quarters and moments
        Dim quarter1 As New VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(1).VideoLocation, .StartTime = GlobalMatch.Quarter(1).VideoStartTime}
        Dim quarter2 As New VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(2).VideoLocation, .StartTime = GlobalMatch.Quarter(2).VideoStartTime}
        Dim quarter3 As New VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(3).VideoLocation, .StartTime = GlobalMatch.Quarter(3).VideoStartTime}
        Dim quarter4 As New VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(4).VideoLocation, .StartTime = GlobalMatch.Quarter(4).VideoStartTime}

        ' Checked rows follow list order, which puts quarter 4 first and the last sorted tag first
        ' within each quarter. Walking them backwards therefore adds moments to each quarter in
        ' ascending sort order, beginning with quarter 1.
        For i = VideoTagListView.CheckedItems.Count - 1 To 0 Step -1
            Dim moment As New FTLibrary.FootyEdit.VideoStat(CalcSeconds(VideoTagListView.CheckedItems(i).SubItems(VideoTagStartTimeColumn.Index).Text), CalcSeconds(VideoTagListView.CheckedItems(i).SubItems(VideoTagEndTimeColumn.Index).Text), CalcSeconds(VideoTagListView.CheckedItems(i).SubItems(VideoTagPreBufferColumn.Index).Text), CalcSeconds(VideoTagListView.CheckedItems(i).SubItems(VideoTagPostBufferColumn.Index).Text))

            ' The quarter column holds text such as "1", which is compared against the integer
            ' cases; a value outside 1 to 4 matches no case, and that row is skipped.
            Select Case VideoTagListView.CheckedItems(i).SubItems(VideoTagQuarterColumn.Index).Text
                Case 1
                    AddMomment(quarter1, moment)
                Case 2
                    AddMomment(quarter2, moment)
                Case 3
                    AddMomment(quarter3, moment)
                Case 4
                    AddMomment(quarter4, moment)
            End Select
        Next

        ' Only quarters that received a moment need their video file. The ElseIf chain reports
        ' just the first missing file, in quarter order, and then abandons the compile.
        If quarter1.Moments.Count > 0 And Not IO.File.Exists(quarter1.VideoLocation) Then
            VideoNotFound(1) : Exit Sub
        ElseIf quarter2.Moments.Count > 0 And Not IO.File.Exists(quarter2.VideoLocation) Then
            VideoNotFound(2) : Exit Sub
        ElseIf quarter3.Moments.Count > 0 And Not IO.File.Exists(quarter3.VideoLocation) Then
            VideoNotFound(3) : Exit Sub
        ElseIf quarter4.Moments.Count > 0 And Not IO.File.Exists(quarter4.VideoLocation) Then
            VideoNotFound(4) : Exit Sub
        End If

        ' All four quarters are passed, including those that received no moments.
        Dim selectedTagList As New List(Of VideoQuarter)
        selectedTagList.Add(quarter1)
        selectedTagList.Add(quarter2)
        selectedTagList.Add(quarter3)
        selectedTagList.Add(quarter4)

        ' The filter and the default extension both come from the VideoFileExtension resource, and
        ' AddExtension appends that extension when the user leaves it off.
        Dim saveDialog As New SaveFileDialog With {.FileName = "", .Filter = String.Format("MP4 Files|*{0}", My.Resources.VideoFileExtension), .DefaultExt = My.Resources.VideoFileExtension, .AddExtension = True}

        ' Any exception from the save dialog, the processing form or the launch of the finished
        ' file is reported in a message box instead of propagating.
        Try
            If saveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ProcessingForm.QuarterList = selectedTagList
                ProcessingForm.SaveLocation = saveDialog.FileName
                If ProcessingForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Process.Start(saveDialog.FileName)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to save the video file.{0}{1}.", vbCrLf, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Checks or unchecks every row to match the box; it does not re-run VideoTagCompileCheck
    ''' itself.
    ''' </summary>
    Private Sub VideoTagSelectAllCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles VideoTagSelectAllCheckBox.CheckedChanged
        For i = 0 To VideoTagListView.Items.Count - 1
            VideoTagListView.Items(i).Checked = VideoTagSelectAllCheckBox.Checked
        Next
    End Sub

    Private Sub VideoTagCompileCheck()
        ' Compile and export both need at least one checked row; export is closed on a trial.
        VideoTagCompileButton.Enabled = VideoTagListView.Items.Count > 0 And VideoTagListView.CheckedItems.Count > 0
        VideoTagExportButton.Enabled = Not GlobalCertificate.TrialFlag And VideoTagListView.Items.Count > 0 And VideoTagListView.CheckedItems.Count > 0
    End Sub

#End Region

#Region "DataTag Functions"

    ''' <summary>
    ''' Lays out one button per configured data tag type in a TableLayoutPanel. Its column count and
    ''' row count are both the square root of the type count, converted to Integer by rounding: 9
    ''' types give 3 by 3, 7 give 3 (2.65 rounds up) and 6 give 2 (2.45 rounds down). The panel is
    ''' cleared first, so each call replaces the previous grid.
    ''' </summary>
    Private Sub CreateDataTagButtons()
        DataTagPanel.Controls.Clear()

        Dim buttonsTableColumn As Integer = Math.Sqrt(GlobalSettings.FootyEdit.DataTagCollection.Count)
        Dim buttonsTableRow As Integer = buttonsTableColumn

        Dim ButtonsTable As New TableLayoutPanel With {.ColumnCount = buttonsTableColumn, .RowCount = buttonsTableRow, .Dock = DockStyle.Fill}
        ' Each pass adds one column style and one row style, all at 100 percent so the cells share
        ' the space equally; the loop runs buttonsTableRow + 1 times.
        For i = 0 To buttonsTableRow
            ButtonsTable.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            ButtonsTable.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Next

        Dim buttonCol As Integer = 0
        Dim buttonRow As Integer = 0

        For i = 0 To GlobalSettings.FootyEdit.DataTagCollection.Count - 1
            ' Tag holds the index into DataTagCollection, which the click handler uses to look up
            ' that type's buffers.
            Dim dataTagButton As New Button With {.Tag = i, .AutoEllipsis = True, .Dock = DockStyle.Fill, .Text = GlobalSettings.FootyEdit.DataTagCollection(i).Name, .BackColor = GlobalSettings.FootyEdit.DataTagCollection(i).BackColour, .ForeColor = GlobalSettings.FootyEdit.DataTagCollection(i).ForeColour}
            AddHandler dataTagButton.MouseClick, AddressOf dataTagButton_MouseClick

            ' buttonCol counts the buttons placed in the current row and wraps to a new row when
            ' it reaches the column count. The first pass also wraps, because 0 Mod n is 0, which
            ' is why buttonRow starts at 0 and cells are placed at buttonRow - 1. With 5 types and
            ' 2 columns the (column, row) cells are (0,0), (1,0), (0,1), (1,1) and (0,2). With no
            ' types the loop body never runs, so the Mod by a zero column count is never
            ' evaluated.
            If buttonCol Mod buttonsTableColumn = 0 Then
                buttonCol = 0
                buttonRow += 1
            End If

            buttonCol += 1

            ButtonsTable.Controls.Add(dataTagButton, buttonCol - 1, buttonRow - 1)
        Next

        DataTagPanel.Controls.Add(ButtonsTable)
    End Sub

    ''' <summary>
    ''' Records a data tag of the clicked button's type at the current clock, with start and end
    ''' both set to CurrentTime(). The buffers come from the type at the button's Tag index. sender
    ''' is late-bound, so its Text and Tag are read from the Button at run time.
    ''' </summary>
    Private Sub dataTagButton_MouseClick(sender As Object, e As MouseEventArgs)
        ' Create data tag with the buffers of the pressed button's tag type
        Dim dataTag As New DataTag With {.MatchID = GlobalMatch.TagID, .Name = sender.Text, .StartTime = GlobalMatch.CurrentTime(), .EndTime = GlobalMatch.CurrentTime(), .PreBuffer = GlobalSettings.FootyEdit.DataTagCollection(sender.Tag).PreBuffer, .PostBuffer = GlobalSettings.FootyEdit.DataTagCollection(sender.Tag).PostBuffer}
        ' Add tag to the list
        GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).DataTags.Add(dataTag)
        ' TagID is a running counter: the new tag takes its current value, and the increment gives
        ' the next tag the next number.
        GlobalMatch.TagID += 1
        ' Only the new row is added to the list, rather than the whole list being refilled.
        AddDataTagHistory(GlobalMatch.CurrentQuarter, dataTag)
    End Sub

    ''' <summary>
    ''' Adds a single tag at the top of the data tag list, using the same columns as FillDataTags.
    ''' Shading uses the row count before the insert, so the new row is tinted when an odd number of
    ''' rows already exist.
    ''' </summary>
    Private Sub AddDataTagHistory(quarter As Integer, tagItem As DataTag)
        Dim item As New ListViewItem({"", quarter, CalcMinutes(tagItem.StartTime, False), tagItem.Name, CalcMinutes(tagItem.EndTime, False), CalcMinutes(tagItem.PreBuffer, False), CalcMinutes(tagItem.PostBuffer, False)})
        item.Tag = tagItem.MatchID
        item.Checked = DataTagSelectAllCheckBox.Checked

        If DataTagListView.Items.Count Mod 2 <> 0 Then item.BackColor = Color.AliceBlue

        DataTagListView.Items.Insert(0, item)

        DataTagCompileCheck()
    End Sub

    ''' <summary>
    ''' Uses the same rule as VideoTagCompileCheck: both buttons need at least one checked row, and
    ''' export is also off while the certificate's TrialFlag is set.
    ''' </summary>
    Private Sub DataTagCompileCheck()
        DataTagCompileButton.Enabled = DataTagListView.Items.Count > 0 And DataTagListView.CheckedItems.Count > 0
        DataTagExportButton.Enabled = Not GlobalCertificate.TrialFlag And DataTagListView.Items.Count > 0 And DataTagListView.CheckedItems.Count > 0
    End Sub

    ''' <summary>
    ''' Advances the current quarter's Time by one per tick and refreshes the label. The backup
    ''' check runs before the increment, so a backup is written on the ticks where CurrentTime() is
    ''' 0, 30, 60 and so on. One Try wraps all three steps, so a backup that throws also skips that
    ''' tick's increment and label update.
    ''' </summary>
    Private Sub DataTagMatchTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DataTagMatchTimer.Tick
        Try
            If GlobalMatch.CurrentTime() Mod 30 = 0 Then SaveMatchBackup()
            GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time += 1
            DataTagCurrentTimeLabel.Text = String.Format("Current Time: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime(), False), GlobalMatch.CurrentQuarter)
        Catch ex As Exception
            ' Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reverts the start of the current quarter. Its slot is replaced with an empty MatchQuarter
    ''' before CurrentQuarter is decremented, so the reset hits the quarter being undone. Errors in
    ''' the UI reset are logged and do not stop the second block, which saves the match and then
    ''' deletes the backup. If SaveMatch throws, the delete is skipped and the backup file stays in
    ''' place.
    ''' </summary>
    Private Sub UndoDataTagStartQuarter()
        Try
            ' Clear out the data from this quarter
            GlobalMatch.Quarter(GlobalMatch.CurrentQuarter) = New MatchQuarter
            GlobalMatch.CurrentQuarter -= 1
            GlobalMatch.InProgress = False
            GlobalMatch.IsPaused = False
            DataTagMatchTimer.Enabled = False
            DataTagPanel.Enabled = False

            ' Set the correct text
            DataTagCurrentTimeLabel.Text = GlobalMatch.Status()
            SetDataTagToolStripProperties()
        Catch ex As Exception
            LogMessage(2, ex.Message)
        End Try

        Try
            SaveMatch()
            If IO.File.Exists(IO.Path.Combine(GlobalSettings.MatchFileDirectory, String.Concat("Backup", My.Resources.MatchFileExtension))) Then
                IO.File.Delete(IO.Path.Combine(GlobalSettings.MatchFileDirectory, String.Concat("Backup", My.Resources.MatchFileExtension)))
            End If
        Catch ex As Exception
            LogMessage(3, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When the running quarter has no tags yet, Undo offers to cancel the quarter itself, with
    ''' Cancel as the default button. Otherwise it deletes the last entry of that quarter's DataTags
    ''' by MatchID. That entry is the most recently added tag, unless FillDataTags has since sorted
    ''' the list in place, in which case it is the last tag in sort order.
    ''' </summary>
    Private Sub DataTagUndoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DataTagUndoButton.Click
        If GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).DataTags.Count = 0 Then
            ' If the current quarter hasn't been tagged, warn to delete the entire quarter
            If MessageBox.Show("Are you sure you want to undo starting this quarter?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                UndoDataTagStartQuarter()
            End If
        Else
            DeleteDataTag(GlobalMatch.CurrentQuarter, GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).DataTags(GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).DataTags.Count - 1).MatchID)
        End If
    End Sub

    ''' <summary>
    ''' One button toggles on InProgress: with no quarter running it starts the next one, and
    ''' otherwise it ends the current one. Each action needs a confirmation whose default button is
    ''' Cancel.
    ''' </summary>
    Private Sub DataTagStartQuarterButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DataTagStartQuarterButton.Click
        If Not GlobalMatch.InProgress Then
            If MessageBox.Show(String.Format("This will start the next quarter.{0}Do you want to continue?", vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                DataTagStartQuarter()
            End If
        Else
            If MessageBox.Show(String.Format("This will end the current quarter.{0}Do you want to continue?", vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                DataTagEndQuarter()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The prompt says "resume" or "pause" according to IsPaused; DataTagPauseQuarter does the
    ''' actual toggle.
    ''' </summary>
    Private Sub DataTagPauseQuarterButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DataTagPauseQuarterButton.Click
        If MessageBox.Show(String.Format("This will {0} the current quarter.{1}Do you want to continue?", If(GlobalMatch.IsPaused, "resume", "pause"), vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            DataTagPauseQuarter()
        End If
    End Sub

    ''' <summary>
    ''' The backup is written before CurrentQuarter moves, and a failed backup is ignored so the
    ''' quarter still starts. CurrentQuarter and InProgress change before
    ''' SetDataTagToolStripProperties runs, so the main button then reads "End Quarter" and Pause
    ''' and Undo appear. The label starts at 00:00 without reading the quarter's Time.
    ''' </summary>
    Private Sub DataTagStartQuarter()
        Try
            Try
                SaveMatchBackup()
            Catch ex As Exception
                ' Do nothing
            End Try

            GlobalMatch.CurrentQuarter += 1
            DataTagCurrentTimeLabel.Text = String.Format("Current Time: 00:00 [Q{0}]", GlobalMatch.CurrentQuarter)
            GlobalMatch.InProgress = True
            DataTagMatchTimer.Start()
            SetDataTagToolStripProperties()
            DataTagPanel.Enabled = True
        Catch ex As Exception
            ' Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Stops the clock and closes tagging but keeps the quarter's tags, unlike
    ''' UndoDataTagStartQuarter. A save failure here is shown to the user rather than logged. As in
    ''' undo, the backup is deleted only after SaveMatch returns.
    ''' </summary>
    Private Sub DataTagEndQuarter()
        Try
            GlobalMatch.InProgress = False
            GlobalMatch.IsPaused = False
            DataTagMatchTimer.Enabled = False

            DataTagCurrentTimeLabel.Text = GlobalMatch.Status()
            SetDataTagToolStripProperties()
            DataTagPanel.Enabled = False
        Catch ex As Exception

        End Try

        Try
            SaveMatch()
            If IO.File.Exists(IO.Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension)) Then IO.File.Delete(IO.Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension))
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to save the match.{0}{1}", vbCrLf, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles on IsPaused; activeQuarterPause is always True, so the second Case is the resume
    ''' branch. Pausing stops the timer, which freezes Time, and disables the tag panel so no tag
    ''' can be stamped while paused. Resuming reverses both.
    ''' </summary>
    Private Sub DataTagPauseQuarter()
        Dim activeQuarterPause As Boolean = True

        Try
            Select Case GlobalMatch.IsPaused
                Case False
                    GlobalMatch.IsPaused = True
                    DataTagPauseQuarterButton.Text = "Resume Quarter"
                    DataTagCurrentTimeLabel.Text = String.Format("Quarter Paused: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime(), False), GlobalMatch.CurrentQuarter)
                    DataTagPanel.Enabled = False
                    DataTagMatchTimer.Stop()
                Case activeQuarterPause
                    GlobalMatch.IsPaused = False
                    DataTagPauseQuarterButton.Text = "Pause Quarter"
                    DataTagCurrentTimeLabel.Text = String.Format("Current Time: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime(), False), GlobalMatch.CurrentQuarter)
                    DataTagPanel.Enabled = True
                    DataTagMatchTimer.Start()
            End Select
        Catch ex As Exception
            ' Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sets the clock label from the match state: Status() when no quarter is running, otherwise
    ''' the paused or running time in the same formats used elsewhere. It then refreshes the data
    ''' tag buttons' enabled state.
    ''' </summary>
    Private Sub SetDataTagFormProperties()
        ' Set the text on the match (start match, start quarter, end match, end quarter)
        If Not GlobalMatch.InProgress Then
            DataTagCurrentTimeLabel.Text = GlobalMatch.Status()
        Else
            If GlobalMatch.IsPaused Then
                DataTagCurrentTimeLabel.Text = String.Format("Quarter Paused: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime(), False), GlobalMatch.CurrentQuarter)
            Else
                DataTagCurrentTimeLabel.Text = String.Format("Current Time: {0} [Q{1}]", CalcMinutes(GlobalMatch.CurrentTime(), False), GlobalMatch.CurrentQuarter)
            End If
        End If

        DataTagCompileCheck()
    End Sub

    Private Sub SetDataTagToolStripProperties()
        ' Set the text on the toolstrip button (start match, start quarter, end match, end quarter, pause)
        ' Set the text based on the current quarter and whether the quarter has been started
        If GlobalMatch.CurrentQuarter = 0 Then
            DataTagStartQuarterButton.Text = "Start Match"
        ElseIf GlobalMatch.InProgress Then
            DataTagStartQuarterButton.Text = "End Quarter"
        Else
            DataTagStartQuarterButton.Text = "Start Quarter"
        End If

        If GlobalMatch.IsPaused Then
            DataTagPauseQuarterButton.Text = "Resume Quarter"
        Else
            DataTagPauseQuarterButton.Text = "Pause Quarter"
        End If

        ' Undo, its separator and Pause are shown only while a quarter is in progress.
        DataTagUndoButton.Visible = GlobalMatch.InProgress
        ToolStripSeparator11.Visible = GlobalMatch.InProgress
        ' In VB, Not binds more loosely than =, so the expression reduces to Status() not being
        ' "FULL TIME". The second term adds nothing, and the start/end button is hidden exactly at
        ' full time.
        DataTagStartQuarterButton.Visible = Not GlobalMatch.Status() = "FULL TIME" And Not (GlobalMatch.Status() = "FULL TIME" And Not GlobalMatch.InProgress)
        DataTagPauseQuarterButton.Visible = GlobalMatch.InProgress
    End Sub

    ''' <summary>
    ''' Makes the same pass as FillVideoTags over DataTags: quarter 4 first, and each quarter's
    ''' sorted tags from last to first. AddDataTagHistory then builds on this layout by inserting
    ''' new rows at index 0. Sort reorders GlobalMatch's lists in place, which also changes which
    ''' tag Undo removes.
    ''' </summary>
    Private Sub FillDataTags()
        DataTagListView.Items.Clear()
        For i = 4 To 1 Step -1
            '   Sort data tags
            GlobalMatch.Quarter(i).DataTags.Sort()
            For j = GlobalMatch.Quarter(i).DataTags.Count - 1 To 0 Step -1
                Dim item As New ListViewItem({"", i, CalcMinutes(GlobalMatch.Quarter(i).DataTags(j).StartTime, False), GlobalMatch.Quarter(i).DataTags(j).Name, CalcMinutes(GlobalMatch.Quarter(i).DataTags(j).EndTime, False), CalcMinutes(GlobalMatch.Quarter(i).DataTags(j).PreBuffer, False), CalcMinutes(GlobalMatch.Quarter(i).DataTags(j).PostBuffer, False)})
                item.Tag = GlobalMatch.Quarter(i).DataTags(j).MatchID
                item.Checked = DataTagSelectAllCheckBox.Checked
                If DataTagListView.Items.Count Mod 2 <> 0 Then item.BackColor = Color.AliceBlue
                DataTagListView.Items.Add(item)
            Next
        Next

        ' Check the compile button
        DataTagCompileCheck()
    End Sub

    ''' <summary>
    ''' Like the video version, sets every row to the box's state without calling
    ''' DataTagCompileCheck itself.
    ''' </summary>
    Private Sub DataTagSelectAllCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataTagSelectAllCheckBox.CheckedChanged
        For i = 0 To DataTagListView.Items.Count - 1
            DataTagListView.Items(i).Checked = DataTagSelectAllCheckBox.Checked
        Next
    End Sub

#End Region

End Class
End Namespace

' Handles the match form's tag lists: checked data tags are compiled into one video, and data and
' video tags are imported from and exported to CSV, edited, deleted and previewed. Each list row
' carries a quarter number in a column and the tag's MatchID in its Tag, and edit and delete find
' the tag in GlobalMatch.Quarter by that pair. Export writes a header line plus one row per
' checked tag, with times converted by CalcSeconds. Import skips that header, splits each row with
' SplitCsvLine and appends new tags numbered from the shared GlobalMatch.TagID counter. Every
' change to the tag collections ends by rebuilding the list through FillDataTags or FillVideoTags.
Imports System.IO
Imports FTLibrary.FootyEdit

Namespace FootyEdit
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region "Events"

#Region "auto"
    ''' <summary>
    ''' Builds one VideoQuarter per quarter from the checked rows and hands all four to
    ''' ProcessingForm, which writes the output file. If nothing is checked when this runs, the
    ''' button is disabled and the handler returns without doing anything else.
    ''' </summary>
    Private Sub DataTagCompileButton_Click(sender As Object, e As EventArgs) Handles DataTagCompileButton.Click
        If DataTagListView.CheckedItems.Count = 0 Then
            DataTagCompileButton.Enabled = False
            Exit Sub
        End If
        Dim MovementList As New List(Of VideoQuarter)
        ' Each quarter starts from its video path and VideoStartTime; moments are attached to it
        ' below.
        Dim Q1DataTagMovement As New VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(1).VideoLocation, .StartTime = GlobalMatch.Quarter(1).VideoStartTime}
        Dim Q2DataTagMovement As New VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(2).VideoLocation, .StartTime = GlobalMatch.Quarter(2).VideoStartTime}
        Dim Q3DataTagMovement As New VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(3).VideoLocation, .StartTime = GlobalMatch.Quarter(3).VideoStartTime}
        Dim Q4DataTagMovement As New VideoQuarter With {.VideoLocation = GlobalMatch.Quarter(4).VideoLocation, .StartTime = GlobalMatch.Quarter(4).VideoStartTime}
        Dim i As Integer
        ' Walks the checked rows from last to first, so each quarter's moments reach AddMomment in
        ' reverse of list order. Each moment takes start, end, pre-buffer and post-buffer as
        ' converted by CalcSeconds.
        For i = DataTagListView.CheckedItems.Count - 1 To 0 Step -1
            Dim moment As New VideoStat(CalcSeconds(DataTagListView.CheckedItems.Item(i).SubItems(DataTagStartTimeColumn.Index).Text), CalcSeconds(DataTagListView.CheckedItems.Item(i).SubItems(DataTagEndTimeColumn.Index).Text), _
                 CalcSeconds(DataTagListView.CheckedItems.Item(i).SubItems(DataTagPreBufferColumn.Index).Text), CalcSeconds(DataTagListView.CheckedItems.Item(i).SubItems(DataTagPostBufferColumn.Index).Text))
            ' The quarter column routes the moment to its quarter; a row whose quarter matches
            ' none of the four cases is not added anywhere.
            Select Case DataTagListView.CheckedItems.Item(i).SubItems(DataTagQuarterColumn.Index).Text
                Case 1
                    AddMomment(Q1DataTagMovement, moment)
                Case 2
                    AddMomment(Q2DataTagMovement, moment)
                Case 3
                    AddMomment(Q3DataTagMovement, moment)
                Case 4
                    AddMomment(Q4DataTagMovement, moment)
            End Select
        Next
        ' Only a quarter that received at least one moment needs its video file on disk. The first
        ' missing file, checked in order 1 to 4, is reported and the whole compile stops before
        ' any dialog opens. For example, with moments in quarters 2 and 4 and quarter 2's file
        ' gone, only quarter 2 is reported.
        If Q1DataTagMovement.Moments.Count > 0 And Not File.Exists(Q1DataTagMovement.VideoLocation) Then
            VideoNotFound(1)
            Exit Sub
        ElseIf Q2DataTagMovement.Moments.Count > 0 And Not File.Exists(Q2DataTagMovement.VideoLocation) Then
            VideoNotFound(2)
            Exit Sub
        ElseIf Q3DataTagMovement.Moments.Count > 0 And Not File.Exists(Q3DataTagMovement.VideoLocation) Then
            VideoNotFound(3)
            Exit Sub
        ElseIf Q4DataTagMovement.Moments.Count > 0 And Not File.Exists(Q4DataTagMovement.VideoLocation) Then
            VideoNotFound(4)
            Exit Sub
        End If
        ' All four quarters go into the list in quarter order, empty ones included.
        MovementList.Add(Q1DataTagMovement)
        MovementList.Add(Q2DataTagMovement)
        MovementList.Add(Q3DataTagMovement)
        MovementList.Add(Q4DataTagMovement)
        Dim SaveDialog As New SaveFileDialog()
        SaveDialog.FileName = ""
        ' The filter and the default extension both come from the video extension resource, and
        ' AddExtension appends it when the user types a bare name.
        SaveDialog.Filter = String.Format("MP4 Files|*{0}", My.Resources.Resources.VideoFileExtension)
        SaveDialog.DefaultExt = My.Resources.Resources.VideoFileExtension
        SaveDialog.AddExtension = True
        ' Failures from the save dialog, from ProcessingForm or from opening the result are all
        ' reported by the one message box below; nothing is logged here.
        Try
            If SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' ProcessingForm reads QuarterList and SaveLocation, so both are set before it is
                ' shown.
                ProcessingForm.QuarterList = MovementList
                ProcessingForm.SaveLocation = SaveDialog.FileName
                If ProcessingForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The finished file is opened through the shell only when ProcessingForm
                    ' reports OK.
                    Process.Start(SaveDialog.FileName)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to save the video file.{0}{1}.", vbNewLine, ex.Message), My.Resources.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Appends data tags from a CSV whose first line is a header, as written by
    ''' DataTagExportButton_Click. The columns are quarter, name, start, end, pre-buffer and
    ''' post-buffer.
    ''' </summary>
    Private Sub DataTagImportButton_Click(sender As Object, e As EventArgs) Handles DataTagImportButton.Click
        Dim OFD As New OpenFileDialog() With {.DefaultExt = My.Resources.DataTagFileExtension, .Filter = String.Format("CSV Files|*{0}", My.Resources.Resources.DataTagFileExtension)}
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Imported As Boolean = False
            Try
                Using sr As New StreamReader(OFD.FileName)
                    ' Discards the header row.
                    sr.ReadLine()
                    Do While sr.Peek <> -1
                        Dim r = SplitCsvLine(sr.ReadLine)
                        ' Each imported tag takes the current TagID as its MatchID, and the
                        ' counter then advances. For example, with TagID at 40, a three-row file
                        ' yields IDs 40, 41 and 42 and leaves TagID at 43.
                        Dim newtag As New DataTag With {.MatchID = GlobalMatch.TagID, .Name = r(1), .StartTime = r(2), .EndTime = r(3), .PreBuffer = r(4), .PostBuffer = r(5)}
                        ' The first field selects the quarter whose DataTags receive the tag.
                        GlobalMatch.Quarter(r(0)).DataTags.Add(newtag)
                        GlobalMatch.TagID += 1
                    Loop
                End Using
                ' Set only after the whole file has been read; rows added before a failure stay in
                ' the match.
                Imported = True
            Catch ex As Exception
                LogMessage(LogMessageType.DataTagImportError, ex.Message)
                MessageBox.Show(String.Format("Error: Unable to import selected DataTag CSV.{0}{1}", vbNewLine, ex.Message), My.Resources.Resources.MessageBoxCAption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
            ' Runs after success or failure, so rows imported before an error still appear in the
            ' list.
            FillDataTags()
            If Imported Then MessageBox.Show("DataTag CSV imported successfully.", My.Resources.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' Splits one exported row; a field in double quotes may hold commas and doubled quotes.
    ''' </summary>
    Private Function SplitCsvLine(ByVal line As String) As String()
        Using parser As New FileIO.TextFieldParser(New StringReader(line)) With {.Delimiters = {","}, .TrimWhiteSpace = False}
            Return parser.ReadFields()
        End Using
    End Function

    ''' <summary>
    ''' Quotes a name that holds a comma or a quote, doubling its quotes; other names are written
    ''' as they are.
    ''' </summary>
    Private Function CsvField(ByVal text As String) As String
        ' For example, Ball "in" play is written as "Ball ""in"" play", which SplitCsvLine turns
        ' back into the original text.
        If text.Contains(",") Or text.Contains("""") Then Return """" & text.Replace("""", """""") & """"
        Return text
    End Function

    ''' <summary>
    ''' Writes the checked data tags in list order, using the column order that
    ''' DataTagImportButton_Click reads. With nothing checked, the button is disabled and no dialog
    ''' opens.
    ''' </summary>
    Private Sub DataTagExportButton_Click(sender As Object, e As EventArgs) Handles DataTagExportButton.Click
        If DataTagListView.CheckedItems.Count = 0 Then
            DataTagExportButton.Enabled = False
            Exit Sub
        End If
        Dim SFD As New SaveFileDialog With {.Title = GlobalMatch.Title, .FileName = "DataTag - " & GlobalMatch.Title, .DefaultExt = My.Resources.Resources.DataTagFileExtension, .Filter = String.Format("CSV Files|*{0}", My.Resources.Resources.DataTagFileExtension)}
        If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Using sw As New StreamWriter(SFD.FileName)
                    ' Header row; both importers skip exactly one first line, so the header must
                    ' stay on a single line.
                    sw.WriteLine("Quarter,Name,StartTime,EndTime,PreBuffer,PostBuffer")
                    Dim i As Integer
                    For i = 0 To DataTagListView.CheckedItems.Count - 1
                        ' Only the name goes through CsvField. The quarter is written as shown in
                        ' the list and the four times as CalcSeconds results, so the file holds
                        ' those converted values rather than the displayed text.
                        sw.WriteLine(DataTagListView.CheckedItems.Item(i).SubItems(DataTagQuarterColumn.Index).Text & "," & CsvField(DataTagListView.CheckedItems.Item(i).SubItems(DataTagNameColumn.Index).Text) & "," & CalcSeconds(DataTagListView.CheckedItems.Item(i).SubItems(DataTagStartTimeColumn.Index).Text) & _
                                     "," & CalcSeconds(DataTagListView.CheckedItems.Item(i).SubItems(DataTagEndTimeColumn.Index).Text) & "," & CalcSeconds(DataTagListView.CheckedItems.Item(i).SubItems(DataTagPreBufferColumn.Index).Text) & "," & CalcSeconds(DataTagListView.CheckedItems.Item(i).SubItems(DataTagPostBufferColumn.Index).Text))
                    Next
                End Using
            Catch ex As Exception
                ' Logged under DataTagExportError and shown to the user with the exception text.
                LogMessage(LogMessageType.DataTagExportError, ex.Message)
                MessageBox.Show(String.Format("Error: Unable to export DataTag CSV.{0}{1}", vbNewLine, ex.Message), My.Resources.Resources.MessageBoxCAption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Follows the same CSV layout and steps as DataTagImportButton_Click, but the tags go into
    ''' each quarter's VideoTags. Both importers draw MatchIDs from the one GlobalMatch.TagID
    ''' counter. The dialog uses the data tag extension resource.
    ''' </summary>
    Private Sub VideoTagImportButton_Click(sender As Object, e As EventArgs) Handles VideoTagImportButton.Click
        Dim OFD As New OpenFileDialog() With {.DefaultExt = My.Resources.DataTagFileExtension, .Filter = String.Format("CSV Files|*{0}", My.Resources.Resources.DataTagFileExtension)}
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Imported As Boolean = False
            Try
                Using sr As New StreamReader(OFD.FileName)
                    sr.ReadLine()
                    Do While sr.Peek <> -1
                        Dim r = SplitCsvLine(sr.ReadLine)
                        Dim newtag As New DataTag With {.MatchID = GlobalMatch.TagID, .Name = r(1), .StartTime = r(2), .EndTime = r(3), .PreBuffer = r(4), .PostBuffer = r(5)}
                        GlobalMatch.Quarter(r(0)).VideoTags.Add(newtag)
                        GlobalMatch.TagID += 1
                    Loop
                End Using
                Imported = True
            Catch ex As Exception
                LogMessage(LogMessageType.VideoTagImportError, ex.Message)
                MessageBox.Show(String.Format("Error: Unable to import selected VideoTag CSV.{0}{1}", vbNewLine, ex.Message), My.Resources.Resources.MessageBoxCAption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
            FillVideoTags()
            If Imported Then MessageBox.Show("VideoTag CSV imported successfully.", My.Resources.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the data tag export for the checked rows of VideoTagListView, using the same header
    ''' and column order so that either importer can read the file.
    ''' </summary>
    Private Sub VideoTagExportButton_Click(sender As Object, e As EventArgs) Handles VideoTagExportButton.Click
        If VideoTagListView.CheckedItems.Count = 0 Then
            VideoTagExportButton.Enabled = False
            Exit Sub
        End If
        Dim SFD As New SaveFileDialog With {.Title = GlobalMatch.Title, .FileName = "VideoTag - " & GlobalMatch.Title, .DefaultExt = My.Resources.Resources.DataTagFileExtension, .Filter = String.Format("CSV Files|*{0}", My.Resources.Resources.DataTagFileExtension)}
        If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Using sw As New StreamWriter(SFD.FileName)
                    sw.WriteLine("Quarter,Name,StartTime,EndTime,PreBuffer,PostBuffer")
                    Dim i As Integer
                    For i = 0 To VideoTagListView.CheckedItems.Count - 1
                        sw.WriteLine(VideoTagListView.CheckedItems.Item(i).SubItems(VideoTagQuarterColumn.Index).Text & "," & CsvField(VideoTagListView.CheckedItems.Item(i).SubItems(VideoTagNameColumn.Index).Text) & "," & CalcSeconds(VideoTagListView.CheckedItems.Item(i).SubItems(VideoTagStartTimeColumn.Index).Text) & _
                                     "," & CalcSeconds(VideoTagListView.CheckedItems.Item(i).SubItems(VideoTagEndTimeColumn.Index).Text) & "," & CalcSeconds(VideoTagListView.CheckedItems.Item(i).SubItems(VideoTagPreBufferColumn.Index).Text) & "," & CalcSeconds(VideoTagListView.CheckedItems.Item(i).SubItems(VideoTagPostBufferColumn.Index).Text))
                    Next
                End Using
            Catch ex As Exception
                LogMessage(LogMessageType.VideoTagExportError, ex.Message)
                MessageBox.Show(String.Format("Error: Unable to export VideoTag CSV.{0}{1}", vbNewLine, ex.Message), My.Resources.Resources.MessageBoxCAption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking toggles the row's check, which raises ItemChecked and so reruns
    ''' DataTagCompileCheck, and then previews that tag's clip.
    ''' </summary>
    Private Sub DataTagListView_DoubleClick(sender As Object, e As EventArgs) Handles DataTagListView.DoubleClick
        If DataTagListView.SelectedItems.Count = 1 Then
            If DataTagListView.SelectedItems.Item(0).Checked = True Then
                DataTagListView.SelectedItems.Item(0).Checked = False
            Else
                DataTagListView.SelectedItems.Item(0).Checked = True
            End If
            ' The quarter column goes through CInt and the four time columns through CalcSeconds
            ' before PreviewVideo receives them.
            PreviewVideo(CInt(DataTagListView.SelectedItems.Item(0).Subitems(DataTagQuarterColumn.Index).Text), CalcSeconds(DataTagListView.SelectedItems.Item(0).SubItems(DataTagStartTimeColumn.Index).Text), CalcSeconds(DataTagListView.SelectedItems.Item(0).SubItems(DataTagEndTimeColumn.Index).Text), CalcSeconds(DataTagListView.SelectedItems.Item(0).SubItems(DataTagPreBufferColumn.Index).Text), CalcSeconds(DataTagListView.SelectedItems.Item(0).SubItems(DataTagPostBufferColumn.Index).Text))
        End If
    End Sub

    ''' <summary>
    ''' Every check or uncheck, including the toggle from a double-click, lets DataTagCompileCheck
    ''' update the compile state.
    ''' </summary>
    Private Sub DataTagListView_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles DataTagListView.ItemChecked
        DataTagCompileCheck()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for a single selected row: Enter edits the tag, and Delete asks for
    ''' confirmation before deleting it.
    ''' </summary>
    Private Sub DataTagListView_KeyUp(sender As Object, e As KeyEventArgs) Handles DataTagListView.KeyUp
        If DataTagListView.SelectedItems.Count = 1 Then
            Select Case e.KeyCode
                Case Keys.Enter
                    EditDataTag(CInt(DataTagListView.SelectedItems.Item(0).Subitems(DataTagQuarterColumn.Index).Text), CInt(DataTagListView.SelectedItems.Item(0).Tag))
                Case Keys.Delete
                    ' The confirmation defaults to Cancel (Button2), so pressing Enter on it keeps
                    ' the tag. The row's Tag holds the tag's MatchID, which is used with the
                    ' quarter column to find the tag.
                    If MessageBox.Show("Are you sure you want to delete this tag?", My.Resources.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then DeleteDataTag(CInt(DataTagListView.SelectedItems.Item(0).Subitems(DataTagQuarterColumn.Index).Text), CInt(DataTagListView.SelectedItems.Item(0).Tag))
            End Select
        End If
    End Sub

    Private Sub DataTagListView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DataTagListView.SelectedIndexChanged
        ' Edit and delete act on exactly one row, so both buttons are enabled only for a single
        ' selection.
        DataTagEditButton.Enabled = If(DataTagListView.SelectedItems.Count = 1, True, False)
        DataTagDeleteButton.Enabled = If(DataTagListView.SelectedItems.Count = 1, True, False)
    End Sub

    Private Sub DataTagEditButton_Click(sender As Object, e As EventArgs) Handles DataTagEditButton.Click
        If DataTagListView.SelectedItems.Count = 1 Then
            EditDataTag(CInt(DataTagListView.SelectedItems.Item(0).Subitems(DataTagQuarterColumn.Index).Text), CInt(DataTagListView.SelectedItems.Item(0).Tag))
        End If
    End Sub

    ''' <summary>
    ''' Passes the quarter and MatchID to the edit form through its properties before showing it.
    ''' The list is rebuilt only when the form returns OK. Both buttons are then disabled whatever
    ''' the result, until the selection changes again.
    ''' </summary>
    Private Sub EditDataTag(ByVal quarter As Integer, ByVal id As Integer)
        EditDataTagForm.TagQuarter = quarter
        EditDataTagForm.TagMatchID = id
        If EditDataTagForm.ShowDialog = Windows.Forms.DialogResult.OK Then FillDataTags()
        DataTagEditButton.Enabled = False
        DataTagDeleteButton.Enabled = False
    End Sub

    Private Sub DataTagDeleteButton_Click(sender As Object, e As EventArgs) Handles DataTagDeleteButton.Click
        If DataTagListView.SelectedItems.Count = 1 Then
            If MessageBox.Show("Are you sure you want to delete this tag?", My.Resources.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then DeleteDataTag(CInt(DataTagListView.SelectedItems.Item(0).Subitems(DataTagQuarterColumn.Index).Text), CInt(DataTagListView.SelectedItems.Item(0).Tag))
        End If
    End Sub

    ''' <summary>
    ''' Removes the tag with this MatchID from the quarter's DataTags, searching from the end and
    ''' stopping at the first match, so at most one tag is removed. When no tag has the ID, nothing
    ''' is removed, but the list is still rebuilt.
    ''' </summary>
    Private Sub DeleteDataTag(ByVal quarter As Integer, ByVal id As Integer)
        Dim i As Integer
        For i = GlobalMatch.Quarter(quarter).DataTags.Count - 1 To 0 Step -1
            If GlobalMatch.Quarter(quarter).DataTags.Item(i).MatchID = id Then
                GlobalMatch.Quarter(quarter).DataTags.RemoveAt(i)
                Exit For
            End If
        Next
        FillDataTags()
    End Sub

    ''' <summary>
    ''' Performs the same toggle and preview as the data tag list, reading VideoTagListView's
    ''' columns.
    ''' </summary>
    Private Sub VideoTagListView_DoubleClick(sender As Object, e As EventArgs) Handles VideoTagListView.DoubleClick
        If VideoTagListView.SelectedItems.Count = 1 Then
            If VideoTagListView.SelectedItems.Item(0).Checked = True Then
                VideoTagListView.SelectedItems.Item(0).Checked = False
            Else
                VideoTagListView.SelectedItems.Item(0).Checked = True
            End If
            PreviewVideo(CInt(VideoTagListView.SelectedItems.Item(0).Subitems(VideoTagQuarterColumn.Index).Text), CalcSeconds(VideoTagListView.SelectedItems.Item(0).SubItems(VideoTagStartTimeColumn.Index).Text), CalcSeconds(VideoTagListView.SelectedItems.Item(0).SubItems(VideoTagEndTimeColumn.Index).Text), CalcSeconds(VideoTagListView.SelectedItems.Item(0).SubItems(VideoTagPreBufferColumn.Index).Text), CalcSeconds(VideoTagListView.SelectedItems.Item(0).SubItems(VideoTagPostBufferColumn.Index).Text))
        End If
    End Sub

    ''' <summary>
    ''' VideoTagCompileCheck runs on every check change in the video tag list.
    ''' </summary>
    Private Sub VideoTagListView_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles VideoTagListView.ItemChecked
        VideoTagCompileCheck()
    End Sub

    ''' <summary>
    ''' Enter edits and Delete confirms and deletes, as for data tags; the confirmation again
    ''' defaults to Cancel.
    ''' </summary>
    Private Sub VideoTagListView_KeyUp(sender As Object, e As KeyEventArgs) Handles VideoTagListView.KeyUp
        If VideoTagListView.SelectedItems.Count = 1 Then
            Select Case e.KeyCode
                Case Keys.Enter
                    EditVideoTag(CInt(VideoTagListView.SelectedItems.Item(0).Subitems(VideoTagQuarterColumn.Index).Text), CInt(VideoTagListView.SelectedItems.Item(0).Tag))
                Case Keys.Delete
                    If MessageBox.Show("Are you sure you want to delete this tag?", My.Resources.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then DeleteVideoTag(CInt(VideoTagListView.SelectedItems.Item(0).Subitems(VideoTagQuarterColumn.Index).Text), CInt(VideoTagListView.SelectedItems.Item(0).Tag))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Single selection only, as for the data tag buttons.
    ''' </summary>
    Private Sub VideoTagListView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles VideoTagListView.SelectedIndexChanged
        VideoTagEditButton.Enabled = If(VideoTagListView.SelectedItems.Count = 1, True, False)
        VideoTagDeleteButton.Enabled = If(VideoTagListView.SelectedItems.Count = 1, True, False)
    End Sub

    Private Sub VideoTagEditButton_Click(sender As Object, e As EventArgs) Handles VideoTagEditButton.Click
        If VideoTagListView.SelectedItems.Count = 1 Then
            EditVideoTag(CInt(VideoTagListView.SelectedItems.Item(0).Subitems(VideoTagQuarterColumn.Index).Text), CInt(VideoTagListView.SelectedItems.Item(0).Tag))
        End If
    End Sub

    ''' <summary>
    ''' Mirrors EditDataTag, using EditVideoTagForm and FillVideoTags.
    ''' </summary>
    Private Sub EditVideoTag(ByVal quarter As Integer, ByVal id As Integer)
        EditVideoTagForm.TagQuarter = quarter
        EditVideoTagForm.TagMatchID = id
        If EditVideoTagForm.ShowDialog = Windows.Forms.DialogResult.OK Then FillVideoTags()
        VideoTagEditButton.Enabled = False
        VideoTagDeleteButton.Enabled = False
    End Sub

    Private Sub VideoTagDeleteButton_Click(sender As Object, e As EventArgs) Handles VideoTagDeleteButton.Click
        If VideoTagListView.SelectedItems.Count = 1 Then
            If MessageBox.Show("Are you sure you want to delete this tag?", My.Resources.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then DeleteVideoTag(CInt(VideoTagListView.SelectedItems.Item(0).Subitems(VideoTagQuarterColumn.Index).Text), CInt(VideoTagListView.SelectedItems.Item(0).Tag))
        End If
    End Sub

    ''' <summary>
    ''' Removes at most one video tag with this MatchID, scanning from the end, then rebuilds the
    ''' video tag list even when nothing matched.
    ''' </summary>
    Private Sub DeleteVideoTag(ByVal quarter As Integer, ByVal id As Integer)
        Dim i As Integer
        For i = GlobalMatch.Quarter(quarter).VideoTags.Count - 1 To 0 Step -1
            If GlobalMatch.Quarter(quarter).VideoTags.Item(i).MatchID = id Then
                GlobalMatch.Quarter(quarter).VideoTags.RemoveAt(i)
                Exit For
            End If
        Next
        FillVideoTags()
    End Sub

    ''' <summary>
    ''' The data tag buttons are rebuilt only when the settings dialog returns OK.
    ''' </summary>
    Private Sub DataTagMenuItem_Click(sender As Object, e As EventArgs) Handles DataTagMenuItem.Click
        If DataTagSettingsForm.ShowDialog = Windows.Forms.DialogResult.OK Then CreateDataTagButtons()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Copies the checkbox state onto every row of FootyStatCustomListView, checking or unchecking
    ''' all of them at once; with no rows the loop does nothing.
    ''' </summary>
    Private Sub FootyStatCustomSelectAllCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles FootyStatCustomSelectAllCheckBox.CheckedChanged
        Dim i As Integer
        For i = 0 To FootyStatCustomListView.Items.Count - 1
            FootyStatCustomListView.Items(i).Checked = FootyStatCustomSelectAllCheckBox.Checked
        Next
    End Sub
End Class
End Namespace

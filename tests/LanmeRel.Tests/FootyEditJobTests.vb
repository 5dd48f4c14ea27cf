Imports FTLibrary.FootyEdit
Imports LanmeRel.FootyEdit

''' <summary>
''' The FootyEdit jobs, on a match made from a bundled league and opened through the selector.
''' </summary>
Public Class FootyEditJobTests
    Inherits ProgramTest

    ''' <summary>
    ''' The program's My.Forms. Reading one of its properties gives that form's default instance and
    ''' creates it if none exists, so the tests work on the same instances the program shows.
    ''' </summary>
    Private Shared ReadOnly Forms As Global.LanmeRel.My.MyProject.MyForms = Global.LanmeRel.My.MyProject.Forms
    ''' <summary>
    ''' Each entry pairs a test for a form with the action to run on it. DialogTick only ever looks
    ''' at the head, so the dialogs must appear in the order they were queued. A later entry waits
    ''' until every entry ahead of it has been served.
    ''' </summary>
    Private ReadOnly _dialogs As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    ''' <summary>
    ''' This is a Windows Forms timer, so it ticks on the UI thread. It also ticks inside the
    ''' message loop of a modal dialog, which lets queued actions reach dialogs opened by ShowDialog
    ''' while the test is blocked in a PerformClick.
    ''' </summary>
    Private WithEvents _dialogTimer As New Timer With {.Interval = 50}

    Public Sub New()
        ' It is started in the constructor, so every test in the class has dialog handling from
        ' the start.
        _dialogTimer.Start()
    End Sub

    Public Overrides Sub Dispose()
        ' The timer is stopped before the base class is disposed, so no tick runs against a
        ' torn-down program.
        _dialogTimer.Stop()
        MyBase.Dispose()
    End Sub

    ''' <summary>The next modal form that fits gets the action (in the order queued).</summary>
    Private Sub OnDialog(fits As Func(Of Form, Boolean), act As Action(Of Form))
        _dialogs.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(fits, act))
    End Sub

    Private Sub OnDialog(Of T As Form)(act As Action(Of T))
        ' The type test and the cast are wrapped here so that a queued action can use the form's
        ' own controls directly.
        OnDialog(Function(form) TypeOf form Is T, Sub(form) act(DirectCast(form, T)))
    End Sub

    ''' <summary>The next file dialog gets this file name and its Open/Save button.</summary>
    Private Sub ChooseFile(fileName As String)
        ' The form is matched by the name of its type only. Any form whose type is named
        ' DialogForm fits, whatever its namespace.
        OnDialog(Function(form) form.GetType().Name = "DialogForm",
                 Sub(form) ConfirmFile(form, fileName))
    End Sub

    ''' <summary>The next input box gets this text and OK.</summary>
    Private Sub TypeText(text As String)
        ' The form's type must be exactly Form, which shuts out every subclass such as the
        ' program's own forms. It must also contain a text box.
        OnDialog(Function(form) form.GetType() Is GetType(Form) AndAlso form.Controls.OfType(Of TextBox).Any(),
                 Sub(form)
                     ' Single throws if the form has more than one text box, so the test fails
                     ' instead of typing into the wrong field.
                     form.Controls.OfType(Of TextBox).Single().Text = text
                     form.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                 End Sub)
    End Sub

    Private Sub DialogTick(sender As Object, e As EventArgs) Handles _dialogTimer.Tick
        ' With nothing queued, a tick does no work.
        If _dialogs.Count = 0 Then Exit Sub
        ' Only visible forms are tried, and only against the head entry. A dialog that is open but
        ' doesn't fit the head is left alone until the entries ahead of it are served.
        Dim form As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso _dialogs.Peek().Key(f))
        ' The expected dialog isn't open yet, so a later tick tries again.
        If form Is Nothing Then Exit Sub
        ' Posted, so that a dialog the action opens runs outside this tick and gets its own turn.
        Dim act As Action(Of Form) = _dialogs.Dequeue().Value
        ' The entry is already dequeued when the action runs. A dialog that the action opens is
        ' therefore matched against the next entry.
        form.BeginInvoke(Sub() act(form))
    End Sub

    ''' <summary>
    ''' A new match from the VFL league (first two teams, 22 home players) through New Match and
    ''' Select Players, then FootyEdit picked in the selector.
    ''' </summary>
    Private Function OpenFootyEdit() As MatchForm
        NewMatch("VFL", {"HomeListView"})
        Choose("FootyEdit")
        Pump(200)
        Return Forms.LanmeRel_FootyEdit_MatchForm
    End Function

    ''' <summary>A small test video (with a tone unless silent) in the test's data folder.</summary>
    Private Function MakeVideo(seconds As Integer, Optional silent As Boolean = False) As String
        ' A random name in the test's data folder, so several videos in one test don't overwrite
        ' each other.
        Dim file As String = Path.Combine(LocalAppData, Path.GetRandomFileName() & ".mp4")
        ' The tone is a sine source as long as the picture, encoded as AAC. A silent video has no
        ' audio stream at all, which FailedMergeIsReportedAndTheOldFileNotPassedOff relies on.
        Dim tone As String = If(silent, "", String.Format("-f lavfi -i sine=duration={0} -c:a aac", seconds))
        ' A 96×72 test pattern at 25 frames a second, encoded as MPEG-4; -shortest ends the file
        ' with its shorter stream. For example, MakeVideo(6) gives 6 seconds, or 150 frames.
        ' Because shell execution is off, ffmpeg is found on the PATH and started directly.
        Using ffmpeg As Process = Process.Start(New ProcessStartInfo("ffmpeg", String.Format("-v error -f lavfi -i testsrc=duration={0}:size=96x72:rate=25 {1} -c:v mpeg4 -shortest ""{2}""", seconds, tone, file)) With {.UseShellExecute = False})
            ' The method waits for ffmpeg to exit, so the file is complete when its path is
            ' returned. The exit code is not checked.
            ffmpeg.WaitForExit()
        End Using
        Return file
    End Function

    Private Shared Function Duration(video As String) As Double
        ' With csv=p=0, ffprobe prints only the container's duration in seconds, such as
        ' "9.000000".
        Using ffprobe As Process = Process.Start(New ProcessStartInfo("ffprobe", "-v error -show_entries format=duration -of csv=p=0 """ & video & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' The invariant culture is needed because ffprobe always writes a point as the decimal
            ' separator.
            Return Double.Parse(ffprobe.StandardOutput.ReadToEnd().Trim(), Globalization.CultureInfo.InvariantCulture)
        End Using
    End Function

    Private Shared Sub Click(form As MatchForm, button As String)
        Member(Of ToolStripButton)(form, button).PerformClick()
    End Sub

    Private Shared Sub Tag(form As MatchForm, name As String)
        ' The first control in DataTagPanel holds the tag buttons. Single fails the test unless
        ' exactly one button has this text.
        Dim button As Button = form.DataTagPanel.Controls(0).Controls.OfType(Of Button).Single(Function(b) b.Text = name)
        Raise(button, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>A CSV in the layout the tag export writes and the import reads.</summary>
    Private Function TagFile(ParamArray rows() As String) As String
        Dim file As String = Path.Combine(LocalAppData, Path.GetRandomFileName() & ".csv")
        ' The header is followed by rows such as "1,Goal,10,10,5,5": quarter, name, start, end,
        ' pre-buffer and post-buffer, with times in seconds.
        IO.File.WriteAllLines(file, {"Quarter,Name,StartTime,EndTime,PreBuffer,PostBuffer"}.Concat(rows))
        Return file
    End Function

    Private Shared Function SavedMatch() As Match
        ' The match file lies under the match directory, in a folder for the match's year, named
        ' by its title and the program's match extension.
        Return LoadMatch(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year, GlobalMatch.Title & Global.LanmeRel.My.Resources.MatchFileExtension))
    End Function

    <Fact>
    Public Sub VideoSettingsOpenForAQuarterWithoutVideoAndSetFileAndStartThroughThePreview()
        Dim video As String = MakeVideo(6)
        Dim form As MatchForm = OpenFootyEdit()
        ' Starting quarter 1 gives it a start. Closing the form then saves the match, so it is
        ' reopened with a begun quarter that has no video.
        Click(form, "DataTagStartQuarterButton")
        form.Close()

        ' Open the match again from the Match List: quarter 1 has begun but has no video.
        OnDialog(Of VideoSettingsForm)(Sub(settings)
                                           settings.Q1BrowseButton.PerformClick()
                                           settings.OkButton.PerformClick()
                                       End Sub)
        ChooseFile(video)
        OnDialog(Of VideoPreviewForm)(Sub(preview)
                                          preview.MainMediaPlayer.Ctlcontrols.currentPosition = 2
                                          preview.StartTimeButton.PerformClick()
                                      End Sub)
        Dim matchList As MatchListForm = Forms.MatchListForm
        ' The matches are in the list view on the selected tab. Item 0 is the only match this test
        ' made.
        Dim matches As ListView = Member(Of TabControl)(matchList, "MatchTabControl").SelectedTab.Controls.OfType(Of ListView).Single()
        matches.Items(0).Selected = True
        Member(Of Button)(matchList, "OpenButton").PerformClick()
        Choose("FootyEdit")
        Pump(200)

        ' The Answered check and the reloaded match show that the settings were both reported and
        ' saved to the file.
        Assert.Contains(Answered, Function(text) text.Contains("Video settings successfully set for Quarter 1."))
        Assert.Equal(video, SavedMatch().Quarter(1).VideoLocation)
        Assert.Equal(2, SavedMatch().Quarter(1).VideoStartTime)
        Assert.True(Forms.LanmeRel_FootyEdit_MatchForm.Visible)
    End Sub

    <Fact>
    Public Sub LiveDataTagsFollowTheClock()
        Dim form As MatchForm = OpenFootyEdit()
        Click(form, "DataTagStartQuarterButton")
        ' While a quarter runs, the start button becomes its end button.
        Assert.Equal("End Quarter", Member(Of ToolStripButton)(form, "DataTagStartQuarterButton").Text)
        Pump(1300)
        Tag(form, "Goal")
        Tag(form, "Mark")

        Dim tags As List(Of DataTag) = GlobalMatch.Quarter(1).DataTags
        Assert.Equal({"Goal", "Mark"}, tags.Select(Function(t) t.Name))
        Assert.True(tags(0).StartTime >= 1)
        ' A live tag is a single moment: its end is its start.
        Assert.Equal(tags(0).StartTime, tags(0).EndTime)
        Assert.Equal(5, tags(0).PreBuffer)
        ' Each tag gets its own MatchID, even within one quarter.
        Assert.NotEqual(tags(0).MatchID, tags(1).MatchID)
        ' The list shows the newest tag first, so Mark, tagged second, is item 0.
        Assert.Equal("Mark", form.DataTagListView.Items(0).SubItems(form.DataTagNameColumn.Index).Text)

        Click(form, "DataTagPauseQuarterButton")
        Assert.True(GlobalMatch.IsPaused)
        Assert.False(form.DataTagPanel.Enabled)
        ' While paused, the match clock stays where it is across a pump longer than a second.
        Dim paused As Integer = GlobalMatch.CurrentTime
        Pump(1300)
        Assert.Equal(paused, GlobalMatch.CurrentTime)
        Click(form, "DataTagPauseQuarterButton")
        Assert.False(GlobalMatch.IsPaused)

        ' Undo removes the last tag, Mark, from both the quarter and the list.
        Click(form, "DataTagUndoButton")
        Assert.Equal({"Goal"}, GlobalMatch.Quarter(1).DataTags.Select(Function(t) t.Name))
        Assert.Equal(1, form.DataTagListView.Items.Count)

        ' A save that fails at quarter end is reported (a folder stands where the match file goes).
        Dim matchFile As String = Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year(), GlobalMatch.Title & Global.LanmeRel.My.Resources.MatchFileExtension)
        IO.File.Delete(matchFile)
        Directory.CreateDirectory(matchFile)
        ' The button reads "End Quarter" now, so this click ends quarter 1.
        Click(form, "DataTagStartQuarterButton")
        Assert.Contains(Answered, Function(text) text.Contains("Error: Unable to save the match."))
        ' The folder is removed right after the check, so later saves in this test succeed.
        Directory.Delete(matchFile)
        ' The quarter is ended even though its save failed.
        Assert.False(GlobalMatch.InProgress)
        Assert.Equal("QUARTER TIME", Member(Of ToolStripLabel)(form, "DataTagCurrentTimeLabel").Text)
        Assert.Equal("Start Quarter", Member(Of ToolStripButton)(form, "DataTagStartQuarterButton").Text)

        ' Undo in a quarter with no tags takes back its start.
        Click(form, "DataTagStartQuarterButton")
        ' Quarter 2 is started, and undo with no tags returns to quarter 1 with quarter 2's time
        ' back at 0.
        Click(form, "DataTagUndoButton")
        Assert.Equal({1, 0}, {GlobalMatch.CurrentQuarter, GlobalMatch.Quarter(2).Time})
        Assert.Equal("QUARTER TIME", Member(Of ToolStripLabel)(form, "DataTagCurrentTimeLabel").Text)
    End Sub

    <Fact>
    Public Sub VideoTagsTakeThePlayerPosition()
        Dim form As MatchForm = OpenFootyEdit()
        form.MainTabControl.SelectedTab = form.VideoTagTabPage
        ' A 10-second video whose quarter starts 1 second in.
        GlobalMatch.Quarter(2).VideoLocation = MakeVideo(10)
        GlobalMatch.Quarter(2).VideoStartTime = 1
        ' Index 1 is quarter 2.
        form.VideoTagQuarterComboBox.SelectedIndex = 1
        Assert.True(form.VideoTagButton.Visible)
        Assert.Equal(GlobalMatch.Quarter(2).VideoLocation, form.VideoTagMediaPlayer.URL)

        form.VideoTagMediaPlayer.Ctlcontrols.currentPosition = 3
        form.VideoTagButton.PerformClick()
        Assert.Equal("End Tag", form.VideoTagButton.Text)
        form.VideoTagMediaPlayer.Ctlcontrols.currentPosition = 7
        ' This is queued before the ending click, because ending a tag asks for its name in an
        ' input box.
        TypeText("Run down the wing")
        form.VideoTagButton.PerformClick()

        Dim tag As DataTag = GlobalMatch.Quarter(2).VideoTags.Single()
        Assert.Equal("Run down the wing", tag.Name)
        Assert.Equal({2, 6}, {tag.StartTime, tag.EndTime})
        Assert.Equal(GlobalSettings.FootyEdit.VideoTagPreBuffer, tag.PreBuffer)
        Assert.Equal("Start Tag", form.VideoTagButton.Text)
        ' The row holds a blank first column, the quarter, the start and the name, then the end
        ' and two further times.
        Assert.Equal({"", "2", "00:02", "Run down the wing", "00:06", "00:05", "00:05"}, form.VideoTagListView.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(item) item.Text))
    End Sub

    <Fact>
    Public Sub TagsAreEditedAndDeletedAndTagTypesManaged()
        Dim form As MatchForm = OpenFootyEdit()
        form.MainTabControl.SelectedTab = form.VideoTagTabPage
        ' One video tag goes into quarter 1, and the data tags Goal (quarter 1) and Mark (quarter
        ' 2) follow.
        ChooseFile(TagFile("1,Spoil,4,6,5,5"))
        form.VideoTagImportButton.PerformClick()
        form.MainTabControl.SelectedTab = form.DataTagTabPage
        ChooseFile(TagFile("1,Goal,10,10,5,5", "2,Mark,20,20,5,5"))
        form.DataTagImportButton.PerformClick()

        ' A start after the end keeps OK off.
        Dim refused As Boolean
        OnDialog(Of EditDataTagForm)(Sub(edit)
                                         edit.EndTimeTextBox.Text = "00:08"
                                         refused = Not edit.OkButton.Enabled
                                         edit.EndTimeTextBox.Text = "00:12"
                                         edit.NameTextBox.Text = "Goal kicked"
                                         edit.OkButton.PerformClick()
                                     End Sub)
        form.DataTagListView.Items(1).Selected = True
        form.DataTagEditButton.PerformClick()
        Assert.True(refused)
        Dim goal As DataTag = GlobalMatch.Quarter(1).DataTags.Single()
        ' The start of 10 is kept, and only the end and the name change.
        Assert.Equal({10, 12}, {goal.StartTime, goal.EndTime})
        Assert.Equal("Goal kicked", goal.Name)
        form.MainTabControl.SelectedTab = form.VideoTagTabPage

        OnDialog(Of EditVideoTagForm)(Sub(edit)
                                          edit.StartTimeTextBox.Text = "00:05"
                                          edit.OkButton.PerformClick()
                                      End Sub)
        form.VideoTagListView.Items(0).Selected = True
        form.VideoTagEditButton.PerformClick()
        Assert.Equal(5, GlobalMatch.Quarter(1).VideoTags.Single().StartTime)
        form.MainTabControl.SelectedTab = form.DataTagTabPage

        form.DataTagListView.Items(0).Selected = True
        form.DataTagDeleteButton.PerformClick()
        Assert.Empty(GlobalMatch.Quarter(2).DataTags)
        form.MainTabControl.SelectedTab = form.VideoTagTabPage
        form.VideoTagListView.Items(0).Selected = True
        form.VideoTagDeleteButton.PerformClick()
        Assert.Empty(GlobalMatch.Quarter(1).VideoTags)

        ' DataTag Settings: add a type, move the first down, delete the third; the buttons follow.
        OnDialog(Of DataTagSettingsForm)(Sub(settings)
                                             settings.AddButton.PerformClick()
                                             settings.NameTextBox.Text = "Smother"
                                             settings.PreBufferTextBox.Text = "00:03"
                                             settings.ApplyButton.PerformClick()
                                             settings.MainListView.Items(0).Selected = True
                                             settings.DownButton.PerformClick()
                                             settings.MainListView.Items(2).Selected = True
                                             settings.DeleteButton.PerformClick()
                                             settings.OkButton.PerformClick()
                                         End Sub)
        form.DataTagMenuItem.PerformClick()
        ' The new type Smother is last in the collection and on the tag buttons.
        Dim names As String() = {"Behind", "Goal", "Rebound 50", "Clearance", "Turnover", "Tackle", "Mark", "Free Kick", "Smother"}
        Assert.Equal(names, GlobalSettings.FootyEdit.DataTagCollection.Select(Function(t) t.Name))
        Assert.Equal(3, GlobalSettings.FootyEdit.DataTagCollection.Last.PreBuffer)
        ' The tag buttons are rebuilt in the collection's new order.
        Assert.Equal(names, form.DataTagPanel.Controls(0).Controls.OfType(Of Button).Select(Function(b) b.Text))
    End Sub

    <Fact>
    Public Sub TagCsvIsImportedWithNewIdsAndExportStaysClosedOnTheTrial()
        Dim form As MatchForm = OpenFootyEdit()
        form.MainTabControl.SelectedTab = form.DataTagTabPage
        Click(form, "DataTagStartQuarterButton")
        Tag(form, "Goal")
        ' The IDs of the imported tags are counted on from this live tag's MatchID.
        Dim first As Integer = GlobalMatch.Quarter(1).DataTags.Single().MatchID
        Assert.False(form.DataTagExportButton.Enabled)

        ChooseFile(TagFile("3,Goal,65,65,5,5", "3,Behind,125,130,4,6"))
        form.DataTagImportButton.PerformClick()
        form.MainTabControl.SelectedTab = form.VideoTagTabPage
        ChooseFile(TagFile("4,Run,10,20,2,3"))
        form.VideoTagImportButton.PerformClick()

        Dim imported As List(Of DataTag) = GlobalMatch.Quarter(3).DataTags
        Assert.Equal({"Goal", "Behind"}, imported.Select(Function(t) t.Name))
        Assert.Equal({125, 130, 4, 6}, {imported(1).StartTime, imported(1).EndTime, imported(1).PreBuffer, imported(1).PostBuffer})
        ' The imported tags get the next free IDs, first + 1 and first + 2, whatever the CSV says.
        ' The video tag imported after them gets first + 3, so data tags and video tags take their
        ' IDs from one count.
        Assert.Equal({first + 1, first + 2}, imported.Select(Function(t) t.MatchID))
        Assert.Equal(first + 3, GlobalMatch.Quarter(4).VideoTags.Single().MatchID)
        ' The list holds the live tag in quarter 1 as well as the two tags imported into quarter
        ' 3, so it spans quarters.
        Assert.Equal(3, form.DataTagListView.Items.Count)
        Assert.Equal(1, form.VideoTagListView.Items.Count)
        Assert.False(form.DataTagExportButton.Enabled)
        Assert.False(form.VideoTagExportButton.Enabled)

        ' A quoted name keeps its comma; a row that cannot be read is reported, not called imported.
        form.MainTabControl.SelectedTab = form.DataTagTabPage
        ' The doubled quotes in the VB literal write one quote each, so the CSV field is "Kick,
        ' left foot".
        ChooseFile(TagFile("2,""Kick, left foot"",5,6,1,1"))
        form.DataTagImportButton.PerformClick()
        Assert.Equal("Kick, left foot", GlobalMatch.Quarter(2).DataTags.Single().Name)
        ' A row with only two of the six fields.
        ChooseFile(TagFile("2,Kick"))
        form.DataTagImportButton.PerformClick()
        Assert.Contains(Answered, Function(text) text.Contains("Unable to import selected DataTag CSV."))
        Assert.Equal(2, Answered.Where(Function(text) text.EndsWith("DataTag CSV imported successfully.")).Count())
    End Sub

    ''' <summary>Stats as FootyStat records them: a home player's stat, a home goal, an away stat and a kick-in.</summary>
    Private Shared Sub RecordStats()
        ' Stats 1 and 3 are in Midfield; stat 2 is a goal in the home 50; stat 4 is a neutral
        ' kick-in with player -3. StatID 5 is the next free ID.
        Dim stats As List(Of MatchStat) = GlobalMatch.Quarter(1).Stats
        stats.Add(New MatchStat With {.MatchID = 1, .ID = 1, .Name = GlobalMatch.StatCollection(1).Name, .Type = "Statistic", .StartTime = 2, .EndTime = 2, .Zone = "Midfield", .Region = "Field", .Team = "Home", .Player = 0, .PreBuffer = 1, .PostBuffer = 1})
        stats.Add(New MatchStat With {.MatchID = 2, .ID = 0, .Name = "Goal", .Type = "Score", .StartTime = 6, .EndTime = 6, .Zone = GlobalMatch.HomeTeam.Name & " 50", .Region = "Field", .Team = "Home", .Player = 99, .PreBuffer = 1, .PostBuffer = 1})
        stats.Add(New MatchStat With {.MatchID = 3, .ID = 2, .Name = GlobalMatch.StatCollection(2).Name, .Type = "Statistic", .StartTime = 8, .EndTime = 8, .Zone = "Midfield", .Region = "Field", .Team = "Away", .Player = 99, .PreBuffer = 1, .PostBuffer = 1})
        stats.Add(New MatchStat With {.MatchID = 4, .ID = 4, .Name = GlobalMatch.HomeTeam.Name & " Kick In", .Type = "Stoppage", .StartTime = 9, .EndTime = 9, .Zone = GlobalMatch.AwayTeam.Name & " 50", .Region = GlobalMatch.HomeTeam.Name & " Kick In", .Team = "Neutral", .Player = -3, .PreBuffer = 1, .PostBuffer = 1})
        GlobalMatch.StatID = 5
    End Sub

    <Fact>
    Public Sub StatisticsAreFilteredAndDraggedIntoTheCustomList()
        Dim form As MatchForm = OpenFootyEdit()
        RecordStats()
        ' Closing saves the match with these stats, and the form is reopened on the match read
        ' back from its file.
        form.Close()
        GlobalMatch = SavedMatch()
        ShowMatchForm(False)
        Choose("FootyEdit")
        form = Forms.LanmeRel_FootyEdit_MatchForm

        ' Each item's Tag holds the stat's MatchID.
        Dim shown = Function() form.StatisticsListView.Items.Cast(Of ListViewItem).Select(Function(item) CInt(item.Tag)).ToArray()
        Assert.Equal({1, 2, 3, 4}, shown())
        Dim home As TreeNode = form.StatisticsFilterTreeView.Nodes(0)
        ' Unchecking the first filter node hides the Home stats 1 and 2.
        home.Checked = False
        Assert.Equal({3, 4}, shown())
        home.Checked = True
        ' Unchecking this child hides only the kick-in, stat 4.
        form.StatisticsFilterTreeView.Nodes(2).Nodes(3).Checked = False
        Assert.Equal({1, 2, 3}, shown())
        ' The Midfield button toggles. The first click hides the Midfield stats 1 and 3, leaving
        ' 2, and the second brings them back.
        form.ZoneMidfieldButton.PerformClick()
        Assert.Equal({2}, shown())
        form.ZoneMidfieldButton.PerformClick()

        ' Rows 2, 0 and 2 are stats 3, 1 and 3 again. The repeated drop adds nothing, leaving {3,
        ' 1}.
        For Each row As Integer In {2, 0, 2}
            Dim data As New DataObject(form.StatisticsListView.Items(row))
            Raise(form.FootyStatCustomListView, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Next
        Assert.Equal({3, 1}, GlobalMatch.CustomStatList.Select(Function(stat) stat.MatchID))
        Assert.Equal(2, form.FootyStatCustomListView.Items.Count)
        form.FootyStatCustomListView.Items(0).Selected = True
        ' The Delete key removes the selected stat, 3.
        Raise(form.FootyStatCustomListView, "OnKeyUp", New KeyEventArgs(Keys.Delete))
        Assert.Equal({1}, GlobalMatch.CustomStatList.Select(Function(stat) stat.MatchID))
        Assert.Equal(1, CInt(form.FootyStatCustomListView.Items.Cast(Of ListViewItem).Single().Tag))

        ' Both lists compile their checked rows.
        GlobalMatch.Quarter(1).VideoLocation = MakeVideo(12)
        ChooseFile(Path.Combine(LocalAppData, "Statistics.mp4"))
        Dim processing As ProcessingForm = Forms.ProcessingForm
        form.StatisticsCompileButton.PerformClick()
        ' Stat 1 at 2 seconds with 1-second buffers covers 1–3 seconds, or frames 23–69 at 23 a
        ' second. Stat 2 (5–7 seconds) meets stat 3 (7–9 seconds), and together they form one cut,
        ' 115–207. Stat 4 is still filtered out.
        Assert.Equal("Trim(23, 69) ++ Trim(115, 207)", processing.QuarterList(0).ActionString)
        Pump(300)
        ChooseFile(Path.Combine(LocalAppData, "Custom.mp4"))
        processing = Forms.ProcessingForm
        form.FootyStatCustomCompileButton.PerformClick()
        ' Only stat 1 is left in the custom list, which gives 23–69.
        Assert.Equal("Trim(23, 69)", processing.QuarterList(0).ActionString)
        Assert.True(IO.File.Exists(Path.Combine(LocalAppData, "Custom.mp4")))
    End Sub

    <Fact>
    Public Sub ClipPreviewPlaysTheMomentWithItsBuffers()
        Dim form As MatchForm = OpenFootyEdit()
        form.MainTabControl.SelectedTab = form.DataTagTabPage
        GlobalMatch.Quarter(1).VideoLocation = MakeVideo(4)
        ' Tag 120–130 with 5-second buffers in a quarter that starts 30 seconds in: 30 + 120 − 5 =
        ' 145 and 30 + 130 + 5 = 165. Playback starts at 145.
        GlobalMatch.Quarter(1).VideoStartTime = 30
        ChooseFile(TagFile("1,Goal,120,130,5,5"))
        form.DataTagImportButton.PerformClick()

        Dim shown As Integer() = Nothing
        Dim url As String = Nothing
        OnDialog(Of VideoPreviewForm)(Sub(preview)
                                          shown = {preview.StartTime, preview.EndTime, CInt(preview.MainMediaPlayer.Ctlcontrols.currentPosition)}
                                          url = preview.MainMediaPlayer.URL
                                          preview.Close()
                                      End Sub)
        form.DataTagListView.Items(0).Selected = True
        ' A double-click on the selected tag opens the preview.
        Raise(form.DataTagListView, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal({145, 165, 145}, shown)
        Assert.Equal(GlobalMatch.Quarter(1).VideoLocation, url)
    End Sub

    <Fact>
    Public Sub CompileCutsTheCheckedMomentsOfEachQuarterIntoOneVideo()
        Dim form As MatchForm = OpenFootyEdit()
        form.MainTabControl.SelectedTab = form.DataTagTabPage
        GlobalMatch.Quarter(1).VideoLocation = MakeVideo(8)
        GlobalMatch.Quarter(1).VideoStartTime = 1
        GlobalMatch.Quarter(2).VideoLocation = MakeVideo(8)
        ' Quarter 1 starts 1 second in. Goal (1–3 seconds) and Mark (2–4 seconds) shift to 2–4 and
        ' 3–5 seconds and merge into 2–5 seconds, or frames 46–115. Quarter 2's Goal at 5 with
        ' buffers 1 and 2 covers 4–7 seconds, or frames 92–161.
        ChooseFile(TagFile("1,Goal,2,2,1,1", "1,Mark,3,3,1,1", "2,Goal,5,5,1,2"))
        form.DataTagImportButton.PerformClick()

        Dim output As String = Path.Combine(LocalAppData, "Highlights.mp4")
        ChooseFile(output)
        Dim processing As ProcessingForm = Forms.ProcessingForm
        form.DataTagCompileButton.PerformClick()

        ' Frames at 23 a second from the quarter's start in its video, buffers included; the two
        ' overlapping quarter 1 tags make one moment.
        Assert.Equal("Trim(46, 115)", processing.QuarterList(0).ActionString)
        Assert.Equal("Trim(92, 161)", processing.QuarterList(1).ActionString)
        ' Trim keeps both end frames, so each cut is 70 frames: 140 frames in all, compared with
        ' 140/23 seconds to one decimal place.
        Assert.Equal(140 / 23, Duration(output), 1)
    End Sub

    <Fact>
    Public Sub MergeJoinsTheChosenFiles()
        Dim form As MatchForm = OpenFootyEdit()
        Dim files As String() = {MakeVideo(2), MakeVideo(3), MakeVideo(4)}
        Dim output As String = Path.Combine(LocalAppData, "Merged.mp4")
        OnDialog(Of VideoMergeForm)(Sub(merge)
                                        merge.File1BrowseButton.PerformClick()
                                        merge.File2BrowseButton.PerformClick()
                                        ' File 3 is left empty. Only the three chosen files are
                                        ' joined, 2 + 3 + 4 = 9 seconds.
                                        merge.File4BrowseButton.PerformClick()
                                        merge.OkButton.PerformClick()
                                    End Sub)
        ' The three inputs are chosen in the order of the browse clicks, followed by the output
        ' name.
        For Each file In files.Concat({output})
            ChooseFile(file)
        Next
        form.VideoMergeMenuItem.PerformClick()

        Assert.Contains(Answered, Function(text) text.Contains("created successfully"))
        Assert.Equal(9, Duration(output), 0)
    End Sub

    <Fact>
    Public Sub CloseSavesTheMatchAndSettingsAndReturnsToTheMatchList()
        Dim form As MatchForm = OpenFootyEdit()
        Click(form, "DataTagStartQuarterButton")
        Tag(form, "Tackle")
        GlobalSettings.FootyEdit.VideoTagPostBuffer = 9
        form.Close()

        ' Closing during a running quarter is reported, and the match is saved paused.
        Assert.Contains(Answered, Function(text) text.Contains("A quarter is currently in progress."))
        Assert.True(Forms.MatchListForm.Visible)
        Assert.True(SavedMatch().IsPaused)
        Assert.Equal("Tackle", SavedMatch().Quarter(1).DataTags.Single().Name)
        ' Settings are reloaded from scratch, which shows the changed post-buffer was saved on
        ' closing.
        GlobalSettings = Nothing
        LoadSettings()
        Assert.Equal(9, GlobalSettings.FootyEdit.VideoTagPostBuffer)
        ' After an orderly close, no backup file is left.
        Assert.False(IO.File.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & Global.LanmeRel.My.Resources.MatchFileExtension)))
    End Sub

    <Fact>
    Public Sub CutStartsNoEarlierThanTheQuarterAndOverlappingMomentsKeepTheLaterEnd()
        Dim form As MatchForm = OpenFootyEdit()
        form.MainTabControl.SelectedTab = form.VideoTagTabPage
        GlobalMatch.Quarter(3).VideoLocation = MakeVideo(26)
        ' Early's pre-buffer (1 − 5) would start before the quarter, so the cut starts at the
        ' quarter's start, 2 seconds in: 2–5 seconds, or frames 46–115. Long (9–21 seconds) and
        ' Inside (11–23 seconds) shift to 11–23 and 13–25 seconds; they merge into 253–575,
        ' keeping Inside's later end.
        GlobalMatch.Quarter(3).VideoStartTime = 2
        ' The first pre-buffer reaches back before the quarter's start; the third tag lies inside
        ' the second but its post-buffer ends later.
        ChooseFile(TagFile("3,Early,1,1,5,2", "3,Long,10,20,1,1", "3,Inside,12,14,1,9"))
        form.VideoTagImportButton.PerformClick()
        ChooseFile(Path.Combine(LocalAppData, "Tags.mp4"))
        Dim processing As ProcessingForm = Forms.ProcessingForm
        form.VideoTagCompileButton.PerformClick()

        Assert.Equal("Trim(46, 115) ++ Trim(253, 575)", processing.QuarterList(2).ActionString)
        Assert.True(IO.File.Exists(Path.Combine(LocalAppData, "Tags.mp4")))
    End Sub

    <Fact>
    Public Sub FailedMergeIsReportedAndTheOldFileNotPassedOff()
        Dim form As MatchForm = OpenFootyEdit()
        ' The output name is an existing video, so a failed merge must not report it as created.
        Dim output As String = MakeVideo(1)
        OnDialog(Of VideoMergeForm)(Sub(merge)
                                        merge.File1BrowseButton.PerformClick()
                                        merge.File2BrowseButton.PerformClick()
                                        merge.OkButton.PerformClick()
                                        ' The form is cancelled after the failed OK so that it
                                        ' closes.
                                        merge.Cancel_Button.PerformClick()
                                    End Sub)
        ChooseFile(MakeVideo(2))
        ' The second input has no audio stream, unlike the first, and the merge fails.
        ChooseFile(MakeVideo(2, silent:=True))
        ChooseFile(output)
        form.VideoMergeMenuItem.PerformClick()

        Assert.Contains(Answered, Function(text) text.Contains("Error: Unable to merge the video files"))
        Assert.DoesNotContain(Answered, Function(text) text.Contains("created successfully"))
    End Sub

    <Fact>
    Public Sub BackupIsWrittenEveryThirtySeconds()
        Dim form As MatchForm = OpenFootyEdit()
        Click(form, "DataTagStartQuarterButton")
        ' The timer is stopped so the test drives each tick itself.
        form.DataTagMatchTimer.Stop()
        Dim backup As String = Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & Global.LanmeRel.My.Resources.MatchFileExtension)
        ' Over 32 ticks, a backup exists after the 1st and the 31st only (tick Mod 30 = 0). The
        ' file is deleted before each tick, so each check sees only that tick's write.
        For tick As Integer = 0 To 31
            IO.File.Delete(backup)
            Handle(form, "DataTagMatchTimer_Tick", {form.DataTagMatchTimer, EventArgs.Empty})
            Assert.Equal(tick Mod 30 = 0, IO.File.Exists(backup))
        Next
        ' Each tick advanced the match clock by one second.
        Assert.Equal(32, GlobalMatch.CurrentTime)
    End Sub

End Class


''' <summary>
''' The Match List jobs, from the program's start on its 14-day trial: new match, open, import,
''' delete, sort, league import, list management, player settings, licence and admin menus, log
''' export, update check, mail queue and scoreboard. Local servers (Debian's python3 http.server
''' and aiosmtpd) stand for the update and mail hosts, on this machine only.
''' </summary>
Public Class MatchListJobTests
    Inherits ProgramTest

    ''' <summary>
    ''' Paths queued by AnswerFile. FileTick takes them first in, first out, one per visible file or
    ''' folder dialog on each pass, so the order of AnswerFile calls must match the order in which
    ''' the program opens its dialogs.
    ''' </summary>
    Private ReadOnly _files As New Queue(Of String)
    ''' <summary>
    ''' Every python3 process started by StartServer is kept here so that Dispose can end it when
    ''' the test ends.
    ''' </summary>
    Private ReadOnly _servers As New List(Of Process)
    ''' <summary>
    ''' This is the setting's value when the class is constructed. StartSmtpSink overwrites the
    ''' setting, so Dispose writes this value back.
    ''' </summary>
    Private ReadOnly _smtpPort As Integer = LanmeRel.My.MySettings.Default.SmtpPort
    ''' <summary>
    ''' This is kept for the same reason as the SMTP port: the update test points this setting at a
    ''' local server, and Dispose puts the saved value back.
    ''' </summary>
    Private ReadOnly _updatePath As String = LanmeRel.My.MySettings.Default.UpdateServerPath
    ''' <summary>
    ''' This folder sits under LocalAppData, in "User". The servers run with it as their working
    ''' directory, so http.server serves files written here and the relative "Mail" folder of the
    ''' SMTP sink is created here.
    ''' </summary>
    Private ReadOnly _folder As String = Directory.CreateDirectory(Path.Combine(LocalAppData, "User")).FullName
    ''' <summary>
    ''' A Tick handler and an Interval mark this as a Windows Forms timer, so it ticks on the UI
    ''' thread. Its ticks also run while a PerformClick is blocked inside a modal dialog's message
    ''' loop, and that is how queued paths reach dialogs opened mid-click.
    ''' </summary>
    Private WithEvents _fileTimer As New Timer With {.Interval = 50}

    Public Sub New()
        ' The timer starts in the constructor, so a dialog raised by any step of any test can be
        ' answered.
        _fileTimer.Start()
    End Sub

    Public Overrides Sub Dispose()
        ' The timer stops first, so no tick reaches forms or dialogs while teardown runs.
        _fileTimer.Stop()
        For Each server In _servers
            ' Each server is killed and then awaited, so its port and its files in the working
            ' folder are released before the next test.
            server.Kill()
            server.WaitForExit()
        Next
        ' Settings are shared by every test, so the two values changed by StartSmtpSink and the
        ' update test are written back here.
        LanmeRel.My.MySettings.Default("SmtpPort") = _smtpPort
        LanmeRel.My.MySettings.Default("UpdateServerPath") = _updatePath
        ' The admin tests can leave SuperAdminMode switched on, and it is global, so it is cleared
        ' before the base teardown.
        SuperAdminMode = False
        MyBase.Dispose()
    End Sub

#Region "Helpers"

    Private Shared ReadOnly Property Forms As LanmeRel.My.MyProject.MyForms
        Get
            ' This shortens the paths to the program's default form instances used throughout.
            Return LanmeRel.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The next file and folder dialogs get these paths typed in and confirmed.</summary>
    Private Sub AnswerFile(ParamArray paths() As String)
        ' Paths keep their given order. For example, AnswerFile(first, third) makes the next
        ' dialog get first and the one after it get third.
        For Each file In paths
            _files.Enqueue(file)
        Next
    End Sub

    Private Sub FileTick(sender As Object, e As EventArgs) Handles _fileTimer.Tick
        ' OpenForms is copied to a list first, because confirming a dialog can close forms while
        ' the loop is still running.
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Reflection reads the private "owner" field with the Members flags. A form without
            ' that field gives Nothing through the ?. operator, and TryCast also gives Nothing
            ' when the value is not a CommonDialog, so only dialog host forms go further.
            Dim dialog = TryCast(form.GetType().GetField("owner", Members)?.GetValue(form), CommonDialog)
            ' A dialog is answered only once it is visible and only if a path is waiting.
            ' Otherwise nothing is dequeued, and the path stays for a later dialog.
            If TypeOf dialog Is FileDialog AndAlso _files.Count > 0 AndAlso form.Visible Then
                ' File dialogs hand the host form and the next path to ConfirmFile.
                ConfirmFile(form, _files.Dequeue())
            ElseIf TypeOf dialog Is FolderBrowserDialog AndAlso _files.Count > 0 AndAlso form.Visible Then
                ' Folder dialogs take the path straight into SelectedPath. Their private okButton
                ' is then clicked, just as a user would confirm the choice.
                CType(dialog, FolderBrowserDialog).SelectedPath = _files.Dequeue()
                GetType(FolderBrowserDialog).GetField("okButton", Members).GetValue(dialog).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Starts one of Debian's python3 servers on a free port of 127.0.0.1; it stops with the test.</summary>
    Private Function StartServer(arguments As String) As Integer
        ' Binding to port 0 lets the operating system choose a free port. The listener is stopped
        ' right away so the python3 server can bind to that number instead.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        ' The port replaces {0} in the arguments. The working directory is _folder, which decides
        ' where the servers read and write their files.
        _servers.Add(Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format(arguments, port)) With {.WorkingDirectory = _folder, .UseShellExecute = False, .RedirectStandardError = True}))
        ' The loop polls for up to 10 seconds until the server accepts a TCP connection.
        Dim until As Date = Now.AddSeconds(10)
        Do
            Try
                ' A successful connection means the server is listening, so its port is returned.
                ' The Using block still closes the probe connection.
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                    Return port
                End Using
            Catch ex As Net.Sockets.SocketException
                ' A refused connection means the server is not up yet, so the loop waits 100 ms
                ' and tries again.
                Threading.Thread.Sleep(100)
            End Try
        Loop While Now < until
        ' If the server never listens within 10 seconds, the arguments go into the timeout
        ' message.
        Throw New TimeoutException(arguments)
    End Function

    ''' <summary>Starts the SMTP sink and points the SMTP setting at it; returns its mail folder.</summary>
    Private Function StartSmtpSink() As String
        ' This is the same folder the aiosmtpd Mailbox handler is given as "Mail", resolved
        ' against _folder, its working directory.
        Dim mailbox As String = Path.Combine(_folder, "Mail")
        ' The sink's port becomes the program's SmtpPort setting, so any mail the program sends
        ' from now on reaches the sink on 127.0.0.1.
        LanmeRel.My.MySettings.Default("SmtpPort") = StartServer("-m aiosmtpd -n -l 127.0.0.1:{0} -c aiosmtpd.handlers.Mailbox Mail")
        Return mailbox
    End Function

    ''' <summary>Waits for the mails in the sink's folder until one has the subject.</summary>
    Private Shared Function WaitForMail(mailbox As String, subject As String) As Boolean
        ' Mail is sent in the background, so the check allows up to 15 seconds.
        Dim until As Date = Now.AddSeconds(15)
        Do
            ' The loop pumps before each look, so the program's mail work and UI messages keep
            ' moving while this waits.
            Pump(100)
            ' The Mailbox handler stores each mail as a file in the Maildir folder "new". A match
            ' is any file whose raw text contains "Subject: " followed by the subject.
            If Directory.Exists(Path.Combine(mailbox, "new")) AndAlso Directory.GetFiles(Path.Combine(mailbox, "new")).Any(Function(mail) IO.File.ReadAllText(mail).Contains("Subject: " & subject)) Then Return True
        Loop While Now < until
        Return False
    End Function

    ''' <summary>The list of the Match List's selected year tab.</summary>
    Private Shared Function MatchList() As ListView
        ' The first control of the selected year tab is taken to be that year's list.
        Return Member(Of Object)(Forms.MatchListForm, "MatchTabControl").SelectedTab.Controls(0)
    End Function

    Private Shared Function Rows() As String()
        ' Each row is read as sub-item 2, a space, then sub-item 3, for example "6 Adelaide vs.
        ' Carlton". The sort test splits on the first space to get the round alone.
        Return MatchList().Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(2).Text & " " & row.SubItems(3).Text).ToArray()
    End Function

    ''' <summary>
    ''' Creates a match through New, NewMatchForm and SelectPlayersForm, as a user does: the first 22
    ''' players of the home squad unless another pick is given. Returns the match file.
    ''' </summary>
    Private Function CreateMatch(round As String, Optional home As String = "Adelaide", Optional day As Date = Nothing, Optional pick As Action(Of Form) = Nothing, Optional details As Action(Of Form) = Nothing) As String
        ' The Match List is shown first so that its New button can be clicked.
        Forms.MatchListForm.Show()
        Member(Of Object)(Forms.MatchListForm, "NewButton").PerformClick()
        Dim form As Form = Forms.NewMatchForm
        Member(Of Object)(form, "LeagueComboBox").SelectedItem = "AFL"
        Member(Of Object)(form, "HomeComboBox").SelectedItem = home
        Member(Of Object)(form, "AwayComboBox").SelectedItem = "Carlton"
        Member(Of Object)(form, "VenueComboBox").SelectedIndex = 0
        ' Date's default value means the form's own date is kept. Any other date goes into
        ' DateComboBox, and the match is then filed under that year.
        If day <> Nothing Then Member(Of Object)(form, "DateComboBox").Value = day
        ' The optional details step can tick extra options after the teams and venue are set but
        ' before the round is typed.
        details?.Invoke(form)
        ' OK must still be disabled here, because the round is blank.
        Assert.False(Member(Of Object)(form, "OkButton").Enabled)
        Member(Of Object)(form, "RoundTextBox").Text = round
        Member(Of Object)(form, "OkButton").PerformClick()
        form = Forms.SelectPlayersForm
        If pick Is Nothing Then
            ' Indexes 0 to 21 tick 22 players, the first 22 rows of the home list.
            For i As Integer = 0 To 21
                Member(Of Object)(form, "HomeListView").Items(i).Checked = True
            Next
        Else
            pick(form)
        End If
        Member(Of Object)(form, "OkButton").PerformClick()
        ' A short pump lets the form change that follows OK finish before GlobalMatch is read.
        Pump(50)
        ' The file path is rebuilt from GlobalMatch. For example, Round 4 gives
        ' MatchFileDirectory/<year>/AFL - Round 4 - Adelaide vs Carlton.lrm.
        Return Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year, GlobalMatch.Title & ".lrm")
    End Function

    ''' <summary>Creates a match and goes back to the Match List by closing the product selector.</summary>
    Private Function CreateMatchAndReturn(round As String, Optional home As String = "Adelaide", Optional day As Date = Nothing, Optional pick As Action(Of Form) = Nothing) As String
        Dim file As String = CreateMatch(round, home, day, pick)
        ' Closing the product selector is what brings the Match List back. The pump then lets it
        ' reappear.
        MatchSelectorFormThread.Close()
        Pump(50)
        Return file
    End Function

#End Region

#Region "Start, new, open, import, delete, sort"

    <Fact>
    Public Sub StartShowsMatchListAndSendsNewInstallationMailToLocalSink()
        ' The sink must be running before the splash screen starts the program, so the first-run
        ' mail reaches it.
        Dim mailbox As String = StartSmtpSink()
        Dim splash As New SplashScreenForm
        splash.Show()
        ' The test pumps until the start sequence has opened the Match List.
        PumpUntil(Function() Application.OpenForms("MatchListForm") IsNot Nothing)

        ' With no matches at all, the selected tab is still the current year and the count reads
        ' 0.
        Assert.Equal(Now.Year.ToString, Member(Of Object)(Forms.MatchListForm, "MatchTabControl").SelectedTab.Text)
        Assert.Equal("Total Matches: 0", Member(Of Object)(Forms.MatchListForm, "MatchCountLabel").Text)
        Assert.True(WaitForMail(mailbox, "LanmeRel - New Installation"))
        ' Waiting for MailWorker to go idle and then finding MailQueue empty shows the mail was
        ' delivered rather than left in the queue.
        PumpUntil(Function() Not MailWorker.IsBusy)
        Assert.Empty(GlobalSettings.MailQueue)
    End Sub

    <Fact>
    Public Sub NewMatchIsSavedUnderItsYearAndOpensProductSelector()
        ' The substitute and opposition interchange options are ticked before the round is typed.
        Dim file As String = CreateMatch("3", details:=Sub(form)
                                                           Member(Of Object)(form, "SubstituteCheckBox").Checked = True
                                                           Member(Of Object)(form, "RecordOppositionInterchangeCheckBox").Checked = True
                                                       End Sub,
                                              pick:=Sub(form)
                                                        For i As Integer = 0 To 21
                                                            Member(Of Object)(form, "HomeListView").Items(i).Checked = True
                                                            ' Away rows are picked from index 1 to 22, one row
                                                            ' later than home, so the away numbers are expected
                                                            ' to run 2 to 23.
                                                            Member(Of Object)(form, "AwayListView").Items(i + 1).Checked = True
                                                        Next
                                                        ' Sorting by name and back by number keeps the ticks.
                                                        Handle(form, "HomeListView_ColumnClick", {Nothing, New ColumnClickEventArgs(1)})
                                                        ' Sorting by column 1 and then back by column 0 must
                                                        ' leave the ticked players as they were.
                                                        Handle(form, "HomeListView_ColumnClick", {Nothing, New ColumnClickEventArgs(0)})
                                                    End Sub)

        Assert.True(IO.File.Exists(file), file)
        Dim match As Match = LoadMatch(file)
        ' The saved side keeps list order, with numbers 1 to 22 for home.
        Assert.Equal({"1", "22"}, {match.HomeTeam.Players.First().Number, match.HomeTeam.Players.Last().Number})
        Assert.Equal({"2", "23"}, {match.AwayTeam.Players.First().Number, match.AwayTeam.Players.Last().Number})
        ' With 22 picked and the substitute option on, the 18th player (index 17) is on the field,
        ' the 19th (index 18) is on the bench, and the 22nd (index 21) is the substitute.
        Assert.Equal({MatchPlayer.MatchPlayerStatus.Field, MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute}, {match.HomeTeam.Players(17).Status, match.HomeTeam.Players(18).Status, match.HomeTeam.Players(21).Status})
        Assert.NotNull(Application.OpenForms("MatchSelectorForm"))
        ' The trial notice from the program's start is among the answered messages, and no error
        ' message was shown.
        Assert.Contains(Answered, Function(a) a.Contains("trial will expire in 14 days"))
        Assert.DoesNotContain(Answered, Function(a) a.Contains("Error"))
    End Sub

    <Fact>
    Public Sub NewMatchTakesItsSideFromAnEarlierMatch()
        CreateMatchAndReturn("1", pick:=Sub(form)
                                           ' Indexes 8 to 29 give 22 players that are not the
                                           ' default first 22, so the copied side can be told
                                           ' apart from the default one.
                                           For i As Integer = 8 To 29
                                               Member(Of Object)(form, "HomeListView").Items(i).Checked = True
                                           Next
                                       End Sub)
        ' The IDs are kept in order so they can be compared with the second match's side.
        Dim earlier As Integer() = GlobalMatch.HomeTeam.Players.Select(Function(player) player.ID).ToArray()

        CreateMatch("2", pick:=Sub(form)
                                   ' Previous side: the test opens the earlier matches, selects
                                   ' the first one and confirms it.
                                   Member(Of Object)(form, "HomePreviousButton").PerformClick()
                                   Member(Of Object)(form, "HomePreviousListView").Items(0).Selected = True
                                   Member(Of Object)(form, "HomePreviousOkButton").PerformClick()
                               End Sub)

        ' The second match's home side has the same player IDs in the same order as the first
        ' match.
        Assert.Equal(earlier, GlobalMatch.HomeTeam.Players.Select(Function(player) player.ID))
    End Sub

    <Fact>
    Public Sub OpenShowsProductSelectorForSelectedMatch()
        CreateMatchAndReturn("4")
        ' GlobalMatch is cleared so that Open has to load the match again from its file.
        GlobalMatch = Nothing

        MatchList().Items(0).Selected = True
        Member(Of Object)(Forms.MatchListForm, "OpenButton").PerformClick()

        Assert.Equal("AFL - Round 4 - Adelaide vs Carlton", GlobalMatch.Title)
        Assert.NotNull(Application.OpenForms("MatchSelectorForm"))
        ' Opening a match leaves the product selector showing and closes the Match List.
        Assert.Null(Application.OpenForms("MatchListForm"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesMatchFromListAndDisk()
        Dim file As String = CreateMatchAndReturn("5")

        MatchList().Items(0).Selected = True
        Member(Of Object)(Forms.MatchListForm, "DeleteButton").PerformClick()

        ' Delete removes the file, clears the rows and resets the count label to 0.
        Assert.False(IO.File.Exists(file))
        Assert.Empty(Rows())
        Assert.Equal("Total Matches: 0", Member(Of Object)(Forms.MatchListForm, "MatchCountLabel").Text)
    End Sub

    <Fact>
    Public Sub ImportByButtonMenuAndDropAddsEachMatchOnce()
        ' Three matches are made in the current year, one year back and two years back, and each
        ' file is moved out to _folder.
        Dim first As String = Path.Combine(_folder, "first.lrm"), second As String = Path.Combine(_folder, "second.lrm"), third As String = Path.Combine(_folder, "third.lrm")
        IO.File.Move(CreateMatchAndReturn("6"), first)
        IO.File.Move(CreateMatchAndReturn("7", "Geelong", Now.AddYears(-1)), second)
        IO.File.Move(CreateMatchAndReturn("8", "Sydney", Now.AddYears(-2)), third)
        ' Reopening the list after the move must show no rows, because the files are no longer in
        ' the match folder.
        Forms.MatchListForm.Close()
        Forms.MatchListForm.Show()
        Assert.Empty(Rows())

        ' Two paths are queued for the next two ImportButton clicks, which import first and then
        ' third.
        AnswerFile(first, third)
        Member(Of Object)(Forms.MatchListForm, "ImportButton").PerformClick()
        Member(Of Object)(Forms.MatchListForm, "ImportButton").PerformClick()
        ' The year dropped next gets its tab between the two, beside its season.
        Handle(Forms.MatchListForm, "MatchListView_DragDrop", {Nothing, New DragEventArgs(New DataObject(DataFormats.FileDrop, {second}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
        ' first is imported once more through the menu, to provoke the duplicate message.
        AnswerFile(first)
        Member(Of Object)(Forms.MatchListForm, "ImportMatchMenuItem").PerformClick()

        Assert.Equal({"6 Adelaide vs. Carlton"}, Rows())
        ' Only one file is in the current year's folder, so the duplicate was not copied again.
        Assert.Equal(1, Directory.GetFiles(Path.Combine(GlobalSettings.MatchFileDirectory, Now.Year.ToString)).Length)
        ' Tab index 1 is expected to be one year back and index 2 two years back, whatever order
        ' they were imported in.
        Member(Of Object)(Forms.MatchListForm, "MatchTabControl").SelectedIndex = 1
        Assert.Equal((Now.Year - 1).ToString, Member(Of Object)(Forms.MatchListForm, "MatchTabControl").SelectedTab.Text)
        Assert.Equal({"7 Geelong vs. Carlton"}, Rows())
        Member(Of Object)(Forms.MatchListForm, "MatchTabControl").SelectedIndex = 2
        Assert.Equal((Now.Year - 2).ToString, Member(Of Object)(Forms.MatchListForm, "MatchTabControl").SelectedTab.Text)
        Assert.Equal({"8 Sydney vs. Carlton"}, Rows())
        ' The second import of first was refused with this message, and no error was shown.
        Assert.Contains(Answered, Function(a) a.EndsWith("Match already exists in the list."))
        Assert.DoesNotContain(Answered, Function(a) a.Contains("Error"))
    End Sub

    <Fact>
    Public Sub ExportIsRefusedOnTrial()
        CreateMatchAndReturn("8")

        ' With a row selected, Open is enabled, while Export stays disabled on the trial.
        MatchList().Items(0).Selected = True

        Assert.True(Member(Of Object)(Forms.MatchListForm, "OpenButton").Enabled)
        Assert.False(Member(Of Object)(Forms.MatchListForm, "ExportButton").Enabled)
    End Sub

    <Fact>
    Public Sub SortByRoundOrdersFinalsAfterNumberedRoundsAndIsKeptInSettings()
        ' Rounds are created in a mixed order: SF, 10, P1, 2.
        For Each round In {"SF", "10", "P1", "2"}
            CreateMatchAndReturn(round)
        Next

        ' The first click on column 2 gives the order SF, 10, 2, P1.
        Handle(Forms.MatchListForm, "MatchListView_ColumnClick", {Nothing, New ColumnClickEventArgs(2)})
        Dim descending As String() = Rows()
        ' The list is reopened to check that the sort survives through the settings.
        Forms.MatchListForm.Close()
        Forms.MatchListForm.Show()
        Dim reopened As String() = Rows()
        ' A second click on the same column reverses the order to P1, 2, 10, SF.
        Handle(Forms.MatchListForm, "MatchListView_ColumnClick", {Nothing, New ColumnClickEventArgs(2)})

        Assert.Equal({"SF", "10", "2", "P1"}, descending.Select(Function(row) row.Split(" "c)(0)))
        Assert.Equal(descending, reopened)
        Assert.Equal({"P1", "2", "10", "SF"}, Rows().Select(Function(row) row.Split(" "c)(0)))
        ' The sorted column's index, 2, is kept in GlobalSettings.
        Assert.Equal(2, GlobalSettings.MatchListSortProperty)
    End Sub

#End Region

#Region "Leagues, list management, player settings"

    <Fact>
    Public Sub CreatedLeagueFileIsImportedUnderItsNameAfterAskingToOverwrite()
        Dim file As String = Path.Combine(_folder, "hills.dat")
        Forms.MatchListForm.Show()
        ' The admin word is typed first, so the admin menu with Create League can be used.
        TypeAdminWord("dxadmin")
        Member(Of Object)(Forms.MatchListForm, "AdminCreateLeagueMenuItem").PerformClick()
        Dim form As Form = Forms.CreateLeagueForm
        Member(Of Object)(form, "NameTextBox").Text = "Hills FL"
        ' The team names are separated by LF only and end with one, yet exactly two teams, North
        ' and South, are expected.
        Member(Of Object)(form, "TeamsTextBox").Text = "North" & vbLf & "South" & vbLf ' as typed under Mono
        Member(Of Object)(form, "VenuesTextBox").Text = "Oval"
        ' This path answers the save dialog opened by Create.
        AnswerFile(file)
        Member(Of Object)(form, "CreateButton").PerformClick()
        form.Close()

        ' Each ImportLeagueMenuItem click takes one of these two paths.
        AnswerFile(file, file)
        Member(Of Object)(Forms.MatchListForm, "ImportLeagueMenuItem").PerformClick()
        ' The second import meets an existing Hills FL file and asks before overwriting. This
        ' answer cancels it, so the success message appears only once.
        Answer(DialogResult.Cancel)
        Member(Of Object)(Forms.MatchListForm, "ImportLeagueMenuItem").PerformClick()

        ' The league is loaded by its name, "Hills FL", not by the file name hills.dat.
        Dim league As League = LoadLeague("Hills FL")
        Assert.Equal({"North", "South"}, league.Teams.Select(Function(team) team.Name))
        Assert.Equal({"Oval"}, league.Venues)
        Assert.Equal(1, Answered.Where(Function(a) a.Contains("The Hills FL league file was imported successfully.")).Count())
        Assert.Contains(Answered, Function(a) a.Contains("This will overwrite the Hills FL league file."))
    End Sub

    <Fact>
    Public Sub ListManagementChangesAreSavedAndReplayedOnNewerBundledLeague()
        ' List Management of Adelaide, with a new player "<first> Player" created there.
        Dim create = Function(first As String, number As String) As Form
                         Forms.MatchListForm.Show()
                         Member(Of Object)(Forms.MatchListForm, "ListManagementMenuItem").PerformClick()
                         Dim manage As Form = Forms.ListManagementForm
                         Member(Of Object)(manage, "SelectTeamLeagueComboBox").SelectedItem = "AFL"
                         Member(Of Object)(manage, "SelectTeamTeamComboBox").SelectedItem = "Adelaide"
                         Member(Of Object)(manage, "SelectTeamOkButton").PerformClick()
                         Member(Of Object)(manage, "ManageTypeCreateNewButton").PerformClick()
                         Member(Of Object)(manage, "CreateNewFirstNameTextBox").Text = first
                         Member(Of Object)(manage, "CreateNewLastNameTextBox").Text = "Player"
                         Member(Of Object)(manage, "CreateNewNumberTextBox").Text = number
                         ' Setting Text raises no key events, so the KeyUp handler is called
                         ' directly, as it would be after a key press.
                         Handle(manage, "CreateNewLastNameTextBox_KeyUp", {Nothing, New KeyEventArgs(Keys.R)})
                         Member(Of Object)(manage, "CreateNewOkButton").PerformClick()
                         Return manage
                     End Function
        ' The new player is "New Player" with no number.
        Dim form As Form = create("New", "")
        Member(Of Object)(form, "ManageTypeEditExistingButton").PerformClick()
        ' The combo lists players as "last, first". "Player, New" is the new player, and "1,
        ' Player" is the player with last name 1, shown elsewhere as "Player 1".
        Member(Of Object)(form, "EditExistingPlayerComboBox").SelectedItem = "Player, New"
        Member(Of Object)(form, "EditExistingFirstNameTextBox").Text = "Renamed"
        Member(Of Object)(form, "EditExistingOkButton").PerformClick()
        Member(Of Object)(form, "ManageTypeEditExistingButton").PerformClick()
        Member(Of Object)(form, "EditExistingPlayerComboBox").SelectedItem = "1, Player"
        Member(Of Object)(form, "EditExistingDeleteButton").PerformClick()
        Member(Of Object)(form, "OkButton").PerformClick()

        Dim names = Function() LoadLeague("AFL").Teams.Single(Function(team) team.Name = "Adelaide").Players.Select(Function(player) player.ToString())
        ' Each change is recorded in the AFL league's Updates in order: the addition, the rename
        ' and the removal.
        Assert.Equal({"Addition", "Update", "Removal"}, LoadLeague("AFL").Updates.Select(Function(update) update.Type.ToString()))
        Assert.Contains("Renamed Player", names())
        Assert.DoesNotContain("Player 1", names())
        Assert.NotNull(Application.OpenForms("MatchListForm"))

        ' The same file as an older version: the next start installs the bundled league again and
        ' replays the changes on it.
        Dim league As League = LoadLeague("AFL")
        ' Version 1 makes the saved league older than the bundled one, so the next start installs
        ' the bundled league and replays the changes.
        league.Version = 1
        SaveLeague(league)
        ' A splash screen runs the start sequence. The Using block disposes it straight
        ' afterwards.
        Using splash As New SplashScreenForm
            splash.Show()
        End Using

        Assert.True(LoadLeague("AFL").Version > 1)
        Assert.Contains("Renamed Player", names())
        ' "New Player" is absent after the replay, because the rename was applied on top of the
        ' addition.
        Assert.DoesNotContain("New Player", names())
        Assert.DoesNotContain("Player 1", names())

        ' Of two players with one name, the second in the list is the second one loaded.
        form = create("Renamed", "7")
        Member(Of Object)(form, "ManageTypeEditExistingButton").PerformClick()
        Dim players As ComboBox = Member(Of ComboBox)(form, "EditExistingPlayerComboBox"), loaded As New List(Of String)
        ' The test takes the first entry with that name and the entry just after it.
        For Each index In {players.Items.IndexOf("Player, Renamed"), players.Items.IndexOf("Player, Renamed") + 1}
            players.SelectedIndex = index
            loaded.Add(Member(Of TextBox)(form, "EditExistingIDTextBox").Text)
        Next
        ' The IDs shown, in list order, must equal the IDs of the same-named players in the
        ' league's order.
        Assert.Equal(LoadLeague("AFL").Teams.Single(Function(team) team.Name = "Adelaide").Players.Where(Function(player) player.ToString() = "Renamed Player").Select(Function(player) CStr(player.ID)), loaded)
    End Sub

    <Fact>
    Public Sub PlayerSettingsAreSavedAndImported()
        Dim copy As String = Path.Combine(_folder, "players.dat")
        ' Player 1 of Adelaide gets a rotation colour, alerts turned off and a warning time of
        ' 20:30.
        Dim manage = Sub(colour As String)
                         Member(Of Object)(Forms.MatchListForm, "PlayerSettingsMenuItem").PerformClick()
                         Dim form As Form = Forms.PlayerSettingsForm
                         Member(Of Object)(form, "SelectPlayerLeagueComboBox").SelectedItem = "AFL"
                         Member(Of Object)(form, "SelectPlayerTeamComboBox").SelectedItem = "Adelaide"
                         Member(Of Object)(form, "SelectPlayerPlayerComboBox").SelectedItem = "1, Player"
                         Member(Of Object)(form, "SelectPlayerOkButton").PerformClick()
                         Member(Of Object)(form, "ManageTypeMatchSettingsButton").PerformClick()
                         Member(Of Object)(form, "MatchSettingsRotationComboBox").Text = colour
                         Member(Of Object)(form, "MatchSettingsAlertsNoRadioButton").Checked = True
                         Member(Of Object)(form, "MatchSettingOkButton").PerformClick()
                         Member(Of Object)(form, "ManageTypeMatchAlertButton").PerformClick()
                         Member(Of Object)(form, "MatchAlertMinutesWarningTextBox").Text = "20:30"
                         Member(Of Object)(form, "MatchAlertOkButton").PerformClick()
                         ' Export is disabled on the trial.
                         Assert.False(Member(Of Object)(form, "ExportMenuItem").Enabled)
                     End Sub
        Forms.MatchListForm.Show()
        manage("Green")
        ' OK saves the settings made with "Green", and that file is copied before they are changed
        ' to "Pink".
        Member(Of Object)(Forms.PlayerSettingsForm, "OkButton").PerformClick()
        IO.File.Copy(Path.Combine(DataFileDirectory, "Players.dat"), copy)
        manage("Pink")
        AnswerFile(copy)
        ' Importing the copy should bring back the "Green" settings over the "Pink" ones.
        Member(Of Object)(Forms.PlayerSettingsForm, "ImportMenuItem").PerformClick()
        Member(Of Object)(Forms.PlayerSettingsForm, "OkButton").PerformClick()

        ' The settings are cleared and reloaded so the checks read what was saved to disk.
        PlayerSettings = Nothing
        LoadPlayerSettings()
        Dim id As Integer = LoadLeague("AFL").Teams.Single(Function(team) team.Name = "Adelaide").Players.Single(Function(player) player.LastName = "1").ID
        Assert.Equal(id, PlayerSettings.Single().ID)
        ' The colour typed as "Green" is stored as LawnGreen.
        Assert.Equal(Drawing.Color.LawnGreen, PlayerSettings.Single().RotationColour)
        Assert.True(PlayerSettings.Single().DisableAlerts)
        ' 20:30 is stored as 1230, that is 20 × 60 + 30.
        Assert.Equal(1230, PlayerSettings.Single().MinutesWarning)
        Assert.Contains(Answered, Function(a) a.EndsWith("Player settings successfully imported."))
    End Sub

#End Region

#Region "Licence, admin, logs, update, scoreboard"

    <Fact>
    Public Sub LicenceMenuShowsTrialAndRefusesExportAndActivation()
        Forms.MatchListForm.Show()
        Member(Of Object)(Forms.MatchListForm, "LicenseDetailsMenuItem").PerformClick()
        Member(Of Object)(Forms.MatchListForm, "LicenseExportMenuItem").PerformClick()

        ' Details reports the trial expiry date with 14 days left.
        Assert.Contains(Answered, Function(a) a.EndsWith(String.Format("Trial will be expire on {0} [14 days].", GlobalCertificate.ExpiryDate)))
        Assert.Contains(Answered, Function(a) a.Contains("LanmeRel is currently not licensed."))
        ' Export, Activate and Deactivate are all hidden while the program is unlicensed.
        For Each item In {"LicenseExportMenuItem", "LicenseActivateMenuItem", "LicenseDeactivateMenuItem"}
            Assert.False(Member(Of Object)(Forms.MatchListForm, item).Available, item)
        Next

        ' A licence that needs activation is refused by the licence server, so no file is written.
        TypeAdminWord("dxadmin")
        Member(Of Object)(Forms.MatchListForm, "AdminCreateLicenseMenuItem").PerformClick()
        Member(Of Object)(Forms.CreateLicenseForm, "LicenseClubNameTextBox").Text = "Hills"
        Member(Of Object)(Forms.CreateLicenseForm, "LicenseTrialCheckBox").Checked = True
        Member(Of Object)(Forms.CreateLicenseForm, "ActivationCheckBox").Checked = True
        ' The save dialog would take this path, but the licence server refuses first, so no file
        ' is written.
        AnswerFile(Path.Combine(_folder, "licence.dat"))
        Member(Of Object)(Forms.CreateLicenseForm, "OkButton").PerformClick()

        Assert.False(IO.File.Exists(Path.Combine(_folder, "licence.dat")))
        Assert.Contains(Answered, Function(a) a.Contains("The license server is not available."))
    End Sub

    <Fact>
    Public Sub CreatedTrialLicenceIsMailedAndImported()
        ' Mail is needed here, so the sink is started and the SMTP setting points at it.
        Dim mailbox As String = StartSmtpSink()
        Dim file As String = Path.Combine(_folder, "licence.dat")
        Forms.MatchListForm.Show()
        TypeAdminWord("dxadmin")
        Member(Of Object)(Forms.MatchListForm, "AdminCreateLicenseMenuItem").PerformClick()
        Member(Of Object)(Forms.CreateLicenseForm, "LicenseClubNameTextBox").Text = "Hills"
        Member(Of Object)(Forms.CreateLicenseForm, "LicenseTrialCheckBox").Checked = True
        AnswerFile(file)
        Member(Of Object)(Forms.CreateLicenseForm, "OkButton").PerformClick()
        ' Creating the licence sends a "License Created" mail.
        Assert.True(WaitForMail(mailbox, "LanmeRel - License Created"))

        ' The same file is then imported through the licence menu.
        AnswerFile(file)
        Member(Of Object)(Forms.MatchListForm, "LicenseImportMenuItem").PerformClick()

        Assert.Equal("Hills", GlobalCertificate.ClubName)
        Assert.True(GlobalCertificate.TrialFlag)
        ' Clearing and reloading the certificate shows the import was saved, not only kept in
        ' memory.
        GlobalCertificate = Nothing
        LoadCertificate()
        Assert.Equal("Hills", GlobalCertificate.ClubName)
        Assert.Contains(Answered, Function(a) a.Contains("The license file was imported successfully."))
        ' The import also sends a "License Updated" mail.
        Assert.True(WaitForMail(mailbox, "LanmeRel - License Updated"))
    End Sub

    ''' <summary>Types a word and Enter in the About box, as Help > About does.</summary>
    Private Shared Sub TypeAdminWord(word As String)
        ' The admin word is only read from the About box.
        Forms.AboutForm.Show()
        Member(Of Object)(Forms.AboutForm, "AdminTextBox").Text = word
        ' The KeyDown handler is called directly with Enter, because setting Text raises no key
        ' events.
        Handle(Forms.AboutForm, "AdminTextBox_KeyDown", {Nothing, New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub AdminWordTogglesAdminModeAndItsMenu()
        Forms.MatchListForm.Show()
        TypeAdminWord("admin")
        ' A wrong word clears the box and leaves the admin menu hidden.
        Assert.Equal("", Member(Of Object)(Forms.AboutForm, "AdminTextBox").Text)
        Assert.False(Member(Of Object)(Forms.MatchListForm, "AdminMenuItem").Available)

        ' The upper-case word is accepted, so the match ignores case. Both admin menus are checked
        ' before the word is typed again.
        TypeAdminWord("DXADMIN")
        Dim shown As Boolean = Member(Of Object)(Forms.MatchListForm, "AdminMenuItem").Available And Member(Of Object)(Forms.MatchListForm, "AdminSettingsMenuItem").Available
        ' Typing the word a second time switches admin mode off again.
        TypeAdminWord("dxadmin")

        Assert.True(shown)
        Assert.False(SuperAdminMode)
        Assert.False(Member(Of Object)(Forms.MatchListForm, "AdminMenuItem").Available)
        ' Exactly two messages appear, showing admin mode on and then off. The wrong word raised
        ' none.
        Assert.Equal({"LanmeRel: Administration Mode: True", "LanmeRel: Administration Mode: False"}, Answered)
    End Sub

    <Fact>
    Public Sub AdminSettingsShowTheSystemCreateLeagueAndTeamFilesAndViewTheLog()
        ' Creating a match first gives today's log a "Match Created" entry for the log viewer.
        CreateMatchAndReturn("9")
        ' The expiry is kept so the test can show that the admin form leaves the licence
        ' unchanged.
        Dim expiry As String = GlobalCertificate.ExpiryDate
        Dim source As String = Directory.CreateDirectory(Path.Combine(_folder, "League")).FullName
        ' League.dat gives the name, a date-like number and three flags. Venues.dat lists one
        ' venue.
        IO.File.WriteAllLines(Path.Combine(source, "League.dat"), {"Hills FL", "20260101", "False", "False", "True"})
        IO.File.WriteAllLines(Path.Combine(source, "Venues.dat"), {"Oval"})
        ' A team file is a flag line, a header line and one line per player with ID, number,
        ' surname and first name.
        IO.File.WriteAllLines(Path.Combine(source, "North.txt"), {"False", "ID,Number,Surname,First", "1001,5,Smith,John", "1002,6,Brown,Bob"})
        ' South has no players and no logo, which should give exactly one "Logo not found"
        ' message.
        IO.File.WriteAllLines(Path.Combine(source, "South.txt"), {"False", "ID,Number,Surname,First"})
        ' North's logo is a 3 × 2 PNG, so its size can be checked after loading.
        Using logo As New Drawing.Bitmap(3, 2)
            logo.Save(Path.Combine(Directory.CreateDirectory(Path.Combine(source, "Logos")).FullName, "North.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        ' The new list has number, surname and first name in mixed case, with no IDs.
        IO.File.WriteAllLines(Path.Combine(_folder, "new.txt"), {"7,SMITH,JOHN", "8,jones,tom"})
        TypeAdminWord("dxadmin")
        Member(Of Object)(Forms.MatchListForm, "AdminSettingsMenuItem").PerformClick()
        Dim form As Form = Forms.AdminForm

        Assert.True(Member(Of Object)(form, "LicenseTrialCheckBox").Checked)
        Assert.Equal(DataFileDirectory, Member(Of Object)(form, "DataFileDirectoryTextBox").Text)
        Assert.NotEmpty(Member(Of Object)(form, "SystemVersionTextBox").Text)

        Member(Of Object)(form, "MainTabControl").SelectedTab = Member(Of Object)(form, "CreateLeagueTabPage")
        ' The folder dialog opened by the directory button takes the source folder.
        AnswerFile(source)
        Member(Of Object)(form, "CreateLeagueDirectoryButton").PerformClick()
        Member(Of Object)(form, "CreateLeagueButton").PerformClick()
        ' Three dialogs in a row take these paths: the old team file, the new list, and the output
        ' file.
        AnswerFile(Path.Combine(source, "North.txt"), Path.Combine(_folder, "new.txt"), Path.Combine(_folder, "team.txt"))
        Member(Of Object)(form, "CreateTeamOldFileButton").PerformClick()
        Member(Of Object)(form, "CreateTeamNewFileButton").PerformClick()
        ' New players are numbered from the ID 2000.
        Member(Of Object)(form, "CreateTeamIDTextBox").Text = "2000"
        Member(Of Object)(form, "CreateTeamButton").PerformClick()
        Member(Of Object)(form, "MainTabControl").SelectedTab = Member(Of Object)(form, "LogViewerTabPage")
        ' Convert before any log is open does nothing.
        Member(Of Object)(form, "LogFileConvertButton").PerformClick()
        ' The log file is named by today's date as yyyyMMdd, an underscore and the machine name,
        ' with .dat added.
        AnswerFile(Path.Combine(DataFileDirectory, "Logs", Format(Now, "yyyyMMdd") & "_" & Environment.MachineName & ".dat"))
        Member(Of Object)(form, "LogFileButton").PerformClick()
        Member(Of Object)(form, "LogListView").Items(0).Selected = True
        Dim logMessage As String = Member(Of Object)(form, "LogMessageTextBox").Text
        Member(Of Object)(form, "OkButton").PerformClick()

        Dim league As League
        ' Create League writes "Hills FL.dat" into the source folder, and the test reads it back
        ' with BinaryFormatter.
        Using stream As New FileStream(Path.Combine(source, "Hills FL.dat"), FileMode.Open)
            league = New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(stream)
        End Using
        Assert.Equal({"John Smith", "Bob Brown"}, league.Teams.Single(Function(team) team.Name = "North").Players.Select(Function(player) player.ToString()))
        Assert.Equal(New Drawing.Size(3, 2), league.Teams.Single(Function(team) team.Name = "North").Logo.Size)
        Assert.Equal({"LanmeRel: Logo not found for South"}, Answered.Where(Function(a) a.Contains("Logo not found")))
        Assert.Contains("LanmeRel: The Hills FL league file was successfully created.", Answered)
        ' John Smith keeps ID 1001 but takes number 7. "jones,tom" becomes 2000,8,Jones,Tom. The
        ' first line keeps "False", and the header line becomes empty.
        Assert.Equal({"False", "", "1001,7,Smith,John", "2000,8,Jones,Tom"}, IO.File.ReadAllLines(Path.Combine(_folder, "team.txt")))
        Assert.StartsWith("Match Created", logMessage)
        Assert.Equal(expiry, GlobalCertificate.ExpiryDate)
        Assert.True(GlobalCertificate.TrialFlag)
        Assert.NotNull(Application.OpenForms("MatchListForm"))
    End Sub

    <Fact>
    Public Sub ViewItemsShowTheProgramsFoldersThroughExplorer()
        ' The README's start puts the Explorer stand-in (stubs/) on the PATH, as tests/run does; a
        ' file manager that notes each folder it opens stands for the desktop's.
        Dim opened As String = Path.Combine(_folder, "opened.txt")
        ' This writes a shell script named xdg-open that adds each argument it receives as a line
        ' in opened.txt.
        IO.File.WriteAllText(Path.Combine(_folder, "xdg-open"), String.Format("#!/bin/sh{0}echo ""$1"" >> '{1}'{0}", vbLf, opened))
        ' The script is made executable so it can be run from the PATH.
        Process.Start("chmod", "+x " & Path.Combine(_folder, "xdg-open")).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        ' _folder is put at the front of the PATH, so this script is found before any other
        ' xdg-open.
        Environment.SetEnvironmentVariable("PATH", _folder & ":" & searchPath)
        Try
            Forms.MatchListForm.Show()
            TypeAdminWord("dxadmin")
            For Each item In {"ViewDataFilesMenuItem", "ViewLeagueFilesMenuItem", "ViewLogFilesMenuItem", "ViewMatchFilesMenuItem"}
                Member(Of Object)(Forms.MatchListForm, item).PerformClick()
            Next
            ' The test pumps until the script has recorded all four folders.
            PumpUntil(Function() IO.File.Exists(opened) AndAlso IO.File.ReadAllLines(opened).Length = 4)
        Finally
            ' The PATH is restored in Finally, so later tests see the original PATH even if this
            ' one fails.
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try

        Dim folders = {DataFileDirectory, GlobalSettings.LeagueFileDirectory, Path.Combine(DataFileDirectory, "Logs"), GlobalSettings.MatchFileDirectory}
        ' The folders are compared after sorting, because the opens can be recorded in any order.
        Assert.Equal(folders.OrderBy(Function(folder) folder), IO.File.ReadAllLines(opened).OrderBy(Function(folder) folder))
    End Sub

    <Fact>
    Public Sub ExportLogFilesCopiesTheChosenDaysLog()
        Dim file As String = Path.Combine(_folder, "log.dat")
        Dim form As Form = Forms.ExportLogsForm
        form.Show()
        ' The file is there already, and the dialog's question whether to replace it is answered Yes.
        IO.File.WriteAllText(file, "")
        Answer(DialogResult.Yes)
        AnswerFile(file)
        ' The first OK exports today's log. Then a date three days back is chosen, and that day
        ' has no log.
        Member(Of Object)(form, "OkButton").PerformClick()
        Member(Of Object)(form, "DateComboBox").Value = Now.AddDays(-3)
        Member(Of Object)(form, "OkButton").PerformClick()

        ' The export is a byte-for-byte copy of today's log.
        Assert.Equal(IO.File.ReadAllBytes(Path.Combine(DataFileDirectory, "Logs", Format(Now, "yyyyMMdd") & "_" & Environment.MachineName & ".dat")), IO.File.ReadAllBytes(file))
        Assert.Contains(Answered, Function(a) a.EndsWith("Log file exported successfully."))
        Assert.Contains(Answered, Function(a) a.Contains("Log file not found for " & Format(Now.AddDays(-3), "dd/MM/yyyy")))
    End Sub

    <Fact>
    Public Sub CheckForUpdateReadsTheLocalUpdateFile()
        ' Each update file gives the setup file name, a version and an empty custom message.
        Dim update = Sub(version As String) IO.File.WriteAllLines(Path.Combine(_folder, "Update.txt"), {"FileName: LanmeRelSetup.exe", "Version: " & version, "CustomMessage:"})
        update("1.0.0.0")
        ' http.server serves _folder, so the program reads Update.txt from it through the local
        ' address.
        LanmeRel.My.MySettings.Default("UpdateServerPath") = String.Format("http://127.0.0.1:{0}/", StartServer("-m http.server --bind 127.0.0.1 {0}"))
        Forms.MatchListForm.Show()
        Member(Of Object)(Forms.MatchListForm, "UpdateMenuItem").PerformClick()
        update("1.0.1.0")
        IO.File.WriteAllBytes(Path.Combine(_folder, "LanmeRelSetup.exe"), {77, 90, 0, 255})
        ' Yes accepts the download, and the save dialog takes Saved.exe.
        Answer(DialogResult.Yes)
        AnswerFile(Path.Combine(_folder, "Saved.exe"))
        Member(Of Object)(Forms.MatchListForm, "UpdateMenuItem").PerformClick()

        Assert.Contains(Answered, Function(a) a.Contains("LanmeRel is up-to-date."))
        Assert.Contains(Answered, Function(a) a.Contains("An update for LanmeRel has been found.") And a.Contains("New Version: 1.0.1.0"))
        ' The downloaded file keeps the served bytes unchanged.
        Assert.Equal({77, 90, 0, 255}, IO.File.ReadAllBytes(Path.Combine(_folder, "Saved.exe")))
        Assert.Contains(Answered, Function(a) a.Contains("The update failed to run automatically."))
    End Sub

    <Fact>
    Public Sub ScoreboardCountsNineSixOneAndSavesQuarterTallies()
        CreateMatch("11")
        ' The match is set to its second quarter, so the Q1 and Q2 controls are used.
        GlobalMatch.CurrentQuarter = 2
        Dim form As Form = Forms.ScoreboardForm
        form.Show()
        Dim score = Sub(team As String, quarter As Integer, superGoals As Integer, goals As Integer, behinds As Integer)
                        ' Each control name is built from the team and quarter, for example
                        ' HomeGoalsQ2UpDown.
                        Member(Of Object)(form, String.Format("{0}SuperGoalsQ{1}UpDown", team, quarter)).Value = superGoals
                        Member(Of Object)(form, String.Format("{0}GoalsQ{1}UpDown", team, quarter)).Value = goals
                        Member(Of Object)(form, String.Format("{0}BehindsQ{1}UpDown", team, quarter)).Value = behinds
                    End Sub
        score("Home", 1, 1, 10, 8)
        ' The values are running totals. Home Q2 is 1 super goal, 12 goals and 9 behinds: 9 + 72 +
        ' 9 = 90.
        score("Home", 2, 1, 12, 9)
        score("Away", 1, 0, 3, 1)
        ' Away shows 2 goals at Q2 against 3 at Q1, so the first OK is refused and no Q2 goals are
        ' saved.
        score("Away", 2, 0, 2, 4)
        Member(Of Object)(form, "OkButton").PerformClick()
        Dim refused As Integer = GlobalMatch.AwayTeam.Quarter(2).Goals
        ' Raising the away Q2 goals to 5 gives 30 + 4 = 34, and this time the save is accepted.
        score("Away", 2, 0, 5, 4)
        Member(Of Object)(form, "OkButton").PerformClick()

        ' Q1 totals are 9 + 60 + 8 = 77 for home and 18 + 1 = 19 for away.
        Assert.Equal({"77", "90", "19", "34"}, {Member(Of Object)(form, "HomeScoreQ1TextBox").Text, Member(Of Object)(form, "HomeScoreQ2TextBox").Text, Member(Of Object)(form, "AwayScoreQ1TextBox").Text, Member(Of Object)(form, "AwayScoreQ2TextBox").Text})
        Assert.Contains(Answered, Function(a) a.EndsWith("Goals for Carlton at Half Time cannot be less than at Quarter Time"))
        Assert.Equal(0, refused)
        ' Quarter tallies are the gains between running totals. Home Q2 goals are 12 − 10 = 2, and
        ' behinds are 9 − 8 = 1.
        Assert.Equal({10, 2}, {GlobalMatch.HomeTeam.Quarter(1).Goals, GlobalMatch.HomeTeam.Quarter(2).Goals})
        Assert.Equal({1, 0, 1}, {GlobalMatch.HomeTeam.Quarter(2).Behinds, GlobalMatch.HomeTeam.Quarter(2).SuperGoals, GlobalMatch.HomeTeam.Quarter(1).SuperGoals})
        ' Away Q2 goals are 5 − 3 = 2.
        Assert.Equal({3, 2}, {GlobalMatch.AwayTeam.Quarter(1).Goals, GlobalMatch.AwayTeam.Quarter(2).Goals})
    End Sub

#End Region

End Class

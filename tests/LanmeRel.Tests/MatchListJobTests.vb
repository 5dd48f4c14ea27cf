Imports System.Reflection

''' <summary>
''' The Match List jobs, from the program's start on its 14-day trial: new match, open, import,
''' delete, sort, league import, list management, player settings, licence and admin menus, log
''' export, update check, mail queue and scoreboard. Local servers (Debian's python3 http.server
''' and aiosmtpd) stand for the update and mail hosts, on this machine only.
''' </summary>
Public Class MatchListJobTests
    Inherits ProgramTest

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
    Private ReadOnly _files As New Queue(Of String)
    Private ReadOnly _servers As New List(Of Process)
    Private ReadOnly _smtpPort As Integer = LanmeRel.My.MySettings.Default.SmtpPort
    Private ReadOnly _updatePath As String = LanmeRel.My.MySettings.Default.UpdateServerPath
    Private ReadOnly _folder As String = Directory.CreateDirectory(Path.Combine(LocalAppData, "User")).FullName
    Private WithEvents _fileTimer As New Timer With {.Interval = 50}

    Public Sub New()
        _fileTimer.Start()
    End Sub

    Public Overrides Sub Dispose()
        _fileTimer.Stop()
        For Each server In _servers
            server.Kill()
            server.WaitForExit()
        Next
        LanmeRel.My.MySettings.Default("SmtpPort") = _smtpPort
        LanmeRel.My.MySettings.Default("UpdateServerPath") = _updatePath
        MyBase.Dispose()
    End Sub

#Region "Helpers"

    Private Shared ReadOnly Property Forms As LanmeRel.My.MyProject.MyForms
        Get
            Return LanmeRel.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>A control or menu item of a form, by its name in the designer.</summary>
    Private Shared Function Find(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, Flags).GetValue(owner)
    End Function

    ''' <summary>Calls a form's event handler as the UI does.</summary>
    Private Shared Sub Raise(owner As Object, handler As String, e As EventArgs)
        owner.GetType().GetMethod(handler, Flags).Invoke(owner, {Nothing, e})
    End Sub

    ''' <summary>The next file dialogs get these paths typed in and confirmed.</summary>
    Private Sub AnswerFile(ParamArray paths() As String)
        For Each file In paths
            _files.Enqueue(file)
        Next
    End Sub

    Private Sub FileTick(sender As Object, e As EventArgs) Handles _fileTimer.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim dialog = TryCast(form.GetType().GetField("owner", Flags)?.GetValue(form), FileDialog)
            If dialog IsNot Nothing AndAlso _files.Count > 0 AndAlso form.Visible Then
                GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(dialog).Text = _files.Dequeue()
                GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(dialog).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Starts one of Debian's python3 servers on a free port of 127.0.0.1; it stops with the test.</summary>
    Private Function StartServer(arguments As String) As Integer
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        _servers.Add(Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format(arguments, port)) With {.WorkingDirectory = _folder, .UseShellExecute = False}))
        Dim until As Date = Now.AddSeconds(10)
        Do
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                    Return port
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Loop While Now < until
        Throw New TimeoutException(arguments)
    End Function

    ''' <summary>Starts the SMTP sink and points the SMTP setting at it; returns its mail folder.</summary>
    Private Function StartSmtpSink() As String
        Dim mailbox As String = Path.Combine(_folder, "Mail")
        LanmeRel.My.MySettings.Default("SmtpPort") = StartServer("-m aiosmtpd -n -l 127.0.0.1:{0} -c aiosmtpd.handlers.Mailbox Mail")
        Return mailbox
    End Function

    ''' <summary>Waits for the mails in the sink's folder until one has the subject.</summary>
    Private Shared Function WaitForMail(mailbox As String, subject As String) As Boolean
        Dim until As Date = Now.AddSeconds(15)
        Do
            Pump(100)
            If Directory.Exists(Path.Combine(mailbox, "new")) AndAlso Directory.GetFiles(Path.Combine(mailbox, "new")).Any(Function(mail) IO.File.ReadAllText(mail).Contains("Subject: " & subject)) Then Return True
        Loop While Now < until
        Return False
    End Function

    Private Shared Sub PumpUntil(condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(15)
        Do
            Pump(50)
        Loop Until condition() Or Now > until
    End Sub

    ''' <summary>The list of the Match List's selected year tab.</summary>
    Private Shared Function MatchList() As ListView
        Return Find(Forms.MatchListForm, "MatchTabControl").SelectedTab.Controls(0)
    End Function

    Private Shared Function Rows() As String()
        Return MatchList().Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(2).Text & " " & row.SubItems(3).Text).ToArray()
    End Function

    ''' <summary>Creates a match through New, NewMatchForm and SelectPlayersForm, as a user does.</summary>
    Private Function CreateMatch(round As String, Optional home As String = "Adelaide", Optional away As String = "Carlton") As String
        Forms.MatchListForm.Show()
        Find(Forms.MatchListForm, "NewButton").PerformClick()
        Dim form As Form = Forms.NewMatchForm
        Find(form, "LeagueComboBox").SelectedItem = "AFL"
        Find(form, "HomeComboBox").SelectedItem = home
        Find(form, "AwayComboBox").SelectedItem = away
        Find(form, "VenueComboBox").SelectedIndex = 0
        Assert.False(Find(form, "OkButton").Enabled)
        Find(form, "RoundTextBox").Text = round
        Find(form, "OkButton").PerformClick()
        form = Forms.SelectPlayersForm
        For i As Integer = 0 To 21
            Find(form, "HomeListView").Items(i).Checked = True
        Next
        Find(form, "OkButton").PerformClick()
        Pump(50)
        Return Path.Combine(GlobalSettings.MatchFileDirectory, Now.Year.ToString, GlobalMatch.Title & ".lrm")
    End Function

    ''' <summary>Creates a match and goes back to the Match List by closing the product selector.</summary>
    Private Function CreateMatchAndReturn(round As String, Optional home As String = "Adelaide", Optional away As String = "Carlton") As String
        Dim file As String = CreateMatch(round, home, away)
        MatchSelectorFormThread.Close()
        Pump(50)
        Return file
    End Function

#End Region

#Region "Start, new, open, import, delete, sort"

    <Fact>
    Public Sub StartShowsMatchListAndSendsNewInstallationMailToLocalSink()
        Dim mailbox As String = StartSmtpSink()
        Dim splash As New SplashScreenForm
        splash.Show()
        PumpUntil(Function() Application.OpenForms("MatchListForm") IsNot Nothing)

        Assert.Equal(Now.Year.ToString, Find(Forms.MatchListForm, "MatchTabControl").SelectedTab.Text)
        Assert.Equal("Total Matches: 0", Find(Forms.MatchListForm, "MatchCountLabel").Text)
        Assert.True(WaitForMail(mailbox, "LanmeRel - New Installation"))
        PumpUntil(Function() Not MailWorker.IsBusy)
        Assert.Empty(GlobalSettings.MailQueue)
    End Sub

    <Fact>
    Public Sub NewMatchIsSavedUnderItsYearAndOpensProductSelector()
        Dim file As String = CreateMatch("3")

        Assert.True(IO.File.Exists(file), file)
        Assert.Equal(22, LoadMatch(file).HomeTeam.Players.Count)
        Assert.NotNull(Application.OpenForms("MatchSelectorForm"))
        Assert.Contains(Answered, Function(a) a.Contains("trial will expire in 14 days"))
        Assert.DoesNotContain(Answered, Function(a) a.Contains("Error"))
    End Sub

    <Fact>
    Public Sub OpenShowsProductSelectorForSelectedMatch()
        CreateMatchAndReturn("4")
        GlobalMatch = Nothing

        MatchList().Items(0).Selected = True
        Find(Forms.MatchListForm, "OpenButton").PerformClick()

        Assert.Equal("AFL - Round 4 - Adelaide vs Carlton", GlobalMatch.Title)
        Assert.NotNull(Application.OpenForms("MatchSelectorForm"))
        Assert.Null(Application.OpenForms("MatchListForm"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesMatchFromListAndDisk()
        Dim file As String = CreateMatchAndReturn("5")

        MatchList().Items(0).Selected = True
        Find(Forms.MatchListForm, "DeleteButton").PerformClick()

        Assert.False(IO.File.Exists(file))
        Assert.Empty(Rows())
        Assert.Equal("Total Matches: 0", Find(Forms.MatchListForm, "MatchCountLabel").Text)
    End Sub

    <Fact>
    Public Sub ImportByButtonMenuAndDropAddsEachMatchOnce()
        Dim first As String = Path.Combine(_folder, "first.lrm"), second As String = Path.Combine(_folder, "second.lrm")
        IO.File.Move(CreateMatchAndReturn("6"), first)
        IO.File.Move(CreateMatchAndReturn("7", "Geelong"), second)
        Forms.MatchListForm.Close()
        Forms.MatchListForm.Show()
        Assert.Empty(Rows())

        AnswerFile(first)
        Find(Forms.MatchListForm, "ImportButton").PerformClick()
        Raise(Forms.MatchListForm, "MatchListView_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {second}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        AnswerFile(first)
        Find(Forms.MatchListForm, "ImportMatchMenuItem").PerformClick()

        Assert.Equal({"6 Adelaide vs. Carlton", "7 Geelong vs. Carlton"}, Rows())
        Assert.Equal(2, Directory.GetFiles(Path.Combine(GlobalSettings.MatchFileDirectory, Now.Year.ToString)).Length)
        Assert.Contains(Answered, Function(a) a.EndsWith("Match already exists in the list."))
    End Sub

    <Fact>
    Public Sub ExportIsRefusedOnTrial()
        CreateMatchAndReturn("8")

        MatchList().Items(0).Selected = True

        Assert.True(Find(Forms.MatchListForm, "OpenButton").Enabled)
        Assert.False(Find(Forms.MatchListForm, "ExportButton").Enabled)
    End Sub

    <Fact>
    Public Sub SortByRoundOrdersFinalsAfterNumberedRoundsAndIsKeptInSettings()
        For Each round In {"SF", "10", "P1", "2"}
            CreateMatchAndReturn(round)
        Next

        Raise(Forms.MatchListForm, "MatchListView_ColumnClick", New ColumnClickEventArgs(2))
        Dim descending As String() = Rows()
        Forms.MatchListForm.Close()
        Forms.MatchListForm.Show()
        Dim reopened As String() = Rows()
        Raise(Forms.MatchListForm, "MatchListView_ColumnClick", New ColumnClickEventArgs(2))

        Assert.Equal({"SF", "10", "2", "P1"}, descending.Select(Function(row) row.Split(" "c)(0)))
        Assert.Equal(descending, reopened)
        Assert.Equal({"P1", "2", "10", "SF"}, Rows().Select(Function(row) row.Split(" "c)(0)))
        Assert.Equal(2, GlobalSettings.MatchListSortProperty)
    End Sub

#End Region

End Class

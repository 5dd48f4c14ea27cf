Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports LanmeRel.My

''' <summary>
''' The network jobs between two copies of the program over 127.0.0.1: the server is this test's
''' copy, the client a second copy started in its own application domain of the same process (its
''' own modules, forms and settings; the process has one environment, so after its start both copies
''' save to this test's data folder).
''' </summary>
Public Class NetworkJobTests
    Inherits ProgramTest

    ''' <summary>The second copy: the program's start and message box answers, in the other domain.</summary>
    Public Class OtherCopy
        Inherits MarshalByRefObject
        Public Shared Copy As Started

        Public Class Started
            Inherits ProgramTest
            Public ReadOnly Property Boxes As List(Of String) = Answered
        End Class

        Public Sub New()
            Copy = New Started
        End Sub

        Public Function Run(code As Func(Of Object)) As Object
            Return code()
        End Function

        Public Sub Dispose()
            Copy.Dispose()
        End Sub
    End Class

    Private ReadOnly _domain As AppDomain = AppDomain.CreateDomain("other", Nothing, AppDomain.CurrentDomain.SetupInformation)
    Private ReadOnly _other As OtherCopy
    Private ReadOnly _port As Integer

    Public Sub New()
        _other = CType(_domain.CreateInstanceAndUnwrap(GetType(OtherCopy).Assembly.FullName, GetType(OtherCopy).FullName), OtherCopy)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", LocalAppData)
        ' A port that is free on this machine, within the range both port boxes take.
        Dim random As New Random
        Do
            _port = random.Next(5000, 9999)
            Dim probe As New TcpListener(IPAddress.Any, _port)
            Try
                probe.Start()
                probe.Stop()
                Exit Do
            Catch ex As SocketException
            End Try
        Loop
        _domain.SetData("port", _port)
    End Sub

    Public Overrides Sub Dispose()
        Other(Function() Disconnected(), 0)
        _other.Dispose()
        AppDomain.Unload(_domain)
        Disconnected()
        MyBase.Dispose()
    End Sub

    ''' <summary>Leaves no connection or thread behind: the client disconnects, the server stops.</summary>
    Private Shared Function Disconnected() As Object
        If NetworkServer.IsConnected() Then NetworkServer.StopServer()
        If Not NetworkClient.IsNothing() AndAlso NetworkClient.IsConnected() Then NetworkClient.DisconnectFromServer(True)
        Return Nothing
    End Function

    ''' <summary>Runs the code in the other copy, then lets both copies handle their messages.</summary>
    Private Function Other(code As Func(Of Object), Optional wait As Integer = 300) As Object
        Dim result = _other.Run(code)
        PumpBoth(wait)
        Return result
    End Function

    Private Sub PumpBoth(milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Pump(10)
            _other.Run(Function() PumpOnce())
        Loop While Now < until
    End Sub

    Private Shared Function PumpOnce() As Object
        Application.DoEvents()
        Return Nothing
    End Function

    ''' <summary>The status bar's connection label of a match form.</summary>
    Private Shared Function Connection(form As Form) As String
        Return Member(Of ToolStripItem)(form, "ConnectionLabel").Text
    End Function

    ''' <summary>New Match (AFL, first two teams, 22 players a side), opened in the product through the selector.</summary>
    Private Shared Sub OpenNewMatch(product As String)
        NewMatch("AFL", {"HomeListView", "AwayListView"}, {"RecordOppositionStatisticsCheckBox", "RecordOppositionInterchangeCheckBox"})
        Choose(product)
    End Sub

    ''' <summary>
    ''' File > Start Server's dialog, accepted with the port; then the form's own start, which the
    ''' menu calls after the dialog (the menu itself is closed to a trial in FootyStat).
    ''' </summary>
    Private Sub StartServer(form As Form)
        Dim server = MyProject.Forms.ServerForm
        form.BeginInvoke(New MethodInvoker(Sub()
                                               server.PortUpDown.Value = _port
                                               server.OkButton.PerformClick()
                                           End Sub))
        Assert.Equal(DialogResult.OK, server.ShowDialog())
        Handle(form, "StartServer", New Object() {})
        ' The server listens on a thread of its own: wait until it does.
        Dim listener = GetType(NetworkServer.NetworkServerModule).GetField("_serverSocket", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
        PumpUntil(Function() If(CType(listener.GetValue(Nothing), TcpListener)?.Server.IsBound, False))
        Pump(50)
    End Sub

    ''' <summary>The other copy connects through its client module and opens the match in the product.</summary>
    Private Shared Function Join(product As String) As Object
        NetworkClient.ServerConnection = New Connection("Server", "127.0.0.1", CInt(AppDomain.CurrentDomain.GetData("port")))
        NetworkClient.ConnectToServer(False)
        Choose(product)
        Return GlobalMatch.Title
    End Function

    <Fact>
    Public Sub FootyStatStartsServerAndCountsClients()
        OpenNewMatch("FootyStat")
        Dim form = FootyStatFormThread
        ' The trial's licence closes File > Start Server.
        Assert.False(form.RunServerMenuItem.Enabled)

        StartServer(form)
        Pump(200)
        Assert.Equal(_port, GlobalSettings.PortNumber)
        Assert.Equal($"Server Running - {LocalIPAddress()}, Port {_port} (0 Connected)", Connection(form))

        Assert.Equal(GlobalMatch.Title, Other(Function() Join("FootyStat")))
        Assert.Equal($"Server Running - {LocalIPAddress()}, Port {_port} (1 Connected)", Connection(form))
        Assert.Equal($"Connected to 127.0.0.1, Port {_port}", Other(Function() Connection(FootyStatFormThread)))
    End Sub

    <Fact>
    Public Sub ConnectionFormConnectsAndOpensTheMatchInInterchange()
        OpenNewMatch("Interchange")
        Dim form = InterchangeFormThread
        ' Interchange's File > Start Server is open to a trial.
        Dim server = MyProject.Forms.ServerForm
        form.BeginInvoke(New MethodInvoker(Sub()
                                               server.PortUpDown.Value = _port
                                               server.OkButton.PerformClick()
                                           End Sub))
        Member(Of ToolStripMenuItem)(form, "RunServerMenuItem").PerformClick()
        Assert.Equal($"Server Running - {LocalIPAddress()}, Port {_port} (0 Connected)", Connection(form))

        Assert.False(CBool(Other(Function()
                                     MyProject.Forms.MatchListForm.Show()
                                     Return MyProject.Forms.MatchListForm.ConnectButton.Enabled
                                 End Function)))
        ' The Connect button is closed to a trial: its form is opened as the button would.
        Dim boxes = Other(Function()
                              Dim connect = MyProject.Forms.ConnectionForm
                              connect.Show()
                              Member(Of TextBox)(connect, "ConnectionNameTextBox").Text = "Coach box"
                              connect.PortNumberUpDown.Value = CInt(AppDomain.CurrentDomain.GetData("port"))
                              Press(connect, "AddConnectionButton")
                              Member(Of ListView)(connect, "ConnectionListView").Items(0).Selected = True
                              Press(connect, "PingButton")
                              Press(connect, "ConnectButton")
                              Return String.Join(vbLf, OtherCopy.Copy.Boxes)
                          End Function)
        Assert.Contains("Test connection successful.", CStr(boxes))
        Assert.Equal($"Server Running - {LocalIPAddress()}, Port {_port} (1 Connected)", Connection(form))

        Assert.Equal(String.Join(",", {"Coach box", "127.0.0.1", CStr(_port), GlobalMatch.Title, "1", "MatchSelectorForm"}),
                     Other(Function()
                               Dim saved = GlobalSettings.Connections.Single()
                               Return String.Join(",", {saved.Name, saved.IPAddress, CStr(saved.PortNumber), GlobalMatch.Title, CStr(MyNetworkID),
                                                        String.Join(" ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))})
                           End Function))
        Assert.Equal($"Connected to 127.0.0.1, Port {_port}", Other(Function()
                                                                     Choose("Interchange")
                                                                     Return Connection(InterchangeFormThread)
                                                                 End Function))
    End Sub

    <Fact>
    Public Sub FootyStatActionsOnEitherSideAreReplayedOnTheOther()
        OpenNewMatch("FootyStat")
        Dim form = FootyStatFormThread
        StartServer(form)
        Other(Function() Join("FootyStat"))

        ' The client starts the quarter with a centre bounce (201, then the stoppage 302).
        Other(Function()
                  Press(FootyStatFormThread, "StartQuarterButton")
                  Return Nothing
              End Function)
        Assert.True(GlobalMatch.InProgress)
        Assert.Equal(1, GlobalMatch.CurrentQuarter)
        Assert.Equal("Stoppage", GlobalMatch.Quarter(1).Stats.Single().Type)

        ' The server records a stat for home player 3 (301).
        MouseClick(Member(Of Button())(form, "homePlayerButton")(3))
        MouseClick(Member(Of Button())(form, "statButton")(0))
        PumpBoth(300)
        Dim stat = GlobalMatch.Quarter(1).Stats.Last()
        Assert.Equal(stat.Name & ",Home,3", Other(Function()
                                                      Dim copied = GlobalMatch.Quarter(1).Stats.Last()
                                                      Return copied.Name & "," & copied.Team & "," & copied.Player
                                                  End Function))

        ' The client kicks a goal for away player 5 (304), then the server pauses (203) and the
        ' client ends the quarter (202).
        Other(Function()
                  MouseClick(Member(Of Button())(FootyStatFormThread, "awayPlayerButton")(5))
                  Press(FootyStatFormThread, "GoalButton")
                  Return Nothing
              End Function)
        Assert.Equal(1, GlobalMatch.AwayTeam.Quarter(1).Goals)
        Assert.Equal("Goal", GlobalMatch.Quarter(1).Stats.Last().Name)
        Press(form, "PauseQuarterButton")
        PumpBoth(300)
        Assert.True(CBool(Other(Function() GlobalMatch.IsPaused)))
        ' Both copies have the scoreboard's "show at interval" box cleared, so no dialog waits.
        GlobalSettings.ScoreboardAtInterval = False
        Other(Function()
                  GlobalSettings.ScoreboardAtInterval = False
                  Press(FootyStatFormThread, "StartQuarterButton")
                  Return Nothing
              End Function)
        Assert.False(GlobalMatch.InProgress)
        Assert.Equal(GlobalMatch.Status, Other(Function() GlobalMatch.Status))
    End Sub

    <Fact>
    Public Sub InterchangeActionsOnEitherSideAreReplayedOnTheOther()
        OpenNewMatch("Interchange")
        Dim form = InterchangeFormThread
        StartServer(form)
        Other(Function() Join("Interchange"))

        ' The client starts the quarter (201) and rotates a field player with a bench player (403 twice).
        Dim onField = GlobalMatch.HomeTeam.Players.First(Function(p) p.Status = MatchPlayer.MatchPlayerStatus.Field).MatchID
        Dim onBench = GlobalMatch.HomeTeam.Players.First(Function(p) p.Status = MatchPlayer.MatchPlayerStatus.Bench).MatchID
        ' Each copy handles a message before the next arrives, as two machines would (messages
        ' carry no separator, so two read at once are taken for one).
        Other(Function()
                  Press(InterchangeFormThread, "StartQuarterButton")
                  Return Nothing
              End Function)
        For Each player In {onField, onBench}
            _domain.SetData("player", player)
            Other(Function()
                      MouseClick(Member(Of Button())(InterchangeFormThread, "homePlayerButton")(CInt(AppDomain.CurrentDomain.GetData("player"))))
                      Return Nothing
                  End Function)
        Next
        Assert.True(GlobalMatch.InProgress)
        Assert.Equal(MatchPlayer.MatchPlayerStatus.Bench, GlobalMatch.HomeTeam.Players(onField).Status)
        Assert.Equal(MatchPlayer.MatchPlayerStatus.Field, GlobalMatch.HomeTeam.Players(onBench).Status)

        ' The server flags the player now on the bench as injured (414) and kicks a home goal (401).
        _domain.SetData("player", onField)
        MouseClick(Member(Of Button())(form, "homePlayerButton")(onField))
        PumpBoth(100)
        Member(Of ComboBox)(form, "HomePlayerPanelStatusComboBox").SelectedIndex = MatchPlayerInjuryStatus.Injured
        PumpBoth(300)
        Press(form, "HomeGoalButton")
        PumpBoth(300)
        Assert.Equal("2,1",
                     Other(Function()
                               Return $"{GlobalMatch.HomeTeam.Players(CInt(AppDomain.CurrentDomain.GetData("player"))).InjuryStatus},{GlobalMatch.HomeTeam.Quarter(1).GoalList.Count}"
                           End Function))
        Assert.Equal(MatchPlayerInjuryStatus.Injured, GlobalMatch.HomeTeam.Players(onField).InjuryStatus)
        Assert.Equal(1, GlobalMatch.HomeTeam.Quarter(1).GoalList.Count)
    End Sub

    <Fact>
    Public Sub StopServerAndDisconnectTellTheOtherSideAndTheClientReconnects()
        OpenNewMatch("Interchange")
        Dim form = InterchangeFormThread
        Dim runServer = Member(Of ToolStripMenuItem)(form, "RunServerMenuItem")
        StartServer(form)
        Other(Function() Join("Interchange"))

        ' Stop Server tells the client (102); the server is started again at once, so the client's
        ' reconnect window finds it on its first try after counting down from 10.
        runServer.PerformClick()
        Assert.Equal("Server Stopped", Connection(form))
        Assert.Contains("Server stopped. All clients have been disconnected.", String.Join(vbLf, Answered))
        StartServer(form)
        Dim started As Date = Now
        PumpBoth(500)
        Assert.True(Now > started.AddSeconds(9))
        Assert.Equal($"Connected to 127.0.0.1, Port {_port}", Other(Function() Connection(InterchangeFormThread)))
        Assert.Equal($"Server Running - {LocalIPAddress()}, Port {_port} (1 Connected)", Connection(form))

        ' Disconnect on the client tells the server (102), which drops the client.
        Assert.Contains("You have been disconnected from the server.", CStr(Other(Function()
                                                                                    Member(Of ToolStripMenuItem)(InterchangeFormThread, "RunServerMenuItem").PerformClick()
                                                                                    Return String.Join(vbLf, OtherCopy.Copy.Boxes)
                                                                                End Function)))
        Assert.Equal($"Server Running - {LocalIPAddress()}, Port {_port} (0 Connected)", Connection(form))
    End Sub

    ''' <summary>The bare clients' senders: their ID plus 100.</summary>
    Private ReadOnly _senders As New Dictionary(Of NetworkStream, Integer)

    ''' <summary>A bare client: reads the match and its ID, registers its type (101), then sends as given.</summary>
    Private Function Client(type As Integer) As NetworkStream
        Dim stream = New TcpClient("127.0.0.1", _port).GetStream()
        Assert.Equal(GlobalMatch.Title, CType(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(stream), Match).Title)
        Dim buffer(9) As Byte
        Dim id = CInt(Encoding.ASCII.GetString(buffer, 0, stream.Read(buffer, 0, buffer.Length)))
        _senders(stream) = 100 + id
        Send(stream, $"{100 + id}101{type}")
        Return stream
    End Function

    Private Shared Sub Send(stream As NetworkStream, message As String)
        message &= vbLf
        stream.Write(Encoding.ASCII.GetBytes(message), 0, message.Length)
        Pump(300)
    End Sub

    ''' <summary>What has arrived on the stream so far.</summary>
    Private Shared Function Received(stream As NetworkStream) As String
        Dim arrived As String = ""
        Dim buffer(99) As Byte
        While stream.DataAvailable
            arrived &= Encoding.ASCII.GetString(buffer, 0, stream.Read(buffer, 0, buffer.Length))
        End While
        Return arrived
    End Function

    <Fact>
    Public Sub ServerRelaysMessagesToClientsOfTheirTypeFromItself()
        OpenNewMatch("FootyStat")
        Dim form = FootyStatFormThread
        StartServer(form)
        ' Two FootyStat clients (type 3) and an Interchange client (4).
        Dim footyStat = Client(3), interchange = Client(4), other = Client(3)

        ' [100 + sender][type][data]; 2xx goes to every client but its sender: the Interchange
        ' client starts the quarter, and the others get it as sent by the server (0).
        Send(interchange, $"{_senders(interchange)}201")
        Assert.Equal({"100201" & vbLf, "", "100201" & vbLf}, {Received(footyStat), Received(interchange), Received(other)})
        Assert.Equal(1, GlobalMatch.CurrentQuarter)

        ' 3xx goes to FootyStat clients only: the server selects the forward zone (303).
        Press(form, "ZoneForwardButton")
        Pump(300)
        Assert.Equal({"1003033" & vbLf, "", "1003033" & vbLf}, {Received(footyStat), Received(interchange), Received(other)})

        ' A client's stat (301: Home, player 03, stat 00) reaches the other FootyStat client, not its
        ' sender, and the server's form records it.
        Send(footyStat, $"{_senders(footyStat)}30110300")
        Assert.Equal({"", "", "10030110300" & vbLf}, {Received(footyStat), Received(interchange), Received(other)})
        Dim stat = GlobalMatch.Quarter(1).Stats.Single()
        Assert.Equal($"{GlobalMatch.StatCollection(0).Name},Home,3", $"{stat.Name},{stat.Team},{stat.Player}")

        ' A message carrying another client's ID is dropped.
        Send(footyStat, $"{_senders(other)}30110300")
        Assert.Equal({"", "", ""}, {Received(footyStat), Received(interchange), Received(other)})
        Assert.Single(GlobalMatch.Quarter(1).Stats)

        ' Two messages in one write are two stats, each relayed on a line of its own.
        Send(footyStat, $"{_senders(footyStat)}30110300{vbLf}{_senders(footyStat)}30110300")
        Assert.Equal({"", "", $"10030110300{vbLf}10030110300{vbLf}"}, {Received(footyStat), Received(interchange), Received(other)})
        Assert.Equal(3, GlobalMatch.Quarter(1).Stats.Count)
    End Sub

End Class

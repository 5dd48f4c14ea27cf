Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports LanmeRel.My

''' <summary>
''' The network jobs between two copies of the program over 127.0.0.1: the server is this test's
''' copy, the client a second copy started in its own application domain of the same process (its
''' own modules, forms, settings and data folder).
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
            Public Sub Answers(ParamArray results() As DialogResult)
                Answer(results)
            End Sub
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

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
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

    Private Shared Function Member(Of T)(target As Object, name As String) As T
        Dim field = target.GetType().GetField(name, Flags)
        Return CType(If(field IsNot Nothing, field.GetValue(target), target.GetType().GetProperty(name, Flags).GetValue(target)), T)
    End Function

    ''' <summary>Calls a form's own method or event handler as its control or menu would.</summary>
    Private Shared Sub Handle(target As Object, name As String, Optional args() As Object = Nothing)
        target.GetType().GetMethod(name, Flags).Invoke(target, If(args, {Nothing, EventArgs.Empty}))
    End Sub

    ''' <summary>The status bar's connection label of a match form.</summary>
    Private Shared Function Connection(form As Form) As String
        Return Member(Of ToolStripItem)(form, "ConnectionLabel").Text
    End Function

    ''' <summary>New Match (AFL, first two teams, 22 players a side), opened in the product through the selector.</summary>
    Private Shared Sub OpenNewMatch(product As String)
        Dim newMatch = MyProject.Forms.NewMatchForm
        newMatch.Show()
        Member(Of ComboBox)(newMatch, "LeagueComboBox").SelectedItem = "AFL"
        Member(Of ComboBox)(newMatch, "HomeComboBox").SelectedIndex = 0
        Member(Of ComboBox)(newMatch, "AwayComboBox").SelectedIndex = 1
        Member(Of ComboBox)(newMatch, "VenueComboBox").SelectedIndex = 0
        Member(Of TextBox)(newMatch, "RoundTextBox").Text = "1"
        Member(Of CheckBox)(newMatch, "RecordOppositionStatisticsCheckBox").Checked = True
        Member(Of CheckBox)(newMatch, "RecordOppositionInterchangeCheckBox").Checked = True
        Member(Of Button)(newMatch, "OkButton").PerformClick()
        Pump(50)
        For Each list In {"HomeListView", "AwayListView"}
            For i = 0 To 21
                Member(Of ListView)(MyProject.Forms.SelectPlayersForm, list).Items(i).Checked = True
            Next
        Next
        Member(Of Button)(MyProject.Forms.SelectPlayersForm, "OkButton").PerformClick()
        Choose(product)
    End Sub

    ''' <summary>Picks the product in the match selector and presses OK.</summary>
    Private Shared Sub Choose(product As String)
        Handle(MatchSelectorFormThread, product & "PictureBox_Click")
        MatchSelectorFormThread.OkButton.PerformClick()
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

End Class

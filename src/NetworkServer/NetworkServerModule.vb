Imports System.Threading
Imports System.Net.Sockets
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Net

Namespace NetworkServer
Module NetworkServerModule

    ' Variables used on both the server and clients
    Private _serverThread As Thread
    Private _messageThread As Thread
    Private _clientTable As New Hashtable
    Private _clientCount As Integer
    Private _nextClientID As Integer
    Private _accessLock As New Object

    ' Variables used only on the server side
    Private _serverSocket As TcpListener
    Private _endThread As Boolean = True

    ' Public function to propagate the IsConnected function to other modules
    Public Function IsConnected() As Boolean
        ' Return the server connect status
        Return (Not (_serverSocket Is Nothing))
    End Function

    Public Property ServerThread() As Thread
        Get
            Return _serverThread
        End Get

        Set(ByVal value As Thread)
            _serverThread = value
        End Set
    End Property

    Public Property ClientTable() As Hashtable
        ' Return the client table
        Get
            Return _clientTable
        End Get

        Set(ByVal value As Hashtable)
            ' Set the client table
            _clientTable = value
        End Set
    End Property

    Public ReadOnly Property ClientCount() As Integer
        ' Return the number of clients connected
        Get
            Return _clientCount
        End Get
    End Property

    Private _clientList As New List(Of Client)

    ' A copy of the client list for the client threads to walk, as a client may connect meanwhile
    Private Function Clients() As List(Of Client)
        SyncLock _accessLock
            Return New List(Of Client)(_clientList)
        End SyncLock
    End Function

    Public Sub ClearClients()
        ' Clear the client table
        Try
            If _clientList.Count > 0 Then
                For index As Integer = (_clientList.Count - 1) To 0 Step -1
                    If _clientList(index).EndThread Then
                        ' Remove the client from the client list
                        _clientList.RemoveAt(index)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub DisconnectClient(ByVal clientID As Integer)
        ' Find the client in the client list
        Try
            For Each activeClient As Client In Clients()
                If activeClient.ID = clientID Then
                    ' End the client's thread
                    activeClient.EndThread = True
                    Console.WriteLine("[" & Format(Now, "hh:mm:ss tt") & "] Client Disconnected" & " (ID: " & clientID & ")")
                    Exit For
                End If
            Next
            ' Set the client as disconnected
            SetClientDisconnected(clientID)
            ' Reduce the client count
            _clientCount -= 1
            Select Case MyNetworkType
                Case Global.LanmeRel.NetworkType.Server
                    If Not FootyStatFormThread Is Nothing Then
                        FootyStatFormThread.UpdateNetworkControls(ControlMode.NetworkConnect)
                    End If
                Case Global.LanmeRel.NetworkType.InterchangeServer
                    If Not InterchangeFormThread Is Nothing Then
                        InterchangeFormThread.UpdateNetworkControls(ControlMode.NetworkConnect)
                    End If
            End Select
            Select Case GetClientType(clientID)
                Case Global.LanmeRel.NetworkType.FootyStatClient
                    If Not FootyStatFormThread Is Nothing Then
                        FootyStatFormThread.ShowNotifyIcon("FootyStat client has disconnected.")
                    End If
                    If Not InterchangeFormThread Is Nothing Then
                        InterchangeFormThread.ShowNotifyIcon("FootyStat client has disconnected.")
                    End If
                Case Global.LanmeRel.NetworkType.InterchangeClient
                    If Not FootyStatFormThread Is Nothing Then
                        FootyStatFormThread.ShowNotifyIcon("Interchange client has disconnected.")
                    End If
                    If Not InterchangeFormThread Is Nothing Then
                        InterchangeFormThread.ShowNotifyIcon("Interchange client has disconnected.")
                    End If
            End Select
        Catch ex As Exception
            LogModule.LogMessage(LogMessageType.DisconnectClient, ex.Message)
        End Try
    End Sub

    Public Sub StopServer()
        ' Close connection to Client
        ' Stops the server
        Try
            ' Lock access to client table
            SyncLock _accessLock
                ' Loop through the client table and stop the threads.
                For Each activeClient As Client In _clientList
                    activeClient.StopClient()
                Next
                _serverSocket.Stop()
                _serverSocket.Server.Close()

                ' Set TcpListener to nothing
                _serverSocket = Nothing

                ' Clear client table
                _clientTable.Clear()
                _clientList.Clear()
                _clientCount = 0

                ' Set thread control variable
                _endThread = True
            End SyncLock

            ' Update network controls
            Select Case MyNetworkType
                Case Global.LanmeRel.NetworkType.Server
                    If Not FootyStatFormThread Is Nothing Then
                        FootyStatFormThread.UpdateNetworkControls(ControlMode.NetworkDisconnect)
                    End If
                Case Global.LanmeRel.NetworkType.InterchangeServer
                    If Not InterchangeFormThread Is Nothing Then
                        InterchangeFormThread.UpdateNetworkControls(ControlMode.NetworkDisconnect)
                    End If
            End Select

            MessageBox.Show("Server stopped. All clients have been disconnected.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            LogModule.LogMessage(LogMessageType.StopServer, ex.Message)
        End Try
    End Sub

    Public Sub SetToNothing()
        ' Set the ServerSocket and ServerThread to nothing
        Try
            _serverSocket = Nothing
            _serverThread = Nothing
            _messageThread = Nothing
        Catch ex As Exception
            LogModule.LogMessage(LogMessageType.SetToNothing, ex.Message)
        End Try
    End Sub

    Public Sub StartServer()
        ' Start a TCPListener
        ' Accept connections from clients
        ' Monitor for messages

        ' Start the TcpListener
        Try
            _endThread = False
            _serverSocket = New TcpListener(IPAddress.Any, GlobalSettings.PortNumber)
            _serverSocket.Start()
        Catch ex As Exception
            LogModule.LogMessage(LogMessageType.StartServer, ex.Message)
        End Try

        ' Start listening for clients
        While Not _endThread
            Dim serverSocket As TcpClient

            Try
                ' Accept the connection when a client has connected
                Try
                    SyncLock _accessLock
                        If _endThread Then
                            _serverSocket.Stop()
                            Exit While
                        End If
                    End SyncLock
                Catch ex As Exception
                    LogModule.LogMessage(LogMessageType.AcceptClientSynclocked, ex.Message)
                End Try

                ' Accept the Tcp connection from a client
                serverSocket = _serverSocket.AcceptTcpClient()
                _nextClientID += 1

                ' Add client to client lists, while no client thread copies them
                SyncLock _accessLock
                    _clientTable(_nextClientID) = serverSocket
                End SyncLock

                ' Send the global match details to the client
                Try
                    Dim clientStream As New BinaryFormatter
                    clientStream.Serialize(serverSocket.GetStream, GlobalMatch)
                Catch ex As Exception
                    LogModule.LogMessage(LogMessageType.SerializeGlobalMatch, ex.Message)
                End Try

                ' Send the client's ID number
                Try
                    Dim sentBuffer() As Byte
                    sentBuffer = Encoding.ASCII.GetBytes(CStr(_nextClientID) & vbLf)
                    Dim clientStream As NetworkStream = serverSocket.GetStream
                    clientStream.Write(sentBuffer, 0, sentBuffer.Length)
                    clientStream.Flush()
                Catch ex As Exception
                    LogModule.LogMessage(LogMessageType.SendClientID, ex.Message)
                End Try

                ' Start a thread to attend to the client
                Try
                    Dim newClient As New Client
                    SyncLock _accessLock
                        _clientList.Add(newClient)
                    End SyncLock
                    newClient.StartClient(serverSocket, _nextClientID, _clientTable)
                Catch ex As Exception
                    LogModule.LogMessage(LogMessageType.NewClientClass, ex.Message)
                End Try

                ' Increase the client count
                _clientCount += 1
                Select Case MyNetworkType
                    Case Global.LanmeRel.NetworkType.Server
                        If Not FootyStatFormThread Is Nothing Then
                            FootyStatFormThread.UpdateNetworkControls(ControlMode.NetworkConnect)
                        End If
                    Case Global.LanmeRel.NetworkType.InterchangeServer
                        If Not InterchangeFormThread Is Nothing Then
                            InterchangeFormThread.UpdateNetworkControls(ControlMode.NetworkConnect)
                        End If
                End Select
            Catch ex As Exception
                LogModule.LogMessage(LogMessageType.AcceptClient, ex.Message)
            End Try
        End While
    End Sub

    Private Sub HandleServerMessage(ByVal receivedMessage As Long)
        ' Message to respond to when 1 (this server) is the recipient
        Select Case CInt(receivedMessage.ToString.Substring(3, 3))
            Case Global.LanmeRel.NetworkMessage.InitialiseClient
                For Each activeClient As Client In Clients()
                    If activeClient.ID = CInt(receivedMessage.ToString.Substring(0, 3)) - 100 Then
                        ' Set the client type
                        activeClient.Type = CInt(receivedMessage.ToString.Substring(6, 1))
                        Select Case activeClient.Type
                            Case Global.LanmeRel.NetworkType.FootyStatClient
                                If Not FootyStatFormThread Is Nothing Then
                                    FootyStatFormThread.ShowNotifyIcon("FootyStat client has connected.")
                                End If
                                If Not InterchangeFormThread Is Nothing Then
                                    InterchangeFormThread.ShowNotifyIcon("FootyStat client has connected.")
                                End If
                            Case Global.LanmeRel.NetworkType.InterchangeClient
                                If Not FootyStatFormThread Is Nothing Then
                                    FootyStatFormThread.ShowNotifyIcon("Interchange client has connected.")
                                End If
                                If Not InterchangeFormThread Is Nothing Then
                                    InterchangeFormThread.ShowNotifyIcon("Interchange client has connected.")
                                End If
                        End Select
                        Exit For
                    End If
                Next
            Case Global.LanmeRel.NetworkMessage.UpdatePlayer

        End Select
    End Sub

    Public Sub BroadcastMessage(ByVal receivedMessage As Long)
        ' Handle a message sent to the server that should be broadcast to clients
        ' Declare a dictionary enumerator object
        ' Walk a copy, as a client may connect meanwhile
        Dim clientEnumerator As IDictionaryEnumerator
        SyncLock _accessLock
            clientEnumerator = New Hashtable(_clientTable).GetEnumerator
        End SyncLock
        Dim currentClient As DictionaryEntry
        Dim sentBuffer() As Byte
        Dim ReceivingClient As TcpClient
        Dim sendingStream As NetworkStream

        ' Loop through the clients in the client list (Server would not be included)
        ' Send the message to each client except the original client that sent the message
        ' Only send the message to the recipient type (All (1), Servers (2), Specific clients)
        While clientEnumerator.MoveNext
            currentClient = CType(clientEnumerator.Current, DictionaryEntry)
            If CInt(currentClient.Key) <> CInt(receivedMessage.ToString.Substring(0, 3)) - 100 And Not IsClientDisconnected(CInt(currentClient.Key)) AndAlso (CInt(receivedMessage.ToString.Substring(3, 1)) = 1 Or CInt(receivedMessage.ToString.Substring(3, 1)) = 2 Or CInt(receivedMessage.ToString.Substring(3, 1)) = GetClientType(CInt(currentClient.Key))) Then
                ' Send the message to the next Client
                Try
                    ReceivingClient = CType(currentClient.Value, TcpClient)
                    sendingStream = ReceivingClient.GetStream
                    sentBuffer = Encoding.ASCII.GetBytes(CStr(CLng(Format(MyNetworkID, "100") & CLng(receivedMessage.ToString.Substring(3, receivedMessage.ToString.Length - 3)))) & vbLf)
                    sendingStream.Write(sentBuffer, 0, sentBuffer.Length)
                    sendingStream.Flush()
                Catch ex As InvalidOperationException
                    ' The client is no longer connected to the server so disconnect it
                    DisconnectClient(CInt(currentClient.Key))
                    ' Log the error
                    LogModule.LogMessage(LogMessageType.BroadcastMessageIOException, ex.Message)
                Catch ex As Exception
                    ' Log the error
                    LogModule.LogMessage(LogMessageType.BroadcastMessage, ex.Message)
                End Try
            End If
        End While
    End Sub

    Private Function GetClientType(ByVal clientID As Integer) As Integer
        ' Return the client's type
        Dim clientType As Integer

        For Each activeClient As Client In Clients()
            If activeClient.ID = clientID Then
                clientType = activeClient.Type
                Exit For
            End If
        Next
        Return clientType
    End Function

    Private Sub SetClientDisconnected(ByVal clientID As Integer)
        ' Set the client disconnected flag
        For Each activeClient As Client In Clients()
            If activeClient.ID = clientID Then
                activeClient.Disconnected = True
                Exit For
            End If
        Next
    End Sub

    Private Function IsClientDisconnected(ByVal clientID As Integer) As Boolean
        ' Return the client's disconnected flag
        For Each activeClient As Client In Clients()
            If activeClient.ID = clientID Then
                Return activeClient.Disconnected
            End If
        Next

        ' Return true if the client was not found in the client list
        ' - client does not exist / is not connected (not disconnected = false)
        Return True
    End Function

    Private Class Client
        Private _endThread As Boolean = True
        Private _disconnected As Boolean = False
        Private _clientSocket As TcpClient
        Private _clientID As Integer
        Private _clientType As Integer
        Private _clientList As Hashtable
        ' Reads the client's messages, one a line; what it reads ahead stays in it for the next message
        Private _clientReader As StreamReader

        Public Property EndThread As Boolean
            Get
                Return _endThread
            End Get
            Set(ByVal value As Boolean)
                _endThread = value
            End Set
        End Property

        Public Property Disconnected As Boolean
            Get
                Return _disconnected
            End Get
            Set(ByVal value As Boolean)
                _disconnected = value
            End Set
        End Property

        Public ReadOnly Property ID As Integer
            Get
                Return _clientID
            End Get
        End Property

        Public Property Type As Integer
            Get
                Return _clientType
            End Get
            Set(ByVal value As Integer)
                _clientType = value
            End Set
        End Property

        Public Sub StopClient()
            ' Stop the client's thread
            Try
                _clientSocket.Close()
                _endThread = True
            Catch ex As Exception
                LogModule.LogMessage(LogMessageType.StopClient, ex.Message)
            End Try
        End Sub

        Public Sub StartClient(ByVal clientSocket As TcpClient, ByVal clientID As Integer, ByVal clientList As Hashtable)
            ' Enable the reading of messages
            Try
                _endThread = False
                _clientSocket = clientSocket
                _clientID = clientID
                _clientList = clientList
                _clientReader = New StreamReader(clientSocket.GetStream, Encoding.ASCII)

                ' Start a new thread to handle the client
                Dim newThread As New Thread(AddressOf HandleMessage)
                newThread.Start()
            Catch ex As Exception
                LogModule.LogMessage(LogMessageType.StartClient, ex.Message)
            End Try
        End Sub

        Private Sub HandleMessage()
            ' Start thread to handle communication to and  from a client

            ' Listen for the message
            ' Read the message from the client into the read() object
            While Not _endThread
                Dim receivedMessage As String                ' Store message received

                Try
                    ' Only read the message if the break variable is set to false
                    If _endThread Then
                        Exit While
                    End If
                    ' Read the next message; Nothing once the client has closed the connection
                    receivedMessage = _clientReader.ReadLine()
                    If receivedMessage Is Nothing Then Throw New IOException("The client closed the connection.")

                    ' Only accept messages that carry the ID assigned to this connection
                    If CInt(receivedMessage.Substring(0, 3)) - 100 <> _clientID Then
                        Continue While
                    End If

                    ' Replace the ID in the message if the recipient is all or servers
                    Select Case CInt(receivedMessage.ToString.Substring(3, 1))
                        Case 1
                            ' Message to response if this server is the recipient
                            HandleServerMessage(CLng(receivedMessage))
                        Case Else
                            ' Update the message with the receiver's ID
                            BroadcastMessage(CLng(receivedMessage))
                    End Select

                    ' Update form received message
                    Select Case MyNetworkType
                        Case Global.LanmeRel.NetworkType.Server
                            If Not FootyStatFormThread Is Nothing Then
                                FootyStatFormThread.HandleNetworkMessage(CLng(receivedMessage))
                            End If
                        Case Global.LanmeRel.NetworkType.InterchangeServer
                            If Not InterchangeFormThread Is Nothing Then
                                InterchangeFormThread.HandleNetworkMessage(CLng(receivedMessage))
                            End If
                    End Select
                Catch ex As Exception
                    LogModule.LogMessage(LogMessageType.ClientHandleMessage, ex.Message)
                    If TypeOf ex Is IOException Or TypeOf ex Is InvalidOperationException Or TypeOf ex Is InvalidCastException Then
                        ' Remove the client from the client table
                        _endThread = True
                    End If
                End Try
            End While
        End Sub

    End Class

End Module
End Namespace

Imports System.Net.Sockets
Imports System.Net
Imports System.Threading
Imports System.Text
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

Namespace NetworkClient
''' <summary>
''' Module-level state drives one client connection: ConnectToServer opens the socket, reads the
''' match and this client's network ID, then starts ReceiveMessage on its own thread;
''' ClientSendMessage writes to the same stream, and DisconnectFromServer closes the socket and
''' clears the state.
''' </summary>
Module NetworkClientModule


#Region " Module Level Variables "

    ''' <summary>
    ''' Background reader running ReceiveMessage; a new thread is created on each successful
    ''' connect.
    ''' </summary>
    Private _messageThread As Thread

    ''' <summary>
    ''' Loop flag for ReceiveMessage; it starts True so nothing runs before a connect,
    ''' ConnectToServer sets it False, and a disconnect or a fatal read error sets it True again.
    ''' </summary>
    Private _endThread As Boolean = True

    ''' <summary>
    ''' Replaced by a new TcpClient on every connect attempt; SetToNothing clears it, which is what
    ''' IsNothing reports.
    ''' </summary>
    Private _clientSocket As New TcpClient

    ''' <summary>
    ''' Supplies the address, port and name used by ConnectToServer, so it must be set through
    ''' ServerConnection first.
    ''' </summary>
    Private _serverConnection As FTLibrary.Connection

    ''' <summary>
    ''' Shared by the match deserializer, the line reader, the receive thread and ClientSendMessage;
    ''' IsConnected treats Nothing here as not connected.
    ''' </summary>
    Private _serverStream As NetworkStream

    ' Reads the server's messages, one a line; what it reads ahead stays in it for the next message
    Private _serverReader As StreamReader

    ''' <summary>
    ''' Guards the socket and the _endThread flag between the UI thread and the receive thread.
    ''' </summary>
    Private _accessLock As New Object

#End Region


#Region " Public Methods "

    ''' <summary>
    ''' Reports a live connection only when a stream exists and both socket and stream still allow
    ''' reading and writing.
    ''' </summary>
    Public Function IsConnected() As Boolean
        If _serverStream Is Nothing Then
            Return False
        Else
            Return _clientSocket.Connected And _serverStream.CanRead And _serverStream.CanWrite
        End If
    End Function


    ''' <summary>
    ''' Only drops references and clears MyNetworkID; it neither closes the socket nor stops the
    ''' thread, so DisconnectFromServer closes the socket before calling it.
    ''' </summary>
    Public Sub SetToNothing()
        Try
            _clientSocket = Nothing
            _messageThread = Nothing
            _serverStream = Nothing
            MyNetworkID = Nothing
        Catch ex As Exception
            LogMessage(279, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True only after SetToNothing, because the socket field is otherwise always assigned.
    ''' </summary>
    Public Function IsNothing() As Boolean
        Return (_clientSocket Is Nothing)
    End Function

    ''' <summary>
    ''' Closes the socket under the lock and flags the receive loop to end, updates the matching
    ''' form, clears state, then offers a reconnect or reports the drop; once cleared, a second call
    ''' returns early and does nothing.
    ''' </summary>
    Public Sub DisconnectFromServer(ByVal manualDisconnect As Boolean)
        Try
            SyncLock _accessLock
                ' Evaluates as (Is Nothing) = False, that is, a socket still exists.
                If _clientSocket Is Nothing = False Then
                    _clientSocket.Close()
                    _endThread = True
                Else
                    Exit Sub
                End If
            End SyncLock

            ' Server instances report to the footy stat form; every other network type reports to
            ' the interchange form.
            Select Case MyNetworkType
                Case NetworkType.Server
                    If FootyStatFormThread IsNot Nothing Then
                        FootyStatFormThread.UpdateNetworkControls(ControlMode.NetworkDisconnect)
                    End If
                Case Else
                    If InterchangeFormThread IsNot Nothing Then
                        InterchangeFormThread.UpdateNetworkControls(ControlMode.NetworkDisconnect)
                    End If
            End Select
            ' Cleared after the controls are updated, which show Reconnect only while this is a client
            SetToNothing()

            ' An unexpected drop with AutoReconnect on opens the reconnect dialog modally; a
            ' manual disconnect, or any drop without auto reconnect, shows the error box instead.
            If GlobalSettings.AutoReconnect = True And manualDisconnect = False Then
                ReconnectForm.ShowDialog()
            Else
                MessageBox.Show("You have been disconnected from the server.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            LogMessage(280, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the handshake in a fixed order: the server first sends a serialized match, then a line
    ''' holding this client's network ID; only then does the receive thread start and the forms
    ''' switch to connected mode. Each stage that fails logs, shows its own numbered error and calls
    ''' DisconnectFromServer(False).
    ''' </summary>
    Public Sub ConnectToServer(ByVal isReconnect As Boolean)
        Try
            SyncLock _accessLock
                'a connection attempt is in progress so don't allow another

                _endThread = False
                _clientSocket = New TcpClient
                ' Connect blocks while the lock is held, so a disconnect from another thread waits
                ' until the attempt finishes.
                _clientSocket.Connect(_serverConnection.IPAddress, _serverConnection.PortNumber)
                _serverStream = _clientSocket.GetStream
            End SyncLock

        Catch ex As Exception
            ' Closing and clearing here leaves IsNothing True, so a later DisconnectFromServer
            ' exits early instead of closing again.
            If _clientSocket IsNot Nothing Then
                _clientSocket.Close()
            End If
            SetToNothing()
            ' During a reconnect the failure is silent and the dialog's timer is restarted for
            ' another try, provided the dialog is still open.
            If isReconnect = True Then
                If Application.OpenForms("ReconnectForm") IsNot Nothing Then
                    ReconnectForm.ReconnectTimer.Start()
                End If
            Else
                'This will typically happen if the server is not up and running
                LogMessage(281, ex.Message)

                MessageBox.Show(String.Format("Error: Unable to connect to {0}.{1}{2}", _serverConnection.Name, vbNewLine, "5003: " & ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
            Exit Sub
        End Try

        'is the stream able to read and write data
        If _serverStream.CanWrite = True And _serverStream.CanRead = True Then
            Try
                'retrieve the latest match data from the server
                Dim binaryFormat As New BinaryFormatter With {.Binder = New DataFileBinder}
                ' The match object must be fully read before the ID line below, since both come
                ' over the same stream.
                GlobalMatch = CType(binaryFormat.Deserialize(_serverStream), FTLibrary.Match)
                _serverStream.Flush()
            Catch ex As Exception
                LogMessage(282, ex.Message)

                MessageBox.Show("Error: Unable to connect to server." & vbNewLine & "5004: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                DisconnectFromServer(False)
                Exit Sub
            End Try

            Try
                ' The reader is created only after the match is read, so its buffering cannot take
                ' bytes belonging to the serialized match; the same reader is kept for
                ' ReceiveMessage.
                _serverStream = _clientSocket.GetStream
                _serverReader = New StreamReader(_serverStream, ASCIIEncoding.ASCII)
                _serverStream.Flush()
                ' A non-numeric line makes CInt throw, which lands in the 5005 handler and
                ' disconnects.
                MyNetworkID = CInt(_serverReader.ReadLine())
            Catch ex As Exception
                LogMessage(283, ex.Message)

                MessageBox.Show("Error: Unable to connect to server." & vbNewLine & "5005: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                DisconnectFromServer(False)
                Exit Sub
            End Try


            Try
                _messageThread = New Thread(AddressOf ReceiveMessage)

                'start listening for broadcast messages from the server
                _messageThread.Start()
            Catch ex As Exception
                LogMessage(284, ex.Message)

                MessageBox.Show("Error: Unable to connect to server." & vbNewLine & "5006: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                DisconnectFromServer(False)
                Exit Sub
            End Try


            ' The footy stat form is checked first; whichever form exists is reconnected, switched
            ' to connected controls and announces itself to the server with its client type, and
            ' with neither form open the match form is shown instead.
            Try
                If FootyStatFormThread IsNot Nothing Then
                    FootyStatFormThread.Reconnect()
                    FootyStatFormThread.UpdateNetworkControls(ControlMode.NetworkConnect)
                    SendNetworkMessage(NetworkMessage.InitialiseClient, NetworkType.FootyStatClient)
                ElseIf InterchangeFormThread IsNot Nothing Then
                    InterchangeFormThread.Reconnect()
                    InterchangeFormThread.UpdateNetworkControls(ControlMode.NetworkConnect)
                    SendNetworkMessage(NetworkMessage.InitialiseClient, NetworkType.InterchangeClient)
                Else
                    Call ShowMatchForm(True)
                End If
            Catch ex As Exception
                LogMessage(285, ex.Message)

                MessageBox.Show("Error: Unable to connect to server." & vbNewLine & "5007: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                DisconnectFromServer(False)
                Exit Sub
            End Try


            ' Once connected, the dialogs that led to the connection are closed.
            Try
                If Application.OpenForms("MatchListForm") IsNot Nothing Then
                    MatchListForm.Close()
                End If
                If Application.OpenForms("ConnectionForm") IsNot Nothing Then
                    ConnectionForm.Close()
                End If

                If Application.OpenForms("ReconnectForm") IsNot Nothing Then
                    ReconnectForm.Close()
                End If
            Catch ex As Exception
                LogMessage(286, ex.Message)

                MessageBox.Show("Error: Unable to connect to server." & vbNewLine & "5008: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                DisconnectFromServer(False)
            End Try
        Else
            ' Reached when the stream lacks read or write access; the socket is closed and the
            ' interchange form switched to disconnected, without calling SetToNothing.
            Try
                If _serverStream.CanRead = False Then
                    SyncLock _accessLock
                        'terminate connection attempt in progress so don't allow another

                        _clientSocket.Close()
                        _endThread = True
                    End SyncLock
                    InterchangeFormThread.UpdateNetworkControls(ControlMode.NetworkDisconnect)
                    MessageBox.Show("Error: Cannot write data to this stream. Connection closed.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                If _serverStream.CanWrite = False Then
                    SyncLock _accessLock
                        'terminate connection attempt in progress so don't allow another

                        _clientSocket.Close()
                        _endThread = True
                    End SyncLock
                    InterchangeFormThread.UpdateNetworkControls(ControlMode.NetworkDisconnect)
                    MessageBox.Show("Error: Cannot read data from this stream. Connection closed.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                LogMessage(287, ex.Message)

                MessageBox.Show("Error: Unable to connect to server." & vbNewLine & "5009: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                DisconnectFromServer(False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads one line per message through the shared reader and hands its numeric value to the form
    ''' for this network type, repeating until _endThread is set.
    ''' </summary>
    Private Sub ReceiveMessage()
        'the client will read data from the server in this function
        While _endThread = False
            Try
                SyncLock _accessLock
                    ' Checked again under the lock so a disconnect since the loop test stops the
                    ' thread before another blocking read.
                    If _endThread = True Then
                        Exit While
                    End If
                End SyncLock
                _serverStream = _clientSocket.GetStream
                _serverStream.Flush()
                Dim networkMessage As String
                ' ReadLine blocks until a full line arrives and returns Nothing at end of stream,
                ' which is turned into an IOException so the handler ends the loop.
                networkMessage = _serverReader.ReadLine()
                If networkMessage Is Nothing Then Throw New IOException("The server closed the connection.")

                ' Only Server and Client types are routed; for any other network type the line is
                ' read and dropped.
                Select Case MyNetworkType
                    Case NetworkType.Server
                        'alert footy stat form of an incoming network message
                        If FootyStatFormThread IsNot Nothing Then
                            ' CLng throws InvalidCastException on a non-numeric line such as
                            ' "abc", which ends the loop below.
                            FootyStatFormThread.HandleNetworkMessage(CLng(networkMessage))
                        End If
                    Case NetworkType.Client
                        'alert interchange form of an incoming network message
                        If InterchangeFormThread IsNot Nothing Then
                            InterchangeFormThread.HandleNetworkMessage(CLng(networkMessage))
                        End If
                End Select
            Catch ex As Exception
                LogMessage(288, ex.Message)

                'This error will surface when you close the connection and then
                'try to re-open it.
                If TypeOf ex Is InvalidCastException Or _
                    TypeOf ex Is IOException Or _
                    TypeOf ex Is InvalidOperationException Or _
                    TypeOf ex Is NullReferenceException Then
                    _endThread = True
                End If
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Sends the message as its decimal digits plus a line feed, so 42 becomes the bytes for "42"
    ''' followed by LF, the same one-message-per-line framing ReceiveMessage reads.
    ''' </summary>
    Public Sub ClientSendMessage(ByVal message As Long)
        Try
            'send a message to the server.
            Dim buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(CStr(message) & vbLf)
            _serverStream.Write(buffer, 0, buffer.Length)
            _serverStream.Flush()

        Catch invalidEx As InvalidOperationException
            DisconnectFromServer(False)
            LogMessage(289, invalidEx.Message)
        Catch ex As Exception
            LogMessage(290, ex.Message)

            'You get this error message if you close the connection and then
            'try to re-open it.
        End Try
    End Sub

#End Region


#Region " Properties "

    ''' <summary>
    ''' Read by ConnectToServer for the address, port and name, so it must be set before connecting.
    ''' </summary>
    Public Property ServerConnection() As FTLibrary.Connection
        Get
            Return _serverConnection
        End Get
        Set(ByVal value As FTLibrary.Connection)
            _serverConnection = value
        End Set
    End Property

#End Region

End Module
End Namespace

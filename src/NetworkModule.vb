Imports LanmeRel.NetworkServer
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Module NetworkModule

    ''' <summary>
    ''' The role of this copy (MyNetworkType), which is also the type a client registers with the
    ''' server and the first digit of the messages relayed to clients of that type: FootyStat sends
    ''' 3xx and Interchange 4xx. Server and Client name the FootyStat and Interchange roles.
    ''' </summary>
    Public Enum NetworkType
        FootyEdit = 0
        Server = 3
        FootyStatClient = 3
        InterchangeServer = 4
        InterchangeClient = 4
        Client = 4
    End Enum

    ''' <summary>
    ''' Message IDs, the three digits after the sender in [100+sender][ID][data]. The first digit is
    ''' the recipient: 1 the server, 2 all, 3 FootyStat clients, 4 Interchange clients.
    ''' </summary>
    Public Enum NetworkMessage
        InitialiseClient = 101
        UpdatePlayer = 103
        HomePlayer = 403
        HomePlayerField = 404
        PlayerFieldLocation = 407
        AwayFieldPlayerMove = 408
        ClearHomeFieldPlayerSwitchList = 410
        MatchPlayerInjuryStatus = 414
        ChangePlayerPositionToBack = 416
        ChangePlayerPositionToForward = 417
        ChangePlayerPositionToMidfield = 418
        SetPlayerRotation = 421
        MatchPlayerFieldToBench = 422
        ManualAlertPlayer = 424
        MatchPlayerSwitch = 425
        HomePositionSwitch = 426
        UndoLastEvent = 427
    End Enum

    ''' <summary>
    ''' The states passed to the match forms' UpdateNetworkControls.
    ''' </summary>
    Public Enum ControlMode
        NetworkDisconnect = 0
        NetworkConnect = 1
    End Enum

    Public Sub Disconnect(ByVal manualDisconnect As Boolean)
        Try
            'is this a client, and if they are connected to a server, then disconnect
            If IsNetworkClient() = True Then
                LogMessage(291, "Disconnect Client")

                SendNetworkMessage(102, "")
                Call NetworkClient.DisconnectFromServer(manualDisconnect)
            Else
                'this is a server, stop the server
                If NetworkServerModule.ClientTable.Count > 0 Or NetworkServerModule.IsConnected() = True Then
                    LogMessage(292, "Disconnect Server")

                    SendNetworkMessage(102, "")
                    Call StopServer()
                End If
            End If
            Call NetworkClient.SetToNothing()
            Call NetworkServerModule.SetToNothing()
        Catch ex As Exception
            LogMessage(293, ex.Message)
        End Try
    End Sub

    Public Sub SendNetworkMessage(ByVal messageType As Integer, Optional ByVal messageData As String = "")
        Dim networkMessage As Long
        Try
            networkMessage = CLng(Format(MyNetworkID, "100") & messageType & messageData)

            'we are client sending to the server
            If IsNetworkClient() = True And NetworkClient.IsConnected() = True And NetworkClient.IsNothing() = False Then
                LogMessage(294, "SendNetworkMessage | Client | " & networkMessage)

                NetworkClient.ClientSendMessage(networkMessage)
            ElseIf NetworkServerModule.ClientTable.Count > 0 Or NetworkServerModule.IsConnected() = True Then
                'we are server sending to the client(s)
                LogMessage(295, "SendNetworkMessage | Server | " & networkMessage)

                NetworkServerModule.BroadcastMessage(networkMessage)
            ElseIf IsNetworkClient() = True And NetworkClient.IsConnected() = False And NetworkClient.IsConnected() = False Then
                'this should not ever happen, but just in case, capture the incident

                LogMessage(296, "Disconnect | Client")

                NetworkClient.DisconnectFromServer(False)
                NetworkClient.SetToNothing()
            End If
        Catch ex As Exception
            LogMessage(297, ex.Message)
        End Try
    End Sub

    Public Function LocalIPAddress() As String
        'uses using System.Net;
        Dim IPAddress As String = ""
        If My.Computer.Info.OSFullName.Contains("XP") = True Then
            IPAddress = Dns.GetHostAddresses(My.Computer.Name)(0).ToString
        Else
            Try
                Dim i As Integer = 0
                Dim addresses As System.Net.IPAddress() = Dns.GetHostAddresses(My.Computer.Name)
                Do
                    If i >= addresses.Length Then
                        IPAddress = ""
                        Exit Do
                    End If
                    IPAddress = addresses(i).ToString
                    If IPAddress.IndexOf(":") >= 0 Then
                        i += 1
                    Else
                        Exit Do
                    End If
                Loop
            Catch ex As Exception
                LogMessage(298, ex.Message)
            End Try
        End If

        Return IPAddress
    End Function

    Public Function LocalMACAddress() As String
        Try
            Dim nics As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces
            Dim NetAdapter As NetworkInterface = Nothing
            Dim MacAddress As String = ""
            For Each NetAdapter In nics
                MacAddress = NetAdapter.GetPhysicalAddress().ToString
                If Not MacAddress = String.Empty Then Return MacAddress
            Next
            Return ""
        Catch
            Return ""
        End Try
    End Function

    Public Function IsValidIPAddress(ByVal IPAddress As String) As Boolean
        Dim i As Long, OutStr As Object, Counter As Long, Result As Boolean
        On Error GoTo ErrHandler
        OutStr = Split(IPAddress, ".", -1, CompareMethod.Text)
        If IsArray(OutStr) Then
            For i = LBound(OutStr) To UBound(OutStr)
                Counter = Counter + 1
                OutStr(i) = CByte(OutStr(i))
            Next
            Result = (Counter = 4)
        End If
ErrHandler:
        IsValidIPAddress = Result
    End Function

End Module

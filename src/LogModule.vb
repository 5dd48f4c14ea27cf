Imports FTLibrary

Module LogModule

    ''' <summary>
    ''' Log codes of the LogMessage calls that name their code, numbered in the same run as the
    ''' plain codes of the calls around them.
    ''' </summary>
    Public Enum LogMessageType
        [Error] = 1
        DataTagImportError = 4
        DataTagExportError = 5
        VideoTagImportError = 6
        VideoTagExportError = 7
        Exception = 8
        Notification = 12
        ErrorMessage = 32
        TickHomePlayersError = 71
        TickHomeFieldPlayerError = 72
        TickHomeBenchPlayerError = 73
        TickHomePlayerAlertError = 74
        TickAwayTeamError = 75
        TickAwayPlayersError = 76
        DoAwayPlayerSwitchError = 164
        DoAwayPlayerRotationError = 165
        UndoAwayPlayerSwitchError = 166
        DoAwayPlayerToFieldError = 167
        DoAwayPlayerToFieldFromBenchError = 168
        DoAwayPlayerToFieldFromSubstituteError = 169
        UndoAwayPlayerToFieldError = 170
        UndoAwayPlayerToFieldFromBenchError = 171
        UndoAwayPlayerToFieldFromSubstituteError = 172
        DoAwayPlayerToBenchError = 173
        ArrangePlayersError = 238
        ProgramLog = 247
        Error_ = 254
        Fatal = 255
        REPORT_ERROR = 256
        DisconnectClient = 299
        StopServer = 300
        SetToNothing = 301
        StartServer = 302
        AcceptClientSynclocked = 303
        SerializeGlobalMatch = 304
        SendClientID = 305
        NewClientClass = 306
        AcceptClient = 307
        BroadcastMessageIOException = 308
        BroadcastMessage = 309
        StopClient = 310
        StartClient = 311
        ClientHandleMessage = 312
        ErrorLoggingDenied = 313
        ErrorCertificateSaveFailed = 314
        ErrorSettingsSaveFailed = 315
        ErrorPlayerSettingsSaveFailed = 316
        ErrorLeagueSaveFailed = 317
        ErrorMatchSaveFailed = 318
        ErrorMatchSaveFailedCustomDirectory = 319
        ErrorMatchBackupSaveFailed = 320
    End Enum

    Public Sub LogMessage(ByVal code As Integer, ByVal message As String)
        Try
            'Don't re-log if the top message in the list is the same
            If globalLog.Count > 0 Then
                If globalLog(globalLog.Count - 1).Code = code And globalLog(globalLog.Count - 1).Message = message Then Exit Sub
            End If

            'Add message to the log
            globalLog.Add(New Log With {.Code = code, .Message = Trim(message)})

            'Save the log
            SaveLog()

        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

End Module

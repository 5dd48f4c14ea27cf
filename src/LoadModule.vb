Imports System.IO
Imports FTLibrary
Imports System.Runtime.Serialization.Formatters.Binary

Module LoadModule

    Public Sub LoadCertificate()
        'Check (Pass.dat) exists
        If File.Exists(Path.Combine(DataFileDirectory, "Pass" & My.Resources.DataFileExtension)) Then
            Dim fileStream As New FileStream(Path.Combine(DataFileDirectory, "Pass" & My.Resources.DataFileExtension), FileMode.Open)
            Dim bf As New BinaryFormatter

            'Attempt to load certificate
            Try
                globalCertificate = CType(bf.Deserialize(fileStream), Certificate)
                fileStream.Close()

                'Save the backup
                SaveCertificateBackup()

            Catch ex As Exception
                'Log error message
                LogMessage(265, ex.Message)
                fileStream.Close()

                'Proceed to attempting load from backup file
                'Check (Pass.backup) exists
                If File.Exists(Path.Combine(DataFileDirectory, "Pass" & My.Resources.BackupFileExtension)) Then

                    'Attempt to load certificate from backup
                    Try
                        fileStream = New FileStream(Path.Combine(DataFileDirectory, "Pass" & My.Resources.BackupFileExtension), FileMode.Open)
                        globalCertificate = CType(bf.Deserialize(fileStream), Certificate)
                        fileStream.Close()

                        'Save the certificate
                        SaveCertificate()

                        'Log message
                        LogMessage(265, "Certificate successfully loaded from backup.")
                        Return

                    Catch exx As Exception
                        fileStream.Close()
                        MessageBox.Show(String.Format("Error: Unable to load license file.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                End If

                'If the backup fails, create a new blank certificate
                globalCertificate = New Certificate
                SaveCertificate()
                SaveCertificateBackup()
            End Try

        Else
            'Create a new blank certificate
            globalCertificate = New Certificate
            SaveCertificate()
            SaveCertificateBackup()
        End If
    End Sub

    Public Sub LoadSettings()
        'Check (Settings.dat) exists
        If File.Exists(Path.Combine(DataFileDirectory, "Settings" & My.Resources.DataFileExtension)) Then
            Dim fileStream As New FileStream(Path.Combine(DataFileDirectory, "Settings" & My.Resources.DataFileExtension), FileMode.Open)
            Dim bf As New BinaryFormatter

            'Attempt to load settings
            Try
                globalSettings = CType(bf.Deserialize(fileStream), Settings)
                fileStream.Close()

                'Save the backup
                SaveSettingsBackup()

            Catch ex As Exception
                'Log error message
                LogMessage(266, ex.Message)
                fileStream.Close()

                'Proceed to attempting load from backup file
                'Check (Settings.backup) exists
                If File.Exists(Path.Combine(DataFileDirectory, "Settings" & My.Resources.BackupFileExtension)) Then

                    'Attempt to load settings from backup
                    Try
                        fileStream = New FileStream(Path.Combine(DataFileDirectory, "Settings" & My.Resources.BackupFileExtension), FileMode.Open)
                        globalSettings = CType(bf.Deserialize(fileStream), Settings)
                        fileStream.Close()

                        'Save the settings
                        SaveSettings()

                        'Log message
                        LogMessage(266, "Settings successfully loaded from backup.")
                        Return
                    Catch exx As Exception
                        fileStream.Close()
                    End Try
                End If

                'If the backup fails, create a new blank settings file
                globalSettings = New Settings
                globalSettings.UpgradeVersion = Upgrade.UpgradeModule.SettingsVersion
                SaveSettings()
                SaveSettingsBackup()
            End Try

        Else
            'Create a new blank settings file
            globalSettings = New Settings
            globalSettings.UpgradeVersion = Upgrade.UpgradeModule.SettingsVersion
            SaveSettings()
            SaveSettingsBackup()
        End If
    End Sub

    Public Sub LoadPlayerSettings()
        'Check (Players.dat) exists
        If File.Exists(Path.Combine(DataFileDirectory, "Players" & My.Resources.DataFileExtension)) Then
            Dim fileStream As New FileStream(Path.Combine(DataFileDirectory, "Players" & My.Resources.DataFileExtension), FileMode.Open)
            Dim bf As New BinaryFormatter

            'Attempt to load player settings
            Try
                playerSettings = CType(bf.Deserialize(fileStream), List(Of MatchPlayerSettings))
                fileStream.Close()

                'Save the backup
                SavePlayerSettingsBackup()
            Catch ex As Exception
                'Log error message
                LogMessage(267, ex.Message)
                fileStream.Close()

                'Proceed to attempting load from backup file
                'Check (Players.backup) exists
                If File.Exists(Path.Combine(DataFileDirectory, "Players" & My.Resources.BackupFileExtension)) Then

                    'Attempt to load player settings from backup
                    Try
                        fileStream = New FileStream(Path.Combine(DataFileDirectory, "Players" & My.Resources.BackupFileExtension), FileMode.Open)
                        playerSettings = CType(bf.Deserialize(fileStream), List(Of MatchPlayerSettings))
                        fileStream.Close()

                        'Save the player settings
                        SavePlayerSettings()

                        'Log message
                        LogMessage(267, "Player Settings successfully loaded from backup.")
                        Return
                    Catch exx As Exception
                        fileStream.Close()
                    End Try
                End If

                'If the backup fails, create a new blank player settings file
                playerSettings = New List(Of MatchPlayerSettings)
                SavePlayerSettings()
                SavePlayerSettingsBackup()
            End Try
        Else
            'Create a new blank player settings file
            playerSettings = New List(Of MatchPlayerSettings)
            SavePlayerSettings()
            SavePlayerSettingsBackup()
        End If
    End Sub

    Public Function LoadMatch(ByVal filePath As String) As Match
        'Load the specified match data file
        Dim file As New FileStream(filePath, FileMode.Open)
        Try
            'Create a new binary formatter instance
            Dim bf As New BinaryFormatter With {.Binder = New DataFileBinder}
            Dim returnMatch As Match = CType(bf.Deserialize(file), Match)
            file.Close()

            Return returnMatch
        Catch ex As Exception
            'Log error message
            LogMessage(268, ex.Message)
            file.Close()
            Return Nothing
        End Try
    End Function

    Public Function LoadLeague(ByVal leagueName As String) As League
        leagueName = Replace(Replace(Replace(leagueName, " Seniors", ""), " Reserves", ""), My.Resources.DataFileExtension, "")

        'Load the specified league data file
        Dim file As New FileStream(Path.Combine(globalSettings.LeagueFileDirectory, leagueName & My.Resources.DataFileExtension), FileMode.Open)
        Try
            'Create a new binary formatter instance
            Dim bf As New BinaryFormatter With {.Binder = New DataFileBinder}
            Dim returnLeague As League = CType(bf.Deserialize(file), League)
            file.Close()

            Return returnLeague
        Catch ex As Exception
            'Log error message
            LogMessage(269, ex.Message)
            file.Close()
            Return Nothing
        End Try
    End Function

    Public Sub LoadLog()
        'Check (Logs.yyyyMMdd_ComputerName.dat) exists
        If File.Exists(Path.Combine(DataFileDirectory, "Logs\" & Format(Now, "yyyyMMdd") & "_" & My.Computer.Name & My.Resources.DataFileExtension)) Then
            Dim fileStream As New FileStream(Path.Combine(DataFileDirectory, "Logs\" & Format(Now, "yyyyMMdd") & "_" & My.Computer.Name & My.Resources.DataFileExtension), FileMode.Open)
            Dim bf As New BinaryFormatter

            'Attempt to load log
            Try
                globalLog = CType(bf.Deserialize(fileStream), List(Of Log))
                fileStream.Close()
            Catch ex As Exception
                fileStream.Close()

                'If the load fails, create a new blank log file
                globalLog = New List(Of Log)
                SaveLog()
            End Try
        Else
            'Create a new blank log file
            globalLog = New List(Of Log)
            SaveLog()
        End If
    End Sub

End Module

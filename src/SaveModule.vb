Imports FTLibrary

Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Module SaveModule

    ''' <summary>
    ''' Serializes GlobalCertificate with BinaryFormatter into DataFileDirectory under the name
    ''' "Pass" plus the data extension. The directory is created first because the FileStream
    ''' constructor fails if the folder is missing.
    ''' </summary>
    Public Sub SaveCertificate()
        If Not Directory.Exists(DataFileDirectory) Then
            Directory.CreateDirectory(DataFileDirectory)
        End If

        ' FileMode.Create truncates an existing file, so each save replaces the previous contents
        ' instead of appending to them.
        Dim stream As New FileStream(Path.Combine(DataFileDirectory, "Pass" & My.Resources.DataFileExtension), FileMode.Create)

        ' A serialization error is logged and swallowed, so callers get no exception. Because the
        ' Catch does not rethrow, the Close below runs whether or not serialization succeeded.
        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalCertificate)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorLoggingDenied, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' Writes the same certificate data to "Pass" plus the backup extension. This method does not
    ''' create DataFileDirectory, so the folder must already exist, for example after
    ''' SaveCertificate has run once.
    ''' </summary>
    Public Sub SaveCertificateBackup()
        Dim stream As New FileStream(Path.Combine(DataFileDirectory, "Pass" & My.Resources.BackupFileExtension), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalCertificate)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorCertificateSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' This overload writes to a caller-chosen folder and name. The data extension is appended only
    ''' when fileName lacks it, so "cert" and "cert" plus the extension both produce the same file.
    ''' </summary>
    Public Sub SaveCertificate(ByVal saveDirectory As String, ByVal fileName As String)
        If Not Directory.Exists(saveDirectory) Then
            Directory.CreateDirectory(saveDirectory)
        End If

        If Not fileName.EndsWith(My.Resources.DataFileExtension) Then
            fileName &= My.Resources.DataFileExtension
        End If

        Dim stream As New FileStream(Path.Combine(saveDirectory, fileName), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalCertificate)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorCertificateSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' Does the same as SaveCertificate for GlobalSettings, writing to "Settings" plus the data
    ''' extension, and logs with the settings error type.
    ''' </summary>
    Public Sub SaveSettings()
        If Not Directory.Exists(DataFileDirectory) Then
            Directory.CreateDirectory(DataFileDirectory)
        End If

        Dim stream As New FileStream(Path.Combine(DataFileDirectory, "Settings" & My.Resources.DataFileExtension), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalSettings)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorSettingsSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' Like the certificate backup, it relies on DataFileDirectory already existing.
    ''' </summary>
    Public Sub SaveSettingsBackup()
        Dim stream As New FileStream(Path.Combine(DataFileDirectory, "Settings" & My.Resources.BackupFileExtension), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalSettings)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorSettingsSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' Does the same for PlayerSettings, writing to "Players" plus the data extension in
    ''' DataFileDirectory.
    ''' </summary>
    Public Sub SavePlayerSettings()
        If Not Directory.Exists(DataFileDirectory) Then
            Directory.CreateDirectory(DataFileDirectory)
        End If

        Dim stream As New FileStream(Path.Combine(DataFileDirectory, "Players" & My.Resources.DataFileExtension), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, PlayerSettings)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorPlayerSettingsSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' This is the backup counterpart and also skips creating the directory.
    ''' </summary>
    Public Sub SavePlayerSettingsBackup()
        Dim stream As New FileStream(Path.Combine(DataFileDirectory, "Players" & My.Resources.BackupFileExtension), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, PlayerSettings)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorPlayerSettingsSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' The target folder comes from GlobalSettings.LeagueFileDirectory rather than
    ''' DataFileDirectory. The league's Name is the file name, so two leagues with the same Name
    ''' overwrite each other.
    ''' </summary>
    Public Sub SaveLeague(ByVal league As League)
        If Not Directory.Exists(GlobalSettings.LeagueFileDirectory) Then
            Directory.CreateDirectory(GlobalSettings.LeagueFileDirectory)
        End If

        Dim stream As New FileStream(Path.Combine(GlobalSettings.LeagueFileDirectory, league.Name & My.Resources.DataFileExtension), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, league)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorLeagueSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' Matches are grouped in a subfolder named by GlobalMatch.Year() under MatchFileDirectory. The
    ''' file name is the match Title plus the match extension, so saving the same title in the same
    ''' year replaces the earlier file.
    ''' </summary>
    Public Sub SaveMatch()
        If Not Directory.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year())) Then
            Directory.CreateDirectory(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year()))
        End If

        ' The year folder and the title are joined with a literal backslash instead of a second
        ' Path.Combine. On Windows this gives the same path.
        Dim stream As New FileStream(Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year()) & "\" & GlobalMatch.Title & My.Resources.MatchFileExtension, FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalMatch)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorMatchSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' This overload works like the custom-folder certificate save but appends the match extension.
    ''' Failures are logged under a separate custom-directory error type.
    ''' </summary>
    Public Sub SaveMatch(ByVal saveDirectory As String, ByVal fileName As String)
        If Not Directory.Exists(saveDirectory) Then
            Directory.CreateDirectory(saveDirectory)
        End If

        If Not fileName.EndsWith(My.Resources.MatchFileExtension) Then
            fileName &= My.Resources.MatchFileExtension
        End If

        Dim stream As New FileStream(Path.Combine(saveDirectory, fileName), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalMatch)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorMatchSaveFailedCustomDirectory, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' Keeps one rolling backup: every call overwrites "Backup" plus the match extension at the top
    ''' of MatchFileDirectory, not inside a year subfolder.
    ''' </summary>
    Public Sub SaveMatchBackup()
        If Not Directory.Exists(GlobalSettings.MatchFileDirectory) Then
            Directory.CreateDirectory(GlobalSettings.MatchFileDirectory)
        End If

        Dim stream As New FileStream(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension), FileMode.Create)

        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalMatch)
        Catch ex As Exception
            LogMessage(LogMessageType.ErrorMatchBackupSaveFailed, ex.Message)
        End Try

        stream.Close()
    End Sub

    ''' <summary>
    ''' Writes one file per machine per day into a Logs subfolder. The name is the date as yyyyMMdd,
    ''' an underscore, and the computer name, so machine PC1 gets "Logs\&lt;yyyyMMdd&gt;_PC1" plus
    ''' the data extension. A later save on the same day rewrites that file with the whole current
    ''' GlobalLog.
    ''' </summary>
    Public Sub SaveLog()
        If Not Directory.Exists(Path.Combine(DataFileDirectory, "Logs")) Then
            Directory.CreateDirectory(Path.Combine(DataFileDirectory, "Logs"))
        End If

        Dim stream As New FileStream(Path.Combine(DataFileDirectory, "Logs\" & Format(Now, "yyyyMMdd") & "_" & My.Computer.Name & My.Resources.DataFileExtension), FileMode.Create)

        ' Unlike the other savers, a failure here is neither logged nor rethrown.
        Try
            Dim FTbf As New BinaryFormatter
            FTbf.Serialize(stream, GlobalLog)
        Catch ex As Exception
        End Try

        stream.Close()
    End Sub

End Module

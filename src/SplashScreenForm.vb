' Startup work runs here: the load handler creates the local data folder, loads the certificate,
' settings, players and log, makes sure the data folders exist, merges the embedded league
' definitions into the league folder, runs the certificate and settings upgrades, and then starts
' a timer. When the timer ticks, it offers to restore a match backup, queues a mail if the stored
' version differs from the running one, starts the background workers and opens the match list
' form. Most stages have their own Try, so a failure logs its own code and the later stages still
' run.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports FTLibrary

Public NotInheritable Class SplashScreenForm

    Private Sub SplashScreenForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Set the version label
        VersionLabel.Text = "Version: " & My.Application.Info.Version.ToString
        ' Keeps the label's right edge 13 pixels inside the form. For example, a form 400 wide and
        ' a label 120 wide give a left of 267.
        VersionLabel.Location = New Point(Me.Width - 13 - VersionLabel.Width, VersionLabel.Top)

        ''Load required files
        'Check for required directories
        Try
            ' A failure here is logged and startup carries on to the loads below.
            If Not Directory.Exists(Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LanmeRel")) Then
                Directory.CreateDirectory(Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LanmeRel"))
            End If
        Catch ex As Exception
            LogMessage(47, ex.Message)
        End Try

        'Load certificate, settings, players and log data
        Try
            ' All four loads share one Try, so if one throws, the loads after it are skipped and
            ' only that one message is logged.
            LoadCertificate()

            LoadSettings()

            LoadPlayerSettings()

            LoadLog()
        Catch ex As Exception
            LogMessage(48, ex.Message)
        End Try

        'Confirm data directories exist
        Try
            ' These paths are read from GlobalSettings, so this block has to run after
            ' LoadSettings.
            If Not Directory.Exists(GlobalSettings.LeagueFileDirectory) Then
                Directory.CreateDirectory(GlobalSettings.LeagueFileDirectory)
            End If
            If Not Directory.Exists(GlobalSettings.MatchFileDirectory) Then
                Directory.CreateDirectory(GlobalSettings.MatchFileDirectory)
            End If
            If Not Directory.Exists(Path.Combine(DataFileDirectory, "Logs")) Then
                Directory.CreateDirectory(Path.Combine(DataFileDirectory, "Logs"))
            End If
            If Not Directory.Exists(Path.Combine(DataFileDirectory, "Logos")) Then
                Directory.CreateDirectory(Path.Combine(DataFileDirectory, "Logos"))
            End If
            ' Makes a subfolder of the match folder named after the current year number.
            If Not Directory.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, Now.Year.ToString)) Then
                Directory.CreateDirectory(Path.Combine(GlobalSettings.MatchFileDirectory, Now.Year.ToString))
            End If
        Catch ex As Exception
            LogMessage(49, ex.Message)
        End Try

        'Save or update league files
        Try
            ' UpdateLeagueFile catches its own errors, so one bad resource does not stop the
            ' others from being processed.
            UpdateLeagueFile(My.Resources.AFL)
            UpdateLeagueFile(My.Resources.NEAFL)
            UpdateLeagueFile(My.Resources.SANFL)
            UpdateLeagueFile(My.Resources.TAC_Cup)
            UpdateLeagueFile(My.Resources.TSL)
            UpdateLeagueFile(My.Resources.VFL)
            UpdateLeagueFile(My.Resources.WAFL)
        Catch ex As Exception
            LogMessage(50, ex.Message)
        End Try

        ''Upgrade scripts
        'Certificate
        ConvertCertificate()

        'Settings
        Upgrade.UpgradeModule.SettingsFile()

        'Update for expired flag
        If GlobalModule.GlobalCertificate.IsExpired And Not GlobalCertificate.ExpiredFlag Then
            ' The flag is saved the first time expiry is seen, so later starts skip this save.
            GlobalCertificate.ExpiredFlag = True
            SaveCertificate()
        End If

        ''Start splash
        SplashTimer.Start()
    End Sub

    ''' <summary>
    ''' Makes sure the certificate has a usable ExpiryDate. An empty date becomes 14 days from now.
    ''' A certificate that still has a positive ExpiryYear gets a new date: 14 days ahead if it is a
    ''' trial, otherwise a fixed date.
    ''' </summary>
    Private Sub ConvertCertificate()
        'Upgrade certificate
        If GlobalModule.GlobalCertificate.ExpiryDate = "" Then
            ' Stored as a day/month/year string with a two-digit day and month.
            GlobalCertificate.ExpiryDate = Format(Now.AddDays(14), "dd/MM/yyyy")
            SaveCertificate()
        End If

        If GlobalModule.GlobalCertificate.ExpiryYear > 0 Then
            If GlobalCertificate.TrialFlag Then
                GlobalCertificate.ExpiryDate = Format(Now.AddDays(14), "dd/MM/yyyy")
            Else
                GlobalCertificate.ExpiryDate = "31/12/2014"
            End If

            ' Setting the year to zero stops this conversion from running again on the next start.
            GlobalCertificate.ExpiryYear = 0
            SaveCertificate()
        End If
    End Sub

    ''' <summary>
    ''' Deserializes one embedded league. It is saved if no file exists yet, or if its Version is
    ''' higher than the saved one. Unless ClearUpdates is set, each update recorded on the old
    ''' league is replayed onto the new teams, matched by team name and player ID, so local edits
    ''' are kept when the bundled version is newer.
    ''' </summary>
    Private Sub UpdateLeagueFile(ByVal league As Byte())
        'Updates the selected league definition
        Try
            Dim InputMemStream As New IO.MemoryStream(league, True)
            Dim InputBinFormatter As New BinaryFormatter
            Dim NewLeague As League = CType(InputBinFormatter.Deserialize(InputMemStream), League)
            InputMemStream.Close()

            'Check if the league file already exists
            If File.Exists(Path.Combine(GlobalSettings.LeagueFileDirectory, NewLeague.Name & My.Resources.DataFileExtension)) Then
                ' If the bundled Version is not higher, nothing is saved and the existing file
                ' stays as it is.
                Dim OldLeague As League = LoadLeague(NewLeague.Name)

                'Confirm that the selected league definition is a new version
                If NewLeague.Version > OldLeague.Version Then
                    'If the league does not have cleared updates
                    If Not NewLeague.ClearUpdates Then
                        'Loop through all updates
                        For Each u As LeagueUpdate In OldLeague.Updates
                            ' Updates are applied in their recorded order, so a later update to
                            ' the same player overrides an earlier one.
                            Select Case u.Type
                                Case LeagueUpdate.Types.Addition
                                    'Add new players to existing teams
                                    For Each t As Team In NewLeague.Teams
                                        If t.Name = u.Team Then
                                            ' Appended only when the ID is not already in the roster.
                                            Dim PlayerExists As Boolean = False
                                            For Each p As Player In t.Players
                                                ' The ID is checked first, so an addition that the
                                                ' new definition already contains does not add the
                                                ' player a second time.
                                                If p.ID = u.Player.ID Then
                                                    PlayerExists = True
                                                    Exit For
                                                End If
                                            Next
                                            If Not PlayerExists Then t.Players.Add(u.Player)
                                            Exit For
                                        End If
                                    Next
                                Case LeagueUpdate.Types.Update
                                    'Update existing players
                                    For Each t As Team In NewLeague.Teams
                                        If t.Name = u.Team Then
                                            For Each p As Player In t.Players
                                                If p.ID = u.Player.ID Then
                                                    ' Replaces the matching entry in place. Exit For
                                                    ' follows at once, so the loop does not keep going
                                                    ' over the changed list. If no player has the ID,
                                                    ' the update is dropped.
                                                    t.Players(t.Players.IndexOf(p)) = u.Player
                                                    Exit For
                                                End If
                                            Next
                                            Exit For
                                        End If
                                    Next
                                Case LeagueUpdate.Types.Removal
                                    'Remove deleted players from existing teams
                                    For Each t As Team In NewLeague.Teams
                                        If t.Name = u.Team Then
                                            For Each p As Player In t.Players
                                                If p.ID = u.Player.ID Then
                                                    ' Exit For follows the removal straight away, so the
                                                    ' loop stops as soon as the list changes.
                                                    t.Players.Remove(p)
                                                    Exit For
                                                End If
                                            Next
                                            Exit For
                                        End If
                                    Next
                            End Select
                        Next
                    End If

                    'Save the updated league definition
                    SaveLeague(NewLeague)
                End If
            Else
                'Save the imported league definition
                SaveLeague(NewLeague)
            End If
        Catch ex As Exception
            ' Logged for each league separately, so the remaining resources are still processed.
            LogMessage(51, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the handover to the main program once the splash delay has passed.
    ''' </summary>
    Private Sub SplashTimer_Tick(sender As System.Object, e As System.EventArgs) Handles SplashTimer.Tick
        'When the timer has completed, start the program
        Try
            'Stop the splash timer
            SplashTimer.Stop()

            'Check for incomplete match files
            If CheckForMatchBackup() Then Exit Sub

            'Perform version update
            VersionUpdate()

            'Start the background workers
            If GlobalSettings.AutoUpdates And CheckForActiveInternet() Then
                ' The update worker starts only when automatic updates are on and an internet
                ' connection is found.
                UpdateWorker.RunWorkerAsync()
            End If

            ' Started after VersionUpdate so it can send any notice that was just queued.
            MailWorker.RunWorkerAsync()
        Catch ex As Exception
            LogMessage(52, ex.Message)
        End Try

        'Show the main match list form
        MatchListForm.Show()
        ' Reached even if a step above threw, so the match list is shown whatever failed.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when a backup file exists and the user chooses to load it. In that case
    ''' the caller skips the rest of startup, because the selector form is already open and this
    ''' form is closed. If the user declines, the backup is deleted. Any error is logged and returns
    ''' False.
    ''' </summary>
    Private Function CheckForMatchBackup() As Boolean
        'Check for incomplete match
        Try
            If IO.File.Exists(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension)) Then
                ' GlobalMatch is set before the prompt, so it stays set even if the user declines.
                GlobalMatch = LoadMatch(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension))

                If MessageBox.Show(String.Format("A backup of the following match was found:{0}{1}{0}Would you like to load this match?", vbNewLine, GlobalMatch.Title), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                    MatchSelectorFormThread = New MatchSelectorForm
                    MatchSelectorFormThread.Show()
                    Me.Close()
                    Return True
                Else
                    IO.File.Delete(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension))
                End If
            End If
        Catch ex As Exception
            LogMessage(53, ex.Message)
            Return False
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Compares the stored version with the running ProductVersion. A difference queues a mail and
    ''' then saves the running version, so only one mail is sent for each version change.
    ''' </summary>
    Private Sub VersionUpdate()
        'Checks the versioning
        If GlobalSettings.CurrentVersion <> Me.ProductVersion.ToString Then
            'If prior version unknown, software is new installation
            Dim NewMail As New MailItem
            ' An empty stored version gives the new-installation subject; anything else gives the
            ' updated subject.
            NewMail.Subject = If(GlobalSettings.CurrentVersion = "", "LanmeRel - New Installation", "LanmeRel - Software Updated")
            With NewMail
                ' GetMailBody receives True only when a previous version was stored.
                .Body = GetMailBody(GlobalSettings.CurrentVersion <> "")
            End With

            GlobalSettings.MailQueue.Add(NewMail)

            GlobalSettings.CurrentVersion = Me.ProductVersion.ToString
            SaveSettings()
        End If
    End Sub
End Class

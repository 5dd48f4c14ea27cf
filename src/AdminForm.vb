Imports FTLibrary

''' <summary>
''' Administration window that shows machine details, edits the global license certificate and
''' folder settings, builds a binary league file from a folder of text files, views binary log files
''' and renumbers team player lists. Each tab's buttons work on their own text boxes. Only the log
''' tab keeps state between clicks, in _selectedLog.
''' </summary>
Public Class AdminForm

#Region "General Routines"
    ''' <summary>
    ''' Handles the admin form closing event.
    ''' </summary>
    Private Sub AdminForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether from OK or the window's close box, so the match list is
        ' always shown again. Closing without OK skips both save routines, and edits are dropped.
        MatchListForm.Show()
    End Sub

    ''' <summary>
    ''' Handles the admin form load event.
    ''' </summary>
    Private Sub AdminForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.LanmeRelIcon
        ' The title is "Administration" followed by whatever suffix the certificate supplies.
        Me.Text = String.Format("Administration{0}", GlobalCertificate.TitleExtension)
        ' The three loaders only fill controls from the global objects and do not depend on each
        ' other's results, so their order is free.
        LoadSystemInformation()
        LoadLicenseSettings()
        LoadApplicationSettings()
    End Sub
#End Region

#Region "OK button"
    ''' <summary>
    ''' Handles the OK button click event.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' License fields go into GlobalCertificate before SaveApplicationSettings runs. That
        ' routine calls SaveCertificate again, so the certificate is written twice with the same
        ' edited values.
        SaveLicenseSettings()
        SaveApplicationSettings()
        ' Close raises FormClosing, which shows the match list form.
        Me.Close()
    End Sub
#End Region

#Region "Load Information Tab"

#Region "Load System Information"
    ''' <summary>
    ''' Loads the system information.
    ''' </summary>
    Private Sub LoadSystemInformation()
        SystemVersionTextBox.Text = My.Computer.Info.OSVersion.ToString
        ' The byte count is divided by 1024 three times to give gibibytes, then rounded to two
        ' places. For example, 8589934592 bytes becomes "8 GB", and 1610612736 bytes becomes "1.5
        ' GB".
        PhysicalRAMTextBox.Text = Math.Round(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024 / 1024, 2) & " GB"
        AvailableRAMTextBox.Text = Math.Round(My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024 / 1024, 2) & " GB"
        IPAddressTextBox.Text = LocalIPAddress()
        DisplayResolutionTextBox.Text = My.Computer.Screen.Bounds.Width & " x " & My.Computer.Screen.Bounds.Height
        ' The Boolean result is converted implicitly, so the box shows "True" or "False".
        IsAdministratorTextBox.Text = IsLocalAdministrator()
        RegionCodeTextBox.Text = System.Threading.Thread.CurrentThread.CurrentCulture.Name
    End Sub
    ''' <summary>
    ''' Returns if current user is an administrator.
    ''' </summary>
    Private Function IsLocalAdministrator() As Boolean
        ' An unauthenticated user is reported as not an administrator without checking roles.
        ' Otherwise the result is membership of the role named "Administrators".
        If My.User.IsAuthenticated Then
            If My.User.IsInRole("Administrators") Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
#End Region

#Region "Load License Settings"
    ''' <summary>
    ''' Loads the license settings.
    ''' </summary>
    Private Sub LoadLicenseSettings()
        LicenseUniqueIDTextBox.Text = GlobalCertificate.UniqueID
        LicenseClubNameTextBox.Text = GlobalCertificate.ClubName
        LicenseAdminCheckBox.Checked = GlobalCertificate.AdminFlag
        LicenseSuperAdminCheckBox.Checked = GlobalCertificate.SuperAdminFlag
        LicenseTrialCheckBox.Checked = GlobalCertificate.TrialFlag
        LicenseExpiryDateComboBox.Text = GlobalCertificate.ExpiryDate
        ' Each stored type value is used directly as a list position. It must lie within that
        ' combo box's item count, or -1 to clear the selection, or the assignment throws.
        LicenseFootyEditComboBox.SelectedIndex = GlobalCertificate.FootyEditType
        LicenseFootyEditExpiresCheckBox.Checked = GlobalCertificate.FootyEditExpiryFlag
        LicenseFootyStatComboBox.SelectedIndex = GlobalCertificate.FootyStatType
        LicenseFootyStatExpiresCheckBox.Checked = GlobalCertificate.FootyStatExpiryFlag
        LicenseInterchangeComboBox.SelectedIndex = GlobalCertificate.InterchangeType
        LicenseInterchangeExpiresCheckBox.Checked = GlobalCertificate.InterchangeExpiryFlag
    End Sub
#End Region

#Region "Load Application Settings"
    ''' <summary>
    ''' Loads the application settings.
    ''' </summary>
    Private Sub LoadApplicationSettings()
        ' This box is read back on save only to create the folder. Nothing assigns its text back
        ' to DataFileDirectory.
        DataFileDirectoryTextBox.Text = DataFileDirectory
        LeagueFileDirectoryTextBox.Text = GlobalSettings.LeagueFileDirectory
        MatchFileDirectoryTextBox.Text = GlobalSettings.MatchFileDirectory
    End Sub
#End Region

    ''' <summary>
    ''' Handles the LeagueFileDirectoryButton click event.
    ''' </summary>
    Private Sub LeagueFileDirectoryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeagueFileDirectoryButton.Click
        Dim folderDialog As New FolderBrowserDialog

        folderDialog.Description = "Select the directory which will contain all league files"

        With folderDialog
            If .ShowDialog = DialogResult.OK Then
                LeagueFileDirectoryTextBox.Text = .SelectedPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles the MatchFileDirectoryButton click event.
    ''' </summary>
    Private Sub MatchFileDirectoryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchFileDirectoryButton.Click
        Dim folderDialog As New FolderBrowserDialog

        folderDialog.Description = "Select the directory which will contain all match files"

        With folderDialog
            If .ShowDialog = DialogResult.OK Then
                MatchFileDirectoryTextBox.Text = .SelectedPath
            End If
        End With
    End Sub

#Region "Save Application Settings"
    ''' <summary>
    ''' Saves the application settings.
    ''' </summary>
    Private Sub SaveApplicationSettings()

        ' Each folder is created only if missing. An empty or invalid path makes CreateDirectory
        ' throw, and then neither SaveCertificate nor SaveSettings below runs.
        If Not IO.Directory.Exists(DataFileDirectoryTextBox.Text) Then
            IO.Directory.CreateDirectory(DataFileDirectoryTextBox.Text)
        End If
        If Not IO.Directory.Exists(LeagueFileDirectoryTextBox.Text) Then
            IO.Directory.CreateDirectory(LeagueFileDirectoryTextBox.Text)
        End If
        If Not IO.Directory.Exists(MatchFileDirectoryTextBox.Text) Then
            IO.Directory.CreateDirectory(MatchFileDirectoryTextBox.Text)
        End If

        ' The certificate is saved before GlobalSettings takes the new folder paths, and
        ' SaveSettings then persists those paths.
        SaveCertificate()

        GlobalSettings.LeagueFileDirectory = LeagueFileDirectoryTextBox.Text
        GlobalSettings.MatchFileDirectory = MatchFileDirectoryTextBox.Text

        SaveSettings()
    End Sub

    ''' <summary>
    ''' Saves the license settings.
    ''' </summary>
    Private Sub SaveLicenseSettings()
        GlobalCertificate.ClubName = LicenseClubNameTextBox.Text
        GlobalCertificate.AdminFlag = LicenseAdminCheckBox.Checked
        GlobalCertificate.SuperAdminFlag = LicenseSuperAdminCheckBox.Checked
        GlobalCertificate.TrialFlag = LicenseTrialCheckBox.Checked
        GlobalCertificate.ExpiryDate = LicenseExpiryDateComboBox.Text
        GlobalCertificate.FootyEditType = LicenseFootyEditComboBox.SelectedIndex
        GlobalCertificate.FootyEditExpiryFlag = LicenseFootyEditExpiresCheckBox.Checked
        GlobalCertificate.FootyStatType = LicenseFootyStatComboBox.SelectedIndex
        GlobalCertificate.FootyStatExpiryFlag = LicenseFootyStatExpiresCheckBox.Checked
        GlobalCertificate.InterchangeType = LicenseInterchangeComboBox.SelectedIndex
        GlobalCertificate.InterchangeExpiryFlag = LicenseInterchangeExpiresCheckBox.Checked
        ' Derived last, from the certificate's Remaining value: exactly 0 sets the expired flag,
        ' and any other value clears it.
        GlobalCertificate.ExpiredFlag = (GlobalCertificate.Remaining = 0)

        SaveCertificate()
    End Sub

#End Region

#End Region

#Region "Create League Tab"
    ''' <summary>
    ''' Picks the source folder that CreateLeagueButton_Click reads League.dat, Venues.dat and the
    ''' team .txt files from.
    ''' </summary>
    Private Sub CreateLeagueDirectoryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateLeagueDirectoryButton.Click
        Dim folderDialog As New FolderBrowserDialog

        folderDialog.Description = "Select directory containing the league files"

        With folderDialog
            If .ShowDialog = DialogResult.OK Then
                CreateLeagueDirectoryTextBox.Text = .SelectedPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds a League object from text files in the chosen folder and writes it with
    ''' BinaryFormatter into that same folder. No file reads or parses are guarded, so a malformed
    ''' line or missing field throws out of the handler.
    ''' </summary>
    Private Sub CreateLeagueButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateLeagueButton.Click
        Dim newLeague As New League, dirInfo As IO.DirectoryInfo, fileInfo As IO.FileInfo, teamFile As IO.StreamReader, newTeam As Team, leagueFile As IO.StreamReader, venueFile As IO.StreamReader, newPlayer As Player, fields() As String, fileStream As IO.FileStream, binaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter

        If Not IO.Directory.Exists(CreateLeagueDirectoryTextBox.Text) Then
            MessageBox.Show(String.Format("Directory does not exist.{0}Please select another directory.", vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            CreateLeagueDirectoryTextBox.Focus()
            Exit Sub
        End If

        dirInfo = New IO.DirectoryInfo(CreateLeagueDirectoryTextBox.Text)

        ' All three checks must pass. There must be at least one .txt team file, and both
        ' League.dat and Venues.dat must exist.
        If dirInfo.GetFiles("*.txt").Count = 0 Or _
            (Not IO.File.Exists(IO.Path.Combine(dirInfo.FullName, "League.dat"))) Or _
            (Not IO.File.Exists(IO.Path.Combine(dirInfo.FullName, "Venues.dat"))) Then
            MessageBox.Show(String.Format("Directory must contain at least one team file, a league file and a venue file.{0}Please select another directory.", vbCrLf), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            CreateLeagueDirectoryTextBox.Focus()
            Exit Sub
        End If

        ' League.dat is read as exactly five lines in order: name, version, reserves flag,
        ' substitute rule flag and clear-updates flag.
        leagueFile = IO.File.OpenText(IO.Path.Combine(dirInfo.FullName, "League.dat"))

        With newLeague
            .Name = leagueFile.ReadLine
            .Version = leagueFile.ReadLine
            ' CBool needs convertible text such as "True" or "False". Any other text throws
            ' InvalidCastException.
            .HasReserves = CBool(leagueFile.ReadLine)
            .SubstituteRule = CBool(leagueFile.ReadLine)
            .ClearUpdates = CBool(leagueFile.ReadLine)
        End With

        leagueFile.Close()

        venueFile = IO.File.OpenText(IO.Path.Combine(dirInfo.FullName, "Venues.dat"))

        With venueFile
            ' Every remaining line, including blank ones, becomes one venue entry in file order.
            Do While .Peek <> -1
                newLeague.Venues.Add(.ReadLine)
            Loop
        End With

        venueFile.Close()

        For Each fileInfo In dirInfo.GetFiles("*.txt")
            newTeam = New Team
            ' The team name is the file name without its extension, so "Hawks.txt" becomes team
            ' "Hawks". The same name is used to find the logo below.
            newTeam.Name = Replace(fileInfo.Name, fileInfo.Extension, "")
            teamFile = IO.File.OpenText(fileInfo.FullName)
            With teamFile
                newTeam.HasReserves = CBool(.ReadLine)
                ' The second line is skipped. This matches the team file layout that
                ' CreateTeamButton_Click writes: a flag line, a blank line, then player rows.
                .ReadLine()
                Do While .Peek <> -1
                    ' Each row must be "ID,Number,LastName,FirstName". A row with fewer than four
                    ' comma-separated fields throws, and a comma inside a name shifts the later
                    ' fields.
                    fields = Split(.ReadLine, ",")
                    newPlayer = New Player
                    With newPlayer
                        .ID = fields(0)
                        .Number = fields(1)
                        .LastName = fields(2)
                        .FirstName = fields(3)
                    End With
                    newTeam.Players.Add(newPlayer)
                    ' ID "0" is what CreateTeamButton_Click leaves on unmatched custom-marked
                    ' players, so such a team's name is shown here.
                    If newPlayer.ID = "0" Then
                        MessageBox.Show(newTeam.Name)
                    End If
                Loop
            End With
            ' The logo is looked up as Logos\<team name>.png under the source folder. A missing
            ' logo only shows a notice, and the team is still added.
            If IO.File.Exists(IO.Path.Combine(dirInfo.FullName, "Logos", newTeam.Name & ".png")) Then
                newTeam.Logo = Image.FromFile(IO.Path.Combine(dirInfo.FullName, "Logos", newTeam.Name & ".png"))
            Else
                MessageBox.Show("Logo not found for " & newTeam.Name, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
            newLeague.Teams.Add(newTeam)
        Next

        ' The output is named from the league's first line plus the data file extension resource.
        ' FileMode.Create overwrites any existing file of that name.
        fileStream = New IO.FileStream(IO.Path.Combine(dirInfo.FullName, newLeague.Name & My.Resources.DataFileExtension), IO.FileMode.Create)
        binaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        binaryFormatter.Serialize(fileStream, newLeague)
        fileStream.Close()

        MessageBox.Show(String.Format("The {0} league file was successfully created.", newLeague.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub
#End Region

#Region "Log Viewer Tab"
    ''' <summary>
    ''' Holds the last log list loaded. Its order matches LogListView's rows, because the list view
    ''' is filled straight from it, so a row index can index this list.
    ''' </summary>
    Dim _selectedLog As List(Of Log)
    Private Sub LogFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogFileButton.Click
        Dim fileDialog As New OpenFileDialog

        fileDialog.Title = "Select log file"

        With fileDialog
            If .ShowDialog = DialogResult.OK Then
                Try
                    LogFileTextBox.Text = .FileName
                    ' Using closes the stream even when deserialization fails. The failure then
                    ' lands in the Catch below, which shows only a message.
                    Using fs As New IO.FileStream(.FileName, IO.FileMode.Open)
                        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New DataFileBinder}
                        ' DataFileBinder is set as the formatter's binder, so it takes part in
                        ' resolving the stored type names. The returned Object is converted
                        ' implicitly to a list of Log, and a different stored type throws into the
                        ' Catch.
                        _selectedLog = bf.Deserialize(fs)
                    End Using

                    ' The rows are rebuilt from scratch, so a newly loaded file replaces the
                    ' previous entries instead of appending.
                    LogListView.Items.Clear()
                    For Each log In _selectedLog
                        LogListView.Items.Add(New ListViewItem(New String() {log.Code, log.TimeOfDay}))
                    Next

                Catch ex As Exception
                    MessageBox.Show("Error: Unable to open the log file." & vbCrLf & _
                                    ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            End If
        End With
    End Sub

    Private Sub LogListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogListView.SelectedIndexChanged
        ' The detail boxes update only when exactly one row is selected. Clearing the selection or
        ' selecting several rows leaves the last details showing.
        If LogListView.SelectedItems.Count = 1 Then
            LogTimeTextBox.Text = _selectedLog(LogListView.SelectedItems(0).Index).TimeOfDay
            LogCodeTextBox.Text = _selectedLog(LogListView.SelectedItems(0).Index).Code
            LogMessageTextBox.Text = _selectedLog(LogListView.SelectedItems(0).Index).Message
        End If
    End Sub

    Private Sub LogFileConvertButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogFileConvertButton.Click
        ' Before any log has loaded there is nothing to write, so the click does nothing.
        If _selectedLog Is Nothing Then Exit Sub
        ' The text file sits beside the log, with ".txt" appended to the full name:
        ' "C:\logs\run.log" becomes "C:\logs\run.log.txt". An existing file is overwritten.
        Using textWriter As New IO.StreamWriter(LogFileTextBox.Text & ".txt")
            For Each log In _selectedLog
                ' Each line reads "[time] code - message". Trim removes leading and trailing
                ' spaces from the message only.
                textWriter.WriteLine(String.Format("[{0}] {1} - {2}", log.TimeOfDay, log.Code, Trim(log.Message)))
            Next
        End Using
    End Sub
#End Region

#Region "Create Team Tab"
    Private Sub CreateTeamOldFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTeamOldFileButton.Click
        Dim fileDialog As New OpenFileDialog

        fileDialog.Filter = "Text Files|*.txt"

        With fileDialog
            If .ShowDialog = DialogResult.OK Then
                CreateTeamOldFileTextBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub CreateTeamNewFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTeamNewFileButton.Click
        Dim fileDialog As New OpenFileDialog

        fileDialog.Filter = "Text Files|*.txt"

        With fileDialog
            If .ShowDialog = DialogResult.OK Then
                CreateTeamNewFileTextBox.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Gives each player in a new roster file a stable ID. Names found in the old team file, or in
    ''' the optional aligned file, keep their old ID. Other unmarked names get fresh sequential IDs.
    ''' The result is written in the team file layout that CreateLeagueButton_Click reads.
    ''' </summary>
    Private Sub CreateTeamButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTeamButton.Click
        Dim oldTeamList As New List(Of Player)
        Dim newTeamList As New List(Of Player)
        Dim alignedFile As IO.StreamReader, tempFile As IO.StreamReader, newFile As IO.StreamReader, fields() As String, newID As Integer, newPlayer As Player, alignedPlayer As Player, saveFileDialog As SaveFileDialog, outFile As IO.StreamWriter
        Dim Gender As Boolean

        ' The starting ID must be an integer. Non-numeric text makes CInt throw before any file is
        ' opened.
        newID = CInt(CreateTeamIDTextBox.Text)

        tempFile = IO.File.OpenText(CreateTeamOldFileTextBox.Text)

        ' The old file's first line is kept as-is and written back as the first line of the
        ' output. Its second line is skipped.
        Gender = CBool(tempFile.ReadLine)
        tempFile.ReadLine()

        Do While tempFile.Peek <> -1
            fields = Split(tempFile.ReadLine, ",")
            oldTeamList.Add(New Player With {.ID = fields(0), .Number = fields(1), .LastName = fields(2), .FirstName = fields(3)})
        Loop

        tempFile.Close()

        ' The aligned file is optional. When given, its players are merged into the same lookup
        ' list after skipping its two header lines, and the first match found wins.
        If CreateTeamAlignedTextBox.Text <> String.Empty Then


            alignedFile = IO.File.OpenText(CreateTeamAlignedTextBox.Text)

            alignedFile.ReadLine()
            alignedFile.ReadLine()

            Do While alignedFile.Peek <> -1
                fields = Split(alignedFile.ReadLine, ",")
                oldTeamList.Add(New Player With {.ID = fields(0), .Number = fields(1), .LastName = fields(2), .FirstName = fields(3)})
            Loop

            alignedFile.Close()

        End If

        newFile = IO.File.OpenText(CreateTeamNewFileTextBox.Text)

        ' The new roster has no header lines. Each row is "Number,LastName,FirstName", and every
        ' player starts with ID 0.
        Do While newFile.Peek <> -1
            fields = Split(newFile.ReadLine, ",")
            newTeamList.Add(New Player With {.ID = 0, .Number = fields(0), .LastName = fields(1), .FirstName = fields(2), .CustomName = "False"})
            ' A "*" or "#" in either name marks the player as custom. An unmatched custom player
            ' keeps ID 0 instead of taking a new number.
            If newTeamList(newTeamList.Count - 1).LastName.Contains("*") Or _
                newTeamList(newTeamList.Count - 1).FirstName.Contains("*") Or _
                newTeamList(newTeamList.Count - 1).LastName.Contains("#") Or _
                newTeamList(newTeamList.Count - 1).FirstName.Contains("#") Then
                newTeamList(newTeamList.Count - 1).CustomName = "True"
            End If
        Loop

        newFile.Close()


        For Each newPlayer In newTeamList
            For Each alignedPlayer In oldTeamList
                ' Both names must match after lower-casing and removing "*" and "#". For example,
                ' new "SMITH*,John" matches old "Smith,John" and takes its ID.
                If Replace(Replace(newPlayer.LastName.ToLower, "*", ""), "#", "") = Replace(Replace(alignedPlayer.LastName.ToLower, "*", ""), "#", "") And Replace(Replace(newPlayer.FirstName.ToLower, "*", ""), "#", "") = Replace(Replace(alignedPlayer.FirstName.ToLower, "*", ""), "#", "") Then
                    newPlayer.ID = alignedPlayer.ID
                    ' Leaves the inner loop and jumps past the new-ID block, so a matched player
                    ' never uses up a number.
                    GoTo MatchFound
                End If
            Next

            If newPlayer.CustomName = "False" Then
                ' With 500 in the box, the first unmatched unmarked player gets 500 and the box
                ' becomes 501. The box then holds the next free ID for a later run.
                newPlayer.ID = newID
                newID = newID + 1
                CreateTeamIDTextBox.Text = CStr(newID)
            End If
' Target of the jump for matched players. The loop simply moves to the next new player.
MatchFound:
        Next

        saveFileDialog = New SaveFileDialog
        saveFileDialog.Filter = "Text Files|*.txt"
        saveFileDialog.DefaultExt = "txt"
        saveFileDialog.AddExtension = True

        With saveFileDialog
            If .ShowDialog = DialogResult.OK Then
                outFile = New IO.StreamWriter(.FileName)
                ' The output keeps the old file's first line and a blank second line. The readers
                ' skip that blank line.
                outFile.WriteLine(Gender.ToString)
                outFile.WriteLine("")
                For Each playerItem In newTeamList
                    ' Names are converted to proper case with the markers removed, so "BROWN*" is
                    ' written as "Brown". IDs are written as assigned, including 0 for unmatched
                    ' custom players.
                    outFile.WriteLine(String.Format("{0},{1},{2},{3}", _
                                                    playerItem.ID, _
                                                    playerItem.Number, _
                                                    Replace(Replace(StrConv(playerItem.LastName, VbStrConv.ProperCase), "*", ""), "#", ""), _
                                                    Replace(Replace(StrConv(playerItem.FirstName, VbStrConv.ProperCase), "*", ""), "#", "")))
                Next
                outFile.Close()
            End If
        End With
    End Sub

    Private Sub CreateTeamAlignedClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTeamAlignedClearButton.Click
        ' With the box empty, CreateTeamButton_Click skips the aligned merge and matches only
        ' against the old team file.
        CreateTeamAlignedTextBox.Clear()
    End Sub

    Private Sub CreateTeamAlignedBrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTeamAlignedBrowseButton.Click
        Dim fileDialog As New OpenFileDialog

        fileDialog.Filter = "Text Files|*.txt"

        With fileDialog
            If .ShowDialog = DialogResult.OK Then
                CreateTeamAlignedTextBox.Text = .FileName
            End If
        End With
    End Sub
#End Region

End Class

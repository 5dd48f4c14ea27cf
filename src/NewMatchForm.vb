''' <summary>
''' Collects the details of a new match on a WinForms dialog and writes each edit straight into the
''' shared GlobalMatch object, refreshing TitleTextBox from GlobalMatch.ToString after most changes.
''' On load it creates a fresh match, fills the league list from the data files in the league
''' directory, and leaves the team and venue lists holding a placeholder until a league is picked.
''' Picking a league reloads that league to fill the team and venue lists. OkCheck runs after each
''' required field changes and enables OK only when every required field holds a real value.
''' Confirming hands over to SelectPlayersForm, and closing without confirming returns to
''' MatchListForm.
''' </summary>
Public Class NewMatchForm
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If MessageBox.Show(My.Resources.CorrectInformation, My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            ' Title is fixed from the match's text at the moment of confirmation, so later edits
            ' to the match object do not change it.
            GlobalMatch.Title = GlobalMatch.ToString
            SelectPlayersForm.Show()
            ' Hide rather than Close, so FormClosing does not run here and MatchListForm is not
            ' shown alongside SelectPlayersForm.
            Me.Hide()
        End If
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
    Private Sub NewMatchForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Looks up SelectPlayersForm by name among open forms; if the user has not moved on to it,
        ' closing this dialog returns to the match list instead of leaving no window.
        If Application.OpenForms.Item("SelectPlayersForm") Is Nothing Then MatchListForm.Show()
    End Sub

    Private Sub NewMatchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.LanmeRelIcon
            Me.Text = "New Match" & GlobalCertificate.TitleExtension()
        Catch ex As Exception
            MessageBox.Show("Error 1040: Unable to load form." & vbCrLf & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
        Try
            LoadDefaultProperties()
        Catch ex As Exception
            MessageBox.Show("Error 1041: Unable to load form." & vbCrLf & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
        ' Each opposition option is enabled when TrialFlag is set or the matching certificate
        ' value is above 1; a value of 0 or 1 leaves it disabled.
        RecordOppositionStatisticsCheckBox.Enabled = GlobalCertificate.TrialFlag Or GlobalCertificate.FootyStatType > 1
        RecordOppositionInterchangeCheckBox.Enabled = GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 1
    End Sub

    Private Sub LoadDefaultProperties()
        Try
            ' Must run before the control setup below, because setting the date and title raises
            ' handlers that write into GlobalMatch.
            GlobalMatch = New FTLibrary.Match() With {.UpgradeVersion = Upgrade.UpgradeModule.MatchVersion}
        Catch ex As Exception
            MessageBox.Show("Error 1042: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
        Try ' Load all League files
            Dim dir As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(GlobalSettings.LeagueFileDirectory)
            ' Every file in the league directory with the data extension is loaded by name; a
            ' league with reserves adds two entries, e.g. a league named X yields "X Reserves" and
            ' "X Seniors".
            For Each File As System.IO.FileInfo In dir.GetFiles("*" & My.Resources.DataFileExtension)
                Dim objLeague As FTLibrary.League = LoadLeague(File.Name)
                If objLeague.HasReserves Then
                    LeagueComboBox.Items.Add(objLeague.Name & " Reserves")
                    LeagueComboBox.Items.Add(objLeague.Name & " Seniors")
                Else
                    LeagueComboBox.Items.Add(objLeague.Name)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Error 1043: Unable to load league files." & vbCrLf & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try ' LeagueFiles
        Try
            ' Setting Value can raise DateComboBox_ValueChanged, which stores the picker's text as
            ' the match date and refreshes the title.
            DateComboBox.Value = Now
            ' These placeholder entries are text only; OkCheck treats "Select league" as empty, so
            ' OK stays disabled until a league fills the real lists.
            HomeComboBox.Items.Add("Select league")
            AwayComboBox.Items.Add("Select league")
            VenueComboBox.Items.Add("Select league")
        Catch ex As Exception
            MessageBox.Show("Error 1044: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
        Try
            TitleTextBox.Text = GlobalMatch.ToString
        Catch ex As Exception
            MessageBox.Show("Error 1045: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub OkCheck()
        ' All conditions are evaluated with Or; any one true disables OK. For example, venue
        ' "Other" with an empty VenueTextBox disables OK even when every other field is filled.
        If RoundTextBox.Text = "" Or LeagueComboBox.Text = "" Or HomeComboBox.Text = "" Or HomeComboBox.Text = "Select league" Or HomeComboBox.Text = "No teams available" Or AwayComboBox.Text = "" Or AwayComboBox.Text = "Select league" Or AwayComboBox.Text = "No teams available" Or VenueComboBox.Text = "" Or VenueComboBox.Text = "Select league" Or VenueComboBox.Text = "No venues available" Or (VenueComboBox.Text = "Other" And VenueTextBox.Text = "") Then
            OkButton.Enabled = False
        Else
            OkButton.Enabled = True
        End If
    End Sub
    Private Sub RoundTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoundTextBox.TextChanged
        GlobalMatch.Round = RoundTextBox.Text
        TitleTextBox.Text = GlobalMatch.ToString
        OkCheck()
    End Sub

    Private Sub LeagueComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeagueComboBox.SelectedIndexChanged
        GlobalMatch.League = LeagueComboBox.Text
        TitleTextBox.Text = GlobalMatch.ToString
        ' Lists are rebuilt only for a real league selection; the old team and venue choices are
        ' cleared, so previous selections are lost.
        If Not LeagueComboBox.Text = "" And
            Not LeagueComboBox.Text = "No leagues available" Then
            HomeComboBox.Items.Clear()
            AwayComboBox.Items.Clear()
            VenueComboBox.Items.Clear()
            Dim objLeague As FTLibrary.League = LoadLeague(LeagueComboBox.Text)
            For Each Team As FTLibrary.Team In objLeague.Teams
                ' An entry containing "Reserves" lists only teams that have reserves; any other
                ' entry lists every team in the league.
                If LeagueComboBox.Text.Contains("Reserves") Then
                    If Team.HasReserves Then
                        HomeComboBox.Items.Add(Team.Name)
                        AwayComboBox.Items.Add(Team.Name)
                    End If
                Else
                    HomeComboBox.Items.Add(Team.Name)
                    AwayComboBox.Items.Add(Team.Name)
                End If
            Next Team
            ' "Other" is added only to the away list, and only if Practice is already checked when
            ' the league is chosen; toggling Practice later does not rebuild the list.
            If PracticeCheckBox.Checked Then AwayComboBox.Items.Add("Other")
            ' Setting Checked raises SubstituteCheckBox_CheckedChanged, which copies the value
            ' into GlobalMatch.SubstituteRules.
            SubstituteCheckBox.Checked = objLeague.SubstituteRule Or GlobalMatch.NABCup
            RecordOppositionInterchangeCheckBox.Enabled = True
            For Each Venue As String In objLeague.Venues
                VenueComboBox.Items.Add(Venue)
            Next Venue
            ' "Other" is always offered as a venue, which shows VenueTextBox for a free-text
            ' venue.
            VenueComboBox.Items.Add("Other")
        End If
        OkCheck()
    End Sub
    Private Sub DateComboBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateComboBox.ValueChanged
        ' Stores the picker's formatted text, not its DateTime value, so the match date follows
        ' the control's display format.
        GlobalMatch.MatchDate = DateComboBox.Text
        TitleTextBox.Text = GlobalMatch.ToString
    End Sub

    Private Sub HomeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeComboBox.SelectedIndexChanged
        ' Placeholder text is ignored so it never becomes a team name.
        If Not HomeComboBox.Text = "Select league" And
            Not HomeComboBox.Text = "No teams available" Then
            GlobalMatch.HomeTeam.Name = HomeComboBox.Text
            TitleTextBox.Text = GlobalMatch.ToString
        End If
        OkCheck()
    End Sub

    Private Sub AwayComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayComboBox.SelectedIndexChanged
        If Not AwayComboBox.Text = "Select league" And
            Not AwayComboBox.Text = "No teams available" Then
            GlobalMatch.AwayTeam.Name = AwayComboBox.Text
            TitleTextBox.Text = GlobalMatch.ToString
            ' An away side of "Other" cannot have its interchange recorded, so the option is
            ' cleared first and then locked; clearing it also resets
            ' GlobalMatch.RecordOppositionInterchange through its handler.
            If AwayComboBox.Text = "Other" Then
                RecordOppositionInterchangeCheckBox.Checked = False
                RecordOppositionInterchangeCheckBox.Enabled = False
            Else
                RecordOppositionInterchangeCheckBox.Enabled = True
            End If
        End If
        OkCheck()
    End Sub
    Private Sub VenueComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VenueComboBox.SelectedIndexChanged
        If VenueComboBox.Text = "Other" Then
            VenueTextBox.Visible = True
            ' For "Other" the venue comes from the text box, which VenueTextBox_TextChanged keeps
            ' in step as the user types.
            GlobalMatch.Venue = VenueTextBox.Text
        Else
            VenueTextBox.Visible = False
            GlobalMatch.Venue = VenueComboBox.Text
        End If
        OkCheck()
    End Sub
    Private Sub RecordOppositionStatisticsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecordOppositionStatisticsCheckBox.CheckedChanged
        GlobalMatch.RecordOppositionStatistics = RecordOppositionStatisticsCheckBox.Checked
    End Sub
    Private Sub RecordOppositionInterchangeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecordOppositionInterchangeCheckBox.CheckedChanged
        GlobalMatch.RecordOppositionInterchange = RecordOppositionInterchangeCheckBox.Checked
    End Sub
    Private Sub SubstituteCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubstituteCheckBox.CheckedChanged
        GlobalMatch.SubstituteRules = SubstituteCheckBox.Checked
    End Sub
    Private Sub PracticeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PracticeCheckBox.CheckedChanged
        GlobalMatch.PracticeMatch = PracticeCheckBox.Checked
        If PracticeCheckBox.Checked Then
            ' Practice and NAB cup exclude each other; unchecking the other box runs its handler,
            ' which updates GlobalMatch and re-enables the substitute option.
            NabCupCheckBox.Checked = False
        End If
        TitleTextBox.Text = GlobalMatch.ToString
    End Sub

    Private Sub NabCupCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NabCupCheckBox.CheckedChanged
        GlobalMatch.NABCup = NabCupCheckBox.Checked
        If NabCupCheckBox.Checked Then
            PracticeCheckBox.Checked = False
            ' A NAB cup match forces substitute rules on and locks the box until the cup is
            ' unchecked.
            SubstituteCheckBox.Checked = True
            SubstituteCheckBox.Enabled = False
        Else
            SubstituteCheckBox.Enabled = True
        End If
        TitleTextBox.Text = GlobalMatch.ToString
    End Sub
    Private Sub VenueTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VenueTextBox.TextChanged
        ' Writes the typed venue even when the venue list is not on "Other";
        ' VenueComboBox_SelectedIndexChanged sets it again whenever the selection changes.
        GlobalMatch.Venue = VenueTextBox.Text
        OkCheck()
    End Sub
End Class

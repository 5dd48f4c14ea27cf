' A dialog for editing one recorded match stat in the current quarter. Load fills the choice lists
' and copies the stat whose MatchID equals StatToEdit.MatchID into the controls. The change
' handlers then cascade: team picks the player and type lists, type picks the stat list, and stat
' can lock zone and region. Each change calls OKCheck. OK updates the quarter score and writes the
' control values back into the stored stat.
Imports FTLibrary

Namespace FootyStat
Public Class EditStatForm

    ''' <summary>
    ''' OK is enabled only when the time text has no underscore and every combo box has a selection.
    ''' A list cleared by a team or type change has SelectedIndex -1, so OK turns off until the user
    ''' chooses again.
    ''' </summary>
    Private Sub OKCheck()
        If StartTimeTextBox.Text.Contains("_") Or _
        TeamComboBox.SelectedIndex = -1 Or _
        PlayerComboBox.SelectedIndex = -1 Or _
        TypeComboBox.SelectedIndex = -1 Or _
        StatComboBox.SelectedIndex = -1 Or _
         ZoneComboBox.SelectedIndex = -1 Or RegionComboBox.SelectedIndex = -1 Then
            OkButton.Enabled = False
        Else
            OkButton.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Must be set before the form loads: Load and UpdateStat find the stored stat by its MatchID,
    ''' and OkButton_Click reads its Type, Name and Team.
    ''' </summary>
    Private _StatToEdit As MatchStat
    Public Property StatToEdit() As MatchStat
        Get
            Return _StatToEdit
        End Get
        Set(ByVal value As MatchStat)
            _StatToEdit = value
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the stat list from the current type text. Any type not listed here, including an
    ''' empty one, leaves the list empty.
    ''' </summary>
    Private Sub AddStats()
        StatComboBox.Items.Clear()
        Select Case TypeComboBox.Text
            Case Is = "Score"
                ' Tag -1 marks a stat with no entry in GlobalMatch.StatCollection, and UpdateStat
                ' stores it as stat.ID.
                StatComboBox.Items.Add(New ComboBoxItem(-1, "Goal"))
                StatComboBox.Items.Add(New ComboBoxItem(-1, "Behind"))
            Case Is = "Statistic"
                For Each stat In GlobalMatch.StatCollection
                    StatComboBox.Items.Add(New ComboBoxItem(stat.ID, stat.Name))
                Next
                StatComboBox.Items.Add(New ComboBoxItem(-1, "Miscellaneous"))
            Case Is = "Stoppage"
                ' Stoppage names are the main form's button captions, so
                ' StatComboBox_SelectedIndexChanged can compare them with those same captions.
                StatComboBox.Items.Add(New ComboBoxItem(-1, FootyStatFormThread.CenterBounceButton.Text))
                StatComboBox.Items.Add(New ComboBoxItem(-1, FootyStatFormThread.AroundBounceButton.Text))
                StatComboBox.Items.Add(New ComboBoxItem(-1, FootyStatFormThread.ThrowInButton.Text))
                StatComboBox.Items.Add(New ComboBoxItem(-1, FootyStatFormThread.HomeKickInButton.Text))
                StatComboBox.Items.Add(New ComboBoxItem(-1, FootyStatFormThread.AwayKickInButton.Text))
        End Select
    End Sub
    Private Sub EditStatForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Edit Stat{0}", GlobalCertificate.TitleExtension)
        TeamComboBox.Items.Clear()
        PlayerComboBox.Items.Clear()
        TypeComboBox.Items.Clear()
        StatComboBox.Items.Clear()
        ZoneComboBox.Items.Clear()
        RegionComboBox.Items.Clear()

        ' The tags Home, Away and Neutral are later used as keys into GlobalMatch.Team and stored
        ' as stat.Team.
        TeamComboBox.Items.Add(New ComboBoxItem("Home", GlobalMatch.HomeTeam.Name))
        TeamComboBox.Items.Add(New ComboBoxItem("Away", GlobalMatch.AwayTeam.Name))
        TeamComboBox.Items.Add(New ComboBoxItem("Neutral", "Neutral"))

        ZoneComboBox.Items.Add(FootyStatFormThread.ZoneForwardButton.Text)
        ZoneComboBox.Items.Add(FootyStatFormThread.ZoneMidfieldButton.Text)
        ZoneComboBox.Items.Add(FootyStatFormThread.ZoneBackButton.Text)

        ' Region choices are Field plus the five stoppage kinds.
        RegionComboBox.Items.Add("Field")
        RegionComboBox.Items.Add(FootyStatFormThread.CenterBounceButton.Text)
        RegionComboBox.Items.Add(FootyStatFormThread.AroundBounceButton.Text)
        RegionComboBox.Items.Add(FootyStatFormThread.ThrowInButton.Text)
        RegionComboBox.Items.Add(FootyStatFormThread.HomeKickInButton.Text)
        RegionComboBox.Items.Add(FootyStatFormThread.AwayKickInButton.Text)

        ' Only the current quarter's stats are searched. If none match, the controls stay blank
        ' and OK stays disabled.
        For Each stat In GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats
            If stat.MatchID = StatToEdit.MatchID Then
                StartTimeTextBox.Text = CalcMinutes(stat.StartTime, False)
                Select Case stat.Team
                    Case Is = "Home"
                        ' Selecting the team fires TeamComboBox_SelectedIndexChanged, which fills
                        ' the player and type lists. It must therefore come before the player and
                        ' type text is set below.
                        TeamComboBox.SelectedIndex = 0
                    Case Is = "Away"
                        TeamComboBox.SelectedIndex = 1
                    Case Else
                        TeamComboBox.SelectedIndex = 2
                End Select
                PlayerComboBox.Text = GetPlayerName(stat.Team, stat.Player)
                ' When the text matches a listed type, that item is selected. Its handler then
                ' runs AddStats, so the stat list is filled before StatComboBox.Text is assigned.
                TypeComboBox.Text = stat.Type
                StatComboBox.Text = stat.Name
                ZoneComboBox.Text = stat.Zone
                RegionComboBox.Text = stat.Region
                Exit For
            End If
        Next
    End Sub

    Private Sub TimeTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartTimeTextBox.TextChanged
        OKCheck()
    End Sub


    Private Sub TeamComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamComboBox.SelectedIndexChanged
        TypeComboBox.Items.Clear()
        PlayerComboBox.Items.Clear()
        StatComboBox.Items.Clear()

        ' A neutral entry can only be a stoppage. Its player and type are fixed and their boxes
        ' disabled, so only the stoppage kind, zone and region stay editable.
        Select Case CStr(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag)
            Case Is = "Neutral"
                PlayerComboBox.Items.Add(New ComboBoxItem(-3, "Stoppage"))
                PlayerComboBox.Text = "Stoppage"
                PlayerComboBox.Enabled = False
                TypeComboBox.Items.Add("Stoppage")
                TypeComboBox.Text = "Stoppage"
                TypeComboBox.Enabled = False
            Case Else
                Dim teamID As Integer
                If CStr(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag) = "Home" Then
                    teamID = 99
                ElseIf CStr(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag) = "Away" Then
                    teamID = 99
                Else
                    teamID = -3
                End If

                ' The team itself is the first player entry, tagged 99 as the team buttons are.
                ' Real players are tagged with their MatchID, and UpdateStat stores that tag as
                ' stat.Player.
                PlayerComboBox.Items.Add(New ComboBoxItem(teamID, TeamComboBox.Text))
                PlayerComboBox.Enabled = True

                ' Each player item is tagged with the player's MatchID and labelled through
                ' GetPlayerName with the same team tag and MatchID.
                For Each stat In GlobalMatch.Team(CStr(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag)).Players
                    PlayerComboBox.Items.Add(New ComboBoxItem(stat.MatchID, GetPlayerName(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag, stat.MatchID)))
                Next


                TypeComboBox.Items.Add("Score")
                TypeComboBox.Items.Add("Statistic")
                TypeComboBox.Enabled = True
        End Select
        ' For Home or Away no type is selected yet, so this empties the stat list until a type is
        ' chosen.
        AddStats()
        ZoneComboBox.Enabled = True
        RegionComboBox.Enabled = True
        OKCheck()


    End Sub

    Private Sub StatComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatComboBox.SelectedIndexChanged
        ' Some stoppages fix their position. A centre bounce is in the midfield zone, a home
        ' kick-in in the back zone and an away kick-in in the forward zone. For each, region is
        ' set to the stoppage itself and both boxes are locked.
        If TypeComboBox.Text = "Stoppage" And StatComboBox.Text = "Centre Bounce" Then
            ZoneComboBox.Text = "Midfield"
            ZoneComboBox.Enabled = False
            RegionComboBox.Text = "Centre Bounce"
            RegionComboBox.Enabled = False
        ElseIf TypeComboBox.Text = "Stoppage" And StatComboBox.Text = FootyStatFormThread.HomeKickInButton.Text Then
            ZoneComboBox.Text = FootyStatFormThread.ZoneBackButton.Text
            ZoneComboBox.Enabled = False
            RegionComboBox.Text = FootyStatFormThread.HomeKickInButton.Text
            RegionComboBox.Enabled = False
        ElseIf TypeComboBox.Text = "Stoppage" And StatComboBox.Text = FootyStatFormThread.AwayKickInButton.Text Then
            ZoneComboBox.Text = FootyStatFormThread.ZoneForwardButton.Text
            ZoneComboBox.Enabled = False
            RegionComboBox.Text = FootyStatFormThread.AwayKickInButton.Text
            RegionComboBox.Enabled = False
        ElseIf TypeComboBox.Text = "Score" Then
            RegionComboBox.Enabled = True
        Else
            ZoneComboBox.Enabled = True
            RegionComboBox.Enabled = True
        End If
        OKCheck()
    End Sub

    Private Sub PlayerComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayerComboBox.SelectedIndexChanged
        OKCheck()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Setting DialogResult closes the dialog when it is shown modally, and no stat or score is
        ' changed.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' If a score is being edited, alter the quarter score
        If StatToEdit.Type = "Score" Then
            Select Case StatToEdit.Name
                Case Is = "Goal"
                    GlobalMatch.Team(StatToEdit.Team).Quarter(GlobalMatch.CurrentQuarter).Goals -= 1
                Case Is = "Behind"
                    GlobalMatch.Team(StatToEdit.Team).Quarter(GlobalMatch.CurrentQuarter).Behinds -= 1
            End Select
        End If

        ' If the new stat is that score, then alter the quarter score again
        If TypeComboBox.Text = "Score" Then
            Select Case StatComboBox.Text
                Case Is = "Goal"
                    GlobalMatch.Team(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag).Quarter(GlobalMatch.CurrentQuarter).Goals += 1
                Case Is = "Behind"
                    GlobalMatch.Team(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag).Quarter(GlobalMatch.CurrentQuarter).Behinds += 1
            End Select
        End If
        ' Runs after the score update, so the old Type, Name and Team above are read before the
        ' stored stat is rewritten.
        UpdateStat()

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Overwrites every edited field of the matching stat in the current quarter's list. If no stat
    ''' matches, nothing changes.
    ''' </summary>
    Private Sub UpdateStat()
        For Each stat In GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats
            If stat.MatchID = StatToEdit.MatchID Then
                ' The minutes text is converted back into seconds with CalcSeconds, the reverse of
                ' the CalcMinutes display used in Load.
                stat.StartTime = CalcSeconds(StartTimeTextBox.Text)
                stat.Team = CStr(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag)
                ' The player tag is -3 for a neutral stoppage, 99 for the team itself, and
                ' otherwise the player's MatchID.
                stat.Player = CType(PlayerComboBox.SelectedItem, ComboBoxItem).Tag
                stat.ID = CType(StatComboBox.SelectedItem, ComboBoxItem).Tag
                stat.Type = TypeComboBox.Text
                stat.Name = StatComboBox.Text
                stat.Zone = ZoneComboBox.Text
                stat.Region = RegionComboBox.Text
                Exit For
            End If
        Next
    End Sub



    Private Sub TypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeComboBox.SelectedIndexChanged
        AddStats()
        If TypeComboBox.Text = "Score" Then
            ' A home score is placed in the forward zone and an away score in the back zone. The
            ' zone is then locked so it cannot disagree with the scoring team.
            ZoneComboBox.Text = If(CStr(CType(TeamComboBox.SelectedItem, ComboBoxItem).Tag) = "Home", FootyStatFormThread.ZoneForwardButton.Text, FootyStatFormThread.ZoneBackButton.Text)
            ZoneComboBox.Enabled = False
        Else
            ZoneComboBox.Enabled = True
        End If

        ' Region stays editable for every type, even where zone is locked.
        RegionComboBox.Enabled = True
        OKCheck()
    End Sub

    Private Sub ZoneComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoneComboBox.SelectedIndexChanged
        OKCheck()
    End Sub

    Private Sub RegionComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegionComboBox.SelectedIndexChanged
        OKCheck()
    End Sub

End Class
End Namespace

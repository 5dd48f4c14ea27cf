''' <summary>
''' Dialog for viewing and correcting both teams' super goals, goals and behinds for each quarter in
''' the shared GlobalMatch, along with the ScoreboardAtInterval setting. On load it lays out each
''' team's panel and turns the per-quarter counts stored in GlobalMatch into running totals in the
''' up-down controls. It also hides every column past GlobalMatch.CurrentQuarter. Each ValueChanged
''' handler recomputes one running score textbox from its three up-downs. On OK, both teams' totals
''' must never fall from one quarter to the next; the user then confirms, the setting is saved, the
''' totals are turned back into per-quarter counts in GlobalMatch, and one open report form is
''' rebuilt. The home and away code mirror each other and each touches only its own team and
''' controls.
''' </summary>
Public Class ScoreboardForm

#Region "Event Handlers"

    ''' <summary>
    ''' Layout must run before the scores load, because the quarter columns and labels are shown or
    ''' hidden from the same CurrentQuarter value. Loading the scores sets the up-down values, which
    ''' fires the ValueChanged handlers, so the score textboxes are filled by the load itself.
    ''' </summary>
    Private Sub ScoreboardForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = My.Resources.LanmeRelIcon
        ' The window title is "Scoreboard" with GlobalCertificate.TitleExtension appended directly
        ' after it, with no separator added here.
        Me.Text = String.Format("Scoreboard{0}", GlobalCertificate.TitleExtension)

        ' The checkbox starts from the saved setting. It is written back only when OK is
        ' confirmed, so Cancel leaves the setting unchanged.
        ShowScoreboardCheckBox.Checked = GlobalSettings.ScoreboardAtInterval

        'Set home properties
        SetHomeProperties()

        'Load the scores
        LoadHomeScore()

        'Set away properties
        SetAwayProperties()

        'Load the scores
        LoadAwayScore()

        'Show or Hide controls
        Quarter2Label.Visible = (GlobalMatch.CurrentQuarter >= 2)
        ' Quarter labels follow the same rule as the controls beneath them: a quarter at or past
        ' CurrentQuarter is shown. Quarter 1 is always visible.
        Quarter3Label.Visible = (GlobalMatch.CurrentQuarter >= 3)
        Quarter4Label.Visible = (GlobalMatch.CurrentQuarter >= 4)

    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it. Nothing in GlobalMatch or GlobalSettings has
    ''' been touched at this point, so every edit is discarded.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The checks are joined with Or rather than OrElse, so both run even when the home check
    ''' fails. Each team can therefore show its own error box before the handler exits. The
    ''' confirmation box defaults to its second button (Cancel), so pressing Enter does not commit.
    ''' Nothing is written unless the user picks OK.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        'Check Home and Away information
        If Not HomeOkCheck() Or Not AwayOkCheck() Then Exit Sub

        'Show a message box to be sure information is correct
        Dim answer As Windows.Forms.DialogResult = Windows.Forms.MessageBox.Show(My.Resources.CorrectInformation, My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        'If the answer is ok then write the information
        If answer = Windows.Forms.DialogResult.OK Then

            'Save settings
            GlobalSettings.ScoreboardAtInterval = ShowScoreboardCheckBox.Checked
            ' The setting is persisted through SaveModule before the scores change. The scores
            ' themselves are only written into the in-memory GlobalMatch by the two calls below;
            ' this handler makes no save call for them.
            SaveModule.SaveSettings()

            'Write the Home Score
            SaveHomeScore()

            'Write the Away Score
            SaveAwayScore()

            'Update reports if displayed
            For Each frm In Windows.Forms.Application.OpenForms
                ' Form.ToString returns the form's type name followed by its caption, so this test
                ' matches any open form whose type or caption contains "ReportForm".
                If Not frm.ToString.Contains("ReportForm") Then Continue For
                ' Tag is an Object compared against strings. Every branch, Else included, leaves
                ' the loop, so only the first matching report form decides the outcome and at most
                ' one report is rebuilt.
                Select Case frm.Tag
                    ' The rebuild goes through the default instance TeamReportForm, not through
                    ' frm, so it reads the GlobalMatch values just written.
                    Case "FootyStat"
                        FootyStat.TeamReportForm.CreateReport()
                        Exit For
                    ' Same as above, but the rebuild goes through the default instance
                    ' MatchReportForm.
                    Case "Interchange"
                        Interchange.MatchReportForm.CreateReport()
                        Exit For
                    ' A report form with any other Tag, or with no Tag, still stops the search, so
                    ' report forms after it in OpenForms are not checked.
                    Case Else
                        Exit For
                End Select
            Next

            'Exit the form
            Me.DialogResult = DialogResult.OK

        End If

    End Sub

#End Region

#Region "Home Team"

    ''' <summary>
    ''' Places the home team's name, logo and score columns in HomePanel and hides the up-downs for
    ''' quarters not yet reached. Every position is set from fixed values rather than current ones,
    ''' so calling it again gives the same layout.
    ''' </summary>
    Private Sub SetHomeProperties()

        'Team name and logo
        HomeNameLabel.Text = GlobalMatch.HomeTeam.Name
        ' With no logo, the picture box is hidden and the name label alone is centred in the
        ' panel.
        If GlobalMatch.HomeTeam.Logo Is Nothing Then
            HomeLogoPictureBox.Visible = False
            HomeNameLabel.Left = CInt((HomePanel.Width - HomeNameLabel.Width) / 2)
        Else
            ' The name, a 5-pixel gap and the logo are centred as one group, with the logo first.
            ' For example, a panel of width 300, a name of width 101 and a logo of width 40 make a
            ' group of 146. The logo goes at (300-146)/2 = 77 and the name at 77+40+5 = 122.
            HomeLogoPictureBox.Image = GlobalMatch.HomeTeam.Logo
            HomeNameLabel.Left = CInt((HomePanel.Width - (HomeNameLabel.Width + HomeLogoPictureBox.Width + 5)) / 2 + HomeLogoPictureBox.Width + 5)
            ' CInt rounds a .5 result to the nearest even number, so with odd spare space the logo
            ' and the name can each be off by one pixel from the exact centre.
            HomeLogoPictureBox.Left = CInt((HomePanel.Width - (HomeNameLabel.Width + HomeLogoPictureBox.Width + 5)) / 2)
        End If

        'Super goals are only shown for the NAB Cup
        HomeSuperGoalsPanel.Visible = GlobalMatch.NABCup
        ' The columns are reset to fixed x positions 70, 136 and 202 (66 apart) before any shift.
        ' Without this reset, the shift below would build up each time the method runs.
        HomeGoalsPanel.Location = New Point(70, 33)
        HomeBehindsPanel.Location = New Point(136, 33)
        HomeScorePanel.Location = New Point(202, 33)
        ' When the super goals column is hidden, the other three columns move left by half its
        ' width so the remaining group stays centred. For example, a super goals panel 60 wide
        ' moves them to 40, 106 and 172.
        If Not GlobalMatch.NABCup Then
            ' Width / 2 gives a Double. It is rounded back to Integer when added to Left, so an
            ' odd width loses half a pixel.
            HomeGoalsPanel.Left -= HomeSuperGoalsPanel.Width / 2
            HomeBehindsPanel.Left -= HomeSuperGoalsPanel.Width / 2
            HomeScorePanel.Left -= HomeSuperGoalsPanel.Width / 2
        End If

        'Show or Hide controls
        HomeSuperGoalsQ2UpDown.Visible = (GlobalMatch.CurrentQuarter >= 2)
        ' The Quarter 1 up-downs are never hidden. Quarter 2 to 4 controls appear only once
        ' CurrentQuarter has reached them, matching the quarters that HomeOkCheck and
        ' SaveHomeScore process.
        HomeGoalsQ2UpDown.Visible = (GlobalMatch.CurrentQuarter >= 2)
        HomeBehindsQ2UpDown.Visible = (GlobalMatch.CurrentQuarter >= 2)
        HomeScoreQ2TextBox.Visible = (GlobalMatch.CurrentQuarter >= 2)
        HomeSuperGoalsQ3UpDown.Visible = (GlobalMatch.CurrentQuarter >= 3)
        HomeGoalsQ3UpDown.Visible = (GlobalMatch.CurrentQuarter >= 3)
        HomeBehindsQ3UpDown.Visible = (GlobalMatch.CurrentQuarter >= 3)
        HomeScoreQ3TextBox.Visible = (GlobalMatch.CurrentQuarter >= 3)
        HomeSuperGoalsQ4UpDown.Visible = (GlobalMatch.CurrentQuarter >= 4)
        HomeGoalsQ4UpDown.Visible = (GlobalMatch.CurrentQuarter >= 4)
        HomeBehindsQ4UpDown.Visible = (GlobalMatch.CurrentQuarter >= 4)
        HomeScoreQ4TextBox.Visible = (GlobalMatch.CurrentQuarter >= 4)

    End Sub

    ''' <summary>
    ''' Turns the stored per-quarter counts into running totals: each quarter's control shows that
    ''' quarter's count plus the previous control's value. For example, goals of 3, 2, 4 and 1
    ''' display as 3, 5, 9 and 10. The lines must run in this order, since each one reads the
    ''' control set just before it.
    ''' </summary>
    Private Sub LoadHomeScore()
        ' NumericUpDown throws ArgumentOutOfRangeException if a value falls outside the control's
        ' Minimum to Maximum, so the designer limits must cover the largest running total.
        HomeSuperGoalsQ1UpDown.Value = GlobalMatch.HomeTeam.Quarter(1).SuperGoals
        HomeGoalsQ1UpDown.Value = GlobalMatch.HomeTeam.Quarter(1).Goals
        HomeBehindsQ1UpDown.Value = GlobalMatch.HomeTeam.Quarter(1).Behinds
        ' All four quarters are loaded even when their controls are hidden, so later quarters show
        ' whatever counts GlobalMatch already holds for them.
        HomeSuperGoalsQ2UpDown.Value = GlobalMatch.HomeTeam.Quarter(2).SuperGoals + HomeSuperGoalsQ1UpDown.Value
        HomeGoalsQ2UpDown.Value = GlobalMatch.HomeTeam.Quarter(2).Goals + HomeGoalsQ1UpDown.Value
        HomeBehindsQ2UpDown.Value = GlobalMatch.HomeTeam.Quarter(2).Behinds + HomeBehindsQ1UpDown.Value
        HomeSuperGoalsQ3UpDown.Value = GlobalMatch.HomeTeam.Quarter(3).SuperGoals + HomeSuperGoalsQ2UpDown.Value
        HomeGoalsQ3UpDown.Value = GlobalMatch.HomeTeam.Quarter(3).Goals + HomeGoalsQ2UpDown.Value
        HomeBehindsQ3UpDown.Value = GlobalMatch.HomeTeam.Quarter(3).Behinds + HomeBehindsQ2UpDown.Value
        HomeSuperGoalsQ4UpDown.Value = GlobalMatch.HomeTeam.Quarter(4).SuperGoals + HomeSuperGoalsQ3UpDown.Value
        HomeGoalsQ4UpDown.Value = GlobalMatch.HomeTeam.Quarter(4).Goals + HomeGoalsQ3UpDown.Value
        HomeBehindsQ4UpDown.Value = GlobalMatch.HomeTeam.Quarter(4).Behinds + HomeBehindsQ3UpDown.Value
    End Sub

    ''' <summary>
    ''' Returns False on the first statistic whose running total falls below the previous quarter's
    ''' total, after naming the statistic, the home team and the two breaks in an error box. Only
    ''' quarters up to CurrentQuarter are checked. A total equal to the one before it passes, since
    ''' a quarter may add nothing.
    ''' </summary>
    Private Function HomeOkCheck() As Boolean

        ' Passing this block guarantees the quarter 2 difference that SaveHomeScore computes is
        ' zero or more.
        If GlobalMatch.CurrentQuarter >= 2 Then
            If HomeSuperGoalsQ2UpDown.Value < HomeSuperGoalsQ1UpDown.Value Then
                MessageBox.Show(String.Format("Super Goals for {0} at Half Time cannot be less than at Quarter Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If HomeGoalsQ2UpDown.Value < HomeGoalsQ1UpDown.Value Then
                MessageBox.Show(String.Format("Goals for {0} at Half Time cannot be less than at Quarter Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If HomeBehindsQ2UpDown.Value < HomeBehindsQ1UpDown.Value Then
                MessageBox.Show(String.Format("Behinds for {0} at Half Time cannot be less than at Quarter Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If

        ' Checked only after the quarter 2 block has passed, so the totals compared here already
        ' rise from quarter 1 onwards.
        If GlobalMatch.CurrentQuarter >= 3 Then
            If HomeSuperGoalsQ3UpDown.Value < HomeSuperGoalsQ2UpDown.Value Then
                MessageBox.Show(String.Format("Super Goals for {0} at Three-Quarter Time cannot be less than at Half Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If HomeGoalsQ3UpDown.Value < HomeGoalsQ2UpDown.Value Then
                MessageBox.Show(String.Format("Goals for {0} at Three-Quarter Time cannot be less than at Half Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If HomeBehindsQ3UpDown.Value < HomeBehindsQ2UpDown.Value Then
                MessageBox.Show(String.Format("Behinds for {0} at Three-Quarter Time cannot be less than at Half Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If

        If GlobalMatch.CurrentQuarter >= 4 Then
            If HomeSuperGoalsQ4UpDown.Value < HomeSuperGoalsQ3UpDown.Value Then
                MessageBox.Show(String.Format("Super Goals for {0} at FULL TIME cannot be less than at Three-Quarter Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If HomeGoalsQ4UpDown.Value < HomeGoalsQ3UpDown.Value Then
                MessageBox.Show(String.Format("Goals for {0} at FULL TIME cannot be less than at Three-Quarter Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If HomeBehindsQ4UpDown.Value < HomeBehindsQ3UpDown.Value Then
                MessageBox.Show(String.Format("Behinds for {0} at FULL TIME cannot be less than at Three-Quarter Time", GlobalMatch.HomeTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If

        ' Reached only when every visible quarter's totals for all three statistics are at least
        ' those of the quarter before.
        Return True

    End Function

    ''' <summary>
    ''' Reverses LoadHomeScore: quarter 1 is stored as shown, and each later quarter stores its
    ''' running total minus the previous one. For example, goal totals of 3, 5 and 9 store 3, 2 and
    ''' 4. Quarters past CurrentQuarter are not written, so their stored counts stay as they were.
    ''' HomeOkCheck must pass first so that no stored count is negative.
    ''' </summary>
    Private Sub SaveHomeScore()
        ' CInt is needed because NumericUpDown.Value is a Decimal while the quarter fields take
        ' Integer values.
        GlobalMatch.HomeTeam.Quarter(1).SuperGoals = CInt(HomeSuperGoalsQ1UpDown.Value)
        GlobalMatch.HomeTeam.Quarter(1).Goals = CInt(HomeGoalsQ1UpDown.Value)
        GlobalMatch.HomeTeam.Quarter(1).Behinds = CInt(HomeBehindsQ1UpDown.Value)
        If GlobalMatch.CurrentQuarter >= 2 Then
            GlobalMatch.HomeTeam.Quarter(2).SuperGoals = CInt(HomeSuperGoalsQ2UpDown.Value - HomeSuperGoalsQ1UpDown.Value)
            GlobalMatch.HomeTeam.Quarter(2).Goals = CInt(HomeGoalsQ2UpDown.Value - HomeGoalsQ1UpDown.Value)
            GlobalMatch.HomeTeam.Quarter(2).Behinds = CInt(HomeBehindsQ2UpDown.Value - HomeBehindsQ1UpDown.Value)
        End If
        If GlobalMatch.CurrentQuarter >= 3 Then
            GlobalMatch.HomeTeam.Quarter(3).SuperGoals = CInt(HomeSuperGoalsQ3UpDown.Value - HomeSuperGoalsQ2UpDown.Value)
            GlobalMatch.HomeTeam.Quarter(3).Goals = CInt(HomeGoalsQ3UpDown.Value - HomeGoalsQ2UpDown.Value)
            GlobalMatch.HomeTeam.Quarter(3).Behinds = CInt(HomeBehindsQ3UpDown.Value - HomeBehindsQ2UpDown.Value)
        End If
        If GlobalMatch.CurrentQuarter >= 4 Then
            GlobalMatch.HomeTeam.Quarter(4).SuperGoals = CInt(HomeSuperGoalsQ4UpDown.Value - HomeSuperGoalsQ3UpDown.Value)
            GlobalMatch.HomeTeam.Quarter(4).Goals = CInt(HomeGoalsQ4UpDown.Value - HomeGoalsQ3UpDown.Value)
            GlobalMatch.HomeTeam.Quarter(4).Behinds = CInt(HomeBehindsQ4UpDown.Value - HomeBehindsQ3UpDown.Value)
        End If
    End Sub

    Private Sub HomeQ1UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeSuperGoalsQ1UpDown.ValueChanged, HomeBehindsQ1UpDown.ValueChanged, HomeGoalsQ1UpDown.ValueChanged
        ' The score is super goals times 9, plus goals times 6, plus behinds. For example, 1 super
        ' goal, 10 goals and 8 behinds give 9+60+8 = 77. Because the up-downs hold running totals,
        ' this textbox shows the score so far at the end of quarter 1.
        HomeScoreQ1TextBox.Text = CStr(HomeSuperGoalsQ1UpDown.Value * 9 + HomeGoalsQ1UpDown.Value * 6 + HomeBehindsQ1UpDown.Value)
    End Sub

    ''' <summary>
    ''' Same formula as quarter 1. Applied to the quarter 2 running totals, it gives the cumulative
    ''' score at half time, not the points scored in that quarter alone.
    ''' </summary>
    Private Sub HomeQ2UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeSuperGoalsQ2UpDown.ValueChanged, HomeBehindsQ2UpDown.ValueChanged, HomeGoalsQ2UpDown.ValueChanged
        HomeScoreQ2TextBox.Text = CStr(HomeSuperGoalsQ2UpDown.Value * 9 + HomeGoalsQ2UpDown.Value * 6 + HomeBehindsQ2UpDown.Value)
    End Sub

    Private Sub HomeQ3UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeSuperGoalsQ3UpDown.ValueChanged, HomeBehindsQ3UpDown.ValueChanged, HomeGoalsQ3UpDown.ValueChanged
        HomeScoreQ3TextBox.Text = CStr(HomeSuperGoalsQ3UpDown.Value * 9 + HomeGoalsQ3UpDown.Value * 6 + HomeBehindsQ3UpDown.Value)
    End Sub

    Private Sub HomeQ4UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeSuperGoalsQ4UpDown.ValueChanged, HomeBehindsQ4UpDown.ValueChanged, HomeGoalsQ4UpDown.ValueChanged
        HomeScoreQ4TextBox.Text = CStr(HomeSuperGoalsQ4UpDown.Value * 9 + HomeGoalsQ4UpDown.Value * 6 + HomeBehindsQ4UpDown.Value)
    End Sub

#End Region

#Region "Away Team"

    ''' <summary>
    ''' Mirror of SetHomeProperties for AwayPanel and its controls, with the same centring of name
    ''' and logo and the same fixed column positions and shift.
    ''' </summary>
    Private Sub SetAwayProperties()

        'Team name and logo
        AwayNameLabel.Text = GlobalMatch.AwayTeam.Name
        ' With no logo, only the name is centred. Otherwise the logo, a 5-pixel gap and the name
        ' are centred as one group, as in the home panel.
        If GlobalMatch.AwayTeam.Logo Is Nothing Then
            AwayLogoPictureBox.Visible = False
            AwayNameLabel.Left = CInt((AwayPanel.Width - AwayNameLabel.Width) / 2)
        Else
            AwayLogoPictureBox.Image = GlobalMatch.AwayTeam.Logo
            AwayNameLabel.Left = CInt((AwayPanel.Width - (AwayNameLabel.Width + AwayLogoPictureBox.Width + 5)) / 2 + AwayLogoPictureBox.Width + 5)
            AwayLogoPictureBox.Left = CInt((AwayPanel.Width - (AwayNameLabel.Width + AwayLogoPictureBox.Width + 5)) / 2)
        End If

        'Super goals are only shown for the NAB Cup
        AwaySuperGoalsPanel.Visible = GlobalMatch.NABCup
        ' Columns are reset before the optional shift so repeated layout does not move them
        ' further left.
        AwayGoalsPanel.Location = New Point(70, 33)
        AwayBehindsPanel.Location = New Point(136, 33)
        AwayScorePanel.Location = New Point(202, 33)
        If Not GlobalMatch.NABCup Then
            AwayGoalsPanel.Left -= AwaySuperGoalsPanel.Width / 2
            AwayBehindsPanel.Left -= AwaySuperGoalsPanel.Width / 2
            AwayScorePanel.Left -= AwaySuperGoalsPanel.Width / 2
        End If

        'Show or Hide controls
        AwaySuperGoalsQ2UpDown.Visible = (GlobalMatch.CurrentQuarter >= 2)
        AwayGoalsQ2UpDown.Visible = (GlobalMatch.CurrentQuarter >= 2)
        AwayBehindsQ2UpDown.Visible = (GlobalMatch.CurrentQuarter >= 2)
        AwayScoreQ2TextBox.Visible = (GlobalMatch.CurrentQuarter >= 2)
        AwaySuperGoalsQ3UpDown.Visible = (GlobalMatch.CurrentQuarter >= 3)
        AwayGoalsQ3UpDown.Visible = (GlobalMatch.CurrentQuarter >= 3)
        AwayBehindsQ3UpDown.Visible = (GlobalMatch.CurrentQuarter >= 3)
        AwayScoreQ3TextBox.Visible = (GlobalMatch.CurrentQuarter >= 3)
        AwaySuperGoalsQ4UpDown.Visible = (GlobalMatch.CurrentQuarter >= 4)
        AwayGoalsQ4UpDown.Visible = (GlobalMatch.CurrentQuarter >= 4)
        AwayBehindsQ4UpDown.Visible = (GlobalMatch.CurrentQuarter >= 4)
        AwayScoreQ4TextBox.Visible = (GlobalMatch.CurrentQuarter >= 4)

    End Sub

    ''' <summary>
    ''' Builds running totals from the away team's per-quarter counts, in the same order-dependent
    ''' way as LoadHomeScore. Each assignment also fires the matching score handler.
    ''' </summary>
    Private Sub LoadAwayScore()
        AwaySuperGoalsQ1UpDown.Value = GlobalMatch.AwayTeam.Quarter(1).SuperGoals
        AwayGoalsQ1UpDown.Value = GlobalMatch.AwayTeam.Quarter(1).Goals
        AwayBehindsQ1UpDown.Value = GlobalMatch.AwayTeam.Quarter(1).Behinds
        AwaySuperGoalsQ2UpDown.Value = GlobalMatch.AwayTeam.Quarter(2).SuperGoals + AwaySuperGoalsQ1UpDown.Value
        AwayGoalsQ2UpDown.Value = GlobalMatch.AwayTeam.Quarter(2).Goals + AwayGoalsQ1UpDown.Value
        AwayBehindsQ2UpDown.Value = GlobalMatch.AwayTeam.Quarter(2).Behinds + AwayBehindsQ1UpDown.Value
        AwaySuperGoalsQ3UpDown.Value = GlobalMatch.AwayTeam.Quarter(3).SuperGoals + AwaySuperGoalsQ2UpDown.Value
        AwayGoalsQ3UpDown.Value = GlobalMatch.AwayTeam.Quarter(3).Goals + AwayGoalsQ2UpDown.Value
        AwayBehindsQ3UpDown.Value = GlobalMatch.AwayTeam.Quarter(3).Behinds + AwayBehindsQ2UpDown.Value
        AwaySuperGoalsQ4UpDown.Value = GlobalMatch.AwayTeam.Quarter(4).SuperGoals + AwaySuperGoalsQ3UpDown.Value
        AwayGoalsQ4UpDown.Value = GlobalMatch.AwayTeam.Quarter(4).Goals + AwayGoalsQ3UpDown.Value
        AwayBehindsQ4UpDown.Value = GlobalMatch.AwayTeam.Quarter(4).Behinds + AwayBehindsQ3UpDown.Value
    End Sub

    ''' <summary>
    ''' Mirror of HomeOkCheck for the away team. It stops at the first falling running total, shows
    ''' an error naming the away team, and returns False.
    ''' </summary>
    Private Function AwayOkCheck() As Boolean

        If GlobalMatch.CurrentQuarter >= 2 Then
            If AwaySuperGoalsQ2UpDown.Value < AwaySuperGoalsQ1UpDown.Value Then
                MessageBox.Show(String.Format("Super Goals for {0} at Half Time cannot be less than at Quarter Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If AwayGoalsQ2UpDown.Value < AwayGoalsQ1UpDown.Value Then
                MessageBox.Show(String.Format("Goals for {0} at Half Time cannot be less than at Quarter Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If AwayBehindsQ2UpDown.Value < AwayBehindsQ1UpDown.Value Then
                MessageBox.Show(String.Format("Behinds for {0} at Half Time cannot be less than at Quarter Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If

        If GlobalMatch.CurrentQuarter >= 3 Then
            If AwaySuperGoalsQ3UpDown.Value < AwaySuperGoalsQ2UpDown.Value Then
                MessageBox.Show(String.Format("Super Goals for {0} at Three-Quarter Time cannot be less than at Half Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If AwayGoalsQ3UpDown.Value < AwayGoalsQ2UpDown.Value Then
                MessageBox.Show(String.Format("Goals for {0} at Three-Quarter Time cannot be less than at Half Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If AwayBehindsQ3UpDown.Value < AwayBehindsQ2UpDown.Value Then
                MessageBox.Show(String.Format("Behinds for {0} at Three-Quarter Time cannot be less than at Half Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If

        If GlobalMatch.CurrentQuarter >= 4 Then
            If AwaySuperGoalsQ4UpDown.Value < AwaySuperGoalsQ3UpDown.Value Then
                MessageBox.Show(String.Format("Super Goals for {0} at FULL TIME cannot be less than at Three-Quarter Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If AwayGoalsQ4UpDown.Value < AwayGoalsQ3UpDown.Value Then
                MessageBox.Show(String.Format("Goals for {0} at FULL TIME cannot be less than at Three-Quarter Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
            If AwayBehindsQ4UpDown.Value < AwayBehindsQ3UpDown.Value Then
                MessageBox.Show(String.Format("Behinds for {0} at FULL TIME cannot be less than at Three-Quarter Time", GlobalMatch.AwayTeam.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Stores the away team's running totals as per-quarter differences, writing only quarters up
    ''' to CurrentQuarter. This relies on AwayOkCheck having passed so that no difference is
    ''' negative.
    ''' </summary>
    Private Sub SaveAwayScore()
        GlobalMatch.AwayTeam.Quarter(1).SuperGoals = CInt(AwaySuperGoalsQ1UpDown.Value)
        GlobalMatch.AwayTeam.Quarter(1).Goals = CInt(AwayGoalsQ1UpDown.Value)
        GlobalMatch.AwayTeam.Quarter(1).Behinds = CInt(AwayBehindsQ1UpDown.Value)
        If GlobalMatch.CurrentQuarter >= 2 Then
            GlobalMatch.AwayTeam.Quarter(2).SuperGoals = CInt(AwaySuperGoalsQ2UpDown.Value - AwaySuperGoalsQ1UpDown.Value)
            GlobalMatch.AwayTeam.Quarter(2).Goals = CInt(AwayGoalsQ2UpDown.Value - AwayGoalsQ1UpDown.Value)
            GlobalMatch.AwayTeam.Quarter(2).Behinds = CInt(AwayBehindsQ2UpDown.Value - AwayBehindsQ1UpDown.Value)
        End If
        If GlobalMatch.CurrentQuarter >= 3 Then
            GlobalMatch.AwayTeam.Quarter(3).SuperGoals = CInt(AwaySuperGoalsQ3UpDown.Value - AwaySuperGoalsQ2UpDown.Value)
            GlobalMatch.AwayTeam.Quarter(3).Goals = CInt(AwayGoalsQ3UpDown.Value - AwayGoalsQ2UpDown.Value)
            GlobalMatch.AwayTeam.Quarter(3).Behinds = CInt(AwayBehindsQ3UpDown.Value - AwayBehindsQ2UpDown.Value)
        End If
        If GlobalMatch.CurrentQuarter >= 4 Then
            GlobalMatch.AwayTeam.Quarter(4).SuperGoals = CInt(AwaySuperGoalsQ4UpDown.Value - AwaySuperGoalsQ3UpDown.Value)
            GlobalMatch.AwayTeam.Quarter(4).Goals = CInt(AwayGoalsQ4UpDown.Value - AwayGoalsQ3UpDown.Value)
            GlobalMatch.AwayTeam.Quarter(4).Behinds = CInt(AwayBehindsQ4UpDown.Value - AwayBehindsQ3UpDown.Value)
        End If
    End Sub

    ''' <summary>
    ''' Although its name mentions only super goals, this handler also listens to the goals and
    ''' behinds up-downs for quarter 1. It applies the same 9, 6 and 1 point weighting as the home
    ''' team.
    ''' </summary>
    Private Sub AwaySuperGoalsQ1UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwaySuperGoalsQ1UpDown.ValueChanged, AwayBehindsQ1UpDown.ValueChanged, AwayGoalsQ1UpDown.ValueChanged
        AwayScoreQ1TextBox.Text = CStr(AwaySuperGoalsQ1UpDown.Value * 9 + AwayGoalsQ1UpDown.Value * 6 + AwayBehindsQ1UpDown.Value)
    End Sub

    Private Sub AwaySuperGoalsQ2UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwaySuperGoalsQ2UpDown.ValueChanged, AwayBehindsQ2UpDown.ValueChanged, AwayGoalsQ2UpDown.ValueChanged
        AwayScoreQ2TextBox.Text = CStr(AwaySuperGoalsQ2UpDown.Value * 9 + AwayGoalsQ2UpDown.Value * 6 + AwayBehindsQ2UpDown.Value)
    End Sub

    Private Sub AwaySuperGoalsQ3UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwaySuperGoalsQ3UpDown.ValueChanged, AwayBehindsQ3UpDown.ValueChanged, AwayGoalsQ3UpDown.ValueChanged
        AwayScoreQ3TextBox.Text = CStr(AwaySuperGoalsQ3UpDown.Value * 9 + AwayGoalsQ3UpDown.Value * 6 + AwayBehindsQ3UpDown.Value)
    End Sub

    ''' <summary>
    ''' Recomputes the away team's cumulative score at full time from the quarter 4 running totals
    ''' whenever any of its three up-downs changes.
    ''' </summary>
    Private Sub AwaySuperGoalsQ4UpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwaySuperGoalsQ4UpDown.ValueChanged, AwayBehindsQ4UpDown.ValueChanged, AwayGoalsQ4UpDown.ValueChanged
        AwayScoreQ4TextBox.Text = CStr(AwaySuperGoalsQ4UpDown.Value * 9 + AwayGoalsQ4UpDown.Value * 6 + AwayBehindsQ4UpDown.Value)
    End Sub

#End Region

End Class

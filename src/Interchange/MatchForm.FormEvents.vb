' Handles the match form's menu, button and lifecycle events, and scales its layout to the window.
' Report menu items set TeamType on the shared My.Forms report instance before showing it, and
' settings toggles write into GlobalSettings.Interchange and then persist it with SaveSettings.
' Quarter and goal buttons ask the user to confirm, send a numeric network message, and then apply
' the change locally. Load builds the form in guarded stages, and closing pauses, disconnects,
' saves and returns to the match list. Resize helpers dispatch on the selected tab and re-enter
' themselves through Invoke when called off the UI thread.
Imports System.IO
Imports FTLibrary
Imports LanmeRel.Interchange.GlobalModule
Imports LanmeRel.Interchange.NetworkModule
Imports LanmeRel.Interchange.LogModule
Imports LanmeRel.Interchange.SaveModule
Imports Microsoft.Win32

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    'Form Load Variable

    'Menu Items
#Region "System Menu Items"
#End Region

    'Tab Pages
#Region "Tab Pages"
#End Region

#Region "Player Buttons"
#End Region

#Region "Status Form Events"
#Region "Reports Sub Menu Items"
#Region "Goal"
    ''' <summary>
    ''' Top-level Goal report entry: it acts only when the opposition is not recorded, and then
    ''' always shows the Home report. When the opposition is recorded this handler does nothing, and
    ''' the Home and Away sub-items below pick the team instead.
    ''' </summary>
    Private Sub GoalReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GoalReportMenuItem.Click
        Try
            If Not (GlobalMatch.RecordOppositionInterchange) Then
                ' TeamType is set before Show because the My.Forms default instance is shared, so
                ' a value left by an earlier Away request would otherwise remain.
                My.Forms.GoalReportForm.TeamType = "Home"
                My.Forms.GoalReportForm.Show()
            End If
        Catch ex As Exception
            ' Any failure while preparing or showing the report is reported here with the
            ' ReportViewerError resource text, rather than propagating out of the click handler.
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Sub-item used when both teams are recorded; it always targets the Home side regardless of
    ''' the opposition setting.
    ''' </summary>
    Private Sub HomeGoalReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HomeGoalReportMenuItem.Click
        Try
            My.Forms.GoalReportForm.TeamType = "Home"
            My.Forms.GoalReportForm.Show()
        Catch ex As Exception
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub AwayGoalReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AwayGoalReportMenuItem.Click
        Try
            My.Forms.GoalReportForm.TeamType = "Away"
            My.Forms.GoalReportForm.Show()
        Catch ex As Exception
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region
#Region "Rotations"
    ''' <summary>
    ''' Follows the same pattern as the Goal report: it acts only without opposition recording and
    ''' always shows Home.
    ''' </summary>
    Private Sub RotationsReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RotationsReportMenuItem.Click
        Try
            If Not (GlobalMatch.RecordOppositionInterchange) Then
                My.Forms.RotationsReportForm.TeamType = "Home"
                My.Forms.RotationsReportForm.Show()
            End If
        Catch ex As Exception
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub HomeRotationsReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HomeRotationsReportMenuItem.Click
        Try
            My.Forms.RotationsReportForm.TeamType = "Home"
            My.Forms.RotationsReportForm.Show()
        Catch ex As Exception
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub AwayRotationsReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AwayRotationsReportMenuItem.Click
        Try
            My.Forms.RotationsReportForm.TeamType = "Away"
            My.Forms.RotationsReportForm.Show()
        Catch ex As Exception
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region
#Region "Rotation Breakdown"
    ''' <summary>
    ''' Follows the same pattern as the other top-level report items: it acts only without
    ''' opposition recording and always shows Home.
    ''' </summary>
    Private Sub RotationBreakdownReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RotationBreakdownReportMenuItem.Click
        Try
            If Not (GlobalMatch.RecordOppositionInterchange) Then
                My.Forms.RotationBreakdownReportForm.TeamType = "Home"
                My.Forms.RotationBreakdownReportForm.Show()
            End If
        Catch ex As Exception
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub HomeRotationBreakdownReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HomeRotationBreakdownReportMenuItem.Click
        Try
            My.Forms.RotationBreakdownReportForm.TeamType = "Home"
            My.Forms.RotationBreakdownReportForm.Show()
        Catch ex As Exception
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub AwayRotationBreakdownReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AwayRotationBreakdownReportMenuItem.Click
        Try
            My.Forms.RotationBreakdownReportForm.TeamType = "Away"
            My.Forms.RotationBreakdownReportForm.Show()
        Catch ex As Exception
            MessageBox.Show("Error: Unable to generate report." & ControlChars.NewLine & My.Resources.ReportViewerError & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region
#End Region

#Region "Settings Menu Item"
    Private Sub SettingsMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingsMenuItem.Click
        ' Shown modally, so the match form cannot be used until the settings dialog closes.
        My.Forms.LanmeRel_Interchange_SettingsForm.ShowDialog()
    End Sub
#End Region
#End Region

#Region "System Events"
#Region "Field Drag Lock"
    Private Sub FieldDragMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FieldDragMenuItem.Click
        ' The stored setting is the inverse of the menu check, read as Checked stands when the
        ' handler runs: a checked item stores LockFieldDrag False.
        GlobalSettings.Interchange.LockFieldDrag = Not FieldDragMenuItem.Checked
        ' Keeps the on-form checkbox in step with the menu item so both controls show the same
        ' state.
        FieldDragCheckBox.Checked = FieldDragMenuItem.Checked
        SaveSettings()
    End Sub
#End Region
#Region "Alert System"
    ''' <summary>
    ''' Persists the new alert setting first; turning alerts off also clears any alerts already
    ''' shown.
    ''' </summary>
    Private Sub WarningAlertSystemMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WarningAlertSystemMenuItem.Click
        GlobalSettings.Interchange.AlertSystem = WarningAlertSystemMenuItem.Checked
        SaveSettings()

        If Not WarningAlertSystemMenuItem.Checked Then
            ' Clears alerts from every home player, because the setting change alone does not
            ' remove alerts already displayed.
            For Each playerMatchItem As MatchPlayer In GlobalMatch.HomeTeam.Players
                RemoveHomePlayerAlert(playerMatchItem)
            Next

            ' Away players are cleared only when opposition interchange is recorded, the same
            ' condition under which the away side is set up at load.
            If GlobalMatch.RecordOppositionInterchange Then
                For Each playerMatchItem As MatchPlayer In GlobalMatch.AwayTeam.Players
                    RemoveAwayPlayerAlert(playerMatchItem)
                Next
            End If
        End If
    End Sub
#End Region
#Region "Goal Check"
    Private Sub GoalCheckSystemMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GoalCheckSystemMenuItem.Click
        ' Takes the check state directly, with no inversion, unlike the field drag setting.
        GlobalSettings.Interchange.GoalCheckSystem = GoalCheckSystemMenuItem.Checked

        SaveSettings()
    End Sub
#End Region
#Region "Rotations Switch"
    Private Sub RotationSwitchSystemMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RotationSwitchSystemMenuItem.Click
        GlobalSettings.Interchange.RotationSwitchSystem = RotationSwitchSystemMenuItem.Checked

        SaveSettings()
    End Sub
#Region "Rotation Speed"
    Private Sub RotationSpeedMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RotationSpeedMenuItem.Click
        My.Forms.RotationsSpeedForm.ShowDialog()
    End Sub
#End Region
#End Region
#End Region
#Region "Help Menu"
    Private Sub GoalCheckHelpMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GoalCheckHelpMenuItem.Click
        My.Forms.GoalCheckForm.ShowDialog()
    End Sub
    Private Sub AboutMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutMenuItem.Click
        My.Forms.AboutForm.ShowDialog()
    End Sub
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Load runs in separate Try blocks (errors 1046 to 1049), so a failure in one stage is
    ''' reported and later stages still run. _formLoaded is set at the end even if a stage failed.
    ''' </summary>
    Private Sub MatchForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.LanmeRelIcon
            Me.Text = GlobalMatch.Title & GlobalCertificate.TitleExtension()
        Catch ex As Exception
            MessageBox.Show("Error 1046: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

        Try
            'Windows Events
            AddHandler SystemEvents.PowerModeChanged, AddressOf PowerChanged

            ' A match that is already in progress reopens paused on the local or server side,
            ' while a network client keeps its state and checks it at the end of Load.
            If GlobalMatch.InProgress And Not IsNetworkClient() Then
                GlobalMatch.IsPaused = True
            End If

            SetFormProperties()
            SetMenuProperties()
            SetToolStripProperties()
        Catch ex As Exception
            MessageBox.Show("Error 1047: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

        Try
            SetHomeProperties()
            If GlobalMatch.RecordOppositionInterchange Then
                SetAwayProperties()
            Else
                ' Without opposition recording the away tab is removed by its key, so the form
                ' shows only home views.
                MainTabControl.TabPages.RemoveByKey("AwayTabPage")
            End If
        Catch ex As Exception
            MessageBox.Show("Error 1048: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

        ' Runs outside any Try, after the tabs are settled, so that sizing uses the final selected
        ' tab.
        ResizeForm()

        Try
            MainTabControl.ItemSize = New Drawing.Size(175, 18)
            If IsNetworkClient() Then
                CheckMatchInProgress()
            End If
        Catch ex As Exception
            MessageBox.Show("Error 1049: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

        _formLoaded = True
    End Sub
    ''' <summary>
    ''' Before closing, the user must confirm either stopping a running server or leaving an
    ''' unpaused quarter. Cancelling sets e.Cancel and skips all cleanup.
    ''' </summary>
    Private Sub MatchForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The menu text is what tells this handler the server is running. In that case only the
        ' server question is asked, and the quarter-in-progress question is skipped.
        If RunServerMenuItem.Text = "Stop Server..." Then
            If MessageBox.Show("Are you sure you want to stop the server?" & ControlChars.NewLine & "All clients will be disconnected.", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            If GlobalMatch.InProgress And Not GlobalMatch.IsPaused Then
                If MessageBox.Show("A quarter is currently in progress." & ControlChars.NewLine & "Are you sure you want to close?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' Pausing happens before Disconnect and SaveMatch, so both run with IsPaused already True.
        If GlobalMatch.InProgress And Not GlobalMatch.IsPaused Then
            GlobalMatch.IsPaused = True
        End If

        Disconnect(True)

        SaveMatch()
        SaveSettings()

        Try
            ' After the match and settings are saved, the backup match file is removed. A failed
            ' delete is only logged with code 65 and does not stop the close.
            File.Delete(Path.Combine(GlobalSettings.MatchFileDirectory, "Backup" & My.Resources.MatchFileExtension))
        Catch ex As Exception
            LogMessage(65, ex.Message)
        End Try

        ' Resets the local network identity so a later session starts without one.
        MyNetworkID = -1

        If Application.OpenForms("ReconnectForm") IsNot Nothing Then
            My.Forms.ReconnectForm.ReconnectTimer.Stop()
            My.Forms.ReconnectForm.Close()
        End If
        ' Returns to the match list unless the player selection form is open and owns the next
        ' step.
        If Application.OpenForms("SelectPlayersForm") Is Nothing Then
            My.Forms.MatchListForm.Show()
        End If

        InterchangeFormThread = Nothing
    End Sub
#End Region

#Region "Buttons"
#Region "Undo Last Item"
    Private Sub UndoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UndoButton.Click
        UndoLastItem(False)
    End Sub
#End Region
#Region "Quarter Buttons"
    Private Sub StartQuarterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartQuarterButton.Click
        ' One button serves two purposes: it starts the next quarter when none is in progress, and
        ' otherwise ends the current one.
        If Not GlobalMatch.InProgress Then
            If MessageBox.Show("This will start the next quarter." & ControlChars.NewLine & "Do you want to continue?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                ' The network message goes out before the local StartQuarter call, so peers are
                ' notified even if the local change then throws.
                SendNetworkMessage(201, "")

                StartQuarter()
            End If
        Else
            If MessageBox.Show("This will end the current quarter." & ControlChars.NewLine & "Do you want to continue?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                SendNetworkMessage(202, "")

                EndQuarter()
            End If
        End If
    End Sub
    Private Sub PauseQuarterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PauseQuarterButton.Click
        ' The prompt wording follows IsPaused, so the same button and confirmation cover both
        ' pause and resume.
        If MessageBox.Show("This will " & If(GlobalMatch.IsPaused, "resume", "pause") & " the current quarter." & ControlChars.NewLine & "Do you want to continue?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            ' Code 203 is sent for both pause and resume.
            SendNetworkMessage(203, "")

            PauseQuarter()
        End If
    End Sub
#End Region
#Region "Goal Buttons"
    Private Sub HomeGoalButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HomeGoalButton.Click
        ' Each goal button confirms with the team name, sends its own code (401 for Home, 402 for
        ' Away), and then records the goal locally for that side.
        If MessageBox.Show("Please confirm that [" & GlobalMatch.HomeTeam.Name & "] kicked a goal.", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            SendNetworkMessage(401, "")

            CreateGoal("Home", False)
        End If
    End Sub
    Private Sub AwayGoalButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AwayGoalButton.Click
        If MessageBox.Show("Please confirm that [" & GlobalMatch.AwayTeam.Name & "] kicked a goal.", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            SendNetworkMessage(402, "")

            CreateGoal("Away", False)
        End If
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Rescales an on-field player's location from the given field size into a 670 by 649
    ''' coordinate range. For example, X 335 on a field 1340 wide gives 670 * 0.25 = 167.5, which
    ''' CInt rounds to 168.
    ''' </summary>
    Private Function GetFieldRealLocation(ByVal playerItem As MatchPlayer, ByVal fieldSize As Size) As Point
        Dim fieldLocation As Point
        fieldLocation = playerItem.FieldLocation
        ' Players who are not on the field keep their stored location unchanged.
        If playerItem.Status = MatchPlayer.MatchPlayerStatus.Field Then
            'Player is on-field
            fieldLocation.X = CInt(670 * (playerItem.FieldLocation.X / fieldSize.Width))
            fieldLocation.Y = CInt(649 * (playerItem.FieldLocation.Y / fieldSize.Height))
        End If

        Return fieldLocation
    End Function
#Region "Real Locations"
    ''' <summary>
    ''' The reverse of GetFieldRealLocation: it maps the 670 by 649 range onto the current
    ''' FieldFieldPanel size. For example, X 168 on a panel 1340 wide gives 1340 * 168 / 670 = 336.
    ''' </summary>
    Private Function GetFieldScreenLocation(ByVal playerItem As MatchPlayer) As Point
        Dim fieldLocation As Point
        fieldLocation = playerItem.FieldLocation
        If playerItem.Status = MatchPlayer.MatchPlayerStatus.Field Then
            'Player is on-field
            fieldLocation.X = CInt(FieldFieldPanel.Width * (playerItem.FieldLocation.X / 670))
            fieldLocation.Y = CInt(FieldFieldPanel.Height * (playerItem.FieldLocation.Y / 649))
        End If

        Return fieldLocation
    End Function
#End Region
#Region "Resize"
    ''' <summary>
    ''' Chooses a resize routine by selected tab name. Tabs not listed here, including any away
    ''' position tab, get no resizing.
    ''' </summary>
    Private Sub ResizeForm()
        If Me.InvokeRequired = True Then
            ' When called from a worker thread, this re-runs itself on the UI thread through
            ' Invoke, which blocks until the call finishes.
            Me.Invoke(New MethodInvoker(AddressOf ResizeForm))
        Else
            ' Home and Away tabs share the standard view, which resizes both teams' buttons at
            ' once.
            Dim currentTab As String = MainTabControl.SelectedTab.Name
            Select Case currentTab
                Case HomeTabPage.Name
                    ResizeStandardView()
                Case AwayTabPage.Name
                    ResizeStandardView()
                Case HomePositionTabPage.Name
                    ResizePositionView()
                Case FieldTabPage.Name
                    ResizeFieldView()
            End Select
        End If
    End Sub

#Region "Standard View"
    Private Sub ResizeStandardView()
        If Me.InvokeRequired = True Then
            Me.Invoke(New MethodInvoker(AddressOf ResizeStandardView))
        ElseIf homePlayerButton(0) IsNot Nothing Then
            For Each playerMatchItem As MatchPlayer In GlobalMatch.HomeTeam.Players
                ' Font size steps down on either dimension. A 130 by 33 button passes the first
                ' test (130 >= 124 and 33 >= 31) but fails the second on width (130 < 147), so it
                ' gets 8 point.
                If homePlayerButton(playerMatchItem.MatchID).Width < 124 Or homePlayerButton(playerMatchItem.MatchID).Height < 31 Then
                    ' Each pass creates new Font objects, and a button is indexed by its player's
                    ' MatchID, so MatchIDs must be valid indices into the button array.
                    homePlayerButton(playerMatchItem.MatchID).Font = New Font("Tahoma", 6.0!, FontStyle.Bold)
                ElseIf homePlayerButton(playerMatchItem.MatchID).Width < 147 Or homePlayerButton(playerMatchItem.MatchID).Height < 35 Then
                    homePlayerButton(playerMatchItem.MatchID).Font = New Font("Tahoma", 8.0!, FontStyle.Bold)
                Else
                    homePlayerButton(playerMatchItem.MatchID).Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
                End If
            Next
            ' Position-tab fonts are refreshed here too, so a resize on a standard tab keeps them
            ' current.
            ResizeHomePositionPlayerFonts()
            If GlobalMatch.RecordOppositionInterchange Then
                For Each playerMatchItem As MatchPlayer In GlobalMatch.AwayTeam.Players
                    ' Away buttons use the same 124/31 and 147/35 thresholds, and run only when
                    ' opposition interchange is recorded, since the away side is otherwise not set
                    ' up.
                    If awayPlayerButton(playerMatchItem.MatchID).Width < 124 Or awayPlayerButton(playerMatchItem.MatchID).Height < 31 Then
                        awayPlayerButton(playerMatchItem.MatchID).Font = New Font("Tahoma", 6.0!, FontStyle.Bold)
                    ElseIf awayPlayerButton(playerMatchItem.MatchID).Width < 147 Or awayPlayerButton(playerMatchItem.MatchID).Height < 35 Then
                        awayPlayerButton(playerMatchItem.MatchID).Font = New Font("Tahoma", 8.0!, FontStyle.Bold)
                    Else
                        awayPlayerButton(playerMatchItem.MatchID).Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
                    End If
                Next
            End If
        End If
    End Sub
#End Region
#Region "Position View"
    Private Sub ResizePositionView()
        If Me.InvokeRequired = True Then
            Me.Invoke(New MethodInvoker(AddressOf ResizeFieldView))
        Else
            ' The font scales with tab width, so a 1000-wide tab gives 8 point, and the list
            ' height is a fixed fraction (about 21.6%) of the tab height.
            HomePositionRotationsListView.Font = New Font("Segoe UI", CSng(HomePositionTabPage.Width * 0.008))
            HomePositionRotationsListView.Height = CInt(HomePositionTabPage.Height * 0.21604938271604937)

            ' Column widths are taken from the tab width minus 5. A 1005-wide tab gives 1000 *
            ' 0.032 = 32 for quarter, and 70 each for time and count.
            HomePositionRotationsQuarterColumn.Width = CInt((HomePositionTabPage.Width - 5) * 0.032)
            HomePositionRotationsTimeColumn.Width = CInt((HomePositionTabPage.Width - 5) * 0.07)
            HomePositionRotationsCountColumn.Width = CInt((HomePositionTabPage.Width - 5) * 0.07)
        End If
    End Sub
#End Region
#End Region
End Class
End Namespace

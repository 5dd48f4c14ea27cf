Namespace Interchange
''' <summary>
''' Edits the Interchange settings that the match screen's menus do not: rotation warnings and
''' alerts, the rotation colour priority and what is shown at the interval. Opened from the match
''' list it returns there on closing; opened as a dialog from the match screen it returns to it.
''' </summary>
Public Class SettingsForm

    Private Sub SettingsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Interchange Settings{0}", GlobalCertificate.TitleExtension)

        QuarterWarningUpDown.Value = GlobalSettings.Interchange.QuarterWarning
        QuarterAlertUpDown.Value = GlobalSettings.Interchange.QuarterAlert
        MatchWarningUpDown.Value = GlobalSettings.Interchange.MatchWarning
        MatchAlertUpDown.Value = GlobalSettings.Interchange.MatchAlert
        SpeedWarningUpDown.Value = GlobalSettings.Interchange.SpeedWarning
        SpeedAlertUpDown.Value = GlobalSettings.Interchange.SpeedAlert

        ' The list order is the priority: the first colour sorts first in the rotation list.
        ColourListBox.Items.Clear()
        For Each colour As String In GlobalSettings.Interchange.RotationColourPriority
            ColourListBox.Items.Add(colour)
        Next

        MatchReportCheckBox.Checked = GlobalSettings.MatchReportAtInterval
        ScoreboardCheckBox.Checked = GlobalSettings.ScoreboardAtInterval
    End Sub

    Private Sub SettingsForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The match list closes itself when it opens this form; the match screen shows it as a
        ' dialog and is still open.
        If Not Me.Modal Then MatchListForm.Show()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        GlobalSettings.Interchange.QuarterWarning = CInt(QuarterWarningUpDown.Value)
        GlobalSettings.Interchange.QuarterAlert = CInt(QuarterAlertUpDown.Value)
        GlobalSettings.Interchange.MatchWarning = CInt(MatchWarningUpDown.Value)
        GlobalSettings.Interchange.MatchAlert = CInt(MatchAlertUpDown.Value)
        GlobalSettings.Interchange.SpeedWarning = SpeedWarningUpDown.Value
        GlobalSettings.Interchange.SpeedAlert = SpeedAlertUpDown.Value

        Dim priority As New List(Of String)
        For Each colour As String In ColourListBox.Items
            priority.Add(colour)
        Next
        GlobalSettings.Interchange.RotationColourPriority = priority

        GlobalSettings.MatchReportAtInterval = MatchReportCheckBox.Checked
        GlobalSettings.ScoreboardAtInterval = ScoreboardCheckBox.Checked

        SaveModule.SaveSettings()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub ColourUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColourUpButton.Click
        MoveColour(-1)
    End Sub

    Private Sub ColourDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColourDownButton.Click
        MoveColour(1)
    End Sub

    ''' <summary>
    ''' Moves the selected colour one place up (-1) or down (1), keeping it selected.
    ''' </summary>
    Private Sub MoveColour(ByVal offset As Integer)
        Dim index As Integer = ColourListBox.SelectedIndex
        If index < 0 Or index + offset < 0 Or index + offset >= ColourListBox.Items.Count Then Exit Sub
        Dim colour As Object = ColourListBox.Items(index)
        ColourListBox.Items.RemoveAt(index)
        ColourListBox.Items.Insert(index + offset, colour)
        ColourListBox.SelectedIndex = index + offset
    End Sub

End Class
End Namespace

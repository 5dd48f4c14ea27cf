' Shows the stored goal check length in the form, loading it from global settings on open and
' saving it back through SaveModule when OK is pressed.
Namespace Interchange
Public Class GoalCheckForm

    Private Sub GoalCheckForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = "Goal Check" & GlobalModule.GlobalCertificate.TitleExtension()

        LengthUpDown.Value = GlobalModule.GlobalSettings.Interchange.GoalCheckLength
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        GlobalModule.GlobalSettings.Interchange.GoalCheckLength = LengthUpDown.Value
        ' Only the OK button saves, so closing the form any other way discards the edited length.
        SaveModule.SaveSettings()
        Me.Close()
    End Sub

End Class
End Namespace

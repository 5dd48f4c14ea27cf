' Dialog for editing the global quarter length: loading shows the current setting, and OK stores
' the chosen value, saves settings and closes.
Namespace Interchange
Public Class RotationsSpeedForm

    Private Sub RotationsSpeedForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Icon = My.Resources.LanmeRelIcon
        Text = "Rotation Speed" & GlobalCertificate.TitleExtension()
        QuarterLengthUpDown.Value = GlobalSettings.QuarterLength
    End Sub

    Private Sub OkButton_Click(sender As System.Object, e As System.EventArgs) Handles OkButton.Click

        GlobalSettings.QuarterLength = CInt(QuarterLengthUpDown.Value)

        ' Saving runs after the assignment so the stored settings include the new quarter length.
        SaveSettings()

        Close()
    End Sub
End Class
End Namespace

Public Class ServerForm
    ''' <summary>
    ''' NumericUpDown throws if the stored port is outside the designer range of 80 to 65535, so
    ''' saved values must stay within it.
    ''' </summary>
    Private Sub ServerForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = "Server Settings"

        IPLabel.Text = LocalIPAddress()
        PortUpDown.Value = GlobalSettings.PortNumber
    End Sub

    Private Sub OkButton_Click(sender As System.Object, e As System.EventArgs) Handles OkButton.Click
        ' The control shows no decimal places, so CInt only changes the type.
        GlobalModule.GlobalSettings.PortNumber = CInt(PortUpDown.Value)
        SaveModule.SaveSettings()

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class

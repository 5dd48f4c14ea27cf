''' <summary>
''' Lets the user pick one of four quarters to replay and confirms before changing the match. Load
''' fills the combo box with "Quarter 1" to "Quarter 4" in order, so a selected index maps to its
''' quarter number by adding one: picking "Quarter 3" gives index 2 and quarter 3. OK with no
''' selection shows an error and leaves the form open. After confirmation it sets GlobalMatch's
''' ReplayQuarter flag and CurrentQuarter, then closes with DialogResult OK. Declining the prompt
''' keeps the form open, while Cancel closes it with DialogResult Cancel.
''' </summary>
Public Class ReplayQuarterForm

    Private Sub ReplayQuarterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.LanmeRelIcon
        Text = "Replay Quarter"

        QuarterComboBox.Items.Clear()
        For i As Integer = 1 To 4 Step 1
            QuarterComboBox.Items.Add("Quarter " & i.ToString)
        Next
    End Sub


    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click

        If (QuarterComboBox.SelectedItem Is Nothing) Then
            MessageBox.Show("Please select a quarter to replay.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Dim result As Windows.Forms.DialogResult = MessageBox.Show(String.Format(
                                                   "Are you sure you want to replay quarter {0}?{1}All data for this quarter will be overwritten.",
                                                   QuarterComboBox.SelectedIndex + 1, vbNewLine),
                                                                My.Resources.MessageBoxCaption,
                                                                MessageBoxButtons.OKCancel,
                                                                MessageBoxIcon.Question,
                                                                MessageBoxDefaultButton.Button2)
            If result = Windows.Forms.DialogResult.OK Then
                GlobalMatch.ReplayQuarter = True
                GlobalMatch.CurrentQuarter = QuarterComboBox.SelectedIndex + 1
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If

    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class

Imports LanmeRel.FootyEdit.CalculationsModule
Namespace FootyEdit
Public Class EditDataTagForm
    Public Property TagQuarter As Integer 'Used to find the correct tag to edit
    Public Property TagMatchID As Integer
    Private Sub OKCheck() 'Enables the OKButton if all the requirements to update a DataTag are met.
        ' The masks include prompts in Text, so any unfilled position shows as "_" and marks that
        ' field as not fully entered.
        If StartTimeTextBox.Text.Contains("_") Or EndTimeTextBox.Text.Contains("_") Or NameTextBox.Text = "" Or PreBufferTextBox.Text.Contains("_") Or PostBufferTextBox.Text.Contains("_") Then
            OkButton.Enabled = False
        ElseIf CalcSeconds(StartTimeTextBox.Text) > CalcSeconds(EndTimeTextBox.Text) Then
            ' A start equal to the end is allowed; only a start later than the end is refused.
            OkButton.Enabled = False
        Else
            OkButton.Enabled = True
        End If
    End Sub

    Private Sub EditDataTagForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Sets the Icon and Text for the EditDataTagForm
        Icon = My.Resources.LanmeRelIcon
        Text = String.Format("Edit DataTag{0}", GlobalCertificate.TitleExtension())

        'Inputs the data of the DataTag to be edited.
        For Each Tag As FTLibrary.FootyEdit.DataTag In GlobalMatch.Quarter(TagQuarter).DataTags
            ' Only the first tag with this MatchID in the quarter is loaded.
            If Tag.MatchID = TagMatchID Then
                ' Each assignment raises TextChanged, so OKCheck runs and the OK button ends up
                ' matching the loaded values.
                StartTimeTextBox.Text = CalcMinutes(Tag.StartTime, False)
                EndTimeTextBox.Text = CalcMinutes(Tag.EndTime, False)
                NameTextBox.Text = Tag.Name
                PreBufferTextBox.Text = CalcMinutes(Tag.PreBuffer, False)
                PostBufferTextBox.Text = CalcMinutes(Tag.PostBuffer, False)
                Exit For
            End If
        Next
    End Sub

    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs) Handles NameTextBox.TextChanged, StartTimeTextBox.TextChanged, EndTimeTextBox.TextChanged, PreBufferTextBox.TextChanged, PostBufferTextBox.TextChanged
        'Check the state of the OkButton
        OKCheck()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        'Cancels the DataTag editing
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        'Updates the DataTag with the new values
        For Each Tag As FTLibrary.FootyEdit.DataTag In GlobalMatch.Quarter(TagQuarter).DataTags
            If Tag.MatchID = TagMatchID Then
                Tag.StartTime = CalcSeconds(StartTimeTextBox.Text)
                Tag.EndTime = CalcSeconds(EndTimeTextBox.Text)
                Tag.Name = NameTextBox.Text
                Tag.PreBuffer = CalcSeconds(PreBufferTextBox.Text)
                Tag.PostBuffer = CalcSeconds(PostBufferTextBox.Text)
                Exit For
            End If
        Next
        ' Setting DialogResult closes the dialog when it is shown modally.
        DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace

' Edits the shared tag list held in GlobalSettings.FootyEdit.DataTagCollection. MainListView is
' kept index-aligned with that collection, so a row's index is used directly as the collection
' index. Selecting a row copies that tag into the edit fields and stores its index in
' _selectedTag. Add sets _selectedTag to -1, and Apply then either appends a new tag or writes the
' fields back to that index. Every change goes straight into the shared collection, so closing the
' form has nothing left to save.
Imports FTLibrary.FootyEdit

Namespace FootyEdit
''' <summary>
''' _selectedTag is the row and collection index under edit, or -1 while a new tag is being added.
''' </summary>
Public Class DataTagSettingsForm
    'Provides a settings form for editing the datatags used by in the program
    Dim _selectedTag As Integer = 0

    'Form stuff

    Private Sub DataTagSettingsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Every way of closing reports OK, so a caller using ShowDialog can't tell how the form
        ' was closed.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub DataTagSettingsForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Icon = My.Resources.LanmeRelIcon
        ' TitleExtension is appended to the fixed caption.
        Text = String.Format("DataTag Settings{0}", GlobalCertificate.TitleExtension)
        LoadDataTags()
    End Sub

    Private Sub OkCheck()
        'Enables/disables the apply button.
        If NameTextBox.Text = "" Or PreBufferTextBox.Text.Contains("_") Or PostBufferTextBox.Text.Contains("_") Then
            ApplyButton.Enabled = False
        Else
            ApplyButton.Enabled = True
        End If
    End Sub

    'DataTag management

    Private Sub LoadDataTags()
        'Loads all data tags
        'Read:  DataTagCollection()
        MainListView.Items.Clear()
        ' Rows are built in collection order so row i mirrors item i; every handler below relies
        ' on that alignment.
        For Each CurrentTag As Tag In GlobalSettings.FootyEdit.DataTagCollection
            MainListView.Items.Add(New ListViewItem({CurrentTag.Name, CalcMinutes(CurrentTag.PreBuffer, False), CalcMinutes(CurrentTag.PostBuffer, False)}) With {.BackColor = CurrentTag.BackColour, .ForeColor = CurrentTag.ForeColour})
        Next
    End Sub

    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        'Begins adding a tag
        _selectedTag = -1
        ' Clearing empties NameTextBox, which fires OkCheck and leaves Apply disabled until a name
        ' is typed.
        ClearEdit()
        'Set defaults
        PreBufferTextBox.Text = "00:05"
        PostBufferTextBox.Text = "00:05"
        MainGroupBox.Enabled = True
        ' No existing row is being edited, so delete and reordering are off.
        DeleteButton.Enabled = False
        UpButton.Enabled = False
        DownButton.Enabled = False
        NameTextBox.Select()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
        If MainListView.SelectedItems.Count = 1 Then
            DeleteTag(MainListView.SelectedItems(0).Index)
        End If
    End Sub

    ''' <summary>
    ''' A tag moves up by removing it and reinserting it at index-1 in both the collection and the
    ''' list, keeping them aligned. This relies on UpButton being disabled for the first row.
    ''' </summary>
    Private Sub UpButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UpButton.Click
        If MainListView.SelectedItems.Count = 1 Then
            Dim CurrentTag As Integer = MainListView.SelectedItems(0).Index
            Dim TagTemp As Tag = GlobalSettings.FootyEdit.DataTagCollection(CurrentTag)
            GlobalSettings.FootyEdit.DataTagCollection.RemoveAt(CurrentTag)
            ' Removing the selected row drops the selection, so the edit panel resets and the
            ' moved row must be reselected.
            MainListView.Items.RemoveAt(CurrentTag)
            GlobalSettings.FootyEdit.DataTagCollection.Insert(CurrentTag - 1, TagTemp)
            MainListView.Items.Insert(CurrentTag - 1, New ListViewItem({TagTemp.Name, CalcMinutes(TagTemp.PreBuffer, False), CalcMinutes(TagTemp.PostBuffer, False)}) With {.BackColor = TagTemp.BackColour, .ForeColor = TagTemp.ForeColour})
        End If
    End Sub

    Private Sub DownButton_Click(sender As Object, e As EventArgs) Handles DownButton.Click
        ' Mirrors UpButton_Click, inserting at index+1; it relies on DownButton being disabled for
        ' the last row.
        If MainListView.SelectedItems.Count = 1 AndAlso MainListView.SelectedItems.Count = 1 Then
            Dim CurrentTag As Integer = MainListView.SelectedItems(0).Index
            Dim TagTemp As Tag = GlobalSettings.FootyEdit.DataTagCollection(CurrentTag)
            GlobalSettings.FootyEdit.DataTagCollection.RemoveAt(CurrentTag)
            MainListView.Items.RemoveAt(CurrentTag)
            GlobalSettings.FootyEdit.DataTagCollection.Insert(CurrentTag + 1, TagTemp)
            MainListView.Items.Insert(CurrentTag + 1, New ListViewItem({TagTemp.Name, CalcMinutes(TagTemp.PreBuffer, False), CalcMinutes(TagTemp.PostBuffer, False)}) With {.BackColor = TagTemp.BackColour, .ForeColor = TagTemp.ForeColour})
        End If
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApplyButton.Click
        'Commits a tag to the collection
        If _selectedTag = -1 Then
            'Adding a new tag
            GlobalSettings.FootyEdit.DataTagCollection.Add(New Tag(NameTextBox.Text, CalcSeconds(PreBufferTextBox.Text), CalcSeconds(PostBufferTextBox.Text), BackColourPanel.BackColor, ForeColourPanel.BackColor))
            ' New rows show the raw text box text, while loaded rows show CalcMinutes output.
            MainListView.Items.Add(New ListViewItem({NameTextBox.Text, PreBufferTextBox.Text, PostBufferTextBox.Text}) With {.BackColor = BackColourPanel.BackColor, .ForeColor = ForeColourPanel.BackColor})
        Else
            'Changing an existing tag
            GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).Name = NameTextBox.Text
            GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).PreBuffer = CalcSeconds(PreBufferTextBox.Text)
            GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).PostBuffer = CalcSeconds(PostBufferTextBox.Text)
            GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).BackColour = BackColourPanel.BackColor
            GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).ForeColour = ForeColourPanel.BackColor
            MainListView.Items(_selectedTag).SubItems(0).Text = NameTextBox.Text
            MainListView.Items(_selectedTag).SubItems(1).Text = PreBufferTextBox.Text
            MainListView.Items(_selectedTag).SubItems(2).Text = PostBufferTextBox.Text
            MainListView.Items(_selectedTag).BackColor = BackColourPanel.BackColor
            MainListView.Items(_selectedTag).ForeColor = ForeColourPanel.BackColor
        End If
        ' _selectedTag is not reset here; the panel is disabled, so another Apply needs a new
        ' selection or Add first.
        ClearEdit()
        SetEdit(False)
    End Sub

    Private Sub MainListView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MainListView.KeyUp
        If MainListView.SelectedItems.Count = 1 Then
            ' Only the Delete key is acted on, and only with exactly one row selected.
            Select Case e.KeyCode
                Case Keys.Delete
                    DeleteTag(MainListView.SelectedItems(0).Index)
            End Select
        End If
    End Sub

    Private Sub MainListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MainListView.SelectedIndexChanged
        If MainListView.SelectedItems.Count = 1 Then
            _selectedTag = MainListView.SelectedItems(0).Index
            'Set tag data
            NameTextBox.Text = GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).Name
            PreBufferTextBox.Text = CalcMinutes(GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).PreBuffer, False)
            PostBufferTextBox.Text = CalcMinutes(GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).PostBuffer, False)
            BackColourPanel.BackColor = GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).BackColour
            ForeColourPanel.BackColor = GlobalSettings.FootyEdit.DataTagCollection(_selectedTag).ForeColour
            SetEdit(True)
            ' Enabled here is the form's own property. SetEdit(True) has just turned both buttons
            ' on, and this narrows them: with 3 rows, index 0 gets Down only and index 2 gets Up
            ' only.
            UpButton.Enabled = Enabled And MainListView.SelectedItems(0).Index > 0
            DownButton.Enabled = Enabled And MainListView.SelectedItems(0).Index < MainListView.Items.Count - 1
        Else
            ' No selection, or several, resets and locks the panel.
            ClearEdit()
            SetEdit(False)
        End If
    End Sub

    Private Sub ClearEdit()
        'Clears the edit fields
        NameTextBox.Text = ""
        PreBufferTextBox.Text = ""
        PostBufferTextBox.Text = ""
        BackColourPanel.BackColor = Color.Transparent
        ' These are also the starting colours of a new tag.
        ForeColourPanel.BackColor = Color.Black
    End Sub

    Private Sub SetEdit(ByVal enabled As Boolean)
        'Determines whether the editing panel is enabled/disabled
        MainGroupBox.Enabled = enabled
        DeleteButton.Enabled = enabled
        ' Both move buttons are toggled together; the selection handler narrows them afterwards.
        UpButton.Enabled = enabled
        DownButton.Enabled = enabled
    End Sub

    Private Sub DeleteTag(ByVal index As Integer)
        ' Button2 is the default, so pressing Enter cancels. On OK, the same index is removed from
        ' both the collection and the list to keep them aligned.
        If MessageBox.Show("Are you sure you want to delete this tag?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            GlobalSettings.FootyEdit.DataTagCollection.RemoveAt(index)
            MainListView.Items.RemoveAt(index)
            ClearEdit()
            SetEdit(False)
        End If
    End Sub


    'Colour stuff

    Private Sub BackColourPanel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BackColourPanel.Click
        ' The dialog opens at the current colour, and the panel's BackColor is where the chosen
        ' value is held until Apply.
        Dim BackC As New ColorDialog() With {.Color = BackColourPanel.BackColor}
        If BackC.ShowDialog = DialogResult.OK Then
            BackColourPanel.BackColor = BackC.Color
        End If
    End Sub

    Private Sub ForeColourPanel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ForeColourPanel.Click
        ' ForeColourPanel shows the tag's fore colour as its own BackColor, which
        ' ApplyButton_Click reads back.
        Dim ForeC As New ColorDialog() With {.Color = ForeColourPanel.BackColor}
        If ForeC.ShowDialog = DialogResult.OK Then
            ForeColourPanel.BackColor = ForeC.Color
        End If
    End Sub

    ''' <summary>
    ''' Only the uncommitted fields are discarded; tags already applied stay in the collection.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        'Cancels the addition or edition of a tag
        ClearEdit()
        SetEdit(False)
    End Sub

    ''' <summary>
    ''' One handler serves all three text boxes so Apply is rechecked on any edit.
    ''' </summary>
    Private Sub NameTextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NameTextBox.TextChanged, PostBufferTextBox.TextChanged, PreBufferTextBox.TextChanged
        OkCheck()
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        ' The dialog result is set in FormClosing, not here.
        Close()
    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitMenuItem.Click
        Close()
    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutMenuItem.Click
        ' The AboutForm default instance is shown modally.
        AboutForm.ShowDialog()
    End Sub

End Class
End Namespace

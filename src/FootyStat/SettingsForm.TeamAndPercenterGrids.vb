' Edits the column lists for the compare, team and percenter stat grids. Each list is held in
' GlobalSettings.FootyStat as a list of StatColumn and mirrored row for row by a ListView.
' Selecting a row loads that column into the grid's editor, and Apply either appends a new column
' or overwrites the selected one, depending on whether Add was pressed since the last selection.
' Delete, Up and Down change the settings list and the ListView at the same index, so row N of the
' view always describes column N of the list. The shared _selectedColumn holds the row being
' edited, with -1 meaning a new column.
Imports FTLibrary

Namespace FootyStat
Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Class Variables
    '''''''''''''''''''''''''''''''''''''''''''''''''''''

    ' True while that grid's editor is adding a new column rather than editing a row, since the
    ' other grids' row selections also set _selectedColumn.
    Private _compareGridAdding As Boolean
    ''' <summary>
    ''' Set by TeamGridAddButton_Click and cleared whenever a single team row is selected.
    ''' </summary>
    Private _teamGridAdding As Boolean
    ''' <summary>
    ''' Set by PercenterGridAddButton_Click and cleared whenever a single percenter row is selected.
    ''' </summary>
    Private _percenterGridAdding As Boolean

    ''' <summary>
    ''' Commits the compare editor's fields either as a new column or onto the row at
    ''' _selectedColumn, then empties and disables the editor.
    ''' </summary>
    Private Sub CompareGridApplyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompareGridApplyButton.Click
        ' The adding flag wins over _selectedColumn, so a row picked in another grid after Add
        ' cannot turn this add into an overwrite of that index.
        If _compareGridAdding Then
            _selectedColumn = -1
        End If
        If _selectedColumn = -1 Then
            ' The ID is the statistic's position in the statistic list only for the "Statistic"
            ' type, and 100 for every other type. For example, picking the third statistic gives
            ' ID 2, while "Total Marks" under "Total" gives ID 100. With no statistic picked,
            ' SelectedIndex is -1, so the ID is -1.
            GlobalSettings.FootyStat.StatGridCompareColumns.Add(New StatColumn(CInt(If(CompareGridTypeComboBox.Text = "Statistic", CompareGridStatisticComboBox.SelectedIndex, 100)), CompareGridHeadingTextBox.Text, CompareGridTypeComboBox.Text, CompareGridStatisticComboBox.Text, CompareGridBackColourPanel.BackColor, CompareGridForeColourPanel.BackColor))
            ' The new row is appended to match Add on the settings list above, which keeps both at
            ' the same index.
            CompareGridListView.Items.Add(New ListViewItem(New String() {CompareGridHeadingTextBox.Text, CompareGridTypeComboBox.Text, CompareGridStatisticComboBox.Text}) With {.BackColor = CompareGridBackColourPanel.BackColor, .ForeColor = CompareGridForeColourPanel.BackColor})
        Else
            ' Each property is written on the existing StatColumn in place rather than replacing
            ' it, so its position in the list does not change.
            GlobalSettings.FootyStat.StatGridCompareColumns.Item(_selectedColumn).ID = CInt(If(CompareGridTypeComboBox.Text = "Statistic", CompareGridStatisticComboBox.SelectedIndex, 100))
            GlobalSettings.FootyStat.StatGridCompareColumns.Item(_selectedColumn).Heading = CompareGridHeadingTextBox.Text
            GlobalSettings.FootyStat.StatGridCompareColumns.Item(_selectedColumn).Type = CompareGridTypeComboBox.Text
            GlobalSettings.FootyStat.StatGridCompareColumns.Item(_selectedColumn).Statistic = CompareGridStatisticComboBox.Text
            GlobalSettings.FootyStat.StatGridCompareColumns.Item(_selectedColumn).BackColour = CompareGridBackColourPanel.BackColor
            GlobalSettings.FootyStat.StatGridCompareColumns.Item(_selectedColumn).ForeColour = CompareGridForeColourPanel.BackColor
            ' Sub-item order is heading, type, statistic, the same order used when a row is built
            ' in the add branch and in the Up and Down moves.
            CompareGridListView.Items(_selectedColumn).SubItems(0).Text = CompareGridHeadingTextBox.Text
            CompareGridListView.Items(_selectedColumn).SubItems(1).Text = CompareGridTypeComboBox.Text
            CompareGridListView.Items(_selectedColumn).SubItems(2).Text = CompareGridStatisticComboBox.Text
            CompareGridListView.Items(_selectedColumn).BackColor = CompareGridBackColourPanel.BackColor
            CompareGridListView.Items(_selectedColumn).ForeColor = CompareGridForeColourPanel.BackColor
        End If

        ' Clearing before disabling leaves a blank, locked editor, so a second Apply needs a fresh
        ' selection or Add.
        ClearCompareGridEdit()
        SetCompareGridEdit(False)
    End Sub

    ''' <summary>
    ''' Lets the Delete key remove a column, but only when exactly one row is selected; the deletion
    ''' still goes through the confirmation prompt.
    ''' </summary>
    Private Sub TeamGridListView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TeamGridListView.KeyUp
        If TeamGridListView.SelectedItems.Count = 1 Then
            Select Case e.KeyCode
                Case Keys.Delete
                    DeleteTeamGridColumn(TeamGridListView.SelectedItems(0).Index)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected team column from the settings list into the editor, using the row index
    ''' as the list index. A deselection, or more than one row selected, clears and locks the editor
    ''' instead.
    ''' </summary>
    Private Sub TeamGridListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TeamGridListView.SelectedIndexChanged
        If TeamGridListView.SelectedItems.Count = 1 Then
            _selectedColumn = TeamGridListView.SelectedItems(0).Index
            ' Selecting a row ends any pending add, so the next Apply edits this row.
            _teamGridAdding = False
            TeamGridHeadingTextBox.Text = GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).Heading
            ' Type is set before statistic because a type change runs
            ' TeamGridTypeComboBox_SelectedIndexChanged, which clears and refills the statistic
            ' choices. Setting the statistic first would lose it.
            TeamGridTypeComboBox.Text = GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).Type
            TeamGridStatisticComboBox.Text = GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).Statistic
            TeamGridBackColourPanel.BackColor = GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).BackColour
            TeamGridForeColourPanel.BackColor = GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).ForeColour
            ' SetTeamGridEdit(True) enables both move buttons, and the next two lines then narrow
            ' them by position.
            SetTeamGridEdit(True)
            ' Up stays disabled on the first row and Down on the last. With three rows, selecting
            ' index 2 gives Up enabled and Down disabled (2 < 2 is false). The move handlers rely
            ' on this to keep index-1 and index+1 in range.
            TeamGridUpButton.Enabled = (Me.Enabled And TeamGridListView.SelectedItems(0).Index > 0)
            TeamGridDownButton.Enabled = (Me.Enabled And TeamGridListView.SelectedItems(0).Index < TeamGridListView.Items.Count - 1)
        Else
            ClearTeamGridEdit()
            SetTeamGridEdit(False)
        End If
    End Sub

    ''' <summary>
    ''' Resets the editor to defaults. The type list is rebuilt with its four fixed entries, the
    ''' statistic list is emptied until a type is chosen, and the colours return to white back and
    ''' black fore.
    ''' </summary>
    Private Sub ClearTeamGridEdit()
        TeamGridHeadingTextBox.Text = ""
        TeamGridTypeComboBox.Items.Clear()
        TeamGridTypeComboBox.Items.Add("Statistic")
        TeamGridTypeComboBox.Items.Add("Total")
        TeamGridTypeComboBox.Items.Add("Efficiency")
        TeamGridTypeComboBox.Items.Add("Score")
        TeamGridStatisticComboBox.Items.Clear()
        TeamGridBackColourPanel.BackColor = Color.White
        TeamGridForeColourPanel.BackColor = Color.Black
    End Sub

    ''' <summary>
    ''' Turns the editor group and the Delete, Up and Down buttons on or off together. Callers that
    ''' enable it may then narrow Up and Down by row position.
    ''' </summary>
    Private Sub SetTeamGridEdit(ByVal enabled As Boolean)
        TeamGridGroupBox.Enabled = enabled
        TeamGridDeleteButton.Enabled = enabled
        TeamGridUpButton.Enabled = (enabled)
        TeamGridDownButton.Enabled = (enabled)
    End Sub

    ''' <summary>
    ''' Asks before removing. Cancel is the default button (Button2), so pressing Enter does not
    ''' delete. On OK, the column is removed from the settings list and the ListView at the same
    ''' index, and the editor is cleared, since no row is being edited anymore.
    ''' </summary>
    Private Sub DeleteTeamGridColumn(ByVal index As Integer)
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this column?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = Windows.Forms.DialogResult.OK Then
            GlobalSettings.FootyStat.StatGridTeamColumns.RemoveAt(index)
            TeamGridListView.Items.RemoveAt(index)
            ClearTeamGridEdit()
            SetTeamGridEdit(False)
        End If
    End Sub

    ''' <summary>
    ''' Starts a new column. _selectedColumn becomes -1 and the adding flag is set, so Apply
    ''' appends. The editor is opened, but Delete, Up and Down stay off because no existing row is
    ''' being edited. Focus moves to the heading box.
    ''' </summary>
    Private Sub TeamGridAddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamGridAddButton.Click
        _selectedColumn = -1
        _teamGridAdding = True
        ClearTeamGridEdit()
        TeamGridGroupBox.Enabled = True
        TeamGridDeleteButton.Enabled = False
        TeamGridUpButton.Enabled = False
        TeamGridDownButton.Enabled = False
        TeamGridHeadingTextBox.Select()
    End Sub

    ''' <summary>
    ''' Deletes the single selected row through the same confirmed path as the Delete key.
    ''' </summary>
    Private Sub TeamGridDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamGridDeleteButton.Click
        If TeamGridListView.SelectedItems.Count = 1 Then
            DeleteTeamGridColumn(TeamGridListView.SelectedItems(0).Index)
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected column one place earlier by removing it and reinserting it at index-1 in
    ''' both the settings list and the ListView. For example, with A,B,C and B at index 1, removal
    ''' gives A,C and insertion at 0 gives B,A,C.
    ''' </summary>
    Private Sub TeamGridUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamGridUpButton.Click
        If TeamGridListView.SelectedItems.Count = 1 Then
            Dim index As Integer = TeamGridListView.SelectedItems(0).Index
            Dim column As StatColumn = GlobalSettings.FootyStat.StatGridTeamColumns(index)
            GlobalSettings.FootyStat.StatGridTeamColumns.RemoveAt(index)
            TeamGridListView.Items.RemoveAt(index)
            GlobalSettings.FootyStat.StatGridTeamColumns.Insert(index - 1, column)
            ' The ListView row is rebuilt from the StatColumn's own values, so it matches the
            ' settings entry. The new item starts unselected.
            TeamGridListView.Items.Insert(index - 1, New ListViewItem(New String() {column.Heading, column.Type, column.Statistic}) With {.BackColor = column.BackColour, .ForeColor = column.ForeColour})
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected column one place later. With A,B,C and B at index 1, removal gives A,C
    ''' and insertion at index 2 gives A,C,B. Index+1 is counted after the removal, so it lands
    ''' exactly one slot further.
    ''' </summary>
    Private Sub TeamGridDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamGridDownButton.Click
        If TeamGridListView.SelectedItems.Count = 1 Then
            If TeamGridListView.SelectedItems.Count = 1 Then
                Dim index As Integer = TeamGridListView.SelectedItems(0).Index
                Dim column As StatColumn = GlobalSettings.FootyStat.StatGridTeamColumns(index)
                GlobalSettings.FootyStat.StatGridTeamColumns.RemoveAt(index)
                TeamGridListView.Items.RemoveAt(index)
                GlobalSettings.FootyStat.StatGridTeamColumns.Insert(index + 1, column)
                TeamGridListView.Items.Insert(index + 1, New ListViewItem(New String() {column.Heading, column.Type, column.Statistic}) With {.BackColor = column.BackColour, .ForeColor = column.ForeColour})
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the statistic choices for the chosen type. Any type text other than the four listed
    ''' leaves the statistic list empty.
    ''' </summary>
    Private Sub TeamGridTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamGridTypeComboBox.SelectedIndexChanged
        TeamGridStatisticComboBox.Items.Clear()
        Select Case TeamGridTypeComboBox.Text
            Case "Efficiency"
                TeamGridStatisticComboBox.Items.Add("Kicking Efficiency")
                TeamGridStatisticComboBox.Items.Add("Handball Efficiency")
                TeamGridStatisticComboBox.Items.Add("Disposal Efficiency")
            Case "Score"
                TeamGridStatisticComboBox.Items.Add("Goal")
                TeamGridStatisticComboBox.Items.Add("Behind")
            Case "Statistic"
                ' Names are added in StatCollection order, so a statistic's SelectedIndex here
                ' equals its position in StatCollection. The Apply button stores that position as
                ' the column ID.
                For Each statistic As Stat In GlobalSettings.FootyStat.StatCollection
                    TeamGridStatisticComboBox.Items.Add(statistic.Name)
                Next
            Case "Total"
                TeamGridStatisticComboBox.Items.Add("Total Disposals")
                TeamGridStatisticComboBox.Items.Add("Total Kicks")
                TeamGridStatisticComboBox.Items.Add("Total Handballs")
                TeamGridStatisticComboBox.Items.Add("Total Marks")
                TeamGridStatisticComboBox.Items.Add("Total 1%ers")
        End Select
    End Sub

    ''' <summary>
    ''' The panel's BackColor holds the chosen back colour. The dialog opens on the current value,
    ''' and Cancel leaves it unchanged.
    ''' </summary>
    Private Sub TeamGridBackColourPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamGridBackColourPanel.Click
        Dim dialog As New ColorDialog With {.Color = TeamGridBackColourPanel.BackColor}
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            TeamGridBackColourPanel.BackColor = dialog.Color
        End If
    End Sub

    ''' <summary>
    ''' The fore colour is also shown and stored as this panel's BackColor. Apply reads it from
    ''' there as the row's ForeColor.
    ''' </summary>
    Private Sub TeamGridForeColourPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamGridForeColourPanel.Click
        Dim dialog As New ColorDialog With {.Color = TeamGridForeColourPanel.BackColor}
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            TeamGridForeColourPanel.BackColor = dialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Commits the team editor the same way as the compare grid. The settings entry and the
    ''' ListView row are always written together at the same index.
    ''' </summary>
    Private Sub TeamGridApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamGridApplyButton.Click
        If _teamGridAdding Then
            _selectedColumn = -1
        End If
        If _selectedColumn = -1 Then
            ' ID is the statistic's position in StatCollection for "Statistic", and 100 for the
            ' other types.
            GlobalSettings.FootyStat.StatGridTeamColumns.Add(New StatColumn(CInt(If(TeamGridTypeComboBox.Text = "Statistic", TeamGridStatisticComboBox.SelectedIndex, 100)), TeamGridHeadingTextBox.Text, TeamGridTypeComboBox.Text, TeamGridStatisticComboBox.Text, TeamGridBackColourPanel.BackColor, TeamGridForeColourPanel.BackColor))
            TeamGridListView.Items.Add(New ListViewItem(New String() {TeamGridHeadingTextBox.Text, TeamGridTypeComboBox.Text, TeamGridStatisticComboBox.Text}) With {.BackColor = TeamGridBackColourPanel.BackColor, .ForeColor = TeamGridForeColourPanel.BackColor})
        Else
            ' Editing updates the existing StatColumn and its row in place, so the column keeps
            ' its place in the order.
            GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).ID = CInt(If(TeamGridTypeComboBox.Text = "Statistic", TeamGridStatisticComboBox.SelectedIndex, 100))
            GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).Heading = TeamGridHeadingTextBox.Text
            GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).Type = TeamGridTypeComboBox.Text
            GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).Statistic = TeamGridStatisticComboBox.Text
            GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).BackColour = TeamGridBackColourPanel.BackColor
            GlobalSettings.FootyStat.StatGridTeamColumns.Item(_selectedColumn).ForeColour = TeamGridForeColourPanel.BackColor
            TeamGridListView.Items(_selectedColumn).SubItems(0).Text = TeamGridHeadingTextBox.Text
            TeamGridListView.Items(_selectedColumn).SubItems(1).Text = TeamGridTypeComboBox.Text
            TeamGridListView.Items(_selectedColumn).SubItems(2).Text = TeamGridStatisticComboBox.Text
            TeamGridListView.Items(_selectedColumn).BackColor = TeamGridBackColourPanel.BackColor
            TeamGridListView.Items(_selectedColumn).ForeColor = TeamGridForeColourPanel.BackColor
        End If

        ' After Apply, the editor is blank and locked until a row is selected or Add is pressed
        ' again.
        ClearTeamGridEdit()
        SetTeamGridEdit(False)
    End Sub

    ''' <summary>
    ''' The Delete key removes the single selected percenter row after confirmation.
    ''' </summary>
    Private Sub PercenterGridListView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PercenterGridListView.KeyUp
        If PercenterGridListView.SelectedItems.Count = 1 Then
            Select Case e.KeyCode
                Case Keys.Delete
                    DeletePercenterGridColumn(PercenterGridListView.SelectedItems(0).Index)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected percenter column into its editor by row index, or clears and locks the
    ''' editor when no single row is selected.
    ''' </summary>
    Private Sub PercenterGridListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PercenterGridListView.SelectedIndexChanged
        If PercenterGridListView.SelectedItems.Count = 1 Then
            _selectedColumn = PercenterGridListView.SelectedItems(0).Index
            _percenterGridAdding = False
            PercenterGridHeadingTextBox.Text = GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).Heading
            ' Type is set first, because its change handler refills the statistic list that the
            ' next line selects from.
            PercenterGridTypeComboBox.Text = GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).Type
            PercenterGridStatisticComboBox.Text = GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).Statistic
            PercenterGridBackColourPanel.BackColor = GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).BackColour
            PercenterGridForeColourPanel.BackColor = GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).ForeColour
            SetPercenterGridEdit(True)
            ' Up is limited to rows after the first and Down to rows before the last. For example,
            ' in a one-row list both stay disabled, which keeps the move handlers' index-1 and
            ' index+1 within range.
            PercenterGridUpButton.Enabled = (Me.Enabled And PercenterGridListView.SelectedItems(0).Index > 0)
            PercenterGridDownButton.Enabled = (Me.Enabled And PercenterGridListView.SelectedItems(0).Index < PercenterGridListView.Items.Count - 1)
        Else
            ClearPercenterGridEdit()
            SetPercenterGridEdit(False)
        End If
    End Sub

    ''' <summary>
    ''' Restores the percenter editor defaults: the four fixed types, an empty statistic list, and
    ''' white on black colours.
    ''' </summary>
    Private Sub ClearPercenterGridEdit()
        PercenterGridHeadingTextBox.Text = ""
        PercenterGridTypeComboBox.Items.Clear()
        PercenterGridTypeComboBox.Items.Add("Statistic")
        PercenterGridTypeComboBox.Items.Add("Total")
        PercenterGridTypeComboBox.Items.Add("Efficiency")
        PercenterGridTypeComboBox.Items.Add("Score")
        PercenterGridStatisticComboBox.Items.Clear()
        PercenterGridBackColourPanel.BackColor = Color.White
        PercenterGridForeColourPanel.BackColor = Color.Black
    End Sub

    ''' <summary>
    ''' Switches the percenter editor group and its row buttons together.
    ''' </summary>
    Private Sub SetPercenterGridEdit(ByVal enabled As Boolean)
        PercenterGridGroupBox.Enabled = enabled
        PercenterGridDeleteButton.Enabled = enabled
        PercenterGridUpButton.Enabled = enabled
        PercenterGridDownButton.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Confirms, defaulting to Cancel, then removes the column from the settings list and the
    ''' ListView at the same index and resets the editor.
    ''' </summary>
    Private Sub DeletePercenterGridColumn(ByVal index As Integer)
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this column?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = Windows.Forms.DialogResult.OK Then
            GlobalSettings.FootyStat.StatGridPercenterColumns.RemoveAt(index)
            PercenterGridListView.Items.RemoveAt(index)
            ClearPercenterGridEdit()
            SetPercenterGridEdit(False)
        End If
    End Sub

    ''' <summary>
    ''' Prepares a new percenter column. With -1 and the adding flag set, Apply appends rather than
    ''' overwrites, and the row buttons stay off.
    ''' </summary>
    Private Sub PercenterGridAddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercenterGridAddButton.Click
        _selectedColumn = -1
        _percenterGridAdding = True
        ClearPercenterGridEdit()
        PercenterGridGroupBox.Enabled = True
        PercenterGridDeleteButton.Enabled = False
        PercenterGridUpButton.Enabled = False
        PercenterGridDownButton.Enabled = False
        PercenterGridHeadingTextBox.Select()
    End Sub

    ''' <summary>
    ''' Deletes the single selected percenter row through the confirmed path.
    ''' </summary>
    Private Sub PercenterGridDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercenterGridDeleteButton.Click
        If PercenterGridListView.SelectedItems.Count = 1 Then
            DeletePercenterGridColumn(PercenterGridListView.SelectedItems(0).Index)
        End If
    End Sub

    ''' <summary>
    ''' Swaps the selected column with the one above by remove-then-insert at index-1 in both lists,
    ''' keeping them aligned.
    ''' </summary>
    Private Sub PercenterGridUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercenterGridUpButton.Click
        If PercenterGridListView.SelectedItems.Count = 1 Then
            Dim index As Integer = PercenterGridListView.SelectedItems(0).Index
            Dim column As StatColumn = GlobalSettings.FootyStat.StatGridPercenterColumns(index)
            GlobalSettings.FootyStat.StatGridPercenterColumns.RemoveAt(index)
            PercenterGridListView.Items.RemoveAt(index)
            GlobalSettings.FootyStat.StatGridPercenterColumns.Insert(index - 1, column)
            ' A fresh ListViewItem built from the moved StatColumn replaces the removed one. It is
            ' not selected.
            PercenterGridListView.Items.Insert(index - 1, New ListViewItem(New String() {column.Heading, column.Type, column.Statistic}) With {.BackColor = column.BackColour, .ForeColor = column.ForeColour})
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected column one slot later. Because the insert index is counted after the
    ''' removal, index+1 places it right after its old neighbour.
    ''' </summary>
    Private Sub PercenterGridDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercenterGridDownButton.Click
        If PercenterGridListView.SelectedItems.Count = 1 Then
            If PercenterGridListView.SelectedItems.Count = 1 Then
                Dim index As Integer = PercenterGridListView.SelectedItems(0).Index
                Dim column As StatColumn = GlobalSettings.FootyStat.StatGridPercenterColumns(index)
                GlobalSettings.FootyStat.StatGridPercenterColumns.RemoveAt(index)
                PercenterGridListView.Items.RemoveAt(index)
                GlobalSettings.FootyStat.StatGridPercenterColumns.Insert(index + 1, column)
                PercenterGridListView.Items.Insert(index + 1, New ListViewItem(New String() {column.Heading, column.Type, column.Statistic}) With {.BackColor = column.BackColour, .ForeColor = column.ForeColour})
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the percenter statistic choices for the chosen type. The "Statistic" entries follow
    ''' StatCollection order, which the column ID depends on.
    ''' </summary>
    Private Sub PercenterGridTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercenterGridTypeComboBox.SelectedIndexChanged
        PercenterGridStatisticComboBox.Items.Clear()
        Select Case PercenterGridTypeComboBox.Text
            Case "Efficiency"
                PercenterGridStatisticComboBox.Items.Add("Kicking Efficiency")
                PercenterGridStatisticComboBox.Items.Add("Handball Efficiency")
                PercenterGridStatisticComboBox.Items.Add("Disposal Efficiency")
            Case "Score"
                PercenterGridStatisticComboBox.Items.Add("Goal")
                PercenterGridStatisticComboBox.Items.Add("Behind")
            Case "Statistic"
                For Each statistic As Stat In GlobalSettings.FootyStat.StatCollection
                    PercenterGridStatisticComboBox.Items.Add(statistic.Name)
                Next
            Case "Total"
                PercenterGridStatisticComboBox.Items.Add("Total Disposals")
                PercenterGridStatisticComboBox.Items.Add("Total Kicks")
                PercenterGridStatisticComboBox.Items.Add("Total Handballs")
                PercenterGridStatisticComboBox.Items.Add("Total Marks")
                PercenterGridStatisticComboBox.Items.Add("Total 1%ers")
        End Select
    End Sub

    ''' <summary>
    ''' Picks the percenter back colour, starting from the current swatch and keeping it on Cancel.
    ''' </summary>
    Private Sub PercenterGridBackColourPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercenterGridBackColourPanel.Click
        Dim dialog As New ColorDialog With {.Color = PercenterGridBackColourPanel.BackColor}
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            PercenterGridBackColourPanel.BackColor = dialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Picks the percenter fore colour, which is kept as the swatch panel's BackColor until Apply.
    ''' </summary>
    Private Sub PercenterGridForeColourPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercenterGridForeColourPanel.Click
        Dim dialog As New ColorDialog With {.Color = PercenterGridForeColourPanel.BackColor}
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            PercenterGridForeColourPanel.BackColor = dialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Commits the percenter editor. The adding flag forces an append even if a selection in
    ''' another grid changed _selectedColumn.
    ''' </summary>
    Private Sub PercenterGridApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercenterGridApplyButton.Click
        If _percenterGridAdding Then
            _selectedColumn = -1
        End If
        If _selectedColumn = -1 Then
            ' ID is the StatCollection position for "Statistic", or 100 for "Total", "Efficiency"
            ' and "Score". With no statistic picked, it becomes -1.
            GlobalSettings.FootyStat.StatGridPercenterColumns.Add(New StatColumn(CInt(If(PercenterGridTypeComboBox.Text = "Statistic", PercenterGridStatisticComboBox.SelectedIndex, 100)), PercenterGridHeadingTextBox.Text, PercenterGridTypeComboBox.Text, PercenterGridStatisticComboBox.Text, PercenterGridBackColourPanel.BackColor, PercenterGridForeColourPanel.BackColor))
            PercenterGridListView.Items.Add(New ListViewItem(New String() {PercenterGridHeadingTextBox.Text, PercenterGridTypeComboBox.Text, PercenterGridStatisticComboBox.Text}) With {.BackColor = PercenterGridBackColourPanel.BackColor, .ForeColor = PercenterGridForeColourPanel.BackColor})
        Else
            ' The existing column and its row are updated in place at _selectedColumn, so the
            ' order is unchanged.
            GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).ID = CInt(If(PercenterGridTypeComboBox.Text = "Statistic", PercenterGridStatisticComboBox.SelectedIndex, 100))
            GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).Heading = PercenterGridHeadingTextBox.Text
            GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).Type = PercenterGridTypeComboBox.Text
            GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).Statistic = PercenterGridStatisticComboBox.Text
            GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).BackColour = PercenterGridBackColourPanel.BackColor
            GlobalSettings.FootyStat.StatGridPercenterColumns.Item(_selectedColumn).ForeColour = PercenterGridForeColourPanel.BackColor
            PercenterGridListView.Items(_selectedColumn).SubItems(0).Text = PercenterGridHeadingTextBox.Text
            PercenterGridListView.Items(_selectedColumn).SubItems(1).Text = PercenterGridTypeComboBox.Text
            PercenterGridListView.Items(_selectedColumn).SubItems(2).Text = PercenterGridStatisticComboBox.Text
            PercenterGridListView.Items(_selectedColumn).BackColor = PercenterGridBackColourPanel.BackColor
            PercenterGridListView.Items(_selectedColumn).ForeColor = PercenterGridForeColourPanel.BackColor
        End If

        ' The editor ends blank and disabled, so another Apply needs a new selection or Add.
        ClearPercenterGridEdit()
        SetPercenterGridEdit(False)
    End Sub

End Class
End Namespace

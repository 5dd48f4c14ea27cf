' Holds the statistic editor and compare-grid column editor of the settings form, both working on
' lists in GlobalSettings.FootyStat. A stat's ID is kept equal to its index in StatCollection, and
' the entries in StatGridCompareColumns, StatGridTeamColumns and StatGridPercenterColumns refer to
' stats by that ID. Adding, editing, deleting or moving a stat therefore also renames, removes or
' renumbers those grid columns. _selectedStat is -1 while a new stat is being added. The
' compare-grid list view mirrors StatGridCompareColumns row for row, and every delete or move is
' applied to both lists at the same index so a list view row index can be used directly as a
' column index.
Imports FTLibrary

Namespace FootyStat
Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

#Region "Statistics"

    ''' <summary>
    ''' Hover colour for a statistic button. The button's Name holds its influence text, which the
    ''' Apply handler sets, and its Tag is its index in _statButton. Both are read late-bound from
    ''' the Object sender. A Name other than the three cases leaves the colour unchanged.
    ''' </summary>
    Private Sub statButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Select Case sender.Name
            Case "Positive"
                _statButton(sender.Tag).BackColor = Color.LightGreen
            Case "Neutral"
                _statButton(sender.Tag).BackColor = Color.LightYellow
            Case "Negative"
                _statButton(sender.Tag).BackColor = Color.LightSalmon
        End Select
    End Sub
    ''' <summary>
    ''' Restores the button's stored back colour by reading StatCollection at the same Tag index, so
    ''' a button's Tag must match its stat's position in the collection.
    ''' </summary>
    Private Sub statButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        _statButton(sender.Tag).BackColor = GlobalSettings.FootyStat.StatCollection(sender.Tag).BackColour
    End Sub

    ''' <summary>
    ''' Resets the editor to blank with no type or influence checked and all action buttons
    ''' disabled. Apply can only be enabled again by StatisticOkCheck once the fields are filled.
    ''' </summary>
    Private Sub ClearStatisticEdit()
        StatisticNameTextBox.Text = ""
        StatisticTypeKickRadioButton.Checked = False
        StatisticTypeHandballRadioButton.Checked = False
        StatisticTypeMarkRadioButton.Checked = False
        StatisticTypePercenterRadioButton.Checked = False
        StatisticTypeOtherRadioButton.Checked = False
        StatisticInfluencePositiveRadioButton.Checked = False
        StatisticInfluenceNegativeRadioButton.Checked = False
        StatisticInfluenceNeutralRadioButton.Checked = False
        StatisticBackColourPanel.BackColor = Color.Transparent
        StatisticForeColourPanel.BackColor = Color.Black
        StatisticApplyButton.Enabled = False
        StatisticDeleteButton.Enabled = False
        StatisticUpButton.Enabled = False
        StatisticDownButton.Enabled = False
    End Sub
    ''' <summary>
    ''' Apply is enabled only when the name is non-empty, a type is checked and an influence is
    ''' checked. Any one of these missing disables it. The name box and every radio button call
    ''' this, so the button always tracks the current input.
    ''' </summary>
    Private Sub StatisticOkCheck()
        If StatisticNameTextBox.Text = "" Or _
        (StatisticTypeKickRadioButton.Checked = False And StatisticTypeHandballRadioButton.Checked = False And _
        StatisticTypeMarkRadioButton.Checked = False And StatisticTypePercenterRadioButton.Checked = False And _
        StatisticTypeOtherRadioButton.Checked = False) Or _
        (StatisticInfluencePositiveRadioButton.Checked = False And StatisticInfluenceNeutralRadioButton.Checked = False And _
        StatisticInfluenceNegativeRadioButton.Checked = False) Then
            StatisticApplyButton.Enabled = False
        Else
            StatisticApplyButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The dialog opens on the current colour, and cancelling leaves the panel as it was. The
    ''' panel's BackColor is the stored value that Apply reads.
    ''' </summary>
    Private Sub StatisticBackColourPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticBackColourPanel.Click
        With New ColorDialog
            .Color = StatisticBackColourPanel.BackColor
            If .ShowDialog = Windows.Forms.DialogResult.OK Then StatisticBackColourPanel.BackColor = .Color
        End With
    End Sub
    ''' <summary>
    ''' The fore colour is also kept in the panel's BackColor, not its ForeColor, because Apply
    ''' copies it from there.
    ''' </summary>
    Private Sub StatisticForeColourPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticForeColourPanel.Click
        With New ColorDialog
            .Color = StatisticForeColourPanel.BackColor
            If .ShowDialog = Windows.Forms.DialogResult.OK Then StatisticForeColourPanel.BackColor = .Color
        End With
    End Sub

    ''' <summary>
    ''' Builds a fresh Stat from the editor fields. It is either appended as a new stat or replaces
    ''' the selected one in place, depending on _selectedStat.
    ''' </summary>
    Private Sub StatisticApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticApplyButton.Click
        Dim newStat As New Stat
        newStat.Name = StatisticNameTextBox.Text
        newStat.BackColour = StatisticBackColourPanel.BackColor
        newStat.ForeColour = StatisticForeColourPanel.BackColor
        With newStat
            ' Each checked radio button overwrites .Type or .Influence, so the value comes from
            ' the checked button. Apply is only enabled when at least one in each group is
            ' checked, so neither value is left unset.
            If StatisticTypeKickRadioButton.Checked Then .Type = "Kick"
            If StatisticTypeHandballRadioButton.Checked Then .Type = "Handball"
            If StatisticTypeMarkRadioButton.Checked Then .Type = "Mark"
            If StatisticTypePercenterRadioButton.Checked Then .Type = "Percenter"
            If StatisticTypeOtherRadioButton.Checked Then .Type = "Other"
            If StatisticInfluencePositiveRadioButton.Checked Then .Influence = "Positive"
            If StatisticInfluenceNegativeRadioButton.Checked Then .Influence = "Negative"
            If StatisticInfluenceNeutralRadioButton.Checked Then .Influence = "Neutral"
        End With
        ' -1 marks add mode, set by the Add button.
        If _selectedStat = -1 Then
            ' Grows the button array by one slot, and the new stat's ID becomes the new last
            ' index. For example, with 5 buttons the array grows to length 6 and the ID is 5,
            ' matching the stat's position when appended to a collection of 5.
            ReDim Preserve _statButton(_statButton.Length)
            newStat.ID = _statButton.Length - 1
            GlobalSettings.FootyStat.StatCollection.Add(newStat)
            CreateStatisticCollection()
        Else
            ' Edit mode keeps the old ID and replaces the item at the same index, so grid columns
            ' that reference this ID stay valid.
            newStat.ID = _selectedStat
            GlobalSettings.FootyStat.StatCollection.Item(_selectedStat) = newStat
            ' Updates the existing button directly instead of rebuilding the collection. Name
            ' receives the influence text that the hover handler switches on.
            _statButton(_selectedStat).Text = GlobalSettings.FootyStat.StatCollection(_selectedStat).Name
            _statButton(_selectedStat).Name = GlobalSettings.FootyStat.StatCollection(_selectedStat).Influence
            _statButton(_selectedStat).BackColor = GlobalSettings.FootyStat.StatCollection(_selectedStat).BackColour
            _statButton(_selectedStat).ForeColor = GlobalSettings.FootyStat.StatCollection(_selectedStat).ForeColour

            ' Any grid column pointing at this stat ID takes the new name, in each of the three
            ' column lists, before the columns are rebuilt.
            For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridCompareColumns.Count - 1
                If GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID = _selectedStat Then GlobalSettings.FootyStat.StatGridCompareColumns(counter).Statistic = StatisticNameTextBox.Text
            Next
            For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridTeamColumns.Count - 1
                If GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID = _selectedStat Then GlobalSettings.FootyStat.StatGridTeamColumns(counter).Statistic = StatisticNameTextBox.Text
            Next
            For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridPercenterColumns.Count - 1
                If GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID = _selectedStat Then GlobalSettings.FootyStat.StatGridPercenterColumns(counter).Statistic = StatisticNameTextBox.Text
            Next
            CreateStatisticColumns()
        End If
        ' Both paths end by clearing and locking the editor until Add or a selection opens it
        ' again.
        ClearStatisticEdit()
        StatisticGroupBox.Enabled = False
    End Sub
    Private Sub StatisticCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticCancelButton.Click
        ClearStatisticEdit()
        StatisticGroupBox.Enabled = False
    End Sub
    Private Sub StatisticAddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticAddButton.Click
        _selectedStat = -1
        ClearStatisticEdit()
        StatisticGroupBox.Enabled = True
    End Sub
    ''' <summary>
    ''' The confirmation defaults to Cancel, so pressing Enter does not delete.
    ''' </summary>
    Private Sub StatisticDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticDeleteButton.Click
        If MessageBox.Show("Are you sure you want to delete this statistic?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            GlobalSettings.FootyStat.StatCollection.RemoveAt(_selectedStat)
            ' Shrinks the button array by one: the upper bound Length-2 gives a new length of
            ' Length-1.
            ReDim Preserve _statButton(_statButton.Length - 2)
            ' Stats after the removed one shift down one index, so their IDs are decremented to
            ' stay equal to their positions. For example, deleting index 2 of 5 turns IDs 3 and 4
            ' into 2 and 3.
            For counter As Integer = _selectedStat To GlobalSettings.FootyStat.StatCollection.Count - 1 Step 1
                GlobalSettings.FootyStat.StatCollection(counter).ID -= 1
            Next
            'check if deleted stat is on footystats grid
            For counter As Integer = GlobalSettings.FootyStat.StatGridCompareColumns.Count - 1 To 0 Step -1
                ' The loops run backwards so RemoveAt does not skip the next column. Columns for
                ' the deleted stat are removed. Columns with IDs above it are shifted down to
                ' follow the renumbering. IDs of 100 or more are left unchanged.
                If GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID = _selectedStat Then
                    GlobalSettings.FootyStat.StatGridCompareColumns.RemoveAt(counter)
                ElseIf GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID > _selectedStat And GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID < 100 Then
                    GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID -= 1
                End If
            Next
            ' Same removal and renumbering for the team grid columns.
            For counter As Integer = GlobalSettings.FootyStat.StatGridTeamColumns.Count - 1 To 0 Step -1
                If GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID = _selectedStat Then
                    GlobalSettings.FootyStat.StatGridTeamColumns.RemoveAt(counter)
                ElseIf GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID > _selectedStat And GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID < 100 Then
                    GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID -= 1
                End If
            Next
            ' Same removal and renumbering for the percenter grid columns.
            For counter As Integer = GlobalSettings.FootyStat.StatGridPercenterColumns.Count - 1 To 0 Step -1
                If GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID = _selectedStat Then
                    GlobalSettings.FootyStat.StatGridPercenterColumns.RemoveAt(counter)
                ElseIf GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID > _selectedStat And GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID < 100 Then
                    GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID -= 1
                End If
            Next
            ' The grid columns and statistic buttons are rebuilt only after all three column lists
            ' have been renumbered.
            CreateStatisticColumns()
            ClearStatisticEdit()
            StatisticGroupBox.Enabled = False
            CreateStatisticCollection()
        End If
    End Sub
    ''' <summary>
    ''' Moves the selected stat one place earlier by removing it and reinserting it at index-1, then
    ''' swaps the two IDs. For example, selected 3: the moved stat becomes ID 2 at index 2, and the
    ''' stat pushed to index 3 becomes ID 3. This needs _selectedStat &gt; 0, otherwise Insert
    ''' receives -1. The Up button is disabled at index 0 to prevent that.
    ''' </summary>
    Private Sub StatisticUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticUpButton.Click
        Dim originalPos As Integer = _selectedStat
        Dim statToMove As Stat = GlobalSettings.FootyStat.StatCollection(_selectedStat)
        GlobalSettings.FootyStat.StatCollection.RemoveAt(_selectedStat)
        _selectedStat -= 1
        GlobalSettings.FootyStat.StatCollection.Insert(_selectedStat, statToMove)
        GlobalSettings.FootyStat.StatCollection(_selectedStat).ID -= 1
        GlobalSettings.FootyStat.StatCollection(_selectedStat + 1).ID += 1
        ' The up/down buttons are re-enabled according to the new position. The bottom limit uses
        ' the button array length as the stat count.
        StatisticUpButton.Enabled = (_selectedStat > 0)
        StatisticDownButton.Enabled = (_selectedStat < _statButton.Length - 1)
        CreateStatisticCollection()

        'adjust id's if stat is in footystats grid
        For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridCompareColumns.Count - 1
            ' Swaps the IDs in the grid columns to match the swapped stats: the moved stat's
            ' columns go from originalPos to originalPos-1, and its neighbour's go the other way.
            ' ElseIf makes each column change only once, so a column just decremented is not
            ' incremented back.
            If GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID = originalPos Then
                GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID -= 1
            ElseIf GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID = originalPos - 1 Then
                GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID += 1
            End If
        Next
        ' Same ID swap for the team grid columns.
        For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridTeamColumns.Count - 1
            If GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID = originalPos Then
                GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID -= 1
            ElseIf GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID = originalPos - 1 Then
                GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID += 1
            End If
        Next
        ' Same ID swap for the percenter grid columns.
        For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridPercenterColumns.Count - 1
            If GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID = originalPos Then
                GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID -= 1
            ElseIf GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID = originalPos - 1 Then
                GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of the Up handler. The stat is reinserted one place later and its ID rises by one,
    ''' while the stat it passed drops by one. For example, selected 1: the moved stat becomes ID 2
    ''' and its neighbour becomes ID 1.
    ''' </summary>
    Private Sub StatisticMoveDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticDownButton.Click
        Dim originalPos As Integer = _selectedStat
        Dim statToMove As Stat = GlobalSettings.FootyStat.StatCollection(_selectedStat)
        GlobalSettings.FootyStat.StatCollection.RemoveAt(_selectedStat)
        _selectedStat += 1
        GlobalSettings.FootyStat.StatCollection.Insert(_selectedStat, statToMove)
        GlobalSettings.FootyStat.StatCollection(_selectedStat).ID += 1
        GlobalSettings.FootyStat.StatCollection(_selectedStat - 1).ID -= 1
        StatisticUpButton.Enabled = (_selectedStat > 0)
        StatisticDownButton.Enabled = (_selectedStat < _statButton.Length - 1)
        CreateStatisticCollection()

        'adjust id's if stat is in footystats grid
        For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridCompareColumns.Count - 1
            ' Columns of the moved stat go from originalPos to originalPos+1, and columns of the
            ' stat it passed come back by one. ElseIf keeps each column from being adjusted twice.
            If GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID = originalPos Then
                GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID += 1
            ElseIf GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID = originalPos + 1 Then
                GlobalSettings.FootyStat.StatGridCompareColumns(counter).ID -= 1
            End If
        Next
        ' Same ID swap for the team grid columns.
        For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridTeamColumns.Count - 1
            If GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID = originalPos Then
                GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID += 1
            ElseIf GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID = originalPos + 1 Then
                GlobalSettings.FootyStat.StatGridTeamColumns(counter).ID -= 1
            End If
        Next
        ' Same ID swap for the percenter grid columns.
        For counter As Integer = 0 To GlobalSettings.FootyStat.StatGridPercenterColumns.Count - 1
            If GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID = originalPos Then
                GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID += 1
            ElseIf GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID = originalPos + 1 Then
                GlobalSettings.FootyStat.StatGridPercenterColumns(counter).ID -= 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every edit of the name or change of a radio button re-checks whether Apply may be enabled.
    ''' </summary>
    Private Sub StatisticNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticNameTextBox.TextChanged
        StatisticOkCheck()
    End Sub
    Private Sub StatisticTypeRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticTypeOtherRadioButton.Click, StatisticTypePercenterRadioButton.Click, StatisticTypeMarkRadioButton.Click, StatisticTypeHandballRadioButton.Click, StatisticTypeKickRadioButton.Click
        StatisticOkCheck()
    End Sub
    Private Sub StatisticInfluenceRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticInfluenceNeutralRadioButton.Click, StatisticInfluenceNegativeRadioButton.Click, StatisticInfluencePositiveRadioButton.Click
        StatisticOkCheck()
    End Sub

#End Region
#Region "Grid"

    ''' <summary>
    ''' Delete removes the selected column only when exactly one row is selected, after the same
    ''' confirmation as the Delete button.
    ''' </summary>
    Private Sub CompareGridListView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CompareGridListView.KeyUp
        If CompareGridListView.SelectedItems.Count = 1 Then
            Select Case e.KeyCode
                Case Keys.Delete
                    DeleteCompareGridColumn(CompareGridListView.SelectedItems(0).Index)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' With exactly one row selected, the column at the same index in StatGridCompareColumns is
    ''' loaded into the editor. This relies on the list view order matching that list.
    ''' </summary>
    Private Sub CompareGridListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompareGridListView.SelectedIndexChanged
        If CompareGridListView.SelectedItems.Count = 1 Then
            _selectedColumn = CompareGridListView.SelectedItems(0).Index
            _compareGridAdding = False
            With GlobalSettings.FootyStat.StatGridCompareColumns(_selectedColumn)
                CompareGridHeadingTextBox.Text = .Heading
                ' Type is set before Statistic. When the text matches an item, the type combo's
                ' change handler refills the statistic list before the statistic text is written.
                CompareGridTypeComboBox.Text = .Type
                CompareGridStatisticComboBox.Text = .Statistic
                CompareGridBackColourPanel.BackColor = .BackColour
                CompareGridForeColourPanel.BackColor = .ForeColour
            End With
            SetCompareGridEdit(True)
            ' SetCompareGridEdit enables both move buttons first, and these lines narrow them. Up
            ' is disabled on the first row and Down on the last, so the move handlers never insert
            ' outside the list.
            CompareGridUpButton.Enabled = (Me.Enabled And CompareGridListView.SelectedItems(0).Index > 0)
            CompareGridDownButton.Enabled = (Me.Enabled And CompareGridListView.SelectedItems(0).Index < CompareGridListView.Items.Count - 1)
        Else
            ' No selection or a multiple selection clears and locks the editor.
            ClearCompareGridEdit()
            SetCompareGridEdit(False)
        End If
    End Sub

    ''' <summary>
    ''' Refills the type list with the four column types and empties the statistic list, which is
    ''' only repopulated when a type is chosen.
    ''' </summary>
    Private Sub ClearCompareGridEdit()
        CompareGridHeadingTextBox.Text = ""
        CompareGridTypeComboBox.Items.Clear()
        CompareGridTypeComboBox.Items.Add("Statistic")
        CompareGridTypeComboBox.Items.Add("Total")
        CompareGridTypeComboBox.Items.Add("Efficiency")
        CompareGridTypeComboBox.Items.Add("Score")
        CompareGridStatisticComboBox.Items.Clear()
        CompareGridBackColourPanel.BackColor = Color.White
        CompareGridForeColourPanel.BackColor = Color.Black
    End Sub
    ''' <summary>
    ''' Toggles the editor and all row actions together. The selection handler then narrows the move
    ''' buttons.
    ''' </summary>
    Private Sub SetCompareGridEdit(ByVal enabled As Boolean)
        CompareGridGroupBox.Enabled = enabled
        CompareGridDeleteButton.Enabled = enabled
        CompareGridUpButton.Enabled = enabled
        CompareGridDownButton.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Removes the column from the settings list and from the list view at the same index, keeping
    ''' the two aligned.
    ''' </summary>
    Private Sub DeleteCompareGridColumn(ByVal index As Integer)
        If MessageBox.Show("Are you sure you want to delete this column?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            GlobalSettings.FootyStat.StatGridCompareColumns.RemoveAt(index)
            CompareGridListView.Items.RemoveAt(index)
            ClearCompareGridEdit()
            SetCompareGridEdit(False)
        End If
    End Sub
    ''' <summary>
    ''' Puts the editor into add mode, with no selected column and the adding flag set. Row actions
    ''' are disabled because no existing row is being edited.
    ''' </summary>
    Private Sub CompareGridAddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareGridAddButton.Click
        _selectedColumn = -1
        _compareGridAdding = True
        ClearCompareGridEdit()
        CompareGridGroupBox.Enabled = True
        CompareGridDeleteButton.Enabled = False
        CompareGridUpButton.Enabled = False
        CompareGridDownButton.Enabled = False
        CompareGridHeadingTextBox.Select()
    End Sub
    Private Sub CompareGridDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareGridDeleteButton.Click
        If CompareGridListView.SelectedItems.Count = 1 Then DeleteCompareGridColumn(CompareGridListView.SelectedItems(0).Index)
    End Sub
    ''' <summary>
    ''' Moves the column one row up in both the settings list and the list view. The row is rebuilt
    ''' from the column as heading, type and statistic subitems with its colours. Index 0 would make
    ''' the insert index -1, so this relies on Up being disabled for the first row.
    ''' </summary>
    Private Sub CompareGridUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareGridUpButton.Click
        If CompareGridListView.SelectedItems.Count = 1 Then
            Dim originalpos As Integer = CompareGridListView.SelectedItems(0).Index
            Dim columnToMove As StatColumn = GlobalSettings.FootyStat.StatGridCompareColumns(originalpos)
            GlobalSettings.FootyStat.StatGridCompareColumns.RemoveAt(originalpos)
            CompareGridListView.Items.RemoveAt(originalpos)
            GlobalSettings.FootyStat.StatGridCompareColumns.Insert(originalpos - 1, columnToMove)
            CompareGridListView.Items.Insert(originalpos - 1, New ListViewItem(New String() {columnToMove.Heading, columnToMove.Type, columnToMove.Statistic}) With {.BackColor = columnToMove.BackColour, .ForeColor = columnToMove.ForeColour})
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the Up handler, reinserting one row later. After removal the list is one shorter,
    ''' so the last row would insert past the end. Down is disabled for that row.
    ''' </summary>
    Private Sub CompareGridDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareGridDownButton.Click
        If CompareGridListView.SelectedItems.Count = 1 AndAlso CompareGridListView.SelectedItems.Count = 1 Then
            Dim originalpos As Integer = CompareGridListView.SelectedItems(0).Index
            Dim columnToMove As StatColumn = GlobalSettings.FootyStat.StatGridCompareColumns(originalpos)
            GlobalSettings.FootyStat.StatGridCompareColumns.RemoveAt(originalpos)
            CompareGridListView.Items.RemoveAt(originalpos)
            GlobalSettings.FootyStat.StatGridCompareColumns.Insert(originalpos + 1, columnToMove)
            CompareGridListView.Items.Insert(originalpos + 1, New ListViewItem(New String() {columnToMove.Heading, columnToMove.Type, columnToMove.Statistic}) With {.BackColor = columnToMove.BackColour, .ForeColor = columnToMove.ForeColour})
        End If
    End Sub
    ''' <summary>
    ''' The statistic choices depend on the type. The "Statistic" type offers the names currently in
    ''' StatCollection, while the other types offer fixed lists. A type outside these four leaves
    ''' the list empty.
    ''' </summary>
    Private Sub CompareGridTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareGridTypeComboBox.SelectedIndexChanged
        CompareGridStatisticComboBox.Items.Clear()
        Select Case CompareGridTypeComboBox.Text
            Case "Efficiency"
                CompareGridStatisticComboBox.Items.Add("Kicking Efficiency")
                CompareGridStatisticComboBox.Items.Add("Handball Efficiency")
                CompareGridStatisticComboBox.Items.Add("Disposal Efficiency")
            Case "Score"
                CompareGridStatisticComboBox.Items.Add("Goal")
                CompareGridStatisticComboBox.Items.Add("Behind")
            Case "Statistic"
                For Each statistic As Stat In GlobalSettings.FootyStat.StatCollection
                    CompareGridStatisticComboBox.Items.Add(statistic.Name)
                Next
            Case "Total"
                CompareGridStatisticComboBox.Items.Add("Total Disposals")
                CompareGridStatisticComboBox.Items.Add("Total Kicks")
                CompareGridStatisticComboBox.Items.Add("Total Handballs")
                CompareGridStatisticComboBox.Items.Add("Total Marks")
                CompareGridStatisticComboBox.Items.Add("Total 1%ers")
        End Select
    End Sub
    ''' <summary>
    ''' Same colour picking as the statistic panels. Cancel leaves the panel unchanged, and the
    ''' column colours are held in the panels' BackColor.
    ''' </summary>
    Private Sub CompareGridBackColourPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareGridBackColourPanel.Click
        With New ColorDialog
            .Color = CompareGridBackColourPanel.BackColor
            If .ShowDialog = Windows.Forms.DialogResult.OK Then CompareGridBackColourPanel.BackColor = .Color
        End With
    End Sub
    ''' <summary>
    ''' The text colour is also stored in the panel's BackColor.
    ''' </summary>
    Private Sub CompareGridForeColourPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareGridForeColourPanel.Click
        With New ColorDialog
            .Color = CompareGridForeColourPanel.BackColor
            If .ShowDialog = Windows.Forms.DialogResult.OK Then CompareGridForeColourPanel.BackColor = .Color
        End With
    End Sub

#End Region

End Class
End Namespace

' Handles column-click sorting for the three away-team stat grids (compare, team and percenter),
' plus the quarter toolbar buttons, the change-players prompt and the tray balloon. Each grid's
' click handler restores the colours of the previously sorted column and highlights the clicked
' one. It then picks the new sort order, stores column and order in
' GlobalSettings.FootyStat.AwaySettings, saves settings and calls the matching Sort routine. Each
' Sort routine keeps the last two rows fixed at the bottom and sorts the rest. It then writes each
' player's new row index back to GlobalMatch.AwayTeam.Players and clears that grid's unsorted
' flag.
Imports FTLibrary

Namespace FootyStat
Partial Public Class MatchForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The stored sort column is read before it is overwritten, because it is needed both to
	''' repaint the old column and to decide whether this click toggles the order.
	''' </summary>
	Private Sub AwayCompareListView_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles AwayCompareListView.ColumnClick

		Dim i As Integer
		Dim lastColumnClicked As Integer

		lastColumnClicked = GlobalModule.GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty
		' Only rows 0 to Count-3 are touched, which leaves the last two rows uncoloured; with
		' fewer than three rows the loop does not run.
		For i = 0 To AwayCompareListView.Items.Count - 3
			' Columns 0 and 1 have no configured colour entry, so they go back to transparent and
			' keep their fore colour. Columns from 2 upward map to StatGridCompareColumns(column -
			' 2), so column 5 uses entry 3.
			If lastColumnClicked <= 1 Then
				AwayCompareListView.Items(i).SubItems.Item(lastColumnClicked).BackColor = Color.Transparent
			Else
				AwayCompareListView.Items(i).SubItems.Item(lastColumnClicked).BackColor = GlobalModule.GlobalSettings.FootyStat.StatGridCompareColumns(lastColumnClicked - 2).BackColour
				AwayCompareListView.Items(i).SubItems.Item(lastColumnClicked).ForeColor = GlobalModule.GlobalSettings.FootyStat.StatGridCompareColumns(lastColumnClicked - 2).ForeColour
			End If
			AwayCompareListView.Items(i).SubItems.Item(e.Column).BackColor = ColourModule.StatSortColumnBackColour
			AwayCompareListView.Items(i).SubItems.Item(e.Column).ForeColor = ColourModule.StatSortColumnForeColour
		Next

		' A newly clicked column starts ascending for columns 0 and 1 and descending for stat
		' columns. Clicking the same column again flips the order, so column 4 clicked twice gives
		' descending and then ascending.
		If e.Column <> GlobalModule.GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty Then
			If e.Column <= 1 Then
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.CompareGridSortOrder = SortOrder.Ascending
			Else
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.CompareGridSortOrder = SortOrder.Descending
			End If
		Else
			If GlobalModule.GlobalSettings.FootyStat.AwaySettings.CompareGridSortOrder = SortOrder.Ascending Then
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.CompareGridSortOrder = SortOrder.Descending
			Else
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.CompareGridSortOrder = SortOrder.Ascending
			End If
		End If
		GlobalModule.GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty = e.Column

		' Settings are saved before sorting, so the chosen column and order persist even though
		' the grid is rebuilt afterwards.
		SaveSettings()
		SortAwayCompareGrid()

	End Sub

	''' <summary>
	''' Rebuilds the compare grid in the stored column and order. The last two rows are read by
	''' index, so the grid must hold at least two rows.
	''' </summary>
	Private Sub SortAwayCompareGrid()

		Dim i As Integer
		Dim swl As ArrayList
		Dim tempList2 As ArrayList

		AwayCompareListView.BeginUpdate()

		swl = New ArrayList
		For i = 0 To AwayCompareListView.Items.Count - 3
			' Each wrapper pairs a row with the column index it is compared on.
			swl.Add(New SortWrapper(AwayCompareListView.Items(i), GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty))
		Next

		tempList2 = New ArrayList
		' The last two rows are set aside and re-added after the sort, so they always stay at the
		' bottom whatever the order.
		tempList2.Add(New SortWrapper(AwayCompareListView.Items(AwayCompareListView.Items.Count - 2), GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty))
		tempList2.Add(New SortWrapper(AwayCompareListView.Items(AwayCompareListView.Items.Count - 1), GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty))

		' The comparer receives True for ascending and False for descending.
		swl.Sort(0, swl.Count, New SortWrapper.SortComparer(GlobalSettings.FootyStat.AwaySettings.CompareGridSortOrder = SortOrder.Ascending))

		' The same ListViewItem objects are cleared and re-added in sorted order, so their Tag
		' values and colours carry over.
		AwayCompareListView.Items.Clear()
		For i = 0 To swl.Count - 1
			AwayCompareListView.Items.Add(CType(swl(i), SortWrapper).sortItem)
			' Tag holds the player's index into AwayTeam.Players. The new row index is Count-1
			' right after the add, so the third row added records 2, keeping each player's
			' StatCompareGridID in step with the visible order.
			GlobalMatch.AwayTeam.Players(CInt(CType(swl(i), SortWrapper).sortItem.Tag)).StatCompareGridID = AwayCompareListView.Items.Count - 1
		Next
		AwayCompareListView.Items.Add(CType(tempList2(0), SortWrapper).sortItem)
		AwayCompareListView.Items.Add(CType(tempList2(1), SortWrapper).sortItem)

		AwayCompareListView.EndUpdate()
		_awayCompareGridUnsorted = False

	End Sub

	''' <summary>
	''' Same flow as the compare grid, but colours come from StatGridTeamColumns and the column and
	''' order are kept in the TeamGridSort settings.
	''' </summary>
	Private Sub AwayTeamListView_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles AwayTeamListView.ColumnClick

		Dim i As Integer
		Dim lastColumnClicked As Integer

		lastColumnClicked = GlobalModule.GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty
		For i = 0 To AwayTeamListView.Items.Count - 3
			If lastColumnClicked <= 1 Then
				AwayTeamListView.Items(i).SubItems.Item(lastColumnClicked).BackColor = Color.Transparent
			Else
				AwayTeamListView.Items(i).SubItems.Item(lastColumnClicked).BackColor = GlobalModule.GlobalSettings.FootyStat.StatGridTeamColumns(lastColumnClicked - 2).BackColour
				AwayTeamListView.Items(i).SubItems.Item(lastColumnClicked).ForeColor = GlobalModule.GlobalSettings.FootyStat.StatGridTeamColumns(lastColumnClicked - 2).ForeColour
			End If
			AwayTeamListView.Items(i).SubItems.Item(e.Column).BackColor = ColourModule.StatSortColumnBackColour
			AwayTeamListView.Items(i).SubItems.Item(e.Column).ForeColor = ColourModule.StatSortColumnForeColour
		Next

		' The same first-click and toggle rules apply here: columns 0 and 1 start ascending,
		' others descending.
		If e.Column <> GlobalModule.GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty Then
			If e.Column <= 1 Then
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.TeamGridSortOrder = SortOrder.Ascending
			Else
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.TeamGridSortOrder = SortOrder.Descending
			End If
		Else
			If GlobalModule.GlobalSettings.FootyStat.AwaySettings.TeamGridSortOrder = SortOrder.Ascending Then
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.TeamGridSortOrder = SortOrder.Descending
			Else
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.TeamGridSortOrder = SortOrder.Ascending
			End If
		End If
		GlobalModule.GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty = e.Column

		SaveSettings()
		SortAwayTeamGrid()

	End Sub

	''' <summary>
	''' Same rebuild as the compare grid, with the last two team rows held at the bottom. Each
	''' player's StatTeamGridID is updated to its new row.
	''' </summary>
	Private Sub SortAwayTeamGrid()

		Dim i As Integer
		Dim swl As ArrayList
		Dim tempList2 As ArrayList

		AwayTeamListView.BeginUpdate()

		swl = New ArrayList
		For i = 0 To AwayTeamListView.Items.Count - 3
			swl.Add(New SortWrapper(AwayTeamListView.Items(i), GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty))
		Next

		tempList2 = New ArrayList
		tempList2.Add(New SortWrapper(AwayTeamListView.Items(AwayTeamListView.Items.Count - 2), GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty))
		tempList2.Add(New SortWrapper(AwayTeamListView.Items(AwayTeamListView.Items.Count - 1), GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty))

		swl.Sort(0, swl.Count, New SortWrapper.SortComparer(GlobalSettings.FootyStat.AwaySettings.TeamGridSortOrder = SortOrder.Ascending))

		AwayTeamListView.Items.Clear()
		For i = 0 To swl.Count - 1
			AwayTeamListView.Items.Add(CType(swl(i), SortWrapper).sortItem)
			' The new team-grid row index is written back through the player index stored in Tag.
			GlobalMatch.AwayTeam.Players(CInt(CType(swl(i), SortWrapper).sortItem.Tag)).StatTeamGridID = AwayTeamListView.Items.Count - 1
		Next
		AwayTeamListView.Items.Add(CType(tempList2(0), SortWrapper).sortItem)
		AwayTeamListView.Items.Add(CType(tempList2(1), SortWrapper).sortItem)

		AwayTeamListView.EndUpdate()
		_awayTeamGridUnsorted = False

	End Sub

	''' <summary>
	''' Same flow again for the percenter grid, using StatGridPercenterColumns and the
	''' PercenterGridSort settings.
	''' </summary>
	Private Sub AwayPercenterListView_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles AwayPercenterListView.ColumnClick

		Dim i As Integer
		Dim lastColumnClicked As Integer

		lastColumnClicked = GlobalModule.GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty
		For i = 0 To AwayPercenterListView.Items.Count - 3
			If lastColumnClicked <= 1 Then
				AwayPercenterListView.Items(i).SubItems.Item(lastColumnClicked).BackColor = Color.Transparent
			Else
				AwayPercenterListView.Items(i).SubItems.Item(lastColumnClicked).BackColor = GlobalModule.GlobalSettings.FootyStat.StatGridPercenterColumns(lastColumnClicked - 2).BackColour
				AwayPercenterListView.Items(i).SubItems.Item(lastColumnClicked).ForeColor = GlobalModule.GlobalSettings.FootyStat.StatGridPercenterColumns(lastColumnClicked - 2).ForeColour
			End If
			AwayPercenterListView.Items(i).SubItems.Item(e.Column).BackColor = ColourModule.StatSortColumnBackColour
			AwayPercenterListView.Items(i).SubItems.Item(e.Column).ForeColor = ColourModule.StatSortColumnForeColour
		Next

		If e.Column <> GlobalModule.GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty Then
			If e.Column <= 1 Then
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.PercenterGridSortOrder = SortOrder.Ascending
			Else
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.PercenterGridSortOrder = SortOrder.Descending
			End If
		Else
			If GlobalModule.GlobalSettings.FootyStat.AwaySettings.PercenterGridSortOrder = SortOrder.Ascending Then
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.PercenterGridSortOrder = SortOrder.Descending
			Else
				GlobalModule.GlobalSettings.FootyStat.AwaySettings.PercenterGridSortOrder = SortOrder.Ascending
			End If
		End If
		GlobalModule.GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty = e.Column

		SaveSettings()
		SortAwayPercenterGrid()

	End Sub

	''' <summary>
	''' Same rebuild for the percenter grid. Each player's StatPercenterGridID is updated and the
	''' last two rows stay at the end.
	''' </summary>
	Private Sub SortAwayPercenterGrid()

		Dim i As Integer
		Dim swl As ArrayList
		Dim tempList2 As ArrayList

		AwayPercenterListView.BeginUpdate()

		swl = New ArrayList
		For i = 0 To AwayPercenterListView.Items.Count - 3
			swl.Add(New SortWrapper(AwayPercenterListView.Items(i), GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty))
		Next

		tempList2 = New ArrayList
		tempList2.Add(New SortWrapper(AwayPercenterListView.Items(AwayPercenterListView.Items.Count - 2), GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty))
		tempList2.Add(New SortWrapper(AwayPercenterListView.Items(AwayPercenterListView.Items.Count - 1), GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty))

		swl.Sort(0, swl.Count, New SortWrapper.SortComparer(GlobalSettings.FootyStat.AwaySettings.PercenterGridSortOrder = SortOrder.Ascending))

		AwayPercenterListView.Items.Clear()
		For i = 0 To swl.Count - 1
			AwayPercenterListView.Items.Add(CType(swl(i), SortWrapper).sortItem)
			GlobalMatch.AwayTeam.Players(CInt(CType(swl(i), SortWrapper).sortItem.Tag)).StatPercenterGridID = AwayPercenterListView.Items.Count - 1
		Next
		AwayPercenterListView.Items.Add(CType(tempList2(0), SortWrapper).sortItem)
		AwayPercenterListView.Items.Add(CType(tempList2(1), SortWrapper).sortItem)

		AwayPercenterListView.EndUpdate()
		_awayPercenterGridUnsorted = False

	End Sub

	''' <summary>
	''' Quarter buttons depend on the selected tab, so they are refreshed on every tab change.
	''' </summary>
	Private Sub MainTabControl_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles MainTabControl.SelectedIndexChanged

		SetQuarterToolStripButtons()

	End Sub

	Private Sub SetQuarterToolStripButtons()

		' Separator and quarter buttons show only when a tab other than the first is selected, and
		' only up to the current quarter. With CurrentQuarter 2 on tab 1, the separator, Quarter1
		' and Quarter2 show while Quarter3 and Quarter4 stay hidden.
		QuarterToolStripSeparator.Visible = MainTabControl.SelectedIndex > 0 And GlobalMatch.CurrentQuarter > 0
		Quarter1Button.Visible = MainTabControl.SelectedIndex > 0 And GlobalMatch.CurrentQuarter >= 1
		Quarter2Button.Visible = MainTabControl.SelectedIndex > 0 And GlobalMatch.CurrentQuarter >= 2
		Quarter3Button.Visible = MainTabControl.SelectedIndex > 0 And GlobalMatch.CurrentQuarter >= 3
		Quarter4Button.Visible = MainTabControl.SelectedIndex > 0 And GlobalMatch.CurrentQuarter >= 4

	End Sub

	''' <summary>
	''' Shared handler for all four quarter buttons.
	''' </summary>
	Private Sub QuarterButton_Click(sender As System.Object, e As System.EventArgs) Handles Quarter1Button.Click, Quarter2Button.Click, Quarter3Button.Click, Quarter4Button.Click

		' Sender is late-bound. Its Tag gives the quarter index and its Checked state sets
		' ShowStats, then every stat grid is cleared and refilled so the new flag is applied.
		GlobalMatch.Quarter(CInt(sender.Tag)).ShowStats = CBool(sender.Checked)

		ClearAllStatGrids()
		FillAllStatGrids()

	End Sub

	Private Sub ChangePlayersButton_Click(sender As System.Object, e As System.EventArgs) Handles ChangePlayersButton.Click

		' Button2 (Cancel) is the default, so pressing Enter keeps the current match.
		If MessageBox.Show("Are you sure you want to change players?" & vbNewLine & "Any current match settings will be lost.",
				My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
			' The player selection form is shown before this form closes.
			SelectPlayersForm.Show()
			Me.Close()
		End If


	End Sub

	''' <summary>
	''' Can be called from any thread to show a tray balloon with the given message.
	''' </summary>
	Public Sub ShowNotifyIcon(message As String)

		' Off the UI thread, the call is re-posted through Invoke with the same message; the
		' repeated call then takes the Else branch on the UI thread.
		If Me.InvokeRequired Then
			Me.Invoke(New _showNotifyIconDelegate(AddressOf ShowNotifyIcon), New Object() {message})
		Else
			MainNotifyIcon.Icon = My.Resources.LanmeRelIcon
			' The balloon timeout is given in milliseconds, here 3000.
			MainNotifyIcon.ShowBalloonTip(3000, "LanmeRel", message, ToolTipIcon.Info)
		End If

	End Sub

#Region " Controls "

#End Region

#Region " Delegates "

	''' <summary>
	''' Delegate signatures for marshalling calls onto the UI thread with Invoke; ShowNotifyIcon
	''' uses _showNotifyIconDelegate.
	''' </summary>
	Private Delegate Sub _addStatDelegate(ByVal statItem As FTLibrary.MatchStat)
	Private Delegate Sub _deleteStatDelegate(ByVal id As Integer)
	Private Delegate Sub _networkMessageDelegate(ByVal networkMessage As Boolean)
	Private Delegate Sub _showNotifyIconDelegate(ByVal message As String)

#End Region

End Class
End Namespace

Imports LanmeRel.FTLibrary
Imports LanmeRel.FTForms

Namespace FootyStat
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    Private WithEvents ChangePlayersButton As System.Windows.Forms.ToolStripButton

#Region "Form Controls"
    Private Sub CreateStatisticCollection()
        ' The grid is about square. With 10 stats, Sqrt is about 3.16, giving 4 columns and 3
        ' rows. With 7 stats, Sqrt is about 2.65, giving 3 columns and 3 rows. Ceiling for columns
        ' and Round for rows always leave at least as many cells as stats. With no stats, both are
        ' 0 and no buttons are made.
        Dim columns As Integer = CInt(Math.Ceiling(Math.Sqrt(GlobalMatch.StatCollection.Count)))
        Dim rows As Integer = CInt(Math.Round(Math.Sqrt(GlobalMatch.StatCollection.Count)))
        Dim currentRow As Integer = 0
        Dim currentColumn As Integer = 0

        Dim tlp As New TableLayoutPanel()

        tlp.ColumnCount = columns
        tlp.RowCount = rows

        tlp.Margin = New Padding(0)
        tlp.Dock = DockStyle.Fill

        ' The loop adds one column style and one row style per column, all at equal percent.
        For i As Integer = 0 To columns - 1
            tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            tlp.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Next

        currentColumn = 0
        currentRow = 0

        For i As Integer = 0 To GlobalMatch.StatCollection.Count - 1
            ' This grows statButton by one slot per stat and keeps the buttons already made, so
            ' index i always matches StatCollection index i.
            ReDim Preserve statButton(i)

            statButton(i) = New Button
            ' Tag stores the stat's index in StatCollection, and Name is set to its Influence
            ' value, so mouse handlers can read both back from the sender.
            statButton(i).Tag = i
            statButton(i).Text = GlobalMatch.StatCollection(i).Name
            statButton(i).Name = GlobalMatch.StatCollection(i).Influence
            statButton(i).Dock = DockStyle.Fill
            statButton(i).Margin = New Padding(0)
            ' Buttons stay disabled until a quarter has started, that is while CurrentQuarter is
            ' 0.
            statButton(i).Enabled = (GlobalMatch.CurrentQuarter > 0)
            statButton(i).BackColor = GlobalMatch.StatCollection(i).BackColour
            statButton(i).ForeColor = GlobalMatch.StatCollection(i).ForeColour
            AddHandler statButton(i).MouseClick, AddressOf statButton_MouseClick
            AddHandler statButton(i).MouseMove, AddressOf statButton_MouseMove
            AddHandler statButton(i).MouseLeave, AddressOf statButton_MouseLeave

            ' A row wraps after columns buttons. This lines up with the column styles added
            ' above.
            If currentColumn = columns Then
                currentColumn = 0
                currentRow += 1
            End If

            ' The column is advanced before the add, so the button goes in currentColumn - 1. With
            ' 5 stats and 3 columns, the cells are (0,0), (1,0), (2,0), then a wrap to (0,1) and
            ' (1,1).
            currentColumn += 1
            tlp.Controls.Add(statButton(i), currentColumn - 1, currentRow)
        Next
        StatisticsGroupBox.Controls.Add(tlp)
    End Sub

    Private Sub CreateStatisticColumns()
        ' Each column set is added to both the home and the away list view, so the two sides have
        ' the same headings in the same order, each 35 pixels wide.
        For Each item As StatColumn In GlobalMatch.StatGridCompareColumns
            HomeCompareListView.Columns.Add(item.Heading, 35, HorizontalAlignment.Center)
            AwayCompareListView.Columns.Add(item.Heading, 35, HorizontalAlignment.Center)
        Next
        For Each item As StatColumn In GlobalMatch.StatGridTeamColumns
            HomeTeamListView.Columns.Add(item.Heading, 35, HorizontalAlignment.Center)
            AwayTeamListView.Columns.Add(item.Heading, 35, HorizontalAlignment.Center)
        Next
        For Each item As StatColumn In GlobalMatch.StatGridPercenterColumns
            HomePercenterListView.Columns.Add(item.Heading, 35, HorizontalAlignment.Center)
            AwayPercenterListView.Columns.Add(item.Heading, 35, HorizontalAlignment.Center)
        Next
    End Sub
#End Region

#Region "Stat & History Functions"
    ''' <summary>
    ''' Ids 1 to 5 map to the caption of the matching stoppage button. Any other id, 0 included,
    ''' gives "Field".
    ''' </summary>
    Private Function GetStoppageName(ByVal id As Integer) As String
        Select Case id
            Case 1 : Return CenterBounceButton.Text
            Case 2 : Return AroundBounceButton.Text
            Case 3 : Return ThrowInButton.Text
            Case 4 : Return HomeKickInButton.Text
            Case 5 : Return AwayKickInButton.Text
        End Select
        Return "Field"
    End Function
    ''' <summary>
    ''' Ids 1 to 3 give a zone button's caption. Any other id gives an empty string.
    ''' </summary>
    Private Function GetZoneName(ByVal id As Integer) As String
        Select Case id
            Case 1 : Return ZoneBackButton.Text
            Case 2 : Return ZoneMidfieldButton.Text
            Case 3 : Return ZoneForwardButton.Text
        End Select
        Return ""
    End Function

#Region "Stat Actions"
    Private Sub AddStat(ByVal id As Integer, ByVal name As String, ByVal type As String, ByVal team As String, ByVal player As Integer)
        Dim statItem As New MatchStat()

        ' MatchID is taken from the running StatID counter, which is then bumped below. This gives
        ' each recorded stat a distinct key. DeleteStat searches by this key, and the history row
        ' carries it as its Tag.
        statItem.MatchID = GlobalMatch.StatID
        statItem.ID = id
        statItem.Name = name
        statItem.Type = type
        ' Start and end are the same instant. The 5-unit pre and post buffers give the stat its
        ' span around that moment.
        statItem.StartTime = GlobalMatch.CurrentTime()
        statItem.EndTime = GlobalMatch.CurrentTime()
        statItem.Zone = GetZoneName(_currentZone)
        statItem.Region = If(_currentStoppage = 0, "Field", GetStoppageName(_currentStoppage))
        statItem.Team = team
        statItem.Player = player
        statItem.PreBuffer = 5
        statItem.PostBuffer = 5
        ' The stat is stored in the current quarter only. DeleteStat therefore finds it only while
        ' that quarter is still current.
        GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.Add(statItem)
        GlobalMatch.StatID += 1

        ' History and grid are updated from the same stat object, then all grids are re-sorted so
        ' the new counts take their place.
        AddStatHistory(statItem)
        AddStatGrid(statItem)
        SortAllGrids()
    End Sub

    Private Sub DeleteStat(ByVal id As Integer)
        ' The loop walks backwards and stops at the first stat whose MatchID matches. If no stat
        ' in the current quarter matches, nothing changes.
        For i As Integer = GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.Count - 1 To 0 Step -1
            If GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.Item(i).MatchID = id Then
                ' The grid and history entries are removed while the stat is still in the list,
                ' because the stat's fields are still read below.
                DeleteStatGrid(GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.Item(i))
                DeleteStatHistory(id)
                ' For a Goal or Behind, the team's tally for the current quarter is reduced by
                ' one. Other score names leave the tallies alone.
                If GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.Item(i).Type = "Score" Then
                    Select Case GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats(i).Name
                        Case "Goal" : GlobalMatch.Team(GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats(i).Team).Quarter(GlobalMatch.CurrentQuarter).Goals -= 1
                        Case "Behind" : GlobalMatch.Team(GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats(i).Team).Quarter(GlobalMatch.CurrentQuarter).Behinds -= 1
                    End Select
                End If
                GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats.RemoveAt(i)
                SortAllGrids()
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "History Actions"
    Private Sub AddStatHistory(ByVal statItem As MatchStat)
        ' When called from a worker thread, the call is re-sent to the UI thread through a
        ' delegate, since the list view may only be changed on that thread.
        If Me.InvokeRequired Then
            Dim d As New _addStatDelegate(AddressOf AddStatHistory)
            Me.Invoke(d, New Object() {statItem})
        Else
            ' Each new row is inserted at the top, so the newest stat shows first. Its columns are
            ' time, stat name and player name, and its Tag holds the MatchID that
            ' DeleteStatHistory matches on.
            HistoryListView.Items.Insert(0, New ListViewItem(New String() {CalcMinutes(statItem.StartTime, False), statItem.Name, CStr(GetPlayerName(statItem.Team, statItem.Player))}) With {.Tag = statItem.MatchID})
        End If
    End Sub

    Private Sub DeleteStatHistory(ByVal id As Integer)
        If Me.InvokeRequired Then
            Dim d As New _deleteStatDelegate(AddressOf DeleteStatHistory)
            Me.Invoke(d, New Object() {id})
        Else
            ' Only the first row whose Tag equals id is removed.
            For i As Integer = 0 To HistoryListView.Items.Count - 1
                If HistoryListView.Items.Item(i).Tag = id Then
                    HistoryListView.Items.RemoveAt(i)
                    Exit For
                End If
            Next
        End If
    End Sub
#End Region

#Region "StatGrid Actions"
    Private Sub AddStatGrid(ByVal statItem As MatchStat)
        If Me.InvokeRequired Then
            Dim d As New _addStatDelegate(AddressOf AddStatGrid)
            Me.Invoke(d, New Object() {statItem})
        Else
            ' Only "Score" and "Statistic" stats change grid counts. Any other type is ignored.
            Select Case statItem.Type
                Case "Score"
                    AddStatGridScore(statItem.Name, statItem.Team, statItem.Player)
                Case "Statistic"
                    ' A Miscellaneous stat (ID -1, chosen in EditStatForm) counts in no column.
                    If statItem.ID >= 0 Then AddStatGridStatistic(statItem.ID, statItem.Team, statItem.Player)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This mirrors AddStatGrid case by case, so a delete undoes exactly what the add counted.
    ''' </summary>
    Private Sub DeleteStatGrid(ByVal statItem As MatchStat)
        Select Case statItem.Type
            Case "Score"
                DeleteStatGridScore(statItem.Name, statItem.Team, statItem.Player)
            Case "Statistic"
                If statItem.ID >= 0 Then DeleteStatGridStatistic(statItem.ID, statItem.Team, statItem.Player)
        End Select
    End Sub
#End Region

#Region "Fill All"
    Private Sub ClearAllStatHistory()
        HistoryListView.Items.Clear()
    End Sub

    Private Sub FillAllStatHistory()
        ' Only the current quarter's stats are listed. They are added oldest first, and each is
        ' inserted at the top, so the newest ends up first, as with live entries.
        For Each statItem As MatchStat In GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Stats
            AddStatHistory(statItem)
        Next
    End Sub

    Private Sub ClearAllStatGrids()
        For i As Integer = 0 To HomeCompareListView.Items.Count - 1
            ' The inner loops start at sub-item 2, so the first two cells of each row keep their
            ' text. The rows themselves stay in place.
            For j As Integer = 2 To HomeCompareListView.Columns.Count - 1
                HomeCompareListView.Items(i).SubItems(j).Text = ""
            Next
        Next
        For i As Integer = 0 To AwayCompareListView.Items.Count - 1
            For j As Integer = 2 To AwayCompareListView.Columns.Count - 1
                AwayCompareListView.Items(i).SubItems(j).Text = ""
            Next
        Next

        For i As Integer = 0 To HomeTeamListView.Items.Count - 1
            For j As Integer = 2 To HomeTeamListView.Columns.Count - 1
                HomeTeamListView.Items(i).SubItems(j).Text = ""
            Next
        Next
        For i As Integer = 0 To AwayTeamListView.Items.Count - 1
            For j As Integer = 2 To AwayTeamListView.Columns.Count - 1
                AwayTeamListView.Items(i).SubItems(j).Text = ""
            Next
        Next

        For i As Integer = 0 To HomePercenterListView.Items.Count - 1
            For j As Integer = 2 To HomePercenterListView.Columns.Count - 1
                HomePercenterListView.Items(i).SubItems(j).Text = ""
            Next
        Next
        For i As Integer = 0 To AwayPercenterListView.Items.Count - 1
            For j As Integer = 2 To AwayPercenterListView.Columns.Count - 1
                AwayPercenterListView.Items(i).SubItems(j).Text = ""
            Next
        Next
    End Sub

    Private Sub FillAllStatGrids()
        ' Stats are gathered across quarters 1 to 4. A quarter is skipped if its ShowStats flag is
        ' off or if it comes after the current quarter.
        For currentQuarter As Integer = 1 To 4
            If (GlobalMatch.Quarter(currentQuarter).ShowStats And GlobalMatch.CurrentQuarter >= currentQuarter) Then
                For Each statItem As MatchStat In GlobalMatch.Quarter(currentQuarter).Stats
                    If statItem.Type = "Score" Or statItem.Type = "Statistic" Then
                        AddStatGrid(statItem)
                    End If
                Next
            End If
        Next
        ' The grids are sorted once after all stats are added, not once per stat.
        SortAllGrids()
    End Sub
#End Region
#End Region
End Class
End Namespace

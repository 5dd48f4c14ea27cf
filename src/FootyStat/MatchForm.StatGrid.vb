Imports LanmeRel.FTLibrary
Imports LanmeRel.FTLibrary.Classes_dir
Imports LanmeRel.FTLibrary.Base_dir
Imports LanmeRel.FootyStat.Classes_dir

Namespace FootyStat
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region "STAT GRID ROUTINES"

    ''' <summary>
    ''' Each grid ends with two totals rows. Items.Count - 2 holds the grid's own team total and
    ''' Items.Count - 1 holds the other team's total, so a Home event changes Home's second-last row
    ''' and Away's last row. A team value other than "Home" or "Away" changes nothing. A player
    ''' outside 0 to 50, for example -1, updates only the totals rows.
    ''' </summary>
    Private Sub AddStatGridScore(ByVal name As String, ByVal team As String, ByVal player As Integer)
        'This increments the score on all columns of type Score
        'if it matches the provided name.  So if the
        'name is "shots" then the score will be incremented for all shots
        'statistics.
        Select Case team
            Case "Home"
                For i As Integer = 0 To GlobalMatch.StatGridCompareColumns.Count - 1
                    ' Entry i of the column list is grid column i + 2, because the list skips the
                    ' first two grid columns. For example, list entry 0 is grid column 2. No
                    ' columnType is passed below, so IncrementStatGridCell treats the cell as a
                    ' plain score.
                    If GlobalMatch.StatGridCompareColumns(i).Type = "Score" And GlobalMatch.StatGridCompareColumns(i).Statistic = name Then
                        'increment score for this compare stat on player
                        If player >= 0 And player <= 50 Then
                            ' StatCompareGridID is used directly as a row index, so it must match
                            ' the player's current position in HomeCompareListView.
                            IncrementStatGridCell(HomeCompareListView, GlobalMatch.Team(team).Players(player).StatCompareGridID, i + 2)
                            _homeCompareGridUnsorted = True
                        End If
                        'increment score for this compare stat on total
                        IncrementStatGridCell(HomeCompareListView, HomeCompareListView.Items.Count - 2, i + 2)
                        ' The Away grid's last row holds the Home total as well. Both rows must
                        ' get the same change or the two grids will disagree.
                        IncrementStatGridCell(AwayCompareListView, AwayCompareListView.Items.Count - 1, i + 2)
                    End If
                Next
                For i As Integer = 0 To GlobalMatch.StatGridTeamColumns.Count - 1
                    If GlobalMatch.StatGridTeamColumns(i).Type = "Score" And GlobalMatch.StatGridTeamColumns(i).Statistic = name Then
                        'increment score for this team stat on player
                        If player >= 0 And player <= 50 Then
                            IncrementStatGridCell(HomeTeamListView, GlobalMatch.Team(team).Players(player).StatTeamGridID, i + 2)
                            _homeTeamGridUnsorted = True
                        End If
                        'increment score for this team stat on total
                        IncrementStatGridCell(HomeTeamListView, HomeTeamListView.Items.Count - 2, i + 2)
                        IncrementStatGridCell(AwayTeamListView, AwayTeamListView.Items.Count - 1, i + 2)
                    End If
                Next
                For i As Integer = 0 To GlobalMatch.StatGridPercenterColumns.Count - 1
                    If GlobalMatch.StatGridPercenterColumns(i).Type = "Score" And GlobalMatch.StatGridPercenterColumns(i).Statistic = name Then
                        'increment score for this percenter stat on player
                        If player >= 0 And player <= 50 Then
                            IncrementStatGridCell(HomePercenterListView, GlobalMatch.Team(team).Players(player).StatPercenterGridID, i + 2)
                            _homePercenterGridUnsorted = True
                        End If
                        'increment score for this percenter stat on total
                        IncrementStatGridCell(HomePercenterListView, HomePercenterListView.Items.Count - 2, i + 2)
                        IncrementStatGridCell(AwayPercenterListView, AwayPercenterListView.Items.Count - 1, i + 2)
                    End If
                Next
            ' This branch mirrors the Home branch with the grids swapped. The own total is on
            ' Away's Count - 2 row and its copy is on Home's Count - 1 row.
            Case "Away"
                For i As Integer = 0 To GlobalMatch.StatGridCompareColumns.Count - 1
                    If GlobalMatch.StatGridCompareColumns(i).Type = "Score" And GlobalMatch.StatGridCompareColumns(i).Statistic = name Then
                        'increment score for this compare stat on player
                        If player >= 0 And player <= 50 Then
                            IncrementStatGridCell(AwayCompareListView, GlobalMatch.Team(team).Players(player).StatCompareGridID, i + 2)
                            _awayCompareGridUnsorted = True
                        End If
                        'increment score for this compare stat on total
                        IncrementStatGridCell(AwayCompareListView, AwayCompareListView.Items.Count - 2, i + 2)
                        ' The Home grid's last row holds the Away total.
                        IncrementStatGridCell(HomeCompareListView, HomeCompareListView.Items.Count - 1, i + 2)
                    End If
                Next
                For i As Integer = 0 To GlobalMatch.StatGridTeamColumns.Count - 1
                    If GlobalMatch.StatGridTeamColumns(i).Type = "Score" And GlobalMatch.StatGridTeamColumns(i).Statistic = name Then
                        'increment score for this team stat on player
                        If player >= 0 And player <= 50 Then
                            IncrementStatGridCell(AwayTeamListView, GlobalMatch.Team(team).Players(player).StatTeamGridID, i + 2)
                            _awayTeamGridUnsorted = True
                        End If
                        'increment score for this team stat on total
                        IncrementStatGridCell(AwayTeamListView, AwayTeamListView.Items.Count - 2, i + 2)
                        IncrementStatGridCell(HomeTeamListView, HomeTeamListView.Items.Count - 1, i + 2)
                    End If
                Next
                For i As Integer = 0 To GlobalMatch.StatGridPercenterColumns.Count - 1
                    If GlobalMatch.StatGridPercenterColumns(i).Type = "Score" And GlobalMatch.StatGridPercenterColumns(i).Statistic = name Then
                        'increment score for this percenter stat on player
                        If player >= 0 And player <= 50 Then
                            IncrementStatGridCell(AwayPercenterListView, GlobalMatch.Team(team).Players(player).StatPercenterGridID, i + 2)
                            _awayPercenterGridUnsorted = True
                        End If
                        'increment score for this percenter stat on total
                        IncrementStatGridCell(AwayPercenterListView, AwayPercenterListView.Items.Count - 2, i + 2)
                        IncrementStatGridCell(HomePercenterListView, HomePercenterListView.Items.Count - 1, i + 2)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' This is the counterpart of AddStatGridScore. Pass the same name, team and player used when
    ''' the event was logged, so the same player row and both totals rows are reduced. The same
    ''' Count - 2 and Count - 1 row layout and the i + 2 column offset apply.
    ''' </summary>
    Private Sub DeleteStatGridScore(ByVal name As String, ByVal team As String, ByVal player As Integer)
        'This decrements the score on all columns of type Score
        'if it matches the provided name.  So if the
        'name is "shots" then the score will be decremented for all shots
        'statistics.
        Select Case team
            Case "Home"
                For i As Integer = 0 To GlobalMatch.StatGridCompareColumns.Count - 1
                    If GlobalMatch.StatGridCompareColumns(i).Type = "Score" And GlobalMatch.StatGridCompareColumns(i).Statistic = name Then
                        'decrement score for this compare stat on player
                        If player >= 0 And player <= 50 Then
                            DecrementStatGridCell(HomeCompareListView, GlobalMatch.Team(team).Players(player).StatCompareGridID, i + 2)
                            _homeCompareGridUnsorted = True
                        End If
                        'decrement score for this compare stat on total
                        DecrementStatGridCell(HomeCompareListView, HomeCompareListView.Items.Count - 2, i + 2)
                        ' The Away grid's last row holds the Home total and must be reduced along
                        ' with the Home total row.
                        DecrementStatGridCell(AwayCompareListView, AwayCompareListView.Items.Count - 1, i + 2)
                    End If
                Next
                For i As Integer = 0 To GlobalMatch.StatGridTeamColumns.Count - 1
                    If GlobalMatch.StatGridTeamColumns(i).Type = "Score" And GlobalMatch.StatGridTeamColumns(i).Statistic = name Then
                        'decrement score for this team stat on player
                        If player >= 0 And player <= 50 Then
                            DecrementStatGridCell(HomeTeamListView, GlobalMatch.Team(team).Players(player).StatTeamGridID, i + 2)
                            _homeTeamGridUnsorted = True
                        End If
                        'decrement score for this team stat on total
                        DecrementStatGridCell(HomeTeamListView, HomeTeamListView.Items.Count - 2, i + 2)
                        DecrementStatGridCell(AwayTeamListView, AwayTeamListView.Items.Count - 1, i + 2)
                    End If
                Next
                For i As Integer = 0 To GlobalMatch.StatGridPercenterColumns.Count - 1
                    If GlobalMatch.StatGridPercenterColumns(i).Type = "Score" And GlobalMatch.StatGridPercenterColumns(i).Statistic = name Then
                        'decrement score for this percenter stat on player
                        If player >= 0 And player <= 50 Then
                            DecrementStatGridCell(HomePercenterListView, GlobalMatch.Team(team).Players(player).StatPercenterGridID, i + 2)
                            _homePercenterGridUnsorted = True
                        End If
                        'decrement score for this percenter stat on total
                        DecrementStatGridCell(HomePercenterListView, HomePercenterListView.Items.Count - 2, i + 2)
                        DecrementStatGridCell(AwayPercenterListView, AwayPercenterListView.Items.Count - 1, i + 2)
                    End If
                Next
            Case "Away"
                For i As Integer = 0 To GlobalMatch.StatGridCompareColumns.Count - 1
                    If GlobalMatch.StatGridCompareColumns(i).Type = "Score" And GlobalMatch.StatGridCompareColumns(i).Statistic = name Then
                        'decrement score for this compare stat on player
                        If player >= 0 And player <= 50 Then
                            DecrementStatGridCell(AwayCompareListView, GlobalMatch.Team(team).Players(player).StatCompareGridID, i + 2)
                            _awayCompareGridUnsorted = True
                        End If
                        'decrement score for this compare stat on total
                        DecrementStatGridCell(AwayCompareListView, AwayCompareListView.Items.Count - 2, i + 2)
                        ' The Home grid's last row holds the Away total.
                        DecrementStatGridCell(HomeCompareListView, HomeCompareListView.Items.Count - 1, i + 2)
                    End If
                Next
                For i As Integer = 0 To GlobalMatch.StatGridTeamColumns.Count - 1
                    If GlobalMatch.StatGridTeamColumns(i).Type = "Score" And GlobalMatch.StatGridTeamColumns(i).Statistic = name Then
                        'decrement score for this team stat on player
                        If player >= 0 And player <= 50 Then
                            DecrementStatGridCell(AwayTeamListView, GlobalMatch.Team(team).Players(player).StatTeamGridID, i + 2)
                            _awayTeamGridUnsorted = True
                        End If
                        'decrement score for this team stat on total
                        DecrementStatGridCell(AwayTeamListView, AwayTeamListView.Items.Count - 2, i + 2)
                        DecrementStatGridCell(HomeTeamListView, HomeTeamListView.Items.Count - 1, i + 2)
                    End If
                Next
                For i As Integer = 0 To GlobalMatch.StatGridPercenterColumns.Count - 1
                    If GlobalMatch.StatGridPercenterColumns(i).Type = "Score" And GlobalMatch.StatGridPercenterColumns(i).Statistic = name Then
                        'decrement score for this percenter stat on player
                        If player >= 0 And player <= 50 Then
                            DecrementStatGridCell(AwayPercenterListView, GlobalMatch.Team(team).Players(player).StatPercenterGridID, i + 2)
                            _awayPercenterGridUnsorted = True
                        End If
                        'decrement score for this percenter stat on total
                        DecrementStatGridCell(AwayPercenterListView, AwayPercenterListView.Items.Count - 2, i + 2)
                        DecrementStatGridCell(HomePercenterListView, HomePercenterListView.Items.Count - 1, i + 2)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Unlike the Score routines, these column lists already hold grid column indexes. So i is used
    ''' as it stands and i - 2 looks up its column definition. The column's Type and the statistic's
    ''' Influence are passed on, so an "Efficiency" column updates a positive/total ratio and any
    ''' other type adds one to a plain score.
    ''' </summary>
    Private Sub AddStatGridStatistic(ByVal id As Integer, ByVal team As String, ByVal player As Integer)
        'This adds a new set of columns based on the supplied statistic id
        Select Case team
            Case "Home"
                'add/increment columns for this compare stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridCompareColumns
                    If player >= 0 And player <= 50 Then
                        ' Every index in GridCompareColumns must be at least 2, or i - 2 falls
                        ' outside StatGridCompareColumns.
                        IncrementStatGridCell(HomeCompareListView, GlobalMatch.Team(team).Players(player).StatCompareGridID, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _homeCompareGridUnsorted = True
                    End If
                    'increment score for this compare stat on total
                    IncrementStatGridCell(HomeCompareListView, HomeCompareListView.Items.Count - 2, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    ' The Away grid's last row holds the Home total and gets the same type and
                    ' influence.
                    IncrementStatGridCell(AwayCompareListView, AwayCompareListView.Items.Count - 1, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
                'add/increment columns for this team stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridTeamColumns
                    If player >= 0 And player <= 50 Then
                        IncrementStatGridCell(HomeTeamListView, GlobalMatch.Team(team).Players(player).StatTeamGridID, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _homeTeamGridUnsorted = True
                    End If
                    'increment score for this team stat on total
                    IncrementStatGridCell(HomeTeamListView, HomeTeamListView.Items.Count - 2, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    IncrementStatGridCell(AwayTeamListView, AwayTeamListView.Items.Count - 1, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
                'add/increment columns for this percenter stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridPercenterColumns
                    If player >= 0 And player <= 50 Then
                        IncrementStatGridCell(HomePercenterListView, GlobalMatch.Team(team).Players(player).StatPercenterGridID, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _homePercenterGridUnsorted = True
                    End If
                    'increment score for this percenter stat on total
                    IncrementStatGridCell(HomePercenterListView, HomePercenterListView.Items.Count - 2, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    IncrementStatGridCell(AwayPercenterListView, AwayPercenterListView.Items.Count - 1, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
            ' This branch mirrors the Home branch. The own total is on Away's Count - 2 row and
            ' its copy is on Home's Count - 1 row.
            Case "Away"
                'add/increment columns for this compare stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridCompareColumns
                    If player >= 0 And player <= 50 Then
                        IncrementStatGridCell(AwayCompareListView, GlobalMatch.Team(team).Players(player).StatCompareGridID, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _awayCompareGridUnsorted = True
                    End If
                    'increment score for this compare stat on total
                    IncrementStatGridCell(AwayCompareListView, AwayCompareListView.Items.Count - 2, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    ' The Home grid's last row holds the Away total.
                    IncrementStatGridCell(HomeCompareListView, HomeCompareListView.Items.Count - 1, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
                'add/increment columns for this team stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridTeamColumns
                    If player >= 0 And player <= 50 Then
                        IncrementStatGridCell(AwayTeamListView, GlobalMatch.Team(team).Players(player).StatTeamGridID, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _awayTeamGridUnsorted = True
                    End If
                    'increment score for this team stat on total
                    IncrementStatGridCell(AwayTeamListView, AwayTeamListView.Items.Count - 2, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    IncrementStatGridCell(HomeTeamListView, HomeTeamListView.Items.Count - 1, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
                'add/increment columns for this percenter stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridPercenterColumns
                    If player >= 0 And player <= 50 Then
                        IncrementStatGridCell(AwayPercenterListView, GlobalMatch.Team(team).Players(player).StatPercenterGridID, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _awayPercenterGridUnsorted = True
                    End If
                    'increment score for this percenter stat on total
                    IncrementStatGridCell(AwayPercenterListView, AwayPercenterListView.Items.Count - 2, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    IncrementStatGridCell(HomePercenterListView, HomePercenterListView.Items.Count - 1, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' This is the counterpart of AddStatGridStatistic. id, team and player must match the logged
    ''' event, because the same column types and Influence are passed to DecrementStatGridCell to
    ''' decide which counts change. Indexes in each column list must be at least 2 for the i - 2
    ''' lookup.
    ''' </summary>
    Private Sub DeleteStatGridStatistic(ByVal id As Integer, ByVal team As String, ByVal player As Integer)
        'This removes a set of columns based on the supplied statistic id
        Select Case team
            Case "Home"
                'remove/decrement columns for this compare stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridCompareColumns
                    If player >= 0 And player <= 50 Then
                        DecrementStatGridCell(HomeCompareListView, GlobalMatch.Team(team).Players(player).StatCompareGridID, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _homeCompareGridUnsorted = True
                    End If
                    'decrement score for this compare stat on total
                    DecrementStatGridCell(HomeCompareListView, HomeCompareListView.Items.Count - 2, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    ' The Away grid's last row holds the Home total and must be reduced along with
                    ' it.
                    DecrementStatGridCell(AwayCompareListView, AwayCompareListView.Items.Count - 1, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
                'remove/decrement columns for this team stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridTeamColumns
                    If player >= 0 And player <= 50 Then
                        DecrementStatGridCell(HomeTeamListView, GlobalMatch.Team(team).Players(player).StatTeamGridID, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _homeTeamGridUnsorted = True
                    End If
                    'decrement score for this team stat on total
                    DecrementStatGridCell(HomeTeamListView, HomeTeamListView.Items.Count - 2, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    DecrementStatGridCell(AwayTeamListView, AwayTeamListView.Items.Count - 1, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
                'remove/decrement columns for this percenter stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridPercenterColumns
                    If player >= 0 And player <= 50 Then
                        DecrementStatGridCell(HomePercenterListView, GlobalMatch.Team(team).Players(player).StatPercenterGridID, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _homePercenterGridUnsorted = True
                    End If
                    'decrement score for this percenter stat on total
                    DecrementStatGridCell(HomePercenterListView, HomePercenterListView.Items.Count - 2, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    DecrementStatGridCell(AwayPercenterListView, AwayPercenterListView.Items.Count - 1, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
            Case "Away"
                'remove/decrement columns for this compare stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridCompareColumns
                    If player >= 0 And player <= 50 Then
                        DecrementStatGridCell(AwayCompareListView, GlobalMatch.Team(team).Players(player).StatCompareGridID, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _awayCompareGridUnsorted = True
                    End If
                    'decrement score for this compare stat on total
                    DecrementStatGridCell(AwayCompareListView, AwayCompareListView.Items.Count - 2, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    ' The Home grid's last row holds the Away total.
                    DecrementStatGridCell(HomeCompareListView, HomeCompareListView.Items.Count - 1, i, GlobalMatch.StatGridCompareColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
                'remove/decrement columns for this team stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridTeamColumns
                    If player >= 0 And player <= 50 Then
                        DecrementStatGridCell(AwayTeamListView, GlobalMatch.Team(team).Players(player).StatTeamGridID, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _awayTeamGridUnsorted = True
                    End If
                    'decrement score for this team stat on total
                    DecrementStatGridCell(AwayTeamListView, AwayTeamListView.Items.Count - 2, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    DecrementStatGridCell(HomeTeamListView, HomeTeamListView.Items.Count - 1, i, GlobalMatch.StatGridTeamColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
                'remove/decrement columns for this percenter stat on player
                For Each i As Integer In GlobalMatch.StatCollection(id).GridPercenterColumns
                    If player >= 0 And player <= 50 Then
                        DecrementStatGridCell(AwayPercenterListView, GlobalMatch.Team(team).Players(player).StatPercenterGridID, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                        _awayPercenterGridUnsorted = True
                    End If
                    'decrement score for this percenter stat on total
                    DecrementStatGridCell(AwayPercenterListView, AwayPercenterListView.Items.Count - 2, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                    DecrementStatGridCell(HomePercenterListView, HomePercenterListView.Items.Count - 1, i, GlobalMatch.StatGridPercenterColumns(i - 2).Type, GlobalMatch.StatCollection(id).Influence)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Efficiency cells keep their raw counts in Tag as "positive/total" and show only the
    ''' percentage in Text, so Text is never parsed for them. Score cells keep their count only in
    ''' Text. columnType defaults to "", which takes the score path.
    ''' </summary>
    Private Sub IncrementStatGridCell(ByVal list As ListViewEX, ByVal row As Integer, ByVal column As Integer, Optional ByVal columnType As String = "", Optional ByVal statInfluence As String = "")
        'increments the score or efficiency contained for the grid cell at the
        'given row and column
        Dim cellValue, newCellValue As String
        Select Case columnType
            Case "Efficiency"
                'the contained value is a string formated as Positive/Total
                cellValue = CType(list.Items(row).SubItems(column).Tag, String)
                ' An empty Tag means the cell has not been counted yet, so it starts from 0/0.
                If cellValue = "" Then cellValue = "0/0"
                ' Tag must hold two whole numbers separated by "/". Otherwise CInt or the second
                ' Split index throws.
                Dim positive As Integer = CInt(Split(cellValue, "/")(0))
                Dim total As Integer = CInt(Split(cellValue, "/")(1))
                ' An influence other than "Positive" raises only the total, which lowers the rate.
                ' For example, "3/4" becomes "4/5" with "Positive" and "3/5" with anything else.
                If statInfluence = "Positive" Then positive += 1
                total += 1
                ' The counts are written back to Tag before Text, so the next call reads the new
                ' pair.
                list.Items(row).SubItems(column).Tag = CStr(positive & "/" & total)
                ' For "4/5" this shows CalcPercent(4, 5, False).
                list.Items(row).SubItems(column).Text = CalcPercent(positive, total, False)
            Case Else
                'anything else just contains a straight score
                newCellValue = list.Items(row).SubItems(column).Text
                ' An empty cell counts as 0, so the first event shows 1. Any other text must be a
                ' whole number for CInt.
                list.Items(row).SubItems(column).Text = CStr(If(newCellValue = "", 1, CInt(newCellValue) + 1))
        End Select
    End Sub

#End Region

#Region " Windows Form Designer generated code "

#End Region

End Class
End Namespace

' Handles clicks on the column headers of six player list views (home and away, each with field,
' bench and monitor lists) and records undo snapshots during a match. Each click handler stores
' the clicked column and a flipped direction in GlobalSettings, calls SaveSettings, then calls the
' matching Sort method. Each Sort method moves to the UI thread, clears its list view and refills
' it from SortListView. It then writes each row's index back onto the matching player in
' GlobalMatch as FieldListID, BenchListID or MonitorListID. AddUndoRotation and AddUndoInjury
' build Undo entries from current player state, append them to _undoList and enable UndoButton,
' but only while GlobalMatch.InProgress is true.
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    'keeping track of the changes made allowing the ability to undo changes. Whole lot of it.

#Region "Column header sorting and display"


    ''' <summary>
    ''' The clicked column index goes straight into FieldSortProperty, and SortListView reads it as
    ''' the key: 0 number, 1 name, 2 current time, 3 and 5 quarter time, 4 time not played this
    ''' quarter, 6 and 7 match time, 8 rotations; any other index leaves the list unsorted.
    ''' </summary>
    Private Sub HomeFieldListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles HomeFieldListView.ColumnClick
        GlobalSettings.Interchange.HomeSettings.FieldSortProperty = e.Column

        ' The direction flips on every click, even when a different column is clicked, so a new
        ' column opens in whichever direction the last click did not use; any stored value other
        ' than 0 becomes 0 (ascending) and 0 becomes 1 (descending).
        If GlobalSettings.Interchange.HomeSettings.FieldSortOrder = 0 Then
            GlobalSettings.Interchange.HomeSettings.FieldSortOrder = 1
        Else
            GlobalSettings.Interchange.HomeSettings.FieldSortOrder = 0
        End If
        ' The new column and direction are stored before the rebuild, and the rebuild reads them
        ' back from GlobalSettings rather than taking parameters.
        SaveSettings()
        SortHomeFieldListView()
    End Sub
    ''' <summary>
    ''' Same toggle-save-rebuild sequence as the home field list, kept in the separate
    ''' BenchSortProperty and BenchSortOrder values so each list remembers its own sort.
    ''' </summary>
    Private Sub HomeBenchListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles HomeBenchListView.ColumnClick
        GlobalSettings.Interchange.HomeSettings.BenchSortProperty = e.Column

        If GlobalSettings.Interchange.HomeSettings.BenchSortOrder = 0 Then
            GlobalSettings.Interchange.HomeSettings.BenchSortOrder = 1
        Else
            GlobalSettings.Interchange.HomeSettings.BenchSortOrder = 0
        End If
        SaveSettings()
        SortHomeBenchListView()
    End Sub
    ''' <summary>
    ''' Monitor list counterpart; its sort state is independent of the field and bench lists of the
    ''' same team.
    ''' </summary>
    Private Sub HomeMonitorListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles HomeMonitorListView.ColumnClick
        GlobalSettings.Interchange.HomeSettings.MonitorSortProperty = e.Column

        If GlobalSettings.Interchange.HomeSettings.MonitorSortOrder = 0 Then
            GlobalSettings.Interchange.HomeSettings.MonitorSortOrder = 1
        Else
            GlobalSettings.Interchange.HomeSettings.MonitorSortOrder = 0
        End If
        SaveSettings()
        SortHomeMonitorListView()
    End Sub
    ''' <summary>
    ''' Away-side copy of the home field handler, using AwaySettings so home and away lists sort
    ''' independently.
    ''' </summary>
    Private Sub AwayFieldListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles AwayFieldListView.ColumnClick
        GlobalSettings.Interchange.AwaySettings.FieldSortProperty = e.Column

        If GlobalSettings.Interchange.AwaySettings.FieldSortOrder = 0 Then
            GlobalSettings.Interchange.AwaySettings.FieldSortOrder = 1
        Else
            GlobalSettings.Interchange.AwaySettings.FieldSortOrder = 0
        End If
        SaveSettings()
        SortAwayFieldListView()
    End Sub
    ''' <summary>
    ''' Away bench handler; flips AwaySettings.BenchSortOrder between 0 and 1 before rebuilding.
    ''' </summary>
    Private Sub AwayBenchListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles AwayBenchListView.ColumnClick
        GlobalSettings.Interchange.AwaySettings.BenchSortProperty = e.Column

        If GlobalSettings.Interchange.AwaySettings.BenchSortOrder = 0 Then
            GlobalSettings.Interchange.AwaySettings.BenchSortOrder = 1
        Else
            GlobalSettings.Interchange.AwaySettings.BenchSortOrder = 0
        End If
        SaveSettings()
        SortAwayBenchListView()
    End Sub
    ''' <summary>
    ''' Away monitor handler; flips AwaySettings.MonitorSortOrder between 0 and 1 before rebuilding.
    ''' </summary>
    Private Sub AwayMonitorListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles AwayMonitorListView.ColumnClick
        GlobalSettings.Interchange.AwaySettings.MonitorSortProperty = e.Column

        If GlobalSettings.Interchange.AwaySettings.MonitorSortOrder = 0 Then
            GlobalSettings.Interchange.AwaySettings.MonitorSortOrder = 1
        Else
            GlobalSettings.Interchange.AwaySettings.MonitorSortOrder = 0
        End If
        SaveSettings()
        SortAwayMonitorListView()
    End Sub

    ''' <summary>
    ''' Rebuilds the home field list from scratch in the stored sort order and records, on each
    ''' player, the row that now shows them.
    ''' </summary>
    Private Sub SortHomeFieldListView()
        ' When called from a non-UI thread, the method re-runs itself on the form's thread through
        ' a synchronous Invoke, because list view items may only be changed on the thread that
        ' owns the control.
        If Me.InvokeRequired Then 'memory cache cross threading - sigh
            Invoke(New MethodInvoker(AddressOf SortHomeFieldListView))
        Else
            Try
                ' Clearing first means the row index of each added item equals the count of items
                ' minus one, which the loop below relies on.
                HomeFieldListView.Items.Clear()

                ' List type 0 selects players whose Status is Field; column and direction come
                ' from the stored home field settings.
                Dim players As List(Of MatchPlayer) = SortListView("Home", 0, GlobalSettings.Interchange.HomeSettings.FieldSortProperty, GlobalSettings.Interchange.HomeSettings.FieldSortOrder)

                For Each player As MatchPlayer In players
                    HomeFieldListView.Items.Add(GetPlayerListViewItem(player))
                    ' Finds the same player in the home team by MatchID and stores the index of
                    ' the row just added, e.g. the third player added makes Items.Count 3, so
                    ' FieldListID becomes 2.
                    For Each pl As MatchPlayer In GlobalMatch.HomeTeam.Players
                        If pl.MatchID = player.MatchID Then
                            pl.FieldListID = HomeFieldListView.Items.Count - 1
                            Exit For
                        End If
                    Next
                Next
                ' The total row is added after all player rows, so it sits at the bottom and does
                ' not shift any FieldListID recorded above.
                AddHomeTotalToFieldListView()
            Catch ex As Exception
                ' Any failure is logged with code 218 and swallowed, which can leave the list only
                ' partly filled and some FieldListID values unchanged.
                LogMessage(218, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Bench counterpart of the field rebuild; unlike the field list it adds no total row.
    ''' </summary>
    Private Sub SortHomeBenchListView()
        If Me.InvokeRequired Then 'memory cache cross threading - sigh
            Invoke(New MethodInvoker(AddressOf SortHomeBenchListView))
        Else
            Try
                HomeBenchListView.Items.Clear()

                ' List type 1 selects players whose Status is greater than Field in the status
                ' enumeration.
                Dim players As List(Of MatchPlayer) = SortListView("Home", 1, GlobalSettings.Interchange.HomeSettings.BenchSortProperty, GlobalSettings.Interchange.HomeSettings.BenchSortOrder)

                For Each player As MatchPlayer In players
                    HomeBenchListView.Items.Add(GetPlayerListViewItem(player))
                    ' Row index lookup works as in the field list but writes BenchListID.
                    For Each pl As MatchPlayer In GlobalMatch.HomeTeam.Players
                        If pl.MatchID = player.MatchID Then
                            pl.BenchListID = HomeBenchListView.Items.Count - 1
                            Exit For
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Errors are logged with code 219 and do not propagate to the click handler.
                LogMessage(219, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the home monitor list; a monitored player can also appear in the field or bench
    ''' list, since list type 2 does not look at Status.
    ''' </summary>
    Private Sub SortHomeMonitorListView()
        If Me.InvokeRequired Then 'memory cache cross threading - sigh
            Invoke(New MethodInvoker(AddressOf SortHomeMonitorListView))
        Else
            Try
                HomeMonitorListView.Items.Clear()

                Dim players As List(Of MatchPlayer) = SortListView("Home", 2, GlobalSettings.Interchange.HomeSettings.MonitorSortProperty, GlobalSettings.Interchange.HomeSettings.MonitorSortOrder)

                For Each player As MatchPlayer In players
                    HomeMonitorListView.Items.Add(GetPlayerListViewItem(player))
                    ' Stores MonitorListID as the zero-based row index of the player just added.
                    For Each pl As MatchPlayer In GlobalMatch.HomeTeam.Players
                        If pl.MatchID = player.MatchID Then
                            pl.MonitorListID = HomeMonitorListView.Items.Count - 1
                            Exit For
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Errors are logged with code 220.
                LogMessage(220, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Away mirror of the home field rebuild; it reads AwaySettings and writes into AwayTeam
    ''' players.
    ''' </summary>
    Private Sub SortAwayFieldListView()
        If Me.InvokeRequired Then 'memory cache cross threading - sigh
            Invoke(New MethodInvoker(AddressOf SortAwayFieldListView))
        Else
            Try
                AwayFieldListView.Items.Clear()

                Dim players As List(Of MatchPlayer) = SortListView("Away", 0, GlobalSettings.Interchange.AwaySettings.FieldSortProperty, GlobalSettings.Interchange.AwaySettings.FieldSortOrder)

                For Each player As MatchPlayer In players
                    AwayFieldListView.Items.Add(GetPlayerListViewItem(player))
                    ' MatchID is matched against the away team only, so home players' FieldListID
                    ' values are never touched here.
                    For Each pl As MatchPlayer In GlobalMatch.AwayTeam.Players
                        If pl.MatchID = player.MatchID Then
                            pl.FieldListID = AwayFieldListView.Items.Count - 1
                            Exit For
                        End If
                    Next
                Next
                ' The away total row is appended last for the same reason as the home one: player
                ' row indices stay unchanged.
                AddAwayTotalToFieldListView()
            Catch ex As Exception
                ' Errors are logged with code 221.
                LogMessage(221, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Away bench rebuild; same filter and index bookkeeping as the home bench list.
    ''' </summary>
    Private Sub SortAwayBenchListView()
        If Me.InvokeRequired Then 'memory cache cross threading - sigh
            Invoke(New MethodInvoker(AddressOf SortAwayBenchListView))
        Else
            Try
                AwayBenchListView.Items.Clear()

                Dim players As List(Of MatchPlayer) = SortListView("Away", 1, GlobalSettings.Interchange.AwaySettings.BenchSortProperty, GlobalSettings.Interchange.AwaySettings.BenchSortOrder)

                For Each player As MatchPlayer In players
                    AwayBenchListView.Items.Add(GetPlayerListViewItem(player))
                    ' Writes BenchListID on the away player with the same MatchID as the row just
                    ' added.
                    For Each pl As MatchPlayer In GlobalMatch.AwayTeam.Players
                        If pl.MatchID = player.MatchID Then
                            pl.BenchListID = AwayBenchListView.Items.Count - 1
                            Exit For
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Errors are logged with code 222.
                LogMessage(222, ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Away monitor rebuild; same filter and index bookkeeping as the home monitor list.
    ''' </summary>
    Private Sub SortAwayMonitorListView()
        If Me.InvokeRequired Then 'memory cache cross threading - sigh
            Invoke(New MethodInvoker(AddressOf SortAwayMonitorListView))
        Else
            Try
                AwayMonitorListView.Items.Clear()

                Dim players As List(Of MatchPlayer) = SortListView("Away", 2, GlobalSettings.Interchange.AwaySettings.MonitorSortProperty, GlobalSettings.Interchange.AwaySettings.MonitorSortOrder)

                For Each player As MatchPlayer In players
                    AwayMonitorListView.Items.Add(GetPlayerListViewItem(player))
                    ' Writes MonitorListID on the away player with the same MatchID as the row
                    ' just added.
                    For Each pl As MatchPlayer In GlobalMatch.AwayTeam.Players
                        If pl.MatchID = player.MatchID Then
                            pl.MonitorListID = AwayMonitorListView.Items.Count - 1
                            Exit For
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Errors are logged with code 223.
                LogMessage(223, ex.Message)
            End Try
        End If
    End Sub


    'Sort the MatchPlayer list according to whatever rules are dictated.
    Private Function SortListView(ByVal teamType As String, ByVal listType As Integer, ByVal column As Integer, ByVal order As Integer) As List(Of MatchPlayer)
        'First create a working copy of the list
        Dim playerCopy As New List(Of MatchPlayer)

        ' The new list holds the same player objects as the team, not copies, so only their order
        ' here is independent of the team list; an unknown listType yields an empty list.
        For Each player As MatchPlayer In GlobalMatch.Team(teamType).Players
            Select Case listType
                Case 0 'field player
                    If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                        playerCopy.Add(player)
                    End If
                Case 1 'bench player
                    ' Relies on the enum ordering: every status declared after Field counts as
                    ' bench.
                    If player.Status > MatchPlayer.MatchPlayerStatus.Field Then
                        playerCopy.Add(player)
                    End If
                Case 2 'monitor player
                    ' Monitoring is checked on its own, so one player can be returned for both
                    ' list type 2 and list type 0 or 1.
                    If player.IsMonitored Then
                        playerCopy.Add(player)
                    End If
            End Select
        Next

        'now sort according to the column number and sort order

        Try
            ' Every case below is a bubble sort: pass i pushes the largest (or smallest) remaining
            ' key to position upperBound - i. Swaps happen only on strict inequality, so players
            ' with equal keys keep their team order.
            Dim i, j As Long
            Dim temp As MatchPlayer
            ' With an empty list upperBound is -1 and with one player it is 0; in both cases the
            ' outer loop never runs and the list comes back as filtered.
            Dim upperBound As Long = playerCopy.Count - 1

            ' Order 0 swaps when the left key is larger, giving ascending order; any other order
            ' value swaps when it is smaller, giving descending order.
            Select Case column
                Case 0   'number
                    ' Example, numbers 7, 3, 5 with order 0: pass 0 swaps 7 and 3, then 7 and 5,
                    ' giving 3, 5, 7; pass 1 compares 3 and 5 and leaves them.
                    For i = 0 To upperBound - 1
                        For j = 0 To upperBound - i - 1
                            Dim num1, num2 As Integer
                            ' A blank number counts as 100, so unnumbered players follow numbers
                            ' below 100 in ascending order and lead them in descending order.
                            num1 = 100
                            num2 = 100
                            If playerCopy(j).Number <> "" Then
                                ' A number that CInt cannot convert throws, which ends the whole
                                ' sort at the catch below and returns the list as far as it got.
                                num1 = CInt(playerCopy(j).Number)
                            End If
                            If playerCopy(j + 1).Number <> "" Then
                                num2 = CInt(playerCopy(j + 1).Number)
                            End If
                            If order = 0 Then
                                If num1 > num2 Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            Else
                                If num1 < num2 Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            End If
                        Next j
                    Next i
                Case 1   'name
                    For i = 0 To upperBound - 1
                        For j = 0 To upperBound - i - 1
                            If order = 0 Then
                                ' Names are compared in lower case, so capitalisation does not
                                ' affect order. The name shape follows
                                ' GlobalSettings.PlayerNameDisplayMode, so changing that mode can
                                ' change the order.
                                If playerCopy(j).FullName(GlobalSettings.PlayerNameDisplayMode, False).ToLower > playerCopy(j + 1).FullName(GlobalSettings.PlayerNameDisplayMode, False).ToLower Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            Else
                                If playerCopy(j).FullName(GlobalSettings.PlayerNameDisplayMode, False).ToLower < playerCopy(j + 1).FullName(GlobalSettings.PlayerNameDisplayMode, False).ToLower Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            End If
                        Next j
                    Next i
                Case 2   'current time
                    For i = 0 To upperBound - 1
                        For j = 0 To upperBound - i - 1
                            If order = 0 Then
                                ' Sorts on the player's CurrentTime value.
                                If playerCopy(j).CurrentTime > playerCopy(j + 1).CurrentTime Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            Else
                                If playerCopy(j).CurrentTime < playerCopy(j + 1).CurrentTime Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            End If
                        Next j
                    Next i
                Case 3, 5    'quarter time, min ower
                    For i = 0 To upperBound - 1
                        For j = 0 To upperBound - i - 1
                            If order = 0 Then
                                ' Columns 3 and 5 both sort on the player's time in the match's
                                ' current quarter only; earlier quarters do not count.
                                If playerCopy(j).Quarter(GlobalMatch.CurrentQuarter).Time > playerCopy(j + 1).Quarter(GlobalMatch.CurrentQuarter).Time Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            Else
                                If playerCopy(j).Quarter(GlobalMatch.CurrentQuarter).Time < playerCopy(j + 1).Quarter(GlobalMatch.CurrentQuarter).Time Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            End If
                        Next j
                    Next i
                Case 4 'avg min
                    For i = 0 To upperBound - 1
                        For j = 0 To upperBound - i - 1
                            If order = 0 Then
                                ' Sorts on the match quarter time minus the player's quarter time,
                                ' which reverses the quarter-time order: with quarter time 600 and
                                ' players at 400 and 100, the keys are 200 and 500, so ascending
                                ' puts the 400 player first.
                                If (GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time - playerCopy(j).Quarter(GlobalMatch.CurrentQuarter).Time) > _
                                   (GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time - playerCopy(j + 1).Quarter(GlobalMatch.CurrentQuarter).Time) Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            Else
                                If (GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time - playerCopy(j).Quarter(GlobalMatch.CurrentQuarter).Time) < _
                                   (GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time - playerCopy(j + 1).Quarter(GlobalMatch.CurrentQuarter).Time) Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            End If
                        Next j
                    Next i
                Case 6, 7    'status time, 5 mins
                    For i = 0 To upperBound - 1
                        For j = 0 To upperBound - i - 1
                            If order = 0 Then
                                ' Columns 6 and 7 share the MatchTime key, so they always produce
                                ' the same order.
                                If playerCopy(j).MatchTime > playerCopy(j + 1).MatchTime Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            Else
                                If playerCopy(j).MatchTime < playerCopy(j + 1).MatchTime Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            End If
                        Next j
                    Next i
                Case 8   'rotations
                    For i = 0 To upperBound - 1
                        For j = 0 To upperBound - i - 1
                            If order = 0 Then
                                ' Sorts on MatchRotations, the player's rotation count held on the
                                ' player.
                                If playerCopy(j).MatchRotations > playerCopy(j + 1).MatchRotations Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            Else
                                If playerCopy(j).MatchRotations < playerCopy(j + 1).MatchRotations Then
                                    temp = playerCopy(j)
                                    playerCopy(j) = playerCopy(j + 1)
                                    playerCopy(j + 1) = temp
                                End If
                            End If
                        Next j
                    Next i
            End Select
        Catch ex As Exception
            ' Errors are logged with code 224, and the partly sorted list is still returned
            ' instead of nothing.
            LogMessage(224, ex.Message)
        End Try

        Return playerCopy

    End Function
#End Region


    'this duplicate call to add rotation is to record the current position for all players at the point of time the rotation was pressed.
    'so if a position switch is used, we know where they were at, incase the if something has gone to bad and there is a request to undo
    'them all.
    Private Delegate Sub _addUndoRotationDelegate(ByVal team As String)
    ''' <summary>
    ''' Records one undo entry for a team rotation, holding the state of each player in that team's
    ''' field switch list at this moment.
    ''' </summary>
    Private Sub AddUndoRotation(ByVal team As String)
        If InvokeRequired Then
            ' The delegate carries the team argument across to the UI thread, where the method
            ' runs again.
            Invoke(New _addUndoRotationDelegate(AddressOf AddUndoRotation), New Object() {team})
        Else
            Try
                ' Outside a match nothing is recorded and the undo button is left as it is.
                If Not GlobalMatch.InProgress Then
                    Exit Sub
                End If
                Dim currentItem As New Undo
                currentItem.Type = UndoType.Rotation
                currentItem.Team = team
                ' The match time stamps the entry, separately from each player's own CurrentTime
                ' stored below.
                currentItem.CurrentTime = GlobalMatch.CurrentTime()

                ' Only the exact strings "Home" and "Away" add players; any other team still gets
                ' an entry with no players, which is added to the list and enables the button.
                Select Case team
                    Case "Home"
                        ' Each switch list entry is used both as the stored MatchID and as the key
                        ' into HomeTeam.Players, so the two have to name the same player. Only the
                        ' current quarter's time is kept, plus position and rotation colour.
                        For i = 0 To _homeFieldSwitchList.Count - 1
                            currentItem.Players.Add(New UndoPlayer With {.MatchID = _homeFieldSwitchList(i),
                                                                         .Status = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).Status,
                                                                         .InjuryStatus = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).InjuryStatus,
                                                                         .CurrentTime = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).CurrentTime,
                                                                         .StatusTime = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).StatusTime,
                                                                         .QuarterTime = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).Quarter(GlobalMatch.CurrentQuarter).Time,
                                                                         .FieldLocation = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).FieldLocation,
                                                                         .Position = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).Settings.Position,
                                                                         .RotationColour = GlobalMatch.HomeTeam.Players(_homeFieldSwitchList(i)).Settings.RotationColour})
                        Next
                    ' Same snapshot built from _awayFieldSwitchList and AwayTeam.Players.
                    Case "Away"
                        For i = 0 To _awayFieldSwitchList.Count - 1
                            currentItem.Players.Add(New UndoPlayer With {.MatchID = _awayFieldSwitchList(i),
                                                                         .Status = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(i)).Status,
                                                                         .InjuryStatus = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(i)).InjuryStatus,
                                                                         .CurrentTime = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(i)).CurrentTime,
                                                                         .StatusTime = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(i)).StatusTime,
                                                                         .QuarterTime = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(i)).Quarter(GlobalMatch.CurrentQuarter).Time,
                                                                         .FieldLocation = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(i)).FieldLocation,
                                                                         .Position = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(i)).Settings.Position,
                                                                         .RotationColour = GlobalMatch.AwayTeam.Players(_awayFieldSwitchList(i)).Settings.RotationColour})
                        Next
                End Select

                ' New entries go on the end of _undoList, so the latest action is last.
                _undoList.Add(currentItem)
                ' Enabled after every successful add; this method never disables the button.
                UndoButton.Enabled = True
            Catch ex As Exception
                ' On error the entry is not added, because the add comes after every read that
                ' could throw, and the failure is logged with code 225.
                LogMessage(225, ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Delegate matching AddUndoInjury so both arguments can be passed through Invoke.
    ''' </summary>
    Private Delegate Sub _undoInjuryDelegate(ByVal team As String, ByVal player As MatchPlayer)
    ''' <summary>
    ''' Records one undo entry for a single player's injury change, taken from the player object
    ''' passed in.
    ''' </summary>
    Private Sub AddUndoInjury(ByVal team As String, ByVal player As MatchPlayer)
        If InvokeRequired Then
            Invoke(New _undoInjuryDelegate(AddressOf AddUndoInjury), New Object() {[team], player})
        Else
            Try
                If Not GlobalMatch.InProgress Then
                    Exit Sub
                End If
                Dim currentItem As New Undo
                ' Type InjuryLimitIced marks an injury entry, and Type Rotation marks a rotation entry. It holds only
                ' the one player passed in.
                currentItem.Type = UndoType.InjuryLimitIced
                currentItem.Team = team
                ' The match time stamps the entry, as in rotation entries.
                currentItem.CurrentTime = GlobalMatch.CurrentTime()
                ' Fields are read straight from the given player object, not looked up by team;
                ' unlike rotation entries, RotationColour is not recorded.
                currentItem.Players.Add(New UndoPlayer With {.MatchID = player.MatchID,
                                                    .Status = player.Status,
                                                    .InjuryStatus = player.InjuryStatus,
                                                    .CurrentTime = player.CurrentTime,
                                                    .StatusTime = player.StatusTime,
                                                    .QuarterTime = player.Quarter(GlobalMatch.CurrentQuarter).Time,
                                                    .FieldLocation = player.FieldLocation,
                                                    .Position = player.Settings.Position})
                ' Appended after rotation entries in the same list, so undo order mixes both kinds
                ' by time of recording.
                _undoList.Add(currentItem)
                UndoButton.Enabled = True
            Catch ex As Exception
                ' Errors are logged with code 226 and no entry is added.
                LogMessage(226, ex.Message)
            End Try
        End If
    End Sub

End Class
End Namespace

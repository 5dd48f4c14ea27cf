Imports LanmeRel.Interchange
Imports System.Reflection
Imports System.Threading
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits Form

#Region "HOME"

#Region "Declarations"

    ' Goal Rotation List

    'Create home Buttons

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds a main, a field and a position button for each home player and places each player in
    ''' the panels, list views and report menu by status.
    ''' </summary>
    Private Sub CreateHomePlayers()
        ' A call from another thread is marshalled through Invoke, which waits until the UI thread
        ' has run this method.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf CreateHomePlayers))
        Else
            ' Any exception is logged with code 98 and ends the loop, so players handled before
            ' the failing one stay added.
            Try

                ' add table layout panel into column design form
                Dim playerListLayout As New TableLayoutPanel
                With playerListLayout
                    .ColumnCount = 2
                    .RowCount = 16
                    .Dock = DockStyle.Fill
                    .Name = "homePlayerLayoutPanel"
                End With


                ' assign the column and row styles
                With playerListLayout
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
                End With

                ' add the table layout panel to the form
                HomeTableLayoutPanel2.Controls.Add(playerListLayout, 0, 0)

                ' MatchID numbering starts at 0, the Integer default, and follows the order of
                ' HomeTeam.Players. It indexes all three button arrays and is stored in each
                ' button's and menu item's Tag, so the arrays must hold at least Players.Count
                ' elements.
                Dim playerID As Integer

                ' add players into rotation form
                For Each player In GlobalMatch.HomeTeam.Players

                    ' set player matchID
                    player.MatchID = playerID

                    ' increment Player ID
                    playerID = playerID + 1


                    ' create home player button
                    homePlayerButton(player.MatchID) = New Button With
                    {
                        .Name = "Home",
                        .Tag = player.MatchID,
                        .AutoEllipsis = True,
                        .Dock = DockStyle.Fill,
                        .ContextMenuStrip = PlayerContextMenu,
                        .FlatStyle = Windows.Forms.FlatStyle.Flat,
                        .ImageAlign = ContentAlignment.MiddleRight,
                        .Font = New Font("Tahoma", 10, FontStyle.Bold),
                        .Text = player.FullName(GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)
                    }
                    homePlayerButton(player.MatchID).FlatAppearance.BorderSize = 1
                    homePlayerButton(player.MatchID).FlatAppearance.BorderColor = Color.Black

                    ' create home player button
                    homeFieldPlayerButton(player.MatchID) = New Button With
                    {
                        .Name = "Home",
                        .Tag = player.MatchID,
                        .AutoEllipsis = True,
                        .ContextMenuStrip = PlayerContextMenu,
                        .Size = PlayerFieldButtonSize(),
                        .FlatStyle = Windows.Forms.FlatStyle.Flat,
                        .ImageAlign = ContentAlignment.MiddleRight,
                        .Font = New Font("Tahoma", 8, FontStyle.Bold),
                        .Text = PlayerFieldButtonText(player, DisplayNumberMenuItem.Checked)
                    }
                    homeFieldPlayerButton(player.MatchID).FlatAppearance.BorderSize = 1
                    homeFieldPlayerButton(player.MatchID).FlatAppearance.BorderColor = Color.Black

                    homePositionPlayerButton(player.MatchID) = New Button With
                    {
                        .Name = "Home",
                        .Tag = player.MatchID,
                        .AutoEllipsis = True,
                        .Dock = DockStyle.Fill,
                        .ContextMenuStrip = PlayerContextMenu,
                        .FlatStyle = Windows.Forms.FlatStyle.Flat,
                        .ImageAlign = ContentAlignment.MiddleRight,
                        .Font = New Font("Tahoma", 10, FontStyle.Bold),
                        .Text = PlayerPositionButtonText(player, DisplayNumberMenuItem.Checked)
                    }
                    homePositionPlayerButton(player.MatchID).FlatAppearance.BorderSize = 1
                    homePositionPlayerButton(player.MatchID).FlatAppearance.BorderColor = Color.Black


                    ' add event handler to new button
                    AddHandler homePlayerButton(player.MatchID).MouseClick, AddressOf homePlayerButton_MouseClick

                    ' add event handler to new button
                    AddHandler homeFieldPlayerButton(player.MatchID).MouseClick, AddressOf homeFieldPlayerButton_MouseClick

                    ' add event handler to new button
                    AddHandler homeFieldPlayerButton(player.MatchID).MouseDown, AddressOf homeFieldPlayerButton_MouseDown

                    ' add event handler to new button
                    AddHandler homeFieldPlayerButton(player.MatchID).MouseMove, AddressOf homeFieldPlayerButton_MouseMove

                    ' add event handler to new button
                    AddHandler homeFieldPlayerButton(player.MatchID).MouseUp, AddressOf homeFieldPlayerButton_MouseUp


                    ' add event handler to new button
                    AddHandler homePositionPlayerButton(player.MatchID).MouseClick, AddressOf homePlayerButton_MouseClick


                    ' add a row style for each row of the first column
                    If player.MatchID < (GlobalMatch.HomeTeam.Players.Count / 2) Then
                        ' The test uses floating division, so one row style is added per
                        ' first-column player, which is ceil(Count/2) rows in all. The second
                        ' column shares those rows.
                        playerListLayout.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
                    End If

                    ' add each button to the match panel layout
                    If player.MatchID < (GlobalMatch.HomeTeam.Players.Count / 2) Then
                        playerListLayout.Controls.Add(homePlayerButton(player.MatchID), 0, player.MatchID)
                    Else
                        ' Players from index ceil(Count/2) fill the second column starting at row
                        ' 0. With 15 players Count/2 is 7.5, so MatchIDs 0-7 go to column 0 and
                        ' 8-14 go to column 1, rows 0-6. With 16 players each column gets 8.
                        playerListLayout.Controls.Add(homePlayerButton(player.MatchID), 1, player.MatchID - Math.Ceiling(GlobalMatch.HomeTeam.Players.Count / 2))
                    End If


                    ' add player to the field panel
                    If player.Status = MatchPlayer.MatchPlayerStatus.Field Then

                        ' add the player to the field panel
                        FieldFieldPanel.Controls.Add(homeFieldPlayerButton(player.MatchID))

                        ' bring the control to the front
                        homeFieldPlayerButton(player.MatchID).BringToFront()

                        ' add player to the bench panel
                    Else
                        ' Every status other than Field puts the field-style button on the bench
                        ' panel.
                        FieldHomeBenchPanel.Controls.Add(homeFieldPlayerButton(player.MatchID))
                    End If

                    ' Every player gets a position button regardless of status.
                    HomePositionLayoutPanel.Controls.Add(homePositionPlayerButton(player.MatchID))


                    ' set player location
                    SetHomePlayerControlLocation(player)

                    ' add player into home field listview
                    If player.Status = MatchPlayer.MatchPlayerStatus.Field Then

                        ' add player into home field listview
                        AddHomePlayerToFieldListView(player)

                        '  add the player into the home bench listview
                    Else

                        ' add player into home bench listview
                        AddHomePlayerToBenchListView(player)
                    End If


                    ' add home player into new rotation
                    If GlobalMatch.RecordOppositionInterchange = False Then
                        ' The rotation list is filled only when opposition interchanges are not
                        ' recorded, and AddHomePlayerToRotationListView adds only players on the
                        ' field.
                        AddHomePlayerToRotationListView(player)
                    End If

                    ' set the player monitor and opposed status
                    SetMatchPlayerSettings(player)

                    ' if the player is monitored
                    If player.IsMonitored = True Then

                        ' add the player to the monitor list view
                        AddHomePlayerToMonitorListView(player)
                    End If


                    ' set player rotation colour
                    SetPlayerRotationColour("Home", player.MatchID, player.Settings.RotationColour)


                    ' set home player colours
                    SetHomePlayerColours(player, True)


                    ' create a new menu item and add it into the report menu
                    Dim menuItem As New ToolStripMenuItem

                    ' set menu item caption
                    menuItem.Text = player.FullName(GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)
                    ' Same pattern as the buttons: the team in Name and the MatchID in Tag.
                    menuItem.Name = "Home"
                    menuItem.Tag = player.MatchID

                    ' create reference
                    Dim item As System.Windows.Forms.ToolStripMenuItem = menuItem

                    ' add event handling
                    AddHandler item.Click, AddressOf playerReportMenuItem_Click

                    ' if the opposition is being recorded
                    If GlobalMatch.RecordOppositionInterchange = True Then

                        ' add player into the Home Players report menu item
                        HomePlayerMatchReportMenuItem.DropDownItems.Add(item)
                    Else
                        ' add player into the Players report menu item
                        PlayerMatchReportMenuItem.DropDownItems.Add(item)
                    End If

                Next


            Catch ex As Exception

                ' log message
                LogMessage(98, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Adds four quarter rows, at indices 0-3 for quarters 1-4, and then one match-total row to
    ''' each of the three rotation lists. EndHomeQuarter relies on this layout: it reads quarter q
    ''' at index q - 1 and the match total at the last index.
    ''' </summary>
    Private Sub CreateHomeRotations()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf CreateHomeRotations))
        Else

            ' Failures are logged with code 99 and not rethrown.
            Try

                ' rotation list object
                Dim rotationItem As ListViewItem
                Dim rotationFieldItem As ListViewItem
                Dim rotationPositionItem As ListViewItem


                ' New String(n) has upper bound n, so these arrays hold n + 1 cells: six for the
                ' quarter list, three for the field list and four for the position list.
                Dim item As ListViewItem

                ' set quarter totals
                For q As Integer = 1 To 4

                    ' add blank quarter entry
                    item = New ListViewItem(New String(5) {"Quarter " & q, CalcMinutes(GlobalMatch.Quarter(q).Time, False),
                                                            GlobalMatch.HomeTeam.Quarter(q).Rotations, GlobalMatch.HomeTeam.Quarter(q).ProjectedRotations,
                                                            GlobalMatch.HomeTeam.Quarter(q).RotationSpeed,
                                                            CalcRotationsRate(GlobalMatch.Quarter(q).Time, GlobalMatch.HomeTeam.Quarter(q).Rotations, True)})
                    ' Without this, a subitem's own BackColor is ignored and the item style is
                    ' used.
                    item.UseItemStyleForSubItems = False
                    rotationItem = item

                    ' Only the quarter-name cell is tinted, marking the row label.
                    rotationItem.SubItems(HomeRotationsQuarterColumn.Index).BackColor = Color.AliceBlue


                    ' add listview item to quarter listview control
                    HomeRotationsListView.Items.Add(rotationItem)


                    ' add blank quarter entry
                    item = New ListViewItem(New String(2) {"Q" & q, CalcMinutes(GlobalMatch.Quarter(q).Time, False),
                                                            GlobalMatch.HomeTeam.Quarter(q).Rotations})
                    item.UseItemStyleForSubItems = False
                    rotationFieldItem = item

                    rotationFieldItem.SubItems(HomeFieldRotationsQuarterColumn.Index).BackColor = Color.AliceBlue

                    ' add listview item to quarter listview control
                    HomeFieldRotationsListView.Items.Add(rotationFieldItem)

                    ' add blank quarter entry
                    item = New ListViewItem(New String(3) {"Q" & q, CalcMinutes(GlobalMatch.Quarter(q).Time, False),
                                                            GlobalMatch.HomeTeam.Quarter(q).Rotations, GlobalMatch.HomeTeam.Quarter(q).ProjectedRotations})
                    item.UseItemStyleForSubItems = False
                    rotationPositionItem = item

                    rotationPositionItem.SubItems(HomePositionRotationsQuarterColumn.Index).BackColor = Color.AliceBlue


                    ' add listview item to quarter listview control
                    HomePositionRotationsListView.Items.Add(rotationPositionItem)

                Next


                ' add the total time for match rotation object
                item = New ListViewItem(New String(5) {"Match", CalcMinutes(GlobalMatch.MatchTime, False),
                                                       GlobalMatch.HomeTeam.MatchRotations, GlobalMatch.HomeTeam.MatchProjectedRotations(GlobalMatch.CurrentQuarter),
                                                       GlobalMatch.HomeTeam.MatchRotationSpeed,
                                                       CalcRotationsRate(GlobalMatch.MatchTime, GlobalMatch.HomeTeam.MatchRotations, True)})
                ' The match row keeps item style for subitems, so these colours cover the whole
                ' row.
                item.BackColor = Color.MidnightBlue
                item.ForeColor = Color.White

                ' set listview item to match rotation listview item
                rotationItem = item

                ' add match totals to overall listview control
                HomeRotationsListView.Items.Add(rotationItem)

                ' add the total time for match rotation object
                item = New ListViewItem(New String(2) {"M", CalcMinutes(GlobalMatch.MatchTime, False),
                                                       GlobalMatch.HomeTeam.MatchRotations})
                item.BackColor = Color.MidnightBlue
                item.ForeColor = Color.White

                ' set listview item to match rotation listview item
                rotationFieldItem = item

                ' add match totals to overall listview control
                HomeFieldRotationsListView.Items.Add(rotationFieldItem)

                ' add the total time for match rotation object
                item = New ListViewItem(New String(2) {"M", CalcMinutes(GlobalMatch.MatchTime, False),
                                                       GlobalMatch.HomeTeam.MatchRotations})
                item.BackColor = Color.MidnightBlue
                item.ForeColor = Color.White

                ' set listview item to match rotation listview item
                rotationPositionItem = item

                ' add match totals to overall listview control
                HomePositionRotationsListView.Items.Add(rotationPositionItem)

            Catch ex As Exception

                ' log message
                LogMessage(99, ex.Message)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Resets per-quarter state at the start of CurrentQuarter. It adds a new team event, empties
    ''' the goal rotation list, zeroes each player's times and creates a new timeline. Bench and
    ''' reserve players are recorded as the quarter's starting bench.
    ''' </summary>
    Private Sub StartHomeQuarter()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf StartHomeQuarter))
        Else
            Try

                ' set the home team starting state
                GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Events.Add(New MatchTeamEvent)


                ' initialise the home goal rotation list
                _homeGoalRotationList.Clear()

                ' add players into interchange form
                For Each player In GlobalMatch.HomeTeam.Players

                    ' set the field position time
                    Select Case player.Status
                        ' Field rows restart at 00:00 quarter time, with no bench time and 100% of
                        ' the quarter played. FieldListID must still match the row position, which
                        ' the add and remove methods maintain.
                        Case MatchPlayer.MatchPlayerStatus.Field
                            HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldQuarterColumn.Index).Text = "00:00"
                            HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldBenchColumn.Index).Text = String.Empty
                            HomeFieldListView.Items(player.FieldListID).SubItems(HomeFieldQuarterPercentColumn.Index).Text = "100%"

                            Exit Select

                            ' set the bench time values
                        Case MatchPlayer.MatchPlayerStatus.Bench, MatchPlayer.MatchPlayerStatus.Substitute
                            ' Bench and reserve rows restart with no quarter time, 00:00 on the
                            ' bench and 0%.
                            HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchQuarterColumn.Index).Text = String.Empty
                            HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchBenchColumn.Index).Text = "00:00"
                            HomeBenchListView.Items(player.BenchListID).SubItems(HomeBenchQuarterPercentColumn.Index).Text = "0%"

                            ' Reserve players are recorded in StartingBench along with bench
                            ' players.
                            GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).StartingBench.Add(GetMatchPlayerExtended(player))
                            Exit Select

                    End Select

                    ' current time
                    player.CurrentTime = 0
                    player.StatusTime = 0

                    ' create the player timeline
                    CreatePlayerTimeline(player, player.Status)

                Next

            Catch ex As Exception

                ' log message
                LogMessage(100, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Closes CurrentQuarter. It updates each player's timeline and colours and records every
    ''' player not on the field as the ending bench. It then clears pending switches and sets the
    ''' quarter's projected rotations to its actual count, in both the data and the quarter and
    ''' match rows.
    ''' </summary>
    Private Sub EndHomeQuarter()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf EndHomeQuarter))
        Else

            Try

                ' update the player timeline
                For Each player In GlobalMatch.HomeTeam.Players


                    ' update the player timeline for the requested event
                    UpdatePlayerTimeline(player)

                    ' set home player colours
                    SetHomePlayerColours(player, True)


                    ' if the player is not on the field
                    If player.Status > MatchPlayer.MatchPlayerStatus.Field Then
                        ' Every status ordered after Field counts as off the field here, the same
                        ' test the bench list removal uses for bench rows.
                        GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).EndingBench.Add(GetMatchPlayerExtended(player))
                    End If

                Next

                ' initialise the match list
                GlobalMatch.HomeTeam.FieldSwitchList.Clear()
                ' Switch lists are emptied so no pending selection carries into the next quarter.
                GlobalMatch.HomeTeam.BenchSwitchList.Clear()
                ' -1 lies outside the MatchID range, which starts at 0.
                GlobalMatch.HomeTeam.FieldSwitchID = -1
                GlobalMatch.HomeTeam.SubstituteSwitchID = -1


                ' set the current projected rotation value
                GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).ProjectedRotations = GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).Rotations

                ' update the total projected rotation value for the listview quarter total rotation listview row
                HomeRotationsListView.Items(GlobalMatch.CurrentQuarter - 1).SubItems(HomeRotationsProjectedColumn.Index).Text = CStr(GlobalMatch.HomeTeam.Quarter(GlobalMatch.CurrentQuarter).ProjectedRotations)

                ' update the total projected rotation value for the listview total rotation listview row
                HomeRotationsListView.Items(HomeRotationsListView.Items.Count - 1).SubItems(HomeRotationsProjectedColumn.Index).Text = CStr(GlobalMatch.HomeTeam.MatchProjectedRotations(GlobalMatch.CurrentQuarter))


            Catch ex As Exception

                ' log message
                LogMessage(101, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Toggles the monitor state. An unmonitored player is added to the monitor list and a
    ''' monitored one is removed. Colours are refreshed either way.
    ''' </summary>
    Private Sub MonitorHomePlayer(ByRef player As MatchPlayer)
        If Me.InvokeRequired Then
            Dim playerDelegate As New _playerRefDelegate(AddressOf MonitorHomePlayer)
            Me.Invoke(playerDelegate, New Object() {player})
        Else
            Try
                ' update player monitor status
                Select Case player.IsMonitored
                    ' Panel2 is expanded on every add, which has no effect when it is already
                    ' open. It collapses again only when the monitor list empties.
                    Case False

                        ' set the player as monitored
                        player.IsMonitored = True

                        ' add the player to the monitor listview
                        AddHomePlayerToMonitorListView(player)

                        ' if it is the first player to be added, expand
                        HomeSplitContainer2.Panel2Collapsed = False

                    ' IsMonitored is cleared before removal, so the ID shift in
                    ' RemoveHomePlayerFromMonitorListView skips this player.
                    Case True

                        ' set the player as not monitored
                        player.IsMonitored = False

                        ' remove the player from the monitor listview
                        RemoveHomePlayerFromMonitorListView(player)

                End Select

                ' set home player colours
                SetHomePlayerColours(player, True)


            Catch ex As Exception

                ' log message
                LogMessage(102, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' The row is appended, so its index is Items.Count - 1 when FieldListID is taken, before the
    ''' list is sorted.
    ''' </summary>
    Private Sub AddHomePlayerToFieldListView(ByRef player As MatchPlayer)
        If Me.InvokeRequired Then
            Dim playerDelegate As New _playerRefDelegate(AddressOf AddHomePlayerToFieldListView)
            Me.Invoke(playerDelegate, New Object() {player})
        Else
            Try

                ' add player to field list view
                HomeFieldListView.Items.Add(GetPlayerListViewItem(player))

                ' set the players field list id
                player.FieldListID = HomeFieldListView.Items.Count - 1

                ' increment the field players
                _homeFieldCount = _homeFieldCount + 1


                ' sort the home field list view
                SortHomeFieldListView()

            Catch ex As Exception

                ' log message
                LogMessage(103, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Removes the player's field row and shifts FieldListID down by one for every field player
    ''' whose row came after it, so the IDs keep matching row positions. Removing row 2 of 5 turns
    ''' rows 3 and 4 into 2 and 3. There is no Try block here, so an exception reaches the caller.
    ''' </summary>
    Private Sub RemoveHomePlayerFromFieldListView(ByVal player As MatchPlayer)
        If Me.InvokeRequired Then
            Dim playerDelegate As New _playerValDelegate(AddressOf RemoveHomePlayerFromFieldListView)
            Me.Invoke(playerDelegate, New Object() {player})
        Else

            ' remove player from field list view
            HomeFieldListView.Items(player.FieldListID).Remove()

            ' decrement the field players
            _homeFieldCount = _homeFieldCount - 1


            For Each obj In GlobalMatch.HomeTeam.Players
                If obj.Status = MatchPlayer.MatchPlayerStatus.Field And obj.FieldListID > player.FieldListID Then
                    obj.FieldListID -= 1
                End If
            Next


        End If

    End Sub

    Private Sub AddHomePlayerToBenchListView(ByRef player As MatchPlayer)
        If Me.InvokeRequired Then
            Dim playerDelegate As New _playerRefDelegate(AddressOf AddHomePlayerToBenchListView)
            Me.Invoke(playerDelegate, New Object() {player})
        Else
            Try

                ' add player to bench list view
                HomeBenchListView.Items.Add(GetPlayerListViewItem(player))

                ' set the players bench list id
                player.BenchListID = HomeBenchListView.Items.Count - 1


                ' sort the home bench listview
                SortHomeBenchListView()

            Catch ex As Exception

                ' log message
                LogMessage(104, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Mirrors field removal for bench rows. Every status after Field counts as a bench row here,
    ''' which covers bench and reserve players. There is no Try block, so an exception reaches the
    ''' caller.
    ''' </summary>
    Private Sub RemoveHomePlayerFromBenchListView(ByVal player As MatchPlayer)
        If Me.InvokeRequired Then
            Dim playerDelegate As New _playerValDelegate(AddressOf RemoveHomePlayerFromBenchListView)
            Me.Invoke(playerDelegate, New Object() {player})
        Else

            ' remove player from bench list view
            HomeBenchListView.Items(player.BenchListID).Remove()


            For Each obj In GlobalMatch.HomeTeam.Players
                If obj.Status > MatchPlayer.MatchPlayerStatus.Field And obj.BenchListID > player.BenchListID Then
                    obj.BenchListID -= 1
                End If
            Next


        End If

    End Sub

    ''' <summary>
    ''' The row is appended, so MonitorListID is Items.Count - 1. Failures are logged with code 105.
    ''' </summary>
    Private Sub AddHomePlayerToMonitorListView(ByRef player As MatchPlayer)
        If Me.InvokeRequired Then
            Dim playerDelegate As New _playerRefDelegate(AddressOf AddHomePlayerToMonitorListView)
            Me.Invoke(playerDelegate, New Object() {player})
        Else

            Try

                ' add player to monitor list view
                HomeMonitorListView.Items.Add(GetPlayerListViewItem(player))

                ' set the players monitor list id
                player.MonitorListID = HomeMonitorListView.Items.Count - 1


            Catch ex As Exception

                ' log message
                LogMessage(105, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' When the last row goes, the monitor panel collapses. Otherwise later IDs shift down by one.
    ''' The shift only touches players with IsMonitored set, so callers clear that flag before
    ''' removing, as MonitorHomePlayer does.
    ''' </summary>
    Private Sub RemoveHomePlayerFromMonitorListView(ByVal player As MatchPlayer)
        If Me.InvokeRequired Then
            Dim playerDelegate As New _playerValDelegate(AddressOf RemoveHomePlayerFromMonitorListView)
            Me.Invoke(playerDelegate, New Object() {player})
        Else

            ' remove player from monitor list view
            HomeMonitorListView.Items(player.MonitorListID).Remove()

            ' if it is the last player, collapse the monitor listview
            If HomeMonitorListView.Items.Count = 0 Then
                HomeSplitContainer2.Panel2Collapsed = True
            Else

                For Each obj In GlobalMatch.HomeTeam.Players
                    If obj.IsMonitored And obj.MonitorListID > player.MonitorListID Then
                        obj.MonitorListID -= 1
                    End If
                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Only field players get a rotation row; others keep their previous RotationListID.
    ''' </summary>
    Private Sub AddHomePlayerToRotationListView(ByRef player As MatchPlayer)
        If Me.InvokeRequired Then
            Dim playerDelegate As New _playerRefDelegate(AddressOf AddHomePlayerToRotationListView)
            Me.Invoke(playerDelegate, New Object() {player})
        Else

            Try

                ' rotation list object
                Dim rotationItem As ListViewItem

                ' create new item
                If player.Status = MatchPlayer.MatchPlayerStatus.Field Then
                    ' The name is built without the number because the number has its own first
                    ' column.
                    rotationItem = New ListViewItem(New String(2) {player.Number, player.FullName(GlobalSettings.PlayerNameDisplayMode, False),
                                                                   CalcMinutes(player.CurrentTime, False)})

                    ' add new item into listview control
                    HomeRotationListView.Items.Add(rotationItem)

                    ' record the listview item id
                    player.RotationListID = HomeRotationListView.Items.Count - 1
                End If

            Catch ex As Exception

                ' log message
                LogMessage(106, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Appends a totals row of nine cells: current time at index 3, match time at 6 and match
    ''' rotations at 8, with the rest blank. It gets no list ID and the remove methods only shift
    ''' player IDs, so it is outside index tracking. _homeFieldCount is unchanged.
    ''' </summary>
    Private Sub AddHomeTotalToFieldListView()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf AddHomeTotalToFieldListView))
        Else


            ' rotation list object
            Dim rotationItem As ListViewItem

            ' create new item 
            rotationItem = New ListViewItem(New String(8) {"", "", "", CalcMinutes(GlobalMatch.CurrentTime(), False), "", "", CalcMinutes(GlobalMatch.MatchTime(), False), "", CStr(GlobalMatch.HomeTeam.MatchRotations())})

            rotationItem.BackColor = Color.MidnightBlue
            rotationItem.ForeColor = Color.White


            ' add new item into listview control
            HomeFieldListView.Items.Add(rotationItem)

        End If

    End Sub

#End Region

#End Region

End Class
End Namespace

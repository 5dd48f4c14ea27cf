' Runs the match form's network message handling, its menu commands and the sorting of the home
' statistic grids. HandleNetworkMessage slices fixed digit positions out of a numeric message and
' passes them to the form's match actions. The display handlers write each choice to
' GlobalSettings and call SaveSettings before changing the layout or the player labels. Each
' column click records the column and sort order in settings, then a Sort method rebuilds its
' ListView with the two final rows kept at the bottom. Each Sort method also stores every player's
' new row index, which SetPlayerNames uses to find that player's row.
Option Strict On
Imports LanmeRel.FTLibrary

Namespace FootyStat
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region "Network Server Methods"

    Public Sub HandleNetworkMessage(receivedMessage As Long)

        Try

            ' Fields are read from fixed positions in the decimal text: digits 0-2 give the
            ' sender, 3-5 the message ID, 6 a team, stoppage or zone digit, 7-8 a player number
            ' and 9-10 a statistic index. For example, "10530120712" is sender 105, message 301,
            ' team digit 2, player 7, statistic 12. A text too short for a Substring call throws,
            ' and the Catch below handles it.
            Dim messageID As Integer = CInt(receivedMessage.ToString.Substring(3, 3))

            Select Case messageID

                Case 102 'Server or Client Exited
                    ' Message 102 means the other end left. A client drops its own server
                    ' connection. The server only disconnects the sending client.
                    If IsNetworkClient() Then
                        LanmeRel.NetworkClient.NetworkClientModule.DisconnectFromServer(False)
                    Else
                        ' The first three digits hold the client ID plus 100, so 105 gives client
                        ' 5.
                        Dim messageClientID As Integer = CInt(receivedMessage.ToString.Substring(0, 3)) - 100
                        LanmeRel.NetworkServer.NetworkServerModule.DisconnectClient(messageClientID)
                    End If

                Case 201 'Match Start Quarter
                    StartQuarter()

                Case 202 'Match End Quarter
                    EndQuarter()

                Case 203 'Match Pause Quarter
                    PauseQuarter()

                Case 301 'Player Statistic
                    ' Digits 9-10 are used twice: as the statistic ID and as the index into
                    ' StatCollection that supplies its name. Only a team digit of 2 selects Away;
                    ' any other digit gives Home.
                    AddStat(CInt(receivedMessage.ToString.Substring(9, 2)), GlobalMatch.StatCollection.Item(CInt(receivedMessage.ToString.Substring(9, 2))).Name, "Statistic", If(CInt(receivedMessage.ToString.Substring(6, 1)) = 2, "Away", "Home"), CInt(receivedMessage.ToString.Substring(7, 2)))

                Case 302 'Stoppage
                    ' The stoppage digit is passed straight to the button handler, as if that
                    ' stoppage button had been pressed locally.
                    StoppageButton_Click(CInt(receivedMessage.ToString.Substring(6, 1)))

                Case 303 'Zone
                    ' The zone is a single digit, so only zones 0-9 can arrive this way.
                    _currentZone = CInt(receivedMessage.ToString.Substring(6, 1))
                    SetZoneColours()

                Case 304 'Player Goal
                    AddGoal(If(CInt(receivedMessage.ToString.Substring(6, 1)) = 2, "Away", "Home"), CInt(receivedMessage.ToString.Substring(7, 2)))

                Case 305 'Player Behind
                    AddBehind(If(CInt(receivedMessage.ToString.Substring(6, 1)) = 2, "Away", "Home"), CInt(receivedMessage.ToString.Substring(7, 2)))

                Case 306 'Clear Stoppage
                    ' Stoppage 0 means no stoppage is active, and recolouring shows that no
                    ' stoppage button is selected.
                    _currentStoppage = 0
                    SetStoppageColours()

            End Select

        Catch ex As Exception
            ' Any failure, including a malformed message, is logged with code 26 and the message
            ' is dropped without retry.
            LogMessage(26, ex.Message)
        End Try

    End Sub

#End Region

#Region "Display Menu Events"

    Private Sub RunServerMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RunServerMenuItem.Click

        ' The menu caption itself selects the action, so these strings must match exactly the
        ' captions set when the network state changes.
        Select Case RunServerMenuItem.Text

            Case "Start Server..."
                ' The server starts only if the settings dialog is confirmed with OK.
                If ServerForm.ShowDialog() = DialogResult.OK Then
                    LogMessage(27, "Start Server - " & NetworkModule.LocalIPAddress & ":" & CStr(GlobalSettings.PortNumber))
                    StartServer()
                End If

            Case "Stop Server..."
                If MessageBox.Show("Are you sure you want to stop the server?" & vbCrLf & "All clients will be disconnected.", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                    LogMessage(28, "Stop Server")
                    ' Message 102 is sent before StopServer, so the exit notice goes out while
                    ' client connections are still open.
                    NetworkModule.SendNetworkMessage(102, "")
                    LanmeRel.NetworkServer.NetworkServerModule.StopServer()
                    UpdateNetworkControls(ControlMode.NetworkDisconnect)
                End If

            Case "Disconnect"
                If MessageBox.Show("Are you sure you want to disconnect?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                    LogMessage(29, "Disconnect")
                    NetworkModule.Disconnect(True)
                    UpdateNetworkControls(ControlMode.NetworkDisconnect)
                End If

            Case "Reconnect"
                LogMessage(30, "Reconnect")
                ' Unlike stop and disconnect, reconnect asks for no confirmation.
                ReconnectForm.ShowDialog()

        End Select

    End Sub

    ''' <summary>
    ''' Closing the form goes through its normal close events rather than ending the process
    ''' directly.
    ''' </summary>
    Private Sub ExitMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ScoreboardMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ScoreboardMenuItem.Click
        ScoreboardForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The number option works alongside the name options, so it only needs the labels rebuilt.
    ''' </summary>
    Private Sub DisplayNumberMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisplayNumberMenuItem.Click
        SetPlayerNames()
    End Sub

    ''' <summary>
    ''' The three name-format items act as a radio group: checking one unchecks the other two.
    ''' Unchecking the current one leaves none checked, which gives display mode 0.
    ''' </summary>
    Private Sub DisplayFirstInitialMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisplayFirstInitialMenuItem.Click

        If DisplayFirstInitialMenuItem.Checked Then

            DisplayFirstNameMenuItem.Checked = False
            DisplayCustomNameMenuItem.Checked = False

        End If

        SetPlayerNames()

    End Sub

    Private Sub DisplayFirstNameMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisplayFirstNameMenuItem.Click

        If DisplayFirstNameMenuItem.Checked Then

            DisplayFirstInitialMenuItem.Checked = False
            DisplayCustomNameMenuItem.Checked = False

        End If

        SetPlayerNames()

    End Sub

    Private Sub DisplayCustomNameMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisplayCustomNameMenuItem.Click

        If DisplayCustomNameMenuItem.Checked Then

            DisplayFirstInitialMenuItem.Checked = False
            DisplayFirstNameMenuItem.Checked = False

        End If

        SetPlayerNames()

    End Sub

    ''' <summary>
    ''' Recomputes the player display mode, saves it, and relabels every player's button and name
    ''' cells in the compare, team and percenter grids.
    ''' </summary>
    Private Sub SetPlayerNames()

        ' This can be called from a thread other than the UI thread. Invoke runs the same method
        ' again on the UI thread and waits for it to finish.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SetPlayerNames))
        Else

            Try

                ' Mode encoding: 0 for no name format, 2 for first initial, 4 for first name, 6
                ' for custom name, plus 1 when the number is shown. For example, first name with
                ' number gives 5. If several name items were checked, the last test wins.
                Dim playerNameDisplayMode As Integer = 0

                If DisplayFirstInitialMenuItem.Checked Then playerNameDisplayMode = 2

                If DisplayFirstNameMenuItem.Checked Then playerNameDisplayMode = 4

                If DisplayCustomNameMenuItem.Checked Then playerNameDisplayMode = 6

                If DisplayNumberMenuItem.Checked Then playerNameDisplayMode = CInt(playerNameDisplayMode) + 1

                GlobalSettings.PlayerNameDisplayMode = CInt(playerNameDisplayMode)

                ' The mode is saved before the labels are updated, so a failure below still leaves
                ' the new setting stored.
                SaveSettings()

                For Each homePlayer As MatchPlayer In GlobalMatch.HomeTeam.Players

                    ' Buttons are indexed by MatchID and include the number when it is selected.
                    ' Grid cells always omit the number, and their rows are found through the grid
                    ' IDs that the Sort methods keep current.
                    homePlayerButton(homePlayer.MatchID).Text = homePlayer.FullName(CInt(playerNameDisplayMode), DisplayNumberMenuItem.Checked)

                    HomeCompareListView.Items(homePlayer.StatCompareGridID).SubItems(1).Text = homePlayer.FullName(CInt(playerNameDisplayMode), False)
                    HomeTeamListView.Items(homePlayer.StatTeamGridID).SubItems(1).Text = homePlayer.FullName(CInt(playerNameDisplayMode), False)
                    HomePercenterListView.Items(homePlayer.StatPercenterGridID).SubItems(1).Text = homePlayer.FullName(CInt(playerNameDisplayMode), False)

                Next homePlayer

                For Each awayPlayer As MatchPlayer In GlobalMatch.AwayTeam.Players

                    awayPlayerButton(awayPlayer.MatchID).Text = awayPlayer.FullName(CInt(playerNameDisplayMode), DisplayNumberMenuItem.Checked)

                    AwayCompareListView.Items(awayPlayer.StatCompareGridID).SubItems(1).Text = awayPlayer.FullName(CInt(playerNameDisplayMode), False)
                    AwayTeamListView.Items(awayPlayer.StatTeamGridID).SubItems(1).Text = awayPlayer.FullName(CInt(playerNameDisplayMode), False)
                    AwayPercenterListView.Items(awayPlayer.StatPercenterGridID).SubItems(1).Text = awayPlayer.FullName(CInt(playerNameDisplayMode), False)

                Next awayPlayer

            Catch ex As Exception
                ' An exception stops relabelling partway through, so the remaining players keep
                ' their old text.
                LogMessage(31, ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Home players sit in Panel2 and away players in Panel1 of PlayerSplitContainer.
    ''' </summary>
    Private Sub ShowHomeTeamMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowHomeTeamMenuItem.Click

        GlobalSettings.FootyStat.HomeSettings.ShowPlayers = ShowHomeTeamMenuItem.Checked

        SaveSettings()

        PlayerSplitContainer.Panel2Collapsed = Not GlobalSettings.FootyStat.HomeSettings.ShowPlayers

        ' The away item is disabled while the home team is hidden, so this handler runs only while
        ' the away team is shown. Showing home therefore means both teams are visible, giving a
        ' width of 340; otherwise the width is 200. This matches the rule in SetPlayerButtons.
        MainLayoutPanel.ColumnStyles(If(GlobalSettings.FootyStat.ShowPlayersOnRight, 2, 0)) = New ColumnStyle(SizeType.Absolute, If(GlobalSettings.FootyStat.HomeSettings.ShowPlayers, 340, 200))

        ' Disabling the other item stops the user from hiding both teams at once.
        ShowAwayTeamMenuItem.Enabled = GlobalSettings.FootyStat.HomeSettings.ShowPlayers

    End Sub

    Private Sub ShowAwayTeamMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowAwayTeamMenuItem.Click

        GlobalSettings.FootyStat.AwaySettings.ShowPlayers = ShowAwayTeamMenuItem.Checked

        SaveSettings()

        PlayerSplitContainer.Panel1Collapsed = Not GlobalSettings.FootyStat.AwaySettings.ShowPlayers

        ' Mirrors the home handler: reaching this means home is shown, so 340 means both teams are
        ' visible.
        MainLayoutPanel.ColumnStyles(If(GlobalSettings.FootyStat.ShowPlayersOnRight, 2, 0)) = New ColumnStyle(SizeType.Absolute, If(GlobalSettings.FootyStat.AwaySettings.ShowPlayers, 340, 200))

        ShowHomeTeamMenuItem.Enabled = GlobalSettings.FootyStat.AwaySettings.ShowPlayers

    End Sub

    Private Sub ShowPlayersOnRightMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowPlayersOnRightMenuItem.Click

        GlobalSettings.FootyStat.ShowPlayersOnRight = ShowPlayersOnRightMenuItem.Checked
        SaveSettings()
        SetPlayerButtons()

    End Sub

    ''' <summary>
    ''' Places the player panel and the history box in layout columns 0 and 2 according to the
    ''' right-side setting. The history column is fixed at 260. The player column is 340 when both
    ''' teams are shown and 200 when only one is shown.
    ''' </summary>
    Private Sub SetPlayerButtons()

        Select Case GlobalSettings.FootyStat.ShowPlayersOnRight

            Case False
                MainLayoutPanel.SetColumn(PlayerSplitContainer, 0)
                MainLayoutPanel.SetColumn(HistoryGroupBox, 2)
                MainLayoutPanel.ColumnStyles(0) = New ColumnStyle(SizeType.Absolute, If(GlobalSettings.FootyStat.HomeSettings.ShowPlayers And GlobalSettings.FootyStat.AwaySettings.ShowPlayers, 340, 200))
                MainLayoutPanel.ColumnStyles(2) = New ColumnStyle(SizeType.Absolute, 260)

            Case True
                MainLayoutPanel.SetColumn(PlayerSplitContainer, 2)
                MainLayoutPanel.SetColumn(HistoryGroupBox, 0)
                MainLayoutPanel.ColumnStyles(0) = New ColumnStyle(SizeType.Absolute, 260)
                MainLayoutPanel.ColumnStyles(2) = New ColumnStyle(SizeType.Absolute, If(GlobalSettings.FootyStat.HomeSettings.ShowPlayers And GlobalSettings.FootyStat.AwaySettings.ShowPlayers, 340, 200))

        End Select

    End Sub

#End Region

#Region "Report Menu Events"

    ''' <summary>
    ''' CompareReportForm serves both the compare and the percenter report. CompareType must be set
    ''' before Show so the form knows which report to build.
    ''' </summary>
    Private Sub CompareReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CompareReportMenuItem.Click

        ' An exception from the report form is shown to the user rather than logged.
        Try

            CompareReportForm.CompareType = "Compare"
            CompareReportForm.Show()

        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", vbCrLf, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub HomeReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HomeReportMenuItem.Click

        Try

            ' TeamReportForm is shared by the home and away reports, and TeamType selects which
            ' team it shows.
            TeamReportForm.TeamType = "Home"
            TeamReportForm.Show()

        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", vbCrLf, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub AwayReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AwayReportMenuItem.Click

        Try

            TeamReportForm.TeamType = "Away"
            TeamReportForm.Show()

        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", vbCrLf, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub PercenterReportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PercenterReportMenuItem.Click

        Try

            ' This uses the same form as the compare report, with a different CompareType.
            CompareReportForm.CompareType = "Percenter"
            CompareReportForm.Show()

        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", vbCrLf, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region

#Region "Help Menu Events"

    Private Sub AboutMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutMenuItem.Click
        AboutForm.ShowDialog()
    End Sub

#End Region

#Region "Grid Sorting"

    ''' <summary>
    ''' Re-sorts only the grids flagged as unsorted whose sort column is a statistic column, at
    ''' index 2 or above. A sort on column 0 or 1 is left as it is; column 1 holds the player name.
    ''' Away grids are touched only when opposition statistics are recorded.
    ''' </summary>
    Private Sub SortAllGrids()

        If GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty > 1 And _homeCompareGridUnsorted Then SortHomeCompareGrid()

        If GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty > 1 And _homeTeamGridUnsorted Then SortHomeTeamGrid()

        If GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty > 1 And _homePercenterGridUnsorted Then SortHomePercenterGrid()

        If GlobalMatch.RecordOppositionStatistics Then

            If GlobalSettings.FootyStat.AwaySettings.CompareGridSortProperty > 1 And _awayCompareGridUnsorted Then SortAwayCompareGrid()

            If GlobalSettings.FootyStat.AwaySettings.TeamGridSortProperty > 1 And _awayTeamGridUnsorted Then SortAwayTeamGrid()

            If GlobalSettings.FootyStat.AwaySettings.PercenterGridSortProperty > 1 And _awayPercenterGridUnsorted Then SortAwayPercenterGrid()

        End If

    End Sub

    ''' <summary>
    ''' Moves the sort highlight to the clicked column, picks the sort order, saves both settings,
    ''' then re-sorts the grid.
    ''' </summary>
    Private Sub HomeCompareListView_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles HomeCompareListView.ColumnClick

        Dim lastSortedColumn As Integer = GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty

        ' The loop stops at Count - 3, so the two final rows, kept as totals, are never
        ' recoloured.
        For i As Integer = 0 To HomeCompareListView.Items.Count - 3

            If lastSortedColumn <= 1 Then

                HomeCompareListView.Items.Item(i).SubItems(lastSortedColumn).BackColor = Color.Transparent

            ElseIf lastSortedColumn > 1 Then

                ' Statistic columns start at column 2, so StatGridCompareColumns is indexed with
                ' column minus 2 to restore that column's configured colours.
                HomeCompareListView.Items.Item(i).SubItems(lastSortedColumn).BackColor = GlobalSettings.FootyStat.StatGridCompareColumns(lastSortedColumn - 2).BackColour
                HomeCompareListView.Items.Item(i).SubItems(lastSortedColumn).ForeColor = GlobalSettings.FootyStat.StatGridCompareColumns(lastSortedColumn - 2).ForeColour

            End If

            HomeCompareListView.Items.Item(i).SubItems(e.Column).BackColor = StatSortColumnBackColour
            HomeCompareListView.Items.Item(i).SubItems(e.Column).ForeColor = StatSortColumnForeColour

        Next i

        ' A newly clicked column gets order 0 if it is column 0 or 1, and order 1 if it is a
        ' statistic column. Clicking the current column again flips between 0 and 1. For example,
        ' clicking column 5 twice gives order 1 and then 0.
        If e.Column <> GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty Then

            If e.Column <= 1 Then
                GlobalSettings.FootyStat.HomeSettings.CompareGridSortOrder = 0
            Else
                GlobalSettings.FootyStat.HomeSettings.CompareGridSortOrder = 1
            End If

        ElseIf GlobalSettings.FootyStat.HomeSettings.CompareGridSortOrder = 0 Then

            GlobalSettings.FootyStat.HomeSettings.CompareGridSortOrder = 1

        Else

            GlobalSettings.FootyStat.HomeSettings.CompareGridSortOrder = 0

        End If

        GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty = e.Column
        SaveSettings()
        SortHomeCompareGrid()

    End Sub

    ''' <summary>
    ''' Pulls out every row except the last two, sorts those rows on the saved column and order,
    ''' then rebuilds the list with the two held-back rows at the end. The grid needs at least two
    ''' rows, or the totals lookups fail.
    ''' </summary>
    Private Sub SortHomeCompareGrid()

        ' BeginUpdate and EndUpdate suspend redrawing while the list is cleared and refilled.
        HomeCompareListView.BeginUpdate()

        Dim statArray As New ArrayList

        For i As Integer = 0 To HomeCompareListView.Items.Count - 3
            statArray.Add(New SortWrapper(HomeCompareListView.Items.Item(i), GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty))
        Next i

        Dim totalsArray As New ArrayList

        totalsArray.Add(New SortWrapper(HomeCompareListView.Items.Item(HomeCompareListView.Items.Count - 2), GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty))
        totalsArray.Add(New SortWrapper(HomeCompareListView.Items.Item(HomeCompareListView.Items.Count - 1), GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty))

        statArray.Sort(0, statArray.Count, New SortWrapper.SortComparer(GlobalSettings.FootyStat.HomeSettings.CompareGridSortOrder = 0))

        ' The same ListViewItem objects are added back, so the list must be cleared first, while
        ' the wrappers still hold the items.
        HomeCompareListView.Items.Clear()

        For i As Integer = 0 To statArray.Count - 1
            HomeCompareListView.Items.Add(CType(statArray.Item(i), SortWrapper).sortItem)
            ' Each row's Tag is its player's index in HomeTeam.Players. Storing the new row
            ' position keeps SetPlayerNames writing to the correct row after the sort.
            GlobalMatch.HomeTeam.Players(CInt(CType(statArray.Item(i), SortWrapper).sortItem.Tag)).StatCompareGridID = HomeCompareListView.Items.Count - 1
        Next i

        HomeCompareListView.Items.Add(CType(totalsArray.Item(0), SortWrapper).sortItem)
        HomeCompareListView.Items.Add(CType(totalsArray.Item(1), SortWrapper).sortItem)

        HomeCompareListView.EndUpdate()

        ' Clearing the flag makes SortAllGrids skip this grid until something marks it unsorted
        ' again.
        _homeCompareGridUnsorted = False

    End Sub

    ''' <summary>
    ''' Works like the compare-grid click handler, using StatGridTeamColumns colours and the team
    ''' sort settings.
    ''' </summary>
    Private Sub HomeTeamListView_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles HomeTeamListView.ColumnClick

        Dim lastSortedColumn As Integer = GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty

        For i As Integer = 0 To HomeTeamListView.Items.Count - 3

            If lastSortedColumn <= 1 Then

                HomeTeamListView.Items.Item(i).SubItems(lastSortedColumn).BackColor = Color.Transparent

            ElseIf lastSortedColumn > 1 Then

                HomeTeamListView.Items.Item(i).SubItems(lastSortedColumn).BackColor = GlobalSettings.FootyStat.StatGridTeamColumns(lastSortedColumn - 2).BackColour
                HomeTeamListView.Items.Item(i).SubItems(lastSortedColumn).ForeColor = GlobalSettings.FootyStat.StatGridTeamColumns(lastSortedColumn - 2).ForeColour

            End If

            HomeTeamListView.Items.Item(i).SubItems(e.Column).BackColor = StatSortColumnBackColour
            HomeTeamListView.Items.Item(i).SubItems(e.Column).ForeColor = StatSortColumnForeColour

        Next i

        ' Column 0 or 1 starts at order 0 and a statistic column at order 1; a repeat click on the
        ' same column flips the order.
        If e.Column <> GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty Then

            If e.Column <= 1 Then
                GlobalSettings.FootyStat.HomeSettings.TeamGridSortOrder = 0
            Else
                GlobalSettings.FootyStat.HomeSettings.TeamGridSortOrder = 1
            End If

        ElseIf GlobalSettings.FootyStat.HomeSettings.TeamGridSortOrder = 0 Then

            GlobalSettings.FootyStat.HomeSettings.TeamGridSortOrder = 1

        Else

            GlobalSettings.FootyStat.HomeSettings.TeamGridSortOrder = 0

        End If

        GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty = e.Column
        SaveSettings()
        SortHomeTeamGrid()

    End Sub

    ''' <summary>
    ''' Works like SortHomeCompareGrid: the last two rows stay at the bottom, and each player's
    ''' StatTeamGridID is updated to its new row.
    ''' </summary>
    Private Sub SortHomeTeamGrid()

        HomeTeamListView.BeginUpdate()

        Dim statArray As New ArrayList

        For i As Integer = 0 To HomeTeamListView.Items.Count - 3
            statArray.Add(New SortWrapper(HomeTeamListView.Items.Item(i), GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty))
        Next i

        Dim totalsArray As New ArrayList

        totalsArray.Add(New SortWrapper(HomeTeamListView.Items.Item(HomeTeamListView.Items.Count - 2), GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty))
        totalsArray.Add(New SortWrapper(HomeTeamListView.Items.Item(HomeTeamListView.Items.Count - 1), GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty))

        statArray.Sort(0, statArray.Count, New SortWrapper.SortComparer(GlobalSettings.FootyStat.HomeSettings.TeamGridSortOrder = 0))

        HomeTeamListView.Items.Clear()

        For i As Integer = 0 To statArray.Count - 1
            HomeTeamListView.Items.Add(CType(statArray.Item(i), SortWrapper).sortItem)
            ' Row indexes must be written back, because SetPlayerNames looks up team-grid rows by
            ' StatTeamGridID.
            GlobalMatch.HomeTeam.Players(CInt(CType(statArray.Item(i), SortWrapper).sortItem.Tag)).StatTeamGridID = HomeTeamListView.Items.Count - 1
        Next i

        HomeTeamListView.Items.Add(CType(totalsArray.Item(0), SortWrapper).sortItem)
        HomeTeamListView.Items.Add(CType(totalsArray.Item(1), SortWrapper).sortItem)

        HomeTeamListView.EndUpdate()

        _homeTeamGridUnsorted = False

    End Sub

    ''' <summary>
    ''' Works like the compare-grid click handler, using StatGridPercenterColumns colours and the
    ''' percenter sort settings.
    ''' </summary>
    Private Sub HomePercenterListView_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles HomePercenterListView.ColumnClick

        Dim lastSortedColumn As Integer = GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty

        For i As Integer = 0 To HomePercenterListView.Items.Count - 3

            If lastSortedColumn <= 1 Then

                HomePercenterListView.Items.Item(i).SubItems(lastSortedColumn).BackColor = Color.Transparent

            ElseIf lastSortedColumn > 1 Then

                HomePercenterListView.Items.Item(i).SubItems(lastSortedColumn).BackColor = GlobalSettings.FootyStat.StatGridPercenterColumns(lastSortedColumn - 2).BackColour
                HomePercenterListView.Items.Item(i).SubItems(lastSortedColumn).ForeColor = GlobalSettings.FootyStat.StatGridPercenterColumns(lastSortedColumn - 2).ForeColour

            End If

            HomePercenterListView.Items.Item(i).SubItems(e.Column).BackColor = StatSortColumnBackColour
            HomePercenterListView.Items.Item(i).SubItems(e.Column).ForeColor = StatSortColumnForeColour

        Next i

        ' Column 0 or 1 starts at order 0 and a statistic column at order 1; a repeat click flips
        ' the order.
        If e.Column <> GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty Then

            If e.Column <= 1 Then
                GlobalSettings.FootyStat.HomeSettings.PercenterGridSortOrder = 0
            Else
                GlobalSettings.FootyStat.HomeSettings.PercenterGridSortOrder = 1
            End If

        ElseIf GlobalSettings.FootyStat.HomeSettings.PercenterGridSortOrder = 0 Then

            GlobalSettings.FootyStat.HomeSettings.PercenterGridSortOrder = 1

        Else

            GlobalSettings.FootyStat.HomeSettings.PercenterGridSortOrder = 0

        End If

        GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty = e.Column
        SaveSettings()
        SortHomePercenterGrid()

    End Sub

    ''' <summary>
    ''' Works like the other Sort methods: it sorts all rows but the last two, rebuilds the list and
    ''' records each player's StatPercenterGridID.
    ''' </summary>
    Private Sub SortHomePercenterGrid()

        HomePercenterListView.BeginUpdate()

        Dim statArray As New ArrayList

        For i As Integer = 0 To HomePercenterListView.Items.Count - 3
            statArray.Add(New SortWrapper(HomePercenterListView.Items.Item(i), GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty))
        Next i

        Dim totalsArray As New ArrayList

        totalsArray.Add(New SortWrapper(HomePercenterListView.Items.Item(HomePercenterListView.Items.Count - 2), GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty))
        totalsArray.Add(New SortWrapper(HomePercenterListView.Items.Item(HomePercenterListView.Items.Count - 1), GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty))

        statArray.Sort(0, statArray.Count, New SortWrapper.SortComparer(GlobalSettings.FootyStat.HomeSettings.PercenterGridSortOrder = 0))

        HomePercenterListView.Items.Clear()

        For i As Integer = 0 To statArray.Count - 1
            HomePercenterListView.Items.Add(CType(statArray.Item(i), SortWrapper).sortItem)
            ' Without this update, SetPlayerNames would rename the wrong percenter row after a
            ' sort.
            GlobalMatch.HomeTeam.Players(CInt(CType(statArray.Item(i), SortWrapper).sortItem.Tag)).StatPercenterGridID = HomePercenterListView.Items.Count - 1
        Next i

        HomePercenterListView.Items.Add(CType(totalsArray.Item(0), SortWrapper).sortItem)
        HomePercenterListView.Items.Add(CType(totalsArray.Item(1), SortWrapper).sortItem)

        HomePercenterListView.EndUpdate()

        ' Marks the percenter grid as sorted so SortAllGrids skips it.
        _homePercenterGridUnsorted = False

    End Sub

#End Region

End Class
End Namespace

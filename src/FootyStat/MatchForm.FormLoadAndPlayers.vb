' Builds and tears down the match screen. On load it sets the caption, pauses a live match unless
' this instance is a network client, and builds statistics structures. It then creates a button
' panel and list view rows for each team, fills history and grids, and finally, on a client,
' checks whether a match is in progress. Each player's list index becomes its MatchID and button
' Tag, and the row it gets in each of three list views is written back to the player. On close it
' asks for confirmation, pauses, disconnects, saves, removes the backup match file and returns to
' the match list. DecrementStatGridCell reverses one recorded stat in a grid cell.
Imports Microsoft.Win32
Imports System.IO
Imports LanmeRel.FootyStat.CalculationsModule
Imports LanmeRel.FootyStat.LogModule
Imports LanmeRel.FootyStat.ReportsModule
Imports LanmeRel.FootyStat.SaveModule
Imports LanmeRel.FootyStat.GlobalModule
Imports LanmeRel.FootyStat.NetworkModule
Imports FTLibrary

Namespace FootyStat

Partial Public Class MatchForm
    Inherits Form

#Region "Form Events"
    ''' <summary>
    ''' Each stage has its own Try block and error number, so a failure in one stage is reported and
    ''' later stages still run. Inside a block, though, an exception skips the rest of that block: a
    ''' failure in SetHomeProperties leaves the away side, history and grids unbuilt.
    ''' </summary>
    Private Sub StatisticsForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Icon = My.Resources.LanmeRelIcon
            Text = String.Format("{0}{1}", GlobalMatch.Title, GlobalCertificate.TitleExtension())
        Catch ex As Exception
            MessageBox.Show(String.Format("Error 1046: {0}", ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

        Try
            AddHandler SystemEvents.PowerModeChanged, AddressOf PowerChanged

            ' A match reopened while in progress starts paused on this machine. Network clients
            ' skip this and instead call CheckMatchInProgress at the end of the load. The VB And
            ' is not short-circuiting, so IsNetworkClient is evaluated even when no match is in
            ' progress.
            If GlobalMatch.InProgress And Not IsNetworkClient() Then GlobalMatch.IsPaused = True

            SetFormProperties()
            SetMenuProperties()
            SetToolStripProperties()
        Catch ex As Exception
            MessageBox.Show(String.Format("Error 1047: {0}", ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

        Try
            SetMatchStatistics()
            CreateStatisticCollection()
            CreateStatisticColumns()
            SetHomeProperties()
            SetAwayProperties()
            FillAllStatHistory()
            FillAllStatGrids()
            SetButtonStates()
        Catch ex As Exception
            MessageBox.Show(String.Format("Error 1048: {0}", ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

        Try
            ' Fixes every tab header at 175 by 18 pixels.
            MainTabControl.ItemSize = New Size(175, 18)

            If IsNetworkClient() Then
                CheckMatchInProgress()
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("Error 1049: {0}", ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Space goes to SpacePress. SuppressKeyPress stops the key from also reaching the focused
    ''' control, where it would otherwise click a focused button.
    ''' </summary>
    Private Sub StatisticsForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                SpacePress()
                e.SuppressKeyPress = True
        End Select
    End Sub

    ''' <summary>
    ''' The running-server check reads the menu item's caption, so it depends on that text staying
    ''' exactly "Stop Server...". Because of the ElseIf, a running server replaces the
    ''' quarter-in-progress prompt rather than adding to it. Cancelling either prompt keeps the form
    ''' open before anything is paused, disconnected or saved.
    ''' </summary>
    Private Sub StatisticsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If RunServerMenuItem.Text = "Stop Server..." Then
            If MessageBox.Show("Are you sure you want to stop the server?" & vbCrLf & _
                               "All clients will be disconnected.", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        ElseIf GlobalMatch.InProgress And Not GlobalMatch.IsPaused Then
            If MessageBox.Show("A quarter is currently in progress." & vbCrLf & "Are you sure you want to close?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' A quarter still running at this point is paused before SaveMatch, so IsPaused is already
        ' True when the match is written.
        If GlobalMatch.InProgress And Not GlobalMatch.IsPaused Then
            GlobalMatch.IsPaused = True

        End If

        Disconnect(True)

        SaveMatch()
        SaveSettings()

        ' Removes the backup match file from the match directory. A missing file is not an error
        ' for File.Delete. Any other failure is only logged under code 11, so closing continues.
        Try
            File.Delete(Path.Combine(GlobalSettings.MatchFileDirectory, String.Format("Backup{0}",
                My.Resources.MatchFileExtension)))
        Catch ex As Exception
            LogMessage(11, ex.Message)
        End Try

        MyNetworkID = -1

        ' OpenForms.Item returns Nothing when no form of that name is open. The reconnect timer is
        ' stopped before that form is closed.
        If Not Application.OpenForms.Item("ReconnectForm") Is Nothing Then
            ReconnectForm.ReconnectTimer.Stop()
            ReconnectForm.Close()
        End If

        ' The match list is shown again only when the player selection form is not already open.
        If Application.OpenForms.Item("SelectPlayersForm") Is Nothing Then MatchListForm.Show()

        FootyStatFormThread = Nothing
    End Sub
#End Region

#Region "Control Events"
    ''' <summary>
    ''' Invoke re-enters this method on the UI thread when called from another thread. Players are
    ''' created first and team rows added after, so in each home list view the player rows come
    ''' first and the Home and Away summary rows are the last two.
    ''' </summary>
    Private Sub SetHomeProperties()
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf SetHomeProperties))
        Else
            CreateHomePlayers()
            AddTeamsToHomeListViews()

            HomeTabPage.Text = GlobalMatch.HomeTeam.Name
        End If
    End Sub

    ''' <summary>
    ''' Both teams' tables are sized from the larger roster so that buttons have the same height on
    ''' both tabs. For example, with 22 home and 24 away players, RowCount is 26 and 25 equal
    ''' percent rows are styled. Row 0 holds the team button, rows 1 to 22 hold players, and rows 23
    ''' and 24 stay empty.
    ''' </summary>
    Private Sub CreateHomePlayers()
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf CreateHomePlayers))
        Else
            Try
                Dim homeTeamTable As New TableLayoutPanel
                With homeTeamTable
                    .ColumnCount = 1
                    .RowCount =
                        If(GlobalMatch.HomeTeam.Players.Count >= GlobalMatch.AwayTeam.Players.Count,
                            GlobalMatch.HomeTeam.Players.Count, GlobalMatch.AwayTeam.Players.Count) + 2
                    .Margin = New Padding(0)
                    .Dock = DockStyle.Fill
                End With
                With homeTeamTable
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
                End With
                HomePlayersGroupBox.Controls.Add(homeTeamTable)

                homeTeamButton = New Button()
                homeTeamButton.Name = "Home"
                ' Tag 99 marks the team button, while player buttons carry their index starting at
                ' 0. All of them share playerButton_MouseClick, which gets the side from Name.
                homeTeamButton.Tag = 99
                homeTeamButton.AutoEllipsis = True
                homeTeamButton.Dock = DockStyle.Fill
                homeTeamButton.Margin = New Padding(0)
                ' Team and player buttons stay disabled until a quarter has started.
                homeTeamButton.Enabled = GlobalMatch.CurrentQuarter > 0
                homeTeamButton.Text = GlobalMatch.HomeTeam.Name
                homeTeamButton.Font = New Font("Tahoma", 8, FontStyle.Bold)
                AddHandler homeTeamButton.MouseClick, AddressOf playerButton_MouseClick

                homeTeamTable.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                homeTeamTable.Controls.Add(homeTeamButton, 0, 0)

                Dim i As Integer
                ' The loop runs to the larger roster size so that every styled row exists. Rows
                ' past this team's last player get only a RowStyle.
                For i = 0 To _
                    If(
                        GlobalMatch.HomeTeam.Players.Count >= GlobalMatch.AwayTeam.Players.Count,
                        GlobalMatch.HomeTeam.Players.Count,
                        GlobalMatch.AwayTeam.Players.Count) - 1
                    homeTeamTable.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                    If GlobalMatch.HomeTeam.Players.Count - 1 >= i Then
                        ' MatchID is the player's position in the roster, so
                        ' homePlayerButton(MatchID) in the AddHandler below is the same button as
                        ' homePlayerButton(i).
                        GlobalMatch.HomeTeam.Players(i).MatchID = i

                        homePlayerButton(i) = New Button()
                        homePlayerButton(i).Name = "Home"
                        homePlayerButton(i).Tag = i
                        homePlayerButton(i).AutoEllipsis = True
                        homePlayerButton(i).Dock = DockStyle.Fill
                        homePlayerButton(i).Margin = New Padding(0)
                        homePlayerButton(i).Enabled = GlobalMatch.CurrentQuarter > 0
                        ' The button text includes the number only when the Display Number menu
                        ' item is checked. The list views always pass False because the number has
                        ' its own column there.
                        homePlayerButton(i).Text = GlobalMatch.HomeTeam.Players(i).FullName(GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)
                        AddHandler homePlayerButton(GlobalMatch.HomeTeam.Players(i).MatchID).MouseClick, AddressOf playerButton_MouseClick

                        ' Players start at row 1 because row 0 holds the team button.
                        homeTeamTable.Controls.Add(homePlayerButton(i), 0, i + 1)

                        AddHomePlayerToStatsListViews(GlobalMatch.HomeTeam.Players(i))
                    End If
                Next

            Catch ex As Exception
                Throw
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Appends one row for the player to each of the compare, team and percenter list views. Column
    ''' 0 is the number, column 1 is the name, and stat column i sits at column i + 2, all initially
    ''' blank. Each grid's sort property uses that same numbering to choose the highlighted column.
    ''' For example, CompareGridSortProperty = 3 gives stat column 1 the sort colours, and the other
    ''' stat columns keep their own colours. The new row's index is stored on the player for later
    ''' cell updates.
    ''' </summary>
    Private Sub AddHomePlayerToStatsListViews(ByRef playerItem As MatchPlayer)
        Dim item As ListViewItem
        Dim subItem As ListViewItem.ListViewSubItem

        Dim i As Integer

        item = New ListViewItem(New String() {playerItem.Number})
        item.Tag = playerItem.MatchID
        ' Without this, the ListView would draw every sub-item in the item's colours and ignore
        ' the per-column colours set below.
        item.UseItemStyleForSubItems = False
        item.BackColor = If(GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty = 0,
                            StatSortColumnBackColour, Color.Transparent)

        With item.SubItems
            subItem = New ListViewItem.ListViewSubItem()
            subItem.Text = playerItem.FullName(GlobalSettings.PlayerNameDisplayMode, False)
            subItem.BackColor = If(GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty = 1,
                                    StatSortColumnBackColour, Color.Transparent)
            .Add(subItem)

            For i = 0 To GlobalMatch.StatGridCompareColumns.Count - 1
                subItem = New ListViewItem.ListViewSubItem()
                subItem.Text = ""
                subItem.BackColor =
                    If(i + 2 = GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty,
                        StatSortColumnBackColour, GlobalMatch.StatGridCompareColumns(i).BackColour)
                subItem.ForeColor =
                    If(i + 2 = GlobalSettings.FootyStat.HomeSettings.CompareGridSortProperty,
                        StatSortColumnForeColour, GlobalMatch.StatGridCompareColumns(i).ForeColour)
                .Add(subItem)
            Next
        End With

        HomeCompareListView.Items.Add(item)
        ' The item was just appended, so its index is Count - 1. This holds only while rows are
        ' added in order and not inserted.
        playerItem.StatCompareGridID = HomeCompareListView.Items.Count - 1

        item = New ListViewItem(New String() {playerItem.Number})
        item.Tag = playerItem.MatchID
        item.UseItemStyleForSubItems = False
        item.BackColor = If(GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty = 0,
                            StatSortColumnBackColour, Color.Transparent)

        With item.SubItems
            subItem = New ListViewItem.ListViewSubItem()
            subItem.Text = playerItem.FullName(GlobalSettings.PlayerNameDisplayMode, False)
            subItem.BackColor = If(GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty = 1,
                                    StatSortColumnBackColour, Color.Transparent)
            .Add(subItem)

            For i = 0 To GlobalMatch.StatGridTeamColumns.Count - 1
                subItem = New ListViewItem.ListViewSubItem()
                subItem.Text = ""
                subItem.BackColor =
                    If(i + 2 = GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty,
                        StatSortColumnBackColour, GlobalMatch.StatGridTeamColumns(i).BackColour)
                subItem.ForeColor =
                    If(i + 2 = GlobalSettings.FootyStat.HomeSettings.TeamGridSortProperty,
                        StatSortColumnForeColour, GlobalMatch.StatGridTeamColumns(i).ForeColour)
                .Add(subItem)
            Next
        End With

        HomeTeamListView.Items.Add(item)
        playerItem.StatTeamGridID = HomeTeamListView.Items.Count - 1

        item = New ListViewItem(New String() {playerItem.Number})
        item.Tag = playerItem.MatchID
        item.UseItemStyleForSubItems = False
        item.BackColor = If(GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty = 0,
                            StatSortColumnBackColour, Color.Transparent)

        With item.SubItems
            subItem = New ListViewItem.ListViewSubItem()
            subItem.Text = playerItem.FullName(GlobalSettings.PlayerNameDisplayMode, False)
            subItem.BackColor = If(GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty = 1,
                                    StatSortColumnBackColour, Color.Transparent)
            .Add(subItem)

            For i = 0 To GlobalMatch.StatGridPercenterColumns.Count - 1
                subItem = New ListViewItem.ListViewSubItem()
                subItem.Text = ""
                subItem.BackColor =
                    If(i + 2 = GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty,
                        StatSortColumnBackColour, GlobalMatch.StatGridPercenterColumns(i).BackColour)
                subItem.ForeColor =
                    If(i + 2 = GlobalSettings.FootyStat.HomeSettings.PercenterGridSortProperty,
                        StatSortColumnForeColour, GlobalMatch.StatGridPercenterColumns(i).ForeColour)
                .Add(subItem)
            Next
        End With

        HomePercenterListView.Items.Add(item)
        playerItem.StatPercenterGridID = HomePercenterListView.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Adds bold Home and Away summary rows, in light blue and light pink, to each of the three
    ''' home list views; both teams appear here even on the home tab. The Tag values "Home" and
    ''' "Away" distinguish these rows from player rows, whose Tag is a MatchID. Each stat column
    ''' gets one blank sub-item, so these rows have the same column count as the player rows.
    ''' </summary>
    Private Sub AddTeamsToHomeListViews()
        Dim typeItem1, typeItem2 As ListViewItem

        Dim column As StatColumn

        typeItem1 = New ListViewItem(New String() {"", GlobalMatch.HomeTeam.Name})
        typeItem1.Tag = "Home"
        typeItem1.BackColor = Color.LightBlue
        typeItem1.Font = New Font(HomeCompareListView.Font.FontFamily, HomeCompareListView.Font.Size,
                                    FontStyle.Bold)

        typeItem2 = New ListViewItem(New String() {"", GlobalMatch.AwayTeam.Name})
        typeItem2.Tag = "Away"
        typeItem2.BackColor = Color.LightPink
        typeItem2.Font = New Font(HomeCompareListView.Font.FontFamily, HomeCompareListView.Font.Size,
                                    FontStyle.Bold)

        For Each column In GlobalMatch.StatGridCompareColumns
            typeItem1.SubItems.Add("")
            typeItem2.SubItems.Add("")
        Next

        HomeCompareListView.Items.Add(typeItem1)
        HomeCompareListView.Items.Add(typeItem2)

        typeItem1 = New ListViewItem(New String() {"", GlobalMatch.HomeTeam.Name})
        typeItem1.Tag = "Home"
        typeItem1.BackColor = Color.LightBlue
        typeItem1.Font = New Font(HomeTeamListView.Font.FontFamily, HomeTeamListView.Font.Size, FontStyle.Bold)

        typeItem2 = New ListViewItem(New String() {"", GlobalMatch.AwayTeam.Name})
        typeItem2.Tag = "Away"
        typeItem2.BackColor = Color.LightPink
        typeItem2.Font = New Font(HomeTeamListView.Font.FontFamily, HomeTeamListView.Font.Size, FontStyle.Bold)

        For Each column In GlobalMatch.StatGridTeamColumns
            typeItem1.SubItems.Add("")
            typeItem2.SubItems.Add("")
        Next

        HomeTeamListView.Items.Add(typeItem1)
        HomeTeamListView.Items.Add(typeItem2)

        typeItem1 = New ListViewItem(New String() {"", GlobalMatch.HomeTeam.Name})
        typeItem1.Tag = "Home"
        typeItem1.BackColor = Color.LightBlue
        typeItem1.Font = New Font(HomePercenterListView.Font.FontFamily, HomePercenterListView.Font.Size,
                                    FontStyle.Bold)

        typeItem2 = New ListViewItem(New String() {"", GlobalMatch.AwayTeam.Name})
        typeItem2.Tag = "Away"
        typeItem2.BackColor = Color.LightPink
        typeItem2.Font = New Font(HomePercenterListView.Font.FontFamily, HomePercenterListView.Font.Size,
                                    FontStyle.Bold)

        For Each column In GlobalMatch.StatGridPercenterColumns
            typeItem1.SubItems.Add("")
            typeItem2.SubItems.Add("")
        Next

        HomePercenterListView.Items.Add(typeItem1)
        HomePercenterListView.Items.Add(typeItem2)
    End Sub

    ''' <summary>
    ''' Mirrors SetHomeProperties for the away side and runs on the UI thread through Invoke.
    ''' </summary>
    Private Sub SetAwayProperties()
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf SetAwayProperties))
        Else
            CreateAwayPlayers()
            AddTeamsToAwayListViews()

            AwayTabPage.Text = GlobalMatch.AwayTeam.Name
        End If
    End Sub

    ''' <summary>
    ''' Uses the same larger-roster row count as the home table, so both tabs lay out their buttons
    ''' identically.
    ''' </summary>
    Private Sub CreateAwayPlayers()
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf CreateAwayPlayers))
        Else
            Try

                Dim awayTeamTable As New TableLayoutPanel
                With awayTeamTable
                    .ColumnCount = 1
                    .RowCount =
                        If(
                            GlobalMatch.HomeTeam.Players.Count >= GlobalMatch.AwayTeam.Players.Count,
                            GlobalMatch.HomeTeam.Players.Count, GlobalMatch.AwayTeam.Players.Count) + 2
                    .Margin = New Padding(0)
                    .Dock = DockStyle.Fill
                End With
                With awayTeamTable
                    .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
                End With
                AwayPlayersGroupBox.Controls.Add(awayTeamTable)

                awayTeamButton = New Button()
                awayTeamButton.Name = "Away"
                awayTeamButton.Tag = 99
                awayTeamButton.AutoEllipsis = True
                awayTeamButton.Dock = DockStyle.Fill
                awayTeamButton.Margin = New Padding(0)
                awayTeamButton.Enabled = GlobalMatch.CurrentQuarter > 0
                awayTeamButton.Text = GlobalMatch.AwayTeam.Name
                awayTeamButton.Font = New Font("Tahoma", 8, FontStyle.Bold)
                AddHandler awayTeamButton.MouseClick, AddressOf playerButton_MouseClick

                awayTeamTable.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                awayTeamTable.Controls.Add(awayTeamButton, 0, 0)

                Dim i As Integer
                For i = 0 To _
                    If(
                        GlobalMatch.HomeTeam.Players.Count >= GlobalMatch.AwayTeam.Players.Count,
                        GlobalMatch.HomeTeam.Players.Count,
                        GlobalMatch.AwayTeam.Players.Count) - 1
                    awayTeamTable.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                    If GlobalMatch.AwayTeam.Players.Count - 1 >= i Then
                        ' Away MatchIDs also start at 0, so a MatchID identifies a player only
                        ' together with the side, which the buttons carry in Name.
                        GlobalMatch.AwayTeam.Players(i).MatchID = i

                        awayPlayerButton(i) = New Button()
                        awayPlayerButton(i).Name = "Away"
                        awayPlayerButton(i).Tag = i
                        awayPlayerButton(i).AutoEllipsis = True
                        awayPlayerButton(i).Dock = DockStyle.Fill
                        awayPlayerButton(i).Margin = New Padding(0)
                        awayPlayerButton(i).Enabled = GlobalMatch.CurrentQuarter > 0
                        awayPlayerButton(i).Text = GlobalMatch.AwayTeam.Players(i).FullName(GlobalSettings.PlayerNameDisplayMode, DisplayNumberMenuItem.Checked)
                        AddHandler awayPlayerButton(GlobalMatch.AwayTeam.Players(i).MatchID).MouseClick, AddressOf playerButton_MouseClick

                        awayTeamTable.Controls.Add(awayPlayerButton(i), 0, i + 1)

                        AddAwayPlayerToStatsListViews(GlobalMatch.AwayTeam.Players(i))
                    End If
                Next

            Catch ex As Exception
                Throw
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Removes one recorded stat from a grid cell. Efficiency cells keep "successes/attempts" in
    ''' the sub-item Tag and show a percentage. Other cells keep a plain count in Text, where blank
    ''' means zero.
    ''' </summary>
    Private Sub DecrementStatGridCell(ByVal list As ListViewEX, ByVal row As Integer, ByVal column As Integer, Optional ByVal columnType As String = "", Optional ByVal statInfluence As String = "")
        Dim initialString As String
        Dim successes, attempts As Integer
        Dim buffer As String

        Select Case columnType
            Case "Efficiency"
                initialString = list.Items(row).SubItems(column).Tag
                If initialString = "" Then initialString = "0/0"
                ' Option Strict is off, so the pieces from Split are converted implicitly to
                ' Integer. An empty Tag is treated as "0/0".
                successes = Split(initialString, "/")(0)

                ' Attempts always drop by one, but successes drop only for a Positive stat. For
                ' example, with "3/5", a Positive stat gives "2/4" and any other influence gives
                ' "3/4".
                If statInfluence = "Positive" Then successes -= 1

                attempts = Split(initialString, "/")(1) - 1

                ' Clamping keeps both counts at zero or above when a cell is decremented past its
                ' start.
                If successes < 0 Then successes = 0
                If attempts < 0 Then attempts = 0

                list.Items(row).SubItems(column).Tag = successes & "/" & attempts
                ' When no attempts remain, the text is cleared instead of showing a percentage.
                ' For example, "1/1" with Positive becomes "0/0" and a blank cell.
                list.Items(row).SubItems(column).Text = If(attempts = 0, "", CalcPercent(successes, attempts, False))
            Case Else
                ' A count of 1 is cleared rather than shown as 0, matching the rule that blank
                ' means zero; 4 becomes 3.
                buffer = list.Items(row).SubItems(column).Text
                list.Items(row).SubItems(column).Text = If(buffer = "1", "", CInt(buffer) - 1)
        End Select
    End Sub
End Class
End Namespace

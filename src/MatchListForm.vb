Imports System.IO
Imports LanmeRel.License.LicenseModule
Imports System.ComponentModel
Imports LanmeRel.Upgrade.UpgradeModule
Imports FTLibrary

Public Class MatchListForm
#Region " Properties "
    ''' <summary>
    ''' Seasons loaded from disk, in the order LoadMatches leaves them. Index i here is the same
    ''' season as tab page i and _matchListViews(i). Every handler relies on this when it indexes
    ''' both lists with MatchTabControl.SelectedIndex.
    ''' </summary>
    Private _seasonList As New List(Of Season)
    ''' <summary>
    ''' One list view per tab page, kept at the same index as its season. CreateTabs inserts into
    ''' this list and nothing here removes from it, so it grows only as new season tabs appear.
    ''' </summary>
    Private _matchListViews As New List(Of ListViewEX)
#End Region

#Region " UI Functions "
    ''' <summary>
    ''' Builds the list view placed on each season tab. Every view shares the same context menu and
    ''' handlers, and those handlers find the active view through MatchTabControl.SelectedIndex
    ''' rather than the sender. The selected tab must therefore be the view the user is acting on.
    ''' The five columns follow the order FillSeason writes sub-items and SortMatches maps column
    ''' indexes: 0 league, 1 date, 2 round, 3 match, 4 status.
    ''' </summary>
    Private Function TemplateListView() As ListViewEX
        Dim newView As New ListViewEX
        With newView
            'Properties
            .ContextMenuStrip = MainContextMenu
            .Dock = DockStyle.Fill
            .FullRowSelect = True
            ' Accepts dropped items so DragEnter and DragDrop can import match files straight onto
            ' a tab.
            .AllowDrop = True
            .View = View.Details

            'Columns
            .Columns.Add("League", 130, HorizontalAlignment.Left)
            .Columns.Add("Date", 100, HorizontalAlignment.Left)
            .Columns.Add("Round", 70, HorizontalAlignment.Left)
            .Columns.Add("Match", 250, HorizontalAlignment.Left)
            .Columns.Add("Status", 160, HorizontalAlignment.Left)

            'Event Handlers
            AddHandler .ColumnClick, AddressOf MatchListView_ColumnClick
            AddHandler .DoubleClick, AddressOf MatchListView_DoubleClick
            AddHandler .DragDrop, AddressOf MatchListView_DragDrop
            AddHandler .DragEnter, AddressOf MatchListView_DragEnter
            AddHandler .KeyDown, AddressOf MatchListView_KeyDown
            AddHandler .SelectedIndexChanged, AddressOf MatchListView_SelectedIndexChanged
        End With
        Return newView
    End Function

#Region " Loading Functions "
    ''' <summary>
    ''' Rebuilds _seasonList from the match directory. Each subdirectory is one season named after
    ''' the folder, and each file with the match extension in it is loaded, upgraded and added. A
    ''' file that fails to load or upgrade is logged with its path and skipped, so one bad file does
    ''' not hide the rest of its season. A failure while reading the directories themselves is
    ''' logged and keeps whatever seasons were already added.
    ''' </summary>
    Private Sub LoadMatches()
        Try
            ' Cleared first because this is called again after every import, and the list must not
            ' collect duplicate seasons.
            _seasonList.Clear()
            Dim matchDirectory As New DirectoryInfo(GlobalSettings.MatchFileDirectory)
            For Each yearDirectory In matchDirectory.GetDirectories()
                Dim season As New Season
                With season
                    .Year = yearDirectory.Name

                    For Each matchFile As FileInfo In (New DirectoryInfo(yearDirectory.FullName)).GetFiles("*" & My.Resources.MatchFileExtension)
                        Try
                            Dim newMatch As Match = LoadMatch(matchFile.FullName)
                            ' The upgrade runs on the loaded object before it joins the season, so
                            ' the list shows each match in its upgraded form.
                            Upgrade.UpgradeModule.MatchFile(newMatch, matchFile.FullName)

                            'Set matchfile path and add to season list
                            newMatch.Venue = matchFile.FullName
                            .Matches.Add(newMatch)
                        Catch ex As Exception
                            LogMessage(34, ex.Message & ControlChars.NewLine & ControlChars.NewLine & matchFile.FullName)
                        End Try

                    Next
                    ' A season is kept if it has at least one match or if its folder name equals
                    ' the current year. An empty current-year folder still produces a tab to work
                    ' in, while empty folders for other years are dropped.
                    If .Matches.Count > 0 Or .Year = Now.Year.ToString Then _
                        _seasonList.Add(season)
                End With
            Next
            ' Uses Season's own comparison; with the reversal below, tab index 0 shows the season
            ' that sorts last.
            _seasonList.Sort()
            'The first season might not be the latest, so reverse the order
            _seasonList.Reverse()
        Catch ex As Exception
            LogMessage(35, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a tab page and list view for each season that has no tab yet, using the year as the tab
    ''' Name for the lookup. Existing tabs are left alone, so after a reload only newly appearing
    ''' seasons get tabs. The tab and view are inserted at the season's own index rather than
    ''' appended, which keeps tabs, views and _seasonList aligned when an import creates a season
    ''' that sorts between two existing ones.
    ''' </summary>
    Private Sub CreateTabs()
        For Each season In _seasonList
            If Not MatchTabControl.TabPages.ContainsKey(season.Year) Then
                Try
                    'Tab pages
                    Dim newTabPage As New TabPage
                    With newTabPage
                        .Text = season.Year
                        .Name = season.Year

                        'Data controls, at the season's place so that tab, list view and season share one index
                        Dim index As Integer = _seasonList.IndexOf(season)
                        _matchListViews.Insert(index, TemplateListView())
                        .Controls.Add(_matchListViews(index))

                        MatchTabControl.TabPages.Insert(index, newTabPage)
                    End With
                Catch ex As Exception
                    ' The message shows both list counts, so a mismatch between seasons and views
                    ' is visible when creation fails.
                    MessageBox.Show("Error: Unable to create tab - " & season.Year & "." & ControlChars.NewLine & ex.Message & ControlChars.NewLine & _seasonList.Count & "/" & _matchListViews.Count)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sorts and fills every season that has at least one match, using the saved sort column and
    ''' order, then refreshes the count label. Empty seasons keep their tab with an empty list view.
    ''' </summary>
    Private Sub FillMatches()
        For i As Integer = 0 To _seasonList.Count - 1
            If _seasonList(i).Matches.Count > 0 Then
                'Change sort order
                If GlobalSettings.MatchListSortOrder = 0 Then
                    GlobalSettings.MatchListSortOrder = 1
                Else
                    GlobalSettings.MatchListSortOrder = 0
                End If

                'Sort and fill the match
                SortMatches(GlobalSettings.MatchListSortProperty, i)
                FillSeason(i)
            End If
        Next

        UpdateMatchCountLabel()
    End Sub

    ''' <summary>
    ''' Rewrites one season's list view from its Matches list in list order, so row i always
    ''' corresponds to Matches(i). DeleteMatches depends on this to remove the right match. Any
    ''' exception stops filling that season and reports the season index with both list counts,
    ''' leaving the rows added so far.
    ''' </summary>
    Private Sub FillSeason(ByVal index As Integer)
        Try
            _matchListViews(index).Items.Clear()
            For i As Integer = 0 To _seasonList(index).Matches.Count - 1
                Dim currentItem As Match = _seasonList(index).Matches(i)
                Dim newLVI As New ListViewItem(New String() {currentItem.League, _
                                                             currentItem.MatchDate, _
                                                             currentItem.Round, _
                                                             currentItem.HomeTeam.Name & " vs. " & currentItem.AwayTeam.Name, _
                                                             currentItem.ListStatus})
                ' The row's Tag carries the match file path set by LoadMatches.
                newLVI.Tag = _seasonList(index).Matches(i).Venue
                With newLVI
                    ' A title ending in ")" has its last four characters appended to the match
                    ' column. For example, a title ending "Away (2)" adds " (2)" after "Home vs.
                    ' Away".
                    If currentItem.Title.EndsWith(")") Then
                        .SubItems(3).Text &= currentItem.Title.Substring(currentItem.Title.Length - 4, 4)
                    End If

                    ' Odd rows get a tinted background, so rows alternate in shading starting from
                    ' an untinted row 0.
                    If i Mod 2 <> 0 Then .BackColor = Color.AliceBlue

                    _matchListViews(index).Items.Add(newLVI)
                End With
                currentItem = Nothing
            Next
        Catch ex As Exception
            MessageBox.Show("Error: Unable to load matches - " & index & "." & ControlChars.NewLine & ex.Message & ControlChars.NewLine & _seasonList.Count & "/" & _matchListViews.Count)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the match count of the selected tab's season. Any failure, such as SelectedIndex being
    ''' -1 when there are no tabs, is ignored and leaves the label unchanged.
    ''' </summary>
    Private Sub UpdateMatchCountLabel()
        Try
            MatchCountLabel.Text = String.Format("Total Matches: {0}", _seasonList(MatchTabControl.SelectedIndex).Matches.Count)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Well-known Match List Operations "
    ''' <summary>
    ''' Controls entry to match creation. It refuses when a trial has expired or an
    ''' activation-required license is not yet activated. Otherwise it warns a trial user of the
    ''' days left, then opens NewMatchForm and closes this form only if at least one of the three
    ''' product licenses is present and unexpired. The outer handler reports failures reading the
    ''' certificate; the inner one covers the product check and opening the new form.
    ''' </summary>
    Private Sub NewMatch()
        Try
            'Check if the license has expired
            If GlobalCertificate.TrialFlag And GlobalCertificate.IsExpired Then
                MessageBox.Show(String.Format("Your trial has now expired.{0}If you have a valid license file, please import this using the License menu at the top of the screen.{0}If you wish to purchase a license, please contact support@sportsware.example.", ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ElseIf GlobalCertificate.ActivationRequiredFlag And Not GlobalCertificate.ActivatedFlag Then
                MessageBox.Show("Your license has not yet been activated." & ControlChars.NewLine & "Please activate using the License menu at the top of the screen.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                Try
                    'Display trial warning
                    If GlobalCertificate.TrialFlag Then
                        ' A trial user who reaches this point still goes through the product check
                        ' below, so the warning comes before the form opens.
                        MessageBox.Show(String.Format("Your trial will expire in {0} days.{1}If you have a valid license file, please import this using the License menu at the top of the screen.{1}If you wish to purchase a license, please contact support@sportsware.example.", GlobalCertificate.Remaining, ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    End If

                    'Check if the user has FootyEdit, FootyStat or Interchange license
                    If (GlobalCertificate.FootyEditFlag And Not GlobalCertificate.FootyEditIsExpired) Or (GlobalCertificate.FootyStatFlag And Not GlobalCertificate.FootyStatIsExpired) Or (GlobalCertificate.InterchangeFlag And Not GlobalCertificate.InterchangeIsExpired) Then
                        ' Showing the next form before closing this one hands control to
                        ' NewMatchForm; the match list is rebuilt from disk by the Load handler
                        ' when this form is shown again.
                        NewMatchForm.Show()
                        Me.Close()
                    Else
                        MessageBox.Show(String.Format("Your license has now expired.{0}If you have a valid license file, please import this using the License menu at the top of the screen.{0}If you wish to purchase a license, please contact support@sportsware.example.", ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    End If
                Catch ex As Exception
                    MessageBox.Show(String.Format("Error: Unable to create new match.{0}{1}", ControlChars.NewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try

            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to load license file.{0}{1}", ControlChars.NewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected in the active tab. The match is loaded again from
    ''' the path in the row's Tag into GlobalMatch, and this form closes only when ShowMatchForm
    ''' returns True. On failure the error is logged and shown, an open MatchSelectorForm is closed
    ''' through MatchSelectorFormThread, and GlobalMatch is cleared so no half-opened match is left
    ''' behind.
    ''' </summary>
    Private Sub OpenMatch()
        If _matchListViews(MatchTabControl.SelectedIndex).SelectedItems.Count = 1 Then
            Try
                GlobalMatch = LoadMatch(_matchListViews(MatchTabControl.SelectedIndex).SelectedItems(0).Tag)
                If ShowMatchForm(False) Then Close()
            Catch ex As Exception
                LogMessage(36, ex.Message)
                MessageBox.Show(String.Format("Error: Unable to open selected match.{0}{1}", ControlChars.NewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                If Application.OpenForms.Item("MatchSelectorForm") IsNot Nothing Then
                    MatchSelectorFormThread.Close()
                End If
                GlobalMatch = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick one match file and imports it. It then reloads seasons from disk, adds
    ''' tabs for any new season and refills every list so the imported match appears. Any error in
    ''' that chain is logged and reported, and cancelling the dialog does nothing.
    ''' </summary>
    Private Sub ImportMatch()
        With New OpenFileDialog
            .DefaultExt = My.Resources.MatchFileExtension
            .Filter = String.Format("LanmeRel Match Files|*{0}", My.Resources.MatchFileExtension)
            If .ShowDialog = DialogResult.OK Then
                Try
                    ImportMatch(.FileName)

                    ' These calls must run in this order: CreateTabs needs the reloaded
                    ' _seasonList, and FillMatches needs a view at every season index.
                    LoadMatches()
                    CreateTabs()
                    FillMatches()
                    UpdateMatchCountLabel()
                Catch ex As Exception
                    LogMessage(37, ex.Message)
                    MessageBox.Show(String.Format("Error: Unable to import selected match.{0}{1}", ControlChars.NewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Loads the file into GlobalMatch, then looks for a match in the season of the same year that
    ''' agrees on league, both team names, round and date. If one is found the user is told and
    ''' nothing is saved; otherwise SaveMatch is called with no arguments. The loaded match stays in
    ''' GlobalMatch either way.
    ''' </summary>
    Private Sub ImportMatch(ByVal filePath As String)
        GlobalMatch = LoadMatch(filePath)
        'Check for duplicates
        Try
            ' Single requires exactly one season with the match's year. When there is none, for
            ' example for the first match of a new year, it throws and the empty handler swallows
            ' the exception, so the import goes on to save. A LoadMatch failure above is outside
            ' this Try and reaches the caller.
            For Each _match In (From season In _seasonList _
                                    Where season.Year = GlobalMatch.Year _
                                    Select season.Matches).Single
                If _match.League = GlobalMatch.League And _
                    _match.HomeTeam.Name = GlobalMatch.HomeTeam.Name And _
                    _match.AwayTeam.Name = GlobalMatch.AwayTeam.Name And _
                    _match.Round = GlobalMatch.Round And _
                    _match.MatchDate = GlobalMatch.MatchDate Then
                    MessageBox.Show("Match already exists in the list.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try

        'Save match
        SaveMatch()
    End Sub

    ''' <summary>
    ''' Exports the single selected match. It is loaded again from the row's file path into
    ''' GlobalMatch, and the save dialog suggests the match title as the file name. The chosen path
    ''' is then split into folder and file name for SaveMatch. Nothing happens unless exactly one
    ''' row is selected.
    ''' </summary>
    Private Sub ExportMatch()
        If _matchListViews(MatchTabControl.SelectedIndex).SelectedItems.Count = 1 Then
            GlobalMatch = LoadMatch(_matchListViews(MatchTabControl.SelectedIndex).SelectedItems(0).Tag)
            With New SaveFileDialog
                .Title = GlobalMatch.Title
                .FileName = GlobalMatch.Title
                .DefaultExt = My.Resources.MatchFileExtension
                .Filter = String.Format("LanmeRel Match Files|*{0}", My.Resources.MatchFileExtension)
                If .ShowDialog = DialogResult.OK Then
                    Try
                        SaveMatch(Path.GetDirectoryName(.FileName), Path.GetFileName(.FileName))
                    Catch ex As Exception
                        LogMessage(38, ex.Message)
                        MessageBox.Show(String.Format("Error: Unable to export selected match.{0}{1}", ControlChars.NewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Deletes every selected row of the active tab after a confirmation whose default button is
    ''' Cancel. The prompt switches to plural wording when more than one row is selected.
    ''' </summary>
    Private Sub DeleteMatches()
        Dim deleteText As String
        Try
            With _matchListViews(MatchTabControl.SelectedIndex)
                If .SelectedItems.Count > 0 Then
                    deleteText = String.Format("Are you sure you want to delete this match?{0}The match file will be moved to your recycle bin.", ControlChars.NewLine)
                    If .SelectedItems.Count > 1 Then deleteText = String.Format("Are you sure you want to delete these matches?{0}The match files will be moved to your recycle bin.", ControlChars.NewLine)
                    If MessageBox.Show(deleteText, My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub
                    ' The loop count is fixed when the loop starts, and each pass works on
                    ' SelectedItems(0); removing that row drops it from the selection, so the next
                    ' pass sees the next selected row. Because rows follow Matches order, the
                    ' row's Index is also its position in Matches, and removing both keeps them
                    ' aligned. Example: with rows 2 and 5 selected, the first pass removes
                    ' Matches(2) and row 2, then the old row 5 is row 4 and Matches(4) goes.
                    For i As Integer = 0 To .SelectedItems.Count - 1
                        _seasonList(MatchTabControl.SelectedIndex).Matches.RemoveAt(.SelectedItems(0).Index)
                        ' The file path comes from the row's Tag. A file that no longer exists is
                        ' skipped; an existing one is sent to the recycle bin with only error
                        ' dialogs shown.
                        If File.Exists(.SelectedItems(0).Tag) Then FileIO.FileSystem.DeleteFile(.SelectedItems(0).Tag, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        .SelectedItems(0).Remove()
                    Next
                    UpdateMatchCountLabel()
                End If
            End With
        Catch ex As Exception
            LogMessage(39, ex.Message)
            MessageBox.Show("Error: Unable to delete match." & ControlChars.NewLine & "1012: " & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Sorts one season's Matches by list view column and remembers the choice: 0 league, 1 the
    ''' default Match ordering, 2 round, 3 teams, 4 status; any other column keeps the current
    ''' order. Each call flips the saved order and saves the settings. Order 1 reverses the sorted
    ''' list, so clicking a column repeatedly switches between the two directions. Only the data is
    ''' reordered, so FillSeason must run afterwards to show it. Failures are logged.
    ''' </summary>
    Private Sub SortMatches(ByVal column As Integer, ByVal season As Integer)
        Try
            With _seasonList(season)
                Select Case column
                    Case 0 : .Matches.Sort(Match.LeagueComparer)
                    Case 1 : .Matches.Sort()
                    Case 2 : .Matches.Sort(Match.RoundComparer)
                    Case 3 : .Matches.Sort(Match.TeamComparer)
                    Case 4 : .Matches.Sort(Match.StatusComparer)
                End Select
                GlobalSettings.MatchListSortProperty = column
                'Flip sort order
                If GlobalSettings.MatchListSortOrder = 0 Then
                    GlobalSettings.MatchListSortOrder = 1
                Else
                    GlobalSettings.MatchListSortOrder = 0
                End If
                ' Saved before the reverse, so the stored column and direction describe the order
                ' this call produces, which FillMatches reproduces on the next load.
                SaveSettings()
                If GlobalSettings.MatchListSortOrder = 1 Then
                    .Matches.Reverse()
                End If
            End With
        Catch ex As Exception
            LogMessage(40, ex.Message)
        End Try
    End Sub
#End Region

#Region " Form Control Event Handlers "
    Private Sub NewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewButton.Click
        NewMatch()
    End Sub

    Private Sub OpenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenButton.Click
        OpenMatch()
    End Sub

    Private Sub ImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportButton.Click
        ImportMatch()
    End Sub

    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        ExportMatch()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        DeleteMatches()
    End Sub

    Private Sub CombineButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CombineForm.Show()
        Me.Close()
    End Sub

    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectButton.Click
        Try
            ConnectionForm.Show()
        Catch ex As Exception
            MessageBox.Show("Error: Unable to load connection form." & ControlChars.NewLine & ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' Sets the context items from the active tab's selection at the moment the menu opens. Open
    ''' needs exactly one row, export needs exactly one row and a non-trial license, and delete
    ''' needs at least one row.
    ''' </summary>
    Private Sub MainContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MainContextMenu.Opening
        With _matchListViews(MatchTabControl.SelectedIndex).SelectedItems
            OpenContextItem.Enabled = .Count = 1
            ExportContextItem.Enabled = .Count = 1 And Not GlobalCertificate.TrialFlag
            DeleteContextItem.Enabled = .Count >= 1
        End With
    End Sub

    Private Sub OpenContextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenContextItem.Click
        OpenMatch()
    End Sub

    Private Sub ExportContextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportContextItem.Click
        ExportMatch()
    End Sub

    Private Sub DeleteContextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteContextItem.Click
        DeleteMatches()
    End Sub

#End Region

#Region " ListView Event Handlers "
    ''' <summary>
    ''' Builds the tabs from disk, then applies the certificate to the menus. Each product's
    ''' settings item needs a trial or a type above 0. The season and player reports need
    ''' InterchangeType above 1, and connecting needs a non-trial license with either type above 1.
    ''' LicenseImportMenuItem_Click repeats these assignments, so a change to the rules belongs in
    ''' both places.
    ''' </summary>
    Private Sub MatchListForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VersionLabel.Text = "Version: " & Me.ProductVersion.ToString
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Match List{0}", GlobalCertificate.TitleExtension)

        'Load matches
        LoadMatches()
        ' Must follow LoadMatches and precede FillMatches, which indexes a view for every season.
        CreateTabs()
        FillMatches()

        'Enable Menu Items
        FootyStatSettingsMenuItem.Enabled = GlobalCertificate.TrialFlag Or GlobalCertificate.FootyStatType > 0
        InterchangeSettingsMenuItem.Enabled = GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 0
        InterchangeSeasonReportMenuItem.Enabled = GlobalCertificate.InterchangeType > 1
        InterchangePlayerReportMenuItem.Enabled = GlobalCertificate.InterchangeType > 1

        'Exporting and connecting are not available for trials
        ExportContextItem.Enabled = Not GlobalCertificate.TrialFlag
        ConnectButton.Enabled = Not GlobalCertificate.TrialFlag And (GlobalCertificate.InterchangeType > 1 Or GlobalCertificate.FootyStatType > 1)
        LicenseExportMenuItem.Visible = Not GlobalCertificate.TrialFlag

        ' For licenses that need activation, exactly one of activate and deactivate is visible,
        ' depending on ActivatedFlag. Neither shows for licenses that do not need activation.
        LicenseActivateMenuItem.Visible = GlobalCertificate.ActivationRequiredFlag And Not GlobalCertificate.ActivatedFlag
        LicenseDeactivateMenuItem.Visible = GlobalCertificate.ActivationRequiredFlag And GlobalCertificate.ActivatedFlag

        'Admin Menu
        ViewMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag
        AdminMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag Or GlobalCertificate.AdminFlag
        AdminSettingsMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag

    End Sub

    ''' <summary>
    ''' Sorts the active season by the clicked column and redraws only that season's list.
    ''' </summary>
    Private Sub MatchListView_ColumnClick(ByVal sender As ListViewEX, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        SortMatches(e.Column, MatchTabControl.SelectedIndex)
        FillSeason(MatchTabControl.SelectedIndex)
    End Sub

    Private Sub MatchListView_DoubleClick(ByVal sender As ListViewEX, ByVal e As System.EventArgs)
        OpenMatch()
    End Sub

#Region " Drag/Drop "
    ''' <summary>
    ''' Imports each dropped path in turn. A failure on one file shows that file's name and moves on
    ''' to the next. After all files are handled, the seasons are reloaded and redrawn once, in the
    ''' same order as the dialog import.
    ''' </summary>
    Private Sub MatchListView_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
            For Each file In files
                Try
                    ImportMatch(file)

                Catch ex As Exception
                    MessageBox.Show(String.Format("Error: Unable to import file.{0}{1}{0}This is not a valid match file.", ControlChars.NewLine, file), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try

            Next file
            LoadMatches()
            CreateTabs()
            FillMatches()
            UpdateMatchCountLabel()
        End If
    End Sub

    ''' <summary>
    ''' Shows a copy cursor only for file drops and refuses anything else. DragDrop checks the
    ''' format again before reading the data.
    ''' </summary>
    Private Sub MatchListView_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Delete and Enter run the same actions as the buttons. In the third case VB compares KeyCode
    ''' with Keys.A And e.Control. True converts to -1, so the value is Keys.A when Control is held;
    ''' False gives 0, which the A key does not match. Ctrl+A therefore selects every row of the
    ''' active tab, while A alone does nothing here.
    ''' </summary>
    Private Sub MatchListView_KeyDown(ByVal sender As ListViewEX, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete : DeleteMatches()
            Case Keys.Enter : OpenMatch()
            Case Keys.A And e.Control
                For i As Integer = 0 To _matchListViews(MatchTabControl.SelectedIndex).Items.Count - 1
                    _matchListViews(MatchTabControl.SelectedIndex).Items(i).Selected = True
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the toolbar buttons in step with the selection, using the same rules as the context
    ''' menu.
    ''' </summary>
    Private Sub MatchListView_SelectedIndexChanged(ByVal sender As ListViewEX, ByVal e As System.EventArgs)
        With _matchListViews(MatchTabControl.SelectedIndex).SelectedItems
            OpenButton.Enabled = .Count = 1
            ExportButton.Enabled = .Count = 1 And Not GlobalCertificate.TrialFlag
            DeleteButton.Enabled = .Count >= 1
        End With
    End Sub
#End Region

#Region " Menu Event Handlers "
    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Opens the folder in Windows Explorer by passing its path as Explorer's argument. The next
    ''' three view handlers do the same for other folders.
    ''' </summary>
    Private Sub ViewDataFilesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDataFilesMenuItem.Click
        Dim p As New ProcessStartInfo
        p.FileName = "Explorer"
        p.Arguments = DataFileDirectory
        System.Diagnostics.Process.Start(p)
    End Sub

    Private Sub ViewLeagueFilesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLeagueFilesMenuItem.Click
        Dim p As New ProcessStartInfo
        p.FileName = "Explorer"
        p.Arguments = GlobalSettings.LeagueFileDirectory
        System.Diagnostics.Process.Start(p)
    End Sub

    Private Sub ViewLogFilesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogFilesMenuItem.Click
        Dim p As New ProcessStartInfo
        p.FileName = "Explorer"
        p.Arguments = Path.Combine(DataFileDirectory, "Logs")
        System.Diagnostics.Process.Start(p)
    End Sub

    Private Sub ViewMatchFilesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewMatchFilesMenuItem.Click
        Dim p As New ProcessStartInfo
        p.FileName = "Explorer"
        p.Arguments = GlobalSettings.MatchFileDirectory
        System.Diagnostics.Process.Start(p)
    End Sub

    Private Sub InterchangeSeasonReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterchangeSeasonReportMenuItem.Click
        Try
            Interchange.SeasonTeamReportForm.Show()
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", ControlChars.NewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub InterchangePlayerReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterchangePlayerReportMenuItem.Click
        Try
            Interchange.SeasonPlayerReportForm.Show()
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", ControlChars.NewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub ImportMatchMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportMatchMenuItem.Click
        ImportMatch()
    End Sub

    Private Sub ImportLeagueMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportLeagueMenuItem.Click
        ImportLeague()
    End Sub

    Private Sub PlayerSettingsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayerSettingsMenuItem.Click
        PlayerSettingsForm.Show()
        Me.Close()
    End Sub

    Private Sub ListManagementMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListManagementMenuItem.Click
        ListManagementForm.Show()
        Me.Close()
    End Sub

    Private Sub UpdateMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMenuItem.Click
        ' CheckForUpdate is reached only when an Internet connection is detected; otherwise the
        ' user is told to check the network.
        If CheckForActiveInternet() Then
            CheckForUpdate(False)
        Else
            MessageBox.Show("Error: Unable to connect to the Internet. Please check your network settings and try again.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If

    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        AboutForm.ShowDialog()
    End Sub


    Private Sub AdminSettingsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminSettingsMenuItem.Click
        AdminForm.Show()
        Me.Close()
    End Sub

    Private Sub AdminCreateLicenseMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminCreateLicenseMenuItem.Click
        CreateLicenseForm.Show()
        Me.Close()
    End Sub

    Private Sub AdminCreateLeagueMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminCreateLeagueMenuItem.Click
        CreateLeagueForm.Show()
        Me.Close()
    End Sub

#Region " Opened From Another Program "
    ''' <summary>
    ''' Moves the match count label to the newly selected season.
    ''' </summary>
    Private Sub MatchTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchTabControl.SelectedIndexChanged
        UpdateMatchCountLabel()
    End Sub

    Private Sub FootyStatSettingsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FootyStatSettingsMenuItem.Click
        My.Forms.LanmeRel_FootyStat_SettingsForm.Show()
        Me.Close()
    End Sub

    Private Sub InterchangeSettingsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterchangeSettingsMenuItem.Click
        My.Forms.LanmeRel_Interchange_SettingsForm.Show()
        Me.Close()
    End Sub
#End Region

#Region " Licensing Menu Items "
    ''' <summary>
    ''' Imports a license file by binary-deserializing a Certificate into GlobalCertificate. The new
    ''' certificate replaces the current one as soon as deserialization succeeds, even if a later
    ''' step fails. Any failure shows a generic import error.
    ''' </summary>
    Private Sub LicenseImportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseImportMenuItem.Click
        With New OpenFileDialog
            .DefaultExt = My.Resources.DataFileExtension
            .Filter = String.Format("Data Files|*{0}", My.Resources.DataFileExtension)
            If .ShowDialog = DialogResult.OK Then
                Try
                    'Load file
                    Dim fStream As New FileStream(.FileName, FileMode.Open)
                    Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                    GlobalCertificate = CType(formatter.Deserialize(fStream), Certificate)
                    fStream.Close()

                    'Upgrade license information
                    'Future licenses will have the expiry date set in the license file
                    If GlobalCertificate.ExpiryDate = "" Then
                        GlobalCertificate.ExpiryDate = Format(DateAndTime.Now.AddDays(14), "dd/MM/yyyy")
                    End If

                    'Older licenses have the year set in the Certificate
                    'Older full licenses expire on 31/12/2014
                    If GlobalCertificate.ExpiryYear > 0 Then
                        If GlobalCertificate.TrialFlag Then
                            GlobalCertificate.ExpiryDate = Format(DateAndTime.Now.AddDays(14), "dd/MM/yyyy")
                        Else
                            GlobalCertificate.ExpiryDate = "31/12/2014"
                        End If
                        GlobalCertificate.ExpiryYear = 0
                    End If

                    'Activate license
                    If GlobalCertificate.ActivationRequiredFlag Then
                        If MessageBox.Show("This license file needs to be activated over the Internet." & ControlChars.NewLine & "Do you want to activate now?", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                            ' Activation runs only when the user chooses OK. Otherwise the
                            ' certificate is saved unactivated and the activate menu item stays
                            ' visible.
                            License.LicenseModule.Activate(GlobalCertificate.UniqueID)
                        End If
                    End If

                    'Save upgraded certificate file
                    SaveCertificate()

                    'Update UI
                    FootyStatSettingsMenuItem.Enabled = GlobalCertificate.TrialFlag Or GlobalCertificate.FootyStatType > 0
                    InterchangeSettingsMenuItem.Enabled = GlobalCertificate.TrialFlag Or GlobalCertificate.InterchangeType > 0
                    InterchangeSeasonReportMenuItem.Enabled = GlobalCertificate.InterchangeType > 1
                    InterchangePlayerReportMenuItem.Enabled = GlobalCertificate.InterchangeType > 1

                    'Exporting and connecting are not available for trials
                    ExportContextItem.Enabled = Not GlobalCertificate.TrialFlag
                    ConnectButton.Enabled = Not GlobalCertificate.TrialFlag And (GlobalCertificate.InterchangeType > 1 Or GlobalCertificate.FootyStatType > 1)
                    LicenseExportMenuItem.Visible = Not GlobalCertificate.TrialFlag

                    LicenseActivateMenuItem.Visible = GlobalCertificate.ActivationRequiredFlag And Not GlobalCertificate.ActivatedFlag
                    LicenseDeactivateMenuItem.Visible = GlobalCertificate.ActivationRequiredFlag And GlobalCertificate.ActivatedFlag

                    'Super Admin Menu
                    ViewMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag
                    AdminMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag Or GlobalCertificate.AdminFlag
                    AdminSettingsMenuItem.Visible = SuperAdminMode Or GlobalCertificate.SuperAdminFlag

                    'Update window title
                    Me.Text = String.Format("Match List{0}", GlobalCertificate.TitleExtension)

                    'Send confirmation email
                    Try
                        Dim mail As New MailItem
                        With mail
                            .Subject = "LanmeRel - License Updated"
                            .Body = GetMailBody(False)
                        End With
                        SendMail(mail, Nothing)
                    Catch ex As Exception
                    End Try

                    'Display message
                    Dim message1 As String
                    Dim message2 As String
                    message1 = "The license file was imported successfully." & ControlChars.NewLine
                    ' Full licenses list each product's license and, where that product's expiry
                    ' flag is set, the shared ExpiryDate. Trials show the expiry date and the days
                    ' remaining instead.
                    If Not GlobalCertificate.TrialFlag Then
                        message2 = String.Format("- FootyEdit: {1}{2}{0}- FootyStat: {3}{4}{0}- Interchange: {5}{6}", ControlChars.NewLine, _
                                                         GlobalCertificate.FootyEditLicense, _
                                                         If(GlobalCertificate.FootyEditExpiryFlag, " - Expires " & GlobalCertificate.ExpiryDate, ""), _
                                                         GlobalCertificate.FootyStatLicense, _
                                                         If(GlobalCertificate.FootyStatExpiryFlag, " - Expires " & GlobalCertificate.ExpiryDate, ""), _
                                                         GlobalCertificate.InterchangeLicense, _
                                                         If(GlobalCertificate.InterchangeExpiryFlag, " - Expires " & GlobalCertificate.ExpiryDate, ""))
                    Else
                        message2 = String.Format("Trial will be expire on {0} [{1} days].", GlobalCertificate.ExpiryDate, GlobalCertificate.Remaining)
                    End If

                    MessageBox.Show(message1 & message2, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Catch ex As Exception
                    MessageBox.Show("Error: Unable to import selected license.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            End If
        End With
    End Sub

    Private Sub LicenseExportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseExportMenuItem.Click
        'Check if user has a trial license. Can't export if trial.
        If GlobalCertificate.TrialFlag Then
            MessageBox.Show(String.Format("LanmeRel is currently not licensed.{0}To purchase a license, please contact support@sportsware.example.", ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        With New SaveFileDialog
            .Title = "LanmeRel"
            .FileName = "LanmeRel License"
            .DefaultExt = My.Resources.DataFileExtension
            .Filter = String.Format("Data Files|*{0}", My.Resources.DataFileExtension)
            If .ShowDialog = DialogResult.OK Then
                Try
                    SaveCertificate(Path.GetDirectoryName(.FileName), Path.GetFileName(.FileName))
                Catch ex As Exception
                    MessageBox.Show(String.Format("Error: Unable to export license.{0}{1}", ControlChars.NewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            End If
        End With
    End Sub

    Private Sub LicenseDetailsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseDetailsMenuItem.Click
        Dim licenseSummary As String
        ' For full licenses, each product with an expiry flag shows "Expired" or its expiry date,
        ' chosen by the shared ExpiredFlag, and the summary ends with the certificate's UniqueID.
        ' Trials show the expiry date and the days left.
        If Not GlobalCertificate.TrialFlag Then
            licenseSummary = String.Format("LanmeRel License Details:{0}" & _
                                           "- FootyEdit: {1}{2}{0}" & _
                                           "- FootyStat: {3}{4}{0}" & _
                                           "- Interchange: {5}{6}{0}" & _
                                           "{0}" & _
                                           "Code: {7}", ControlChars.NewLine, _
                                           GlobalCertificate.FootyEditLicense, _
                                           If(GlobalCertificate.FootyEditExpiryFlag, If(GlobalCertificate.ExpiredFlag, " - Expired", " - Expires " & GlobalCertificate.ExpiryDate), ""), _
                                           GlobalCertificate.FootyStatLicense, _
                                           If(GlobalCertificate.FootyStatExpiryFlag, If(GlobalCertificate.ExpiredFlag, " - Expired", " - Expires " & GlobalCertificate.ExpiryDate), ""), _
                                           GlobalCertificate.InterchangeLicense, _
                                           If(GlobalCertificate.InterchangeExpiryFlag, If(GlobalCertificate.ExpiredFlag, " - Expired", " - Expires " & GlobalCertificate.ExpiryDate), ""), _
                                           GlobalCertificate.UniqueID)
        Else
            licenseSummary = String.Format("LanmeRel Trial will be expire on {0} [{1} days].", GlobalCertificate.ExpiryDate, GlobalCertificate.Remaining)
        End If
        MessageBox.Show(licenseSummary, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub ExportLogsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportLogsMenuItem.Click
        ExportLogsForm.ShowDialog()
    End Sub

    Private Sub LicenseActivateMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseActivateMenuItem.Click
        ' After Activate, the two menu items and the window title are recomputed from the
        ' certificate, so they reflect whatever Activate changed.
        License.LicenseModule.Activate(GlobalCertificate.UniqueID)
        LicenseActivateMenuItem.Visible = GlobalCertificate.ActivationRequiredFlag And Not GlobalCertificate.ActivatedFlag
        LicenseDeactivateMenuItem.Visible = GlobalCertificate.ActivationRequiredFlag And GlobalCertificate.ActivatedFlag
        Me.Text = String.Format("Match List{0}", GlobalCertificate.TitleExtension)
    End Sub

    Private Sub LicenseDeactivateMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseDeactivateMenuItem.Click
        ' Asks first, with Cancel as the default button, then refreshes the same items and title
        ' as activation does.
        If MessageBox.Show("Are you sure you want to deactivate this computer?" & ControlChars.NewLine & "You will no longer be able to create new matches.", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            License.LicenseModule.Deactivate(GlobalCertificate.UniqueID)
            LicenseActivateMenuItem.Visible = GlobalCertificate.ActivationRequiredFlag And Not GlobalCertificate.ActivatedFlag
            LicenseDeactivateMenuItem.Visible = GlobalCertificate.ActivationRequiredFlag And GlobalCertificate.ActivatedFlag
            Me.Text = String.Format("Match List{0}", GlobalCertificate.TitleExtension)
        End If
    End Sub
#End Region

#End Region

#End Region
End Class

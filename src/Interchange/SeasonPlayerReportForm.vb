' Builds a printable season report for one player from saved league and match files. The load
' handler fills the year and league lists, picking a league fills the team list, and picking a
' team fills the player list along with a parallel ID list in the same order. CreateReport reads
' the match files for the chosen year, orders the matches, searches both sides of each match for
' the player's ID, and accumulates per-match rows and season totals. Those results, plus header
' objects built from the combobox text, are bound to the report viewer's binding sources before it
' is refreshed. Selections must be made in league, team, player order, because each handler
' rebuilds the list below it.
Imports System.IO
Imports FTLibrary

Namespace Interchange
Public Class SeasonPlayerReportForm
#Region "Form load"
    Private Sub SeasonPlayerReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set form properties
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Player Report{0}", GlobalCertificate.TitleExtension)

        'Add years to year combobox
        Dim thisYear As Integer = Now.Year
        ' Years are listed newest first, from the current year down to 2012 inclusive; in 2015
        ' this adds 2015, 2014, 2013 and 2012.
        Do Until thisYear < 2012
            YearComboBox.Items.Add(thisYear.ToString)
            thisYear = thisYear - 1
        Loop

        'Retrieve league files from directory
        Dim leagueDirectory_DirectoryInfo As DirectoryInfo = New DirectoryInfo(GlobalSettings.LeagueFileDirectory)
        ' Every file in the league directory is loaded by its file name, and only the league's
        ' Name is kept as the combobox entry.
        For Each leagueFile_FileInfo As FileInfo In leagueDirectory_DirectoryInfo.GetFiles
            Dim currentLeague As League = LoadLeague(leagueFile_FileInfo.Name)
            LeagueComboBox.Items.Add(currentLeague.Name)
        Next
    End Sub
#End Region

#Region "Menu"
    Private Sub PrintMenuItem_Click(sender As Object, e As EventArgs) Handles PrintMenuItem.Click
        MainReport.PrintDialog()
    End Sub

    Private Sub ExitMenuItem_Click(sender As Object, e As EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMenuItem.Click
        AboutForm.ShowDialog()
    End Sub
#End Region

#Region "League and team comboboxes"
    Private Sub LeagueComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LeagueComboBox.SelectedIndexChanged
        ' Placeholder texts are skipped so no league load is attempted for them; the team list is
        ' cleared before refilling so switching leagues does not mix teams.
        If LeagueComboBox.Text <> "" And LeagueComboBox.Text <> "No leagues available" Then
            TeamComboBox.Items.Clear()

            'Retrieve teams for selected league
            Dim selectedLeague As League = LoadLeague(LeagueComboBox.Text)
            For Each currentTeam As Team In selectedLeague.Teams
                TeamComboBox.Items.Add(currentTeam.Name)
            Next
        End If
    End Sub

    Private Sub TeamComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TeamComboBox.SelectedIndexChanged
        If TeamComboBox.Text <> "" And TeamComboBox.Text <> "Select league" And TeamComboBox.Text <> "No teams available" Then
            ' Both lists are cleared and refilled together, so an entry's index in PlayerComboBox
            ' is also the index of that player's ID in IDComboBox, which CreateReport relies on.
            PlayerComboBox.Items.Clear()
            IDComboBox.Items.Clear()

            'Retrieve players for selected team
            Dim selectedLeague As League = LoadLeague(LeagueComboBox.Text)
            ' Single requires exactly one team with the selected name in the reloaded league; none
            ' or several would throw.
            Dim selectedTeam As Team = (From team As Team In selectedLeague.Teams Where team.Name = TeamComboBox.Text Select team).Single
            ' Sorting before filling fixes the order that the name list and ID list share.
            selectedTeam.Players.Sort()
            For Each currentPlayer In selectedTeam.Players
                PlayerComboBox.Items.Add(String.Format("{0}, {1}", currentPlayer.LastName, currentPlayer.FirstName))
                IDComboBox.Items.Add(currentPlayer.ID)
            Next
        End If
    End Sub
#End Region

#Region "Create report"
    Private Sub CreateReport()
        'Validate report selection
        If YearComboBox.Text = "" Or LeagueComboBox.Text = "" Or LeagueComboBox.Text = "No leagues available" Or TeamComboBox.Text = "" Or TeamComboBox.Text = "No teams available" Or TeamComboBox.Text = "Select league" Or PlayerComboBox.Text = "" Or PlayerComboBox.Text = "No players available" Or PlayerComboBox.Text = "Select league" Or PlayerComboBox.Text = "Select team" Then
            MessageBox.Show("Please ensure a year, league, team and player is selected and try again.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Everything below runs inside one Try, so any failure shows one error message and is
        ' logged instead of producing a partial report; this includes a SelectedIndex of -1 when
        ' the player text was typed rather than picked.
        Try
            'Clear report
            MainReport.Clear()

            'Variables
            Dim playerId As Integer = IDComboBox.Items(PlayerComboBox.SelectedIndex)

            'Create season player report object
            Dim playerSeasonReport As FTReports.PlayerSeasonReport = New FTReports.PlayerSeasonReport
            Dim playerSeasonMatchReport As List(Of FTReports.PlayerSeasonMatchReport) = New List(Of FTReports.PlayerSeasonMatchReport)

            'Select matches for year
            Dim yearMatches As List(Of FTLibrary.Match) = New List(Of FTLibrary.Match)
            ' Match files are read from a subfolder of the match directory named after the
            ' selected year.
            Dim matchDirectory_DirectoryInfo As DirectoryInfo = New DirectoryInfo(System.IO.Path.Combine(GlobalSettings.MatchFileDirectory, YearComboBox.Text))
            For Each matchFile_FileInfo As FileInfo In matchDirectory_DirectoryInfo.GetFiles(String.Concat("*", My.Resources.MatchFileExtension))
                ' Each file has its own Try, so an unreadable match is reported, logged and
                ' skipped while the remaining files still load.
                Try
                    Dim currentMatch As FTLibrary.Match = LoadMatch(matchFile_FileInfo.FullName)
                    ' The match's own Year must also equal the selected year text, so a file for
                    ' another year placed in this folder is left out.
                    If currentMatch.Year = YearComboBox.Text Then yearMatches.Add(currentMatch)
                Catch ex As Exception
                    MessageBox.Show(String.Format("Error: Unable to load match.{0}{1}{0}{2}", vbNewLine, matchFile_FileInfo.FullName, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    ' Single match-load failures use log code 258, separate from 259 for a failed
                    ' report.
                    LogMessage(258, String.Format("{0}{1}{1}{2}", ex.Message, vbNewLine, matchFile_FileInfo.FullName))
                End Try
            Next

            'Sort matches
            Try
                ' The default comparison is tried first; if it throws, the Catch orders the list
                ' with a bubble sort on the numeric value of each match's Round.
                yearMatches.Sort()
            Catch ex As Exception
                Dim lastIndex As Long = yearMatches.Count - 1
                For i As Long = 0 To lastIndex - 1
                    ' After pass i the last i+1 entries are in place, so each pass stops earlier;
                    ' with 4 matches, pass 0 compares pairs 0-1, 1-2 and 2-3, pass 1 compares 0-1
                    ' and 1-2, and pass 2 compares only 0-1.
                    For j As Long = 0 To lastIndex - i - 1
                        If CRoundToValue(yearMatches.Item(j).Round) > CRoundToValue(yearMatches.Item(j + 1).Round) Then
                            Dim swapMatch As FTLibrary.Match = yearMatches.Item(j)
                            yearMatches.Item(j) = yearMatches.Item(j + 1)
                            yearMatches.Item(j + 1) = swapMatch
                        End If
                    Next
                Next
            End Try

            'Variables
            Dim totalGames As Integer = 0
            Dim totalRotations As Integer = 0
            ' Indexes 0 to 3 hold quarters 1 to 4; totalQuarterTime sums the player's time and
            ' quarterTime sums the full quarter lengths of the same matches.
            Dim totalQuarterTime(3) As Integer
            Dim quarterTime(3) As Integer
            ' Each highest and lowest player time is paired with that match's total MatchTime so
            ' it can be shown as a share of the match.
            Dim highestMatchTime As Integer = 0
            Dim highestMatchMatchTime As Integer = 0
            Dim lowestMatchTime As Integer = 0
            Dim lowestMatchMatchTime As Integer = 0
            Dim currentPlayer As FTLibrary.MatchPlayer

            'Loop through each match and get player data
            For Each currentMatch As FTLibrary.Match In yearMatches
                'Home team
                For Each currentPlayer In currentMatch.HomeTeam.Players
                    'Check ID
                    If currentPlayer.ID = playerId Then
                        'Create new report item for match
                        Dim currentMatchReport As FTReports.PlayerSeasonMatchReport = New FTReports.PlayerSeasonMatchReport
                        ' The player is on the home side here, so the opposition is the away team.
                        currentMatchReport.League = currentMatch.League
                        currentMatchReport.Round = currentMatch.Round
                        currentMatchReport.Opposition = currentMatch.AwayTeam.Name

                        'Season totals
                        totalGames += 1
                        totalRotations = totalRotations + currentPlayer.MatchRotations

                        'Add quarter data
                        For i As Integer = 1 To 4
                            currentMatchReport.QuarterTime(i) = currentPlayer.Quarter(i).Time
                            currentMatchReport.MatchQuarterTime(i) = currentMatch.Quarter(i).Time
                            totalQuarterTime(i - 1) = totalQuarterTime(i - 1) + currentPlayer.Quarter(i).Time
                            quarterTime(i - 1) = quarterTime(i - 1) + currentMatch.Quarter(i).Time
                        Next

                        'Calculate highest match time
                        If currentPlayer.MatchTime > highestMatchTime Then
                            ' Strict greater-than keeps the earliest match on a tie; if every
                            ' player time is 0, both values stay 0.
                            highestMatchTime = currentPlayer.MatchTime
                            highestMatchMatchTime = currentMatch.MatchTime
                        End If

                        'Calculate lowest match time
                        If currentPlayer.MatchTime < lowestMatchTime Or totalGames = 1 Then
                            ' totalGames has already been counted for this match, so the first
                            ' counted match always sets it.
                            lowestMatchTime = currentPlayer.MatchTime
                            lowestMatchMatchTime = currentMatch.MatchTime
                        End If

                        'Add to match list
                        playerSeasonMatchReport.Add(currentMatchReport)
                        ' Jumping to NextMatch skips the away-team scan once the player is found
                        ' at home, so a match is counted at most once even if the ID appears on
                        ' both sides.
                        GoTo NextMatch
                    End If
                Next

                'Away team
                For Each currentPlayer In currentMatch.AwayTeam.Players
                    'Check ID
                    If currentPlayer.ID = playerId Then
                        'Create new report item for match
                        Dim currentMatchReport As FTReports.PlayerSeasonMatchReport = New FTReports.PlayerSeasonMatchReport
                        currentMatchReport.League = currentMatch.League
                        currentMatchReport.Round = currentMatch.Round
                        ' On the away side the opposition is the home team.
                        currentMatchReport.Opposition = currentMatch.HomeTeam.Name

                        'Season totals
                        totalGames += 1
                        totalRotations = totalRotations + currentPlayer.MatchRotations

                        'Add quarter data
                        For i As Integer = 1 To 4
                            currentMatchReport.QuarterTime(i) = currentPlayer.Quarter(i).Time
                            currentMatchReport.MatchQuarterTime(i) = currentMatch.Quarter(i).Time
                            totalQuarterTime(i - 1) = totalQuarterTime(i - 1) + currentPlayer.Quarter(i).Time
                            quarterTime(i - 1) = quarterTime(i - 1) + currentMatch.Quarter(i).Time
                        Next

                        'Calculate highest match time
                        If currentPlayer.MatchTime > highestMatchTime Then
                            highestMatchTime = currentPlayer.MatchTime
                            highestMatchMatchTime = currentMatch.MatchTime
                        End If

                        'Calculate lowest match time
                        If currentPlayer.MatchTime < lowestMatchTime Or totalGames = 1 Then
                            lowestMatchTime = currentPlayer.MatchTime
                            lowestMatchMatchTime = currentMatch.MatchTime
                        End If

                        'Add to match list
                        playerSeasonMatchReport.Add(currentMatchReport)
                        ' Only the first matching away player is counted.
                        Exit For
                    End If
                Next
NextMatch:
            Next

            'Calculate totals
            playerSeasonReport.TotalGames = totalGames
            ' Rotations are shown with a per-game average rounded to two places; 7 rotations over
            ' 3 games gives "7 [Avg: 2.33]".
            playerSeasonReport.TotalRotations = String.Concat(CStr(totalRotations), " [Avg: ", CStr(Math.Round(totalRotations / totalGames, 2)), "]")
            ' Report quarters are indexed 1 to 4 while the local totals use 0 to 3.
            For i As Integer = 1 To 4
                playerSeasonReport.TotalQuarterTime(i) = totalQuarterTime(i - 1)
                playerSeasonReport.TotalMatchQuarterTime(i) = quarterTime(i - 1)
            Next
            ' Each extreme is formatted as minutes followed, in brackets, by its percentage of
            ' that match's total time.
            playerSeasonReport.HighestMatchTime = String.Concat(CalcMinutes(highestMatchTime, False), " [", CalcPercent(highestMatchTime, highestMatchMatchTime, True), "]")
            playerSeasonReport.LowestMatchTime = String.Concat(CalcMinutes(lowestMatchTime, False), " [", CalcPercent(lowestMatchTime, lowestMatchMatchTime, True), "]")

            'Set header data sources
            LogoHeaderBindingSource.DataSource = New FTReports.LogoHeader(TeamComboBox.Text)
            ' Header values come straight from the combobox text, so the displayed name is the
            ' "Last, First" form built when the team was chosen.
            PlayerHeaderBindingSource.DataSource = New FTReports.PlayerHeader() With {.Name = PlayerComboBox.Text, .Year = YearComboBox.Text}

            'Set player season data source
            PlayerSeasonReportBindingSource.DataSource = playerSeasonReport

            'Set player season match data source
            PlayerSeasonMatchReportBindingSource.DataSource = playerSeasonMatchReport

            'Create report
            MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            MainReport.LocalReport.DisplayName = "Player Report - LanmeRel"
            ' All binding sources are set before these refreshes so the viewer renders the new
            ' data.
            MainReport.Refresh()
            MainReport.LocalReport.Refresh()
        Catch ex As Exception
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            LogMessage(259, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every click rebuilds the report from the files, re-reading all match files for the selected
    ''' year.
    ''' </summary>
    Private Sub GenerateButton_Click(sender As Object, e As EventArgs) Handles GenerateButton.Click
        CreateReport()
    End Sub
#End Region

End Class
End Namespace

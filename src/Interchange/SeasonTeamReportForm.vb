' Builds a printable season report for one team in one league and year, using the ReportViewer
' control. On load, the form fills the year list and the league list from the league files.
' Choosing a league fills the team list. The Generate button then runs CreateReport. CreateReport
' loads every match file for the chosen year and keeps the team's league matches. It sorts them by
' round and builds a player list. It then makes two passes over the matches: the first adds up
' season totals and the second emits one row per match. Each pass covers the whole match and also
' each of the four quarters. The rows are bound to the form's binding sources, and the report is
' refreshed.
Imports Microsoft.Reporting.WinForms
Imports FTLibrary
Imports FTReports

Namespace Interchange
Public Class SeasonTeamReportForm

    'When the form loads, add certain text, icons and fill the year and league lists
    Private Sub SeasonReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = "Season Report" & GlobalCertificate.TitleExtension
        'The year combo box
        Dim year As Integer = Now.Year
        ' Years are added from the current year down to the fixed earliest year, inclusive, so the
        ' newest year is at the top of the list.
        While year >= 2012
            YearComboBox.Items.Add(year.ToString)
            year -= 1
        End While
        ' Each file in the league directory is loaded by its file name. A league with reserves
        ' gets two entries, one ending in " Reserves" and one in " Seniors". The full entry text,
        ' suffix included, is what later gets passed to LoadLeague and compared against each
        ' match's League value.
        Dim leaguedirectory As New IO.DirectoryInfo(GlobalSettings.LeagueFileDirectory)
        Dim file As IO.FileInfo
        Dim currentLeague As League
        For Each file In leaguedirectory.GetFiles
            currentLeague = LoadLeague(file.Name)
            If currentLeague.HasReserves = True Then
                LeagueComboBox.Items.Add(currentLeague.Name & " Reserves")
                LeagueComboBox.Items.Add(currentLeague.Name & " Seniors")
            Else
                LeagueComboBox.Items.Add(currentLeague.Name)
            End If

        Next
    End Sub


    Public Sub CreateReport()
        ' Only used as the starting index of the fallback sort. It is never assigned, so it keeps
        ' its default of 0 and the fallback passes start at the first match.
        Dim lastmatch As Long
        'First, do checks to ensure that something valid is selected:
        ' year
        ' league
        ' team
        If YearComboBox.Text = "" Or LeagueComboBox.Text = "" Or TeamComboBox.Text = "" _
         Or TeamComboBox.Text = "Select league" Then
            MessageBox.Show("Please ensure a year, league and team is selected and try again.", _
                            My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Any exception from here to the end of report building is caught below, shown to the user
        ' and logged with code 261.
        Try
            'First, clear the report.
            MainReport.Clear()

            'We gather all of the normal match info.
            Dim PlayerReports As New List(Of SeasonPlayerReport)
            Dim MatchReports As New List(Of SeasonMatchReport)
            Dim MatchReports1 As New List(Of SeasonQ1Report)
            Dim MatchReports2 As New List(Of SeasonQ2Report)
            Dim MatchReports3 As New List(Of SeasonQ3Report)
            Dim MatchReports4 As New List(Of SeasonQ4Report)
            ' Match files are read from a subfolder of the match directory named after the chosen
            ' year. A missing folder makes GetFiles throw, which the outer handler reports.
            Dim matchyear As New IO.DirectoryInfo(IO.Path.Combine(GlobalSettings.MatchFileDirectory, YearComboBox.Text))
            Dim matchfile As IO.FileInfo
            'we go through every single match file for the season and only match
            'up info that has the team we want.
            Dim matchlist As New List(Of Match)
            Dim currentMatch As Match
            'The Totals
            For Each matchfile In matchyear.GetFiles("*" & My.Resources.MatchFileExtension)
                ' Each file has its own handler, so one unreadable match is shown and logged with
                ' code 260, and the loop carries on with the rest of the season.
                Try
                    currentMatch = LoadMatch(matchfile.FullName)
                    ' A match is kept only if it meets all of these: same year and league text,
                    ' not a practice match, not a cup match, and the chosen team is home or away.
                    If currentMatch.Year = YearComboBox.Text And currentMatch.League = LeagueComboBox.Text And _
                        currentMatch.PracticeMatch = False And currentMatch.NABCup = False And _
                        (currentMatch.HomeTeam.Name = TeamComboBox.Text Or currentMatch.AwayTeam.Name = TeamComboBox.Text) Then
                        matchlist.Add(currentMatch)
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error: Unable to load match." & vbNewLine &
                                    matchfile.FullName & vbNewLine &
                                    ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    LogMessage(260, ex.Message & vbNewLine & vbNewLine &
                               matchfile.FullName)
                End Try
            Next
            'Use the rounds as a guide for sorting the list in ascending order
            Try
                ' List.Sort uses Match's own default ordering and throws if that ordering can't be
                ' used. In that case the catch block falls back to a bubble sort on the numeric
                ' round value.
                matchlist.Sort()
            Catch ex As Exception
                Dim u As Long
                Dim x As Long
                ' Each outer pass pushes the largest remaining round to the end. The inner bound
                ' therefore shrinks by one per pass. Example: rounds 3,1,2 become 1,2,3 after the
                ' first pass.
                For u = lastmatch To matchlist.Count - 1 - 1
                    For x = lastmatch To matchlist.Count - 1 - u - 1
                        If CRoundToValue(matchlist(x).Round) > CRoundToValue(matchlist(x + 1).Round) Then
                            Dim temp As Match = matchlist(x)
                            matchlist(x) = matchlist(x + 1)
                            matchlist(x + 1) = temp
                        End If
                    Next
                Next
            End Try
            'For this report, we make a list of players.
            Dim playerlist As New List(Of Player)
            For Each currentMatch In matchlist
                ' The team is treated as Away only when the away name matches; otherwise it is
                ' Home. The match filter has already guaranteed that one of the two names matches.
                Dim homeaway As String = "Home"
                If currentMatch.AwayTeam.Name = TeamComboBox.Text Then
                    homeaway = "Away"
                End If
                ' A player is added the first time his ID appears in any match, so each ID appears
                ' once however many matches he played. Name fields come from that first
                ' appearance.
                For Each currentPlayer As MatchPlayer In currentMatch.Team(homeaway).Players
                    'Create a new list player, once however many of the matches he played
                    If Not playerlist.Exists(Function(listed) listed.ID = currentPlayer.ID) Then playerlist.Add(New Player With {.ID = currentPlayer.ID, .LastName = currentPlayer.LastName, _
                                                    .FirstName = currentPlayer.FirstName})
                Next
            Next
            'Sort the PlayerList in alphabetical order
            Try
                ' If sorting throws, the empty handler leaves the players in first-appearance
                ' order and the report still builds.
                playerlist.Sort()
            Catch ex As Exception

            End Try
            'Analyse each player - see if they have appeared in each round. If so,
            'find the info for that round:
            Dim p As Integer
            For p = 0 To playerlist.Count - 1
                ' These four totals are reset for each player. playedQuarters goes up once per
                ' match in which the player counts as having played, not once per quarter.
                Dim playedTime As Integer = 0
                Dim playedQuarters As Integer = 0
                Dim totalRotations As Integer = 0
                Dim totalTime As Integer = 0
                For Each currentMatch In matchlist
                    Dim homeaway As String = "Home"
                    If currentMatch.AwayTeam.Name = TeamComboBox.Text Then
                        homeaway = "Away"
                    End If
                    For Each currentPlayer As MatchPlayer In currentMatch.Team(homeaway).Players
                        If currentPlayer.ID = playerlist(p).ID Then
                            ' Only statuses that rank at or below Assessing add to the player's
                            ' averages. A match with any other status still gets a report row
                            ' below.
                            If currentPlayer.InjuryStatus <= MatchPlayerInjuryStatus.Assessing Then
                                ' playedTime adds up the full length of each counted match.
                                ' totalTime adds up the player's own time in that match, so their
                                ' ratio is the share of available time he was on.
                                playedTime += currentMatch.MatchTime
                                playedQuarters += 1
                                totalRotations += currentPlayer.MatchRotations
                                totalTime += currentPlayer.MatchTime
                            End If
                            PlayerReports.Add(New SeasonPlayerReport(currentPlayer, currentMatch))
                            ' Jumps past the placeholder below, so a match where the player was
                            ' found gets exactly one row.
                            GoTo Continue1
                        End If
                    Next
                    ' Only the first player in the sorted list gets a placeholder row, built from
                    ' the round alone, for each match he did not appear in. His rows therefore
                    ' cover every round in the season list, while other players get no row for
                    ' matches they missed.
                    If p = 0 Then
                        PlayerReports.Add(New SeasonPlayerReport(playerlist(p), currentMatch.Round))
                    End If
Continue1:
                Next
                ' Each player ends with two summary rows highlighted in LemonChiffon: "Av%" and
                ' "AvR". Av% is worked out by CalcPercent from his time and the available time.
                PlayerReports.Add(New SeasonPlayerReport(playerlist(p), "Av%") With {.BackColour = "LemonChiffon", _
                                                         .Percentage = CalcPercent(totalTime, playedTime, False) _
                                  })
                ' AvR is average rotations per counted match, rounded to 2 places, and 0 when he
                ' never counted. Example: 7 rotations over 3 matches gives 2.33.
                PlayerReports.Add(New SeasonPlayerReport(playerlist(p), "AvR") With {.BackColour = "LemonChiffon", _
                                                         .Percentage = If(playedQuarters = 0, 0, Math.Round(totalRotations / playedQuarters, 2)) _
                                  })
            Next
            'The Match Totals (for each quarter)
            Dim rtime(0 To 3) As Integer
            ' Index 0 to 3 holds quarters 1 to 4. These season sums must be complete before the
            ' second pass, because every quarter row carries the same season-wide averages and
            ' totals.
            Dim rrotations(0 To 3) As Integer
            Dim rspeed(0 To 3) As Decimal
            Dim rscore(0 To 3) As Integer
            'To add to later SeasonQuarterReport:
            Dim rTotalWins(0 To 3) As Integer
            Dim rTotalDraws(0 To 3) As Integer
            Dim rTotalLosses(0 To 3) As Integer
            ' These are the whole-match counterparts of the quarter arrays, summed over all
            ' matches in the first pass.
            Dim time As Integer = 0
            Dim rotations As Integer = 0
            Dim speed As Decimal = 0
            Dim score As Integer = 0
            Dim wins As Integer = 0
            Dim draws As Integer = 0
            Dim defeats As Integer = 0
            'Go through every match, calculate the sums for a singular report:
            For Each currentMatch In matchlist
                'First, look to see if the selected team is the home or the away team.
                Dim homeaway As String = ""
                Dim awayhome As String
                If currentMatch.HomeTeam.Name = TeamComboBox.Text Then
                    homeaway = "Home"
                    awayhome = "Away"
                Else
                    homeaway = "Away"
                    awayhome = "Home"
                End If
                time += currentMatch.MatchTime
                rotations += currentMatch.Team(homeaway).MatchRotations
                speed += currentMatch.Team(homeaway).MatchRotationSpeed
                ' Score adds up goal difference from the team's side: its score minus the
                ' opponent's. A season of +5 and -2 gives 3.
                score += (currentMatch.Team(homeaway).MatchScore - currentMatch.Team(awayhome).MatchScore)
                ' MatchResult is matched against the two team names. Any value that matches
                ' neither, such as a draw marker, counts as a draw.
                Select Case currentMatch.MatchResult
                    Case currentMatch.Team(homeaway).Name
                        wins += 1
                    Case currentMatch.Team(awayhome).Name
                        defeats += 1
                    Case Else
                        draws += 1
                End Select
                Dim q As Integer
                ' Quarters are addressed 1 to 4 on the match objects and stored at q - 1 in the
                ' arrays.
                For q = 1 To 4
                    rtime(q - 1) += currentMatch.Quarter(q).Time
                    rrotations(q - 1) += currentMatch.Team(homeaway).Quarter(q).Rotations
                    rspeed(q - 1) += currentMatch.Team(homeaway).Quarter(q).RotationSpeed
                    rscore(q - 1) += currentMatch.Team(homeaway).Quarter(q).Score - currentMatch.Team(awayhome).Quarter(q).Score
                    ' Quarter results are tallied the same way as the match result: a win or loss
                    ' only when the value equals a team name, otherwise a draw.
                    Select Case currentMatch.QuarterResult(q)
                        Case currentMatch.Team(homeaway).Name
                            rTotalWins(q - 1) += 1
                        Case currentMatch.Team(awayhome).Name
                            rTotalLosses(q - 1) += 1
                        Case Else
                            rTotalDraws(q - 1) += 1
                    End Select
                Next
            Next
            'Now with info collected, iterate through the list again and build
            'up information:
            For Each currentMatch In matchlist
                'First, look to see if the selected team is the home or the away team.
                Dim homeaway As String = ""
                Dim awayhome As String
                If currentMatch.HomeTeam.Name = TeamComboBox.Text Then
                    homeaway = "Home"
                    awayhome = "Away"
                Else
                    homeaway = "Away"
                    awayhome = "Home"
                End If
                ' Averages divide by matchlist.Count, which is never zero here because this loop
                ' only runs when matches exist. Rotations round to 2 places, time to 0 and speed
                ' to 1, using Math.Round's default round-half-to-even: a mean time of 6.5 shows as
                ' 6. ResultTotal reads wins-draws-defeats, such as 5-1-2.
                MatchReports.Add(New SeasonMatchReport With {.Team = currentMatch.Team(homeaway).Name, _
                                                             .Opposition = currentMatch.Team(awayhome).Name, _
                                                             .RoundNumber = currentMatch.Round, _
                                                             .Rotations = currentMatch.Team(homeaway).MatchRotations, _
                                                             .RotationsAverage = Math.Round(rotations / matchlist.Count, 2), _
                                                             .Time = CStr(currentMatch.MatchTime), _
                                                             .TimeAverage = CStr(Math.Round(time / matchlist.Count, 0)), _
                                                             .Speed = currentMatch.Team(homeaway).MatchRotationSpeed.ToString, _
                                                             .SpeedAverage = Math.Round((speed / matchlist.Count), 1).ToString, _
                                                             .Result = currentMatch.MatchResult, _
                                                             .ResultTotal = wins & "-" & draws & "-" & defeats, _
                                                             .Score = currentMatch.Team(homeaway).MatchScore - currentMatch.Team(awayhome).MatchScore, _
                                                             .ScoreTotal = score _
                                  })
                ' The quarter rows mirror the match row. They use quarter 1 values and the index 0
                ' season sums, and the result is the quarter result, not the match result.
                MatchReports1.Add(New SeasonQ1Report With {.Team = currentMatch.Team(homeaway).Name, _
                                                             .Opposition = currentMatch.Team(awayhome).Name, _
                                                             .RoundNumber = currentMatch.Round, _
                                                             .Rotations = currentMatch.Team(homeaway).Quarter(1).Rotations, _
                                                             .RotationsAverage = Math.Round(rrotations(0) / matchlist.Count, 2), _
                                                             .Time = CStr(currentMatch.Quarter(1).Time), _
                                                             .TimeAverage = CStr(Math.Round(rtime(0) / matchlist.Count, 0)), _
                                                             .Speed = currentMatch.Team(homeaway).Quarter(1).RotationSpeed.ToString, _
                                                             .SpeedAverage = Math.Round((rspeed(0) / matchlist.Count), 1).ToString, _
                                                             .Result = currentMatch.QuarterResult(1), _
                                                             .ResultTotal = rTotalWins(0) & "-" & rTotalDraws(0) & "-" & rTotalLosses(0), _
                                                             .Score = currentMatch.Team(homeaway).Quarter(1).Score - currentMatch.Team(awayhome).Quarter(1).Score, _
                                                             .ScoreTotal = rscore(0) _
                                  })
                ' Same layout as the quarter 1 row, using quarter 2 and index 1.
                MatchReports2.Add(New SeasonQ2Report With {.Team = currentMatch.Team(homeaway).Name, _
                                                             .Opposition = currentMatch.Team(awayhome).Name, _
                                                             .RoundNumber = currentMatch.Round, _
                                                             .Rotations = currentMatch.Team(homeaway).Quarter(2).Rotations, _
                                                             .RotationsAverage = Math.Round(rrotations(1) / matchlist.Count, 2), _
                                                             .Time = CStr(currentMatch.Quarter(2).Time), _
                                                             .TimeAverage = CStr(Math.Round(rtime(1) / matchlist.Count, 0)), _
                                                             .Speed = currentMatch.Team(homeaway).Quarter(2).RotationSpeed.ToString, _
                                                             .SpeedAverage = Math.Round((rspeed(1) / matchlist.Count), 1).ToString, _
                                                             .Result = currentMatch.QuarterResult(2), _
                                                             .ResultTotal = rTotalWins(1) & "-" & rTotalDraws(1) & "-" & rTotalLosses(1), _
                                                             .Score = currentMatch.Team(homeaway).Quarter(2).Score - currentMatch.Team(awayhome).Quarter(2).Score, _
                                                             .ScoreTotal = rscore(1) _
                                  })
                ' Same layout as the quarter 1 row, using quarter 3 and index 2.
                MatchReports3.Add(New SeasonQ3Report With {.Team = currentMatch.Team(homeaway).Name, _
                                                             .Opposition = currentMatch.Team(awayhome).Name, _
                                                             .RoundNumber = currentMatch.Round, _
                                                             .Rotations = currentMatch.Team(homeaway).Quarter(3).Rotations, _
                                                             .RotationsAverage = Math.Round(rrotations(2) / matchlist.Count, 2), _
                                                             .Time = CStr(currentMatch.Quarter(3).Time), _
                                                             .TimeAverage = CStr(Math.Round(rtime(2) / matchlist.Count, 0)), _
                                                             .Speed = currentMatch.Team(homeaway).Quarter(3).RotationSpeed.ToString, _
                                                             .SpeedAverage = Math.Round((rspeed(2) / matchlist.Count), 1).ToString, _
                                                             .Result = currentMatch.QuarterResult(3), _
                                                             .ResultTotal = rTotalWins(2) & "-" & rTotalDraws(2) & "-" & rTotalLosses(2), _
                                                             .Score = currentMatch.Team(homeaway).Quarter(3).Score - currentMatch.Team(awayhome).Quarter(3).Score, _
                                                             .ScoreTotal = rscore(2) _
                                  })
                ' Same layout as the quarter 1 row, using quarter 4 and index 3.
                MatchReports4.Add(New SeasonQ4Report With {.Team = currentMatch.Team(homeaway).Name, _
                                                             .Opposition = currentMatch.Team(awayhome).Name, _
                                                             .RoundNumber = currentMatch.Round, _
                                                             .Rotations = currentMatch.Team(homeaway).Quarter(4).Rotations, _
                                                             .RotationsAverage = Math.Round(rrotations(3) / matchlist.Count, 2), _
                                                             .Time = CStr(currentMatch.Quarter(4).Time), _
                                                             .TimeAverage = CStr(Math.Round(rtime(3) / matchlist.Count, 0)), _
                                                             .Speed = currentMatch.Team(homeaway).Quarter(4).RotationSpeed.ToString, _
                                                             .SpeedAverage = Math.Round((rspeed(3) / matchlist.Count), 1).ToString, _
                                                             .Result = currentMatch.QuarterResult(4), _
                                                             .ResultTotal = rTotalWins(3) & "-" & rTotalDraws(3) & "-" & rTotalLosses(3), _
                                                             .Score = currentMatch.Team(homeaway).Quarter(4).Score - currentMatch.Team(awayhome).Quarter(4).Score, _
                                                             .ScoreTotal = rscore(3) _
                                  })
            Next
            ' The two header sources each hold a single object. The league heading combines the
            ' league entry with the year in brackets.
            LogoHeaderBindingSource.DataSource = New LogoHeader(TeamComboBox.Text)
            TeamHeaderBindingSource.DataSource = New TeamHeader With {.League = LeagueComboBox.Text &
                                                                              " [" & YearComboBox.Text & "]", _
                                                                      .Team = TeamComboBox.Text _
                                                                     }

            ' The report reads its datasets through these binding sources, so the lists must be
            ' assigned before the refresh below.
            SeasonPlayerReportBindingSource.DataSource = PlayerReports
            SeasonMatchReportBindingSource.DataSource = MatchReports
            SeasonQ1ReportBindingSource.DataSource = MatchReports1
            SeasonQ2ReportBindingSource.DataSource = MatchReports2
            SeasonQ3ReportBindingSource.DataSource = MatchReports3
            SeasonQ4ReportBindingSource.DataSource = MatchReports4

            ' Print layout shows the report paginated as it will print. The display name is the
            ' title the viewer uses for the report.
            MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            MainReport.LocalReport.DisplayName = "Season Report - LanmeRel"
            MainReport.Refresh()

            'Update the report
            MainReport.LocalReport.Refresh()
        Catch ex As Exception
            ' A failure here leaves whatever state the viewer reached after Clear. The message
            ' includes the exception text, and code 261 is logged.
            MessageBox.Show("Error: Unable to generate report." & vbNewLine &
                            ex.Message, My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            LogMessage(261, ex.Message)
        End Try
    End Sub

    'Displays an about box from a click of the menu
    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        ' Shown modally, so the report form waits until the about box is closed.
        AboutForm.ShowDialog()
    End Sub

    'Opens the print dialog for the report when selected from the main menu bar
    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        ' Opens the viewer's own print dialog for the report currently rendered, so it prints
        ' whatever the last CreateReport produced.
        MainReport.PrintDialog()
    End Sub

    'Closes when selected from the main menu
    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    'Populates the teambox with the teams of the league selected
    Private Sub LeagueComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeagueComboBox.SelectedIndexChanged
        ' Skips the empty selection and the "No leagues available" placeholder. The team list is
        ' cleared only when a real league is chosen.
        If LeagueComboBox.Text <> "" And LeagueComboBox.Text <> "No leagues available" Then
            TeamComboBox.Items.Clear()
            ' The selected text, including any " Reserves" or " Seniors" suffix, is passed to
            ' LoadLeague as the league name.
            Dim currentLeague As League = LoadLeague(LeagueComboBox.Text)
            Dim currentTeam As Team
            For Each currentTeam In currentLeague.Teams
                ' A Reserves entry lists only teams that have reserves. Seniors and single-grade
                ' entries list every team.
                If LeagueComboBox.Text.Contains("Reserves") Then
                    If currentTeam.HasReserves = True Then
                        TeamComboBox.Items.Add(currentTeam.Name)
                    End If
                Else
                    TeamComboBox.Items.Add(currentTeam.Name)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' All validation and building happen in CreateReport, which is public and can also be called
    ''' without the button.
    ''' </summary>
    Private Sub GenerateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateButton.Click
        CreateReport()
    End Sub
End Class
End Namespace

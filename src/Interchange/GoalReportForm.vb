Namespace Interchange
Public Class GoalReportForm

    Private Sub GoalReportForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '=== Set up the form banner ===
        Icon = My.Resources.LanmeRelIcon
        Text = String.Format("Goal Report{0}", GlobalCertificate.TitleExtension())

        '=== And produce the report ===
        CreateReport()

    End Sub  'GoalReportForm_Load

    '============
    ' PUBLIC / WRITE Property: teamType
    '------------------------------------
    ' Purpose:	- Sets the private variable which holds the team type ("Home" or "Away") for which we are to print summary goal and goal list reports
    '--------------------------------------------------------------------------------------------------------
    Private _teamType As String
    ''' <summary>
    ''' Must be set before the form loads, because Load calls CreateReport straight away. The value
    ''' is compared exactly against "Home" and "Away".
    ''' </summary>
    Public WriteOnly Property TeamType() As String
        Set(ByVal Value As String)
            _teamType = Value
        End Set
    End Property

    '============
    ' PUBLIC Method: CreateReport
    '----------------------------
    ' Purpose:	- Creates the team summary goal summary & goal list reports required in order to produce a printed version.  This method
    '			  expects the team type identifier to have already been set in the calling routine
    '--------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub CreateReport()

        '=== Declare variables ===
        Dim goalSummary As List(Of FTReports.GoalSummaryReport)
        Dim goalList As List(Of FTReports.GoalListReport)
        Dim goalListEntry As FTReports.GoalListReport
        Dim matchGoal As FTLibrary.MatchTeamGoal
        Dim matchPlayer As FTLibrary.MatchPlayer
        Dim matchPlayerExtended As FTLibrary.MatchPlayerExtended
        Dim benchPlayers As List(Of FTLibrary.MatchPlayerExtended)
        Dim goalPlayers As List(Of FTLibrary.MatchPlayerExtended)

        ' Any failure leaves the binding sources as they were, so the viewer shows no new data.
        ' The failure is logged and the user is told the report could not be produced.
        Try

            '=== Spin through roster players and generate goal summary report ===
            goalSummary = New List(Of FTReports.GoalSummaryReport)

            ' Adds one summary row for every roster player, whether or not that player took part
            ' in any goal.
            For Each matchPlayer In GlobalMatch.Team(_teamType).Players
                goalSummary.Add(New FTReports.GoalSummaryReport(matchPlayer, GlobalMatch, _teamType))
            Next

            '=== Spin through each quarter of goal list and print a goal listing for each goal ===
            goalList = New List(Of FTReports.GoalListReport)

            Dim i, j As Integer
            Dim teamName As String

            ' Quarters are fixed at 1 to 4 and indexed from 1.
            For i = 1 To 4

                For Each matchGoal In GlobalMatch.Team(_teamType).Quarter(i).GoalList

                    '=== Create lists to track which players were on court and which were on the bench for the current goal ===
                    goalPlayers = New List(Of FTLibrary.MatchPlayerExtended)
                    benchPlayers = New List(Of FTLibrary.MatchPlayerExtended)

                    '=== For the current goal, seperate players who were ON COURT from those who were ON THE BENCH ===
                    For Each matchPlayerExtended In matchGoal.Players

                        If matchPlayerExtended.Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then
                            goalPlayers.Add(matchPlayerExtended)
                        Else
                            benchPlayers.Add(matchPlayerExtended)
                        End If

                    Next

                    '=== At least as many on court players as bench players ===
                    If goalPlayers.Count >= benchPlayers.Count Then

                        For j = 0 To goalPlayers.Count - 1

                            teamName = GlobalMatch.HomeTeam.Name
                            ' And binds tighter than Or, so this reads (Home and not GoalFor) or
                            ' (Away and GoalFor). The Team column therefore names the side that
                            ' scored. Any team type other than "Home" or "Away" always shows the
                            ' home name.
                            If _teamType = "Home" And matchGoal.GoalFor = False Or _teamType = "Away" And matchGoal.GoalFor = True Then teamName = GlobalMatch.AwayTeam.Name

                            '=== Report on which goal in the quarter this is, who scored the goal and which players were on court for the circle pass ===
                            goalListEntry = New FTReports.GoalListReport()
                            With goalListEntry
                                .Quarter = CStr(i)
                                .Time = CalcMinutes(matchGoal.QuarterTime, False)
                                .Team = teamName
                                ' The player is looked up by MatchID in the reported team's
                                ' roster, so a goal player missing from that roster fails the
                                ' whole report.
                                .FieldName = GlobalMatch.Team(_teamType).Players.Item(goalPlayers.Item(j).MatchID).FullName(GlobalSettings.PlayerNameDisplayMode, True)
                                ' Takes the text between " [" and "]" in the colour's string form,
                                ' so "Color [Red]" gives "Red". A string without " [" throws here,
                                ' and the whole report is abandoned to the log.
                                .FieldBackColour = Split(Split(goalPlayers.Item(j).RotationColour.ToString, " [")(1), "]")(0)
                            End With

                            '=== If there were bench players involved in the goal, report on them too ===
                            With goalListEntry

                                ' Only the first row of a goal carries quarter, time and team, so
                                ' the later rows read as part of the same goal.
                                If j > 0 Then
                                    .Quarter = ""
                                    .Time = ""
                                    .Team = ""
                                End If

                                If benchPlayers.Count - 1 >= j Then
                                    .BenchName = GlobalMatch.Team(_teamType).Players.Item(benchPlayers.Item(j).MatchID).FullName(GlobalSettings.PlayerNameDisplayMode, True)
                                    .BenchBackColour = Split(Split(benchPlayers.Item(j).RotationColour.ToString, " [")(1), "]")(0)
                                End If

                                '=== Mark the last line of the goal ===
                                If j = goalPlayers.Count - 1 Then
                                    .BorderStyle = "Solid"
                                End If

                            End With

                            goalList.Add(goalListEntry)

                        Next  'j

                    '=== More bench players than on court players ===
                    Else

                        For j = 0 To benchPlayers.Count - 1

                            teamName = GlobalMatch.HomeTeam.Name
                            If _teamType = "Home" And matchGoal.GoalFor = False Or _teamType = "Away" And matchGoal.GoalFor = True Then teamName = GlobalMatch.AwayTeam.Name

                            '=== Report on which goal in the quarter this is, who scored the goal and which players were on court for the circle pass ===
                            goalListEntry = New FTReports.GoalListReport()
                            With goalListEntry
                                .Quarter = CStr(i)
                                .Time = CalcMinutes(matchGoal.QuarterTime, False)
                                .Team = teamName
                                ' On-court names run out before bench names in this branch, so the
                                ' later rows leave the field columns empty.
                                If goalPlayers.Count - 1 >= j Then
                                    .FieldName = GlobalMatch.Team(_teamType).Players.Item(goalPlayers.Item(j).MatchID).FullName(GlobalSettings.PlayerNameDisplayMode, True)
                                    .FieldBackColour = Split(Split(goalPlayers.Item(j).RotationColour.ToString, " [")(1), "]")(0)
                                End If
                            End With

                            '=== If there were bench players involved in the goal, report on them too ===
                            With goalListEntry

                                If j > 0 Then
                                    .Quarter = ""
                                    .Time = ""
                                    .Team = ""
                                End If

                                If benchPlayers.Count - 1 >= j Then
                                    .BenchName = GlobalMatch.Team(_teamType).Players.Item(benchPlayers.Item(j).MatchID).FullName(GlobalSettings.PlayerNameDisplayMode, True)
                                    .BenchBackColour = Split(Split(benchPlayers.Item(j).RotationColour.ToString, " [")(1), "]")(0)
                                End If

                                '=== Mark the last line of the goal ===
                                If j = benchPlayers.Count - 1 Then
                                    .BorderStyle = "Solid"
                                End If

                            End With

                            goalList.Add(goalListEntry)

                        Next  'j

                    End If

                Next

            Next  'i

            '=== Feed the structures containing report data to the underlying report and display it (Refresh statement required before any changes appear to report) ===
            LogoHeaderBindingSource.DataSource = New FTReports.LogoHeader(GlobalMatch.Team(_teamType).Name)
            ' Both header sources hold a single object, not a list.
            MatchHeaderBindingSource.DataSource = New FTReports.MatchHeader(GlobalMatch)
            GoalSummaryReportBindingSource.DataSource = goalSummary
            GoalListReportBindingSource.DataSource = goalList
            '=== Sets the display mode for the ReportViewer to print layout ===
            MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            '=== Sets the display name for the local report ===
            MainReport.LocalReport.DisplayName = "Goal Report - LanmeRel"
            MainReport.RefreshReport()

        Catch ex As Exception
            ' Only the exception message is kept, so the stack trace and exception type are lost.
            LogMessage(251, ex.Message)
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub  'CreateReport

    '============
    ' PRIVATE Method: PrintMenuItem_Click
    '------------------------------------
    ' Purpose:	- If the Print menu item is selected, this method will print the team goal summary & goal list reports.
    '--------------------------------------------------------------------------------------------------------------------
    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click

        ' Printing uses whatever the viewer last rendered, so it reflects the last successful
        ' CreateReport.
        MainReport.PrintDialog()

    End Sub  'PrintMenuItem_Click

    '============
    ' PRIVATE Method: ExitMenuItem_Click
    '-----------------------------------
    ' Purpose:	- If the Exit menu item is selected, this method will close down the goal report form.
    '-----------------------------------------------------------------------------------------------
    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click

        Close()

    End Sub  'ExitMenuItem_Click

    '=============
    ' PRIVATE Method: AboutMenuItem_Click
    '------------------------------------
    ' Purpose:	- If the About menu item is selected, this method will display the about dialog box.
    '--------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click

        AboutForm.ShowDialog()

    End Sub  'AboutMenuItem_Click

End Class  'GoalReportForm
End Namespace

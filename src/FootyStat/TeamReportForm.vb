' Turns the home or away list view on the shared main form into a printable team report in a
' report viewer. The caller sets TeamType to "Home" or "Away" before the form loads, because Load
' builds the report right away. CreateReport reads the chosen list view one column at a time. Each
' player row becomes one report record for that column, and the last two rows become team records.
' The header objects and the record list are then bound to the viewer's binding sources. Menu
' items close the form, print, or show the about dialog.
Namespace FootyStat
Public Class TeamReportForm

    Private _teamType As String

    ''' <summary>
    ''' Write-only, so the team key is set from outside and only read here. A value other than
    ''' "Home" or "Away" matches no Case, which leaves the record list empty.
    ''' </summary>
    Public WriteOnly Property TeamType() As String
        Set(value As String)
            _teamType = value
        End Set
    End Property

    Private Sub TeamReportForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        ' The title suffix comes from GlobalCertificate.TitleExtension.
        Me.Text = String.Format("Team Report{0}", GlobalCertificate.TitleExtension())
        CreateReport()
    End Sub

    Public Sub CreateReport()

        Try
            ' Clearing first means a second call starts from an empty viewer rather than one
            ' showing the previous report.
            MainReport.Clear()

            Dim collection As New List(Of FTReports.FootyStat.HomeMatchReport)

            Select Case _teamType

                Case "Home"

                    ' The loop starts at column index 2, so columns 0 and 1 never produce report
                    ' records.
                    For columnCounter As Integer = 2 To GlobalModule.FootyStatFormThread.HomeTeamListView.Columns.Count - 1

                        ' Every row except the last two is treated as a player row. For example,
                        ' with 14 items, rows 0 to 11 are players and rows 12 and 13 are team
                        ' rows. Each row's Tag is converted with CInt to look up the player in the
                        ' team's Players.
                        For i As Integer = 0 To GlobalModule.FootyStatFormThread.HomeTeamListView.Items.Count - 3

                            collection.Add(New FTReports.FootyStat.HomeMatchReport(GlobalModule.GlobalMatch.Team(_teamType).Players(CInt(GlobalModule.FootyStatFormThread.HomeTeamListView.Items(i).Tag)), GlobalModule.FootyStatFormThread.HomeTeamListView.Columns(columnCounter).Text, GlobalModule.FootyStatFormThread.HomeTeamListView.Items(i).SubItems(columnCounter).Text, GlobalModule.FootyStatFormThread.HomeTeamListView.Items(i).SubItems(columnCounter).BackColor.ToString, GlobalModule.FootyStatFormThread.HomeTeamListView.Items(i).SubItems(columnCounter).ForeColor.ToString))

                        Next

                        ' The second-to-last row holds the home team's value for this column. Its
                        ' colours are fixed rather than copied from the cell and are passed as
                        ' Color.ToString text, the same form used for the player cells.
                        collection.Add(New FTReports.FootyStat.HomeMatchReport("Home", GlobalModule.GlobalMatch.HomeTeam.Name, GlobalModule.FootyStatFormThread.HomeTeamListView.Columns(columnCounter).Text, GlobalModule.FootyStatFormThread.HomeTeamListView.Items(GlobalModule.FootyStatFormThread.HomeTeamListView.Items.Count - 2).SubItems(columnCounter).Text, Color.LightBlue.ToString, Color.Black.ToString))

                        collection.Add(New FTReports.FootyStat.HomeMatchReport("Away", GlobalModule.GlobalMatch.AwayTeam.Name, GlobalModule.FootyStatFormThread.HomeTeamListView.Columns(columnCounter).Text, GlobalModule.FootyStatFormThread.HomeTeamListView.Items(GlobalModule.FootyStatFormThread.HomeTeamListView.Items.Count - 1).SubItems(columnCounter).Text, Color.LightPink.ToString, Color.Black.ToString))

                    Next

                ' The away branch mirrors the home one, but the team rows are reversed. The
                ' second-to-last row is the away team and the last row is the home team. Pink
                ' stays with away and light blue with home.
                Case "Away"

                    For columnCounter As Integer = 2 To GlobalModule.FootyStatFormThread.AwayTeamListView.Columns.Count - 1

                        For i As Integer = 0 To GlobalModule.FootyStatFormThread.AwayTeamListView.Items.Count - 3

                            collection.Add(New FTReports.FootyStat.HomeMatchReport(GlobalModule.GlobalMatch.Team(_teamType).Players(CInt(GlobalModule.FootyStatFormThread.AwayTeamListView.Items(i).Tag)), GlobalModule.FootyStatFormThread.AwayTeamListView.Columns(columnCounter).Text, GlobalModule.FootyStatFormThread.AwayTeamListView.Items(i).SubItems(columnCounter).Text, GlobalModule.FootyStatFormThread.AwayTeamListView.Items(i).SubItems(columnCounter).BackColor.ToString, GlobalModule.FootyStatFormThread.AwayTeamListView.Items(i).SubItems(columnCounter).ForeColor.ToString))

                        Next

                        collection.Add(New FTReports.FootyStat.HomeMatchReport("Away", GlobalModule.GlobalMatch.AwayTeam.Name, GlobalModule.FootyStatFormThread.AwayTeamListView.Columns(columnCounter).Text, GlobalModule.FootyStatFormThread.AwayTeamListView.Items(GlobalModule.FootyStatFormThread.AwayTeamListView.Items.Count - 2).SubItems(columnCounter).Text, Color.LightPink.ToString, Color.Black.ToString))

                        collection.Add(New FTReports.FootyStat.HomeMatchReport("Home", GlobalModule.GlobalMatch.HomeTeam.Name, GlobalModule.FootyStatFormThread.AwayTeamListView.Columns(columnCounter).Text, GlobalModule.FootyStatFormThread.AwayTeamListView.Items(GlobalModule.FootyStatFormThread.AwayTeamListView.Items.Count - 1).SubItems(columnCounter).Text, Color.LightBlue.ToString, Color.Black.ToString))

                    Next

            End Select

            ' The logo and rotations headers use the same team key as the records, so all parts of
            ' the report describe one team.
            LogoHeaderBindingSource.DataSource = New FTReports.LogoHeader(GlobalModule.GlobalMatch.Team(_teamType).Name)
            MatchHeaderBindingSource.DataSource = New FTReports.MatchHeader(GlobalModule.GlobalMatch)
            RotationsHeaderBindingSource.DataSource = New FTReports.RotationsHeader(GlobalModule.GlobalMatch, _teamType)
            HomeMatchReportBindingSource.DataSource = collection
            MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            MainReport.LocalReport.DisplayName = "Team Report - LanmeRel"
            ' Both the viewer and its local report are refreshed so that the newly assigned data
            ' sources are rendered.
            MainReport.Refresh()
            MainReport.LocalReport.Refresh()

        Catch ex As Exception
            ' Any failure, including a list view with fewer than two rows, is logged and shown,
            ' and the viewer stays cleared.
            LogMessage(LogMessageType.ErrorMessage, ex.Message)
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub ExitMenuItem_Click(sender As Object, e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub PrintMenuItem_Click(sender As Object, e As System.EventArgs) Handles PrintMenuItem.Click
        ' Prints whatever the viewer currently holds, which is empty if CreateReport failed.
        MainReport.PrintDialog()
    End Sub

    Private Sub AboutMenuItem_Click(sender As Object, e As System.EventArgs) Handles AboutMenuItem.Click
        AboutForm.ShowDialog()
    End Sub
End Class
End Namespace

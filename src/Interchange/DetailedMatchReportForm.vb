' Shows a detailed match report for one team in a report viewer. Loading the form mirrors the
' saved report settings in the View menu and calls CreateReport. CreateReport builds one
' DetailedMatchReport per player of the team chosen by TeamType, plus header and footer objects,
' and binds them to the report's data sources. The alert and right-to-left menu items write their
' checked state into the global settings, save them and rebuild the report.
Imports Microsoft.Reporting.WinForms
Imports FTLibrary
Imports FTReports

Namespace Interchange
Public Class DetailedMatchReportForm

#Region "Private Member Variables"

    ''' <summary>
    ''' Key passed to GlobalMatch.Team to pick the team; set it through TeamType before the form
    ''' loads, because Load calls CreateReport, which uses it for every lookup.
    ''' </summary>
    Private _teamType As String

#End Region

#Region "Public Properties"

    Public WriteOnly Property TeamType() As String
        Set(ByVal value As String)
            _teamType = value
        End Set
    End Property

#End Region

    Private Sub MatchReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'set form's icon
        Me.Icon = My.Resources.LanmeRelIcon

        'set form title
        Me.Text = String.Format("Detailed Match Report{0}", GlobalCertificate.TitleExtension)

        'set view menu state
        ShowAlertsMenuItem.Checked = GlobalSettings.ReportSettings.ShowAlerts
        RightToLeftMenuItem.Checked = GlobalSettings.ReportSettings.RightToLeft

        'create the report
        CreateReport()

    End Sub

    Public Sub CreateReport()

        Try

            'create list of Player reports to be used as the datasource of the report
            Dim detailedMatchReportSource As New List(Of DetailedMatchReport)
            ' Each player becomes one row of the main data source; a team with no players gives an
            ' empty list, while the headers and footer are still bound.
            For Each player In GlobalMatch.Team(_teamType).Players
                'update players in case of mid-match report
                If GlobalMatch.InProgress Then
                    ' During a running match each player's timeline is brought up to date before
                    ' the row is built, so the report reflects the current moment.
                    UpdatePlayerTimeline(player)
                End If
                ' The settings are read once here, as each row is built, which is why the menu
                ' handlers must call CreateReport again for a change to show.
                detailedMatchReportSource.Add(New DetailedMatchReport(GlobalMatch, player, _teamType,
                                                                      GlobalSettings.ReportSettings.RightToLeft,
                                                                      GlobalSettings.ReportSettings.ShowAlerts))
            Next
            LogoHeaderBindingSource.DataSource = New LogoHeader(GlobalMatch.Team(_teamType).Name)
            MatchHeaderBindingSource.DataSource = New MatchHeader(GlobalMatch)
            RotationsHeaderBindingSource.DataSource = New RotationsHeader(GlobalMatch, _teamType)
            DetailedMatchReportBindingSource.DataSource = detailedMatchReportSource
            BenchFooterBindingSource.DataSource = New BenchFooter(GlobalMatch, _teamType)

            'refresh the report
            MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            MainReport.LocalReport.DisplayName = "Detailed Match Report - LanmeRel"
            MainReport.RefreshReport()

        Catch e As Exception
            ' Errors are logged and shown, not rethrown, so a failed refresh leaves the viewer
            ' with whatever was bound before the failure.
            LogModule.LogMessage(250, e.Message)
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, e.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitMenuItem.Click

        Me.Close()

    End Sub

    Private Sub PrintMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintMenuItem.Click

        MainReport.PrintDialog()

    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutMenuItem.Click

        AboutForm.ShowDialog()

    End Sub

    Private Sub ShowAlertsMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowAlertsMenuItem.Click

        'toggle the alert setting and save
        GlobalSettings.ReportSettings.ShowAlerts = ShowAlertsMenuItem.Checked
        ' Saving comes before the rebuild, so the new setting is stored even if CreateReport then
        ' fails and shows its error.
        SaveSettings()

        'refresh
        CreateReport()

    End Sub

    Private Sub RightToLeftMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RightToLeftMenuItem.Click

        'toggle
        GlobalSettings.ReportSettings.RightToLeft = RightToLeftMenuItem.Checked
        SaveSettings()

        'refresh
        CreateReport()

    End Sub

End Class
End Namespace

' Displays a print-layout report of one team's players in the current match, with the team chosen
' by the type set before the form loads. On load, the alert and right-to-left settings are copied
' into the check menu items and the report is built. Toggling either item stores and saves the
' setting, then rebuilds the report. CreateReport makes one report row per player and fills five
' binding sources before refreshing the viewer.
Imports FTLibrary
Imports FTReports
Imports Microsoft.Reporting.WinForms

Namespace Interchange
Public Class MatchReportForm

    ''' <summary>
    ''' Key used to look up the team in GlobalMatch; it must be set before the form loads, because
    ''' Load builds the report with it.
    ''' </summary>
    Dim _teamType As String

    WriteOnly Property TeamType() As String
        Set(value As String)
            _teamType = value
        End Set
    End Property

    Private Sub MatchReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Match Report{0}", GlobalCertificate.TitleExtension())
        ShowAlertsMenuItem.Checked = GlobalSettings.ReportSettings.ShowAlerts
        RightToLeftMenuItem.Checked = GlobalSettings.ReportSettings.RightToLeft
        CreateReport()
    End Sub

    Sub CreateReport()
        Try
            ' Clears the viewer first, so a rebuild after a setting change starts from a fresh
            ' render.
            MainReport.Clear()

            Dim tempMatchReportList As New List(Of FTReports.MatchReport)
            For Each Player As MatchPlayer In GlobalMatch.Team(_teamType).Players
                ' Each row receives the current setting values, so a change to either setting
                ' requires the list to be rebuilt.
                tempMatchReportList.Add(New FTReports.MatchReport(GlobalMatch, Player, _teamType, GlobalSettings.ReportSettings.RightToLeft, GlobalSettings.ReportSettings.ShowAlerts))
            Next

            LogoHeaderBindingSource.DataSource = New LogoHeader(GlobalMatch.Team(_teamType).Name)
            MatchHeaderBindingSource.DataSource = New MatchHeader(GlobalMatch)
            RotationsHeaderBindingSource.DataSource = New RotationsHeader(GlobalMatch, _teamType)
            MatchReportBindingSource.DataSource = tempMatchReportList
            BenchFooterBindingSource.DataSource = New BenchFooter(GlobalMatch, _teamType)

            MainReport.SetDisplayMode(DisplayMode.PrintLayout)
            MainReport.LocalReport.DisplayName = "Match Report - LanmeRel"

            ' Both the viewer and its local report are refreshed so the new data sources are
            ' rendered.
            MainReport.Refresh()
            MainReport.LocalReport.Refresh()
        Catch ex As Exception
            ' A failure is logged and shown to the user, and the form stays open without a report.
            LogModule.LogMessage(252, ex.Message)
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub ExitMenuItem_Click(sender As Object, e As EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub PrintMenuItem_Click(sender As Object, e As EventArgs) Handles PrintMenuItem.Click
        MainReport.PrintDialog()
    End Sub

    Private Sub AboutMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMenuItem.Click
        AboutForm.ShowDialog()
    End Sub

    Private Sub ShowAlertsMenuItem_Click(sender As Object, e As EventArgs) Handles ShowAlertsMenuItem.Click
        ' The setting is saved before the rebuild, so the stored value matches the one the report
        ' uses.
        GlobalSettings.ReportSettings.ShowAlerts = ShowAlertsMenuItem.Checked
        SaveModule.SaveSettings()
        CreateReport()
    End Sub

    Private Sub RightToLeftMenuItem_Click(sender As Object, e As EventArgs) Handles RightToLeftMenuItem.Click
        GlobalSettings.ReportSettings.RightToLeft = RightToLeftMenuItem.Checked
        SaveModule.SaveSettings()
        CreateReport()
    End Sub
End Class
End Namespace

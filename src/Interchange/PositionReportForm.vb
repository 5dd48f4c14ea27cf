Imports Microsoft.Reporting.WinForms
Imports FTReports


Namespace Interchange
Public Class PositionReportForm

    Private _teamType As String

    ''' <summary>
    ''' Must be set before the form loads, because the load step uses it as the team key for
    ''' GlobalMatch.Team.
    ''' </summary>
    Public WriteOnly Property TeamType() As String
        Set(ByVal value As String)
            _teamType = value
        End Set
    End Property

    Private Sub PositionReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Set the icon
        Icon = My.Resources.LanmeRelIcon

        'Set the title of the form
        Text = String.Format("Position Report{0}", GlobalCertificate.TitleExtension)

        'Set the options if they have been stored
        ShowAlertsMenuItem.Checked = GlobalSettings.ReportSettings.ShowAlerts
        ' Setting Checked in code does not raise Click, so loading the stored settings neither
        ' saves them again nor builds the report twice.
        RightToLeftMenuItem.Checked = GlobalSettings.ReportSettings.RightToLeft

        'Create the team positions reports and attach the data objects 
        'and set the display
        CreateReport()

    End Sub

    ''' <summary>
    ''' Rebuilds every data source from GlobalMatch and the stored settings, so it can be rerun
    ''' after a setting changes. Any failure is only logged, and the viewer keeps whatever it last
    ''' showed.
    ''' </summary>
    Private Sub CreateReport()

        Try

            'Create a list of each positions specific report object
            Dim positionBackReports As New List(Of PositionBackReport)
            Dim positionForwardReports As New List(Of PositionForwardReport)
            Dim positionMidfieldReports As New List(Of PositionMidfieldReport)

            'Loop through each match player in team players
            For Each matchPlayer In GlobalMatch.Team(_teamType).Players

                'If the match player has spent time in the back position.
                If matchPlayer.MatchPositionTime("Back") > 0 Then
                    'Add the match player data to the position back report 
                    positionBackReports.Add(New PositionBackReport(GlobalMatch, matchPlayer, _teamType, GlobalSettings.ReportSettings.RightToLeft, GlobalSettings.ReportSettings.ShowAlerts))
                End If

                'If the match player has spent time in the forward position.
                If matchPlayer.MatchPositionTime("Forward") > 0 Then
                    'Add the match player data to the position forward report 
                    positionForwardReports.Add(New PositionForwardReport(GlobalMatch, matchPlayer, _teamType, GlobalSettings.ReportSettings.RightToLeft, GlobalSettings.ReportSettings.ShowAlerts))
                End If

                'If the match player has spent time in the midfield position.
                If matchPlayer.MatchPositionTime("Midfield") > 0 Then
                    'Add the match player data to the position midfield report 
                    positionMidfieldReports.Add(New PositionMidfieldReport(GlobalMatch, matchPlayer, _teamType, GlobalSettings.ReportSettings.RightToLeft, GlobalSettings.ReportSettings.ShowAlerts))
                End If

            Next

            'Create new data objects
            LogoHeaderBindingSource.DataSource = New LogoHeader(GlobalMatch.Team(_teamType).Name)
            MatchHeaderBindingSource.DataSource = New MatchHeader(GlobalMatch)
            RotationsHeaderBindingSource.DataSource = New RotationsHeader(GlobalMatch, _teamType)
            ' New lists replace the old ones on every rebuild, so rows are never duplicated. A
            ' player appears only in the lists for positions with time above zero, and may appear
            ' in more than one.
            PositionBackReportBindingSource.DataSource = positionBackReports
            PositionForwardReportBindingSource.DataSource = positionForwardReports
            PositionMidfieldReportBindingSource.DataSource = positionMidfieldReports

            'Set the display mode and the name (for when being printed)
            MainReport.SetDisplayMode(DisplayMode.PrintLayout)
            MainReport.LocalReport.DisplayName = "Position Report - LanmeRel"

            'Forces the report to update and render
            MainReport.RefreshReport()

        Catch ex As Exception

            'Log the error
            LogMessage(LogMessageType.Error_, ex.Message)
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        'Show the print dialog for the specific report
        MainReport.PrintDialog()
    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        'Close the form
        Me.Close()
    End Sub

    Private Sub ShowAlertsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAlertsMenuItem.Click
        'Set/save the new show alert Settings
        GlobalSettings.ReportSettings.ShowAlerts = ShowAlertsMenuItem.Checked
        ' The setting is stored before CreateReport runs because CreateReport reads
        ' GlobalSettings, not the menu check. CheckOnClick has already flipped Checked by the time
        ' Click fires.
        SaveSettings()
        'Recreate the reports
        CreateReport()
    End Sub

    Private Sub RightToLeftMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightToLeftMenuItem.Click
        'Set/save the new Right to left settings
        GlobalSettings.ReportSettings.RightToLeft = RightToLeftMenuItem.Checked
        ' Same order as the alerts handler: the setting is stored before the report is rebuilt.
        SaveSettings()
        'Recreate the reports
        CreateReport()
    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        'Show the about form
        AboutForm.ShowDialog()
    End Sub
  
End Class
End Namespace

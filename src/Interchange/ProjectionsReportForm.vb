' Builds and shows a printable projections report for one team of the global match. The caller
' sets TeamType before the form loads, because Load immediately calls CreateReport, which uses
' that key to pick the team. CreateReport makes one report row per player, fills the logo, match
' and rotations headers, and binds them all to the viewer before refreshing it. Menu items print,
' close, or show the about screen.
Namespace Interchange
Public Class ProjectionsReportForm

    ''' <summary>
    ''' Write-only input; it only takes effect through CreateReport, so setting it after Load needs
    ''' another CreateReport call.
    ''' </summary>
    Public WriteOnly Property TeamType As String

        Set(value As String)
            _teamType = value
        End Set

    End Property

    ''' <summary>
    ''' Team key passed to both GlobalMatch.Team and RotationsHeader, so the rows and headers
    ''' describe the same team.
    ''' </summary>
    Private _teamType As String

#Region "Event Handlers"

#Region "Form Events"

    Private Sub ProjectionsReportForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Set the icon for the form
        Me.Icon = My.Resources.LanmeRelIcon

        ' Set the title of the form
        Me.Text = String.Format("Projections Report{0}", GlobalCertificate.TitleExtension)

        ' Create the report
        CreateReport()

    End Sub

#End Region

#Region "Menu Item Events"
    Private Sub PrintMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintMenuItem.Click

        ' Print the report
        MainReport.PrintDialog()

    End Sub

    Private Sub ExitMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitMenuItem.Click

        ' Close the report
        Me.Close()

    End Sub

    Private Sub AboutMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutMenuItem.Click

        ' Show the about screen
        AboutForm.ShowDialog()

    End Sub
#End Region


#End Region



#Region "Methods"

    Public Sub CreateReport()

        ' Any failure is logged as fatal and shown to the user instead of being raised to the
        ' caller.
        Try


            Dim projectionReportList As New List(Of FTReports.ProjectionsReport)

            ' create a report for each athlete
            For Each athlete As FTLibrary.MatchPlayer In GlobalMatch.Team(_teamType).Players

                ' Each row gets the whole match and the configured quarter length, not just the
                ' player.
                projectionReportList.Add(New FTReports.ProjectionsReport(athlete, GlobalMatch, GlobalSettings.QuarterLength))

            Next

            LogoHeaderBindingSource.DataSource = New FTReports.LogoHeader(GlobalMatch.Team(_teamType).Name)

            MatchHeaderBindingSource.DataSource = New FTReports.MatchHeader(GlobalMatch)

            RotationsHeaderBindingSource.DataSource = New FTReports.RotationsHeader(GlobalMatch, _teamType)

            ProjectionsReportBindingSource.DataSource = projectionReportList


            MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            MainReport.LocalReport.DisplayName = "Projections Report - LanmeRel"

            ' Runs last so the viewer renders only after every binding source holds its data.
            MainReport.RefreshReport()

        Catch ex As Exception

            LogMessage(LogMessageType.Fatal, ex.Message)
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub


#End Region

End Class
End Namespace

' Builds a printable report from two pairs of list views on FootyStatFormThread: either the
' compare views or the percenter views, picked by the CompareType string. The Load handler sets
' the icon and title, then calls CreateReport. CreateReport reads each list view column from index
' 2 onward. For each such column it makes one row per player plus two team rows, which come from
' the last two list items. It binds these lists and three header objects to the binding sources
' that feed MainReport. CompareType must be set before the form loads; otherwise neither case
' matches and only the headers have data.
Imports FTLibrary
Imports FTReports
Imports FTReports.FootyStat

Namespace FootyStat
Public Class CompareReportForm

    ''' <summary>
    ''' Selects which list views feed the report. Only "Compare" and "Percenter" produce rows; any
    ''' other value, including unset, leaves both row lists empty.
    ''' </summary>
    Private _compareType As String
    Public WriteOnly Property CompareType() As String
        Set(ByVal value As String)
            _compareType = value
        End Set
    End Property

    ''' <summary>
    ''' CreateReport runs only here unless a caller invokes it again, so CompareType has to be
    ''' assigned before the form is shown.
    ''' </summary>
    Private Sub TeamReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = String.Format("Team Report{0}", GlobalCertificate.TitleExtension)
        CreateReport()
    End Sub

    Public Sub CreateReport()
        Try
            Dim homeFront As List(Of HomeMatchReport)
            Dim awayFront As List(Of AwayMatchReport)

            ' Clears the viewer first, so a repeated call to CreateReport does not keep the
            ' previously rendered report.
            MainReport.Clear()

            homeFront = New List(Of HomeMatchReport)()
            awayFront = New List(Of AwayMatchReport)

            Select Case _compareType
                Case "Compare"
                    ' Columns 0 and 1 are not turned into rows; each later column is one
                    ' statistic. For example, with 5 columns, counter takes 2, 3 and 4, giving
                    ' three statistics.
                    For counter As Integer = 2 To FootyStatFormThread.HomeCompareListView.Columns.Count - 1
                        Dim player As Player
                        ' The last two items are team rows, not players. For example, with 24
                        ' items, items 0 to 21 are players and items 22 and 23 become the team
                        ' rows below. With fewer than two items, the index lookups below fail and
                        ' the Catch reports the error.
                        For counter2 As Integer = 0 To FootyStatFormThread.HomeCompareListView.Items.Count - 3
                            ' The item's Tag is converted with CInt and used as the key into the
                            ' team's Players. A Tag that cannot convert throws and ends the whole
                            ' report in the Catch.
                            player = GlobalMatch.HomeTeam.Players(CInt(FootyStatFormThread.HomeCompareListView.Items(counter2).Tag))
                            ' Each row carries the column header as the statistic name, the cell
                            ' text, and the cell's back and fore colours as strings, so the
                            ' highlighting seen in the list view reaches the report.
                            homeFront.Add(New HomeMatchReport(player, FootyStatFormThread.HomeCompareListView.Columns(counter).Text, _
                                FootyStatFormThread.HomeCompareListView.Items(counter2).SubItems(counter).Text, _
                                FootyStatFormThread.HomeCompareListView.Items(counter2).SubItems(counter).BackColor.ToString, _
                                FootyStatFormThread.HomeCompareListView.Items(counter2).SubItems(counter).ForeColor.ToString))
                        Next
                        ' In the home view, the second-to-last item holds the home team's figure,
                        ' shown on light blue.
                        homeFront.Add(New HomeMatchReport("Home", GlobalMatch.HomeTeam.Name, FootyStatFormThread.HomeCompareListView.Columns(counter).Text, _
                            FootyStatFormThread.HomeCompareListView.Items(FootyStatFormThread.HomeCompareListView.Items.Count - 2).SubItems(counter).Text, _
                            Color.LightBlue.ToString, Color.Black.ToString))
                        ' The last item of the home view holds the away team's figure, shown on
                        ' light pink.
                        homeFront.Add(New HomeMatchReport("Away", GlobalMatch.AwayTeam.Name, FootyStatFormThread.HomeCompareListView.Columns(counter).Text, _
                            FootyStatFormThread.HomeCompareListView.Items(FootyStatFormThread.HomeCompareListView.Items.Count - 1).SubItems(counter).Text, _
                            Color.LightPink.ToString, Color.Black.ToString))
                    Next
                    ' The away view is read the same way, but its team rows are in the opposite
                    ' order. The second-to-last item is the away team and the last is the home
                    ' team. The colours stay tied to the team: pink for away, blue for home.
                    For counter As Integer = 2 To FootyStatFormThread.AwayCompareListView.Columns.Count - 1
                        Dim player As Player
                        For counter2 As Integer = 0 To FootyStatFormThread.AwayCompareListView.Items.Count - 3
                            player = GlobalMatch.AwayTeam.Players(CInt(FootyStatFormThread.AwayCompareListView.Items(counter2).Tag))
                            awayFront.Add(New AwayMatchReport(player, FootyStatFormThread.AwayCompareListView.Columns(counter).Text, _
                                FootyStatFormThread.AwayCompareListView.Items(counter2).SubItems(counter).Text, _
                                FootyStatFormThread.AwayCompareListView.Items(counter2).SubItems(counter).BackColor.ToString, _
                                FootyStatFormThread.AwayCompareListView.Items(counter2).SubItems(counter).ForeColor.ToString))
                        Next
                        ' The away team's own total comes first in the away list, so it sits
                        ' directly after that statistic's player rows.
                        awayFront.Add(New AwayMatchReport("Away", GlobalMatch.AwayTeam.Name, FootyStatFormThread.AwayCompareListView.Columns(counter).Text, _
                            FootyStatFormThread.AwayCompareListView.Items(FootyStatFormThread.AwayCompareListView.Items.Count - 2).SubItems(counter).Text, _
                            Color.LightPink.ToString, Color.Black.ToString))
                        awayFront.Add(New AwayMatchReport("Home", GlobalMatch.HomeTeam.Name, FootyStatFormThread.AwayCompareListView.Columns(counter).Text, _
                            FootyStatFormThread.AwayCompareListView.Items(FootyStatFormThread.AwayCompareListView.Items.Count - 1).SubItems(counter).Text, _
                            Color.LightBlue.ToString, Color.Black.ToString))
                    Next
                ' Same walk as the compare case, over the percenter list views, with the same
                ' skipped columns and the same two trailing team rows per view.
                Case "Percenter"
                    For counter As Integer = 2 To FootyStatFormThread.HomePercenterListView.Columns.Count - 1
                        Dim player As Player
                        For counter2 As Integer = 0 To FootyStatFormThread.HomePercenterListView.Items.Count - 3
                            player = GlobalMatch.HomeTeam.Players(CInt(FootyStatFormThread.HomePercenterListView.Items(counter2).Tag))
                            homeFront.Add(New HomeMatchReport(player, FootyStatFormThread.HomePercenterListView.Columns(counter).Text, _
                                FootyStatFormThread.HomePercenterListView.Items(counter2).SubItems(counter).Text, _
                                FootyStatFormThread.HomePercenterListView.Items(counter2).SubItems(counter).BackColor.ToString, _
                                FootyStatFormThread.HomePercenterListView.Items(counter2).SubItems(counter).ForeColor.ToString))
                        Next
                        homeFront.Add(New HomeMatchReport("Home", GlobalMatch.HomeTeam.Name, FootyStatFormThread.HomePercenterListView.Columns(counter).Text, _
                            FootyStatFormThread.HomePercenterListView.Items(FootyStatFormThread.HomePercenterListView.Items.Count - 2).SubItems(counter).Text, _
                            Color.LightBlue.ToString, Color.Black.ToString))
                        homeFront.Add(New HomeMatchReport("Away", GlobalMatch.AwayTeam.Name, FootyStatFormThread.HomePercenterListView.Columns(counter).Text, _
                            FootyStatFormThread.HomePercenterListView.Items(FootyStatFormThread.HomePercenterListView.Items.Count - 1).SubItems(counter).Text, _
                            Color.LightPink.ToString, Color.Black.ToString))

                    Next
                    For counter As Integer = 2 To FootyStatFormThread.AwayPercenterListView.Columns.Count - 1
                        Dim player As Player
                        For counter2 As Integer = 0 To FootyStatFormThread.AwayPercenterListView.Items.Count - 3
                            player = GlobalMatch.AwayTeam.Players(CInt(FootyStatFormThread.AwayPercenterListView.Items(counter2).Tag))
                            awayFront.Add(New AwayMatchReport(player, FootyStatFormThread.AwayPercenterListView.Columns(counter).Text, _
                                FootyStatFormThread.AwayPercenterListView.Items(counter2).SubItems(counter).Text, _
                                FootyStatFormThread.AwayPercenterListView.Items(counter2).SubItems(counter).BackColor.ToString, _
                                FootyStatFormThread.AwayPercenterListView.Items(counter2).SubItems(counter).ForeColor.ToString))
                        Next
                        awayFront.Add(New AwayMatchReport("Away", GlobalMatch.AwayTeam.Name, FootyStatFormThread.AwayPercenterListView.Columns(counter).Text, _
                            FootyStatFormThread.AwayPercenterListView.Items(FootyStatFormThread.AwayPercenterListView.Items.Count - 2).SubItems(counter).Text, _
                            Color.LightPink.ToString, Color.Black.ToString))
                        awayFront.Add(New AwayMatchReport("Home", GlobalMatch.HomeTeam.Name, FootyStatFormThread.AwayPercenterListView.Columns(counter).Text, _
                            FootyStatFormThread.AwayPercenterListView.Items(FootyStatFormThread.AwayPercenterListView.Items.Count - 1).SubItems(counter).Text, _
                            Color.LightBlue.ToString, Color.Black.ToString))
                    Next
            End Select

            ' Header objects are rebuilt on every call. The logo header takes the home team name,
            ' and the rotations header is always built for "Home", whichever compare type is
            ' chosen.
            LogoHeaderBindingSource.DataSource = New LogoHeader(GlobalMatch.HomeTeam.Name)
            MatchHeaderBindingSource.DataSource = New MatchHeader(GlobalMatch)
            RotationsHeaderBindingSource.DataSource = New RotationsHeader(GlobalMatch, "Home")

            ' The lists are bound only after they are fully built, so the report reads every row
            ' in one pass.
            HomeMatchReportBindingSource.DataSource = homeFront
            AwayMatchReportBindingSource.DataSource = awayFront

            MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ' The title is "Comparision" only for an exact "Compare". Every other value, including
            ' an unmatched one, gets the "1%ers " title.
            MainReport.LocalReport.DisplayName = IIf(_compareType = "Compare", "Comparision", "1%ers ") & " Report - LanmeRel"
            ' Both the viewer and its local report are refreshed so the newly assigned data
            ' sources are rendered.
            MainReport.Refresh()
            MainReport.LocalReport.Refresh()

        Catch ex As Exception
            ' The message is logged and shown. The viewer keeps whatever had been bound before
            ' the failure.
            LogMessage(LogMessageType.Exception, ex.Message)
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Close()

    End Sub

    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        ' Opens the print dialog for whatever MainReport currently shows, which is the last
        ' successful build.
        MainReport.PrintDialog()

    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        ' Shows the about dialog modally; this form waits until it is closed.
        AboutForm.ShowDialog()

    End Sub
End Class
End Namespace

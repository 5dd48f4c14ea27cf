' Builds a four-quarter rotations report for one team of the current match and shows it in the
' form's report viewer. The team key must be set through TeamType before the form loads, because
' Load calls CreateReport. CreateReport reads that key to find the team, and to build the headers,
' the footer and the rows for each quarter. In each quarter, outgoing and incoming timeline events
' are paired by position into rows. The menu items print the report, close the form or show the
' about dialog.
#Region "Namespaces"

Imports FTReports
Imports FTLibrary
Imports Microsoft.Reporting.WinForms

#End Region

Namespace Interchange
Public Class RotationsReportForm

#Region "Private Variables"

    ''' <summary>
    ''' Team key used to index GlobalMatch.Team and passed to every report object; it stays Nothing
    ''' until TeamType is assigned.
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

#Region "Event Handlers"

    ''' <summary>
    ''' The report is built as soon as the form loads, so TeamType has to be assigned before the
    ''' form is shown.
    ''' </summary>
    Private Sub RotationsReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.LanmeRelIcon
        Me.Text = "Rotations Report" & GlobalCertificate.TitleExtension()
        Me.CreateReport()
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Works through quarters 1 to 4 in order and builds that quarter's row list, then binds every
    ''' list and header at once and refreshes the viewer.
    ''' </summary>
    Public Sub CreateReport()
        Try
            Dim q1RotList As New List(Of RotationsQ1Report)
            Dim q2RotList As New List(Of RotationsQ2Report)
            Dim q3RotList As New List(Of RotationsQ3Report)
            Dim q4RotList As New List(Of RotationsQ4Report)
            Dim homeList As List(Of MatchTeamTimeline)
            Dim awayList As List(Of MatchTeamTimeline)
            For q As Integer = 1 To 4 'For each quarter
                homeList = New List(Of MatchTeamTimeline)
                awayList = New List(Of MatchTeamTimeline)
                ' Despite their names, homeList holds outgoing events (ReplaceOut, InjuryOut) and
                ' awayList holds incoming ones; any other event type is ignored, and each list
                ' keeps timeline order.
                For Each t As MatchTeamTimeline In GlobalMatch.Team(_teamType).Quarter(q).Timeline
                    Select Case t.Type
                        Case MatchTeamTimeline.TimelineTypes.ReplaceOut, MatchTeamTimeline.TimelineTypes.InjuryOut
                            homeList.Add(t)
                        Case MatchTeamTimeline.TimelineTypes.ReplaceIn, MatchTeamTimeline.TimelineTypes.InjuryIn
                            awayList.Add(t)
                    End Select
                Next
                ' The row count is the longer list's length, so no event is dropped. For example,
                ' 3 outgoing and 1 incoming event give 3 rows.
                Dim mostCount As Integer = homeList.Count
                If awayList.Count > mostCount Then
                    mostCount = awayList.Count
                End If
                For i As Integer = 0 To mostCount - 1
                    Dim homeRotation As Object = Nothing
                    Dim awayRotation As Object = Nothing
                    ' Once the shorter list runs out, its side stays Nothing. In the 3-and-1
                    ' example, rows 2 and 3 have no incoming event.
                    If homeList.Count - 1 >= i Then
                        homeRotation = homeList.Item(i)
                    End If
                    If awayList.Count - 1 >= i Then
                        awayRotation = awayList.Item(i)
                    End If
                    ' The quarter number picks the row type; every row gets the same match and
                    ' team key.
                    Select Case q
                        Case 1
                            q1RotList.Add(New RotationsQ1Report(homeRotation, awayRotation, GlobalMatch, _teamType))
                        Case 2
                            q2RotList.Add(New RotationsQ2Report(homeRotation, awayRotation, GlobalMatch, _teamType))
                        Case 3
                            q3RotList.Add(New RotationsQ3Report(homeRotation, awayRotation, GlobalMatch, _teamType))
                        Case 4
                            q4RotList.Add(New RotationsQ4Report(homeRotation, awayRotation, GlobalMatch, _teamType))
                    End Select
                Next
            Next
            ' Data sources are assigned only after all four quarters are built, so the report is
            ' never bound to partial lists.
            Me.LogoHeaderBindingSource.DataSource = New LogoHeader(GlobalMatch.Team(_teamType).Name)
            Me.MatchHeaderBindingSource.DataSource = New MatchHeader(GlobalMatch)
            Me.RotationsHeaderBindingSource.DataSource = New RotationsHeader(GlobalMatch, _teamType)
            Me.BenchFooterBindingSource.DataSource = New BenchFooter(GlobalMatch, _teamType)
            Me.RotationsQ1ReportBindingSource.DataSource = q1RotList
            Me.RotationsQ2ReportBindingSource.DataSource = q2RotList
            Me.RotationsQ3ReportBindingSource.DataSource = q3RotList
            Me.RotationsQ4ReportBindingSource.DataSource = q4RotList
            Me.MainReport.SetDisplayMode(DisplayMode.PrintLayout)
            Me.MainReport.LocalReport.DisplayName = "Rotations Report - LanmeRel"
            Me.MainReport.RefreshReport()
        Catch ex As Exception
            ' Any failure skips the remaining bindings and the refresh. The message is logged and
            ' shown.
            LogMessage(257, ex.Message)
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Menu Event Handlers"

    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        ' Prints whatever report the viewer currently holds.
        Me.MainReport.PrintDialog()
    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        My.Forms.AboutForm.ShowDialog()
    End Sub

#End Region

End Class
End Namespace

' Builds and shows a report of one player's match for one team. The caller must set TeamType and
' PlayerID before the form loads, because the Load handler calls CreateReport, which uses them to
' find the player in GlobalMatch. CreateReport reads the player's four quarter timelines, makes
' per-quarter rotation rows and a whole-match list from them, and binds everything to the report
' viewer's binding sources. It then renders the report in print layout.
Namespace Interchange
Public Class PlayerMatchReportForm
  ''' <summary>
  ''' Together with _playerID, this is the key into GlobalMatch.Team(...).Players(...). If it is
  ''' never set, it stays Nothing and _playerID stays 0.
  ''' </summary>
  Private _teamType As String
  Private _playerID As Integer

  Private Sub PlayerMatchReportForm_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
    Icon = Global.LanmeRel.My.Resources.LanmeRelIcon
    Text = String.Format("Player Match Report{0}", GlobalCertificate.TitleExtension)
    ' The report is built during Load, so any property set after the form is shown has no effect
    ' unless CreateReport is called again.
    CreateReport()
  End Sub

  Public WriteOnly Property TeamType() As String
    Set(ByVal value As String)
      _teamType = value
    End Set
  End Property

  Public WriteOnly Property PlayerID() As Integer
    Set(ByVal value As Integer)
      _playerID = value
    End Set
  End Property

  ''' <summary>
  ''' Each call builds fresh local lists and replaces every DataSource, so calling it again rebinds
  ''' the report instead of appending to it.
  ''' </summary>
  Public Sub CreateReport()
    Dim _playerQ1Rotations As New List(Of FTReports.PlayerQ1Rotation)
    Dim _playerQ2Rotations As New List(Of FTReports.PlayerQ2Rotation)
    Dim _playerQ3Rotations As New List(Of FTReports.PlayerQ3Rotation)
    Dim _playerQ4Rotations As New List(Of FTReports.PlayerQ4Rotation)
    Dim _playerMatchTimeline As New List(Of FTLibrary.MatchPlayerTimeline)

    Try
      If GlobalMatch.InProgress Then 'update timeline stats
        ' This runs before any timeline is read, so the lists below include the match's current
        ' state.
        UpdatePlayerTimeline(GlobalMatch.Team(_teamType).Players(_playerID))
      End If

      ' Each timeline entry becomes one rotation row. For example, 3 entries in quarter 1 give 3
      ' PlayerQ1Rotation items.
      For Each _item As FTLibrary.MatchPlayerTimeline In GlobalMatch.Team(_teamType).Players(_playerID).Quarter(1).Timeline
        _playerQ1Rotations.Add(New FTReports.PlayerQ1Rotation(_item))
      Next

      For Each _item As FTLibrary.MatchPlayerTimeline In GlobalMatch.Team(_teamType).Players(_playerID).Quarter(2).Timeline
        _playerQ2Rotations.Add(New FTReports.PlayerQ2Rotation(_item))
      Next

      For Each _item As FTLibrary.MatchPlayerTimeline In GlobalMatch.Team(_teamType).Players(_playerID).Quarter(3).Timeline
        _playerQ3Rotations.Add(New FTReports.PlayerQ3Rotation(_item))
      Next

      For Each _item As FTLibrary.MatchPlayerTimeline In GlobalMatch.Team(_teamType).Players(_playerID).Quarter(4).Timeline
        _playerQ4Rotations.Add(New FTReports.PlayerQ4Rotation(_item))
      Next

      'merge the 4 quarter timelines into a match timeline and add to source list
      For _quarter As Integer = 1 To 4
        ' Entries keep quarter order. For example, quarters holding 3, 2, 0 and 4 entries give 9
        ' items: the three from quarter 1 come first and the four from quarter 4 come last.
        For Each _item As FTLibrary.MatchPlayerTimeline In GlobalMatch.Team(_teamType).Players(_playerID).Quarter(_quarter).Timeline
          _playerMatchTimeline.Add(_item)
        Next
      Next

      LogoHeaderBindingSource.DataSource = New FTReports.LogoHeader(GlobalMatch.Team(_teamType).Name)
      PlayerMatchReportBindingSource.DataSource = New FTReports.PlayerMatchReport(GlobalMatch.Team(_teamType).Players(_playerID), GlobalMatch)
      ' The timeline report objects wrap each quarter's raw timeline, while the rotation sources
      ' below get the lists built above.
      PlayerQ1TimelineBindingSource.DataSource = New FTReports.PlayerQ1Timeline(GlobalMatch.Team(_teamType).Players(_playerID).Quarter(1).Timeline)
      PlayerQ2TimelineBindingSource.DataSource = New FTReports.PlayerQ2Timeline(GlobalMatch.Team(_teamType).Players(_playerID).Quarter(2).Timeline)
      PlayerQ3TimelineBindingSource.DataSource = New FTReports.PlayerQ3Timeline(GlobalMatch.Team(_teamType).Players(_playerID).Quarter(3).Timeline)
      PlayerQ4TimelineBindingSource.DataSource = New FTReports.PlayerQ4Timeline(GlobalMatch.Team(_teamType).Players(_playerID).Quarter(4).Timeline)
      PlayerMatchTimelineBindingSource.DataSource = New FTReports.PlayerMatchTimeline(_playerMatchTimeline)

      PlayerQ1RotationBindingSource.DataSource = _playerQ1Rotations
      PlayerQ2RotationBindingSource.DataSource = _playerQ2Rotations
      PlayerQ3RotationBindingSource.DataSource = _playerQ3Rotations
      PlayerQ4RotationBindingSource.DataSource = _playerQ4Rotations

      ' The layout and display name are set before RefreshReport, so the first render already uses
      ' them.
      MainReport.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
      MainReport.LocalReport.DisplayName = "Player Match Report - LanmeRel"
      MainReport.RefreshReport()
    Catch ex As Exception
      ' Any failure is logged with code 253 and shown, not rethrown, so the form still opens
      ' with whatever was bound before the error.
      LogMessage(253, ex.Message)
      MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}", vbNewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    End Try
  End Sub

  Private Sub PrintMenuItem_Click(sender As System.Object, e As EventArgs) Handles PrintMenuItem.Click
    MainReport.PrintDialog()
  End Sub

  Private Sub ExitMenuitem_Click(sender As System.Object, e As EventArgs) Handles ExitMenuitem.Click
    Me.Close()
  End Sub

  Private Sub AboutMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutMenuItem.Click
    AboutForm.ShowDialog()
  End Sub

End Class
End Namespace

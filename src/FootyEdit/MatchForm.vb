' Holds the designer-side half of a Windows Forms window for a match: its starting filter lists
' and flags, the disposal of its component container, and fields for its list views, buttons,
' menus, layout panels and a timer. The region and zone lists are built from GlobalMatch team
' names during construction, before InitializeComponent runs, so a match with both teams must
' already be loaded. Controls are declared WithEvents so handler methods can bind to them with
' Handles clauses.
Imports FTLibrary
Imports FTLibrary.FootyEdit

Namespace FootyEdit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts with the four quarter numbers 1 to 4. The list is a fresh copy for each form, so
    ''' changing it does not affect other instances.
    ''' </summary>
    Private _quarterFilter As List(Of Integer) = New List(Of Integer)(New Integer() {1, 2, 3, 4})
    ''' <summary>
    ''' Two entries are built by appending " Kick In" to the team names; a home team named X gives
    ''' "X Kick In". GlobalMatch.HomeTeam and AwayTeam must be non-null when the form is created, or
    ''' this initializer throws. The names are captured once, so renaming a team later leaves these
    ''' entries unchanged.
    ''' </summary>
    Private _regionFilter As List(Of String) = New List(Of String)(New String() {"Field", "Centre Bounce", "Around Ground Bounce", "Boundary Throw In", GlobalMatch.HomeTeam.Name & " Kick In", GlobalMatch.AwayTeam.Name & " Kick In"})
    ''' <summary>
    ''' Zones run away 50, Midfield, home 50. With home team X and away team Y the list is "Y 50",
    ''' "Midfield", "X 50". It has the same precondition and one-time capture as the region list.
    ''' </summary>
    Private _zoneFilter As List(Of String) = New List(Of String)(New String() {GlobalMatch.AwayTeam.Name & " 50", "Midfield", GlobalMatch.HomeTeam.Name & " 50"})
    ''' <summary>
    ''' These lists start empty, unlike the quarter, region and zone lists above.
    ''' </summary>
    Private _homeFilter As List(Of Integer) = New List(Of Integer)
    Private _awayFilter As List(Of Integer) = New List(Of Integer)
    Private _neutralFilter As List(Of String) = New List(Of String)
    Private _statisticFilter As List(Of Integer) = New List(Of Integer)
    Private _scoreFilter As List(Of String) = New List(Of String)
    Private _fillStatistics As Boolean = False
    ''' <summary>
    ''' Stays Nothing until assigned, so any code reading it must handle the unset case.
    ''' </summary>
    Private _videoTag As DataTag

    ''' <summary>
    ''' The instance field initializers run before this body, so the GlobalMatch-based lists exist
    ''' before InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Form still releases its own resources even if disposing
        ' a contained component throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is skipped. The container is also
            ' Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods subscribe with Handles. Assigning a new control to one of these
    ''' fields detaches the handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents VideoTagStartTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents VideoTagNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DataTagEndTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DataTagPreBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DataTagPostBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents VideoTagEndTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents VideoTagPreBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents VideoTagPostBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DataTagMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VideoTagMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataTagHistoryButtonLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataTagEditButton As System.Windows.Forms.Button
    Friend WithEvents DataTagDeleteButton As System.Windows.Forms.Button
    Friend WithEvents VideoTagHistoryButtonLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents VideoTagEditButton As System.Windows.Forms.Button
    Friend WithEvents VideoTagDeleteButton As System.Windows.Forms.Button
    Friend WithEvents StatisticsSplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents StatisticsFilterTreeView As TreeViewEX
    Friend WithEvents MainTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents StatisticsTopPanel As System.Windows.Forms.Panel
    Friend WithEvents StatisticsCompileButton As System.Windows.Forms.Button
    Friend WithEvents StatisticsSelectAllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StatisticsSplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents StatisticsListView As ListViewEX
    Friend WithEvents StatisticsCheckBoxColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsQuarterColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsStartTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsTeamColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsPlayerColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsStatisticColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsZoneColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsRegionColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsEndTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsPreBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatisticsPostBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FootyStatCustomListView As ListViewEX
    Friend WithEvents FootyStatCustomCheckBoxColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomQuarterColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomStartTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomTeamColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomPlayerColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomStatisticColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomZoneColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomRegionColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomEndTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomPreBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomPostBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FootyStatCustomTopPanel As System.Windows.Forms.Panel
    Friend WithEvents FootyStatCustomLabel As System.Windows.Forms.Label
    Friend WithEvents FootyStatCustomCompileButton As System.Windows.Forms.Button
    Friend WithEvents FootyStatCustomSelectAllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VideoMergeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VideoTagTimeLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can update the controls
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents VideoTagTimer As System.Windows.Forms.Timer

End Class
End Namespace

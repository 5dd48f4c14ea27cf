' Holds the designer-side declarations and per-match state for the match entry form. Controls are
' declared WithEvents so event handlers elsewhere in the class can attach to them. The player
' button arrays are sized from GlobalMatch when the form is created, so that match data must
' already be loaded. Dispose releases the designer component container before the base form's own
' cleanup.
Imports LanmeRel.FTLibrary
Imports LanmeRel.FTLibrary.FootyStat

Namespace FootyStat
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MatchForm
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed container
            ' is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PercenterLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AwayPercenterListView As ListViewEX
    Friend WithEvents HomePercenterListView As ListViewEX
    Friend WithEvents HomeReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AwayReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Quarter1Button As System.Windows.Forms.ToolStripButton
    Friend WithEvents QuarterToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Quarter2Button As System.Windows.Forms.ToolStripButton
    Friend WithEvents Quarter3Button As System.Windows.Forms.ToolStripButton
    Friend WithEvents Quarter4Button As System.Windows.Forms.ToolStripButton
    Friend WithEvents HomeCompareNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HomeComparePlayerColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AwayCompareNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AwayComparePlayerColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HomeTeamNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HomeTeamPlayerColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AwayTeamNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AwayTeamPlayerColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AwayPercenterNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AwayPercenterPlayerColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HomePercenterNumberColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HomePercenterPlayerColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowHomeTeamMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowPlayersOnRightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents CompareReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PercenterReportMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private homeTeamButton As Button
    ''' <summary>
    ''' Field initializers run before the constructor body, so GlobalMatch.HomeTeam must be set
    ''' before New is called. VB array bounds are inclusive, so 22 players give an upper bound of 21
    ''' and 22 slots. A team with 0 players gives an upper bound of -1, which is an empty array.
    ''' </summary>
    Private homePlayerButton(GlobalMatch.HomeTeam.Players.Count - 1) As Button 'Home team button array

    Private awayTeamButton As Button
    ''' <summary>
    ''' The away team's player buttons are sized the same way as the home team's, from
    ''' GlobalMatch.AwayTeam.
    ''' </summary>
    Private awayPlayerButton(GlobalMatch.AwayTeam.Players.Count - 1) As Button 'Away team button array

    Private _currentTeam As String = ""
    ''' <summary>
    ''' The starting value of -1 lies outside every valid index into either player button array.
    ''' </summary>
    Private _currentPlayer As Integer = -1

    ''' <summary>
    ''' This array starts with a single slot, at index 0.
    ''' </summary>
    Private statButton(0) As Button 'Statistic button array
    Private _currentStoppage As Integer = 0
    Private _currentZone As Integer = 2

    ''' <summary>
    ''' There is one flag for each of the six home and away compare, team and percenter grids, and
    ''' all of them start False.
    ''' </summary>
    Private _homeCompareGridUnsorted As Boolean = False
    Private _homeTeamGridUnsorted As Boolean = False
    Private _homePercenterGridUnsorted As Boolean = False
    Private _awayCompareGridUnsorted As Boolean = False
    Private _awayTeamGridUnsorted As Boolean = False
    Private _awayPercenterGridUnsorted As Boolean = False
End Class
End Namespace

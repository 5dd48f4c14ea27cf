Namespace Interchange
Partial Class MatchForm
    Inherits Windows.Forms.Form

    Private WithEvents AwayFieldMatchPercentColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayFieldRotationsColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorListView As LanmeRel.ListViewEX
    Private WithEvents AwayMonitorNumberColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorNameColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorCurrentColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorQuarterColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorBenchColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorQuarterPercentColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorMatchColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorMatchPercentColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayMonitorRotationsColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayTableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents AwayRotationsListView As LanmeRel.ListViewEX
    Private WithEvents AwayRotationsQuarterColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayRotationsTimeColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayRotationsCountColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayRotationsProjectedColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayRotationsRateColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents RotationNoneContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RotationBlueContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotationGreenContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotationOrangeContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotationPinkContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotationPurpleContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotationRedContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotationYellowContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuSeperator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DisableAlertsContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeMatchReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AwayMatchReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomePositionReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AwayPositionReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeProjectionsReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AwayProjectionsReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeGoalReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AwayGoalReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeRotationsReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AwayRotationsReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScoreboardMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InverseFieldColoursMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailedMatchReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeDetailedMatchReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AwayDetailedMatchReportMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents UndoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SubstituteContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuSeperator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FieldDragMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualAlertContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotationBreakdownReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeRotationBreakdownReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AwayRotationBreakdownReportMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents ChangePlayersButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PlayerNameContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuSeperator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RotationSwitchSystemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ReplayQuarterButton As System.Windows.Forms.ToolStripButton

End Class
End Namespace

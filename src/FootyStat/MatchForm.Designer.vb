Namespace FootyStat
Partial Class MatchForm
    Inherits System.Windows.Forms.Form

    Private WithEvents MenuStrip As System.Windows.Forms.MenuStrip

    Private WithEvents ConnectionLabel As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents ReportsMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents ToolStrip As System.Windows.Forms.ToolStrip

    Private WithEvents UndoButton As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator

    Private WithEvents StartQuarterButton As System.Windows.Forms.ToolStripButton

    Private WithEvents PauseQuarterButton As System.Windows.Forms.ToolStripButton

    Private WithEvents CurrentTimeLabel As System.Windows.Forms.ToolStripLabel

    Private WithEvents MainTabControl As System.Windows.Forms.TabControl

    Private WithEvents TagTabPage As System.Windows.Forms.TabPage

    Private WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents PlayerSplitContainer As System.Windows.Forms.SplitContainer

    Friend WithEvents MiddleLayoutPanel As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents StoppagesGroupBox As System.Windows.Forms.GroupBox

    Friend WithEvents StatisticsGroupBox As System.Windows.Forms.GroupBox

    Friend WithEvents ScoreZoneLayoutPanel As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents ScoresGroupBox As System.Windows.Forms.GroupBox

    Friend WithEvents ZonesGroupBox As System.Windows.Forms.GroupBox

    Friend WithEvents StoppagesLayoutPanel As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents AwayKickInButton As System.Windows.Forms.Button

    Friend WithEvents HomeKickInButton As System.Windows.Forms.Button

    Friend WithEvents ThrowInButton As System.Windows.Forms.Button

    Friend WithEvents AroundBounceButton As System.Windows.Forms.Button

    Friend WithEvents CenterBounceButton As System.Windows.Forms.Button

    Friend WithEvents ScoresLayoutPanel As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents BehindButton As System.Windows.Forms.Button

    Friend WithEvents GoalButton As System.Windows.Forms.Button

    Friend WithEvents ZonesLayoutPanel As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents ZoneBackButton As System.Windows.Forms.Button

    Friend WithEvents ZoneMidfieldButton As System.Windows.Forms.Button

    Friend WithEvents ZoneForwardButton As System.Windows.Forms.Button

    Friend WithEvents HistoryGroupBox As System.Windows.Forms.GroupBox

    Friend WithEvents HistoryLayoutPanel As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents HistoryButtonLayoutPanel As System.Windows.Forms.TableLayoutPanel

    Friend WithEvents EditStatButton As System.Windows.Forms.Button

    Friend WithEvents DeleteStatButton As System.Windows.Forms.Button

    Friend WithEvents HistoryListView As LanmeRel.ListViewEX

    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader

    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader

    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader

    Friend WithEvents AwayPlayersGroupBox As System.Windows.Forms.GroupBox

    Friend WithEvents HomePlayersGroupBox As System.Windows.Forms.GroupBox

    Friend WithEvents MatchTimer As System.Windows.Forms.Timer

    Friend WithEvents RunServerMenuItem As ToolStripMenuItem

    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator

    Friend WithEvents ExitMenuItem As ToolStripMenuItem

    Private WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ScoreboardMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator

    Private WithEvents PlayerDisplayMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents DisplayNumberMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator

    Private WithEvents DisplayFirstInitialMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents DisplayFirstNameMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents DisplayCustomNameMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ShowAwayTeamMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents HomeTabPage As System.Windows.Forms.TabPage

    Friend WithEvents HomeTeamListView As LanmeRel.ListViewEX

    Friend WithEvents CompareTabPage As System.Windows.Forms.TabPage

    Friend WithEvents AwayTabPage As System.Windows.Forms.TabPage
    Friend WithEvents StatsImageList As System.Windows.Forms.ImageList
    Friend WithEvents AwayTeamListView As ListViewEX
    Friend WithEvents CompareLayoutPanel As TableLayoutPanel
    Friend WithEvents AwayCompareListView As ListViewEX
    Friend WithEvents HomeCompareListView As ListViewEX
    Friend WithEvents PercenterTabPage As TabPage
End Class
End Namespace

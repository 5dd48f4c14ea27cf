Namespace Interchange
Partial Class MatchForm
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.MenuStrip = New System.Windows.Forms.MenuStrip()
		Me.ConnectionLabel = New System.Windows.Forms.ToolStripMenuItem()
		Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RunServerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ScoreboardMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
		Me.PlayerDisplayMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DisplayNumberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
		Me.DisplayFirstInitialMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DisplayFirstNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DisplayCustomNameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ShowPlayerPanelsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ShowFieldPositionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.InverseFieldColoursMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ReportsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.MatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HomeMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AwayMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.PositionMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HomePositionReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AwayPositionReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DetailedMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HomeDetailedMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AwayDetailedMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ProjectsReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HomeProjectionsReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AwayProjectionsReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.GoalReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HomeGoalReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AwayGoalReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationsReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HomeRotationsReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AwayRotationsReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationBreakdownReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HomeRotationBreakdownReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AwayRotationBreakdownReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
		Me.PlayerMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HomePlayerMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AwayPlayerMatchReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
		Me.FieldDragMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.WarningAlertSystemMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationSwitchSystemMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.GoalCheckSystemMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationSpeedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.GoalCheckHelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
		Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStrip = New System.Windows.Forms.ToolStrip()
		Me.UndoButton = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
		Me.StartQuarterButton = New System.Windows.Forms.ToolStripButton()
		Me.ReplayQuarterButton = New System.Windows.Forms.ToolStripButton()
		Me.ChangePlayersButton = New System.Windows.Forms.ToolStripButton()
		Me.PauseQuarterButton = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.HomeGoalButton = New System.Windows.Forms.ToolStripButton()
		Me.AwayGoalButton = New System.Windows.Forms.ToolStripButton()
		Me.CurrentTimeLabel = New System.Windows.Forms.ToolStripLabel()
		Me.MainTabControl = New System.Windows.Forms.TabControl()
		Me.HomeTabPage = New System.Windows.Forms.TabPage()
		Me.HomeTableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.HomeTableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
		Me.HomeTableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
		Me.HomePlayerPanel = New System.Windows.Forms.Panel()
		Me.HomePlayerPanelAlertEnabledCheckBox = New System.Windows.Forms.CheckBox()
		Me.HomePlayerPanelBenchDownButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelBenchUpButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelAlertDownButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelAlertUpButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelWarningDownButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelWarningUpButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelStatusHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelStatusComboBox = New System.Windows.Forms.ComboBox()
		Me.HomePlayerPanelRotationGroupHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelRotationGroupComboBox = New System.Windows.Forms.ComboBox()
		Me.HomePlayerPanelOptionsHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelCloseButton = New System.Windows.Forms.PictureBox()
		Me.HomePlayerPanelRotationsLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelRotationsHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelMatchLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelQuarterLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelCurrentLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelTimeHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelMatchHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelQuarterHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelCurrentHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelWarningTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.HomePlayerPanelApplyPlayerButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelAlertHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelReportButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelApplyQuarterButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelApplyButton = New System.Windows.Forms.Button()
		Me.HomePlayerPanelBenchLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelAlertLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelWarningLabel = New System.Windows.Forms.Label()
		Me.HomePlayerPanelBenchTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.HomePlayerPanelAlertTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.HomePlayerPanelNameLabel = New System.Windows.Forms.Label()
		Me.HomeSplitContainer1 = New System.Windows.Forms.SplitContainer()
		Me.HomeSplitContainer2 = New System.Windows.Forms.SplitContainer()
		Me.AwayTabPage = New System.Windows.Forms.TabPage()
		Me.AwayTableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.AwaySplitContainer1 = New System.Windows.Forms.SplitContainer()
		Me.AwaySplitContainer2 = New System.Windows.Forms.SplitContainer()
		Me.AwayTableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
		Me.HomePositionTabPage = New System.Windows.Forms.TabPage()
		Me.HomePositionLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
		Me.HomePositionForwardLinkLabel = New System.Windows.Forms.LinkLabel()
		Me.HomePositionBackLinkLabel = New System.Windows.Forms.LinkLabel()
		Me.HomePositionPanel = New System.Windows.Forms.Panel()
		Me.HomePositionPlayerPanel = New System.Windows.Forms.Panel()
		Me.HomePositionPlayerPanelAlertEnabledCheckBox = New System.Windows.Forms.CheckBox()
		Me.HomePositionPlayerPanelBenchDownButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelBenchUpButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelAlertDownButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelAlertUpButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelWarningDownButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelWarningUpButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelStatusHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelStatusComboBox = New System.Windows.Forms.ComboBox()
		Me.HomePositionPlayerPanelRotationGroupHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelRotationGroupComboBox = New System.Windows.Forms.ComboBox()
		Me.HomePositionPlayerPanelOptionsHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelCloseButton = New System.Windows.Forms.PictureBox()
		Me.HomePositionPlayerPanelRotationsLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelRotationsHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelMatchLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelQuarterLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelCurrentLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelTimeHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelMatchHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelQuarterHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelCurrentHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelWarningTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.HomePositionPlayerPanelApplyPlayerButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelAlertHeadingLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelReportButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelApplyQuarterButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelApplyButton = New System.Windows.Forms.Button()
		Me.HomePositionPlayerPanelBenchLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelAlertLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelWarningLabel = New System.Windows.Forms.Label()
		Me.HomePositionPlayerPanelBenchTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.HomePositionPlayerPanelAlertTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.HomePositionPlayerPanelNameLabel = New System.Windows.Forms.Label()
		Me.HomePositionDetailsPanel = New System.Windows.Forms.Panel()
		Me.HomePositionRotationsLinkLabel = New System.Windows.Forms.LinkLabel()
		Me.HomePositionRotationsMatchLabel = New System.Windows.Forms.Label()
		Me.HomePositionRotationsMatchRateLabel = New System.Windows.Forms.Label()
		Me.HomePositionRotationsMatchSpeedLabel = New System.Windows.Forms.Label()
		Me.HomePositionRotationsMatchCountLabel = New System.Windows.Forms.Label()
		Me.HomePositionRotationsQuarterLabel = New System.Windows.Forms.Label()
		Me.HomePositionRotationsQuarterRateLabel = New System.Windows.Forms.Label()
		Me.HomePositionRotationsQuarterSpeedLabel = New System.Windows.Forms.Label()
		Me.HomePositionRotationsQuarterCountLabel = New System.Windows.Forms.Label()
		Me.HomePositionMidfieldLinkLabel = New System.Windows.Forms.LinkLabel()
		Me.FieldTabPage = New System.Windows.Forms.TabPage()
		Me.FieldMainPanel = New System.Windows.Forms.Panel()
		Me.FieldMainLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
		Me.FieldAwayBenchPanel = New System.Windows.Forms.Panel()
		Me.FieldPlayerPanel = New System.Windows.Forms.Panel()
		Me.FieldPlayerPanelAlertEnabledCheckBox = New System.Windows.Forms.CheckBox()
		Me.FieldPlayerPanelBenchDownButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelBenchUpButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelAlertDownButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelAlertUpButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelWarningDownButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelWarningUpButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelStatusHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelStatusComboBox = New System.Windows.Forms.ComboBox()
		Me.FieldPlayerPanelRotationGroupHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelRotationGroupComboBox = New System.Windows.Forms.ComboBox()
		Me.FieldPlayerPanelOptionsHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelCloseButton = New System.Windows.Forms.PictureBox()
		Me.FieldPlayerPanelRotationsLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelRotationsHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelMatchLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelQuarterLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelCurrentLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelTimeHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelMatchHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelQuarterHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelCurrentHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelWarningTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.FieldPlayerPanelApplyPlayerButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelAlertHeadingLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelReportButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelApplyQuarterButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelApplyButton = New System.Windows.Forms.Button()
		Me.FieldPlayerPanelBenchLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelAlertLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelWarningLabel = New System.Windows.Forms.Label()
		Me.FieldPlayerPanelBenchTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.FieldPlayerPanelAlertTextBox = New System.Windows.Forms.MaskedTextBox()
		Me.FieldPlayerPanelNameLabel = New System.Windows.Forms.Label()
		Me.FieldHomeBenchPanel = New System.Windows.Forms.Panel()
		Me.PlayerContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.PlayerNameContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContextMenuSeperator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.InterchangeContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.SubstituteContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.SwitchTeamsContextMenu = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContextMenuSeperator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.ManualAlertContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DisableAlertsContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContextMenuSeperator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.AssessingContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.InjuredContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.IcedUpContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContextMenuSeperator4 = New System.Windows.Forms.ToolStripSeparator()
		Me.PositionContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.PositionMidfieldContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.PositionForwardContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.PositionBackContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationNoneContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
		Me.RotationBlueContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationGreenContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationOrangeContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationPinkContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationPurpleContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationRedContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RotationYellowContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContextMenuSeperator5 = New System.Windows.Forms.ToolStripSeparator()
		Me.PlayerReportContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.MainTimer = New System.Windows.Forms.Timer(Me.components)
		Me.PlayerSettingsContextItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.MainNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
		Me.HomeRotationsListView = New LanmeRel.ListViewEX()
		Me.HomeRotationsQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeRotationsTimeColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeRotationsCountColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeRotationsProjectedColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeRotationsSpeedColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeRotationsRateColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchListView = New LanmeRel.ListViewEX()
		Me.HomeBenchNumberColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchNameColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchCurrentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchBenchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchQuarterPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchMatchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchMatchPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeBenchRotationsColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldListView = New LanmeRel.ListViewEX()
		Me.HomeFieldNumberColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldNameColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldCurrentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldBenchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldQuarterPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldMatchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldMatchPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldRotationsColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorListView = New LanmeRel.ListViewEX()
		Me.HomeMonitorNumberColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorNameColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorCurrentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorBenchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorQuarterPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorMatchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorMatchPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeMonitorRotationsColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchListView = New LanmeRel.ListViewEX()
		Me.AwayBenchNumberColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchNameColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchCurrentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchBenchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchQuarterPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchMatchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchMatchPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayBenchRotationsColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldListView = New LanmeRel.ListViewEX()
		Me.AwayFieldNumberColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldNameColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldCurrentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldBenchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldQuarterPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldMatchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldMatchPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldRotationsColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorListView = New LanmeRel.ListViewEX()
		Me.AwayMonitorNumberColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorNameColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorCurrentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorBenchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorQuarterPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorMatchColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorMatchPercentColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayMonitorRotationsColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayRotationsListView = New LanmeRel.ListViewEX()
		Me.AwayRotationsQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayRotationsTimeColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayRotationsCountColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayRotationsProjectedColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayRotationsSpeedColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayRotationsRateColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomePositionRotationsListView = New LanmeRel.ListViewEX()
		Me.HomePositionRotationsQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomePositionRotationsTimeColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomePositionRotationsCountColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldRotationsListView = New LanmeRel.ListViewEX()
		Me.AwayFieldRotationsQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldRotationsTimeColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.AwayFieldRotationsCountColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeRotationListView = New LanmeRel.ListViewEX()
		Me.HomeRotationNumberColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeRotationPlayerColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeRotationTimeColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldRotationsListView = New LanmeRel.ListViewEX()
		Me.HomeFieldRotationsQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldRotationsTimeColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.HomeFieldRotationsCountColumn = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
		Me.FieldFieldPanel = New LanmeRel.PanelEX()
		Me.FieldRotationCountLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
		Me.FieldRotationCountSpeedPanel = New System.Windows.Forms.Panel()
		Me.FieldRotationCountSpeedHeaderLabel = New System.Windows.Forms.Label()
		Me.FieldRotationCountSpeedLabel = New System.Windows.Forms.Label()
		Me.FieldRotationCountQuarterPanel = New System.Windows.Forms.Panel()
		Me.FieldRotationCountQuarterHeaderLabel = New System.Windows.Forms.Label()
		Me.FieldRotationCountQuarterLabel = New System.Windows.Forms.Label()
		Me.FieldRotationCountMatchPanel = New System.Windows.Forms.Panel()
		Me.FieldRotationCountMatchHeaderLabel = New System.Windows.Forms.Label()
		Me.FieldRotationCountMatchLabel = New System.Windows.Forms.Label()
		Me.FieldAwayBackLabel = New System.Windows.Forms.Label()
		Me.FieldAwayMidfieldLabel = New System.Windows.Forms.Label()
		Me.FieldAwayForwardLabel = New System.Windows.Forms.Label()
		Me.FieldHomeForwardLabel = New System.Windows.Forms.Label()
		Me.FieldHomeBackLabel = New System.Windows.Forms.Label()
		Me.FieldHomeMidfieldLabel = New System.Windows.Forms.Label()
		Me.FieldForwardLinePanel = New System.Windows.Forms.Panel()
		Me.FieldBackLinePanel = New System.Windows.Forms.Panel()
		Me.FieldDragCheckBox = New System.Windows.Forms.CheckBox()
		Me.HomeLogoPictureBox = New System.Windows.Forms.PictureBox()
		Me.AwayLogoPictureBox = New System.Windows.Forms.PictureBox()
		Me.AwayRotationClearButton = New System.Windows.Forms.Button()
		Me.AwayRotationConfirmButton = New System.Windows.Forms.Button()
		Me.HomeNameLabel = New System.Windows.Forms.Label()
		Me.AwayNameLabel = New System.Windows.Forms.Label()
		Me.HomeRotationConfirmButton = New System.Windows.Forms.Button()
		Me.HomeRotationClearButton = New System.Windows.Forms.Button()
		Me.MenuStrip.SuspendLayout
		Me.ToolStrip.SuspendLayout
		Me.MainTabControl.SuspendLayout
		Me.HomeTabPage.SuspendLayout
		Me.HomeTableLayoutPanel1.SuspendLayout
		Me.HomeTableLayoutPanel2.SuspendLayout
		Me.HomeTableLayoutPanel3.SuspendLayout
		Me.HomePlayerPanel.SuspendLayout
		CType(Me.HomePlayerPanelCloseButton,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.HomeSplitContainer1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.HomeSplitContainer1.Panel1.SuspendLayout
		Me.HomeSplitContainer1.Panel2.SuspendLayout
		Me.HomeSplitContainer1.SuspendLayout
		CType(Me.HomeSplitContainer2,System.ComponentModel.ISupportInitialize).BeginInit
		Me.HomeSplitContainer2.Panel1.SuspendLayout
		Me.HomeSplitContainer2.Panel2.SuspendLayout
		Me.HomeSplitContainer2.SuspendLayout
		Me.AwayTabPage.SuspendLayout
		Me.AwayTableLayoutPanel1.SuspendLayout
		CType(Me.AwaySplitContainer1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.AwaySplitContainer1.Panel1.SuspendLayout
		Me.AwaySplitContainer1.Panel2.SuspendLayout
		Me.AwaySplitContainer1.SuspendLayout
		CType(Me.AwaySplitContainer2,System.ComponentModel.ISupportInitialize).BeginInit
		Me.AwaySplitContainer2.Panel1.SuspendLayout
		Me.AwaySplitContainer2.Panel2.SuspendLayout
		Me.AwaySplitContainer2.SuspendLayout
		Me.AwayTableLayoutPanel2.SuspendLayout
		Me.HomePositionTabPage.SuspendLayout
		Me.HomePositionLayoutPanel.SuspendLayout
		Me.HomePositionPanel.SuspendLayout
		Me.HomePositionPlayerPanel.SuspendLayout
		CType(Me.HomePositionPlayerPanelCloseButton,System.ComponentModel.ISupportInitialize).BeginInit
		Me.HomePositionDetailsPanel.SuspendLayout
		Me.FieldTabPage.SuspendLayout
		Me.FieldMainPanel.SuspendLayout
		Me.FieldMainLayoutPanel.SuspendLayout
		Me.FieldAwayBenchPanel.SuspendLayout
		Me.FieldPlayerPanel.SuspendLayout
		CType(Me.FieldPlayerPanelCloseButton,System.ComponentModel.ISupportInitialize).BeginInit
		Me.FieldHomeBenchPanel.SuspendLayout
		Me.PlayerContextMenu.SuspendLayout
		Me.FieldFieldPanel.SuspendLayout
		Me.FieldRotationCountLayoutPanel.SuspendLayout
		Me.FieldRotationCountSpeedPanel.SuspendLayout
		Me.FieldRotationCountQuarterPanel.SuspendLayout
		Me.FieldRotationCountMatchPanel.SuspendLayout
		CType(Me.HomeLogoPictureBox,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.AwayLogoPictureBox,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'MenuStrip
		'
		Me.MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionLabel, Me.FileMenuItem, Me.ViewMenuItem, Me.ReportsMenuItem, Me.OptionsMenuItem, Me.HelpMenuItem})
		Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip.Name = "MenuStrip"
		Me.MenuStrip.Size = New System.Drawing.Size(1008, 25)
		Me.MenuStrip.TabIndex = 0
		Me.MenuStrip.Text = "MenuStrip1"
		'
		'ConnectionLabel
		'
		Me.ConnectionLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ConnectionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ConnectionLabel.ForeColor = System.Drawing.Color.Red
		Me.ConnectionLabel.Image = Global.LanmeRel.My.Resources.Resources.DisconnectedIcon
		Me.ConnectionLabel.Name = "ConnectionLabel"
		Me.ConnectionLabel.Size = New System.Drawing.Size(127, 21)
		Me.ConnectionLabel.Text = "Server Stopped"
		'
		'FileMenuItem
		'
		Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunServerMenuItem, Me.ToolStripSeparator1, Me.ExitMenuItem})
		Me.FileMenuItem.Name = "FileMenuItem"
		Me.FileMenuItem.Size = New System.Drawing.Size(37, 21)
		Me.FileMenuItem.Text = "File"
		'
		'RunServerMenuItem
		'
		Me.RunServerMenuItem.Name = "RunServerMenuItem"
		Me.RunServerMenuItem.Size = New System.Drawing.Size(142, 22)
		Me.RunServerMenuItem.Text = "Start Server..."
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(139, 6)
		'
		'ExitMenuItem
		'
		Me.ExitMenuItem.Name = "ExitMenuItem"
		Me.ExitMenuItem.Size = New System.Drawing.Size(142, 22)
		Me.ExitMenuItem.Text = "Exit"
		'
		'ViewMenuItem
		'
		Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScoreboardMenuItem, Me.ToolStripSeparator6, Me.PlayerDisplayMenuItem, Me.ShowPlayerPanelsMenuItem, Me.ShowFieldPositionsMenuItem, Me.InverseFieldColoursMenuItem})
		Me.ViewMenuItem.Name = "ViewMenuItem"
		Me.ViewMenuItem.Size = New System.Drawing.Size(44, 21)
		Me.ViewMenuItem.Text = "View"
		'
		'ScoreboardMenuItem
		'
		Me.ScoreboardMenuItem.Name = "ScoreboardMenuItem"
		Me.ScoreboardMenuItem.Size = New System.Drawing.Size(191, 22)
		Me.ScoreboardMenuItem.Text = "Scoreboard..."
		'
		'ToolStripSeparator6
		'
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(188, 6)
		'
		'PlayerDisplayMenuItem
		'
		Me.PlayerDisplayMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisplayNumberMenuItem, Me.ToolStripSeparator5, Me.DisplayFirstInitialMenuItem, Me.DisplayFirstNameMenuItem, Me.DisplayCustomNameMenuItem})
		Me.PlayerDisplayMenuItem.Name = "PlayerDisplayMenuItem"
		Me.PlayerDisplayMenuItem.Size = New System.Drawing.Size(191, 22)
		Me.PlayerDisplayMenuItem.Text = "Player Name Display..."
		'
		'DisplayNumberMenuItem
		'
		Me.DisplayNumberMenuItem.CheckOnClick = true
		Me.DisplayNumberMenuItem.Name = "DisplayNumberMenuItem"
		Me.DisplayNumberMenuItem.Size = New System.Drawing.Size(183, 22)
		Me.DisplayNumberMenuItem.Text = "Show Number"
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(180, 6)
		'
		'DisplayFirstInitialMenuItem
		'
		Me.DisplayFirstInitialMenuItem.CheckOnClick = true
		Me.DisplayFirstInitialMenuItem.Name = "DisplayFirstInitialMenuItem"
		Me.DisplayFirstInitialMenuItem.Size = New System.Drawing.Size(183, 22)
		Me.DisplayFirstInitialMenuItem.Text = "Show First Initial"
		'
		'DisplayFirstNameMenuItem
		'
		Me.DisplayFirstNameMenuItem.CheckOnClick = true
		Me.DisplayFirstNameMenuItem.Name = "DisplayFirstNameMenuItem"
		Me.DisplayFirstNameMenuItem.Size = New System.Drawing.Size(183, 22)
		Me.DisplayFirstNameMenuItem.Text = "Show First Name"
		'
		'DisplayCustomNameMenuItem
		'
		Me.DisplayCustomNameMenuItem.CheckOnClick = true
		Me.DisplayCustomNameMenuItem.Name = "DisplayCustomNameMenuItem"
		Me.DisplayCustomNameMenuItem.Size = New System.Drawing.Size(183, 22)
		Me.DisplayCustomNameMenuItem.Text = "Show Custom Name"
		'
		'ShowPlayerPanelsMenuItem
		'
		Me.ShowPlayerPanelsMenuItem.CheckOnClick = true
		Me.ShowPlayerPanelsMenuItem.Name = "ShowPlayerPanelsMenuItem"
		Me.ShowPlayerPanelsMenuItem.Size = New System.Drawing.Size(191, 22)
		Me.ShowPlayerPanelsMenuItem.Text = "Show Player Panels"
		'
		'ShowFieldPositionsMenuItem
		'
		Me.ShowFieldPositionsMenuItem.CheckOnClick = true
		Me.ShowFieldPositionsMenuItem.Name = "ShowFieldPositionsMenuItem"
		Me.ShowFieldPositionsMenuItem.Size = New System.Drawing.Size(191, 22)
		Me.ShowFieldPositionsMenuItem.Text = "Show Field Positions"
		'
		'InverseFieldColoursMenuItem
		'
		Me.InverseFieldColoursMenuItem.CheckOnClick = true
		Me.InverseFieldColoursMenuItem.Name = "InverseFieldColoursMenuItem"
		Me.InverseFieldColoursMenuItem.Size = New System.Drawing.Size(191, 22)
		Me.InverseFieldColoursMenuItem.Text = "Inverse Field Colours"
		'
		'ReportsMenuItem
		'
		Me.ReportsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatchReportMenuItem, Me.PositionMatchReportMenuItem, Me.DetailedMatchReportMenuItem, Me.ProjectsReportMenuItem, Me.ToolStripSeparator3, Me.GoalReportMenuItem, Me.RotationsReportMenuItem, Me.RotationBreakdownReportMenuItem, Me.ToolStripSeparator10, Me.PlayerMatchReportMenuItem})
		Me.ReportsMenuItem.Name = "ReportsMenuItem"
		Me.ReportsMenuItem.Size = New System.Drawing.Size(59, 21)
		Me.ReportsMenuItem.Text = "Reports"
		'
		'MatchReportMenuItem
		'
		Me.MatchReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeMatchReportMenuItem, Me.AwayMatchReportMenuItem})
		Me.MatchReportMenuItem.Name = "MatchReportMenuItem"
		Me.MatchReportMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.MatchReportMenuItem.Text = "Match Report..."
		'
		'HomeMatchReportMenuItem
		'
		Me.HomeMatchReportMenuItem.Name = "HomeMatchReportMenuItem"
		Me.HomeMatchReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.HomeMatchReportMenuItem.Text = "Home"
		Me.HomeMatchReportMenuItem.Visible = false
		'
		'AwayMatchReportMenuItem
		'
		Me.AwayMatchReportMenuItem.Name = "AwayMatchReportMenuItem"
		Me.AwayMatchReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.AwayMatchReportMenuItem.Text = "Away"
		Me.AwayMatchReportMenuItem.Visible = false
		'
		'PositionMatchReportMenuItem
		'
		Me.PositionMatchReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomePositionReportMenuItem, Me.AwayPositionReportMenuItem})
		Me.PositionMatchReportMenuItem.Name = "PositionMatchReportMenuItem"
		Me.PositionMatchReportMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.PositionMatchReportMenuItem.Text = "Position Match Report..."
		'
		'HomePositionReportMenuItem
		'
		Me.HomePositionReportMenuItem.Name = "HomePositionReportMenuItem"
		Me.HomePositionReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.HomePositionReportMenuItem.Text = "Home"
		Me.HomePositionReportMenuItem.Visible = false
		'
		'AwayPositionReportMenuItem
		'
		Me.AwayPositionReportMenuItem.Name = "AwayPositionReportMenuItem"
		Me.AwayPositionReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.AwayPositionReportMenuItem.Text = "Away"
		Me.AwayPositionReportMenuItem.Visible = false
		'
		'DetailedMatchReportMenuItem
		'
		Me.DetailedMatchReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeDetailedMatchReportMenuItem, Me.AwayDetailedMatchReportMenuItem})
		Me.DetailedMatchReportMenuItem.Name = "DetailedMatchReportMenuItem"
		Me.DetailedMatchReportMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.DetailedMatchReportMenuItem.Text = "Detailed Match Report..."
		'
		'HomeDetailedMatchReportMenuItem
		'
		Me.HomeDetailedMatchReportMenuItem.Name = "HomeDetailedMatchReportMenuItem"
		Me.HomeDetailedMatchReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.HomeDetailedMatchReportMenuItem.Text = "Home"
		Me.HomeDetailedMatchReportMenuItem.Visible = false
		'
		'AwayDetailedMatchReportMenuItem
		'
		Me.AwayDetailedMatchReportMenuItem.Name = "AwayDetailedMatchReportMenuItem"
		Me.AwayDetailedMatchReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.AwayDetailedMatchReportMenuItem.Text = "Away"
		Me.AwayDetailedMatchReportMenuItem.Visible = false
		'
		'ProjectsReportMenuItem
		'
		Me.ProjectsReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeProjectionsReportMenuItem, Me.AwayProjectionsReportMenuItem})
		Me.ProjectsReportMenuItem.Name = "ProjectsReportMenuItem"
		Me.ProjectsReportMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.ProjectsReportMenuItem.Text = "Pro&jections Report..."
		'
		'HomeProjectionsReportMenuItem
		'
		Me.HomeProjectionsReportMenuItem.Name = "HomeProjectionsReportMenuItem"
		Me.HomeProjectionsReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.HomeProjectionsReportMenuItem.Text = "Home"
		Me.HomeProjectionsReportMenuItem.Visible = false
		'
		'AwayProjectionsReportMenuItem
		'
		Me.AwayProjectionsReportMenuItem.Name = "AwayProjectionsReportMenuItem"
		Me.AwayProjectionsReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.AwayProjectionsReportMenuItem.Text = "Away"
		Me.AwayProjectionsReportMenuItem.Visible = false
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(225, 6)
		'
		'GoalReportMenuItem
		'
		Me.GoalReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeGoalReportMenuItem, Me.AwayGoalReportMenuItem})
		Me.GoalReportMenuItem.Name = "GoalReportMenuItem"
		Me.GoalReportMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.GoalReportMenuItem.Text = "Goal Report..."
		'
		'HomeGoalReportMenuItem
		'
		Me.HomeGoalReportMenuItem.Name = "HomeGoalReportMenuItem"
		Me.HomeGoalReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.HomeGoalReportMenuItem.Text = "Home"
		Me.HomeGoalReportMenuItem.Visible = false
		'
		'AwayGoalReportMenuItem
		'
		Me.AwayGoalReportMenuItem.Name = "AwayGoalReportMenuItem"
		Me.AwayGoalReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.AwayGoalReportMenuItem.Text = "Away"
		Me.AwayGoalReportMenuItem.Visible = false
		'
		'RotationsReportMenuItem
		'
		Me.RotationsReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeRotationsReportMenuItem, Me.AwayRotationsReportMenuItem})
		Me.RotationsReportMenuItem.Name = "RotationsReportMenuItem"
		Me.RotationsReportMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.RotationsReportMenuItem.Text = "Rotations Report..."
		'
		'HomeRotationsReportMenuItem
		'
		Me.HomeRotationsReportMenuItem.Name = "HomeRotationsReportMenuItem"
		Me.HomeRotationsReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.HomeRotationsReportMenuItem.Text = "Home"
		Me.HomeRotationsReportMenuItem.Visible = false
		'
		'AwayRotationsReportMenuItem
		'
		Me.AwayRotationsReportMenuItem.Name = "AwayRotationsReportMenuItem"
		Me.AwayRotationsReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.AwayRotationsReportMenuItem.Text = "Away"
		Me.AwayRotationsReportMenuItem.Visible = false
		'
		'RotationBreakdownReportMenuItem
		'
		Me.RotationBreakdownReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeRotationBreakdownReportMenuItem, Me.AwayRotationBreakdownReportMenuItem})
		Me.RotationBreakdownReportMenuItem.Name = "RotationBreakdownReportMenuItem"
		Me.RotationBreakdownReportMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.RotationBreakdownReportMenuItem.Text = "Rotation Breakdown Report..."
		'
		'HomeRotationBreakdownReportMenuItem
		'
		Me.HomeRotationBreakdownReportMenuItem.Name = "HomeRotationBreakdownReportMenuItem"
		Me.HomeRotationBreakdownReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.HomeRotationBreakdownReportMenuItem.Text = "Home"
		Me.HomeRotationBreakdownReportMenuItem.Visible = false
		'
		'AwayRotationBreakdownReportMenuItem
		'
		Me.AwayRotationBreakdownReportMenuItem.Name = "AwayRotationBreakdownReportMenuItem"
		Me.AwayRotationBreakdownReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.AwayRotationBreakdownReportMenuItem.Text = "Away"
		Me.AwayRotationBreakdownReportMenuItem.Visible = false
		'
		'ToolStripSeparator10
		'
		Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
		Me.ToolStripSeparator10.Size = New System.Drawing.Size(225, 6)
		'
		'PlayerMatchReportMenuItem
		'
		Me.PlayerMatchReportMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomePlayerMatchReportMenuItem, Me.AwayPlayerMatchReportMenuItem})
		Me.PlayerMatchReportMenuItem.Name = "PlayerMatchReportMenuItem"
		Me.PlayerMatchReportMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.PlayerMatchReportMenuItem.Text = "Player Match Report..."
		'
		'HomePlayerMatchReportMenuItem
		'
		Me.HomePlayerMatchReportMenuItem.Name = "HomePlayerMatchReportMenuItem"
		Me.HomePlayerMatchReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.HomePlayerMatchReportMenuItem.Text = "Home"
		Me.HomePlayerMatchReportMenuItem.Visible = false
		'
		'AwayPlayerMatchReportMenuItem
		'
		Me.AwayPlayerMatchReportMenuItem.Name = "AwayPlayerMatchReportMenuItem"
		Me.AwayPlayerMatchReportMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.AwayPlayerMatchReportMenuItem.Text = "Away"
		Me.AwayPlayerMatchReportMenuItem.Visible = false
		'
		'OptionsMenuItem
		'
		Me.OptionsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsMenuItem, Me.ToolStripSeparator7, Me.FieldDragMenuItem, Me.WarningAlertSystemMenuItem, Me.RotationSwitchSystemMenuItem, Me.GoalCheckSystemMenuItem})
		Me.OptionsMenuItem.Name = "OptionsMenuItem"
		Me.OptionsMenuItem.Size = New System.Drawing.Size(61, 21)
		Me.OptionsMenuItem.Text = "Options"
		'
		'SettingsMenuItem
		'
		Me.SettingsMenuItem.Name = "SettingsMenuItem"
		Me.SettingsMenuItem.Size = New System.Drawing.Size(213, 22)
		Me.SettingsMenuItem.Text = "Settings..."
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(210, 6)
		'
		'FieldDragMenuItem
		'
		Me.FieldDragMenuItem.CheckOnClick = true
		Me.FieldDragMenuItem.Name = "FieldDragMenuItem"
		Me.FieldDragMenuItem.Size = New System.Drawing.Size(213, 22)
		Me.FieldDragMenuItem.Text = "Enable Field Drag"
		'
		'WarningAlertSystemMenuItem
		'
		Me.WarningAlertSystemMenuItem.Checked = true
		Me.WarningAlertSystemMenuItem.CheckOnClick = true
		Me.WarningAlertSystemMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
		Me.WarningAlertSystemMenuItem.Name = "WarningAlertSystemMenuItem"
		Me.WarningAlertSystemMenuItem.Size = New System.Drawing.Size(213, 22)
		Me.WarningAlertSystemMenuItem.Text = "Enable Warnings/Alerts"
		'
		'RotationSwitchSystemMenuItem
		'
		Me.RotationSwitchSystemMenuItem.CheckOnClick = true
		Me.RotationSwitchSystemMenuItem.Name = "RotationSwitchSystemMenuItem"
		Me.RotationSwitchSystemMenuItem.Size = New System.Drawing.Size(213, 22)
		Me.RotationSwitchSystemMenuItem.Text = "Enable Rotation Switching"
		'
		'GoalCheckSystemMenuItem
		'
		Me.GoalCheckSystemMenuItem.Checked = true
		Me.GoalCheckSystemMenuItem.CheckOnClick = true
		Me.GoalCheckSystemMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
		Me.GoalCheckSystemMenuItem.Name = "GoalCheckSystemMenuItem"
		Me.GoalCheckSystemMenuItem.Size = New System.Drawing.Size(213, 22)
		Me.GoalCheckSystemMenuItem.Text = "Enable Goal Check System"
		'
		'HelpMenuItem
		'
		Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RotationSpeedMenuItem, Me.GoalCheckHelpMenuItem, Me.ToolStripSeparator9, Me.AboutMenuItem})
		Me.HelpMenuItem.Name = "HelpMenuItem"
		Me.HelpMenuItem.Size = New System.Drawing.Size(44, 21)
		Me.HelpMenuItem.Text = "Help"
		'
		'RotationSpeedMenuItem
		'
		Me.RotationSpeedMenuItem.Name = "RotationSpeedMenuItem"
		Me.RotationSpeedMenuItem.Size = New System.Drawing.Size(184, 22)
		Me.RotationSpeedMenuItem.Text = "Rotation Speed..."
		'
		'GoalCheckHelpMenuItem
		'
		Me.GoalCheckHelpMenuItem.Name = "GoalCheckHelpMenuItem"
		Me.GoalCheckHelpMenuItem.Size = New System.Drawing.Size(184, 22)
		Me.GoalCheckHelpMenuItem.Text = "Goal Check System..."
		'
		'ToolStripSeparator9
		'
		Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
		Me.ToolStripSeparator9.Size = New System.Drawing.Size(181, 6)
		'
		'AboutMenuItem
		'
		Me.AboutMenuItem.Name = "AboutMenuItem"
		Me.AboutMenuItem.Size = New System.Drawing.Size(184, 22)
		Me.AboutMenuItem.Text = "About LanmeRel..."
		'
		'ToolStrip
		'
		Me.ToolStrip.AutoSize = false
		Me.ToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ToolStrip.CanOverflow = false
		Me.ToolStrip.Font = New System.Drawing.Font("Segoe UI Semibold", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoButton, Me.ToolStripSeparator11, Me.StartQuarterButton, Me.ReplayQuarterButton, Me.ChangePlayersButton, Me.PauseQuarterButton, Me.ToolStripSeparator2, Me.HomeGoalButton, Me.AwayGoalButton, Me.CurrentTimeLabel})
		Me.ToolStrip.Location = New System.Drawing.Point(0, 25)
		Me.ToolStrip.Name = "ToolStrip"
		Me.ToolStrip.Padding = New System.Windows.Forms.Padding(5, 0, 0, 1)
		Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
		Me.ToolStrip.Size = New System.Drawing.Size(1008, 30)
		Me.ToolStrip.Stretch = true
		Me.ToolStrip.TabIndex = 1
		Me.ToolStrip.Text = "ToolStrip1"
		'
		'UndoButton
		'
		Me.UndoButton.Image = Global.LanmeRel.My.Resources.Resources.UndoIcon
		Me.UndoButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.UndoButton.Margin = New System.Windows.Forms.Padding(0)
		Me.UndoButton.Name = "UndoButton"
		Me.UndoButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
		Me.UndoButton.Size = New System.Drawing.Size(66, 29)
		Me.UndoButton.Text = "Undo"
		'
		'ToolStripSeparator11
		'
		Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
		Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 29)
		'
		'StartQuarterButton
		'
		Me.StartQuarterButton.Image = Global.LanmeRel.My.Resources.Resources.PlayIcon
		Me.StartQuarterButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.StartQuarterButton.Margin = New System.Windows.Forms.Padding(0)
		Me.StartQuarterButton.Name = "StartQuarterButton"
		Me.StartQuarterButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
		Me.StartQuarterButton.Size = New System.Drawing.Size(99, 29)
		Me.StartQuarterButton.Text = "Start Match"
		'
		'ReplayQuarterButton
		'
		Me.ReplayQuarterButton.Image = Global.LanmeRel.My.Resources.Resources.PlayIcon
		Me.ReplayQuarterButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ReplayQuarterButton.Margin = New System.Windows.Forms.Padding(0)
		Me.ReplayQuarterButton.Name = "ReplayQuarterButton"
		Me.ReplayQuarterButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
		Me.ReplayQuarterButton.Size = New System.Drawing.Size(115, 29)
		Me.ReplayQuarterButton.Text = "Replay Quarter"
		Me.ReplayQuarterButton.Visible = false
		'
		'ChangePlayersButton
		'
		Me.ChangePlayersButton.Image = Global.LanmeRel.My.Resources.Resources.SquadIcon
		Me.ChangePlayersButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ChangePlayersButton.Margin = New System.Windows.Forms.Padding(0)
		Me.ChangePlayersButton.Name = "ChangePlayersButton"
		Me.ChangePlayersButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
		Me.ChangePlayersButton.Size = New System.Drawing.Size(117, 29)
		Me.ChangePlayersButton.Text = "Change Players"
		'
		'PauseQuarterButton
		'
		Me.PauseQuarterButton.Image = Global.LanmeRel.My.Resources.Resources.PauseIcon
		Me.PauseQuarterButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.PauseQuarterButton.Margin = New System.Windows.Forms.Padding(0)
		Me.PauseQuarterButton.Name = "PauseQuarterButton"
		Me.PauseQuarterButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
		Me.PauseQuarterButton.Size = New System.Drawing.Size(111, 29)
		Me.PauseQuarterButton.Text = "Pause Quarter"
		Me.PauseQuarterButton.Visible = false
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
		Me.ToolStripSeparator2.Visible = false
		'
		'HomeGoalButton
		'
		Me.HomeGoalButton.Image = Global.LanmeRel.My.Resources.Resources.GoalsIcon
		Me.HomeGoalButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.HomeGoalButton.Margin = New System.Windows.Forms.Padding(0)
		Me.HomeGoalButton.Name = "HomeGoalButton"
		Me.HomeGoalButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
		Me.HomeGoalButton.Size = New System.Drawing.Size(97, 29)
		Me.HomeGoalButton.Text = "Home Goal"
		Me.HomeGoalButton.Visible = false
		'
		Call InitializeComponentPart2
		Call InitializeComponentPart3
		Call InitializeComponentPart4
		Call InitializeComponentPart5
	End Sub
End Class
End Namespace

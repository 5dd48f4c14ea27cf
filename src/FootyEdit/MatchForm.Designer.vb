Namespace FootyEdit
Partial Class MatchForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatchForm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideoSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BufferMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataTagMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideoTagMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideoMergeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.FootyStatTabPage = New System.Windows.Forms.TabPage()
        Me.StatisticsSplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.StatisticsFilterTreeView = New TreeViewEX()
        Me.MainTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.StatisticsTopPanel = New System.Windows.Forms.Panel()
        Me.StatisticsCompileButton = New System.Windows.Forms.Button()
        Me.StatisticsSelectAllCheckBox = New System.Windows.Forms.CheckBox()
        Me.StatisticsSplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.StatisticsListView = New ListViewEX()
        Me.StatisticsCheckBoxColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsStartTimeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsTeamColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsPlayerColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsStatisticColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsZoneColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsRegionColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsEndTimeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsPreBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatisticsPostBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.FootyStatCustomListView = New ListViewEX()
        Me.FootyStatCustomCheckBoxColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomStartTimeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomTeamColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomPlayerColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomStatisticColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomZoneColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomRegionColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomEndTimeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomPreBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomPostBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FootyStatCustomTopPanel = New System.Windows.Forms.Panel()
        Me.FootyStatCustomLabel = New System.Windows.Forms.Label()
        Me.FootyStatCustomCompileButton = New System.Windows.Forms.Button()
        Me.FootyStatCustomSelectAllCheckBox = New System.Windows.Forms.CheckBox()
        Me.FootyStatToolStrip = New System.Windows.Forms.ToolStrip()
        Me.Quarter1Button = New System.Windows.Forms.ToolStripButton()
        Me.Quarter2Button = New System.Windows.Forms.ToolStripButton()
        Me.Quarter3Button = New System.Windows.Forms.ToolStripButton()
        Me.Quarter4Button = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegionFieldButton = New System.Windows.Forms.ToolStripButton()
        Me.RegionCentreBounceButton = New System.Windows.Forms.ToolStripButton()
        Me.RegionAroundBounceButton = New System.Windows.Forms.ToolStripButton()
        Me.RegionThrowInButton = New System.Windows.Forms.ToolStripButton()
        Me.RegionHomeKickInButton = New System.Windows.Forms.ToolStripButton()
        Me.RegionAwayKickInButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoneBackButton = New System.Windows.Forms.ToolStripButton()
        Me.ZoneMidfieldButton = New System.Windows.Forms.ToolStripButton()
        Me.ZoneForwardButton = New System.Windows.Forms.ToolStripButton()
        Me.DataTagTabPage = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataTagRightLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.DataTagHistoryButtonLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.DataTagEditButton = New System.Windows.Forms.Button()
        Me.DataTagDeleteButton = New System.Windows.Forms.Button()
        Me.DataTagListView = New ListViewEX()
        Me.DataTagCheckColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataTagQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataTagStartTimeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataTagNameColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataTagEndTimeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataTagPreBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataTagPostBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataTagCompileButton = New System.Windows.Forms.Button()
        Me.DataTagSelectAllCheckBox = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataTagImportButton = New System.Windows.Forms.Button()
        Me.DataTagExportButton = New System.Windows.Forms.Button()
        Me.DataTagPanel = New System.Windows.Forms.Panel()
        Me.DataTagToolStrip = New System.Windows.Forms.ToolStrip()
        Me.DataTagUndoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataTagStartQuarterButton = New System.Windows.Forms.ToolStripButton()
        Me.DataTagPauseQuarterButton = New System.Windows.Forms.ToolStripButton()
        Me.DataTagCurrentTimeLabel = New System.Windows.Forms.ToolStripLabel()
        Me.VideoTagTabPage = New System.Windows.Forms.TabPage()
        Me.VideoTagMainLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.VideoTagImportButton = New System.Windows.Forms.Button()
        Me.VideoTagExportButton = New System.Windows.Forms.Button()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.VideoTagButton = New System.Windows.Forms.Button()
        Me.VideoTagQuarterComboBox = New System.Windows.Forms.ComboBox()
        Me.VideoTagTimeLabel = New System.Windows.Forms.Label()
        Me.VideoTagMediaPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.VideoTagRightLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.VideoTagHistoryButtonLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.VideoTagEditButton = New System.Windows.Forms.Button()
        Me.VideoTagDeleteButton = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.VideoTagCompileButton = New System.Windows.Forms.Button()
        Me.VideoTagSelectAllCheckBox = New System.Windows.Forms.CheckBox()
        Me.VideoTagListView = New ListViewEX()
        Me.VideoTagCheckColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoTagQuarterColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoTagStartTimeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoTagNameColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoTagEndTimeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoTagPreBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoTagPostBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DataTagMatchTimer = New System.Windows.Forms.Timer(Me.components)
        Me.VideoTagTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.FootyStatTabPage.SuspendLayout()
        CType(Me.StatisticsSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatisticsSplitContainer1.Panel1.SuspendLayout()
        Me.StatisticsSplitContainer1.Panel2.SuspendLayout()
        Me.StatisticsSplitContainer1.SuspendLayout()
        Me.MainTableLayoutPanel.SuspendLayout()
        Me.StatisticsTopPanel.SuspendLayout()
        CType(Me.StatisticsSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatisticsSplitContainer2.Panel1.SuspendLayout()
        Me.StatisticsSplitContainer2.Panel2.SuspendLayout()
        Me.StatisticsSplitContainer2.SuspendLayout()
        Me.FootyStatCustomLayoutPanel.SuspendLayout()
        Me.FootyStatCustomTopPanel.SuspendLayout()
        Me.FootyStatToolStrip.SuspendLayout()
        Me.DataTagTabPage.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.DataTagRightLayoutPanel.SuspendLayout()
        Me.DataTagHistoryButtonLayoutPanel.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.DataTagToolStrip.SuspendLayout()
        Me.VideoTagTabPage.SuspendLayout()
        Me.VideoTagMainLayoutPanel.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.VideoTagMediaPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VideoTagRightLayoutPanel.SuspendLayout()
        Me.VideoTagHistoryButtonLayoutPanel.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.EditToolStripMenuItem, Me.ToolsMenuItem, Me.HelpMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip.TabIndex = 2
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitMenuItem})
        Me.FileMenuItem.Name = "FileMenuItem"
        Me.FileMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileMenuItem.Text = "File"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VideoSettingsMenuItem, Me.BufferMenuItem, Me.DataTagMenuItem, Me.VideoTagMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'VideoSettingsMenuItem
        '
        Me.VideoSettingsMenuItem.Name = "VideoSettingsMenuItem"
        Me.VideoSettingsMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.VideoSettingsMenuItem.Text = "Video Settings..."
        '
        'BufferMenuItem
        '
        Me.BufferMenuItem.Name = "BufferMenuItem"
        Me.BufferMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.BufferMenuItem.Text = "Buffer Settings..."
        Me.BufferMenuItem.Visible = False
        '
        'DataTagMenuItem
        '
        Me.DataTagMenuItem.Name = "DataTagMenuItem"
        Me.DataTagMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.DataTagMenuItem.Text = "DataTag Settings..."
        '
        'VideoTagMenuItem
        '
        Me.VideoTagMenuItem.Name = "VideoTagMenuItem"
        Me.VideoTagMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.VideoTagMenuItem.Text = "VideoTag Settings..."
        Me.VideoTagMenuItem.Visible = False
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VideoMergeMenuItem})
        Me.ToolsMenuItem.Name = "ToolsMenuItem"
        Me.ToolsMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsMenuItem.Text = "Tools"
        '
        'VideoMergeMenuItem
        '
        Me.VideoMergeMenuItem.Name = "VideoMergeMenuItem"
        Me.VideoMergeMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.VideoMergeMenuItem.Text = "Merge Video Files..."
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenuItem.Text = "Help"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.AboutMenuItem.Text = "About LanmeRel..."
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.FootyStatTabPage)
        Me.MainTabControl.Controls.Add(Me.DataTagTabPage)
        Me.MainTabControl.Controls.Add(Me.VideoTagTabPage)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.ItemSize = New System.Drawing.Size(175, 18)
        Me.MainTabControl.Location = New System.Drawing.Point(0, 24)
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Padding = New System.Drawing.Point(0, 0)
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(1008, 705)
        Me.MainTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MainTabControl.TabIndex = 51
        '
        'FootyStatTabPage
        '
        Me.FootyStatTabPage.Controls.Add(Me.StatisticsSplitContainer1)
        Me.FootyStatTabPage.Controls.Add(Me.FootyStatToolStrip)
        Me.FootyStatTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FootyStatTabPage.Name = "FootyStatTabPage"
        Me.FootyStatTabPage.Size = New System.Drawing.Size(1000, 679)
        Me.FootyStatTabPage.TabIndex = 0
        Me.FootyStatTabPage.Text = "FootyStat"
        Me.FootyStatTabPage.UseVisualStyleBackColor = True
        '
        'StatisticsSplitContainer1
        '
        Me.StatisticsSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatisticsSplitContainer1.Location = New System.Drawing.Point(0, 30)
        Me.StatisticsSplitContainer1.Name = "StatisticsSplitContainer1"
        '
        'StatisticsSplitContainer1.Panel1
        '
        Me.StatisticsSplitContainer1.Panel1.Controls.Add(Me.StatisticsFilterTreeView)
        '
        'StatisticsSplitContainer1.Panel2
        '
        Me.StatisticsSplitContainer1.Panel2.Controls.Add(Me.MainTableLayoutPanel)
        Me.StatisticsSplitContainer1.Size = New System.Drawing.Size(1000, 649)
        Me.StatisticsSplitContainer1.SplitterDistance = 187
        Me.StatisticsSplitContainer1.TabIndex = 53
        '
        'StatisticsFilterTreeView
        '
        Me.StatisticsFilterTreeView.CheckBoxes = True
        Me.StatisticsFilterTreeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatisticsFilterTreeView.Location = New System.Drawing.Point(0, 0)
        Me.StatisticsFilterTreeView.Name = "StatisticsFilterTreeView"
        Me.StatisticsFilterTreeView.Size = New System.Drawing.Size(187, 649)
        Me.StatisticsFilterTreeView.TabIndex = 53
        '
        'MainTableLayoutPanel
        '
        Me.MainTableLayoutPanel.ColumnCount = 1
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 809.0!))
        Me.MainTableLayoutPanel.Controls.Add(Me.StatisticsTopPanel, 0, 0)
        Me.MainTableLayoutPanel.Controls.Add(Me.StatisticsSplitContainer2, 0, 1)
        Me.MainTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainTableLayoutPanel.Name = "MainTableLayoutPanel"
        Me.MainTableLayoutPanel.RowCount = 2
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MainTableLayoutPanel.Size = New System.Drawing.Size(809, 649)
        Me.MainTableLayoutPanel.TabIndex = 51
        '
        'StatisticsTopPanel
        '
        Me.StatisticsTopPanel.Controls.Add(Me.StatisticsCompileButton)
        Me.StatisticsTopPanel.Controls.Add(Me.StatisticsSelectAllCheckBox)
        Me.StatisticsTopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatisticsTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.StatisticsTopPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.StatisticsTopPanel.Name = "StatisticsTopPanel"
        Me.StatisticsTopPanel.Size = New System.Drawing.Size(809, 26)
        Me.StatisticsTopPanel.TabIndex = 54
        '
        'StatisticsCompileButton
        '
        Me.StatisticsCompileButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatisticsCompileButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatisticsCompileButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StatisticsCompileButton.Location = New System.Drawing.Point(646, 2)
        Me.StatisticsCompileButton.Name = "StatisticsCompileButton"
        Me.StatisticsCompileButton.Size = New System.Drawing.Size(160, 23)
        Me.StatisticsCompileButton.TabIndex = 51
        Me.StatisticsCompileButton.Text = "Compile Video"
        Me.StatisticsCompileButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StatisticsCompileButton.UseVisualStyleBackColor = True
        '
        'StatisticsSelectAllCheckBox
        '
        Me.StatisticsSelectAllCheckBox.AutoSize = True
        Me.StatisticsSelectAllCheckBox.Checked = True
        Me.StatisticsSelectAllCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatisticsSelectAllCheckBox.Location = New System.Drawing.Point(3, 7)
        Me.StatisticsSelectAllCheckBox.Name = "StatisticsSelectAllCheckBox"
        Me.StatisticsSelectAllCheckBox.Size = New System.Drawing.Size(72, 17)
        Me.StatisticsSelectAllCheckBox.TabIndex = 50
        Me.StatisticsSelectAllCheckBox.Text = "Select All"
        Me.StatisticsSelectAllCheckBox.UseVisualStyleBackColor = True
        '
        'StatisticsSplitContainer2
        '
        Me.StatisticsSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatisticsSplitContainer2.Location = New System.Drawing.Point(0, 26)
        Me.StatisticsSplitContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.StatisticsSplitContainer2.Name = "StatisticsSplitContainer2"
        Me.StatisticsSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'StatisticsSplitContainer2.Panel1
        '
        Me.StatisticsSplitContainer2.Panel1.Controls.Add(Me.StatisticsListView)
        '
        'StatisticsSplitContainer2.Panel2
        '
        Me.StatisticsSplitContainer2.Panel2.Controls.Add(Me.FootyStatCustomLayoutPanel)
        Me.StatisticsSplitContainer2.Size = New System.Drawing.Size(809, 623)
        Me.StatisticsSplitContainer2.SplitterDistance = 402
        Me.StatisticsSplitContainer2.TabIndex = 53
        '
        'StatisticsListView
        '
        Me.StatisticsListView.AllowColumnReorder = True
        Me.StatisticsListView.CheckBoxes = True
        Me.StatisticsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.StatisticsCheckBoxColumn, Me.StatisticsQuarterColumn, Me.StatisticsStartTimeColumn, Me.StatisticsTeamColumn, Me.StatisticsPlayerColumn, Me.StatisticsStatisticColumn, Me.StatisticsZoneColumn, Me.StatisticsRegionColumn, Me.StatisticsEndTimeColumn, Me.StatisticsPreBufferColumn, Me.StatisticsPostBufferColumn})
        Me.StatisticsListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatisticsListView.FullRowSelect = True
        Me.StatisticsListView.GridLines = True
        Me.StatisticsListView.Location = New System.Drawing.Point(0, 0)
        Me.StatisticsListView.Margin = New System.Windows.Forms.Padding(0)
        Me.StatisticsListView.MultiSelect = False
        Me.StatisticsListView.Name = "StatisticsListView"
        Me.StatisticsListView.Size = New System.Drawing.Size(809, 402)
        Me.StatisticsListView.TabIndex = 51
        Me.StatisticsListView.UseCompatibleStateImageBehavior = False
        Me.StatisticsListView.View = System.Windows.Forms.View.Details
        '
        'StatisticsCheckBoxColumn
        '
        Me.StatisticsCheckBoxColumn.DisplayIndex = 3
        Me.StatisticsCheckBoxColumn.Text = ""
        Me.StatisticsCheckBoxColumn.Width = 20
        '
        'StatisticsQuarterColumn
        '
        Me.StatisticsQuarterColumn.DisplayIndex = 4
        Me.StatisticsQuarterColumn.Text = "Quarter"
        '
        'StatisticsStartTimeColumn
        '
        Me.StatisticsStartTimeColumn.DisplayIndex = 5
        Me.StatisticsStartTimeColumn.Text = "Time"
        Me.StatisticsStartTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatisticsStartTimeColumn.Width = 50
        '
        'StatisticsTeamColumn
        '
        Me.StatisticsTeamColumn.DisplayIndex = 6
        Me.StatisticsTeamColumn.Text = "Team"
        Me.StatisticsTeamColumn.Width = 120
        '
        'StatisticsPlayerColumn
        '
        Me.StatisticsPlayerColumn.DisplayIndex = 7
        Me.StatisticsPlayerColumn.Text = "Player"
        Me.StatisticsPlayerColumn.Width = 120
        '
        'StatisticsStatisticColumn
        '
        Me.StatisticsStatisticColumn.DisplayIndex = 8
        Me.StatisticsStatisticColumn.Text = "Statistic"
        Me.StatisticsStatisticColumn.Width = 140
        '
        'StatisticsZoneColumn
        '
        Me.StatisticsZoneColumn.DisplayIndex = 9
        Me.StatisticsZoneColumn.Text = "Zone"
        Me.StatisticsZoneColumn.Width = 100
        '
        'StatisticsRegionColumn
        '
        Me.StatisticsRegionColumn.DisplayIndex = 10
        Me.StatisticsRegionColumn.Text = "Region"
        Me.StatisticsRegionColumn.Width = 120
        '
        'StatisticsEndTimeColumn
        '
        Me.StatisticsEndTimeColumn.DisplayIndex = 0
        Me.StatisticsEndTimeColumn.Text = "End Time"
        Me.StatisticsEndTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatisticsEndTimeColumn.Width = 0
        '
        'StatisticsPreBufferColumn
        '
        Me.StatisticsPreBufferColumn.DisplayIndex = 1
        Me.StatisticsPreBufferColumn.Text = "Pre-Buffer"
        Me.StatisticsPreBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatisticsPreBufferColumn.Width = 0
        '
        'StatisticsPostBufferColumn
        '
        Me.StatisticsPostBufferColumn.DisplayIndex = 2
        Me.StatisticsPostBufferColumn.Text = "Post-Buffer"
        Me.StatisticsPostBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatisticsPostBufferColumn.Width = 0
        '
        'FootyStatCustomLayoutPanel
        '
        Me.FootyStatCustomLayoutPanel.ColumnCount = 1
        Me.FootyStatCustomLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FootyStatCustomLayoutPanel.Controls.Add(Me.FootyStatCustomListView, 0, 1)
        Me.FootyStatCustomLayoutPanel.Controls.Add(Me.FootyStatCustomTopPanel, 0, 0)
        Me.FootyStatCustomLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FootyStatCustomLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.FootyStatCustomLayoutPanel.Name = "FootyStatCustomLayoutPanel"
        Me.FootyStatCustomLayoutPanel.RowCount = 2
        Me.FootyStatCustomLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.FootyStatCustomLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FootyStatCustomLayoutPanel.Size = New System.Drawing.Size(809, 217)
        Me.FootyStatCustomLayoutPanel.TabIndex = 0
        '
        'FootyStatCustomListView
        '
        Me.FootyStatCustomListView.AllowColumnReorder = True
        Me.FootyStatCustomListView.AllowDrop = True
        Me.FootyStatCustomListView.CheckBoxes = True
        Me.FootyStatCustomListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FootyStatCustomCheckBoxColumn, Me.FootyStatCustomQuarterColumn, Me.FootyStatCustomStartTimeColumn, Me.FootyStatCustomTeamColumn, Me.FootyStatCustomPlayerColumn, Me.FootyStatCustomStatisticColumn, Me.FootyStatCustomZoneColumn, Me.FootyStatCustomRegionColumn, Me.FootyStatCustomEndTimeColumn, Me.FootyStatCustomPreBufferColumn, Me.FootyStatCustomPostBufferColumn})
        Me.FootyStatCustomListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FootyStatCustomListView.FullRowSelect = True
        Me.FootyStatCustomListView.GridLines = True
        Me.FootyStatCustomListView.Location = New System.Drawing.Point(0, 26)
        Me.FootyStatCustomListView.Margin = New System.Windows.Forms.Padding(0)
        Me.FootyStatCustomListView.MultiSelect = False
        Me.FootyStatCustomListView.Name = "FootyStatCustomListView"
        Me.FootyStatCustomListView.Size = New System.Drawing.Size(809, 191)
        Me.FootyStatCustomListView.TabIndex = 52
        Me.FootyStatCustomListView.UseCompatibleStateImageBehavior = False
        Me.FootyStatCustomListView.View = System.Windows.Forms.View.Details
        '
        'FootyStatCustomCheckBoxColumn
        '
        Me.FootyStatCustomCheckBoxColumn.DisplayIndex = 3
        Me.FootyStatCustomCheckBoxColumn.Text = ""
        Me.FootyStatCustomCheckBoxColumn.Width = 20
        '
        'FootyStatCustomQuarterColumn
        '
        Me.FootyStatCustomQuarterColumn.DisplayIndex = 4
        Me.FootyStatCustomQuarterColumn.Text = "Quarter"
        '
        'FootyStatCustomStartTimeColumn
        '
        Me.FootyStatCustomStartTimeColumn.DisplayIndex = 5
        Me.FootyStatCustomStartTimeColumn.Text = "Time"
        Me.FootyStatCustomStartTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FootyStatCustomStartTimeColumn.Width = 50
        '
        'FootyStatCustomTeamColumn
        '
        Me.FootyStatCustomTeamColumn.DisplayIndex = 6
        Me.FootyStatCustomTeamColumn.Text = "Team"
        Me.FootyStatCustomTeamColumn.Width = 120
        '
        'FootyStatCustomPlayerColumn
        '
        Me.FootyStatCustomPlayerColumn.DisplayIndex = 7
        Me.FootyStatCustomPlayerColumn.Text = "Player"
        Me.FootyStatCustomPlayerColumn.Width = 120
        '
        'FootyStatCustomStatisticColumn
        '
        Me.FootyStatCustomStatisticColumn.DisplayIndex = 8
        Me.FootyStatCustomStatisticColumn.Text = "Statistic"
        Me.FootyStatCustomStatisticColumn.Width = 140
        '
        'FootyStatCustomZoneColumn
        '
        Me.FootyStatCustomZoneColumn.DisplayIndex = 9
        Me.FootyStatCustomZoneColumn.Text = "Zone"
        Me.FootyStatCustomZoneColumn.Width = 100
        '
        'FootyStatCustomRegionColumn
        '
        Me.FootyStatCustomRegionColumn.DisplayIndex = 10
        Me.FootyStatCustomRegionColumn.Text = "Region"
        Me.FootyStatCustomRegionColumn.Width = 120
        '
        'FootyStatCustomEndTimeColumn
        '
        Me.FootyStatCustomEndTimeColumn.DisplayIndex = 0
        Me.FootyStatCustomEndTimeColumn.Text = "End Time"
        Me.FootyStatCustomEndTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FootyStatCustomEndTimeColumn.Width = 0
        '
        'FootyStatCustomPreBufferColumn
        '
        Me.FootyStatCustomPreBufferColumn.DisplayIndex = 1
        Me.FootyStatCustomPreBufferColumn.Text = "Pre-Buffer"
        Me.FootyStatCustomPreBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FootyStatCustomPreBufferColumn.Width = 0
        '
        'FootyStatCustomPostBufferColumn
        '
        Me.FootyStatCustomPostBufferColumn.DisplayIndex = 2
        Me.FootyStatCustomPostBufferColumn.Text = "Post-Buffer"
        Me.FootyStatCustomPostBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FootyStatCustomPostBufferColumn.Width = 0
        '
        'FootyStatCustomTopPanel
        '
        Me.FootyStatCustomTopPanel.Controls.Add(Me.FootyStatCustomLabel)
        Me.FootyStatCustomTopPanel.Controls.Add(Me.FootyStatCustomCompileButton)
        Me.FootyStatCustomTopPanel.Controls.Add(Me.FootyStatCustomSelectAllCheckBox)
        Me.FootyStatCustomTopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FootyStatCustomTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.FootyStatCustomTopPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FootyStatCustomTopPanel.Name = "FootyStatCustomTopPanel"
        Me.FootyStatCustomTopPanel.Size = New System.Drawing.Size(809, 26)
        Me.FootyStatCustomTopPanel.TabIndex = 0
        '
        'FootyStatCustomLabel
        '
        Me.FootyStatCustomLabel.AutoSize = True
        Me.FootyStatCustomLabel.Location = New System.Drawing.Point(96, 6)
        Me.FootyStatCustomLabel.Name = "FootyStatCustomLabel"
        Me.FootyStatCustomLabel.Size = New System.Drawing.Size(252, 20)
        Me.FootyStatCustomLabel.TabIndex = 52
        Me.FootyStatCustomLabel.Text = "Drag && Drop Items Below to Create a Custom List"
        Me.FootyStatCustomLabel.UseCompatibleTextRendering = True
        '
        'FootyStatCustomCompileButton
        '
        Me.FootyStatCustomCompileButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FootyStatCustomCompileButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FootyStatCustomCompileButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FootyStatCustomCompileButton.Location = New System.Drawing.Point(646, 2)
        Me.FootyStatCustomCompileButton.Name = "FootyStatCustomCompileButton"
        Me.FootyStatCustomCompileButton.Size = New System.Drawing.Size(160, 23)
        Me.FootyStatCustomCompileButton.TabIndex = 51
        Me.FootyStatCustomCompileButton.Text = "Compile Video"
        Me.FootyStatCustomCompileButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FootyStatCustomCompileButton.UseVisualStyleBackColor = True
        '
        'FootyStatCustomSelectAllCheckBox
        '
        Me.FootyStatCustomSelectAllCheckBox.AutoSize = True
        Me.FootyStatCustomSelectAllCheckBox.Checked = True
        Me.FootyStatCustomSelectAllCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FootyStatCustomSelectAllCheckBox.Location = New System.Drawing.Point(3, 7)
        Me.FootyStatCustomSelectAllCheckBox.Name = "FootyStatCustomSelectAllCheckBox"
        Me.FootyStatCustomSelectAllCheckBox.Size = New System.Drawing.Size(72, 17)
        Me.FootyStatCustomSelectAllCheckBox.TabIndex = 50
        Me.FootyStatCustomSelectAllCheckBox.Text = "Select All"
        Me.FootyStatCustomSelectAllCheckBox.UseVisualStyleBackColor = True
        '
        'FootyStatToolStrip
        '
        Me.FootyStatToolStrip.AutoSize = False
        Me.FootyStatToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FootyStatToolStrip.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FootyStatToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.FootyStatToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Quarter1Button, Me.Quarter2Button, Me.Quarter3Button, Me.Quarter4Button, Me.ToolStripSeparator1, Me.RegionFieldButton, Me.RegionCentreBounceButton, Me.RegionAroundBounceButton, Me.RegionThrowInButton, Me.RegionHomeKickInButton, Me.RegionAwayKickInButton, Me.ToolStripSeparator2, Me.ZoneBackButton, Me.ZoneMidfieldButton, Me.ZoneForwardButton})
        Me.FootyStatToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.FootyStatToolStrip.Name = "FootyStatToolStrip"
        Me.FootyStatToolStrip.Padding = New System.Windows.Forms.Padding(5, 0, 0, 1)
        Me.FootyStatToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.FootyStatToolStrip.Size = New System.Drawing.Size(1000, 30)
        Me.FootyStatToolStrip.Stretch = True
        Me.FootyStatToolStrip.TabIndex = 52
        Me.FootyStatToolStrip.Text = "ToolStrip1"
        '
        'Quarter1Button
        '
        Me.Quarter1Button.Checked = True
        Me.Quarter1Button.CheckOnClick = True
        Me.Quarter1Button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Quarter1Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Quarter1Button.Image = CType(resources.GetObject("Quarter1Button.Image"), System.Drawing.Image)
        Me.Quarter1Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Quarter1Button.Name = "Quarter1Button"
        Me.Quarter1Button.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Quarter1Button.Size = New System.Drawing.Size(35, 26)
        Me.Quarter1Button.Tag = "1"
        Me.Quarter1Button.Text = "Q1"
        Me.Quarter1Button.ToolTipText = "Quarter 1"
        '
        'Quarter2Button
        '
        Me.Quarter2Button.Checked = True
        Me.Quarter2Button.CheckOnClick = True
        Me.Quarter2Button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Quarter2Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Quarter2Button.Image = CType(resources.GetObject("Quarter2Button.Image"), System.Drawing.Image)
        Me.Quarter2Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Quarter2Button.Name = "Quarter2Button"
        Me.Quarter2Button.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Quarter2Button.Size = New System.Drawing.Size(37, 26)
        Me.Quarter2Button.Tag = "2"
        Me.Quarter2Button.Text = "Q2"
        Me.Quarter2Button.ToolTipText = "Quarter 2"
        '
        'Quarter3Button
        '
        Me.Quarter3Button.Checked = True
        Me.Quarter3Button.CheckOnClick = True
        Me.Quarter3Button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Quarter3Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Quarter3Button.Image = CType(resources.GetObject("Quarter3Button.Image"), System.Drawing.Image)
        Me.Quarter3Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Quarter3Button.Name = "Quarter3Button"
        Me.Quarter3Button.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Quarter3Button.Size = New System.Drawing.Size(37, 26)
        Me.Quarter3Button.Tag = "3"
        Me.Quarter3Button.Text = "Q3"
        Me.Quarter3Button.ToolTipText = "Quarter 3"
        '
        'Quarter4Button
        '
        Me.Quarter4Button.Checked = True
        Me.Quarter4Button.CheckOnClick = True
        Me.Quarter4Button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Quarter4Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Quarter4Button.Image = CType(resources.GetObject("Quarter4Button.Image"), System.Drawing.Image)
        Me.Quarter4Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Quarter4Button.Name = "Quarter4Button"
        Me.Quarter4Button.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Quarter4Button.Size = New System.Drawing.Size(37, 26)
        Me.Quarter4Button.Tag = "4"
        Me.Quarter4Button.Text = "Q4"
        Me.Quarter4Button.ToolTipText = "Quarter 4"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 29)
        '
        'RegionFieldButton
        '
        Me.RegionFieldButton.Checked = True
        Me.RegionFieldButton.CheckOnClick = True
        Me.RegionFieldButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RegionFieldButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RegionFieldButton.Image = CType(resources.GetObject("RegionFieldButton.Image"), System.Drawing.Image)
        Me.RegionFieldButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RegionFieldButton.Name = "RegionFieldButton"
        Me.RegionFieldButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.RegionFieldButton.Size = New System.Drawing.Size(46, 26)
        Me.RegionFieldButton.Tag = "Field"
        Me.RegionFieldButton.Text = "Field"
        '
        'RegionCentreBounceButton
        '
        Me.RegionCentreBounceButton.Checked = True
        Me.RegionCentreBounceButton.CheckOnClick = True
        Me.RegionCentreBounceButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RegionCentreBounceButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RegionCentreBounceButton.Image = CType(resources.GetObject("RegionCentreBounceButton.Image"), System.Drawing.Image)
        Me.RegionCentreBounceButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RegionCentreBounceButton.Name = "RegionCentreBounceButton"
        Me.RegionCentreBounceButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.RegionCentreBounceButton.Size = New System.Drawing.Size(35, 26)
        Me.RegionCentreBounceButton.Tag = "Centre Bounce"
        Me.RegionCentreBounceButton.Text = "CB"
        Me.RegionCentreBounceButton.ToolTipText = "Centre Bounce"
        '
        'RegionAroundBounceButton
        '
        Me.RegionAroundBounceButton.Checked = True
        Me.RegionAroundBounceButton.CheckOnClick = True
        Me.RegionAroundBounceButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RegionAroundBounceButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RegionAroundBounceButton.Image = CType(resources.GetObject("RegionAroundBounceButton.Image"), System.Drawing.Image)
        Me.RegionAroundBounceButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RegionAroundBounceButton.Name = "RegionAroundBounceButton"
        Me.RegionAroundBounceButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.RegionAroundBounceButton.Size = New System.Drawing.Size(44, 26)
        Me.RegionAroundBounceButton.Tag = "Around Ground Bounce"
        Me.RegionAroundBounceButton.Text = "AGB"
        Me.RegionAroundBounceButton.ToolTipText = "Around Ground Bounce"
        '
        'RegionThrowInButton
        '
        Me.RegionThrowInButton.Checked = True
        Me.RegionThrowInButton.CheckOnClick = True
        Me.RegionThrowInButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RegionThrowInButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RegionThrowInButton.Image = CType(resources.GetObject("RegionThrowInButton.Image"), System.Drawing.Image)
        Me.RegionThrowInButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RegionThrowInButton.Name = "RegionThrowInButton"
        Me.RegionThrowInButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.RegionThrowInButton.Size = New System.Drawing.Size(39, 26)
        Me.RegionThrowInButton.Tag = "Boundary Throw In"
        Me.RegionThrowInButton.Text = "BTI"
        Me.RegionThrowInButton.ToolTipText = "Throw In"
        '
        'RegionHomeKickInButton
        '
        Me.RegionHomeKickInButton.Checked = True
        Me.RegionHomeKickInButton.CheckOnClick = True
        Me.RegionHomeKickInButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RegionHomeKickInButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RegionHomeKickInButton.Image = CType(resources.GetObject("RegionHomeKickInButton.Image"), System.Drawing.Image)
        Me.RegionHomeKickInButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RegionHomeKickInButton.Name = "RegionHomeKickInButton"
        Me.RegionHomeKickInButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.RegionHomeKickInButton.Size = New System.Drawing.Size(32, 26)
        Me.RegionHomeKickInButton.Tag = "Kick In"
        Me.RegionHomeKickInButton.Text = "KI"
        Me.RegionHomeKickInButton.ToolTipText = "Kick In"
        '
        'RegionAwayKickInButton
        '
        Me.RegionAwayKickInButton.Checked = True
        Me.RegionAwayKickInButton.CheckOnClick = True
        Me.RegionAwayKickInButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RegionAwayKickInButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RegionAwayKickInButton.Image = CType(resources.GetObject("RegionAwayKickInButton.Image"), System.Drawing.Image)
        Me.RegionAwayKickInButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RegionAwayKickInButton.Name = "RegionAwayKickInButton"
        Me.RegionAwayKickInButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.RegionAwayKickInButton.Size = New System.Drawing.Size(94, 26)
        Me.RegionAwayKickInButton.Tag = "Opposition Kick In"
        Me.RegionAwayKickInButton.Text = "Opposition KI"
        Me.RegionAwayKickInButton.ToolTipText = "Opposition Kick In"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
        '
        'ZoneBackButton
        '
        Me.ZoneBackButton.Checked = True
        Me.ZoneBackButton.CheckOnClick = True
        Me.ZoneBackButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZoneBackButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ZoneBackButton.Image = CType(resources.GetObject("ZoneBackButton.Image"), System.Drawing.Image)
        Me.ZoneBackButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoneBackButton.Name = "ZoneBackButton"
        Me.ZoneBackButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ZoneBackButton.Size = New System.Drawing.Size(63, 26)
        Me.ZoneBackButton.Tag = "Back 50"
        Me.ZoneBackButton.Text = "Back 50"
        Me.ZoneBackButton.ToolTipText = "Back 50"
        '
        'ZoneMidfieldButton
        '
        Me.ZoneMidfieldButton.Checked = True
        Me.ZoneMidfieldButton.CheckOnClick = True
        Me.ZoneMidfieldButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZoneMidfieldButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ZoneMidfieldButton.Image = CType(resources.GetObject("ZoneMidfieldButton.Image"), System.Drawing.Image)
        Me.ZoneMidfieldButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoneMidfieldButton.Name = "ZoneMidfieldButton"
        Me.ZoneMidfieldButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ZoneMidfieldButton.Size = New System.Drawing.Size(65, 26)
        Me.ZoneMidfieldButton.Tag = "Midfield"
        Me.ZoneMidfieldButton.Text = "Midfield"
        Me.ZoneMidfieldButton.ToolTipText = "Midfield"
        '
        'ZoneForwardButton
        '
        Me.ZoneForwardButton.Checked = True
        Me.ZoneForwardButton.CheckOnClick = True
        Me.ZoneForwardButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZoneForwardButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ZoneForwardButton.Image = CType(resources.GetObject("ZoneForwardButton.Image"), System.Drawing.Image)
        Me.ZoneForwardButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoneForwardButton.Name = "ZoneForwardButton"
        Me.ZoneForwardButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ZoneForwardButton.Size = New System.Drawing.Size(81, 26)
        Me.ZoneForwardButton.Tag = "Forward 50"
        Me.ZoneForwardButton.Text = "Forward 50"
        Me.ZoneForwardButton.ToolTipText = "Forward 50"
        '
        'DataTagTabPage
        '
        Me.DataTagTabPage.Controls.Add(Me.TableLayoutPanel1)
        Me.DataTagTabPage.Controls.Add(Me.DataTagToolStrip)
        Me.DataTagTabPage.Location = New System.Drawing.Point(4, 22)
        Me.DataTagTabPage.Name = "DataTagTabPage"
        Me.DataTagTabPage.Size = New System.Drawing.Size(1000, 679)
        Me.DataTagTabPage.TabIndex = 2
        Me.DataTagTabPage.Text = "DataTag"
        Me.DataTagTabPage.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 320.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.DataTagRightLayoutPanel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.DataTagPanel, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 30)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1000, 649)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'DataTagRightLayoutPanel
        '
        Me.DataTagRightLayoutPanel.ColumnCount = 1
        Me.DataTagRightLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DataTagRightLayoutPanel.Controls.Add(Me.DataTagHistoryButtonLayoutPanel, 0, 3)
        Me.DataTagRightLayoutPanel.Controls.Add(Me.DataTagListView, 0, 2)
        Me.DataTagRightLayoutPanel.Controls.Add(Me.TableLayoutPanel5, 0, 1)
        Me.DataTagRightLayoutPanel.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.DataTagRightLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagRightLayoutPanel.Location = New System.Drawing.Point(680, 0)
        Me.DataTagRightLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DataTagRightLayoutPanel.Name = "DataTagRightLayoutPanel"
        Me.DataTagRightLayoutPanel.RowCount = 4
        Me.DataTagRightLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DataTagRightLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.DataTagRightLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DataTagRightLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.DataTagRightLayoutPanel.Size = New System.Drawing.Size(320, 649)
        Me.DataTagRightLayoutPanel.TabIndex = 0
        '
        'DataTagHistoryButtonLayoutPanel
        '
        Me.DataTagHistoryButtonLayoutPanel.ColumnCount = 2
        Me.DataTagHistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.DataTagHistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.DataTagHistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.DataTagHistoryButtonLayoutPanel.Controls.Add(Me.DataTagEditButton, 0, 0)
        Me.DataTagHistoryButtonLayoutPanel.Controls.Add(Me.DataTagDeleteButton, 1, 0)
        Me.DataTagHistoryButtonLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagHistoryButtonLayoutPanel.Location = New System.Drawing.Point(0, 599)
        Me.DataTagHistoryButtonLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DataTagHistoryButtonLayoutPanel.Name = "DataTagHistoryButtonLayoutPanel"
        Me.DataTagHistoryButtonLayoutPanel.RowCount = 1
        Me.DataTagHistoryButtonLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DataTagHistoryButtonLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.DataTagHistoryButtonLayoutPanel.Size = New System.Drawing.Size(320, 50)
        Me.DataTagHistoryButtonLayoutPanel.TabIndex = 52
        '
        'DataTagEditButton
        '
        Me.DataTagEditButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagEditButton.Enabled = False
        Me.DataTagEditButton.Image = CType(resources.GetObject("DataTagEditButton.Image"), System.Drawing.Image)
        Me.DataTagEditButton.Location = New System.Drawing.Point(3, 3)
        Me.DataTagEditButton.Name = "DataTagEditButton"
        Me.DataTagEditButton.Size = New System.Drawing.Size(154, 44)
        Me.DataTagEditButton.TabIndex = 14
        Me.DataTagEditButton.Text = "Edit"
        Me.DataTagEditButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DataTagEditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DataTagEditButton.UseVisualStyleBackColor = True
        '
        'DataTagDeleteButton
        '
        Me.DataTagDeleteButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagDeleteButton.Enabled = False
        Me.DataTagDeleteButton.Image = CType(resources.GetObject("DataTagDeleteButton.Image"), System.Drawing.Image)
        Me.DataTagDeleteButton.Location = New System.Drawing.Point(163, 3)
        Me.DataTagDeleteButton.Name = "DataTagDeleteButton"
        Me.DataTagDeleteButton.Size = New System.Drawing.Size(154, 44)
        Me.DataTagDeleteButton.TabIndex = 13
        Me.DataTagDeleteButton.Text = "Delete"
        Me.DataTagDeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DataTagDeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DataTagDeleteButton.UseVisualStyleBackColor = True
        '
        'DataTagListView
        '
        Me.DataTagListView.AllowColumnReorder = True
        Me.DataTagListView.CheckBoxes = True
        Me.DataTagListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.DataTagCheckColumn, Me.DataTagQuarterColumn, Me.DataTagStartTimeColumn, Me.DataTagNameColumn, Me.DataTagEndTimeColumn, Me.DataTagPreBufferColumn, Me.DataTagPostBufferColumn})
        Me.DataTagListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagListView.FullRowSelect = True
        Me.DataTagListView.GridLines = True
        Me.DataTagListView.Location = New System.Drawing.Point(3, 53)
        Me.DataTagListView.MultiSelect = False
        Me.DataTagListView.Name = "DataTagListView"
        Me.DataTagListView.Size = New System.Drawing.Size(314, 543)
        Me.DataTagListView.TabIndex = 51
        Me.DataTagListView.UseCompatibleStateImageBehavior = False
        Me.DataTagListView.View = System.Windows.Forms.View.Details
        '
        'DataTagCheckColumn
        '
        Me.DataTagCheckColumn.DisplayIndex = 3
        Me.DataTagCheckColumn.Text = ""
        Me.DataTagCheckColumn.Width = 20
        '
        'DataTagQuarterColumn
        '
        Me.DataTagQuarterColumn.DisplayIndex = 4
        Me.DataTagQuarterColumn.Text = "Quarter"
        Me.DataTagQuarterColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataTagStartTimeColumn
        '
        Me.DataTagStartTimeColumn.DisplayIndex = 5
        Me.DataTagStartTimeColumn.Text = "Time"
        Me.DataTagStartTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataTagNameColumn
        '
        Me.DataTagNameColumn.DisplayIndex = 6
        Me.DataTagNameColumn.Text = "Name"
        Me.DataTagNameColumn.Width = 150
        '
        'DataTagEndTimeColumn
        '
        Me.DataTagEndTimeColumn.DisplayIndex = 0
        Me.DataTagEndTimeColumn.Text = "End Time"
        Me.DataTagEndTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataTagEndTimeColumn.Width = 0
        '
        'DataTagPreBufferColumn
        '
        Me.DataTagPreBufferColumn.DisplayIndex = 1
        Me.DataTagPreBufferColumn.Text = "Pre-Buffer"
        Me.DataTagPreBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataTagPreBufferColumn.Width = 0
        '
        'DataTagPostBufferColumn
        '
        Me.DataTagPostBufferColumn.DisplayIndex = 2
        Me.DataTagPostBufferColumn.Text = "Post-Buffer"
        Me.DataTagPostBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataTagPostBufferColumn.Width = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.DataTagCompileButton, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.DataTagSelectAllCheckBox, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(320, 25)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'DataTagCompileButton
        '
        Me.DataTagCompileButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagCompileButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataTagCompileButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DataTagCompileButton.Location = New System.Drawing.Point(163, 3)
        Me.DataTagCompileButton.Name = "DataTagCompileButton"
        Me.DataTagCompileButton.Size = New System.Drawing.Size(154, 23)
        Me.DataTagCompileButton.TabIndex = 51
        Me.DataTagCompileButton.Text = "Compile Video"
        Me.DataTagCompileButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DataTagCompileButton.UseVisualStyleBackColor = True
        '
        'DataTagSelectAllCheckBox
        '
        Me.DataTagSelectAllCheckBox.AutoSize = True
        Me.DataTagSelectAllCheckBox.Checked = True
        Me.DataTagSelectAllCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DataTagSelectAllCheckBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagSelectAllCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.DataTagSelectAllCheckBox.Name = "DataTagSelectAllCheckBox"
        Me.DataTagSelectAllCheckBox.Size = New System.Drawing.Size(154, 23)
        Me.DataTagSelectAllCheckBox.TabIndex = 50
        Me.DataTagSelectAllCheckBox.Text = "Select All"
        Me.DataTagSelectAllCheckBox.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.DataTagImportButton, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.DataTagExportButton, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(320, 25)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'DataTagImportButton
        '
        Me.DataTagImportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagImportButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataTagImportButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DataTagImportButton.Location = New System.Drawing.Point(163, 3)
        Me.DataTagImportButton.Name = "DataTagImportButton"
        Me.DataTagImportButton.Size = New System.Drawing.Size(154, 23)
        Me.DataTagImportButton.TabIndex = 52
        Me.DataTagImportButton.Text = "Import..."
        Me.DataTagImportButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DataTagImportButton.UseVisualStyleBackColor = True
        '
        'DataTagExportButton
        '
        Me.DataTagExportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagExportButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataTagExportButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DataTagExportButton.Location = New System.Drawing.Point(3, 3)
        Me.DataTagExportButton.Name = "DataTagExportButton"
        Me.DataTagExportButton.Size = New System.Drawing.Size(154, 23)
        Me.DataTagExportButton.TabIndex = 51
        Me.DataTagExportButton.Text = "Export..."
        Me.DataTagExportButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DataTagExportButton.UseVisualStyleBackColor = True
        '
        'DataTagPanel
        '
        Me.DataTagPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTagPanel.Enabled = False
        Me.DataTagPanel.Location = New System.Drawing.Point(0, 0)
        Me.DataTagPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DataTagPanel.Name = "DataTagPanel"
        Me.DataTagPanel.Size = New System.Drawing.Size(680, 649)
        Me.DataTagPanel.TabIndex = 1
        '
        'DataTagToolStrip
        '
        Me.DataTagToolStrip.AutoSize = False
        Me.DataTagToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DataTagToolStrip.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DataTagToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.DataTagToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataTagUndoButton, Me.ToolStripSeparator11, Me.DataTagStartQuarterButton, Me.DataTagPauseQuarterButton, Me.DataTagCurrentTimeLabel})
        Me.DataTagToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.DataTagToolStrip.Name = "DataTagToolStrip"
        Me.DataTagToolStrip.Padding = New System.Windows.Forms.Padding(5, 0, 0, 1)
        Me.DataTagToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.DataTagToolStrip.Size = New System.Drawing.Size(1000, 30)
        Me.DataTagToolStrip.Stretch = True
        Me.DataTagToolStrip.TabIndex = 0
        Me.DataTagToolStrip.Text = "ToolStrip1"
        '
        'DataTagUndoButton
        '
        Me.DataTagUndoButton.Image = CType(resources.GetObject("DataTagUndoButton.Image"), System.Drawing.Image)
        Me.DataTagUndoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DataTagUndoButton.Margin = New System.Windows.Forms.Padding(0)
        Me.DataTagUndoButton.Name = "DataTagUndoButton"
        Me.DataTagUndoButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.DataTagUndoButton.Size = New System.Drawing.Size(66, 29)
        Me.DataTagUndoButton.Text = "Undo"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 29)
        '
        'DataTagStartQuarterButton
        '
        Me.DataTagStartQuarterButton.Image = CType(resources.GetObject("DataTagStartQuarterButton.Image"), System.Drawing.Image)
        Me.DataTagStartQuarterButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DataTagStartQuarterButton.Margin = New System.Windows.Forms.Padding(0)
        Me.DataTagStartQuarterButton.Name = "DataTagStartQuarterButton"
        Me.DataTagStartQuarterButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.DataTagStartQuarterButton.Size = New System.Drawing.Size(99, 29)
        Me.DataTagStartQuarterButton.Text = "Start Match"
        '
        'DataTagPauseQuarterButton
        '
        Me.DataTagPauseQuarterButton.Image = CType(resources.GetObject("DataTagPauseQuarterButton.Image"), System.Drawing.Image)
        Me.DataTagPauseQuarterButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DataTagPauseQuarterButton.Margin = New System.Windows.Forms.Padding(0)
        Me.DataTagPauseQuarterButton.Name = "DataTagPauseQuarterButton"
        Me.DataTagPauseQuarterButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.DataTagPauseQuarterButton.Size = New System.Drawing.Size(111, 29)
        Me.DataTagPauseQuarterButton.Text = "Pause Quarter"
        Me.DataTagPauseQuarterButton.Visible = False
        '
        'DataTagCurrentTimeLabel
        '
        Me.DataTagCurrentTimeLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.DataTagCurrentTimeLabel.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataTagCurrentTimeLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DataTagCurrentTimeLabel.Name = "DataTagCurrentTimeLabel"
        Me.DataTagCurrentTimeLabel.Size = New System.Drawing.Size(242, 29)
        Me.DataTagCurrentTimeLabel.Text = "Current Time: 00:00"
        '
        'VideoTagTabPage
        '
        Me.VideoTagTabPage.Controls.Add(Me.VideoTagMainLayoutPanel)
        Me.VideoTagTabPage.Location = New System.Drawing.Point(4, 22)
        Me.VideoTagTabPage.Name = "VideoTagTabPage"
        Me.VideoTagTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.VideoTagTabPage.Size = New System.Drawing.Size(1000, 679)
        Me.VideoTagTabPage.TabIndex = 1
        Me.VideoTagTabPage.Text = "VideoTag"
        Me.VideoTagTabPage.UseVisualStyleBackColor = True
        '
        'VideoTagMainLayoutPanel
        '
        Me.VideoTagMainLayoutPanel.ColumnCount = 2
        Me.VideoTagMainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.VideoTagMainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 320.0!))
        Me.VideoTagMainLayoutPanel.Controls.Add(Me.TableLayoutPanel7, 1, 0)
        Me.VideoTagMainLayoutPanel.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.VideoTagMainLayoutPanel.Controls.Add(Me.VideoTagMediaPlayer, 0, 1)
        Me.VideoTagMainLayoutPanel.Controls.Add(Me.VideoTagRightLayoutPanel, 1, 1)
        Me.VideoTagMainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagMainLayoutPanel.Location = New System.Drawing.Point(3, 3)
        Me.VideoTagMainLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.VideoTagMainLayoutPanel.Name = "VideoTagMainLayoutPanel"
        Me.VideoTagMainLayoutPanel.RowCount = 2
        Me.VideoTagMainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VideoTagMainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.VideoTagMainLayoutPanel.Size = New System.Drawing.Size(994, 673)
        Me.VideoTagMainLayoutPanel.TabIndex = 51
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.VideoTagImportButton, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.VideoTagExportButton, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(674, 0)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(320, 25)
        Me.TableLayoutPanel7.TabIndex = 56
        '
        'VideoTagImportButton
        '
        Me.VideoTagImportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagImportButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoTagImportButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VideoTagImportButton.Location = New System.Drawing.Point(163, 3)
        Me.VideoTagImportButton.Name = "VideoTagImportButton"
        Me.VideoTagImportButton.Size = New System.Drawing.Size(154, 23)
        Me.VideoTagImportButton.TabIndex = 52
        Me.VideoTagImportButton.Text = "Import..."
        Me.VideoTagImportButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VideoTagImportButton.UseVisualStyleBackColor = True
        '
        'VideoTagExportButton
        '
        Me.VideoTagExportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagExportButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoTagExportButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VideoTagExportButton.Location = New System.Drawing.Point(3, 3)
        Me.VideoTagExportButton.Name = "VideoTagExportButton"
        Me.VideoTagExportButton.Size = New System.Drawing.Size(154, 23)
        Me.VideoTagExportButton.TabIndex = 51
        Me.VideoTagExportButton.Text = "Export..."
        Me.VideoTagExportButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VideoTagExportButton.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.VideoTagButton, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.VideoTagQuarterComboBox, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.VideoTagTimeLabel, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(674, 25)
        Me.TableLayoutPanel3.TabIndex = 54
        '
        'VideoTagButton
        '
        Me.VideoTagButton.BackColor = System.Drawing.Color.LightGreen
        Me.VideoTagButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoTagButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VideoTagButton.Location = New System.Drawing.Point(377, 3)
        Me.VideoTagButton.Margin = New System.Windows.Forms.Padding(3, 3, 3, 6)
        Me.VideoTagButton.Name = "VideoTagButton"
        Me.VideoTagButton.Size = New System.Drawing.Size(294, 23)
        Me.VideoTagButton.TabIndex = 51
        Me.VideoTagButton.Tag = "Start"
        Me.VideoTagButton.Text = "Start Tag"
        Me.VideoTagButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VideoTagButton.UseVisualStyleBackColor = False
        Me.VideoTagButton.Visible = False
        '
        'VideoTagQuarterComboBox
        '
        Me.VideoTagQuarterComboBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.VideoTagQuarterComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VideoTagQuarterComboBox.FormattingEnabled = True
        Me.VideoTagQuarterComboBox.Items.AddRange(New Object() {"Quarter 1", "Quarter 2", "Quarter 3", "Quarter 4"})
        Me.VideoTagQuarterComboBox.Location = New System.Drawing.Point(3, 4)
        Me.VideoTagQuarterComboBox.Margin = New System.Windows.Forms.Padding(3, 3, 3, 6)
        Me.VideoTagQuarterComboBox.Name = "VideoTagQuarterComboBox"
        Me.VideoTagQuarterComboBox.Size = New System.Drawing.Size(181, 21)
        Me.VideoTagQuarterComboBox.TabIndex = 52
        '
        'VideoTagTimeLabel
        '
        Me.VideoTagTimeLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.VideoTagTimeLabel.AutoSize = True
        Me.VideoTagTimeLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoTagTimeLabel.Location = New System.Drawing.Point(321, 5)
        Me.VideoTagTimeLabel.Name = "VideoTagTimeLabel"
        Me.VideoTagTimeLabel.Size = New System.Drawing.Size(50, 21)
        Me.VideoTagTimeLabel.TabIndex = 53
        Me.VideoTagTimeLabel.Text = "00:00"
        Me.VideoTagTimeLabel.Visible = False
        '
        'VideoTagMediaPlayer
        '
        Me.VideoTagMediaPlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagMediaPlayer.Enabled = True
        Me.VideoTagMediaPlayer.Location = New System.Drawing.Point(3, 31)
        Me.VideoTagMediaPlayer.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.VideoTagMediaPlayer.Name = "VideoTagMediaPlayer"
        Me.VideoTagMediaPlayer.OcxState = CType(resources.GetObject("VideoTagMediaPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VideoTagMediaPlayer.Padding = New System.Windows.Forms.Padding(3)
        Me.VideoTagMediaPlayer.Size = New System.Drawing.Size(668, 639)
        Me.VideoTagMediaPlayer.TabIndex = 53
        '
        'VideoTagRightLayoutPanel
        '
        Me.VideoTagRightLayoutPanel.ColumnCount = 1
        Me.VideoTagRightLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.VideoTagRightLayoutPanel.Controls.Add(Me.VideoTagHistoryButtonLayoutPanel, 0, 2)
        Me.VideoTagRightLayoutPanel.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.VideoTagRightLayoutPanel.Controls.Add(Me.VideoTagListView, 0, 1)
        Me.VideoTagRightLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagRightLayoutPanel.Location = New System.Drawing.Point(674, 25)
        Me.VideoTagRightLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.VideoTagRightLayoutPanel.Name = "VideoTagRightLayoutPanel"
        Me.VideoTagRightLayoutPanel.RowCount = 3
        Me.VideoTagRightLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VideoTagRightLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.VideoTagRightLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.VideoTagRightLayoutPanel.Size = New System.Drawing.Size(320, 648)
        Me.VideoTagRightLayoutPanel.TabIndex = 55
        '
        'VideoTagHistoryButtonLayoutPanel
        '
        Me.VideoTagHistoryButtonLayoutPanel.ColumnCount = 2
        Me.VideoTagHistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.VideoTagHistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.VideoTagHistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.VideoTagHistoryButtonLayoutPanel.Controls.Add(Me.VideoTagEditButton, 0, 0)
        Me.VideoTagHistoryButtonLayoutPanel.Controls.Add(Me.VideoTagDeleteButton, 1, 0)
        Me.VideoTagHistoryButtonLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagHistoryButtonLayoutPanel.Location = New System.Drawing.Point(0, 598)
        Me.VideoTagHistoryButtonLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.VideoTagHistoryButtonLayoutPanel.Name = "VideoTagHistoryButtonLayoutPanel"
        Me.VideoTagHistoryButtonLayoutPanel.RowCount = 1
        Me.VideoTagHistoryButtonLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.VideoTagHistoryButtonLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.VideoTagHistoryButtonLayoutPanel.Size = New System.Drawing.Size(320, 50)
        Me.VideoTagHistoryButtonLayoutPanel.TabIndex = 53
        '
        'VideoTagEditButton
        '
        Me.VideoTagEditButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagEditButton.Enabled = False
        Me.VideoTagEditButton.Image = CType(resources.GetObject("VideoTagEditButton.Image"), System.Drawing.Image)
        Me.VideoTagEditButton.Location = New System.Drawing.Point(3, 3)
        Me.VideoTagEditButton.Name = "VideoTagEditButton"
        Me.VideoTagEditButton.Size = New System.Drawing.Size(154, 44)
        Me.VideoTagEditButton.TabIndex = 14
        Me.VideoTagEditButton.Text = "Edit"
        Me.VideoTagEditButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VideoTagEditButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.VideoTagEditButton.UseVisualStyleBackColor = True
        '
        'VideoTagDeleteButton
        '
        Me.VideoTagDeleteButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagDeleteButton.Enabled = False
        Me.VideoTagDeleteButton.Image = CType(resources.GetObject("VideoTagDeleteButton.Image"), System.Drawing.Image)
        Me.VideoTagDeleteButton.Location = New System.Drawing.Point(163, 3)
        Me.VideoTagDeleteButton.Name = "VideoTagDeleteButton"
        Me.VideoTagDeleteButton.Size = New System.Drawing.Size(154, 44)
        Me.VideoTagDeleteButton.TabIndex = 13
        Me.VideoTagDeleteButton.Text = "Delete"
        Me.VideoTagDeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VideoTagDeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.VideoTagDeleteButton.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.VideoTagCompileButton, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.VideoTagSelectAllCheckBox, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(320, 25)
        Me.TableLayoutPanel2.TabIndex = 52
        '
        'VideoTagCompileButton
        '
        Me.VideoTagCompileButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagCompileButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoTagCompileButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VideoTagCompileButton.Location = New System.Drawing.Point(163, 3)
        Me.VideoTagCompileButton.Name = "VideoTagCompileButton"
        Me.VideoTagCompileButton.Size = New System.Drawing.Size(154, 23)
        Me.VideoTagCompileButton.TabIndex = 52
        Me.VideoTagCompileButton.Text = "Compile Video"
        Me.VideoTagCompileButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VideoTagCompileButton.UseVisualStyleBackColor = True
        '
        'VideoTagSelectAllCheckBox
        '
        Me.VideoTagSelectAllCheckBox.AutoSize = True
        Me.VideoTagSelectAllCheckBox.Checked = True
        Me.VideoTagSelectAllCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VideoTagSelectAllCheckBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagSelectAllCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.VideoTagSelectAllCheckBox.Name = "VideoTagSelectAllCheckBox"
        Me.VideoTagSelectAllCheckBox.Size = New System.Drawing.Size(154, 23)
        Me.VideoTagSelectAllCheckBox.TabIndex = 49
        Me.VideoTagSelectAllCheckBox.Text = "Select All"
        Me.VideoTagSelectAllCheckBox.UseVisualStyleBackColor = True
        '
        'VideoTagListView
        '
        Me.VideoTagListView.AllowColumnReorder = True
        Me.VideoTagListView.CheckBoxes = True
        Me.VideoTagListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.VideoTagCheckColumn, Me.VideoTagQuarterColumn, Me.VideoTagStartTimeColumn, Me.VideoTagNameColumn, Me.VideoTagEndTimeColumn, Me.VideoTagPreBufferColumn, Me.VideoTagPostBufferColumn})
        Me.VideoTagListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoTagListView.FullRowSelect = True
        Me.VideoTagListView.GridLines = True
        Me.VideoTagListView.Location = New System.Drawing.Point(3, 28)
        Me.VideoTagListView.MultiSelect = False
        Me.VideoTagListView.Name = "VideoTagListView"
        Me.VideoTagListView.Size = New System.Drawing.Size(314, 567)
        Me.VideoTagListView.TabIndex = 51
        Me.VideoTagListView.UseCompatibleStateImageBehavior = False
        Me.VideoTagListView.View = System.Windows.Forms.View.Details
        '
        'VideoTagCheckColumn
        '
        Me.VideoTagCheckColumn.DisplayIndex = 3
        Me.VideoTagCheckColumn.Text = ""
        Me.VideoTagCheckColumn.Width = 20
        '
        'VideoTagQuarterColumn
        '
        Me.VideoTagQuarterColumn.DisplayIndex = 4
        Me.VideoTagQuarterColumn.Text = "Quarter"
        Me.VideoTagQuarterColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VideoTagStartTimeColumn
        '
        Me.VideoTagStartTimeColumn.DisplayIndex = 5
        Me.VideoTagStartTimeColumn.Text = "Time"
        Me.VideoTagStartTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VideoTagNameColumn
        '
        Me.VideoTagNameColumn.DisplayIndex = 6
        Me.VideoTagNameColumn.Text = "Name"
        Me.VideoTagNameColumn.Width = 150
        '
        'VideoTagEndTimeColumn
        '
        Me.VideoTagEndTimeColumn.DisplayIndex = 0
        Me.VideoTagEndTimeColumn.Text = "End Time"
        Me.VideoTagEndTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VideoTagEndTimeColumn.Width = 0
        '
        'VideoTagPreBufferColumn
        '
        Me.VideoTagPreBufferColumn.DisplayIndex = 1
        Me.VideoTagPreBufferColumn.Text = "Pre-Buffer"
        Me.VideoTagPreBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VideoTagPreBufferColumn.Width = 0
        '
        'VideoTagPostBufferColumn
        '
        Me.VideoTagPostBufferColumn.DisplayIndex = 2
        Me.VideoTagPostBufferColumn.Text = "Post-Buffer"
        Me.VideoTagPostBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VideoTagPostBufferColumn.Width = 0
        '
        'DataTagMatchTimer
        '
        Me.DataTagMatchTimer.Interval = 1000
        '
        'VideoTagTimer
        '
        Me.VideoTagTimer.Interval = 500
        '
        'MatchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "MatchForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MatchForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.MainTabControl.ResumeLayout(False)
        Me.FootyStatTabPage.ResumeLayout(False)
        Me.StatisticsSplitContainer1.Panel1.ResumeLayout(False)
        Me.StatisticsSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.StatisticsSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatisticsSplitContainer1.ResumeLayout(False)
        Me.MainTableLayoutPanel.ResumeLayout(False)
        Me.StatisticsTopPanel.ResumeLayout(False)
        Me.StatisticsTopPanel.PerformLayout()
        Me.StatisticsSplitContainer2.Panel1.ResumeLayout(False)
        Me.StatisticsSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.StatisticsSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatisticsSplitContainer2.ResumeLayout(False)
        Me.FootyStatCustomLayoutPanel.ResumeLayout(False)
        Me.FootyStatCustomTopPanel.ResumeLayout(False)
        Me.FootyStatCustomTopPanel.PerformLayout()
        Me.FootyStatToolStrip.ResumeLayout(False)
        Me.FootyStatToolStrip.PerformLayout()
        Me.DataTagTabPage.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.DataTagRightLayoutPanel.ResumeLayout(False)
        Me.DataTagHistoryButtonLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.DataTagToolStrip.ResumeLayout(False)
        Me.DataTagToolStrip.PerformLayout()
        Me.VideoTagTabPage.ResumeLayout(False)
        Me.VideoTagMainLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.VideoTagMediaPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VideoTagRightLayoutPanel.ResumeLayout(False)
        Me.VideoTagHistoryButtonLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace

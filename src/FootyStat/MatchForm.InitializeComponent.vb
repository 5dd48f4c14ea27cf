Namespace FootyStat
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region "Component Designer generated code"

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatchForm))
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
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowHomeTeamMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAwayTeamMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowPlayersOnRightMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompareReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomeReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AwayReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PercenterReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.UndoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.StartQuarterButton = New System.Windows.Forms.ToolStripButton()
        Me.ChangePlayersButton = New System.Windows.Forms.ToolStripButton()
        Me.PauseQuarterButton = New System.Windows.Forms.ToolStripButton()
        Me.CurrentTimeLabel = New System.Windows.Forms.ToolStripLabel()
        Me.QuarterToolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Quarter1Button = New System.Windows.Forms.ToolStripButton()
        Me.Quarter2Button = New System.Windows.Forms.ToolStripButton()
        Me.Quarter3Button = New System.Windows.Forms.ToolStripButton()
        Me.Quarter4Button = New System.Windows.Forms.ToolStripButton()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.TagTabPage = New System.Windows.Forms.TabPage()
        Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.PlayerSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.AwayPlayersGroupBox = New System.Windows.Forms.GroupBox()
        Me.HomePlayersGroupBox = New System.Windows.Forms.GroupBox()
        Me.MiddleLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.StoppagesGroupBox = New System.Windows.Forms.GroupBox()
        Me.StoppagesLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.AwayKickInButton = New System.Windows.Forms.Button()
        Me.HomeKickInButton = New System.Windows.Forms.Button()
        Me.ThrowInButton = New System.Windows.Forms.Button()
        Me.AroundBounceButton = New System.Windows.Forms.Button()
        Me.CenterBounceButton = New System.Windows.Forms.Button()
        Me.StatisticsGroupBox = New System.Windows.Forms.GroupBox()
        Me.ScoreZoneLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ScoresGroupBox = New System.Windows.Forms.GroupBox()
        Me.ScoresLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.BehindButton = New System.Windows.Forms.Button()
        Me.GoalButton = New System.Windows.Forms.Button()
        Me.ZonesGroupBox = New System.Windows.Forms.GroupBox()
        Me.ZonesLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ZoneBackButton = New System.Windows.Forms.Button()
        Me.ZoneMidfieldButton = New System.Windows.Forms.Button()
        Me.ZoneForwardButton = New System.Windows.Forms.Button()
        Me.HistoryGroupBox = New System.Windows.Forms.GroupBox()
        Me.HistoryLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.HistoryButtonLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.EditStatButton = New System.Windows.Forms.Button()
        Me.DeleteStatButton = New System.Windows.Forms.Button()
        Me.HistoryListView = New LanmeRel.ListViewEX()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CompareTabPage = New System.Windows.Forms.TabPage()
        Me.CompareLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.AwayCompareListView = New LanmeRel.ListViewEX()
        Me.AwayCompareNumberColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AwayComparePlayerColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatsImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.HomeCompareListView = New LanmeRel.ListViewEX()
        Me.HomeCompareNumberColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomeComparePlayerColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomeTabPage = New System.Windows.Forms.TabPage()
        Me.HomeTeamListView = New LanmeRel.ListViewEX()
        Me.HomeTeamNumberColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomeTeamPlayerColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AwayTabPage = New System.Windows.Forms.TabPage()
        Me.AwayTeamListView = New LanmeRel.ListViewEX()
        Me.AwayTeamNumberColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AwayTeamPlayerColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PercenterTabPage = New System.Windows.Forms.TabPage()
        Me.PercenterLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.AwayPercenterListView = New LanmeRel.ListViewEX()
        Me.AwayPercenterNumberColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AwayPercenterPlayerColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomePercenterListView = New LanmeRel.ListViewEX()
        Me.HomePercenterNumberColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomePercenterPlayerColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MatchTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip.SuspendLayout
        Me.ToolStrip.SuspendLayout
        Me.MainTabControl.SuspendLayout
        Me.TagTabPage.SuspendLayout
        Me.MainLayoutPanel.SuspendLayout
        CType(Me.PlayerSplitContainer,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PlayerSplitContainer.Panel1.SuspendLayout
        Me.PlayerSplitContainer.Panel2.SuspendLayout
        Me.PlayerSplitContainer.SuspendLayout
        Me.MiddleLayoutPanel.SuspendLayout
        Me.StoppagesGroupBox.SuspendLayout
        Me.StoppagesLayoutPanel.SuspendLayout
        Me.ScoreZoneLayoutPanel.SuspendLayout
        Me.ScoresGroupBox.SuspendLayout
        Me.ScoresLayoutPanel.SuspendLayout
        Me.ZonesGroupBox.SuspendLayout
        Me.ZonesLayoutPanel.SuspendLayout
        Me.HistoryGroupBox.SuspendLayout
        Me.HistoryLayoutPanel.SuspendLayout
        Me.HistoryButtonLayoutPanel.SuspendLayout
        Me.CompareTabPage.SuspendLayout
        Me.CompareLayoutPanel.SuspendLayout
        Me.HomeTabPage.SuspendLayout
        Me.AwayTabPage.SuspendLayout
        Me.PercenterTabPage.SuspendLayout
        Me.PercenterLayoutPanel.SuspendLayout
        Me.SuspendLayout
        '
        'MenuStrip
        '
        Me.MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionLabel, Me.FileMenuItem, Me.ViewMenuItem, Me.ReportsMenuItem, Me.HelpMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1008, 25)
        Me.MenuStrip.TabIndex = 1
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'ConnectionLabel
        '
        Me.ConnectionLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ConnectionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ConnectionLabel.ForeColor = System.Drawing.Color.Red
        Me.ConnectionLabel.Image = CType(resources.GetObject("ConnectionLabel.Image"),System.Drawing.Image)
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
        Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScoreboardMenuItem, Me.ToolStripSeparator6, Me.PlayerDisplayMenuItem, Me.ToolStripSeparator2, Me.ShowHomeTeamMenuItem, Me.ShowAwayTeamMenuItem, Me.ShowPlayersOnRightMenuItem})
        Me.ViewMenuItem.Name = "ViewMenuItem"
        Me.ViewMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.ViewMenuItem.Text = "View"
        '
        'ScoreboardMenuItem
        '
        Me.ScoreboardMenuItem.Name = "ScoreboardMenuItem"
        Me.ScoreboardMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ScoreboardMenuItem.Text = "S&coreboard..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(190, 6)
        '
        'PlayerDisplayMenuItem
        '
        Me.PlayerDisplayMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisplayNumberMenuItem, Me.ToolStripSeparator5, Me.DisplayFirstInitialMenuItem, Me.DisplayFirstNameMenuItem, Me.DisplayCustomNameMenuItem})
        Me.PlayerDisplayMenuItem.Name = "PlayerDisplayMenuItem"
        Me.PlayerDisplayMenuItem.Size = New System.Drawing.Size(193, 22)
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(190, 6)
        '
        'ShowHomeTeamMenuItem
        '
        Me.ShowHomeTeamMenuItem.CheckOnClick = true
        Me.ShowHomeTeamMenuItem.Name = "ShowHomeTeamMenuItem"
        Me.ShowHomeTeamMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowHomeTeamMenuItem.Text = "Show Home Team"
        '
        'ShowAwayTeamMenuItem
        '
        Me.ShowAwayTeamMenuItem.CheckOnClick = true
        Me.ShowAwayTeamMenuItem.Name = "ShowAwayTeamMenuItem"
        Me.ShowAwayTeamMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowAwayTeamMenuItem.Text = "Show Away Team"
        '
        'ShowPlayersOnRightMenuItem
        '
        Me.ShowPlayersOnRightMenuItem.CheckOnClick = true
        Me.ShowPlayersOnRightMenuItem.Name = "ShowPlayersOnRightMenuItem"
        Me.ShowPlayersOnRightMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowPlayersOnRightMenuItem.Text = "Show Players On Right"
        '
        'ReportsMenuItem
        '
        Me.ReportsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompareReportMenuItem, Me.HomeReportMenuItem, Me.AwayReportMenuItem, Me.PercenterReportMenuItem})
        Me.ReportsMenuItem.Name = "ReportsMenuItem"
        Me.ReportsMenuItem.Size = New System.Drawing.Size(59, 21)
        Me.ReportsMenuItem.Text = "Reports"
        '
        'CompareReportMenuItem
        '
        Me.CompareReportMenuItem.Name = "CompareReportMenuItem"
        Me.CompareReportMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CompareReportMenuItem.Text = "Comparison..."
        '
        'HomeReportMenuItem
        '
        Me.HomeReportMenuItem.Name = "HomeReportMenuItem"
        Me.HomeReportMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HomeReportMenuItem.Text = "Home..."
        '
        'AwayReportMenuItem
        '
        Me.AwayReportMenuItem.Name = "AwayReportMenuItem"
        Me.AwayReportMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AwayReportMenuItem.Text = "Away..."
        '
        'PercenterReportMenuItem
        '
        Me.PercenterReportMenuItem.Name = "PercenterReportMenuItem"
        Me.PercenterReportMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PercenterReportMenuItem.Text = "1%ers..."
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.HelpMenuItem.Text = "Help"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.AboutMenuItem.Text = "About LanmeRel..."
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = false
        Me.ToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip.CanOverflow = false
        Me.ToolStrip.Font = New System.Drawing.Font("Segoe UI Semibold", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoButton, Me.ToolStripSeparator11, Me.StartQuarterButton, Me.ChangePlayersButton, Me.PauseQuarterButton, Me.CurrentTimeLabel, Me.QuarterToolStripSeparator, Me.Quarter1Button, Me.Quarter2Button, Me.Quarter3Button, Me.Quarter4Button})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(5, 0, 0, 1)
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(1008, 30)
        Me.ToolStrip.Stretch = true
        Me.ToolStrip.TabIndex = 2
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'UndoButton
        '
        Me.UndoButton.Image = CType(resources.GetObject("UndoButton.Image"),System.Drawing.Image)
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
        Me.StartQuarterButton.Image = CType(resources.GetObject("StartQuarterButton.Image"),System.Drawing.Image)
        Me.StartQuarterButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StartQuarterButton.Margin = New System.Windows.Forms.Padding(0)
        Me.StartQuarterButton.Name = "StartQuarterButton"
        Me.StartQuarterButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.StartQuarterButton.Size = New System.Drawing.Size(99, 29)
        Me.StartQuarterButton.Text = "Start Match"
        '
        'ChangePlayersButton
        '
        Me.ChangePlayersButton.Image = My.Resources.Resources.SquadIcon
        Me.ChangePlayersButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChangePlayersButton.Margin = New System.Windows.Forms.Padding(0)
        Me.ChangePlayersButton.Name = "ChangePlayersButton"
        Me.ChangePlayersButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ChangePlayersButton.Size = New System.Drawing.Size(117, 29)
        Me.ChangePlayersButton.Text = "Change Players"
        '
        'PauseQuarterButton
        '
        Me.PauseQuarterButton.Image = CType(resources.GetObject("PauseQuarterButton.Image"),System.Drawing.Image)
        Me.PauseQuarterButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PauseQuarterButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PauseQuarterButton.Name = "PauseQuarterButton"
        Me.PauseQuarterButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.PauseQuarterButton.Size = New System.Drawing.Size(111, 29)
        Me.PauseQuarterButton.Text = "Pause Quarter"
        Me.PauseQuarterButton.Visible = false
        '
        'CurrentTimeLabel
        '
        Me.CurrentTimeLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CurrentTimeLabel.Font = New System.Drawing.Font("Segoe UI", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CurrentTimeLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.CurrentTimeLabel.Name = "CurrentTimeLabel"
        Me.CurrentTimeLabel.Size = New System.Drawing.Size(242, 29)
        Me.CurrentTimeLabel.Text = "Current Time: 00:00"
        '
        'QuarterToolStripSeparator
        '
        Me.QuarterToolStripSeparator.Name = "QuarterToolStripSeparator"
        Me.QuarterToolStripSeparator.Size = New System.Drawing.Size(6, 29)
        Me.QuarterToolStripSeparator.Visible = false
        '
        'Quarter1Button
        '
        Me.Quarter1Button.Checked = true
        Me.Quarter1Button.CheckOnClick = true
        Me.Quarter1Button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Quarter1Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Quarter1Button.Image = CType(resources.GetObject("Quarter1Button.Image"),System.Drawing.Image)
        Me.Quarter1Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Quarter1Button.Name = "Quarter1Button"
        Me.Quarter1Button.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Quarter1Button.Size = New System.Drawing.Size(69, 26)
        Me.Quarter1Button.Tag = "1"
        Me.Quarter1Button.Text = "Quarter 1"
        Me.Quarter1Button.Visible = false
        '
        'Quarter2Button
        '
        Me.Quarter2Button.Checked = true
        Me.Quarter2Button.CheckOnClick = true
        Me.Quarter2Button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Quarter2Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Quarter2Button.Image = CType(resources.GetObject("Quarter2Button.Image"),System.Drawing.Image)
        Me.Quarter2Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Quarter2Button.Name = "Quarter2Button"
        Me.Quarter2Button.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Quarter2Button.Size = New System.Drawing.Size(71, 26)
        Me.Quarter2Button.Tag = "2"
        Me.Quarter2Button.Text = "Quarter 2"
        Me.Quarter2Button.Visible = false
        '
        'Quarter3Button
        '
        Me.Quarter3Button.Checked = true
        Me.Quarter3Button.CheckOnClick = true
        Me.Quarter3Button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Quarter3Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Quarter3Button.Image = CType(resources.GetObject("Quarter3Button.Image"),System.Drawing.Image)
        Me.Quarter3Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Quarter3Button.Name = "Quarter3Button"
        Me.Quarter3Button.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Quarter3Button.Size = New System.Drawing.Size(71, 26)
        Me.Quarter3Button.Tag = "3"
        Me.Quarter3Button.Text = "Quarter 3"
        Me.Quarter3Button.Visible = false
        '
        'Quarter4Button
        '
        Me.Quarter4Button.Checked = true
        Me.Quarter4Button.CheckOnClick = true
        Me.Quarter4Button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Quarter4Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Quarter4Button.Image = CType(resources.GetObject("Quarter4Button.Image"),System.Drawing.Image)
        Me.Quarter4Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Quarter4Button.Name = "Quarter4Button"
        Me.Quarter4Button.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Quarter4Button.Size = New System.Drawing.Size(71, 26)
        Me.Quarter4Button.Tag = "4"
        Me.Quarter4Button.Text = "Quarter 4"
        Me.Quarter4Button.Visible = false
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TagTabPage)
        Me.MainTabControl.Controls.Add(Me.CompareTabPage)
        Me.MainTabControl.Controls.Add(Me.HomeTabPage)
        Me.MainTabControl.Controls.Add(Me.AwayTabPage)
        Me.MainTabControl.Controls.Add(Me.PercenterTabPage)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.ItemSize = New System.Drawing.Size(175, 18)
        Me.MainTabControl.Location = New System.Drawing.Point(0, 55)
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Padding = New System.Drawing.Point(0, 0)
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(1008, 675)
        Me.MainTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MainTabControl.TabIndex = 3
        '
        'TagTabPage
        '
        Me.TagTabPage.Controls.Add(Me.MainLayoutPanel)
        Me.TagTabPage.Location = New System.Drawing.Point(4, 22)
        Me.TagTabPage.Name = "TagTabPage"
        Me.TagTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.TagTabPage.Size = New System.Drawing.Size(1000, 649)
        Me.TagTabPage.TabIndex = 1
        Me.TagTabPage.Text = "Tag"
        Me.TagTabPage.UseVisualStyleBackColor = true
        '
        'MainLayoutPanel
        '
        Me.MainLayoutPanel.ColumnCount = 3
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 340!))
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 260!))
        Me.MainLayoutPanel.Controls.Add(Me.PlayerSplitContainer, 0, 0)
        Me.MainLayoutPanel.Controls.Add(Me.MiddleLayoutPanel, 1, 0)
        Me.MainLayoutPanel.Controls.Add(Me.HistoryGroupBox, 2, 0)
        Me.MainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayoutPanel.Location = New System.Drawing.Point(3, 3)
        Me.MainLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.MainLayoutPanel.Name = "MainLayoutPanel"
        Me.MainLayoutPanel.RowCount = 1
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.MainLayoutPanel.Size = New System.Drawing.Size(994, 643)
        Me.MainLayoutPanel.TabIndex = 5
        '
        'PlayerSplitContainer
        '
        Me.PlayerSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PlayerSplitContainer.IsSplitterFixed = true
        Me.PlayerSplitContainer.Location = New System.Drawing.Point(3, 3)
        Me.PlayerSplitContainer.Name = "PlayerSplitContainer"
        '
        'PlayerSplitContainer.Panel1
        '
        Me.PlayerSplitContainer.Panel1.Controls.Add(Me.AwayPlayersGroupBox)
        '
        'PlayerSplitContainer.Panel2
        '
        Me.PlayerSplitContainer.Panel2.Controls.Add(Me.HomePlayersGroupBox)
        Me.PlayerSplitContainer.Size = New System.Drawing.Size(334, 637)
        Me.PlayerSplitContainer.SplitterDistance = 167
        Me.PlayerSplitContainer.TabIndex = 0
        '
        'AwayPlayersGroupBox
        '
        Me.AwayPlayersGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayPlayersGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.AwayPlayersGroupBox.Name = "AwayPlayersGroupBox"
        Me.AwayPlayersGroupBox.Size = New System.Drawing.Size(167, 637)
        Me.AwayPlayersGroupBox.TabIndex = 0
        Me.AwayPlayersGroupBox.TabStop = false
        Me.AwayPlayersGroupBox.Text = "Opposition Players"
        '
        'HomePlayersGroupBox
        '
        Me.HomePlayersGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomePlayersGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.HomePlayersGroupBox.Name = "HomePlayersGroupBox"
        Me.HomePlayersGroupBox.Size = New System.Drawing.Size(163, 637)
        Me.HomePlayersGroupBox.TabIndex = 0
        Me.HomePlayersGroupBox.TabStop = false
        Me.HomePlayersGroupBox.Text = "Players"
        '
        'MiddleLayoutPanel
        '
        Me.MiddleLayoutPanel.ColumnCount = 1
        Me.MiddleLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.MiddleLayoutPanel.Controls.Add(Me.StoppagesGroupBox, 0, 0)
        Me.MiddleLayoutPanel.Controls.Add(Me.StatisticsGroupBox, 0, 1)
        Me.MiddleLayoutPanel.Controls.Add(Me.ScoreZoneLayoutPanel, 0, 2)
        Me.MiddleLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MiddleLayoutPanel.Location = New System.Drawing.Point(340, 0)
        Me.MiddleLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.MiddleLayoutPanel.Name = "MiddleLayoutPanel"
        Me.MiddleLayoutPanel.RowCount = 3
        Me.MiddleLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16!))
        Me.MiddleLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 68!))
        Me.MiddleLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16!))
        Me.MiddleLayoutPanel.Size = New System.Drawing.Size(394, 643)
        Me.MiddleLayoutPanel.TabIndex = 1
        '
        'StoppagesGroupBox
        '
        Me.StoppagesGroupBox.Controls.Add(Me.StoppagesLayoutPanel)
        Me.StoppagesGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StoppagesGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.StoppagesGroupBox.Name = "StoppagesGroupBox"
        Me.StoppagesGroupBox.Size = New System.Drawing.Size(388, 96)
        Me.StoppagesGroupBox.TabIndex = 0
        Me.StoppagesGroupBox.TabStop = false
        Me.StoppagesGroupBox.Text = "Region/Stoppages"
        '
        'StoppagesLayoutPanel
        '
        Me.StoppagesLayoutPanel.ColumnCount = 5
        Me.StoppagesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20!))
        Me.StoppagesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20!))
        Me.StoppagesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20!))
        Me.StoppagesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20!))
        Me.StoppagesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20!))
        Me.StoppagesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.StoppagesLayoutPanel.Controls.Add(Me.AwayKickInButton, 4, 0)
        Me.StoppagesLayoutPanel.Controls.Add(Me.HomeKickInButton, 3, 0)
        Me.StoppagesLayoutPanel.Controls.Add(Me.ThrowInButton, 2, 0)
        Me.StoppagesLayoutPanel.Controls.Add(Me.AroundBounceButton, 1, 0)
        Me.StoppagesLayoutPanel.Controls.Add(Me.CenterBounceButton, 0, 0)
        Me.StoppagesLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StoppagesLayoutPanel.Location = New System.Drawing.Point(3, 18)
        Me.StoppagesLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.StoppagesLayoutPanel.Name = "StoppagesLayoutPanel"
        Me.StoppagesLayoutPanel.RowCount = 1
        Me.StoppagesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.StoppagesLayoutPanel.Size = New System.Drawing.Size(382, 75)
        Me.StoppagesLayoutPanel.TabIndex = 0
        '
        'AwayKickInButton
        '
        Me.AwayKickInButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayKickInButton.Enabled = false
        Me.AwayKickInButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.AwayKickInButton.Location = New System.Drawing.Point(304, 0)
        Me.AwayKickInButton.Margin = New System.Windows.Forms.Padding(0)
        Me.AwayKickInButton.Name = "AwayKickInButton"
        Me.AwayKickInButton.Size = New System.Drawing.Size(78, 75)
        Me.AwayKickInButton.TabIndex = 5
        Me.AwayKickInButton.Tag = "5"
        Me.AwayKickInButton.Text = "Opposition Kick In"
        Me.AwayKickInButton.UseVisualStyleBackColor = true
        '
        'HomeKickInButton
        '
        Me.HomeKickInButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeKickInButton.Enabled = false
        Me.HomeKickInButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.HomeKickInButton.Location = New System.Drawing.Point(228, 0)
        Me.HomeKickInButton.Margin = New System.Windows.Forms.Padding(0)
        Me.HomeKickInButton.Name = "HomeKickInButton"
        Me.HomeKickInButton.Size = New System.Drawing.Size(76, 75)
        Me.HomeKickInButton.TabIndex = 4
        Me.HomeKickInButton.Tag = "4"
        Me.HomeKickInButton.Text = "Kick In"
        Me.HomeKickInButton.UseVisualStyleBackColor = true
        '
        'ThrowInButton
        '
        Me.ThrowInButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThrowInButton.Enabled = false
        Me.ThrowInButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ThrowInButton.Location = New System.Drawing.Point(152, 0)
        Me.ThrowInButton.Margin = New System.Windows.Forms.Padding(0)
        Me.ThrowInButton.Name = "ThrowInButton"
        Me.ThrowInButton.Size = New System.Drawing.Size(76, 75)
        Me.ThrowInButton.TabIndex = 3
        Me.ThrowInButton.Tag = "3"
        Me.ThrowInButton.Text = "Boundary Throw In"
        Me.ThrowInButton.UseVisualStyleBackColor = true
        '
        'AroundBounceButton
        '
        Me.AroundBounceButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AroundBounceButton.Enabled = false
        Me.AroundBounceButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.AroundBounceButton.Location = New System.Drawing.Point(76, 0)
        Me.AroundBounceButton.Margin = New System.Windows.Forms.Padding(0)
        Me.AroundBounceButton.Name = "AroundBounceButton"
        Me.AroundBounceButton.Size = New System.Drawing.Size(76, 75)
        Me.AroundBounceButton.TabIndex = 2
        Me.AroundBounceButton.Tag = "2"
        Me.AroundBounceButton.Text = "Around Ground Bounce"
        Me.AroundBounceButton.UseVisualStyleBackColor = true
        '
        'CenterBounceButton
        '
        Me.CenterBounceButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CenterBounceButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CenterBounceButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CenterBounceButton.Location = New System.Drawing.Point(0, 0)
        Me.CenterBounceButton.Margin = New System.Windows.Forms.Padding(0)
        Me.CenterBounceButton.Name = "CenterBounceButton"
        Me.CenterBounceButton.Size = New System.Drawing.Size(76, 75)
        Me.CenterBounceButton.TabIndex = 1
        Me.CenterBounceButton.Tag = "1"
        Me.CenterBounceButton.Text = "Centre Bounce"
        Me.CenterBounceButton.UseVisualStyleBackColor = true
        '
        'StatisticsGroupBox
        '
        Me.StatisticsGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatisticsGroupBox.Location = New System.Drawing.Point(3, 105)
        Me.StatisticsGroupBox.Name = "StatisticsGroupBox"
        Me.StatisticsGroupBox.Size = New System.Drawing.Size(388, 431)
        Me.StatisticsGroupBox.TabIndex = 1
        Me.StatisticsGroupBox.TabStop = false
        Me.StatisticsGroupBox.Text = "Statistics"
        '
        'ScoreZoneLayoutPanel
        '
        Me.ScoreZoneLayoutPanel.ColumnCount = 2
        Me.ScoreZoneLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40!))
        Me.ScoreZoneLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60!))
        Me.ScoreZoneLayoutPanel.Controls.Add(Me.ScoresGroupBox, 0, 0)
        Me.ScoreZoneLayoutPanel.Controls.Add(Me.ZonesGroupBox, 1, 0)
        Me.ScoreZoneLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScoreZoneLayoutPanel.Location = New System.Drawing.Point(0, 539)
        Me.ScoreZoneLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ScoreZoneLayoutPanel.Name = "ScoreZoneLayoutPanel"
        Me.ScoreZoneLayoutPanel.RowCount = 1
        Me.ScoreZoneLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.ScoreZoneLayoutPanel.Size = New System.Drawing.Size(394, 104)
        Me.ScoreZoneLayoutPanel.TabIndex = 2
        '
        'ScoresGroupBox
        '
        Me.ScoresGroupBox.Controls.Add(Me.ScoresLayoutPanel)
        Me.ScoresGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScoresGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.ScoresGroupBox.Name = "ScoresGroupBox"
        Me.ScoresGroupBox.Size = New System.Drawing.Size(151, 98)
        Me.ScoresGroupBox.TabIndex = 0
        Me.ScoresGroupBox.TabStop = false
        Me.ScoresGroupBox.Text = "Scores"
        '
        'ScoresLayoutPanel
        '
        Me.ScoresLayoutPanel.ColumnCount = 2
        Me.ScoresLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.ScoresLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.ScoresLayoutPanel.Controls.Add(Me.BehindButton, 1, 0)
        Me.ScoresLayoutPanel.Controls.Add(Me.GoalButton, 0, 0)
        Me.ScoresLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScoresLayoutPanel.Location = New System.Drawing.Point(3, 18)
        Me.ScoresLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ScoresLayoutPanel.Name = "ScoresLayoutPanel"
        Me.ScoresLayoutPanel.RowCount = 1
        Me.ScoresLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.ScoresLayoutPanel.Size = New System.Drawing.Size(145, 77)
        Me.ScoresLayoutPanel.TabIndex = 0
        '
        'BehindButton
        '
        Me.BehindButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BehindButton.Enabled = false
        Me.BehindButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BehindButton.Location = New System.Drawing.Point(72, 0)
        Me.BehindButton.Margin = New System.Windows.Forms.Padding(0)
        Me.BehindButton.Name = "BehindButton"
        Me.BehindButton.Size = New System.Drawing.Size(73, 77)
        Me.BehindButton.TabIndex = 2
        Me.BehindButton.Tag = "2"
        Me.BehindButton.Text = "Behind"
        Me.BehindButton.UseVisualStyleBackColor = true
        '
        'GoalButton
        '
        Me.GoalButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GoalButton.Enabled = false
        Me.GoalButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GoalButton.Location = New System.Drawing.Point(0, 0)
        Me.GoalButton.Margin = New System.Windows.Forms.Padding(0)
        Me.GoalButton.Name = "GoalButton"
        Me.GoalButton.Size = New System.Drawing.Size(72, 77)
        Me.GoalButton.TabIndex = 1
        Me.GoalButton.Tag = "1"
        Me.GoalButton.Text = "Goal"
        Me.GoalButton.UseVisualStyleBackColor = true
        '
        'ZonesGroupBox
        '
        Me.ZonesGroupBox.Controls.Add(Me.ZonesLayoutPanel)
        Me.ZonesGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZonesGroupBox.Location = New System.Drawing.Point(160, 3)
        Me.ZonesGroupBox.Name = "ZonesGroupBox"
        Me.ZonesGroupBox.Size = New System.Drawing.Size(231, 98)
        Me.ZonesGroupBox.TabIndex = 1
        Me.ZonesGroupBox.TabStop = false
        Me.ZonesGroupBox.Text = "Zones"
        '
        'ZonesLayoutPanel
        '
        Me.ZonesLayoutPanel.ColumnCount = 3
        Me.ZonesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.ZonesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.ZonesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.ZonesLayoutPanel.Controls.Add(Me.ZoneBackButton, 0, 0)
        Me.ZonesLayoutPanel.Controls.Add(Me.ZoneMidfieldButton, 1, 0)
        Me.ZonesLayoutPanel.Controls.Add(Me.ZoneForwardButton, 2, 0)
        Me.ZonesLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZonesLayoutPanel.Location = New System.Drawing.Point(3, 18)
        Me.ZonesLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ZonesLayoutPanel.Name = "ZonesLayoutPanel"
        Me.ZonesLayoutPanel.RowCount = 1
        Me.ZonesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.ZonesLayoutPanel.Size = New System.Drawing.Size(225, 77)
        Me.ZonesLayoutPanel.TabIndex = 0
        '
        'ZoneBackButton
        '
        Me.ZoneBackButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZoneBackButton.Enabled = false
        Me.ZoneBackButton.Location = New System.Drawing.Point(0, 0)
        Me.ZoneBackButton.Margin = New System.Windows.Forms.Padding(0)
        Me.ZoneBackButton.Name = "ZoneBackButton"
        Me.ZoneBackButton.Size = New System.Drawing.Size(75, 77)
        Me.ZoneBackButton.TabIndex = 5
        Me.ZoneBackButton.Tag = "1"
        Me.ZoneBackButton.Text = "Back 50"
        Me.ZoneBackButton.UseVisualStyleBackColor = true
        '
        'ZoneMidfieldButton
        '
        Me.ZoneMidfieldButton.BackColor = System.Drawing.Color.SkyBlue
        Me.ZoneMidfieldButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZoneMidfieldButton.Enabled = false
        Me.ZoneMidfieldButton.Location = New System.Drawing.Point(75, 0)
        Me.ZoneMidfieldButton.Margin = New System.Windows.Forms.Padding(0)
        Me.ZoneMidfieldButton.Name = "ZoneMidfieldButton"
        Me.ZoneMidfieldButton.Size = New System.Drawing.Size(75, 77)
        Me.ZoneMidfieldButton.TabIndex = 3
        Me.ZoneMidfieldButton.Tag = "2"
        Me.ZoneMidfieldButton.Text = "Midfield"
        Me.ZoneMidfieldButton.UseVisualStyleBackColor = false
        '
        'ZoneForwardButton
        '
        Me.ZoneForwardButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZoneForwardButton.Enabled = false
        Me.ZoneForwardButton.Location = New System.Drawing.Point(150, 0)
        Me.ZoneForwardButton.Margin = New System.Windows.Forms.Padding(0)
        Me.ZoneForwardButton.Name = "ZoneForwardButton"
        Me.ZoneForwardButton.Size = New System.Drawing.Size(75, 77)
        Me.ZoneForwardButton.TabIndex = 1
        Me.ZoneForwardButton.Tag = "3"
        Me.ZoneForwardButton.Text = "Forward 50"
        Me.ZoneForwardButton.UseVisualStyleBackColor = true
        '
        'HistoryGroupBox
        '
        Me.HistoryGroupBox.Controls.Add(Me.HistoryLayoutPanel)
        Me.HistoryGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryGroupBox.Location = New System.Drawing.Point(737, 3)
        Me.HistoryGroupBox.Name = "HistoryGroupBox"
        Me.HistoryGroupBox.Size = New System.Drawing.Size(254, 637)
        Me.HistoryGroupBox.TabIndex = 2
        Me.HistoryGroupBox.TabStop = false
        Me.HistoryGroupBox.Text = "History"
        '
        'HistoryLayoutPanel
        '
        Me.HistoryLayoutPanel.ColumnCount = 1
        Me.HistoryLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.HistoryLayoutPanel.Controls.Add(Me.HistoryButtonLayoutPanel, 0, 1)
        Me.HistoryLayoutPanel.Controls.Add(Me.HistoryListView, 0, 0)
        Me.HistoryLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryLayoutPanel.Location = New System.Drawing.Point(3, 18)
        Me.HistoryLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.HistoryLayoutPanel.Name = "HistoryLayoutPanel"
        Me.HistoryLayoutPanel.RowCount = 2
        Me.HistoryLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.HistoryLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50!))
        Me.HistoryLayoutPanel.Size = New System.Drawing.Size(248, 616)
        Me.HistoryLayoutPanel.TabIndex = 3
        '
        'HistoryButtonLayoutPanel
        '
        Me.HistoryButtonLayoutPanel.ColumnCount = 2
        Me.HistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.HistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.HistoryButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.HistoryButtonLayoutPanel.Controls.Add(Me.EditStatButton, 0, 0)
        Me.HistoryButtonLayoutPanel.Controls.Add(Me.DeleteStatButton, 1, 0)
        Me.HistoryButtonLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryButtonLayoutPanel.Location = New System.Drawing.Point(0, 566)
        Me.HistoryButtonLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.HistoryButtonLayoutPanel.Name = "HistoryButtonLayoutPanel"
        Me.HistoryButtonLayoutPanel.RowCount = 1
        Me.HistoryButtonLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.HistoryButtonLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50!))
        Me.HistoryButtonLayoutPanel.Size = New System.Drawing.Size(248, 50)
        Me.HistoryButtonLayoutPanel.TabIndex = 0
        '
        'EditStatButton
        '
        Me.EditStatButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EditStatButton.Enabled = false
        Me.EditStatButton.Image = CType(resources.GetObject("EditStatButton.Image"),System.Drawing.Image)
        Me.EditStatButton.Location = New System.Drawing.Point(3, 3)
        Me.EditStatButton.Name = "EditStatButton"
        Me.EditStatButton.Size = New System.Drawing.Size(118, 44)
        Me.EditStatButton.TabIndex = 14
        Me.EditStatButton.Text = "Edit"
        Me.EditStatButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EditStatButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.EditStatButton.UseVisualStyleBackColor = true
        '
        'DeleteStatButton
        '
        Me.DeleteStatButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DeleteStatButton.Enabled = false
        Me.DeleteStatButton.Image = CType(resources.GetObject("DeleteStatButton.Image"),System.Drawing.Image)
        Me.DeleteStatButton.Location = New System.Drawing.Point(127, 3)
        Me.DeleteStatButton.Name = "DeleteStatButton"
        Me.DeleteStatButton.Size = New System.Drawing.Size(118, 44)
        Me.DeleteStatButton.TabIndex = 13
        Me.DeleteStatButton.Text = "Delete"
        Me.DeleteStatButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DeleteStatButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteStatButton.UseVisualStyleBackColor = true
        '
        'HistoryListView
        '
        Me.HistoryListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.HistoryListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryListView.FullRowSelect = true
        Me.HistoryListView.GridLines = true
        Me.HistoryListView.Location = New System.Drawing.Point(3, 3)
        Me.HistoryListView.Name = "HistoryListView"
        Me.HistoryListView.Size = New System.Drawing.Size(242, 560)
        Me.HistoryListView.TabIndex = 1
        Me.HistoryListView.UseCompatibleStateImageBehavior = false
        Me.HistoryListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Time"
        Me.ColumnHeader1.Width = 40
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Stat"
        Me.ColumnHeader2.Width = 85
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Player"
        Me.ColumnHeader3.Width = 95
        '
        'CompareTabPage
        '
        Me.CompareTabPage.Controls.Add(Me.CompareLayoutPanel)
        Me.CompareTabPage.Location = New System.Drawing.Point(4, 22)
        Me.CompareTabPage.Name = "CompareTabPage"
        Me.CompareTabPage.Size = New System.Drawing.Size(1000, 649)
        Me.CompareTabPage.TabIndex = 4
        Me.CompareTabPage.Text = "Comparison"
        Me.CompareTabPage.UseVisualStyleBackColor = true
        '
        'CompareLayoutPanel
        '
        Me.CompareLayoutPanel.ColumnCount = 2
        Me.CompareLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.CompareLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.CompareLayoutPanel.Controls.Add(Me.AwayCompareListView, 1, 0)
        Me.CompareLayoutPanel.Controls.Add(Me.HomeCompareListView, 0, 0)
        Me.CompareLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CompareLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.CompareLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.CompareLayoutPanel.Name = "CompareLayoutPanel"
        Me.CompareLayoutPanel.RowCount = 1
        Me.CompareLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.CompareLayoutPanel.Size = New System.Drawing.Size(1000, 649)
        Me.CompareLayoutPanel.TabIndex = 0
        '
        'AwayCompareListView
        '
        Me.AwayCompareListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayCompareNumberColumn, Me.AwayComparePlayerColumn})
        Me.AwayCompareListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayCompareListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.AwayCompareListView.FullRowSelect = true
        Me.AwayCompareListView.GridLines = true
        Me.AwayCompareListView.Location = New System.Drawing.Point(503, 3)
        Me.AwayCompareListView.Name = "AwayCompareListView"
        Me.AwayCompareListView.Size = New System.Drawing.Size(494, 643)
        Me.AwayCompareListView.SmallImageList = Me.StatsImageList
        Me.AwayCompareListView.TabIndex = 2
        Me.AwayCompareListView.UseCompatibleStateImageBehavior = false
        Me.AwayCompareListView.View = System.Windows.Forms.View.Details
        '
        'AwayCompareNumberColumn
        '
        Me.AwayCompareNumberColumn.Text = "#"
        Me.AwayCompareNumberColumn.Width = 30
        '
        'AwayComparePlayerColumn
        '
        Me.AwayComparePlayerColumn.Text = "Player"
        Me.AwayComparePlayerColumn.Width = 110
        '
        'StatsImageList
        '
        Me.StatsImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.StatsImageList.ImageSize = New System.Drawing.Size(1, 20)
        Me.StatsImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'HomeCompareListView
        '
        Me.HomeCompareListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomeCompareNumberColumn, Me.HomeComparePlayerColumn})
        Me.HomeCompareListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeCompareListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.HomeCompareListView.FullRowSelect = true
        Me.HomeCompareListView.GridLines = true
        Me.HomeCompareListView.Location = New System.Drawing.Point(3, 3)
        Me.HomeCompareListView.Name = "HomeCompareListView"
        Me.HomeCompareListView.Size = New System.Drawing.Size(494, 643)
        Me.HomeCompareListView.SmallImageList = Me.StatsImageList
        Me.HomeCompareListView.TabIndex = 1
        Me.HomeCompareListView.UseCompatibleStateImageBehavior = false
        Me.HomeCompareListView.View = System.Windows.Forms.View.Details
        '
        'HomeCompareNumberColumn
        '
        Me.HomeCompareNumberColumn.Text = "#"
        Me.HomeCompareNumberColumn.Width = 30
        '
        'HomeComparePlayerColumn
        '
        Me.HomeComparePlayerColumn.Text = "Player"
        Me.HomeComparePlayerColumn.Width = 105
        '
        'HomeTabPage
        '
        Me.HomeTabPage.Controls.Add(Me.HomeTeamListView)
        Me.HomeTabPage.Location = New System.Drawing.Point(4, 22)
        Me.HomeTabPage.Name = "HomeTabPage"
        Me.HomeTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.HomeTabPage.Size = New System.Drawing.Size(1000, 649)
        Me.HomeTabPage.TabIndex = 2
        Me.HomeTabPage.Text = "Home"
        Me.HomeTabPage.UseVisualStyleBackColor = true
        '
        'HomeTeamListView
        '
        Me.HomeTeamListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomeTeamNumberColumn, Me.HomeTeamPlayerColumn})
        Me.HomeTeamListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeTeamListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.HomeTeamListView.FullRowSelect = true
        Me.HomeTeamListView.GridLines = true
        Me.HomeTeamListView.Location = New System.Drawing.Point(3, 3)
        Me.HomeTeamListView.Name = "HomeTeamListView"
        Me.HomeTeamListView.Size = New System.Drawing.Size(994, 643)
        Me.HomeTeamListView.SmallImageList = Me.StatsImageList
        Me.HomeTeamListView.TabIndex = 0
        Me.HomeTeamListView.UseCompatibleStateImageBehavior = false
        Me.HomeTeamListView.View = System.Windows.Forms.View.Details
        '
        'HomeTeamNumberColumn
        '
        Me.HomeTeamNumberColumn.Text = "#"
        Me.HomeTeamNumberColumn.Width = 30
        '
        'HomeTeamPlayerColumn
        '
        Me.HomeTeamPlayerColumn.Text = "Player"
        Me.HomeTeamPlayerColumn.Width = 110
        '
        'AwayTabPage
        '
        Me.AwayTabPage.Controls.Add(Me.AwayTeamListView)
        Me.AwayTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AwayTabPage.Name = "AwayTabPage"
        Me.AwayTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AwayTabPage.Size = New System.Drawing.Size(1000, 649)
        Me.AwayTabPage.TabIndex = 3
        Me.AwayTabPage.Text = "Away"
        Me.AwayTabPage.UseVisualStyleBackColor = true
        '
        'AwayTeamListView
        '
        Me.AwayTeamListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayTeamNumberColumn, Me.AwayTeamPlayerColumn})
        Me.AwayTeamListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayTeamListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.AwayTeamListView.FullRowSelect = true
        Me.AwayTeamListView.GridLines = true
        Me.AwayTeamListView.Location = New System.Drawing.Point(3, 3)
        Me.AwayTeamListView.Name = "AwayTeamListView"
        Me.AwayTeamListView.Size = New System.Drawing.Size(994, 643)
        Me.AwayTeamListView.SmallImageList = Me.StatsImageList
        Me.AwayTeamListView.TabIndex = 1
        Me.AwayTeamListView.UseCompatibleStateImageBehavior = false
        Me.AwayTeamListView.View = System.Windows.Forms.View.Details
        '
        'AwayTeamNumberColumn
        '
        Me.AwayTeamNumberColumn.Text = "#"
        Me.AwayTeamNumberColumn.Width = 30
        '
        'AwayTeamPlayerColumn
        '
        Me.AwayTeamPlayerColumn.Text = "Player"
        Me.AwayTeamPlayerColumn.Width = 110
        '
        'PercenterTabPage
        '
        Me.PercenterTabPage.Controls.Add(Me.PercenterLayoutPanel)
        Me.PercenterTabPage.Location = New System.Drawing.Point(4, 22)
        Me.PercenterTabPage.Name = "PercenterTabPage"
        Me.PercenterTabPage.Size = New System.Drawing.Size(1000, 649)
        Me.PercenterTabPage.TabIndex = 5
        Me.PercenterTabPage.Text = "1%ers"
        Me.PercenterTabPage.UseVisualStyleBackColor = true
        '
        'PercenterLayoutPanel
        '
        Me.PercenterLayoutPanel.ColumnCount = 2
        Me.PercenterLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.PercenterLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.PercenterLayoutPanel.Controls.Add(Me.AwayPercenterListView, 1, 0)
        Me.PercenterLayoutPanel.Controls.Add(Me.HomePercenterListView, 0, 0)
        Me.PercenterLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PercenterLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.PercenterLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.PercenterLayoutPanel.Name = "PercenterLayoutPanel"
        Me.PercenterLayoutPanel.RowCount = 1
        Me.PercenterLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.PercenterLayoutPanel.Size = New System.Drawing.Size(1000, 649)
        Me.PercenterLayoutPanel.TabIndex = 1
        '
        'AwayPercenterListView
        '
        Me.AwayPercenterListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayPercenterNumberColumn, Me.AwayPercenterPlayerColumn})
        Me.AwayPercenterListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayPercenterListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.AwayPercenterListView.FullRowSelect = true
        Me.AwayPercenterListView.GridLines = true
        Me.AwayPercenterListView.Location = New System.Drawing.Point(503, 3)
        Me.AwayPercenterListView.Name = "AwayPercenterListView"
        Me.AwayPercenterListView.Size = New System.Drawing.Size(494, 643)
        Me.AwayPercenterListView.SmallImageList = Me.StatsImageList
        Me.AwayPercenterListView.TabIndex = 2
        Me.AwayPercenterListView.UseCompatibleStateImageBehavior = false
        Me.AwayPercenterListView.View = System.Windows.Forms.View.Details
        '
        'AwayPercenterNumberColumn
        '
        Me.AwayPercenterNumberColumn.Text = "#"
        Me.AwayPercenterNumberColumn.Width = 30
        '
        'AwayPercenterPlayerColumn
        '
        Me.AwayPercenterPlayerColumn.Text = "Player"
        Me.AwayPercenterPlayerColumn.Width = 110
        '
        'HomePercenterListView
        '
        Me.HomePercenterListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomePercenterNumberColumn, Me.HomePercenterPlayerColumn})
        Me.HomePercenterListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomePercenterListView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.HomePercenterListView.FullRowSelect = true
        Me.HomePercenterListView.GridLines = true
        Me.HomePercenterListView.Location = New System.Drawing.Point(3, 3)
        Me.HomePercenterListView.Name = "HomePercenterListView"
        Me.HomePercenterListView.Size = New System.Drawing.Size(494, 643)
        Me.HomePercenterListView.SmallImageList = Me.StatsImageList
        Me.HomePercenterListView.TabIndex = 1
        Me.HomePercenterListView.UseCompatibleStateImageBehavior = false
        Me.HomePercenterListView.View = System.Windows.Forms.View.Details
        '
        'HomePercenterNumberColumn
        '
        Me.HomePercenterNumberColumn.Text = "#"
        Me.HomePercenterNumberColumn.Width = 30
        '
        'HomePercenterPlayerColumn
        '
        Me.HomePercenterPlayerColumn.Text = "Player"
        Me.HomePercenterPlayerColumn.Width = 110
        '
        'MatchTimer
        '
        Me.MatchTimer.Interval = 1000
        '
        'MainNotifyIcon
        '
        Me.MainNotifyIcon.BalloonTipTitle = "LanmeRel"
        Me.MainNotifyIcon.Visible = true
        '
        'MatchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = true
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.KeyPreview = true
        Me.Name = "MatchForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MatchForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(false)
        Me.MenuStrip.PerformLayout
        Me.ToolStrip.ResumeLayout(false)
        Me.ToolStrip.PerformLayout
        Me.MainTabControl.ResumeLayout(false)
        Me.TagTabPage.ResumeLayout(false)
        Me.MainLayoutPanel.ResumeLayout(false)
        Me.PlayerSplitContainer.Panel1.ResumeLayout(false)
        Me.PlayerSplitContainer.Panel2.ResumeLayout(false)
        CType(Me.PlayerSplitContainer,System.ComponentModel.ISupportInitialize).EndInit
        Me.PlayerSplitContainer.ResumeLayout(false)
        Me.MiddleLayoutPanel.ResumeLayout(false)
        Me.StoppagesGroupBox.ResumeLayout(false)
        Me.StoppagesLayoutPanel.ResumeLayout(false)
        Me.ScoreZoneLayoutPanel.ResumeLayout(false)
        Me.ScoresGroupBox.ResumeLayout(false)
        Me.ScoresLayoutPanel.ResumeLayout(false)
        Me.ZonesGroupBox.ResumeLayout(false)
        Me.ZonesLayoutPanel.ResumeLayout(false)
        Me.HistoryGroupBox.ResumeLayout(false)
        Me.HistoryLayoutPanel.ResumeLayout(false)
        Me.HistoryButtonLayoutPanel.ResumeLayout(false)
        Me.CompareTabPage.ResumeLayout(false)
        Me.CompareLayoutPanel.ResumeLayout(false)
        Me.HomeTabPage.ResumeLayout(false)
        Me.AwayTabPage.ResumeLayout(false)
        Me.PercenterTabPage.ResumeLayout(false)
        Me.PercenterLayoutPanel.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
#End Region

End Class
End Namespace

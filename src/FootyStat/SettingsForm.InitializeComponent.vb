Namespace FootyStat

    Partial Public Class SettingsForm
        Inherits Form

        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            Me.MenuStrip = New System.Windows.Forms.MenuStrip()
            Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.MainTabControl = New System.Windows.Forms.TabControl()
            Me.StatisticsTabPage = New System.Windows.Forms.TabPage()
            Me.StatisticDownButton = New System.Windows.Forms.Button()
            Me.StatisticUpButton = New System.Windows.Forms.Button()
            Me.StatisticDeleteButton = New System.Windows.Forms.Button()
            Me.StatisticAddButton = New System.Windows.Forms.Button()
            Me.StatisticPanel = New System.Windows.Forms.Panel()
            Me.StatisticGroupBox = New System.Windows.Forms.GroupBox()
            Me.StatisticCancelButton = New System.Windows.Forms.Button()
            Me.StatisticForeColourLabel = New System.Windows.Forms.Label()
            Me.StatisticBackColourLabel = New System.Windows.Forms.Label()
            Me.StatisticForeColourPanel = New System.Windows.Forms.Panel()
            Me.StatisticBackColourPanel = New System.Windows.Forms.Panel()
            Me.StatisticApplyButton = New System.Windows.Forms.Button()
            Me.StatisticTypePanel = New System.Windows.Forms.Panel()
            Me.StatisticTypeOtherRadioButton = New System.Windows.Forms.RadioButton()
            Me.StatisticTypePercenterRadioButton = New System.Windows.Forms.RadioButton()
            Me.StatisticTypeMarkRadioButton = New System.Windows.Forms.RadioButton()
            Me.StatisticTypeHandballRadioButton = New System.Windows.Forms.RadioButton()
            Me.StatisticTypeKickRadioButton = New System.Windows.Forms.RadioButton()
            Me.StatisticInfluencePanel = New System.Windows.Forms.Panel()
            Me.StatisticInfluenceNeutralRadioButton = New System.Windows.Forms.RadioButton()
            Me.StatisticInfluenceNegativeRadioButton = New System.Windows.Forms.RadioButton()
            Me.StatisticInfluencePositiveRadioButton = New System.Windows.Forms.RadioButton()
            Me.StatisticInfluenceLabel = New System.Windows.Forms.Label()
            Me.StatisticTypeLabel = New System.Windows.Forms.Label()
            Me.StatisticNameTextBox = New System.Windows.Forms.TextBox()
            Me.StatisticNameLabel = New System.Windows.Forms.Label()
            Me.CompareGridTabPage = New System.Windows.Forms.TabPage()
            Me.CompareGridDeleteButton = New System.Windows.Forms.Button()
            Me.CompareGridAddButton = New System.Windows.Forms.Button()
            Me.CompareGridGroupBox = New System.Windows.Forms.GroupBox()
            Me.CompareGridForeColourLabel = New System.Windows.Forms.Label()
            Me.CompareGridBackColourLabel = New System.Windows.Forms.Label()
            Me.CompareGridForeColourPanel = New System.Windows.Forms.Panel()
            Me.CompareGridBackColourPanel = New System.Windows.Forms.Panel()
            Me.CompareGridTypeComboBox = New System.Windows.Forms.ComboBox()
            Me.CompareGridApplyButton = New System.Windows.Forms.Button()
            Me.CompareGridStatisticLabel = New System.Windows.Forms.Label()
            Me.CompareGridTypeLabel = New System.Windows.Forms.Label()
            Me.CompareGridStatisticComboBox = New System.Windows.Forms.ComboBox()
            Me.CompareGridHeadingLabel = New System.Windows.Forms.Label()
            Me.CompareGridHeadingTextBox = New System.Windows.Forms.TextBox()
            Me.CompareGridDownButton = New System.Windows.Forms.Button()
            Me.CompareGridUpButton = New System.Windows.Forms.Button()
            Me.CompareGridListView = New System.Windows.Forms.ListView()
            Me.CompareGridHeadingColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.CompareGridTypeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.CompareGridStatisticColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.TeamGridTabPage = New System.Windows.Forms.TabPage()
            Me.TeamGridDeleteButton = New System.Windows.Forms.Button()
            Me.TeamGridAddButton = New System.Windows.Forms.Button()
            Me.TeamGridGroupBox = New System.Windows.Forms.GroupBox()
            Me.TeamGridForeColourLabel = New System.Windows.Forms.Label()
            Me.TeamGridBackColourLabel = New System.Windows.Forms.Label()
            Me.TeamGridForeColourPanel = New System.Windows.Forms.Panel()
            Me.TeamGridBackColourPanel = New System.Windows.Forms.Panel()
            Me.TeamGridTypeComboBox = New System.Windows.Forms.ComboBox()
            Me.TeamGridApplyButton = New System.Windows.Forms.Button()
            Me.TeamGridStatisticLabel = New System.Windows.Forms.Label()
            Me.TeamGridTypeLabel = New System.Windows.Forms.Label()
            Me.TeamGridStatisticComboBox = New System.Windows.Forms.ComboBox()
            Me.TeamGridHeadingLabel = New System.Windows.Forms.Label()
            Me.TeamGridHeadingTextBox = New System.Windows.Forms.TextBox()
            Me.TeamGridDownButton = New System.Windows.Forms.Button()
            Me.TeamGridUpButton = New System.Windows.Forms.Button()
            Me.TeamGridListView = New System.Windows.Forms.ListView()
            Me.TeamGridHeadingColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.TeamGridTypeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.TeamGridStatisticColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.PercenterGridTabPage = New System.Windows.Forms.TabPage()
            Me.PercenterGridDeleteButton = New System.Windows.Forms.Button()
            Me.PercenterGridAddButton = New System.Windows.Forms.Button()
            Me.PercenterGridGroupBox = New System.Windows.Forms.GroupBox()
            Me.PercenterGridForeColourLabel = New System.Windows.Forms.Label()
            Me.PercenterGridBackColourLabel = New System.Windows.Forms.Label()
            Me.PercenterGridForeColourPanel = New System.Windows.Forms.Panel()
            Me.PercenterGridBackColourPanel = New System.Windows.Forms.Panel()
            Me.PercenterGridTypeComboBox = New System.Windows.Forms.ComboBox()
            Me.PercenterGridApplyButton = New System.Windows.Forms.Button()
            Me.PercenterGridStatisticLabel = New System.Windows.Forms.Label()
            Me.PercenterGridTypeLabel = New System.Windows.Forms.Label()
            Me.PercenterGridStatisticComboBox = New System.Windows.Forms.ComboBox()
            Me.PercenterGridHeadingLabel = New System.Windows.Forms.Label()
            Me.PercenterGridHeadingTextBox = New System.Windows.Forms.TextBox()
            Me.PercenterGridDownButton = New System.Windows.Forms.Button()
            Me.PercenterGridUpButton = New System.Windows.Forms.Button()
            Me.PercenterGridListView = New System.Windows.Forms.ListView()
            Me.PercenterGridHeadingColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.PercenterGridTypeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.PercenterGridStatisticColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
            Me.OkButton = New System.Windows.Forms.Button()
            Me.MenuStrip.SuspendLayout()
            Me.MainTabControl.SuspendLayout()
            Me.StatisticsTabPage.SuspendLayout()
            Me.StatisticGroupBox.SuspendLayout()
            Me.StatisticTypePanel.SuspendLayout()
            Me.StatisticInfluencePanel.SuspendLayout()
            Me.CompareGridTabPage.SuspendLayout()
            Me.CompareGridGroupBox.SuspendLayout()
            Me.TeamGridTabPage.SuspendLayout()
            Me.TeamGridGroupBox.SuspendLayout()
            Me.PercenterGridTabPage.SuspendLayout()
            Me.PercenterGridGroupBox.SuspendLayout()
            Me.SuspendLayout()
            '
            'MenuStrip
            '
            Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.HelpMenuItem})
            Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
            Me.MenuStrip.Name = "MenuStrip"
            Me.MenuStrip.Size = New System.Drawing.Size(708, 24)
            Me.MenuStrip.TabIndex = 1
            Me.MenuStrip.Text = "MenuStrip1"
            '
            'FileMenuItem
            '
            Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportMenuItem, Me.ExportMenuItem})
            Me.FileMenuItem.Name = "FileMenuItem"
            Me.FileMenuItem.Size = New System.Drawing.Size(37, 20)
            Me.FileMenuItem.Text = "File"
            '
            'ImportMenuItem
            '
            Me.ImportMenuItem.Name = "ImportMenuItem"
            Me.ImportMenuItem.Size = New System.Drawing.Size(119, 22)
            Me.ImportMenuItem.Text = "Import..."
            '
            'ExportMenuItem
            '
            Me.ExportMenuItem.Name = "ExportMenuItem"
            Me.ExportMenuItem.Size = New System.Drawing.Size(119, 22)
            Me.ExportMenuItem.Text = "Export..."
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
            Me.MainTabControl.Controls.Add(Me.StatisticsTabPage)
            Me.MainTabControl.Controls.Add(Me.CompareGridTabPage)
            Me.MainTabControl.Controls.Add(Me.TeamGridTabPage)
            Me.MainTabControl.Controls.Add(Me.PercenterGridTabPage)
            Me.MainTabControl.ItemSize = New System.Drawing.Size(150, 18)
            Me.MainTabControl.Location = New System.Drawing.Point(8, 27)
            Me.MainTabControl.Name = "MainTabControl"
            Me.MainTabControl.SelectedIndex = 0
            Me.MainTabControl.Size = New System.Drawing.Size(690, 404)
            Me.MainTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
            Me.MainTabControl.TabIndex = 2
            '
            'StatisticsTabPage
            '
            Me.StatisticsTabPage.Controls.Add(Me.StatisticDownButton)
            Me.StatisticsTabPage.Controls.Add(Me.StatisticUpButton)
            Me.StatisticsTabPage.Controls.Add(Me.StatisticDeleteButton)
            Me.StatisticsTabPage.Controls.Add(Me.StatisticAddButton)
            Me.StatisticsTabPage.Controls.Add(Me.StatisticPanel)
            Me.StatisticsTabPage.Controls.Add(Me.StatisticGroupBox)
            Me.StatisticsTabPage.Location = New System.Drawing.Point(4, 22)
            Me.StatisticsTabPage.Name = "StatisticsTabPage"
            Me.StatisticsTabPage.Padding = New System.Windows.Forms.Padding(3)
            Me.StatisticsTabPage.Size = New System.Drawing.Size(682, 378)
            Me.StatisticsTabPage.TabIndex = 0
            Me.StatisticsTabPage.Text = "Statistics"
            Me.StatisticsTabPage.UseVisualStyleBackColor = True
            '
            'StatisticDownButton
            '
            Me.StatisticDownButton.Enabled = False
            Me.StatisticDownButton.Image = My.Resources.Resources.DownIcon
            Me.StatisticDownButton.Location = New System.Drawing.Point(426, 192)
            Me.StatisticDownButton.Name = "StatisticDownButton"
            Me.StatisticDownButton.Size = New System.Drawing.Size(40, 40)
            Me.StatisticDownButton.TabIndex = 48
            Me.StatisticDownButton.UseVisualStyleBackColor = True
            '
            'StatisticUpButton
            '
            Me.StatisticUpButton.Enabled = False
            Me.StatisticUpButton.Image = My.Resources.Resources.UpIcon
            Me.StatisticUpButton.Location = New System.Drawing.Point(426, 146)
            Me.StatisticUpButton.Name = "StatisticUpButton"
            Me.StatisticUpButton.Size = New System.Drawing.Size(40, 40)
            Me.StatisticUpButton.TabIndex = 49
            Me.StatisticUpButton.UseVisualStyleBackColor = True
            '
            'StatisticDeleteButton
            '
            Me.StatisticDeleteButton.Enabled = False
            Me.StatisticDeleteButton.Image = My.Resources.Resources.DisconnectedIcon
            Me.StatisticDeleteButton.Location = New System.Drawing.Point(345, 6)
            Me.StatisticDeleteButton.Name = "StatisticDeleteButton"
            Me.StatisticDeleteButton.Size = New System.Drawing.Size(75, 30)
            Me.StatisticDeleteButton.TabIndex = 46
            Me.StatisticDeleteButton.Text = "Delete"
            Me.StatisticDeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.StatisticDeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.StatisticDeleteButton.UseVisualStyleBackColor = True
            '
            'StatisticAddButton
            '
            Me.StatisticAddButton.Image = My.Resources.Resources.AddIcon
            Me.StatisticAddButton.Location = New System.Drawing.Point(0, 6)
            Me.StatisticAddButton.Name = "StatisticAddButton"
            Me.StatisticAddButton.Size = New System.Drawing.Size(75, 30)
            Me.StatisticAddButton.TabIndex = 47
            Me.StatisticAddButton.Text = "Add"
            Me.StatisticAddButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.StatisticAddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.StatisticAddButton.UseVisualStyleBackColor = True
            '
            'StatisticPanel
            '
            Me.StatisticPanel.Location = New System.Drawing.Point(0, 38)
            Me.StatisticPanel.Margin = New System.Windows.Forms.Padding(0)
            Me.StatisticPanel.Name = "StatisticPanel"
            Me.StatisticPanel.Size = New System.Drawing.Size(420, 340)
            Me.StatisticPanel.TabIndex = 41
            '
            'StatisticGroupBox
            '
            Me.StatisticGroupBox.Controls.Add(Me.StatisticCancelButton)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticForeColourLabel)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticBackColourLabel)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticForeColourPanel)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticBackColourPanel)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticApplyButton)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticTypePanel)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticInfluencePanel)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticInfluenceLabel)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticTypeLabel)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticNameTextBox)
            Me.StatisticGroupBox.Controls.Add(Me.StatisticNameLabel)
            Me.StatisticGroupBox.Enabled = False
            Me.StatisticGroupBox.Location = New System.Drawing.Point(472, 6)
            Me.StatisticGroupBox.Name = "StatisticGroupBox"
            Me.StatisticGroupBox.Size = New System.Drawing.Size(200, 366)
            Me.StatisticGroupBox.TabIndex = 40
            Me.StatisticGroupBox.TabStop = False
            Me.StatisticGroupBox.Text = "Statistic Settings"
            '
            'StatisticCancelButton
            '
            Me.StatisticCancelButton.Image = My.Resources.Resources.CancelIcon
            Me.StatisticCancelButton.Location = New System.Drawing.Point(104, 329)
            Me.StatisticCancelButton.Name = "StatisticCancelButton"
            Me.StatisticCancelButton.Size = New System.Drawing.Size(75, 30)
            Me.StatisticCancelButton.TabIndex = 50
            Me.StatisticCancelButton.Text = "Cancel"
            Me.StatisticCancelButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.StatisticCancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.StatisticCancelButton.UseVisualStyleBackColor = True
            '
            'StatisticForeColourLabel
            '
            Me.StatisticForeColourLabel.AutoSize = True
            Me.StatisticForeColourLabel.Location = New System.Drawing.Point(101, 261)
            Me.StatisticForeColourLabel.Name = "StatisticForeColourLabel"
            Me.StatisticForeColourLabel.Size = New System.Drawing.Size(30, 13)
            Me.StatisticForeColourLabel.TabIndex = 49
            Me.StatisticForeColourLabel.Text = "Text:"
            '
            'StatisticBackColourLabel
            '
            Me.StatisticBackColourLabel.AutoSize = True
            Me.StatisticBackColourLabel.Location = New System.Drawing.Point(21, 261)
            Me.StatisticBackColourLabel.Name = "StatisticBackColourLabel"
            Me.StatisticBackColourLabel.Size = New System.Drawing.Size(73, 13)
            Me.StatisticBackColourLabel.TabIndex = 48
            Me.StatisticBackColourLabel.Text = "Background:"
            '
            'StatisticForeColourPanel
            '
            Me.StatisticForeColourPanel.BackColor = System.Drawing.Color.Black
            Me.StatisticForeColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.StatisticForeColourPanel.Location = New System.Drawing.Point(104, 277)
            Me.StatisticForeColourPanel.Name = "StatisticForeColourPanel"
            Me.StatisticForeColourPanel.Size = New System.Drawing.Size(75, 21)
            Me.StatisticForeColourPanel.TabIndex = 47
            '
            'StatisticBackColourPanel
            '
            Me.StatisticBackColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.StatisticBackColourPanel.Location = New System.Drawing.Point(24, 277)
            Me.StatisticBackColourPanel.Name = "StatisticBackColourPanel"
            Me.StatisticBackColourPanel.Size = New System.Drawing.Size(75, 21)
            Me.StatisticBackColourPanel.TabIndex = 46
            '
            'StatisticApplyButton
            '
            Me.StatisticApplyButton.Enabled = False
            Me.StatisticApplyButton.Image = My.Resources.Resources.ConnectedIcon
            Me.StatisticApplyButton.Location = New System.Drawing.Point(24, 329)
            Me.StatisticApplyButton.Name = "StatisticApplyButton"
            Me.StatisticApplyButton.Size = New System.Drawing.Size(75, 30)
            Me.StatisticApplyButton.TabIndex = 45
            Me.StatisticApplyButton.Text = "Apply"
            Me.StatisticApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.StatisticApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.StatisticApplyButton.UseVisualStyleBackColor = True
            '
            'StatisticTypePanel
            '
            Me.StatisticTypePanel.Controls.Add(Me.StatisticTypeOtherRadioButton)
            Me.StatisticTypePanel.Controls.Add(Me.StatisticTypePercenterRadioButton)
            Me.StatisticTypePanel.Controls.Add(Me.StatisticTypeMarkRadioButton)
            Me.StatisticTypePanel.Controls.Add(Me.StatisticTypeHandballRadioButton)
            Me.StatisticTypePanel.Controls.Add(Me.StatisticTypeKickRadioButton)
            Me.StatisticTypePanel.Location = New System.Drawing.Point(24, 85)
            Me.StatisticTypePanel.Name = "StatisticTypePanel"
            Me.StatisticTypePanel.Size = New System.Drawing.Size(155, 75)
            Me.StatisticTypePanel.TabIndex = 44
            '
            'StatisticTypeOtherRadioButton
            '
            Me.StatisticTypeOtherRadioButton.AutoSize = True
            Me.StatisticTypeOtherRadioButton.Location = New System.Drawing.Point(95, 26)
            Me.StatisticTypeOtherRadioButton.Name = "StatisticTypeOtherRadioButton"
            Me.StatisticTypeOtherRadioButton.Size = New System.Drawing.Size(55, 17)
            Me.StatisticTypeOtherRadioButton.TabIndex = 28
            Me.StatisticTypeOtherRadioButton.TabStop = True
            Me.StatisticTypeOtherRadioButton.Text = "Other"
            Me.StatisticTypeOtherRadioButton.UseVisualStyleBackColor = True
            '
            'StatisticTypePercenterRadioButton
            '
            Me.StatisticTypePercenterRadioButton.AutoSize = True
            Me.StatisticTypePercenterRadioButton.Location = New System.Drawing.Point(95, 3)
            Me.StatisticTypePercenterRadioButton.Name = "StatisticTypePercenterRadioButton"
            Me.StatisticTypePercenterRadioButton.Size = New System.Drawing.Size(50, 17)
            Me.StatisticTypePercenterRadioButton.TabIndex = 27
            Me.StatisticTypePercenterRadioButton.TabStop = True
            Me.StatisticTypePercenterRadioButton.Text = "1%er"
            Me.StatisticTypePercenterRadioButton.UseVisualStyleBackColor = True
            '
            'StatisticTypeMarkRadioButton
            '
            Me.StatisticTypeMarkRadioButton.AutoSize = True
            Me.StatisticTypeMarkRadioButton.Location = New System.Drawing.Point(3, 49)
            Me.StatisticTypeMarkRadioButton.Name = "StatisticTypeMarkRadioButton"
            Me.StatisticTypeMarkRadioButton.Size = New System.Drawing.Size(51, 17)
            Me.StatisticTypeMarkRadioButton.TabIndex = 26
            Me.StatisticTypeMarkRadioButton.TabStop = True
            Me.StatisticTypeMarkRadioButton.Text = "Mark"
            Me.StatisticTypeMarkRadioButton.UseVisualStyleBackColor = True
            '
            'StatisticTypeHandballRadioButton
            '
            Me.StatisticTypeHandballRadioButton.AutoSize = True
            Me.StatisticTypeHandballRadioButton.Location = New System.Drawing.Point(3, 26)
            Me.StatisticTypeHandballRadioButton.Name = "StatisticTypeHandballRadioButton"
            Me.StatisticTypeHandballRadioButton.Size = New System.Drawing.Size(72, 17)
            Me.StatisticTypeHandballRadioButton.TabIndex = 25
            Me.StatisticTypeHandballRadioButton.TabStop = True
            Me.StatisticTypeHandballRadioButton.Text = "Handball"
            Me.StatisticTypeHandballRadioButton.UseVisualStyleBackColor = True
            '
            'StatisticTypeKickRadioButton
            '
            Me.StatisticTypeKickRadioButton.AutoSize = True
            Me.StatisticTypeKickRadioButton.Location = New System.Drawing.Point(3, 3)
            Me.StatisticTypeKickRadioButton.Name = "StatisticTypeKickRadioButton"
            Me.StatisticTypeKickRadioButton.Size = New System.Drawing.Size(45, 17)
            Me.StatisticTypeKickRadioButton.TabIndex = 24
            Me.StatisticTypeKickRadioButton.TabStop = True
            Me.StatisticTypeKickRadioButton.Text = "Kick"
            Me.StatisticTypeKickRadioButton.UseVisualStyleBackColor = True
            '
            'StatisticInfluencePanel
            '
            Me.StatisticInfluencePanel.Controls.Add(Me.StatisticInfluenceNeutralRadioButton)
            Me.StatisticInfluencePanel.Controls.Add(Me.StatisticInfluenceNegativeRadioButton)
            Me.StatisticInfluencePanel.Controls.Add(Me.StatisticInfluencePositiveRadioButton)
            Me.StatisticInfluencePanel.Location = New System.Drawing.Point(24, 179)
            Me.StatisticInfluencePanel.Name = "StatisticInfluencePanel"
            Me.StatisticInfluencePanel.Size = New System.Drawing.Size(155, 79)
            Me.StatisticInfluencePanel.TabIndex = 43
            '
            'StatisticInfluenceNeutralRadioButton
            '
            Me.StatisticInfluenceNeutralRadioButton.AutoSize = True
            Me.StatisticInfluenceNeutralRadioButton.Location = New System.Drawing.Point(3, 49)
            Me.StatisticInfluenceNeutralRadioButton.Name = "StatisticInfluenceNeutralRadioButton"
            Me.StatisticInfluenceNeutralRadioButton.Size = New System.Drawing.Size(63, 17)
            Me.StatisticInfluenceNeutralRadioButton.TabIndex = 30
            Me.StatisticInfluenceNeutralRadioButton.TabStop = True
            Me.StatisticInfluenceNeutralRadioButton.Text = "Neutral"
            Me.StatisticInfluenceNeutralRadioButton.UseVisualStyleBackColor = True
            '
            'StatisticInfluenceNegativeRadioButton
            '
            Me.StatisticInfluenceNegativeRadioButton.AutoSize = True
            Me.StatisticInfluenceNegativeRadioButton.Location = New System.Drawing.Point(3, 26)
            Me.StatisticInfluenceNegativeRadioButton.Name = "StatisticInfluenceNegativeRadioButton"
            Me.StatisticInfluenceNegativeRadioButton.Size = New System.Drawing.Size(70, 17)
            Me.StatisticInfluenceNegativeRadioButton.TabIndex = 29
            Me.StatisticInfluenceNegativeRadioButton.TabStop = True
            Me.StatisticInfluenceNegativeRadioButton.Text = "Negative"
            Me.StatisticInfluenceNegativeRadioButton.UseVisualStyleBackColor = True
            '
            'StatisticInfluencePositiveRadioButton
            '
            Me.StatisticInfluencePositiveRadioButton.AutoSize = True
            Me.StatisticInfluencePositiveRadioButton.Location = New System.Drawing.Point(3, 3)
            Me.StatisticInfluencePositiveRadioButton.Name = "StatisticInfluencePositiveRadioButton"
            Me.StatisticInfluencePositiveRadioButton.Size = New System.Drawing.Size(64, 17)
            Me.StatisticInfluencePositiveRadioButton.TabIndex = 28
            Me.StatisticInfluencePositiveRadioButton.TabStop = True
            Me.StatisticInfluencePositiveRadioButton.Text = "Positive"
            Me.StatisticInfluencePositiveRadioButton.UseVisualStyleBackColor = True
            '
            'StatisticInfluenceLabel
            '
            Me.StatisticInfluenceLabel.AutoSize = True
            Me.StatisticInfluenceLabel.Location = New System.Drawing.Point(21, 163)
            Me.StatisticInfluenceLabel.Name = "StatisticInfluenceLabel"
            Me.StatisticInfluenceLabel.Size = New System.Drawing.Size(58, 13)
            Me.StatisticInfluenceLabel.TabIndex = 42
            Me.StatisticInfluenceLabel.Text = "Influence:"
            '
            'StatisticTypeLabel
            '
            Me.StatisticTypeLabel.AutoSize = True
            Me.StatisticTypeLabel.Location = New System.Drawing.Point(21, 69)
            Me.StatisticTypeLabel.Name = "StatisticTypeLabel"
            Me.StatisticTypeLabel.Size = New System.Drawing.Size(33, 13)
            Me.StatisticTypeLabel.TabIndex = 41
            Me.StatisticTypeLabel.Text = "Type:"
            '
            'StatisticNameTextBox
            '
            Me.StatisticNameTextBox.Location = New System.Drawing.Point(24, 44)
            Me.StatisticNameTextBox.MaxLength = 50
            Me.StatisticNameTextBox.Name = "StatisticNameTextBox"
            Me.StatisticNameTextBox.Size = New System.Drawing.Size(155, 22)
            Me.StatisticNameTextBox.TabIndex = 40
            '
            'StatisticNameLabel
            '
            Me.StatisticNameLabel.AutoSize = True
            Me.StatisticNameLabel.Location = New System.Drawing.Point(21, 28)
            Me.StatisticNameLabel.Name = "StatisticNameLabel"
            Me.StatisticNameLabel.Size = New System.Drawing.Size(39, 13)
            Me.StatisticNameLabel.TabIndex = 39
            Me.StatisticNameLabel.Text = "Name:"
            '
            'CompareGridTabPage
            '
            Me.CompareGridTabPage.Controls.Add(Me.CompareGridDeleteButton)
            Me.CompareGridTabPage.Controls.Add(Me.CompareGridAddButton)
            Me.CompareGridTabPage.Controls.Add(Me.CompareGridGroupBox)
            Me.CompareGridTabPage.Controls.Add(Me.CompareGridDownButton)
            Me.CompareGridTabPage.Controls.Add(Me.CompareGridUpButton)
            Me.CompareGridTabPage.Controls.Add(Me.CompareGridListView)
            Me.CompareGridTabPage.Location = New System.Drawing.Point(4, 22)
            Me.CompareGridTabPage.Name = "CompareGridTabPage"
            Me.CompareGridTabPage.Padding = New System.Windows.Forms.Padding(3)
            Me.CompareGridTabPage.Size = New System.Drawing.Size(682, 378)
            Me.CompareGridTabPage.TabIndex = 1
            Me.CompareGridTabPage.Text = "Compare Grid Columns"
            Me.CompareGridTabPage.UseVisualStyleBackColor = True
            '
            'CompareGridDeleteButton
            '
            Me.CompareGridDeleteButton.Enabled = False
            Me.CompareGridDeleteButton.Image = My.Resources.Resources.DisconnectedIcon
            Me.CompareGridDeleteButton.Location = New System.Drawing.Point(345, 6)
            Me.CompareGridDeleteButton.Name = "CompareGridDeleteButton"
            Me.CompareGridDeleteButton.Size = New System.Drawing.Size(75, 30)
            Me.CompareGridDeleteButton.TabIndex = 19
            Me.CompareGridDeleteButton.Text = "Delete"
            Me.CompareGridDeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.CompareGridDeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.CompareGridDeleteButton.UseVisualStyleBackColor = True
            '
            'CompareGridAddButton
            '
            Me.CompareGridAddButton.Image = My.Resources.Resources.AddIcon
            Me.CompareGridAddButton.Location = New System.Drawing.Point(0, 6)
            Me.CompareGridAddButton.Name = "CompareGridAddButton"
            Me.CompareGridAddButton.Size = New System.Drawing.Size(75, 30)
            Me.CompareGridAddButton.TabIndex = 18
            Me.CompareGridAddButton.Text = "Add"
            Me.CompareGridAddButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.CompareGridAddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.CompareGridAddButton.UseVisualStyleBackColor = True
            '
            'CompareGridGroupBox
            '
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridForeColourLabel)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridBackColourLabel)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridForeColourPanel)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridBackColourPanel)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridTypeComboBox)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridApplyButton)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridStatisticLabel)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridTypeLabel)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridStatisticComboBox)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridHeadingLabel)
            Me.CompareGridGroupBox.Controls.Add(Me.CompareGridHeadingTextBox)
            Me.CompareGridGroupBox.Enabled = False
            Me.CompareGridGroupBox.Location = New System.Drawing.Point(472, 6)
            Me.CompareGridGroupBox.Name = "CompareGridGroupBox"
            Me.CompareGridGroupBox.Size = New System.Drawing.Size(200, 366)
            Me.CompareGridGroupBox.TabIndex = 17
            Me.CompareGridGroupBox.TabStop = False
            Me.CompareGridGroupBox.Text = "Column Settings"
            '
            'CompareGridForeColourLabel
            '
            Me.CompareGridForeColourLabel.AutoSize = True
            Me.CompareGridForeColourLabel.Location = New System.Drawing.Point(101, 169)
            Me.CompareGridForeColourLabel.Name = "CompareGridForeColourLabel"
            Me.CompareGridForeColourLabel.Size = New System.Drawing.Size(30, 13)
            Me.CompareGridForeColourLabel.TabIndex = 19
            Me.CompareGridForeColourLabel.Text = "Text:"
            '
            'CompareGridBackColourLabel
            '
            Me.CompareGridBackColourLabel.AutoSize = True
            Me.CompareGridBackColourLabel.Location = New System.Drawing.Point(21, 169)
            Me.CompareGridBackColourLabel.Name = "CompareGridBackColourLabel"
            Me.CompareGridBackColourLabel.Size = New System.Drawing.Size(73, 13)
            Me.CompareGridBackColourLabel.TabIndex = 18
            Me.CompareGridBackColourLabel.Text = "Background:"
            '
            'CompareGridForeColourPanel
            '
            Me.CompareGridForeColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.CompareGridForeColourPanel.Location = New System.Drawing.Point(104, 185)
            Me.CompareGridForeColourPanel.Name = "CompareGridForeColourPanel"
            Me.CompareGridForeColourPanel.Size = New System.Drawing.Size(75, 21)
            Me.CompareGridForeColourPanel.TabIndex = 17
            '
            'CompareGridBackColourPanel
            '
            Me.CompareGridBackColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.CompareGridBackColourPanel.Location = New System.Drawing.Point(24, 185)
            Me.CompareGridBackColourPanel.Name = "CompareGridBackColourPanel"
            Me.CompareGridBackColourPanel.Size = New System.Drawing.Size(75, 21)
            Me.CompareGridBackColourPanel.TabIndex = 16
            '
            'CompareGridTypeComboBox
            '
            Me.CompareGridTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.CompareGridTypeComboBox.FormattingEnabled = True
            Me.CompareGridTypeComboBox.Items.AddRange(New Object() {"Statistic", "Total", "Efficiency", "Score"})
            Me.CompareGridTypeComboBox.Location = New System.Drawing.Point(24, 91)
            Me.CompareGridTypeComboBox.Name = "CompareGridTypeComboBox"
            Me.CompareGridTypeComboBox.Size = New System.Drawing.Size(155, 21)
            Me.CompareGridTypeComboBox.TabIndex = 15
            '
            'CompareGridApplyButton
            '
            Me.CompareGridApplyButton.Image = My.Resources.Resources.ConnectedIcon
            Me.CompareGridApplyButton.Location = New System.Drawing.Point(104, 329)
            Me.CompareGridApplyButton.Name = "CompareGridApplyButton"
            Me.CompareGridApplyButton.Size = New System.Drawing.Size(75, 30)
            Me.CompareGridApplyButton.TabIndex = 14
            Me.CompareGridApplyButton.Text = "Apply"
            Me.CompareGridApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.CompareGridApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.CompareGridApplyButton.UseVisualStyleBackColor = True
            '
            'CompareGridStatisticLabel
            '
            Me.CompareGridStatisticLabel.AutoSize = True
            Me.CompareGridStatisticLabel.Location = New System.Drawing.Point(21, 122)
            Me.CompareGridStatisticLabel.Name = "CompareGridStatisticLabel"
            Me.CompareGridStatisticLabel.Size = New System.Drawing.Size(50, 13)
            Me.CompareGridStatisticLabel.TabIndex = 12
            Me.CompareGridStatisticLabel.Text = "Statistic:"
            '
            'CompareGridTypeLabel
            '
            Me.CompareGridTypeLabel.AutoSize = True
            Me.CompareGridTypeLabel.Location = New System.Drawing.Point(21, 75)
            Me.CompareGridTypeLabel.Name = "CompareGridTypeLabel"
            Me.CompareGridTypeLabel.Size = New System.Drawing.Size(33, 13)
            Me.CompareGridTypeLabel.TabIndex = 11
            Me.CompareGridTypeLabel.Text = "Type:"
            '
            'CompareGridStatisticComboBox
            '
            Me.CompareGridStatisticComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.CompareGridStatisticComboBox.FormattingEnabled = True
            Me.CompareGridStatisticComboBox.Location = New System.Drawing.Point(24, 138)
            Me.CompareGridStatisticComboBox.Name = "CompareGridStatisticComboBox"
            Me.CompareGridStatisticComboBox.Size = New System.Drawing.Size(155, 21)
            Me.CompareGridStatisticComboBox.TabIndex = 7
            '
            'CompareGridHeadingLabel
            '
            Me.CompareGridHeadingLabel.AutoSize = True
            Me.CompareGridHeadingLabel.Location = New System.Drawing.Point(21, 28)
            Me.CompareGridHeadingLabel.Name = "CompareGridHeadingLabel"
            Me.CompareGridHeadingLabel.Size = New System.Drawing.Size(47, 13)
            Me.CompareGridHeadingLabel.TabIndex = 10
            Me.CompareGridHeadingLabel.Text = "Header:"
            '
            'CompareGridHeadingTextBox
            '
            Me.CompareGridHeadingTextBox.Location = New System.Drawing.Point(24, 44)
            Me.CompareGridHeadingTextBox.MaxLength = 3
            Me.CompareGridHeadingTextBox.Name = "CompareGridHeadingTextBox"
            Me.CompareGridHeadingTextBox.Size = New System.Drawing.Size(50, 22)
            Me.CompareGridHeadingTextBox.TabIndex = 9
            '
            'CompareGridDownButton
            '
            Me.CompareGridDownButton.Enabled = False
            Me.CompareGridDownButton.Image = My.Resources.Resources.DownIcon
            Me.CompareGridDownButton.Location = New System.Drawing.Point(426, 192)
            Me.CompareGridDownButton.Name = "CompareGridDownButton"
            Me.CompareGridDownButton.Size = New System.Drawing.Size(40, 40)
            Me.CompareGridDownButton.TabIndex = 16
            Me.CompareGridDownButton.UseVisualStyleBackColor = True
            '
            'CompareGridUpButton
            '
            Me.CompareGridUpButton.Enabled = False
            Me.CompareGridUpButton.Image = My.Resources.Resources.UpIcon
            Me.CompareGridUpButton.Location = New System.Drawing.Point(426, 146)
            Me.CompareGridUpButton.Name = "CompareGridUpButton"
            Me.CompareGridUpButton.Size = New System.Drawing.Size(40, 40)
            Me.CompareGridUpButton.TabIndex = 15
            Me.CompareGridUpButton.UseVisualStyleBackColor = True
            '
            'CompareGridListView
            '
            Me.CompareGridListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CompareGridHeadingColumn, Me.CompareGridTypeColumn, Me.CompareGridStatisticColumn})
            Me.CompareGridListView.FullRowSelect = True
            Me.CompareGridListView.GridLines = True
            Me.CompareGridListView.Location = New System.Drawing.Point(0, 38)
            Me.CompareGridListView.MultiSelect = False
            Me.CompareGridListView.Name = "CompareGridListView"
            Me.CompareGridListView.Size = New System.Drawing.Size(420, 340)
            Me.CompareGridListView.TabIndex = 13
            Me.CompareGridListView.UseCompatibleStateImageBehavior = False
            Me.CompareGridListView.View = System.Windows.Forms.View.Details
            '
            'CompareGridHeadingColumn
            '
            Me.CompareGridHeadingColumn.Text = "Heading"
            Me.CompareGridHeadingColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.CompareGridHeadingColumn.Width = 70
            '
            'CompareGridTypeColumn
            '
            Me.CompareGridTypeColumn.Text = "Type"
            Me.CompareGridTypeColumn.Width = 130
            '
            'CompareGridStatisticColumn
            '
            Me.CompareGridStatisticColumn.Text = "Statistic"
            Me.CompareGridStatisticColumn.Width = 190
            '
            'TeamGridTabPage
            '
            Me.TeamGridTabPage.Controls.Add(Me.TeamGridDeleteButton)
            Me.TeamGridTabPage.Controls.Add(Me.TeamGridAddButton)
            Me.TeamGridTabPage.Controls.Add(Me.TeamGridGroupBox)
            Me.TeamGridTabPage.Controls.Add(Me.TeamGridDownButton)
            Me.TeamGridTabPage.Controls.Add(Me.TeamGridUpButton)
            Me.TeamGridTabPage.Controls.Add(Me.TeamGridListView)
            Me.TeamGridTabPage.Location = New System.Drawing.Point(4, 22)
            Me.TeamGridTabPage.Name = "TeamGridTabPage"
            Me.TeamGridTabPage.Padding = New System.Windows.Forms.Padding(3)
            Me.TeamGridTabPage.Size = New System.Drawing.Size(682, 378)
            Me.TeamGridTabPage.TabIndex = 2
            Me.TeamGridTabPage.Text = "Team Grid Columns"
            Me.TeamGridTabPage.UseVisualStyleBackColor = True
            '
            'TeamGridDeleteButton
            '
            Me.TeamGridDeleteButton.Enabled = False
            Me.TeamGridDeleteButton.Image = My.Resources.Resources.DisconnectedIcon
            Me.TeamGridDeleteButton.Location = New System.Drawing.Point(345, 6)
            Me.TeamGridDeleteButton.Name = "TeamGridDeleteButton"
            Me.TeamGridDeleteButton.Size = New System.Drawing.Size(75, 30)
            Me.TeamGridDeleteButton.TabIndex = 25
            Me.TeamGridDeleteButton.Text = "Delete"
            Me.TeamGridDeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.TeamGridDeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.TeamGridDeleteButton.UseVisualStyleBackColor = True
            '
            'TeamGridAddButton
            '
            Me.TeamGridAddButton.Image = My.Resources.Resources.AddIcon
            Me.TeamGridAddButton.Location = New System.Drawing.Point(0, 6)
            Me.TeamGridAddButton.Name = "TeamGridAddButton"
            Me.TeamGridAddButton.Size = New System.Drawing.Size(75, 30)
            Me.TeamGridAddButton.TabIndex = 24
            Me.TeamGridAddButton.Text = "Add"
            Me.TeamGridAddButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.TeamGridAddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.TeamGridAddButton.UseVisualStyleBackColor = True
            '
            'TeamGridGroupBox
            '
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridForeColourLabel)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridBackColourLabel)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridForeColourPanel)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridBackColourPanel)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridTypeComboBox)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridApplyButton)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridStatisticLabel)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridTypeLabel)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridStatisticComboBox)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridHeadingLabel)
            Me.TeamGridGroupBox.Controls.Add(Me.TeamGridHeadingTextBox)
            Me.TeamGridGroupBox.Enabled = False
            Me.TeamGridGroupBox.Location = New System.Drawing.Point(472, 6)
            Me.TeamGridGroupBox.Name = "TeamGridGroupBox"
            Me.TeamGridGroupBox.Size = New System.Drawing.Size(200, 366)
            Me.TeamGridGroupBox.TabIndex = 23
            Me.TeamGridGroupBox.TabStop = False
            Me.TeamGridGroupBox.Text = "Column Settings"
            '
            'TeamGridForeColourLabel
            '
            Me.TeamGridForeColourLabel.AutoSize = True
            Me.TeamGridForeColourLabel.Location = New System.Drawing.Point(101, 169)
            Me.TeamGridForeColourLabel.Name = "TeamGridForeColourLabel"
            Me.TeamGridForeColourLabel.Size = New System.Drawing.Size(30, 13)
            Me.TeamGridForeColourLabel.TabIndex = 19
            Me.TeamGridForeColourLabel.Text = "Text:"
            '
            'TeamGridBackColourLabel
            '
            Me.TeamGridBackColourLabel.AutoSize = True
            Me.TeamGridBackColourLabel.Location = New System.Drawing.Point(21, 169)
            Me.TeamGridBackColourLabel.Name = "TeamGridBackColourLabel"
            Me.TeamGridBackColourLabel.Size = New System.Drawing.Size(73, 13)
            Me.TeamGridBackColourLabel.TabIndex = 18
            Me.TeamGridBackColourLabel.Text = "Background:"
            '
            'TeamGridForeColourPanel
            '
            Me.TeamGridForeColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.TeamGridForeColourPanel.Location = New System.Drawing.Point(104, 185)
            Me.TeamGridForeColourPanel.Name = "TeamGridForeColourPanel"
            Me.TeamGridForeColourPanel.Size = New System.Drawing.Size(75, 21)
            Me.TeamGridForeColourPanel.TabIndex = 17
            '
            'TeamGridBackColourPanel
            '
            Me.TeamGridBackColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.TeamGridBackColourPanel.Location = New System.Drawing.Point(24, 185)
            Me.TeamGridBackColourPanel.Name = "TeamGridBackColourPanel"
            Me.TeamGridBackColourPanel.Size = New System.Drawing.Size(75, 21)
            Me.TeamGridBackColourPanel.TabIndex = 16
            '
            'TeamGridTypeComboBox
            '
            Me.TeamGridTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.TeamGridTypeComboBox.FormattingEnabled = True
            Me.TeamGridTypeComboBox.Items.AddRange(New Object() {"Statistic", "Total", "Efficiency", "Score"})
            Me.TeamGridTypeComboBox.Location = New System.Drawing.Point(24, 91)
            Me.TeamGridTypeComboBox.Name = "TeamGridTypeComboBox"
            Me.TeamGridTypeComboBox.Size = New System.Drawing.Size(155, 21)
            Me.TeamGridTypeComboBox.TabIndex = 15
            '
            'TeamGridApplyButton
            '
            Me.TeamGridApplyButton.Image = My.Resources.Resources.ConnectedIcon
            Me.TeamGridApplyButton.Location = New System.Drawing.Point(104, 329)
            Me.TeamGridApplyButton.Name = "TeamGridApplyButton"
            Me.TeamGridApplyButton.Size = New System.Drawing.Size(75, 30)
            Me.TeamGridApplyButton.TabIndex = 14
            Me.TeamGridApplyButton.Text = "Apply"
            Me.TeamGridApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.TeamGridApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.TeamGridApplyButton.UseVisualStyleBackColor = True
            '
            'TeamGridStatisticLabel
            '
            Me.TeamGridStatisticLabel.AutoSize = True
            Me.TeamGridStatisticLabel.Location = New System.Drawing.Point(21, 122)
            Me.TeamGridStatisticLabel.Name = "TeamGridStatisticLabel"
            Me.TeamGridStatisticLabel.Size = New System.Drawing.Size(50, 13)
            Me.TeamGridStatisticLabel.TabIndex = 12
            Me.TeamGridStatisticLabel.Text = "Statistic:"
            '
            'TeamGridTypeLabel
            '
            Me.TeamGridTypeLabel.AutoSize = True
            Me.TeamGridTypeLabel.Location = New System.Drawing.Point(21, 75)
            Me.TeamGridTypeLabel.Name = "TeamGridTypeLabel"
            Me.TeamGridTypeLabel.Size = New System.Drawing.Size(33, 13)
            Me.TeamGridTypeLabel.TabIndex = 11
            Me.TeamGridTypeLabel.Text = "Type:"
            '
            'TeamGridStatisticComboBox
            '
            Me.TeamGridStatisticComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.TeamGridStatisticComboBox.FormattingEnabled = True
            Me.TeamGridStatisticComboBox.Location = New System.Drawing.Point(24, 138)
            Me.TeamGridStatisticComboBox.Name = "TeamGridStatisticComboBox"
            Me.TeamGridStatisticComboBox.Size = New System.Drawing.Size(155, 21)
            Me.TeamGridStatisticComboBox.TabIndex = 7
            '
            'TeamGridHeadingLabel
            '
            Me.TeamGridHeadingLabel.AutoSize = True
            Me.TeamGridHeadingLabel.Location = New System.Drawing.Point(21, 28)
            Me.TeamGridHeadingLabel.Name = "TeamGridHeadingLabel"
            Me.TeamGridHeadingLabel.Size = New System.Drawing.Size(47, 13)
            Me.TeamGridHeadingLabel.TabIndex = 10
            Me.TeamGridHeadingLabel.Text = "Header:"
            '
            'TeamGridHeadingTextBox
            '
            Me.TeamGridHeadingTextBox.Location = New System.Drawing.Point(24, 44)
            Me.TeamGridHeadingTextBox.MaxLength = 5
            Me.TeamGridHeadingTextBox.Name = "TeamGridHeadingTextBox"
            Me.TeamGridHeadingTextBox.Size = New System.Drawing.Size(50, 22)
            Me.TeamGridHeadingTextBox.TabIndex = 9
            '
            'TeamGridDownButton
            '
            Me.TeamGridDownButton.Enabled = False
            Me.TeamGridDownButton.Image = My.Resources.Resources.DownIcon
            Me.TeamGridDownButton.Location = New System.Drawing.Point(426, 192)
            Me.TeamGridDownButton.Name = "TeamGridDownButton"
            Me.TeamGridDownButton.Size = New System.Drawing.Size(40, 40)
            Me.TeamGridDownButton.TabIndex = 22
            Me.TeamGridDownButton.UseVisualStyleBackColor = True
            '
            'TeamGridUpButton
            '
            Me.TeamGridUpButton.Enabled = False
            Me.TeamGridUpButton.Image = My.Resources.Resources.UpIcon
            Me.TeamGridUpButton.Location = New System.Drawing.Point(426, 146)
            Me.TeamGridUpButton.Name = "TeamGridUpButton"
            Me.TeamGridUpButton.Size = New System.Drawing.Size(40, 40)
            Me.TeamGridUpButton.TabIndex = 21
            Me.TeamGridUpButton.UseVisualStyleBackColor = True
            '
            'TeamGridListView
            '
            Me.TeamGridListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TeamGridHeadingColumn, Me.TeamGridTypeColumn, Me.TeamGridStatisticColumn})
            Me.TeamGridListView.FullRowSelect = True
            Me.TeamGridListView.GridLines = True
            Me.TeamGridListView.Location = New System.Drawing.Point(0, 38)
            Me.TeamGridListView.MultiSelect = False
            Me.TeamGridListView.Name = "TeamGridListView"
            Me.TeamGridListView.Size = New System.Drawing.Size(420, 340)
            Me.TeamGridListView.TabIndex = 20
            Me.TeamGridListView.UseCompatibleStateImageBehavior = False
            Me.TeamGridListView.View = System.Windows.Forms.View.Details
            '
            'TeamGridHeadingColumn
            '
            Me.TeamGridHeadingColumn.Text = "Heading"
            Me.TeamGridHeadingColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.TeamGridHeadingColumn.Width = 70
            '
            'TeamGridTypeColumn
            '
            Me.TeamGridTypeColumn.Text = "Type"
            Me.TeamGridTypeColumn.Width = 130
            '
            'TeamGridStatisticColumn
            '
            Me.TeamGridStatisticColumn.Text = "Statistic"
            Me.TeamGridStatisticColumn.Width = 190
            '
            'PercenterGridTabPage
            '
            Me.PercenterGridTabPage.Controls.Add(Me.PercenterGridDeleteButton)
            Me.PercenterGridTabPage.Controls.Add(Me.PercenterGridAddButton)
            Me.PercenterGridTabPage.Controls.Add(Me.PercenterGridGroupBox)
            Me.PercenterGridTabPage.Controls.Add(Me.PercenterGridDownButton)
            Me.PercenterGridTabPage.Controls.Add(Me.PercenterGridUpButton)
            Me.PercenterGridTabPage.Controls.Add(Me.PercenterGridListView)
            Me.PercenterGridTabPage.Location = New System.Drawing.Point(4, 22)
            Me.PercenterGridTabPage.Name = "PercenterGridTabPage"
            Me.PercenterGridTabPage.Size = New System.Drawing.Size(682, 378)
            Me.PercenterGridTabPage.TabIndex = 3
            Me.PercenterGridTabPage.Text = "1%er Grid Columns"
            Me.PercenterGridTabPage.UseVisualStyleBackColor = True
            '
            'PercenterGridDeleteButton
            '
            Me.PercenterGridDeleteButton.Enabled = False
            Me.PercenterGridDeleteButton.Image = My.Resources.Resources.DisconnectedIcon
            Me.PercenterGridDeleteButton.Location = New System.Drawing.Point(345, 6)
            Me.PercenterGridDeleteButton.Name = "PercenterGridDeleteButton"
            Me.PercenterGridDeleteButton.Size = New System.Drawing.Size(75, 30)
            Me.PercenterGridDeleteButton.TabIndex = 31
            Me.PercenterGridDeleteButton.Text = "Delete"
            Me.PercenterGridDeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.PercenterGridDeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.PercenterGridDeleteButton.UseVisualStyleBackColor = True
            '
            'PercenterGridAddButton
            '
            Me.PercenterGridAddButton.Image = My.Resources.Resources.AddIcon
            Me.PercenterGridAddButton.Location = New System.Drawing.Point(0, 6)
            Me.PercenterGridAddButton.Name = "PercenterGridAddButton"
            Me.PercenterGridAddButton.Size = New System.Drawing.Size(75, 30)
            Me.PercenterGridAddButton.TabIndex = 30
            Me.PercenterGridAddButton.Text = "Add"
            Me.PercenterGridAddButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.PercenterGridAddButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.PercenterGridAddButton.UseVisualStyleBackColor = True
            '
            'PercenterGridGroupBox
            '
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridForeColourLabel)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridBackColourLabel)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridForeColourPanel)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridBackColourPanel)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridTypeComboBox)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridApplyButton)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridStatisticLabel)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridTypeLabel)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridStatisticComboBox)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridHeadingLabel)
            Me.PercenterGridGroupBox.Controls.Add(Me.PercenterGridHeadingTextBox)
            Me.PercenterGridGroupBox.Enabled = False
            Me.PercenterGridGroupBox.Location = New System.Drawing.Point(472, 6)
            Me.PercenterGridGroupBox.Name = "PercenterGridGroupBox"
            Me.PercenterGridGroupBox.Size = New System.Drawing.Size(200, 366)
            Me.PercenterGridGroupBox.TabIndex = 29
            Me.PercenterGridGroupBox.TabStop = False
            Me.PercenterGridGroupBox.Text = "Column Settings"
            '
            'PercenterGridForeColourLabel
            '
            Me.PercenterGridForeColourLabel.AutoSize = True
            Me.PercenterGridForeColourLabel.Location = New System.Drawing.Point(101, 169)
            Me.PercenterGridForeColourLabel.Name = "PercenterGridForeColourLabel"
            Me.PercenterGridForeColourLabel.Size = New System.Drawing.Size(30, 13)
            Me.PercenterGridForeColourLabel.TabIndex = 19
            Me.PercenterGridForeColourLabel.Text = "Text:"
            '
            'PercenterGridBackColourLabel
            '
            Me.PercenterGridBackColourLabel.AutoSize = True
            Me.PercenterGridBackColourLabel.Location = New System.Drawing.Point(21, 169)
            Me.PercenterGridBackColourLabel.Name = "PercenterGridBackColourLabel"
            Me.PercenterGridBackColourLabel.Size = New System.Drawing.Size(73, 13)
            Me.PercenterGridBackColourLabel.TabIndex = 18
            Me.PercenterGridBackColourLabel.Text = "Background:"
            '
            'PercenterGridForeColourPanel
            '
            Me.PercenterGridForeColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.PercenterGridForeColourPanel.Location = New System.Drawing.Point(104, 185)
            Me.PercenterGridForeColourPanel.Name = "PercenterGridForeColourPanel"
            Me.PercenterGridForeColourPanel.Size = New System.Drawing.Size(75, 21)
            Me.PercenterGridForeColourPanel.TabIndex = 17
            '
            'PercenterGridBackColourPanel
            '
            Me.PercenterGridBackColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.PercenterGridBackColourPanel.Location = New System.Drawing.Point(24, 185)
            Me.PercenterGridBackColourPanel.Name = "PercenterGridBackColourPanel"
            Me.PercenterGridBackColourPanel.Size = New System.Drawing.Size(75, 21)
            Me.PercenterGridBackColourPanel.TabIndex = 16
            '
            'PercenterGridTypeComboBox
            '
            Me.PercenterGridTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.PercenterGridTypeComboBox.FormattingEnabled = True
            Me.PercenterGridTypeComboBox.Items.AddRange(New Object() {"Statistic", "Total", "Efficiency", "Score"})
            Me.PercenterGridTypeComboBox.Location = New System.Drawing.Point(24, 91)
            Me.PercenterGridTypeComboBox.Name = "PercenterGridTypeComboBox"
            Me.PercenterGridTypeComboBox.Size = New System.Drawing.Size(155, 21)
            Me.PercenterGridTypeComboBox.TabIndex = 15
            '
            'PercenterGridApplyButton
            '
            Me.PercenterGridApplyButton.Image = My.Resources.Resources.ConnectedIcon
            Me.PercenterGridApplyButton.Location = New System.Drawing.Point(104, 329)
            Me.PercenterGridApplyButton.Name = "PercenterGridApplyButton"
            Me.PercenterGridApplyButton.Size = New System.Drawing.Size(75, 30)
            Me.PercenterGridApplyButton.TabIndex = 14
            Me.PercenterGridApplyButton.Text = "Apply"
            Me.PercenterGridApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.PercenterGridApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.PercenterGridApplyButton.UseVisualStyleBackColor = True
            '
            'PercenterGridStatisticLabel
            '
            Me.PercenterGridStatisticLabel.AutoSize = True
            Me.PercenterGridStatisticLabel.Location = New System.Drawing.Point(21, 122)
            Me.PercenterGridStatisticLabel.Name = "PercenterGridStatisticLabel"
            Me.PercenterGridStatisticLabel.Size = New System.Drawing.Size(50, 13)
            Me.PercenterGridStatisticLabel.TabIndex = 12
            Me.PercenterGridStatisticLabel.Text = "Statistic:"
            '
            'PercenterGridTypeLabel
            '
            Me.PercenterGridTypeLabel.AutoSize = True
            Me.PercenterGridTypeLabel.Location = New System.Drawing.Point(21, 75)
            Me.PercenterGridTypeLabel.Name = "PercenterGridTypeLabel"
            Me.PercenterGridTypeLabel.Size = New System.Drawing.Size(33, 13)
            Me.PercenterGridTypeLabel.TabIndex = 11
            Me.PercenterGridTypeLabel.Text = "Type:"
            '
            'PercenterGridStatisticComboBox
            '
            Me.PercenterGridStatisticComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.PercenterGridStatisticComboBox.FormattingEnabled = True
            Me.PercenterGridStatisticComboBox.Location = New System.Drawing.Point(24, 138)
            Me.PercenterGridStatisticComboBox.Name = "PercenterGridStatisticComboBox"
            Me.PercenterGridStatisticComboBox.Size = New System.Drawing.Size(155, 21)
            Me.PercenterGridStatisticComboBox.TabIndex = 7
            '
            'PercenterGridHeadingLabel
            '
            Me.PercenterGridHeadingLabel.AutoSize = True
            Me.PercenterGridHeadingLabel.Location = New System.Drawing.Point(21, 28)
            Me.PercenterGridHeadingLabel.Name = "PercenterGridHeadingLabel"
            Me.PercenterGridHeadingLabel.Size = New System.Drawing.Size(47, 13)
            Me.PercenterGridHeadingLabel.TabIndex = 10
            Me.PercenterGridHeadingLabel.Text = "Header:"
            '
            'PercenterGridHeadingTextBox
            '
            Me.PercenterGridHeadingTextBox.Location = New System.Drawing.Point(24, 44)
            Me.PercenterGridHeadingTextBox.MaxLength = 5
            Me.PercenterGridHeadingTextBox.Name = "PercenterGridHeadingTextBox"
            Me.PercenterGridHeadingTextBox.Size = New System.Drawing.Size(50, 22)
            Me.PercenterGridHeadingTextBox.TabIndex = 9
            '
            'PercenterGridDownButton
            '
            Me.PercenterGridDownButton.Enabled = False
            Me.PercenterGridDownButton.Image = My.Resources.Resources.DownIcon
            Me.PercenterGridDownButton.Location = New System.Drawing.Point(426, 192)
            Me.PercenterGridDownButton.Name = "PercenterGridDownButton"
            Me.PercenterGridDownButton.Size = New System.Drawing.Size(40, 40)
            Me.PercenterGridDownButton.TabIndex = 28
            Me.PercenterGridDownButton.UseVisualStyleBackColor = True
            '
            'PercenterGridUpButton
            '
            Me.PercenterGridUpButton.Enabled = False
            Me.PercenterGridUpButton.Image = My.Resources.Resources.UpIcon
            Me.PercenterGridUpButton.Location = New System.Drawing.Point(426, 146)
            Me.PercenterGridUpButton.Name = "PercenterGridUpButton"
            Me.PercenterGridUpButton.Size = New System.Drawing.Size(40, 40)
            Me.PercenterGridUpButton.TabIndex = 27
            Me.PercenterGridUpButton.UseVisualStyleBackColor = True
            '
            'PercenterGridListView
            '
            Me.PercenterGridListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PercenterGridHeadingColumn, Me.PercenterGridTypeColumn, Me.PercenterGridStatisticColumn})
            Me.PercenterGridListView.FullRowSelect = True
            Me.PercenterGridListView.GridLines = True
            Me.PercenterGridListView.Location = New System.Drawing.Point(0, 38)
            Me.PercenterGridListView.MultiSelect = False
            Me.PercenterGridListView.Name = "PercenterGridListView"
            Me.PercenterGridListView.Size = New System.Drawing.Size(420, 340)
            Me.PercenterGridListView.TabIndex = 26
            Me.PercenterGridListView.UseCompatibleStateImageBehavior = False
            Me.PercenterGridListView.View = System.Windows.Forms.View.Details
            '
            'PercenterGridHeadingColumn
            '
            Me.PercenterGridHeadingColumn.Text = "Heading"
            Me.PercenterGridHeadingColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.PercenterGridHeadingColumn.Width = 70
            '
            'PercenterGridTypeColumn
            '
            Me.PercenterGridTypeColumn.Text = "Type"
            Me.PercenterGridTypeColumn.Width = 130
            '
            'PercenterGridStatisticColumn
            '
            Me.PercenterGridStatisticColumn.Text = "Statistic"
            Me.PercenterGridStatisticColumn.Width = 190
            '
            'OkButton
            '
            Me.OkButton.Image = My.Resources.Resources.ConnectedIcon
            Me.OkButton.Location = New System.Drawing.Point(598, 437)
            Me.OkButton.Name = "OkButton"
            Me.OkButton.Size = New System.Drawing.Size(100, 30)
            Me.OkButton.TabIndex = 3
            Me.OkButton.Text = "OK"
            Me.OkButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.OkButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.OkButton.UseVisualStyleBackColor = True
            '
            'SettingsForm
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(708, 475)
            Me.Controls.Add(Me.OkButton)
            Me.Controls.Add(Me.MainTabControl)
            Me.Controls.Add(Me.MenuStrip)
            Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "SettingsForm"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "SettingsForm"
            Me.MenuStrip.ResumeLayout(False)
            Me.MenuStrip.PerformLayout()
            Me.MainTabControl.ResumeLayout(False)
            Me.StatisticsTabPage.ResumeLayout(False)
            Me.StatisticGroupBox.ResumeLayout(False)
            Me.StatisticGroupBox.PerformLayout()
            Me.StatisticTypePanel.ResumeLayout(False)
            Me.StatisticTypePanel.PerformLayout()
            Me.StatisticInfluencePanel.ResumeLayout(False)
            Me.StatisticInfluencePanel.PerformLayout()
            Me.CompareGridTabPage.ResumeLayout(False)
            Me.CompareGridGroupBox.ResumeLayout(False)
            Me.CompareGridGroupBox.PerformLayout()
            Me.TeamGridTabPage.ResumeLayout(False)
            Me.TeamGridGroupBox.ResumeLayout(False)
            Me.TeamGridGroupBox.PerformLayout()
            Me.PercenterGridTabPage.ResumeLayout(False)
            Me.PercenterGridGroupBox.ResumeLayout(False)
            Me.PercenterGridGroupBox.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class

End Namespace

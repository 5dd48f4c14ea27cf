<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatchListForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatchListForm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FootyStatSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterchangeSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayerSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListManagementMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDataFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewLeagueFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewLogFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMatchFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterchangeReportsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterchangeSeasonReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterchangePlayerReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMatchMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportLeagueMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseActivateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseDeactivateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.LicenseDetailsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportLogsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdminMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdminSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdminCreateLicenseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdminCreateLeagueMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.MatchCountLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SpacerLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.VersionLabel = New System.Windows.Forms.ToolStripDropDownButton()
        Me.UpdateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MatchTabControl = New System.Windows.Forms.TabControl()
        Me.ButtonTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ImportButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.NewButton = New System.Windows.Forms.Button()
        Me.OpenButton = New System.Windows.Forms.Button()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.MainContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ButtonTableLayoutPanel.SuspendLayout()
        Me.MainContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.EditMenuItem, Me.ViewMenuItem, Me.ReportsMenuItem, Me.ImportToolStripMenuItem, Me.LicenseMenuItem, Me.HelpMenuItem, Me.AdminMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(767, 24)
        Me.MenuStrip.TabIndex = 30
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
        'EditMenuItem
        '
        Me.EditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FootyStatSettingsMenuItem, Me.InterchangeSettingsMenuItem, Me.PlayerSettingsMenuItem, Me.ToolStripSeparator2, Me.ListManagementMenuItem})
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditMenuItem.Text = "Edit"
        '
        'FootyStatSettingsMenuItem
        '
        Me.FootyStatSettingsMenuItem.Name = "FootyStatSettingsMenuItem"
        Me.FootyStatSettingsMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.FootyStatSettingsMenuItem.Text = "FootyStat Settings..."
        '
        'InterchangeSettingsMenuItem
        '
        Me.InterchangeSettingsMenuItem.Name = "InterchangeSettingsMenuItem"
        Me.InterchangeSettingsMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.InterchangeSettingsMenuItem.Text = "Interchange Settings..."
        '
        'PlayerSettingsMenuItem
        '
        Me.PlayerSettingsMenuItem.Name = "PlayerSettingsMenuItem"
        Me.PlayerSettingsMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.PlayerSettingsMenuItem.Text = "Player Settings..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'ListManagementMenuItem
        '
        Me.ListManagementMenuItem.Name = "ListManagementMenuItem"
        Me.ListManagementMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ListManagementMenuItem.Text = "List Management..."
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDataFilesMenuItem, Me.ViewLeagueFilesMenuItem, Me.ViewLogFilesMenuItem, Me.ViewMatchFilesMenuItem})
        Me.ViewMenuItem.Name = "ViewMenuItem"
        Me.ViewMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenuItem.Text = "View"
        Me.ViewMenuItem.Visible = False
        '
        'ViewDataFilesMenuItem
        '
        Me.ViewDataFilesMenuItem.Name = "ViewDataFilesMenuItem"
        Me.ViewDataFilesMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ViewDataFilesMenuItem.Text = "Data Files..."
        '
        'ViewLeagueFilesMenuItem
        '
        Me.ViewLeagueFilesMenuItem.Name = "ViewLeagueFilesMenuItem"
        Me.ViewLeagueFilesMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ViewLeagueFilesMenuItem.Text = "League Files..."
        '
        'ViewLogFilesMenuItem
        '
        Me.ViewLogFilesMenuItem.Name = "ViewLogFilesMenuItem"
        Me.ViewLogFilesMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ViewLogFilesMenuItem.Text = "Log Files..."
        '
        'ViewMatchFilesMenuItem
        '
        Me.ViewMatchFilesMenuItem.Name = "ViewMatchFilesMenuItem"
        Me.ViewMatchFilesMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ViewMatchFilesMenuItem.Text = "Match Files..."
        '
        'ReportsMenuItem
        '
        Me.ReportsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InterchangeReportsMenuItem})
        Me.ReportsMenuItem.Name = "ReportsMenuItem"
        Me.ReportsMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportsMenuItem.Text = "Reports"
        '
        'InterchangeReportsMenuItem
        '
        Me.InterchangeReportsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InterchangeSeasonReportMenuItem, Me.InterchangePlayerReportMenuItem})
        Me.InterchangeReportsMenuItem.Name = "InterchangeReportsMenuItem"
        Me.InterchangeReportsMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.InterchangeReportsMenuItem.Text = "Interchange..."
        '
        'InterchangeSeasonReportMenuItem
        '
        Me.InterchangeSeasonReportMenuItem.Name = "InterchangeSeasonReportMenuItem"
        Me.InterchangeSeasonReportMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.InterchangeSeasonReportMenuItem.Text = "Season Report..."
        '
        'InterchangePlayerReportMenuItem
        '
        Me.InterchangePlayerReportMenuItem.Name = "InterchangePlayerReportMenuItem"
        Me.InterchangePlayerReportMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.InterchangePlayerReportMenuItem.Text = "Player Report..."
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportMatchMenuItem, Me.ImportLeagueMenuItem})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ImportToolStripMenuItem.Text = "Import"
        '
        'ImportMatchMenuItem
        '
        Me.ImportMatchMenuItem.Name = "ImportMatchMenuItem"
        Me.ImportMatchMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ImportMatchMenuItem.Text = "Match..."
        '
        'ImportLeagueMenuItem
        '
        Me.ImportLeagueMenuItem.Name = "ImportLeagueMenuItem"
        Me.ImportLeagueMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ImportLeagueMenuItem.Text = "League..."
        '
        'LicenseMenuItem
        '
        Me.LicenseMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LicenseImportMenuItem, Me.LicenseExportMenuItem, Me.LicenseActivateMenuItem, Me.LicenseDeactivateMenuItem, Me.ToolStripSeparator3, Me.LicenseDetailsMenuItem})
        Me.LicenseMenuItem.Name = "LicenseMenuItem"
        Me.LicenseMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.LicenseMenuItem.Text = "License"
        '
        'LicenseImportMenuItem
        '
        Me.LicenseImportMenuItem.Name = "LicenseImportMenuItem"
        Me.LicenseImportMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.LicenseImportMenuItem.Text = "Import License..."
        '
        'LicenseExportMenuItem
        '
        Me.LicenseExportMenuItem.Name = "LicenseExportMenuItem"
        Me.LicenseExportMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.LicenseExportMenuItem.Text = "Export License..."
        '
        'LicenseActivateMenuItem
        '
        Me.LicenseActivateMenuItem.Name = "LicenseActivateMenuItem"
        Me.LicenseActivateMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.LicenseActivateMenuItem.Text = "Activate License..."
        '
        'LicenseDeactivateMenuItem
        '
        Me.LicenseDeactivateMenuItem.Name = "LicenseDeactivateMenuItem"
        Me.LicenseDeactivateMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.LicenseDeactivateMenuItem.Text = "Deactivate License..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(185, 6)
        '
        'LicenseDetailsMenuItem
        '
        Me.LicenseDetailsMenuItem.Name = "LicenseDetailsMenuItem"
        Me.LicenseDetailsMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.LicenseDetailsMenuItem.Text = "View License Details..."
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportLogsMenuItem, Me.ToolStripSeparator1, Me.AboutMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenuItem.Text = "Help"
        '
        'ExportLogsMenuItem
        '
        Me.ExportLogsMenuItem.Name = "ExportLogsMenuItem"
        Me.ExportLogsMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ExportLogsMenuItem.Text = "Export Log Files..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(172, 6)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.AboutMenuItem.Text = "About LanmeRel..."
        '
        'AdminMenuItem
        '
        Me.AdminMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdminSettingsMenuItem, Me.AdminCreateLicenseMenuItem, Me.AdminCreateLeagueMenuItem})
        Me.AdminMenuItem.Name = "AdminMenuItem"
        Me.AdminMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.AdminMenuItem.Text = "Admin"
        Me.AdminMenuItem.Visible = False
        '
        'AdminSettingsMenuItem
        '
        Me.AdminSettingsMenuItem.Name = "AdminSettingsMenuItem"
        Me.AdminSettingsMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AdminSettingsMenuItem.Text = "Settings..."
        Me.AdminSettingsMenuItem.Visible = False
        '
        'AdminCreateLicenseMenuItem
        '
        Me.AdminCreateLicenseMenuItem.Name = "AdminCreateLicenseMenuItem"
        Me.AdminCreateLicenseMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AdminCreateLicenseMenuItem.Text = "Create License File..."
        '
        'AdminCreateLeagueMenuItem
        '
        Me.AdminCreateLeagueMenuItem.Name = "AdminCreateLeagueMenuItem"
        Me.AdminCreateLeagueMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AdminCreateLeagueMenuItem.Text = "Create League File..."
        '
        'StatusStrip
        '
        Me.StatusStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatchCountLabel, Me.SpacerLabel, Me.VersionLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 450)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(767, 22)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 31
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'MatchCountLabel
        '
        Me.MatchCountLabel.Name = "MatchCountLabel"
        Me.MatchCountLabel.Size = New System.Drawing.Size(94, 17)
        Me.MatchCountLabel.Text = "Total Matches: 0"
        '
        'SpacerLabel
        '
        Me.SpacerLabel.Name = "SpacerLabel"
        Me.SpacerLabel.Size = New System.Drawing.Size(560, 17)
        Me.SpacerLabel.Spring = True
        '
        'VersionLabel
        '
        Me.VersionLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VersionLabel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateMenuItem})
        Me.VersionLabel.Image = CType(resources.GetObject("VersionLabel.Image"), System.Drawing.Image)
        Me.VersionLabel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.RightToLeftAutoMirrorImage = True
        Me.VersionLabel.Size = New System.Drawing.Size(98, 20)
        Me.VersionLabel.Text = "Version: 0.0.0.0"
        '
        'UpdateMenuItem
        '
        Me.UpdateMenuItem.Name = "UpdateMenuItem"
        Me.UpdateMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.UpdateMenuItem.Text = "Check For Update"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MatchTabControl, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonTableLayoutPanel, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(767, 426)
        Me.TableLayoutPanel1.TabIndex = 33
        '
        'MatchTabControl
        '
        Me.MatchTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MatchTabControl.Location = New System.Drawing.Point(3, 3)
        Me.MatchTabControl.Name = "MatchTabControl"
        Me.MatchTabControl.SelectedIndex = 0
        Me.MatchTabControl.Size = New System.Drawing.Size(761, 364)
        Me.MatchTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MatchTabControl.TabIndex = 24
        '
        'ButtonTableLayoutPanel
        '
        Me.ButtonTableLayoutPanel.ColumnCount = 6
        Me.ButtonTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.ButtonTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.ButtonTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.ButtonTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.ButtonTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.ButtonTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.ButtonTableLayoutPanel.Controls.Add(Me.ImportButton, 2, 0)
        Me.ButtonTableLayoutPanel.Controls.Add(Me.ExportButton, 3, 0)
        Me.ButtonTableLayoutPanel.Controls.Add(Me.DeleteButton, 4, 0)
        Me.ButtonTableLayoutPanel.Controls.Add(Me.NewButton, 0, 0)
        Me.ButtonTableLayoutPanel.Controls.Add(Me.OpenButton, 1, 0)
        Me.ButtonTableLayoutPanel.Controls.Add(Me.ConnectButton, 5, 0)
        Me.ButtonTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonTableLayoutPanel.Location = New System.Drawing.Point(3, 370)
        Me.ButtonTableLayoutPanel.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.ButtonTableLayoutPanel.Name = "ButtonTableLayoutPanel"
        Me.ButtonTableLayoutPanel.RowCount = 1
        Me.ButtonTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonTableLayoutPanel.Size = New System.Drawing.Size(761, 53)
        Me.ButtonTableLayoutPanel.TabIndex = 25
        '
        'ImportButton
        '
        Me.ImportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImportButton.Image = My.Resources.Resources.ImportIcon
        Me.ImportButton.Location = New System.Drawing.Point(255, 3)
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.Size = New System.Drawing.Size(120, 47)
        Me.ImportButton.TabIndex = 40
        Me.ImportButton.Text = "Import"
        Me.ImportButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ImportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ImportButton.UseVisualStyleBackColor = True
        '
        'ExportButton
        '
        Me.ExportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExportButton.Enabled = False
        Me.ExportButton.Image = My.Resources.Resources.ExportIcon
        Me.ExportButton.Location = New System.Drawing.Point(381, 3)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(120, 47)
        Me.ExportButton.TabIndex = 39
        Me.ExportButton.Text = "Export"
        Me.ExportButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DeleteButton.Enabled = False
        Me.DeleteButton.Image = CType(resources.GetObject("DeleteButton.Image"), System.Drawing.Image)
        Me.DeleteButton.Location = New System.Drawing.Point(507, 3)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(120, 47)
        Me.DeleteButton.TabIndex = 38
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DeleteButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'NewButton
        '
        Me.NewButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NewButton.Image = My.Resources.Resources.NewIcon
        Me.NewButton.Location = New System.Drawing.Point(3, 3)
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(120, 47)
        Me.NewButton.TabIndex = 37
        Me.NewButton.Text = "New"
        Me.NewButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NewButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.NewButton.UseVisualStyleBackColor = True
        '
        'OpenButton
        '
        Me.OpenButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OpenButton.Enabled = False
        Me.OpenButton.Image = My.Resources.Resources.OpenIcon
        Me.OpenButton.Location = New System.Drawing.Point(129, 3)
        Me.OpenButton.Name = "OpenButton"
        Me.OpenButton.Size = New System.Drawing.Size(120, 47)
        Me.OpenButton.TabIndex = 36
        Me.OpenButton.Text = "Open"
        Me.OpenButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OpenButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OpenButton.UseVisualStyleBackColor = True
        '
        'ConnectButton
        '
        Me.ConnectButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ConnectButton.Image = My.Resources.Resources.ConnectIcon
        Me.ConnectButton.Location = New System.Drawing.Point(633, 3)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(125, 47)
        Me.ConnectButton.TabIndex = 41
        Me.ConnectButton.Text = "Connect"
        Me.ConnectButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ConnectButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ConnectButton.UseVisualStyleBackColor = True
        '
        'MainContextMenu
        '
        Me.MainContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenContextItem, Me.ExportContextItem, Me.DeleteContextItem})
        Me.MainContextMenu.Name = "MainContextMenu"
        Me.MainContextMenu.Size = New System.Drawing.Size(117, 70)
        '
        'OpenContextItem
        '
        Me.OpenContextItem.Image = My.Resources.Resources.OpenIcon
        Me.OpenContextItem.Name = "OpenContextItem"
        Me.OpenContextItem.Size = New System.Drawing.Size(116, 22)
        Me.OpenContextItem.Text = "Open..."
        '
        'ExportContextItem
        '
        Me.ExportContextItem.Image = My.Resources.Resources.ExportIcon
        Me.ExportContextItem.Name = "ExportContextItem"
        Me.ExportContextItem.Size = New System.Drawing.Size(116, 22)
        Me.ExportContextItem.Text = "Export..."
        '
        'DeleteContextItem
        '
        Me.DeleteContextItem.Image = CType(resources.GetObject("DeleteContextItem.Image"), System.Drawing.Image)
        Me.DeleteContextItem.Name = "DeleteContextItem"
        Me.DeleteContextItem.Size = New System.Drawing.Size(116, 22)
        Me.DeleteContextItem.Text = "Delete"
        '
        'MatchListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(767, 472)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MatchListForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MatchListForm"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ButtonTableLayoutPanel.ResumeLayout(False)
        Me.MainContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Private WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Private WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ReportsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents MatchTabControl As System.Windows.Forms.TabControl
    Private WithEvents ButtonTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Private WithEvents ImportButton As System.Windows.Forms.Button
    Private WithEvents ExportButton As System.Windows.Forms.Button
    Private WithEvents DeleteButton As System.Windows.Forms.Button
    Private WithEvents NewButton As System.Windows.Forms.Button
    Private WithEvents OpenButton As System.Windows.Forms.Button
    Private WithEvents PlayerSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ListManagementMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MatchCountLabel As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents SpacerLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MainContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMatchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportLeagueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConnectButton As System.Windows.Forms.Button
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewDataFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewLeagueFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewLogFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMatchFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FootyStatSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterchangeReportsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterchangeSeasonReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterchangePlayerReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LicenseDetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportLogsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminCreateLicenseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminCreateLeagueMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionLabel As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents UpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseActivateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseDeactivateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterchangeSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class

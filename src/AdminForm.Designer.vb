<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminForm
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
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.InformationTabPage = New System.Windows.Forms.TabPage()
        Me.LicenseGroupBox = New System.Windows.Forms.GroupBox()
        Me.LicenseSuperAdminCheckBox = New System.Windows.Forms.CheckBox()
        Me.LicenseAdminCheckBox = New System.Windows.Forms.CheckBox()
        Me.LicenseExpiryDateComboBox = New System.Windows.Forms.DateTimePicker()
        Me.LicenseClubNameTextBox = New System.Windows.Forms.TextBox()
        Me.LicenseClubNameLabel = New System.Windows.Forms.Label()
        Me.LicenseInterchangeExpiresCheckBox = New System.Windows.Forms.CheckBox()
        Me.LicenseFootyStatExpiresCheckBox = New System.Windows.Forms.CheckBox()
        Me.LicenseFootyEditExpiresCheckBox = New System.Windows.Forms.CheckBox()
        Me.LicenseExpiryDateLabel = New System.Windows.Forms.Label()
        Me.LicenseTrialCheckBox = New System.Windows.Forms.CheckBox()
        Me.LicenseInterchangeComboBox = New System.Windows.Forms.ComboBox()
        Me.LicenseFootyStatComboBox = New System.Windows.Forms.ComboBox()
        Me.LicenseFootyEditComboBox = New System.Windows.Forms.ComboBox()
        Me.LicenseInterchangeLabel = New System.Windows.Forms.Label()
        Me.LicenseFootyStatLabel = New System.Windows.Forms.Label()
        Me.LicenseFootyEditLabel = New System.Windows.Forms.Label()
        Me.ApplicationSettingsGroupBox = New System.Windows.Forms.GroupBox()
        Me.LeagueFileDirectoryLabel = New System.Windows.Forms.Label()
        Me.LeagueFileDirectoryTextBox = New System.Windows.Forms.TextBox()
        Me.LeagueFileDirectoryButton = New System.Windows.Forms.Button()
        Me.MatchFileDirectoryLabel = New System.Windows.Forms.Label()
        Me.DataFileDirectoryLabel = New System.Windows.Forms.Label()
        Me.MatchFileDirectoryTextBox = New System.Windows.Forms.TextBox()
        Me.DataFileDirectoryTextBox = New System.Windows.Forms.TextBox()
        Me.MatchFileDirectoryButton = New System.Windows.Forms.Button()
        Me.SystemInformationGroupBox = New System.Windows.Forms.GroupBox()
        Me.RegionCodeTextBox = New System.Windows.Forms.TextBox()
        Me.RegionCodeLabel = New System.Windows.Forms.Label()
        Me.AvailableRAMTextBox = New System.Windows.Forms.TextBox()
        Me.AvailableRAMLabel = New System.Windows.Forms.Label()
        Me.PhysicalRAMTextBox = New System.Windows.Forms.TextBox()
        Me.PhysicalRAMLabel = New System.Windows.Forms.Label()
        Me.DisplayResolutionTextBox = New System.Windows.Forms.TextBox()
        Me.DisplayResolutionLabel = New System.Windows.Forms.Label()
        Me.IPAddressTextBox = New System.Windows.Forms.TextBox()
        Me.IPAddressLabel = New System.Windows.Forms.Label()
        Me.IsAdministratorTextBox = New System.Windows.Forms.TextBox()
        Me.IsAdministratorLabel = New System.Windows.Forms.Label()
        Me.SystemVersionTextBox = New System.Windows.Forms.TextBox()
        Me.SystemVersionLabel = New System.Windows.Forms.Label()
        Me.CreateLeagueTabPage = New System.Windows.Forms.TabPage()
        Me.CreateTeamGroupBox = New System.Windows.Forms.GroupBox()
        Me.CreateTeamIDLabel = New System.Windows.Forms.Label()
        Me.CreateTeamIDTextBox = New System.Windows.Forms.TextBox()
        Me.CreateTeamAlignedClearButton = New System.Windows.Forms.Button()
        Me.CreateTeamAlignedLabel = New System.Windows.Forms.Label()
        Me.CreateTeamAlignedTextBox = New System.Windows.Forms.TextBox()
        Me.CreateTeamAlignedBrowseButton = New System.Windows.Forms.Button()
        Me.CreateTeamNewFileLabel = New System.Windows.Forms.Label()
        Me.CreateTeamNewFileTextBox = New System.Windows.Forms.TextBox()
        Me.CreateTeamNewFileButton = New System.Windows.Forms.Button()
        Me.CreateTeamButton = New System.Windows.Forms.Button()
        Me.CreateTeamOldFileLabel = New System.Windows.Forms.Label()
        Me.CreateTeamOldFileTextBox = New System.Windows.Forms.TextBox()
        Me.CreateTeamOldFileButton = New System.Windows.Forms.Button()
        Me.CreateLeagueGroupBox = New System.Windows.Forms.GroupBox()
        Me.CreateLeagueButton = New System.Windows.Forms.Button()
        Me.CreateLeagueDirectoryLabel = New System.Windows.Forms.Label()
        Me.CreateLeagueDirectoryTextBox = New System.Windows.Forms.TextBox()
        Me.CreateLeagueDirectoryButton = New System.Windows.Forms.Button()
        Me.EditMatchTabPage = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.MatchFileLabel = New System.Windows.Forms.Label()
        Me.MatchFileTextBox = New System.Windows.Forms.TextBox()
        Me.MatchFileButton = New System.Windows.Forms.Button()
        Me.LogViewerTabPage = New System.Windows.Forms.TabPage()
        Me.LogFileConvertButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LogMessageTextBox = New System.Windows.Forms.TextBox()
        Me.LogMessageLabel = New System.Windows.Forms.Label()
        Me.LogCodeTextBox = New System.Windows.Forms.TextBox()
        Me.LogCodeLabel = New System.Windows.Forms.Label()
        Me.LogTimeTextBox = New System.Windows.Forms.TextBox()
        Me.LogTimeLabel = New System.Windows.Forms.Label()
        Me.LogListView = New System.Windows.Forms.ListView()
        Me.LogCodeColumn = New System.Windows.Forms.ColumnHeader()
        Me.LogTimeColumn = New System.Windows.Forms.ColumnHeader()
        Me.LogFileLabel = New System.Windows.Forms.Label()
        Me.LogFileTextBox = New System.Windows.Forms.TextBox()
        Me.LogFileButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.LicenseUniqueIDTextBox = New System.Windows.Forms.TextBox()
        Me.LicenseUniqueIDLabel = New System.Windows.Forms.Label()
        Me.MainTabControl.SuspendLayout()
        Me.InformationTabPage.SuspendLayout()
        Me.LicenseGroupBox.SuspendLayout()
        Me.ApplicationSettingsGroupBox.SuspendLayout()
        Me.SystemInformationGroupBox.SuspendLayout()
        Me.CreateLeagueTabPage.SuspendLayout()
        Me.CreateTeamGroupBox.SuspendLayout()
        Me.CreateLeagueGroupBox.SuspendLayout()
        Me.EditMatchTabPage.SuspendLayout()
        Me.LogViewerTabPage.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.InformationTabPage)
        Me.MainTabControl.Controls.Add(Me.CreateLeagueTabPage)
        Me.MainTabControl.Controls.Add(Me.EditMatchTabPage)
        Me.MainTabControl.Controls.Add(Me.LogViewerTabPage)
        Me.MainTabControl.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTabControl.ItemSize = New System.Drawing.Size(120, 18)
        Me.MainTabControl.Location = New System.Drawing.Point(10, 12)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(681, 513)
        Me.MainTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MainTabControl.TabIndex = 0
        '
        'InformationTabPage
        '
        Me.InformationTabPage.Controls.Add(Me.LicenseGroupBox)
        Me.InformationTabPage.Controls.Add(Me.ApplicationSettingsGroupBox)
        Me.InformationTabPage.Controls.Add(Me.SystemInformationGroupBox)
        Me.InformationTabPage.Location = New System.Drawing.Point(4, 22)
        Me.InformationTabPage.Name = "InformationTabPage"
        Me.InformationTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.InformationTabPage.Size = New System.Drawing.Size(673, 487)
        Me.InformationTabPage.TabIndex = 0
        Me.InformationTabPage.Text = "Information"
        Me.InformationTabPage.UseVisualStyleBackColor = True
        '
        'LicenseGroupBox
        '
        Me.LicenseGroupBox.Controls.Add(Me.LicenseUniqueIDTextBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseUniqueIDLabel)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseSuperAdminCheckBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseAdminCheckBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseExpiryDateComboBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseClubNameTextBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseClubNameLabel)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseInterchangeExpiresCheckBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseFootyStatExpiresCheckBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseFootyEditExpiresCheckBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseExpiryDateLabel)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseTrialCheckBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseInterchangeComboBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseFootyStatComboBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseFootyEditComboBox)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseInterchangeLabel)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseFootyStatLabel)
        Me.LicenseGroupBox.Controls.Add(Me.LicenseFootyEditLabel)
        Me.LicenseGroupBox.Location = New System.Drawing.Point(266, 38)
        Me.LicenseGroupBox.Name = "LicenseGroupBox"
        Me.LicenseGroupBox.Size = New System.Drawing.Size(387, 249)
        Me.LicenseGroupBox.TabIndex = 137
        Me.LicenseGroupBox.TabStop = False
        Me.LicenseGroupBox.Text = "License Settings"
        '
        'LicenseSuperAdminCheckBox
        '
        Me.LicenseSuperAdminCheckBox.AutoSize = True
        Me.LicenseSuperAdminCheckBox.Location = New System.Drawing.Point(97, 107)
        Me.LicenseSuperAdminCheckBox.Name = "LicenseSuperAdminCheckBox"
        Me.LicenseSuperAdminCheckBox.Size = New System.Drawing.Size(92, 17)
        Me.LicenseSuperAdminCheckBox.TabIndex = 150
        Me.LicenseSuperAdminCheckBox.Text = "Super Admin"
        Me.LicenseSuperAdminCheckBox.UseVisualStyleBackColor = True
        '
        'LicenseAdminCheckBox
        '
        Me.LicenseAdminCheckBox.AutoSize = True
        Me.LicenseAdminCheckBox.Location = New System.Drawing.Point(29, 107)
        Me.LicenseAdminCheckBox.Name = "LicenseAdminCheckBox"
        Me.LicenseAdminCheckBox.Size = New System.Drawing.Size(59, 17)
        Me.LicenseAdminCheckBox.TabIndex = 149
        Me.LicenseAdminCheckBox.Text = "Admin"
        Me.LicenseAdminCheckBox.UseVisualStyleBackColor = True
        '
        'LicenseExpiryDateComboBox
        '
        Me.LicenseExpiryDateComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LicenseExpiryDateComboBox.CustomFormat = "dd/MM/yyyy"
        Me.LicenseExpiryDateComboBox.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.LicenseExpiryDateComboBox.Location = New System.Drawing.Point(29, 147)
        Me.LicenseExpiryDateComboBox.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.LicenseExpiryDateComboBox.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.LicenseExpiryDateComboBox.Name = "LicenseExpiryDateComboBox"
        Me.LicenseExpiryDateComboBox.Size = New System.Drawing.Size(107, 22)
        Me.LicenseExpiryDateComboBox.TabIndex = 148
        '
        'LicenseClubNameTextBox
        '
        Me.LicenseClubNameTextBox.Location = New System.Drawing.Point(29, 79)
        Me.LicenseClubNameTextBox.Name = "LicenseClubNameTextBox"
        Me.LicenseClubNameTextBox.Size = New System.Drawing.Size(331, 22)
        Me.LicenseClubNameTextBox.TabIndex = 146
        Me.LicenseClubNameTextBox.TabStop = False
        '
        'LicenseClubNameLabel
        '
        Me.LicenseClubNameLabel.AutoSize = True
        Me.LicenseClubNameLabel.Location = New System.Drawing.Point(26, 64)
        Me.LicenseClubNameLabel.Name = "LicenseClubNameLabel"
        Me.LicenseClubNameLabel.Size = New System.Drawing.Size(66, 13)
        Me.LicenseClubNameLabel.TabIndex = 147
        Me.LicenseClubNameLabel.Text = "Club Name:"
        '
        'LicenseInterchangeExpiresCheckBox
        '
        Me.LicenseInterchangeExpiresCheckBox.AutoSize = True
        Me.LicenseInterchangeExpiresCheckBox.Location = New System.Drawing.Point(253, 216)
        Me.LicenseInterchangeExpiresCheckBox.Name = "LicenseInterchangeExpiresCheckBox"
        Me.LicenseInterchangeExpiresCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.LicenseInterchangeExpiresCheckBox.TabIndex = 145
        Me.LicenseInterchangeExpiresCheckBox.Text = "Expires"
        Me.LicenseInterchangeExpiresCheckBox.UseVisualStyleBackColor = True
        '
        'LicenseFootyStatExpiresCheckBox
        '
        Me.LicenseFootyStatExpiresCheckBox.AutoSize = True
        Me.LicenseFootyStatExpiresCheckBox.Location = New System.Drawing.Point(141, 216)
        Me.LicenseFootyStatExpiresCheckBox.Name = "LicenseFootyStatExpiresCheckBox"
        Me.LicenseFootyStatExpiresCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.LicenseFootyStatExpiresCheckBox.TabIndex = 144
        Me.LicenseFootyStatExpiresCheckBox.Text = "Expires"
        Me.LicenseFootyStatExpiresCheckBox.UseVisualStyleBackColor = True
        '
        'LicenseFootyEditExpiresCheckBox
        '
        Me.LicenseFootyEditExpiresCheckBox.AutoSize = True
        Me.LicenseFootyEditExpiresCheckBox.Location = New System.Drawing.Point(29, 216)
        Me.LicenseFootyEditExpiresCheckBox.Name = "LicenseFootyEditExpiresCheckBox"
        Me.LicenseFootyEditExpiresCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.LicenseFootyEditExpiresCheckBox.TabIndex = 143
        Me.LicenseFootyEditExpiresCheckBox.Text = "Expires"
        Me.LicenseFootyEditExpiresCheckBox.UseVisualStyleBackColor = True
        '
        'LicenseExpiryDateLabel
        '
        Me.LicenseExpiryDateLabel.AutoSize = True
        Me.LicenseExpiryDateLabel.Location = New System.Drawing.Point(26, 133)
        Me.LicenseExpiryDateLabel.Name = "LicenseExpiryDateLabel"
        Me.LicenseExpiryDateLabel.Size = New System.Drawing.Size(64, 13)
        Me.LicenseExpiryDateLabel.TabIndex = 141
        Me.LicenseExpiryDateLabel.Text = "Expiry Year:"
        '
        'LicenseTrialCheckBox
        '
        Me.LicenseTrialCheckBox.AutoSize = True
        Me.LicenseTrialCheckBox.Location = New System.Drawing.Point(142, 149)
        Me.LicenseTrialCheckBox.Name = "LicenseTrialCheckBox"
        Me.LicenseTrialCheckBox.Size = New System.Drawing.Size(47, 17)
        Me.LicenseTrialCheckBox.TabIndex = 140
        Me.LicenseTrialCheckBox.Text = "Trial"
        Me.LicenseTrialCheckBox.UseVisualStyleBackColor = True
        '
        'LicenseInterchangeComboBox
        '
        Me.LicenseInterchangeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LicenseInterchangeComboBox.FormattingEnabled = True
        Me.LicenseInterchangeComboBox.Items.AddRange(New Object() {"N/A", "Lite", "Full"})
        Me.LicenseInterchangeComboBox.Location = New System.Drawing.Point(253, 193)
        Me.LicenseInterchangeComboBox.Name = "LicenseInterchangeComboBox"
        Me.LicenseInterchangeComboBox.Size = New System.Drawing.Size(107, 21)
        Me.LicenseInterchangeComboBox.TabIndex = 139
        '
        'LicenseFootyStatComboBox
        '
        Me.LicenseFootyStatComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LicenseFootyStatComboBox.FormattingEnabled = True
        Me.LicenseFootyStatComboBox.Items.AddRange(New Object() {"N/A", "Lite", "Full"})
        Me.LicenseFootyStatComboBox.Location = New System.Drawing.Point(141, 193)
        Me.LicenseFootyStatComboBox.Name = "LicenseFootyStatComboBox"
        Me.LicenseFootyStatComboBox.Size = New System.Drawing.Size(107, 21)
        Me.LicenseFootyStatComboBox.TabIndex = 138
        '
        'LicenseFootyEditComboBox
        '
        Me.LicenseFootyEditComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LicenseFootyEditComboBox.FormattingEnabled = True
        Me.LicenseFootyEditComboBox.Items.AddRange(New Object() {"N/A", "Lite", "Full"})
        Me.LicenseFootyEditComboBox.Location = New System.Drawing.Point(29, 193)
        Me.LicenseFootyEditComboBox.Name = "LicenseFootyEditComboBox"
        Me.LicenseFootyEditComboBox.Size = New System.Drawing.Size(107, 21)
        Me.LicenseFootyEditComboBox.TabIndex = 137
        '
        'LicenseInterchangeLabel
        '
        Me.LicenseInterchangeLabel.AutoSize = True
        Me.LicenseInterchangeLabel.Location = New System.Drawing.Point(250, 178)
        Me.LicenseInterchangeLabel.Name = "LicenseInterchangeLabel"
        Me.LicenseInterchangeLabel.Size = New System.Drawing.Size(72, 13)
        Me.LicenseInterchangeLabel.TabIndex = 136
        Me.LicenseInterchangeLabel.Text = "Interchange:"
        '
        'LicenseFootyStatLabel
        '
        Me.LicenseFootyStatLabel.AutoSize = True
        Me.LicenseFootyStatLabel.Location = New System.Drawing.Point(138, 178)
        Me.LicenseFootyStatLabel.Name = "LicenseFootyStatLabel"
        Me.LicenseFootyStatLabel.Size = New System.Drawing.Size(59, 13)
        Me.LicenseFootyStatLabel.TabIndex = 135
        Me.LicenseFootyStatLabel.Text = "FootyStat:"
        '
        'LicenseFootyEditLabel
        '
        Me.LicenseFootyEditLabel.AutoSize = True
        Me.LicenseFootyEditLabel.Location = New System.Drawing.Point(27, 178)
        Me.LicenseFootyEditLabel.Name = "LicenseFootyEditLabel"
        Me.LicenseFootyEditLabel.Size = New System.Drawing.Size(59, 13)
        Me.LicenseFootyEditLabel.TabIndex = 134
        Me.LicenseFootyEditLabel.Text = "FootyEdit:"
        '
        'ApplicationSettingsGroupBox
        '
        Me.ApplicationSettingsGroupBox.Controls.Add(Me.LeagueFileDirectoryLabel)
        Me.ApplicationSettingsGroupBox.Controls.Add(Me.LeagueFileDirectoryTextBox)
        Me.ApplicationSettingsGroupBox.Controls.Add(Me.LeagueFileDirectoryButton)
        Me.ApplicationSettingsGroupBox.Controls.Add(Me.MatchFileDirectoryLabel)
        Me.ApplicationSettingsGroupBox.Controls.Add(Me.DataFileDirectoryLabel)
        Me.ApplicationSettingsGroupBox.Controls.Add(Me.MatchFileDirectoryTextBox)
        Me.ApplicationSettingsGroupBox.Controls.Add(Me.DataFileDirectoryTextBox)
        Me.ApplicationSettingsGroupBox.Controls.Add(Me.MatchFileDirectoryButton)
        Me.ApplicationSettingsGroupBox.Location = New System.Drawing.Point(266, 287)
        Me.ApplicationSettingsGroupBox.Name = "ApplicationSettingsGroupBox"
        Me.ApplicationSettingsGroupBox.Size = New System.Drawing.Size(387, 162)
        Me.ApplicationSettingsGroupBox.TabIndex = 99
        Me.ApplicationSettingsGroupBox.TabStop = False
        Me.ApplicationSettingsGroupBox.Text = "Application Settings"
        '
        'LeagueFileDirectoryLabel
        '
        Me.LeagueFileDirectoryLabel.AutoSize = True
        Me.LeagueFileDirectoryLabel.Location = New System.Drawing.Point(26, 63)
        Me.LeagueFileDirectoryLabel.Name = "LeagueFileDirectoryLabel"
        Me.LeagueFileDirectoryLabel.Size = New System.Drawing.Size(117, 13)
        Me.LeagueFileDirectoryLabel.TabIndex = 111
        Me.LeagueFileDirectoryLabel.Text = "League File Directory:"
        '
        'LeagueFileDirectoryTextBox
        '
        Me.LeagueFileDirectoryTextBox.Location = New System.Drawing.Point(29, 79)
        Me.LeagueFileDirectoryTextBox.Name = "LeagueFileDirectoryTextBox"
        Me.LeagueFileDirectoryTextBox.ReadOnly = True
        Me.LeagueFileDirectoryTextBox.Size = New System.Drawing.Size(220, 22)
        Me.LeagueFileDirectoryTextBox.TabIndex = 110
        '
        'LeagueFileDirectoryButton
        '
        Me.LeagueFileDirectoryButton.Location = New System.Drawing.Point(252, 78)
        Me.LeagueFileDirectoryButton.Name = "LeagueFileDirectoryButton"
        Me.LeagueFileDirectoryButton.Size = New System.Drawing.Size(108, 23)
        Me.LeagueFileDirectoryButton.TabIndex = 109
        Me.LeagueFileDirectoryButton.Text = "Browse..."
        Me.LeagueFileDirectoryButton.UseVisualStyleBackColor = True
        '
        'MatchFileDirectoryLabel
        '
        Me.MatchFileDirectoryLabel.AutoSize = True
        Me.MatchFileDirectoryLabel.Location = New System.Drawing.Point(26, 100)
        Me.MatchFileDirectoryLabel.Name = "MatchFileDirectoryLabel"
        Me.MatchFileDirectoryLabel.Size = New System.Drawing.Size(112, 13)
        Me.MatchFileDirectoryLabel.TabIndex = 108
        Me.MatchFileDirectoryLabel.Text = "Match File Directory:"
        '
        'DataFileDirectoryLabel
        '
        Me.DataFileDirectoryLabel.AutoSize = True
        Me.DataFileDirectoryLabel.Location = New System.Drawing.Point(27, 23)
        Me.DataFileDirectoryLabel.Name = "DataFileDirectoryLabel"
        Me.DataFileDirectoryLabel.Size = New System.Drawing.Size(104, 13)
        Me.DataFileDirectoryLabel.TabIndex = 107
        Me.DataFileDirectoryLabel.Text = "Data File Directory:"
        '
        'MatchFileDirectoryTextBox
        '
        Me.MatchFileDirectoryTextBox.Location = New System.Drawing.Point(29, 116)
        Me.MatchFileDirectoryTextBox.Name = "MatchFileDirectoryTextBox"
        Me.MatchFileDirectoryTextBox.ReadOnly = True
        Me.MatchFileDirectoryTextBox.Size = New System.Drawing.Size(219, 22)
        Me.MatchFileDirectoryTextBox.TabIndex = 106
        '
        'DataFileDirectoryTextBox
        '
        Me.DataFileDirectoryTextBox.Location = New System.Drawing.Point(29, 39)
        Me.DataFileDirectoryTextBox.Name = "DataFileDirectoryTextBox"
        Me.DataFileDirectoryTextBox.ReadOnly = True
        Me.DataFileDirectoryTextBox.Size = New System.Drawing.Size(220, 22)
        Me.DataFileDirectoryTextBox.TabIndex = 105
        '
        'MatchFileDirectoryButton
        '
        Me.MatchFileDirectoryButton.Location = New System.Drawing.Point(252, 115)
        Me.MatchFileDirectoryButton.Name = "MatchFileDirectoryButton"
        Me.MatchFileDirectoryButton.Size = New System.Drawing.Size(108, 23)
        Me.MatchFileDirectoryButton.TabIndex = 104
        Me.MatchFileDirectoryButton.Text = "Browse..."
        Me.MatchFileDirectoryButton.UseVisualStyleBackColor = True
        '
        'SystemInformationGroupBox
        '
        Me.SystemInformationGroupBox.Controls.Add(Me.RegionCodeTextBox)
        Me.SystemInformationGroupBox.Controls.Add(Me.RegionCodeLabel)
        Me.SystemInformationGroupBox.Controls.Add(Me.AvailableRAMTextBox)
        Me.SystemInformationGroupBox.Controls.Add(Me.AvailableRAMLabel)
        Me.SystemInformationGroupBox.Controls.Add(Me.PhysicalRAMTextBox)
        Me.SystemInformationGroupBox.Controls.Add(Me.PhysicalRAMLabel)
        Me.SystemInformationGroupBox.Controls.Add(Me.DisplayResolutionTextBox)
        Me.SystemInformationGroupBox.Controls.Add(Me.DisplayResolutionLabel)
        Me.SystemInformationGroupBox.Controls.Add(Me.IPAddressTextBox)
        Me.SystemInformationGroupBox.Controls.Add(Me.IPAddressLabel)
        Me.SystemInformationGroupBox.Controls.Add(Me.IsAdministratorTextBox)
        Me.SystemInformationGroupBox.Controls.Add(Me.IsAdministratorLabel)
        Me.SystemInformationGroupBox.Controls.Add(Me.SystemVersionTextBox)
        Me.SystemInformationGroupBox.Controls.Add(Me.SystemVersionLabel)
        Me.SystemInformationGroupBox.Location = New System.Drawing.Point(19, 38)
        Me.SystemInformationGroupBox.Name = "SystemInformationGroupBox"
        Me.SystemInformationGroupBox.Size = New System.Drawing.Size(241, 411)
        Me.SystemInformationGroupBox.TabIndex = 100
        Me.SystemInformationGroupBox.TabStop = False
        Me.SystemInformationGroupBox.Text = "System Information"
        '
        'RegionCodeTextBox
        '
        Me.RegionCodeTextBox.Location = New System.Drawing.Point(29, 279)
        Me.RegionCodeTextBox.Name = "RegionCodeTextBox"
        Me.RegionCodeTextBox.ReadOnly = True
        Me.RegionCodeTextBox.Size = New System.Drawing.Size(185, 22)
        Me.RegionCodeTextBox.TabIndex = 111
        Me.RegionCodeTextBox.TabStop = False
        '
        'RegionCodeLabel
        '
        Me.RegionCodeLabel.AutoSize = True
        Me.RegionCodeLabel.Location = New System.Drawing.Point(26, 264)
        Me.RegionCodeLabel.Name = "RegionCodeLabel"
        Me.RegionCodeLabel.Size = New System.Drawing.Size(77, 13)
        Me.RegionCodeLabel.TabIndex = 112
        Me.RegionCodeLabel.Text = "Region Code:"
        '
        'AvailableRAMTextBox
        '
        Me.AvailableRAMTextBox.Location = New System.Drawing.Point(29, 127)
        Me.AvailableRAMTextBox.Name = "AvailableRAMTextBox"
        Me.AvailableRAMTextBox.ReadOnly = True
        Me.AvailableRAMTextBox.Size = New System.Drawing.Size(185, 22)
        Me.AvailableRAMTextBox.TabIndex = 109
        Me.AvailableRAMTextBox.TabStop = False
        '
        'AvailableRAMLabel
        '
        Me.AvailableRAMLabel.AutoSize = True
        Me.AvailableRAMLabel.Location = New System.Drawing.Point(26, 112)
        Me.AvailableRAMLabel.Name = "AvailableRAMLabel"
        Me.AvailableRAMLabel.Size = New System.Drawing.Size(83, 13)
        Me.AvailableRAMLabel.TabIndex = 110
        Me.AvailableRAMLabel.Text = "Available RAM:"
        '
        'PhysicalRAMTextBox
        '
        Me.PhysicalRAMTextBox.Location = New System.Drawing.Point(29, 89)
        Me.PhysicalRAMTextBox.Name = "PhysicalRAMTextBox"
        Me.PhysicalRAMTextBox.ReadOnly = True
        Me.PhysicalRAMTextBox.Size = New System.Drawing.Size(185, 22)
        Me.PhysicalRAMTextBox.TabIndex = 107
        Me.PhysicalRAMTextBox.TabStop = False
        '
        'PhysicalRAMLabel
        '
        Me.PhysicalRAMLabel.AutoSize = True
        Me.PhysicalRAMLabel.Location = New System.Drawing.Point(26, 74)
        Me.PhysicalRAMLabel.Name = "PhysicalRAMLabel"
        Me.PhysicalRAMLabel.Size = New System.Drawing.Size(77, 13)
        Me.PhysicalRAMLabel.TabIndex = 108
        Me.PhysicalRAMLabel.Text = "Physical RAM:"
        '
        'DisplayResolutionTextBox
        '
        Me.DisplayResolutionTextBox.Location = New System.Drawing.Point(29, 203)
        Me.DisplayResolutionTextBox.Name = "DisplayResolutionTextBox"
        Me.DisplayResolutionTextBox.ReadOnly = True
        Me.DisplayResolutionTextBox.Size = New System.Drawing.Size(185, 22)
        Me.DisplayResolutionTextBox.TabIndex = 105
        Me.DisplayResolutionTextBox.TabStop = False
        '
        'DisplayResolutionLabel
        '
        Me.DisplayResolutionLabel.AutoSize = True
        Me.DisplayResolutionLabel.Location = New System.Drawing.Point(26, 188)
        Me.DisplayResolutionLabel.Name = "DisplayResolutionLabel"
        Me.DisplayResolutionLabel.Size = New System.Drawing.Size(106, 13)
        Me.DisplayResolutionLabel.TabIndex = 106
        Me.DisplayResolutionLabel.Text = "Display Resolution:"
        '
        'IPAddressTextBox
        '
        Me.IPAddressTextBox.Location = New System.Drawing.Point(29, 165)
        Me.IPAddressTextBox.Name = "IPAddressTextBox"
        Me.IPAddressTextBox.ReadOnly = True
        Me.IPAddressTextBox.Size = New System.Drawing.Size(185, 22)
        Me.IPAddressTextBox.TabIndex = 103
        Me.IPAddressTextBox.TabStop = False
        '
        'IPAddressLabel
        '
        Me.IPAddressLabel.AutoSize = True
        Me.IPAddressLabel.Location = New System.Drawing.Point(26, 150)
        Me.IPAddressLabel.Name = "IPAddressLabel"
        Me.IPAddressLabel.Size = New System.Drawing.Size(63, 13)
        Me.IPAddressLabel.TabIndex = 104
        Me.IPAddressLabel.Text = "IP Address:"
        '
        'IsAdministratorTextBox
        '
        Me.IsAdministratorTextBox.Location = New System.Drawing.Point(29, 241)
        Me.IsAdministratorTextBox.Name = "IsAdministratorTextBox"
        Me.IsAdministratorTextBox.ReadOnly = True
        Me.IsAdministratorTextBox.Size = New System.Drawing.Size(185, 22)
        Me.IsAdministratorTextBox.TabIndex = 101
        Me.IsAdministratorTextBox.TabStop = False
        '
        'IsAdministratorLabel
        '
        Me.IsAdministratorLabel.AutoSize = True
        Me.IsAdministratorLabel.Location = New System.Drawing.Point(26, 226)
        Me.IsAdministratorLabel.Name = "IsAdministratorLabel"
        Me.IsAdministratorLabel.Size = New System.Drawing.Size(91, 13)
        Me.IsAdministratorLabel.TabIndex = 102
        Me.IsAdministratorLabel.Text = "Is Administrator:"
        '
        'SystemVersionTextBox
        '
        Me.SystemVersionTextBox.Location = New System.Drawing.Point(29, 51)
        Me.SystemVersionTextBox.Name = "SystemVersionTextBox"
        Me.SystemVersionTextBox.ReadOnly = True
        Me.SystemVersionTextBox.Size = New System.Drawing.Size(185, 22)
        Me.SystemVersionTextBox.TabIndex = 99
        Me.SystemVersionTextBox.TabStop = False
        '
        'SystemVersionLabel
        '
        Me.SystemVersionLabel.AutoSize = True
        Me.SystemVersionLabel.Location = New System.Drawing.Point(26, 36)
        Me.SystemVersionLabel.Name = "SystemVersionLabel"
        Me.SystemVersionLabel.Size = New System.Drawing.Size(143, 13)
        Me.SystemVersionLabel.TabIndex = 100
        Me.SystemVersionLabel.Text = "Operating System Version:"
        '
        'CreateLeagueTabPage
        '
        Me.CreateLeagueTabPage.Controls.Add(Me.CreateTeamGroupBox)
        Me.CreateLeagueTabPage.Controls.Add(Me.CreateLeagueGroupBox)
        Me.CreateLeagueTabPage.Location = New System.Drawing.Point(4, 22)
        Me.CreateLeagueTabPage.Name = "CreateLeagueTabPage"
        Me.CreateLeagueTabPage.Size = New System.Drawing.Size(673, 487)
        Me.CreateLeagueTabPage.TabIndex = 3
        Me.CreateLeagueTabPage.Text = "Create League"
        Me.CreateLeagueTabPage.UseVisualStyleBackColor = True
        '
        'CreateTeamGroupBox
        '
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamIDLabel)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamIDTextBox)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamAlignedClearButton)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamAlignedLabel)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamAlignedTextBox)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamAlignedBrowseButton)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamNewFileLabel)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamNewFileTextBox)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamNewFileButton)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamButton)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamOldFileLabel)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamOldFileTextBox)
        Me.CreateTeamGroupBox.Controls.Add(Me.CreateTeamOldFileButton)
        Me.CreateTeamGroupBox.Location = New System.Drawing.Point(25, 213)
        Me.CreateTeamGroupBox.Name = "CreateTeamGroupBox"
        Me.CreateTeamGroupBox.Size = New System.Drawing.Size(622, 220)
        Me.CreateTeamGroupBox.TabIndex = 19
        Me.CreateTeamGroupBox.TabStop = False
        Me.CreateTeamGroupBox.Text = "Create Team File"
        '
        'CreateTeamIDLabel
        '
        Me.CreateTeamIDLabel.AutoSize = True
        Me.CreateTeamIDLabel.Location = New System.Drawing.Point(25, 154)
        Me.CreateTeamIDLabel.Name = "CreateTeamIDLabel"
        Me.CreateTeamIDLabel.Size = New System.Drawing.Size(65, 13)
        Me.CreateTeamIDLabel.TabIndex = 29
        Me.CreateTeamIDLabel.Text = "Starting ID:"
        '
        'CreateTeamIDTextBox
        '
        Me.CreateTeamIDTextBox.Location = New System.Drawing.Point(28, 170)
        Me.CreateTeamIDTextBox.Name = "CreateTeamIDTextBox"
        Me.CreateTeamIDTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CreateTeamIDTextBox.TabIndex = 28
        '
        'CreateTeamAlignedClearButton
        '
        Me.CreateTeamAlignedClearButton.Location = New System.Drawing.Point(399, 124)
        Me.CreateTeamAlignedClearButton.Name = "CreateTeamAlignedClearButton"
        Me.CreateTeamAlignedClearButton.Size = New System.Drawing.Size(108, 23)
        Me.CreateTeamAlignedClearButton.TabIndex = 27
        Me.CreateTeamAlignedClearButton.Text = "Clear"
        Me.CreateTeamAlignedClearButton.UseVisualStyleBackColor = True
        '
        'CreateTeamAlignedLabel
        '
        Me.CreateTeamAlignedLabel.AutoSize = True
        Me.CreateTeamAlignedLabel.Location = New System.Drawing.Point(25, 110)
        Me.CreateTeamAlignedLabel.Name = "CreateTeamAlignedLabel"
        Me.CreateTeamAlignedLabel.Size = New System.Drawing.Size(100, 13)
        Me.CreateTeamAlignedLabel.TabIndex = 26
        Me.CreateTeamAlignedLabel.Text = "Aligned Team File:"
        '
        'CreateTeamAlignedTextBox
        '
        Me.CreateTeamAlignedTextBox.Location = New System.Drawing.Point(28, 126)
        Me.CreateTeamAlignedTextBox.Name = "CreateTeamAlignedTextBox"
        Me.CreateTeamAlignedTextBox.ReadOnly = True
        Me.CreateTeamAlignedTextBox.Size = New System.Drawing.Size(251, 22)
        Me.CreateTeamAlignedTextBox.TabIndex = 25
        '
        'CreateTeamAlignedBrowseButton
        '
        Me.CreateTeamAlignedBrowseButton.Location = New System.Drawing.Point(285, 124)
        Me.CreateTeamAlignedBrowseButton.Name = "CreateTeamAlignedBrowseButton"
        Me.CreateTeamAlignedBrowseButton.Size = New System.Drawing.Size(108, 23)
        Me.CreateTeamAlignedBrowseButton.TabIndex = 24
        Me.CreateTeamAlignedBrowseButton.Text = "Browse..."
        Me.CreateTeamAlignedBrowseButton.UseVisualStyleBackColor = True
        '
        'CreateTeamNewFileLabel
        '
        Me.CreateTeamNewFileLabel.AutoSize = True
        Me.CreateTeamNewFileLabel.Location = New System.Drawing.Point(25, 70)
        Me.CreateTeamNewFileLabel.Name = "CreateTeamNewFileLabel"
        Me.CreateTeamNewFileLabel.Size = New System.Drawing.Size(83, 13)
        Me.CreateTeamNewFileLabel.TabIndex = 23
        Me.CreateTeamNewFileLabel.Text = "New Team File:"
        '
        'CreateTeamNewFileTextBox
        '
        Me.CreateTeamNewFileTextBox.Location = New System.Drawing.Point(28, 86)
        Me.CreateTeamNewFileTextBox.Name = "CreateTeamNewFileTextBox"
        Me.CreateTeamNewFileTextBox.ReadOnly = True
        Me.CreateTeamNewFileTextBox.Size = New System.Drawing.Size(251, 22)
        Me.CreateTeamNewFileTextBox.TabIndex = 22
        '
        'CreateTeamNewFileButton
        '
        Me.CreateTeamNewFileButton.Location = New System.Drawing.Point(285, 84)
        Me.CreateTeamNewFileButton.Name = "CreateTeamNewFileButton"
        Me.CreateTeamNewFileButton.Size = New System.Drawing.Size(108, 23)
        Me.CreateTeamNewFileButton.TabIndex = 21
        Me.CreateTeamNewFileButton.Text = "Browse..."
        Me.CreateTeamNewFileButton.UseVisualStyleBackColor = True
        '
        'CreateTeamButton
        '
        Me.CreateTeamButton.Location = New System.Drawing.Point(285, 168)
        Me.CreateTeamButton.Name = "CreateTeamButton"
        Me.CreateTeamButton.Size = New System.Drawing.Size(108, 23)
        Me.CreateTeamButton.TabIndex = 14
        Me.CreateTeamButton.Text = "Create"
        Me.CreateTeamButton.UseVisualStyleBackColor = True
        '
        'CreateTeamOldFileLabel
        '
        Me.CreateTeamOldFileLabel.AutoSize = True
        Me.CreateTeamOldFileLabel.Location = New System.Drawing.Point(25, 30)
        Me.CreateTeamOldFileLabel.Name = "CreateTeamOldFileLabel"
        Me.CreateTeamOldFileLabel.Size = New System.Drawing.Size(112, 13)
        Me.CreateTeamOldFileLabel.TabIndex = 20
        Me.CreateTeamOldFileLabel.Text = "Last Year's Team File:"
        '
        'CreateTeamOldFileTextBox
        '
        Me.CreateTeamOldFileTextBox.Location = New System.Drawing.Point(28, 46)
        Me.CreateTeamOldFileTextBox.Name = "CreateTeamOldFileTextBox"
        Me.CreateTeamOldFileTextBox.ReadOnly = True
        Me.CreateTeamOldFileTextBox.Size = New System.Drawing.Size(251, 22)
        Me.CreateTeamOldFileTextBox.TabIndex = 18
        '
        'CreateTeamOldFileButton
        '
        Me.CreateTeamOldFileButton.Location = New System.Drawing.Point(285, 44)
        Me.CreateTeamOldFileButton.Name = "CreateTeamOldFileButton"
        Me.CreateTeamOldFileButton.Size = New System.Drawing.Size(108, 23)
        Me.CreateTeamOldFileButton.TabIndex = 16
        Me.CreateTeamOldFileButton.Text = "Browse..."
        Me.CreateTeamOldFileButton.UseVisualStyleBackColor = True
        '
        'CreateLeagueGroupBox
        '
        Me.CreateLeagueGroupBox.Controls.Add(Me.CreateLeagueButton)
        Me.CreateLeagueGroupBox.Controls.Add(Me.CreateLeagueDirectoryLabel)
        Me.CreateLeagueGroupBox.Controls.Add(Me.CreateLeagueDirectoryTextBox)
        Me.CreateLeagueGroupBox.Controls.Add(Me.CreateLeagueDirectoryButton)
        Me.CreateLeagueGroupBox.Location = New System.Drawing.Point(25, 53)
        Me.CreateLeagueGroupBox.Name = "CreateLeagueGroupBox"
        Me.CreateLeagueGroupBox.Size = New System.Drawing.Size(622, 154)
        Me.CreateLeagueGroupBox.TabIndex = 18
        Me.CreateLeagueGroupBox.TabStop = False
        Me.CreateLeagueGroupBox.Text = "Create League"
        '
        'CreateLeagueButton
        '
        Me.CreateLeagueButton.Location = New System.Drawing.Point(285, 92)
        Me.CreateLeagueButton.Name = "CreateLeagueButton"
        Me.CreateLeagueButton.Size = New System.Drawing.Size(108, 23)
        Me.CreateLeagueButton.TabIndex = 14
        Me.CreateLeagueButton.Text = "Create"
        Me.CreateLeagueButton.UseVisualStyleBackColor = True
        '
        'CreateLeagueDirectoryLabel
        '
        Me.CreateLeagueDirectoryLabel.AutoSize = True
        Me.CreateLeagueDirectoryLabel.Location = New System.Drawing.Point(25, 34)
        Me.CreateLeagueDirectoryLabel.Name = "CreateLeagueDirectoryLabel"
        Me.CreateLeagueDirectoryLabel.Size = New System.Drawing.Size(125, 13)
        Me.CreateLeagueDirectoryLabel.TabIndex = 20
        Me.CreateLeagueDirectoryLabel.Text = "Directory of Team Files:"
        '
        'CreateLeagueDirectoryTextBox
        '
        Me.CreateLeagueDirectoryTextBox.Location = New System.Drawing.Point(28, 50)
        Me.CreateLeagueDirectoryTextBox.Name = "CreateLeagueDirectoryTextBox"
        Me.CreateLeagueDirectoryTextBox.ReadOnly = True
        Me.CreateLeagueDirectoryTextBox.Size = New System.Drawing.Size(251, 22)
        Me.CreateLeagueDirectoryTextBox.TabIndex = 18
        '
        'CreateLeagueDirectoryButton
        '
        Me.CreateLeagueDirectoryButton.Location = New System.Drawing.Point(285, 48)
        Me.CreateLeagueDirectoryButton.Name = "CreateLeagueDirectoryButton"
        Me.CreateLeagueDirectoryButton.Size = New System.Drawing.Size(108, 23)
        Me.CreateLeagueDirectoryButton.TabIndex = 16
        Me.CreateLeagueDirectoryButton.Text = "Browse..."
        Me.CreateLeagueDirectoryButton.UseVisualStyleBackColor = True
        '
        'EditMatchTabPage
        '
        Me.EditMatchTabPage.Controls.Add(Me.GroupBox2)
        Me.EditMatchTabPage.Controls.Add(Me.MatchFileLabel)
        Me.EditMatchTabPage.Controls.Add(Me.MatchFileTextBox)
        Me.EditMatchTabPage.Controls.Add(Me.MatchFileButton)
        Me.EditMatchTabPage.Location = New System.Drawing.Point(4, 22)
        Me.EditMatchTabPage.Name = "EditMatchTabPage"
        Me.EditMatchTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.EditMatchTabPage.Size = New System.Drawing.Size(673, 487)
        Me.EditMatchTabPage.TabIndex = 5
        Me.EditMatchTabPage.Text = "Edit Match"
        Me.EditMatchTabPage.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(25, 77)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(622, 387)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Create League"
        '
        'MatchFileLabel
        '
        Me.MatchFileLabel.AutoSize = True
        Me.MatchFileLabel.Location = New System.Drawing.Point(50, 23)
        Me.MatchFileLabel.Name = "MatchFileLabel"
        Me.MatchFileLabel.Size = New System.Drawing.Size(63, 13)
        Me.MatchFileLabel.TabIndex = 28
        Me.MatchFileLabel.Text = "Match File:"
        '
        'MatchFileTextBox
        '
        Me.MatchFileTextBox.Location = New System.Drawing.Point(53, 39)
        Me.MatchFileTextBox.Name = "MatchFileTextBox"
        Me.MatchFileTextBox.ReadOnly = True
        Me.MatchFileTextBox.Size = New System.Drawing.Size(221, 22)
        Me.MatchFileTextBox.TabIndex = 27
        '
        'MatchFileButton
        '
        Me.MatchFileButton.Location = New System.Drawing.Point(283, 37)
        Me.MatchFileButton.Name = "MatchFileButton"
        Me.MatchFileButton.Size = New System.Drawing.Size(108, 23)
        Me.MatchFileButton.TabIndex = 26
        Me.MatchFileButton.Text = "Browse..."
        Me.MatchFileButton.UseVisualStyleBackColor = True
        '
        'LogViewerTabPage
        '
        Me.LogViewerTabPage.Controls.Add(Me.LogFileConvertButton)
        Me.LogViewerTabPage.Controls.Add(Me.GroupBox1)
        Me.LogViewerTabPage.Controls.Add(Me.LogFileLabel)
        Me.LogViewerTabPage.Controls.Add(Me.LogFileTextBox)
        Me.LogViewerTabPage.Controls.Add(Me.LogFileButton)
        Me.LogViewerTabPage.Location = New System.Drawing.Point(4, 22)
        Me.LogViewerTabPage.Name = "LogViewerTabPage"
        Me.LogViewerTabPage.Size = New System.Drawing.Size(673, 487)
        Me.LogViewerTabPage.TabIndex = 4
        Me.LogViewerTabPage.Text = "Log Viewer"
        Me.LogViewerTabPage.UseVisualStyleBackColor = True
        '
        'LogFileConvertButton
        '
        Me.LogFileConvertButton.Location = New System.Drawing.Point(397, 37)
        Me.LogFileConvertButton.Name = "LogFileConvertButton"
        Me.LogFileConvertButton.Size = New System.Drawing.Size(133, 23)
        Me.LogFileConvertButton.TabIndex = 7
        Me.LogFileConvertButton.Text = "Convert to Text File"
        Me.LogFileConvertButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LogMessageTextBox)
        Me.GroupBox1.Controls.Add(Me.LogMessageLabel)
        Me.GroupBox1.Controls.Add(Me.LogCodeTextBox)
        Me.GroupBox1.Controls.Add(Me.LogCodeLabel)
        Me.GroupBox1.Controls.Add(Me.LogTimeTextBox)
        Me.GroupBox1.Controls.Add(Me.LogTimeLabel)
        Me.GroupBox1.Controls.Add(Me.LogListView)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(622, 387)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Create League"
        '
        'LogMessageTextBox
        '
        Me.LogMessageTextBox.Location = New System.Drawing.Point(258, 139)
        Me.LogMessageTextBox.Multiline = True
        Me.LogMessageTextBox.Name = "LogMessageTextBox"
        Me.LogMessageTextBox.Size = New System.Drawing.Size(334, 221)
        Me.LogMessageTextBox.TabIndex = 6
        '
        'LogMessageLabel
        '
        Me.LogMessageLabel.AutoSize = True
        Me.LogMessageLabel.Location = New System.Drawing.Point(255, 122)
        Me.LogMessageLabel.Name = "LogMessageLabel"
        Me.LogMessageLabel.Size = New System.Drawing.Size(55, 13)
        Me.LogMessageLabel.TabIndex = 5
        Me.LogMessageLabel.Text = "Message:"
        '
        'LogCodeTextBox
        '
        Me.LogCodeTextBox.Location = New System.Drawing.Point(258, 98)
        Me.LogCodeTextBox.Name = "LogCodeTextBox"
        Me.LogCodeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LogCodeTextBox.TabIndex = 4
        '
        'LogCodeLabel
        '
        Me.LogCodeLabel.AutoSize = True
        Me.LogCodeLabel.Location = New System.Drawing.Point(255, 81)
        Me.LogCodeLabel.Name = "LogCodeLabel"
        Me.LogCodeLabel.Size = New System.Drawing.Size(37, 13)
        Me.LogCodeLabel.TabIndex = 3
        Me.LogCodeLabel.Text = "Code:"
        '
        'LogTimeTextBox
        '
        Me.LogTimeTextBox.Location = New System.Drawing.Point(258, 57)
        Me.LogTimeTextBox.Name = "LogTimeTextBox"
        Me.LogTimeTextBox.Size = New System.Drawing.Size(100, 22)
        Me.LogTimeTextBox.TabIndex = 2
        '
        'LogTimeLabel
        '
        Me.LogTimeLabel.AutoSize = True
        Me.LogTimeLabel.Location = New System.Drawing.Point(255, 40)
        Me.LogTimeLabel.Name = "LogTimeLabel"
        Me.LogTimeLabel.Size = New System.Drawing.Size(33, 13)
        Me.LogTimeLabel.TabIndex = 1
        Me.LogTimeLabel.Text = "Time:"
        '
        'LogListView
        '
        Me.LogListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LogCodeColumn, Me.LogTimeColumn})
        Me.LogListView.FullRowSelect = True
        Me.LogListView.Location = New System.Drawing.Point(28, 40)
        Me.LogListView.MultiSelect = False
        Me.LogListView.Name = "LogListView"
        Me.LogListView.Size = New System.Drawing.Size(221, 320)
        Me.LogListView.TabIndex = 0
        Me.LogListView.UseCompatibleStateImageBehavior = False
        Me.LogListView.View = System.Windows.Forms.View.Details
        '
        'LogCodeColumn
        '
        Me.LogCodeColumn.Text = "Code"
        Me.LogCodeColumn.Width = 70
        '
        'LogTimeColumn
        '
        Me.LogTimeColumn.Text = "Time"
        Me.LogTimeColumn.Width = 120
        '
        'LogFileLabel
        '
        Me.LogFileLabel.AutoSize = True
        Me.LogFileLabel.Location = New System.Drawing.Point(50, 23)
        Me.LogFileLabel.Name = "LogFileLabel"
        Me.LogFileLabel.Size = New System.Drawing.Size(50, 13)
        Me.LogFileLabel.TabIndex = 23
        Me.LogFileLabel.Text = "Log File:"
        '
        'LogFileTextBox
        '
        Me.LogFileTextBox.Location = New System.Drawing.Point(53, 39)
        Me.LogFileTextBox.Name = "LogFileTextBox"
        Me.LogFileTextBox.ReadOnly = True
        Me.LogFileTextBox.Size = New System.Drawing.Size(221, 22)
        Me.LogFileTextBox.TabIndex = 22
        '
        'LogFileButton
        '
        Me.LogFileButton.Location = New System.Drawing.Point(283, 37)
        Me.LogFileButton.Name = "LogFileButton"
        Me.LogFileButton.Size = New System.Drawing.Size(108, 23)
        Me.LogFileButton.TabIndex = 21
        Me.LogFileButton.Text = "Browse..."
        Me.LogFileButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(612, 531)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'LicenseUniqueIDTextBox
        '
        Me.LicenseUniqueIDTextBox.Location = New System.Drawing.Point(29, 39)
        Me.LicenseUniqueIDTextBox.Name = "LicenseUniqueIDTextBox"
        Me.LicenseUniqueIDTextBox.ReadOnly = True
        Me.LicenseUniqueIDTextBox.Size = New System.Drawing.Size(331, 22)
        Me.LicenseUniqueIDTextBox.TabIndex = 151
        Me.LicenseUniqueIDTextBox.TabStop = False
        '
        'LicenseUniqueIDLabel
        '
        Me.LicenseUniqueIDLabel.AutoSize = True
        Me.LicenseUniqueIDLabel.Location = New System.Drawing.Point(26, 24)
        Me.LicenseUniqueIDLabel.Name = "LicenseUniqueIDLabel"
        Me.LicenseUniqueIDLabel.Size = New System.Drawing.Size(62, 13)
        Me.LicenseUniqueIDLabel.TabIndex = 152
        Me.LicenseUniqueIDLabel.Text = "Unique ID:"
        '
        'AdminForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 564)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.MainTabControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdminForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AdminForm"
        Me.MainTabControl.ResumeLayout(False)
        Me.InformationTabPage.ResumeLayout(False)
        Me.LicenseGroupBox.ResumeLayout(False)
        Me.LicenseGroupBox.PerformLayout()
        Me.ApplicationSettingsGroupBox.ResumeLayout(False)
        Me.ApplicationSettingsGroupBox.PerformLayout()
        Me.SystemInformationGroupBox.ResumeLayout(False)
        Me.SystemInformationGroupBox.PerformLayout()
        Me.CreateLeagueTabPage.ResumeLayout(False)
        Me.CreateTeamGroupBox.ResumeLayout(False)
        Me.CreateTeamGroupBox.PerformLayout()
        Me.CreateLeagueGroupBox.ResumeLayout(False)
        Me.CreateLeagueGroupBox.PerformLayout()
        Me.EditMatchTabPage.ResumeLayout(False)
        Me.EditMatchTabPage.PerformLayout()
        Me.LogViewerTabPage.ResumeLayout(False)
        Me.LogViewerTabPage.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InformationTabPage As System.Windows.Forms.TabPage
    Private WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents SystemInformationGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AvailableRAMTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AvailableRAMLabel As System.Windows.Forms.Label
    Friend WithEvents PhysicalRAMTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PhysicalRAMLabel As System.Windows.Forms.Label
    Friend WithEvents DisplayResolutionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DisplayResolutionLabel As System.Windows.Forms.Label
    Friend WithEvents IPAddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IPAddressLabel As System.Windows.Forms.Label
    Friend WithEvents IsAdministratorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IsAdministratorLabel As System.Windows.Forms.Label
    Friend WithEvents SystemVersionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SystemVersionLabel As System.Windows.Forms.Label
    Friend WithEvents ApplicationSettingsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LeagueFileDirectoryLabel As System.Windows.Forms.Label
    Friend WithEvents LeagueFileDirectoryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LeagueFileDirectoryButton As System.Windows.Forms.Button
    Friend WithEvents MatchFileDirectoryLabel As System.Windows.Forms.Label
    Friend WithEvents DataFileDirectoryLabel As System.Windows.Forms.Label
    Friend WithEvents MatchFileDirectoryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataFileDirectoryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MatchFileDirectoryButton As System.Windows.Forms.Button
    Friend WithEvents CreateLeagueTabPage As System.Windows.Forms.TabPage
    Friend WithEvents CreateLeagueGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CreateLeagueButton As System.Windows.Forms.Button
    Friend WithEvents CreateLeagueDirectoryLabel As System.Windows.Forms.Label
    Friend WithEvents CreateLeagueDirectoryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CreateLeagueDirectoryButton As System.Windows.Forms.Button
    Friend WithEvents LogViewerTabPage As System.Windows.Forms.TabPage
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents RegionCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RegionCodeLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LogFileLabel As System.Windows.Forms.Label
    Friend WithEvents LogFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LogFileButton As System.Windows.Forms.Button
    Friend WithEvents LogMessageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LogMessageLabel As System.Windows.Forms.Label
    Friend WithEvents LogCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LogCodeLabel As System.Windows.Forms.Label
    Friend WithEvents LogTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LogTimeLabel As System.Windows.Forms.Label
    Friend WithEvents LogListView As System.Windows.Forms.ListView
    Friend WithEvents LogCodeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents LogTimeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents LogFileConvertButton As System.Windows.Forms.Button
    Friend WithEvents CreateTeamGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CreateTeamNewFileLabel As System.Windows.Forms.Label
    Friend WithEvents CreateTeamNewFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CreateTeamNewFileButton As System.Windows.Forms.Button
    Friend WithEvents CreateTeamButton As System.Windows.Forms.Button
    Friend WithEvents CreateTeamOldFileLabel As System.Windows.Forms.Label
    Friend WithEvents CreateTeamOldFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CreateTeamOldFileButton As System.Windows.Forms.Button
    Friend WithEvents CreateTeamAlignedClearButton As System.Windows.Forms.Button
    Friend WithEvents CreateTeamAlignedLabel As System.Windows.Forms.Label
    Friend WithEvents CreateTeamAlignedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CreateTeamAlignedBrowseButton As System.Windows.Forms.Button
    Friend WithEvents CreateTeamIDLabel As System.Windows.Forms.Label
    Friend WithEvents CreateTeamIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EditMatchTabPage As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MatchFileLabel As System.Windows.Forms.Label
    Friend WithEvents MatchFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MatchFileButton As System.Windows.Forms.Button
    Friend WithEvents LicenseGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LicenseClubNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LicenseClubNameLabel As System.Windows.Forms.Label
    Friend WithEvents LicenseInterchangeExpiresCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LicenseFootyStatExpiresCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LicenseFootyEditExpiresCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LicenseExpiryDateLabel As System.Windows.Forms.Label
    Friend WithEvents LicenseTrialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LicenseInterchangeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LicenseFootyStatComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LicenseFootyEditComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LicenseInterchangeLabel As System.Windows.Forms.Label
    Friend WithEvents LicenseFootyStatLabel As System.Windows.Forms.Label
    Friend WithEvents LicenseFootyEditLabel As System.Windows.Forms.Label
    Private WithEvents LicenseExpiryDateComboBox As System.Windows.Forms.DateTimePicker
    Friend WithEvents LicenseAdminCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LicenseSuperAdminCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LicenseUniqueIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LicenseUniqueIDLabel As System.Windows.Forms.Label
End Class

Namespace Interchange
Partial Class MatchForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'AwayGoalButton
        '
        Me.AwayGoalButton.Image = My.Resources.Resources.GoalsIcon
        Me.AwayGoalButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AwayGoalButton.Margin = New System.Windows.Forms.Padding(0)
        Me.AwayGoalButton.Name = "AwayGoalButton"
        Me.AwayGoalButton.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.AwayGoalButton.Size = New System.Drawing.Size(93, 29)
        Me.AwayGoalButton.Text = "Away Goal"
        Me.AwayGoalButton.Visible = False
        '
        'CurrentTimeLabel
        '
        Me.CurrentTimeLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CurrentTimeLabel.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentTimeLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.CurrentTimeLabel.Name = "CurrentTimeLabel"
        Me.CurrentTimeLabel.Size = New System.Drawing.Size(242, 29)
        Me.CurrentTimeLabel.Text = "Current Time: 00:00"
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.HomeTabPage)
        Me.MainTabControl.Controls.Add(Me.AwayTabPage)
        Me.MainTabControl.Controls.Add(Me.HomePositionTabPage)
        Me.MainTabControl.Controls.Add(Me.FieldTabPage)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.ItemSize = New System.Drawing.Size(175, 18)
        Me.MainTabControl.Location = New System.Drawing.Point(0, 55)
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Padding = New System.Drawing.Point(0, 0)
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(1008, 674)
        Me.MainTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MainTabControl.TabIndex = 2
        '
        'HomeTabPage
        '
        Me.HomeTabPage.Controls.Add(Me.HomeTableLayoutPanel1)
        Me.HomeTabPage.Location = New System.Drawing.Point(4, 22)
        Me.HomeTabPage.Name = "HomeTabPage"
        Me.HomeTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.HomeTabPage.Size = New System.Drawing.Size(1000, 648)
        Me.HomeTabPage.TabIndex = 1
        Me.HomeTabPage.Text = "Home"
        Me.HomeTabPage.UseVisualStyleBackColor = True
        '
        'HomeTableLayoutPanel1
        '
        Me.HomeTableLayoutPanel1.ColumnCount = 2
        Me.HomeTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.0!))
        Me.HomeTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.0!))
        Me.HomeTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.HomeTableLayoutPanel1.Controls.Add(Me.HomeTableLayoutPanel2, 0, 0)
        Me.HomeTableLayoutPanel1.Controls.Add(Me.HomeTableLayoutPanel3, 1, 0)
        Me.HomeTableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeTableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.HomeTableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.HomeTableLayoutPanel1.Name = "HomeTableLayoutPanel1"
        Me.HomeTableLayoutPanel1.RowCount = 1
        Me.HomeTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.HomeTableLayoutPanel1.Size = New System.Drawing.Size(994, 642)
        Me.HomeTableLayoutPanel1.TabIndex = 5
        '
        'HomeTableLayoutPanel2
        '
        Me.HomeTableLayoutPanel2.ColumnCount = 1
        Me.HomeTableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.HomeTableLayoutPanel2.Controls.Add(Me.HomeRotationsListView, 0, 1)
        Me.HomeTableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeTableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.HomeTableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.HomeTableLayoutPanel2.Name = "HomeTableLayoutPanel2"
        Me.HomeTableLayoutPanel2.RowCount = 2
        Me.HomeTableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 77.0!))
        Me.HomeTableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.HomeTableLayoutPanel2.Size = New System.Drawing.Size(437, 642)
        Me.HomeTableLayoutPanel2.TabIndex = 0
        '
        'HomeTableLayoutPanel3
        '
        Me.HomeTableLayoutPanel3.ColumnCount = 2
        Me.HomeTableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.HomeTableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.HomeTableLayoutPanel3.Controls.Add(Me.HomePlayerPanel, 1, 0)
        Me.HomeTableLayoutPanel3.Controls.Add(Me.HomeSplitContainer1, 0, 0)
        Me.HomeTableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeTableLayoutPanel3.Location = New System.Drawing.Point(437, 0)
        Me.HomeTableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.HomeTableLayoutPanel3.Name = "HomeTableLayoutPanel3"
        Me.HomeTableLayoutPanel3.RowCount = 1
        Me.HomeTableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.HomeTableLayoutPanel3.Size = New System.Drawing.Size(557, 642)
        Me.HomeTableLayoutPanel3.TabIndex = 5
        '
        'HomePlayerPanel
        '
        Me.HomePlayerPanel.AutoScroll = True
        Me.HomePlayerPanel.AutoScrollMinSize = New System.Drawing.Size(160, 484)
        Me.HomePlayerPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.HomePlayerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelAlertEnabledCheckBox)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelBenchDownButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelBenchUpButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelAlertDownButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelAlertUpButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelWarningDownButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelWarningUpButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelStatusHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelStatusComboBox)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelRotationGroupHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelRotationGroupComboBox)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelOptionsHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelCloseButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelRotationsLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelRotationsHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelMatchLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelQuarterLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelCurrentLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelTimeHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelMatchHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelQuarterHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelCurrentHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelWarningTextBox)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelApplyPlayerButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelAlertHeadingLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelReportButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelApplyQuarterButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelApplyButton)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelBenchLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelAlertLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelWarningLabel)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelBenchTextBox)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelAlertTextBox)
        Me.HomePlayerPanel.Controls.Add(Me.HomePlayerPanelNameLabel)
        Me.HomePlayerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomePlayerPanel.Location = New System.Drawing.Point(365, 0)
        Me.HomePlayerPanel.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.HomePlayerPanel.Name = "HomePlayerPanel"
        Me.HomePlayerPanel.Size = New System.Drawing.Size(192, 642)
        Me.HomePlayerPanel.TabIndex = 19
        '
        'HomePlayerPanelAlertEnabledCheckBox
        '
        Me.HomePlayerPanelAlertEnabledCheckBox.AutoSize = True
        Me.HomePlayerPanelAlertEnabledCheckBox.Location = New System.Drawing.Point(72, 303)
        Me.HomePlayerPanelAlertEnabledCheckBox.Name = "HomePlayerPanelAlertEnabledCheckBox"
        Me.HomePlayerPanelAlertEnabledCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.HomePlayerPanelAlertEnabledCheckBox.TabIndex = 353
        Me.HomePlayerPanelAlertEnabledCheckBox.Text = "Enabled"
        Me.HomePlayerPanelAlertEnabledCheckBox.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelBenchDownButton
        '
        Me.HomePlayerPanelBenchDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelBenchDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelBenchDownButton.Location = New System.Drawing.Point(154, 375)
        Me.HomePlayerPanelBenchDownButton.Name = "HomePlayerPanelBenchDownButton"
        Me.HomePlayerPanelBenchDownButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePlayerPanelBenchDownButton.TabIndex = 351
        Me.HomePlayerPanelBenchDownButton.Text = "-"
        Me.HomePlayerPanelBenchDownButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelBenchUpButton
        '
        Me.HomePlayerPanelBenchUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelBenchUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelBenchUpButton.Location = New System.Drawing.Point(134, 375)
        Me.HomePlayerPanelBenchUpButton.Name = "HomePlayerPanelBenchUpButton"
        Me.HomePlayerPanelBenchUpButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePlayerPanelBenchUpButton.TabIndex = 350
        Me.HomePlayerPanelBenchUpButton.Text = "+"
        Me.HomePlayerPanelBenchUpButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelAlertDownButton
        '
        Me.HomePlayerPanelAlertDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelAlertDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelAlertDownButton.Location = New System.Drawing.Point(154, 349)
        Me.HomePlayerPanelAlertDownButton.Name = "HomePlayerPanelAlertDownButton"
        Me.HomePlayerPanelAlertDownButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePlayerPanelAlertDownButton.TabIndex = 349
        Me.HomePlayerPanelAlertDownButton.Text = "-"
        Me.HomePlayerPanelAlertDownButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelAlertUpButton
        '
        Me.HomePlayerPanelAlertUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelAlertUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelAlertUpButton.Location = New System.Drawing.Point(134, 349)
        Me.HomePlayerPanelAlertUpButton.Name = "HomePlayerPanelAlertUpButton"
        Me.HomePlayerPanelAlertUpButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePlayerPanelAlertUpButton.TabIndex = 348
        Me.HomePlayerPanelAlertUpButton.Text = "+"
        Me.HomePlayerPanelAlertUpButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelWarningDownButton
        '
        Me.HomePlayerPanelWarningDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelWarningDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelWarningDownButton.Location = New System.Drawing.Point(154, 323)
        Me.HomePlayerPanelWarningDownButton.Name = "HomePlayerPanelWarningDownButton"
        Me.HomePlayerPanelWarningDownButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePlayerPanelWarningDownButton.TabIndex = 347
        Me.HomePlayerPanelWarningDownButton.Text = "-"
        Me.HomePlayerPanelWarningDownButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelWarningUpButton
        '
        Me.HomePlayerPanelWarningUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelWarningUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelWarningUpButton.Location = New System.Drawing.Point(134, 323)
        Me.HomePlayerPanelWarningUpButton.Name = "HomePlayerPanelWarningUpButton"
        Me.HomePlayerPanelWarningUpButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePlayerPanelWarningUpButton.TabIndex = 346
        Me.HomePlayerPanelWarningUpButton.Text = "+"
        Me.HomePlayerPanelWarningUpButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelStatusHeadingLabel
        '
        Me.HomePlayerPanelStatusHeadingLabel.AutoSize = True
        Me.HomePlayerPanelStatusHeadingLabel.Location = New System.Drawing.Point(15, 211)
        Me.HomePlayerPanelStatusHeadingLabel.Name = "HomePlayerPanelStatusHeadingLabel"
        Me.HomePlayerPanelStatusHeadingLabel.Size = New System.Drawing.Size(42, 13)
        Me.HomePlayerPanelStatusHeadingLabel.TabIndex = 345
        Me.HomePlayerPanelStatusHeadingLabel.Text = "Status:"
        '
        'HomePlayerPanelStatusComboBox
        '
        Me.HomePlayerPanelStatusComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelStatusComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HomePlayerPanelStatusComboBox.FormattingEnabled = True
        Me.HomePlayerPanelStatusComboBox.Items.AddRange(New Object() {"Normal", "Assessing", "Injured", "Iced / Limit Reached"})
        Me.HomePlayerPanelStatusComboBox.Location = New System.Drawing.Point(18, 227)
        Me.HomePlayerPanelStatusComboBox.Name = "HomePlayerPanelStatusComboBox"
        Me.HomePlayerPanelStatusComboBox.Size = New System.Drawing.Size(157, 21)
        Me.HomePlayerPanelStatusComboBox.TabIndex = 344
        '
        'HomePlayerPanelRotationGroupHeadingLabel
        '
        Me.HomePlayerPanelRotationGroupHeadingLabel.AutoSize = True
        Me.HomePlayerPanelRotationGroupHeadingLabel.Location = New System.Drawing.Point(15, 251)
        Me.HomePlayerPanelRotationGroupHeadingLabel.Name = "HomePlayerPanelRotationGroupHeadingLabel"
        Me.HomePlayerPanelRotationGroupHeadingLabel.Size = New System.Drawing.Size(91, 13)
        Me.HomePlayerPanelRotationGroupHeadingLabel.TabIndex = 341
        Me.HomePlayerPanelRotationGroupHeadingLabel.Text = "Rotation Group:"
        '
        'HomePlayerPanelRotationGroupComboBox
        '
        Me.HomePlayerPanelRotationGroupComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelRotationGroupComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HomePlayerPanelRotationGroupComboBox.FormattingEnabled = True
        Me.HomePlayerPanelRotationGroupComboBox.Items.AddRange(New Object() {"None", "Blue", "Green", "Orange", "Pink", "Purple", "Red", "Yellow"})
        Me.HomePlayerPanelRotationGroupComboBox.Location = New System.Drawing.Point(18, 267)
        Me.HomePlayerPanelRotationGroupComboBox.Name = "HomePlayerPanelRotationGroupComboBox"
        Me.HomePlayerPanelRotationGroupComboBox.Size = New System.Drawing.Size(157, 21)
        Me.HomePlayerPanelRotationGroupComboBox.TabIndex = 340
        '
        'HomePlayerPanelOptionsHeadingLabel
        '
        Me.HomePlayerPanelOptionsHeadingLabel.AutoSize = True
        Me.HomePlayerPanelOptionsHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelOptionsHeadingLabel.Location = New System.Drawing.Point(4, 188)
        Me.HomePlayerPanelOptionsHeadingLabel.Name = "HomePlayerPanelOptionsHeadingLabel"
        Me.HomePlayerPanelOptionsHeadingLabel.Size = New System.Drawing.Size(53, 13)
        Me.HomePlayerPanelOptionsHeadingLabel.TabIndex = 339
        Me.HomePlayerPanelOptionsHeadingLabel.Text = "Options:"
        '
        'HomePlayerPanelCloseButton
        '
        Me.HomePlayerPanelCloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelCloseButton.Image = My.Resources.Resources.DeleteIcon
        Me.HomePlayerPanelCloseButton.Location = New System.Drawing.Point(168, 5)
        Me.HomePlayerPanelCloseButton.Name = "HomePlayerPanelCloseButton"
        Me.HomePlayerPanelCloseButton.Size = New System.Drawing.Size(20, 20)
        Me.HomePlayerPanelCloseButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.HomePlayerPanelCloseButton.TabIndex = 338
        Me.HomePlayerPanelCloseButton.TabStop = False
        '
        'HomePlayerPanelRotationsLabel
        '
        Me.HomePlayerPanelRotationsLabel.AutoSize = True
        Me.HomePlayerPanelRotationsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelRotationsLabel.Location = New System.Drawing.Point(69, 158)
        Me.HomePlayerPanelRotationsLabel.Name = "HomePlayerPanelRotationsLabel"
        Me.HomePlayerPanelRotationsLabel.Size = New System.Drawing.Size(15, 17)
        Me.HomePlayerPanelRotationsLabel.TabIndex = 337
        Me.HomePlayerPanelRotationsLabel.Text = "0"
        '
        'HomePlayerPanelRotationsHeadingLabel
        '
        Me.HomePlayerPanelRotationsHeadingLabel.AutoSize = True
        Me.HomePlayerPanelRotationsHeadingLabel.Location = New System.Drawing.Point(8, 161)
        Me.HomePlayerPanelRotationsHeadingLabel.Name = "HomePlayerPanelRotationsHeadingLabel"
        Me.HomePlayerPanelRotationsHeadingLabel.Size = New System.Drawing.Size(60, 13)
        Me.HomePlayerPanelRotationsHeadingLabel.TabIndex = 336
        Me.HomePlayerPanelRotationsHeadingLabel.Text = "Rotations:"
        '
        'HomePlayerPanelMatchLabel
        '
        Me.HomePlayerPanelMatchLabel.AutoSize = True
        Me.HomePlayerPanelMatchLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelMatchLabel.Location = New System.Drawing.Point(69, 135)
        Me.HomePlayerPanelMatchLabel.Name = "HomePlayerPanelMatchLabel"
        Me.HomePlayerPanelMatchLabel.Size = New System.Drawing.Size(39, 17)
        Me.HomePlayerPanelMatchLabel.TabIndex = 335
        Me.HomePlayerPanelMatchLabel.Text = "00:00"
        '
        'HomePlayerPanelQuarterLabel
        '
        Me.HomePlayerPanelQuarterLabel.AutoSize = True
        Me.HomePlayerPanelQuarterLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelQuarterLabel.Location = New System.Drawing.Point(68, 112)
        Me.HomePlayerPanelQuarterLabel.Name = "HomePlayerPanelQuarterLabel"
        Me.HomePlayerPanelQuarterLabel.Size = New System.Drawing.Size(39, 17)
        Me.HomePlayerPanelQuarterLabel.TabIndex = 334
        Me.HomePlayerPanelQuarterLabel.Text = "00:00"
        '
        'HomePlayerPanelCurrentLabel
        '
        Me.HomePlayerPanelCurrentLabel.AutoSize = True
        Me.HomePlayerPanelCurrentLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelCurrentLabel.Location = New System.Drawing.Point(69, 89)
        Me.HomePlayerPanelCurrentLabel.Name = "HomePlayerPanelCurrentLabel"
        Me.HomePlayerPanelCurrentLabel.Size = New System.Drawing.Size(39, 17)
        Me.HomePlayerPanelCurrentLabel.TabIndex = 333
        Me.HomePlayerPanelCurrentLabel.Text = "00:00"
        '
        'HomePlayerPanelTimeHeadingLabel
        '
        Me.HomePlayerPanelTimeHeadingLabel.AutoSize = True
        Me.HomePlayerPanelTimeHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelTimeHeadingLabel.Location = New System.Drawing.Point(4, 69)
        Me.HomePlayerPanelTimeHeadingLabel.Name = "HomePlayerPanelTimeHeadingLabel"
        Me.HomePlayerPanelTimeHeadingLabel.Size = New System.Drawing.Size(99, 13)
        Me.HomePlayerPanelTimeHeadingLabel.TabIndex = 332
        Me.HomePlayerPanelTimeHeadingLabel.Text = "Time/Rotations:"
        '
        'HomePlayerPanelMatchHeadingLabel
        '
        Me.HomePlayerPanelMatchHeadingLabel.AutoSize = True
        Me.HomePlayerPanelMatchHeadingLabel.Location = New System.Drawing.Point(26, 138)
        Me.HomePlayerPanelMatchHeadingLabel.Name = "HomePlayerPanelMatchHeadingLabel"
        Me.HomePlayerPanelMatchHeadingLabel.Size = New System.Drawing.Size(42, 13)
        Me.HomePlayerPanelMatchHeadingLabel.TabIndex = 331
        Me.HomePlayerPanelMatchHeadingLabel.Text = "Match:"
        '
        'HomePlayerPanelQuarterHeadingLabel
        '
        Me.HomePlayerPanelQuarterHeadingLabel.AutoSize = True
        Me.HomePlayerPanelQuarterHeadingLabel.Location = New System.Drawing.Point(19, 115)
        Me.HomePlayerPanelQuarterHeadingLabel.Name = "HomePlayerPanelQuarterHeadingLabel"
        Me.HomePlayerPanelQuarterHeadingLabel.Size = New System.Drawing.Size(49, 13)
        Me.HomePlayerPanelQuarterHeadingLabel.TabIndex = 330
        Me.HomePlayerPanelQuarterHeadingLabel.Text = "Quarter:"
        '
        'HomePlayerPanelCurrentHeadingLabel
        '
        Me.HomePlayerPanelCurrentHeadingLabel.AutoSize = True
        Me.HomePlayerPanelCurrentHeadingLabel.Location = New System.Drawing.Point(19, 92)
        Me.HomePlayerPanelCurrentHeadingLabel.Name = "HomePlayerPanelCurrentHeadingLabel"
        Me.HomePlayerPanelCurrentHeadingLabel.Size = New System.Drawing.Size(49, 13)
        Me.HomePlayerPanelCurrentHeadingLabel.TabIndex = 329
        Me.HomePlayerPanelCurrentHeadingLabel.Text = "Current:"
        '
        'HomePlayerPanelWarningTextBox
        '
        Me.HomePlayerPanelWarningTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelWarningTextBox.Location = New System.Drawing.Point(72, 324)
        Me.HomePlayerPanelWarningTextBox.Mask = "00:00"
        Me.HomePlayerPanelWarningTextBox.Name = "HomePlayerPanelWarningTextBox"
        Me.HomePlayerPanelWarningTextBox.Size = New System.Drawing.Size(61, 22)
        Me.HomePlayerPanelWarningTextBox.TabIndex = 326
        '
        'HomePlayerPanelApplyPlayerButton
        '
        Me.HomePlayerPanelApplyPlayerButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelApplyPlayerButton.Location = New System.Drawing.Point(18, 462)
        Me.HomePlayerPanelApplyPlayerButton.Name = "HomePlayerPanelApplyPlayerButton"
        Me.HomePlayerPanelApplyPlayerButton.Size = New System.Drawing.Size(157, 23)
        Me.HomePlayerPanelApplyPlayerButton.TabIndex = 325
        Me.HomePlayerPanelApplyPlayerButton.Text = "Apply For All Players"
        Me.HomePlayerPanelApplyPlayerButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelAlertHeadingLabel
        '
        Me.HomePlayerPanelAlertHeadingLabel.AutoSize = True
        Me.HomePlayerPanelAlertHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelAlertHeadingLabel.Location = New System.Drawing.Point(4, 304)
        Me.HomePlayerPanelAlertHeadingLabel.Name = "HomePlayerPanelAlertHeadingLabel"
        Me.HomePlayerPanelAlertHeadingLabel.Size = New System.Drawing.Size(44, 13)
        Me.HomePlayerPanelAlertHeadingLabel.TabIndex = 324
        Me.HomePlayerPanelAlertHeadingLabel.Text = "Alerts:"
        '
        'HomePlayerPanelReportButton
        '
        Me.HomePlayerPanelReportButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelReportButton.Location = New System.Drawing.Point(18, 35)
        Me.HomePlayerPanelReportButton.Name = "HomePlayerPanelReportButton"
        Me.HomePlayerPanelReportButton.Size = New System.Drawing.Size(157, 23)
        Me.HomePlayerPanelReportButton.TabIndex = 323
        Me.HomePlayerPanelReportButton.Text = "View Match Report"
        Me.HomePlayerPanelReportButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelApplyQuarterButton
        '
        Me.HomePlayerPanelApplyQuarterButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelApplyQuarterButton.Location = New System.Drawing.Point(18, 437)
        Me.HomePlayerPanelApplyQuarterButton.Name = "HomePlayerPanelApplyQuarterButton"
        Me.HomePlayerPanelApplyQuarterButton.Size = New System.Drawing.Size(157, 23)
        Me.HomePlayerPanelApplyQuarterButton.TabIndex = 322
        Me.HomePlayerPanelApplyQuarterButton.Text = "Apply For All Quarters"
        Me.HomePlayerPanelApplyQuarterButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelApplyButton
        '
        Me.HomePlayerPanelApplyButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelApplyButton.Location = New System.Drawing.Point(18, 412)
        Me.HomePlayerPanelApplyButton.Name = "HomePlayerPanelApplyButton"
        Me.HomePlayerPanelApplyButton.Size = New System.Drawing.Size(157, 23)
        Me.HomePlayerPanelApplyButton.TabIndex = 321
        Me.HomePlayerPanelApplyButton.Text = "Apply"
        Me.HomePlayerPanelApplyButton.UseVisualStyleBackColor = True
        '
        'HomePlayerPanelBenchLabel
        '
        Me.HomePlayerPanelBenchLabel.AutoSize = True
        Me.HomePlayerPanelBenchLabel.Location = New System.Drawing.Point(26, 379)
        Me.HomePlayerPanelBenchLabel.Name = "HomePlayerPanelBenchLabel"
        Me.HomePlayerPanelBenchLabel.Size = New System.Drawing.Size(42, 13)
        Me.HomePlayerPanelBenchLabel.TabIndex = 320
        Me.HomePlayerPanelBenchLabel.Text = "Bench:"
        '
        'HomePlayerPanelAlertLabel
        '
        Me.HomePlayerPanelAlertLabel.AutoSize = True
        Me.HomePlayerPanelAlertLabel.Location = New System.Drawing.Point(34, 353)
        Me.HomePlayerPanelAlertLabel.Name = "HomePlayerPanelAlertLabel"
        Me.HomePlayerPanelAlertLabel.Size = New System.Drawing.Size(34, 13)
        Me.HomePlayerPanelAlertLabel.TabIndex = 319
        Me.HomePlayerPanelAlertLabel.Text = "Alert:"
        '
        'HomePlayerPanelWarningLabel
        '
        Me.HomePlayerPanelWarningLabel.AutoSize = True
        Me.HomePlayerPanelWarningLabel.Location = New System.Drawing.Point(13, 327)
        Me.HomePlayerPanelWarningLabel.Name = "HomePlayerPanelWarningLabel"
        Me.HomePlayerPanelWarningLabel.Size = New System.Drawing.Size(55, 13)
        Me.HomePlayerPanelWarningLabel.TabIndex = 318
        Me.HomePlayerPanelWarningLabel.Text = "Warning:"
        '
        'HomePlayerPanelBenchTextBox
        '
        Me.HomePlayerPanelBenchTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelBenchTextBox.Location = New System.Drawing.Point(72, 376)
        Me.HomePlayerPanelBenchTextBox.Mask = "00:00"
        Me.HomePlayerPanelBenchTextBox.Name = "HomePlayerPanelBenchTextBox"
        Me.HomePlayerPanelBenchTextBox.Size = New System.Drawing.Size(61, 22)
        Me.HomePlayerPanelBenchTextBox.TabIndex = 316
        '
        'HomePlayerPanelAlertTextBox
        '
        Me.HomePlayerPanelAlertTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePlayerPanelAlertTextBox.Location = New System.Drawing.Point(72, 350)
        Me.HomePlayerPanelAlertTextBox.Mask = "00:00"
        Me.HomePlayerPanelAlertTextBox.Name = "HomePlayerPanelAlertTextBox"
        Me.HomePlayerPanelAlertTextBox.Size = New System.Drawing.Size(61, 22)
        Me.HomePlayerPanelAlertTextBox.TabIndex = 315
        '
        'HomePlayerPanelNameLabel
        '
        Me.HomePlayerPanelNameLabel.AutoEllipsis = True
        Me.HomePlayerPanelNameLabel.AutoSize = True
        Me.HomePlayerPanelNameLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePlayerPanelNameLabel.Location = New System.Drawing.Point(4, 6)
        Me.HomePlayerPanelNameLabel.Name = "HomePlayerPanelNameLabel"
        Me.HomePlayerPanelNameLabel.Size = New System.Drawing.Size(61, 19)
        Me.HomePlayerPanelNameLabel.TabIndex = 0
        Me.HomePlayerPanelNameLabel.Text = "Player"
        '
        'HomeSplitContainer1
        '
        Me.HomeSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeSplitContainer1.Location = New System.Drawing.Point(3, 0)
        Me.HomeSplitContainer1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.HomeSplitContainer1.Name = "HomeSplitContainer1"
        Me.HomeSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'HomeSplitContainer1.Panel1
        '
        Me.HomeSplitContainer1.Panel1.Controls.Add(Me.HomeBenchListView)
        '
        'HomeSplitContainer1.Panel2
        '
        Me.HomeSplitContainer1.Panel2.Controls.Add(Me.HomeSplitContainer2)
        Me.HomeSplitContainer1.Size = New System.Drawing.Size(359, 642)
        Me.HomeSplitContainer1.SplitterDistance = 127
        Me.HomeSplitContainer1.TabIndex = 5
        '
        'HomeSplitContainer2
        '
        Me.HomeSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.HomeSplitContainer2.Name = "HomeSplitContainer2"
        Me.HomeSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'HomeSplitContainer2.Panel1
        '
        Me.HomeSplitContainer2.Panel1.Controls.Add(Me.HomeFieldListView)
        '
        'HomeSplitContainer2.Panel2
        '
        Me.HomeSplitContainer2.Panel2.Controls.Add(Me.HomeMonitorListView)
        Me.HomeSplitContainer2.Panel2Collapsed = True
        Me.HomeSplitContainer2.Panel2MinSize = 0
        Me.HomeSplitContainer2.Size = New System.Drawing.Size(359, 511)
        Me.HomeSplitContainer2.SplitterDistance = 423
        Me.HomeSplitContainer2.TabIndex = 0
        '
        'AwayTabPage
        '
        Me.AwayTabPage.Controls.Add(Me.AwayTableLayoutPanel1)
        Me.AwayTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AwayTabPage.Name = "AwayTabPage"
        Me.AwayTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AwayTabPage.Size = New System.Drawing.Size(1000, 648)
        Me.AwayTabPage.TabIndex = 3
        Me.AwayTabPage.Text = "Away"
        Me.AwayTabPage.UseVisualStyleBackColor = True
        '
        'AwayTableLayoutPanel1
        '
        Me.AwayTableLayoutPanel1.ColumnCount = 2
        Me.AwayTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.5!))
        Me.AwayTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.5!))
        Me.AwayTableLayoutPanel1.Controls.Add(Me.AwaySplitContainer1, 1, 0)
        Me.AwayTableLayoutPanel1.Controls.Add(Me.AwayTableLayoutPanel2, 0, 0)
        Me.AwayTableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayTableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.AwayTableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.AwayTableLayoutPanel1.Name = "AwayTableLayoutPanel1"
        Me.AwayTableLayoutPanel1.RowCount = 1
        Me.AwayTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.AwayTableLayoutPanel1.Size = New System.Drawing.Size(994, 642)
        Me.AwayTableLayoutPanel1.TabIndex = 6
        '
        'AwaySplitContainer1
        '
        Me.AwaySplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwaySplitContainer1.Location = New System.Drawing.Point(445, 0)
        Me.AwaySplitContainer1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.AwaySplitContainer1.Name = "AwaySplitContainer1"
        Me.AwaySplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'AwaySplitContainer1.Panel1
        '
        Me.AwaySplitContainer1.Panel1.Controls.Add(Me.AwayBenchListView)
        '
        'AwaySplitContainer1.Panel2
        '
        Me.AwaySplitContainer1.Panel2.Controls.Add(Me.AwaySplitContainer2)
        Me.AwaySplitContainer1.Size = New System.Drawing.Size(549, 642)
        Me.AwaySplitContainer1.SplitterDistance = 127
        Me.AwaySplitContainer1.TabIndex = 4
        '
        'AwaySplitContainer2
        '
        Me.AwaySplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwaySplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.AwaySplitContainer2.Name = "AwaySplitContainer2"
        Me.AwaySplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'AwaySplitContainer2.Panel1
        '
        Me.AwaySplitContainer2.Panel1.Controls.Add(Me.AwayFieldListView)
        '
        'AwaySplitContainer2.Panel2
        '
        Me.AwaySplitContainer2.Panel2.Controls.Add(Me.AwayMonitorListView)
        Me.AwaySplitContainer2.Panel2Collapsed = True
        Me.AwaySplitContainer2.Panel2MinSize = 0
        Me.AwaySplitContainer2.Size = New System.Drawing.Size(549, 511)
        Me.AwaySplitContainer2.SplitterDistance = 423
        Me.AwaySplitContainer2.TabIndex = 0
        '
        'AwayTableLayoutPanel2
        '
        Me.AwayTableLayoutPanel2.ColumnCount = 1
        Me.AwayTableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.AwayTableLayoutPanel2.Controls.Add(Me.AwayRotationsListView, 0, 1)
        Me.AwayTableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayTableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.AwayTableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.AwayTableLayoutPanel2.Name = "AwayTableLayoutPanel2"
        Me.AwayTableLayoutPanel2.RowCount = 2
        Me.AwayTableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 77.0!))
        Me.AwayTableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.AwayTableLayoutPanel2.Size = New System.Drawing.Size(442, 642)
        Me.AwayTableLayoutPanel2.TabIndex = 0
        '
        'HomePositionTabPage
        '
        Me.HomePositionTabPage.Controls.Add(Me.HomePositionLayoutPanel)
        Me.HomePositionTabPage.Location = New System.Drawing.Point(4, 22)
        Me.HomePositionTabPage.Name = "HomePositionTabPage"
        Me.HomePositionTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.HomePositionTabPage.Size = New System.Drawing.Size(1000, 648)
        Me.HomePositionTabPage.TabIndex = 4
        Me.HomePositionTabPage.Text = "Position View"
        Me.HomePositionTabPage.UseVisualStyleBackColor = True
        '
        'HomePositionLayoutPanel
        '
        Me.HomePositionLayoutPanel.ColumnCount = 4
        Me.HomePositionLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.87!))
        Me.HomePositionLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.87!))
        Me.HomePositionLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.87!))
        Me.HomePositionLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.39!))
        Me.HomePositionLayoutPanel.Controls.Add(Me.HomePositionForwardLinkLabel, 2, 0)
        Me.HomePositionLayoutPanel.Controls.Add(Me.HomePositionBackLinkLabel, 1, 0)
        Me.HomePositionLayoutPanel.Controls.Add(Me.HomePositionPanel, 3, 0)
        Me.HomePositionLayoutPanel.Controls.Add(Me.HomePositionMidfieldLinkLabel, 0, 0)
        Me.HomePositionLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomePositionLayoutPanel.Location = New System.Drawing.Point(3, 3)
        Me.HomePositionLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.HomePositionLayoutPanel.Name = "HomePositionLayoutPanel"
        Me.HomePositionLayoutPanel.RowCount = 1
        Me.HomePositionLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.HomePositionLayoutPanel.Size = New System.Drawing.Size(994, 642)
        Me.HomePositionLayoutPanel.TabIndex = 0
        '
        'HomePositionForwardLinkLabel
        '
        Me.HomePositionForwardLinkLabel.AutoSize = True
        Me.HomePositionForwardLinkLabel.DisabledLinkColor = System.Drawing.Color.Black
        Me.HomePositionForwardLinkLabel.Enabled = False
        Me.HomePositionForwardLinkLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionForwardLinkLabel.Location = New System.Drawing.Point(537, 0)
        Me.HomePositionForwardLinkLabel.Name = "HomePositionForwardLinkLabel"
        Me.HomePositionForwardLinkLabel.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.HomePositionForwardLinkLabel.Size = New System.Drawing.Size(96, 31)
        Me.HomePositionForwardLinkLabel.TabIndex = 6
        Me.HomePositionForwardLinkLabel.TabStop = True
        Me.HomePositionForwardLinkLabel.Tag = "Forward"
        Me.HomePositionForwardLinkLabel.Text = "Forwards"
        '
        'HomePositionBackLinkLabel
        '
        Me.HomePositionBackLinkLabel.AutoSize = True
        Me.HomePositionBackLinkLabel.DisabledLinkColor = System.Drawing.Color.Black
        Me.HomePositionBackLinkLabel.Enabled = False
        Me.HomePositionBackLinkLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionBackLinkLabel.Location = New System.Drawing.Point(270, 0)
        Me.HomePositionBackLinkLabel.Name = "HomePositionBackLinkLabel"
        Me.HomePositionBackLinkLabel.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.HomePositionBackLinkLabel.Size = New System.Drawing.Size(62, 31)
        Me.HomePositionBackLinkLabel.TabIndex = 5
        Me.HomePositionBackLinkLabel.TabStop = True
        Me.HomePositionBackLinkLabel.Tag = "Back"
        Me.HomePositionBackLinkLabel.Text = "Backs"
        '
        'HomePositionPanel
        '
        Me.HomePositionPanel.Controls.Add(Me.HomePositionPlayerPanel)
        Me.HomePositionPanel.Controls.Add(Me.HomePositionDetailsPanel)
        Me.HomePositionPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomePositionPanel.Location = New System.Drawing.Point(801, 0)
        Me.HomePositionPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.HomePositionPanel.Name = "HomePositionPanel"
        Me.HomePositionPanel.Size = New System.Drawing.Size(193, 643)
        Me.HomePositionPanel.TabIndex = 3
        '
        'HomePositionPlayerPanel
        '
        Me.HomePositionPlayerPanel.AutoScroll = True
        Me.HomePositionPlayerPanel.AutoScrollMinSize = New System.Drawing.Size(160, 484)
        Me.HomePositionPlayerPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.HomePositionPlayerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelAlertEnabledCheckBox)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelBenchDownButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelBenchUpButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelAlertDownButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelAlertUpButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelWarningDownButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelWarningUpButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelStatusHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelStatusComboBox)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelRotationGroupHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelRotationGroupComboBox)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelOptionsHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelCloseButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelRotationsLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelRotationsHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelMatchLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelQuarterLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelCurrentLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelTimeHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelMatchHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelQuarterHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelCurrentHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelWarningTextBox)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelApplyPlayerButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelAlertHeadingLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelReportButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelApplyQuarterButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelApplyButton)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelBenchLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelAlertLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelWarningLabel)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelBenchTextBox)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelAlertTextBox)
        Me.HomePositionPlayerPanel.Controls.Add(Me.HomePositionPlayerPanelNameLabel)
        Me.HomePositionPlayerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomePositionPlayerPanel.Location = New System.Drawing.Point(0, 0)
        Me.HomePositionPlayerPanel.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.HomePositionPlayerPanel.Name = "HomePositionPlayerPanel"
        Me.HomePositionPlayerPanel.Size = New System.Drawing.Size(193, 643)
        Me.HomePositionPlayerPanel.TabIndex = 26
        Me.HomePositionPlayerPanel.Visible = False
        '
        'HomePositionPlayerPanelAlertEnabledCheckBox
        '
        Me.HomePositionPlayerPanelAlertEnabledCheckBox.AutoSize = True
        Me.HomePositionPlayerPanelAlertEnabledCheckBox.Location = New System.Drawing.Point(72, 303)
        Me.HomePositionPlayerPanelAlertEnabledCheckBox.Name = "HomePositionPlayerPanelAlertEnabledCheckBox"
        Me.HomePositionPlayerPanelAlertEnabledCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.HomePositionPlayerPanelAlertEnabledCheckBox.TabIndex = 353
        Me.HomePositionPlayerPanelAlertEnabledCheckBox.Text = "Enabled"
        Me.HomePositionPlayerPanelAlertEnabledCheckBox.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelBenchDownButton
        '
        Me.HomePositionPlayerPanelBenchDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelBenchDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelBenchDownButton.Location = New System.Drawing.Point(155, 375)
        Me.HomePositionPlayerPanelBenchDownButton.Name = "HomePositionPlayerPanelBenchDownButton"
        Me.HomePositionPlayerPanelBenchDownButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePositionPlayerPanelBenchDownButton.TabIndex = 351
        Me.HomePositionPlayerPanelBenchDownButton.Text = "-"
        Me.HomePositionPlayerPanelBenchDownButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelBenchUpButton
        '
        Me.HomePositionPlayerPanelBenchUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelBenchUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelBenchUpButton.Location = New System.Drawing.Point(135, 375)
        Me.HomePositionPlayerPanelBenchUpButton.Name = "HomePositionPlayerPanelBenchUpButton"
        Me.HomePositionPlayerPanelBenchUpButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePositionPlayerPanelBenchUpButton.TabIndex = 350
        Me.HomePositionPlayerPanelBenchUpButton.Text = "+"
        Me.HomePositionPlayerPanelBenchUpButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelAlertDownButton
        '
        Me.HomePositionPlayerPanelAlertDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelAlertDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelAlertDownButton.Location = New System.Drawing.Point(155, 349)
        Me.HomePositionPlayerPanelAlertDownButton.Name = "HomePositionPlayerPanelAlertDownButton"
        Me.HomePositionPlayerPanelAlertDownButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePositionPlayerPanelAlertDownButton.TabIndex = 349
        Me.HomePositionPlayerPanelAlertDownButton.Text = "-"
        Me.HomePositionPlayerPanelAlertDownButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelAlertUpButton
        '
        Me.HomePositionPlayerPanelAlertUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelAlertUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelAlertUpButton.Location = New System.Drawing.Point(135, 349)
        Me.HomePositionPlayerPanelAlertUpButton.Name = "HomePositionPlayerPanelAlertUpButton"
        Me.HomePositionPlayerPanelAlertUpButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePositionPlayerPanelAlertUpButton.TabIndex = 348
        Me.HomePositionPlayerPanelAlertUpButton.Text = "+"
        Me.HomePositionPlayerPanelAlertUpButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelWarningDownButton
        '
        Me.HomePositionPlayerPanelWarningDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelWarningDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelWarningDownButton.Location = New System.Drawing.Point(155, 323)
        Me.HomePositionPlayerPanelWarningDownButton.Name = "HomePositionPlayerPanelWarningDownButton"
        Me.HomePositionPlayerPanelWarningDownButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePositionPlayerPanelWarningDownButton.TabIndex = 347
        Me.HomePositionPlayerPanelWarningDownButton.Text = "-"
        Me.HomePositionPlayerPanelWarningDownButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelWarningUpButton
        '
        Me.HomePositionPlayerPanelWarningUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelWarningUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelWarningUpButton.Location = New System.Drawing.Point(135, 323)
        Me.HomePositionPlayerPanelWarningUpButton.Name = "HomePositionPlayerPanelWarningUpButton"
        Me.HomePositionPlayerPanelWarningUpButton.Size = New System.Drawing.Size(21, 24)
        Me.HomePositionPlayerPanelWarningUpButton.TabIndex = 346
        Me.HomePositionPlayerPanelWarningUpButton.Text = "+"
    End Sub

End Class
End Namespace

Namespace Interchange
Partial Class MatchForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'HomePositionPlayerPanelWarningUpButton
        '
        Me.HomePositionPlayerPanelWarningUpButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelStatusHeadingLabel
        '
        Me.HomePositionPlayerPanelStatusHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelStatusHeadingLabel.Location = New System.Drawing.Point(15, 211)
        Me.HomePositionPlayerPanelStatusHeadingLabel.Name = "HomePositionPlayerPanelStatusHeadingLabel"
        Me.HomePositionPlayerPanelStatusHeadingLabel.Size = New System.Drawing.Size(42, 13)
        Me.HomePositionPlayerPanelStatusHeadingLabel.TabIndex = 345
        Me.HomePositionPlayerPanelStatusHeadingLabel.Text = "Status:"
        '
        'HomePositionPlayerPanelStatusComboBox
        '
        Me.HomePositionPlayerPanelStatusComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelStatusComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HomePositionPlayerPanelStatusComboBox.FormattingEnabled = True
        Me.HomePositionPlayerPanelStatusComboBox.Items.AddRange(New Object() {"Normal", "Assessing", "Injured", "Iced / Limit Reached"})
        Me.HomePositionPlayerPanelStatusComboBox.Location = New System.Drawing.Point(18, 227)
        Me.HomePositionPlayerPanelStatusComboBox.Name = "HomePositionPlayerPanelStatusComboBox"
        Me.HomePositionPlayerPanelStatusComboBox.Size = New System.Drawing.Size(158, 21)
        Me.HomePositionPlayerPanelStatusComboBox.TabIndex = 344
        '
        'HomePositionPlayerPanelRotationGroupHeadingLabel
        '
        Me.HomePositionPlayerPanelRotationGroupHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelRotationGroupHeadingLabel.Location = New System.Drawing.Point(15, 251)
        Me.HomePositionPlayerPanelRotationGroupHeadingLabel.Name = "HomePositionPlayerPanelRotationGroupHeadingLabel"
        Me.HomePositionPlayerPanelRotationGroupHeadingLabel.Size = New System.Drawing.Size(91, 13)
        Me.HomePositionPlayerPanelRotationGroupHeadingLabel.TabIndex = 341
        Me.HomePositionPlayerPanelRotationGroupHeadingLabel.Text = "Rotation Group:"
        '
        'HomePositionPlayerPanelRotationGroupComboBox
        '
        Me.HomePositionPlayerPanelRotationGroupComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelRotationGroupComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HomePositionPlayerPanelRotationGroupComboBox.FormattingEnabled = True
        Me.HomePositionPlayerPanelRotationGroupComboBox.Items.AddRange(New Object() {"None", "Blue", "Green", "Orange", "Pink", "Purple", "Red", "Yellow"})
        Me.HomePositionPlayerPanelRotationGroupComboBox.Location = New System.Drawing.Point(18, 267)
        Me.HomePositionPlayerPanelRotationGroupComboBox.Name = "HomePositionPlayerPanelRotationGroupComboBox"
        Me.HomePositionPlayerPanelRotationGroupComboBox.Size = New System.Drawing.Size(158, 21)
        Me.HomePositionPlayerPanelRotationGroupComboBox.TabIndex = 340
        '
        'HomePositionPlayerPanelOptionsHeadingLabel
        '
        Me.HomePositionPlayerPanelOptionsHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelOptionsHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelOptionsHeadingLabel.Location = New System.Drawing.Point(4, 188)
        Me.HomePositionPlayerPanelOptionsHeadingLabel.Name = "HomePositionPlayerPanelOptionsHeadingLabel"
        Me.HomePositionPlayerPanelOptionsHeadingLabel.Size = New System.Drawing.Size(53, 13)
        Me.HomePositionPlayerPanelOptionsHeadingLabel.TabIndex = 339
        Me.HomePositionPlayerPanelOptionsHeadingLabel.Text = "Options:"
        '
        'HomePositionPlayerPanelCloseButton
        '
        Me.HomePositionPlayerPanelCloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelCloseButton.Image = My.Resources.Resources.DeleteIcon
        Me.HomePositionPlayerPanelCloseButton.Location = New System.Drawing.Point(169, 5)
        Me.HomePositionPlayerPanelCloseButton.Name = "HomePositionPlayerPanelCloseButton"
        Me.HomePositionPlayerPanelCloseButton.Size = New System.Drawing.Size(20, 20)
        Me.HomePositionPlayerPanelCloseButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.HomePositionPlayerPanelCloseButton.TabIndex = 338
        Me.HomePositionPlayerPanelCloseButton.TabStop = False
        '
        'HomePositionPlayerPanelRotationsLabel
        '
        Me.HomePositionPlayerPanelRotationsLabel.AutoSize = True
        Me.HomePositionPlayerPanelRotationsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelRotationsLabel.Location = New System.Drawing.Point(69, 158)
        Me.HomePositionPlayerPanelRotationsLabel.Name = "HomePositionPlayerPanelRotationsLabel"
        Me.HomePositionPlayerPanelRotationsLabel.Size = New System.Drawing.Size(15, 17)
        Me.HomePositionPlayerPanelRotationsLabel.TabIndex = 337
        Me.HomePositionPlayerPanelRotationsLabel.Text = "0"
        '
        'HomePositionPlayerPanelRotationsHeadingLabel
        '
        Me.HomePositionPlayerPanelRotationsHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelRotationsHeadingLabel.Location = New System.Drawing.Point(8, 161)
        Me.HomePositionPlayerPanelRotationsHeadingLabel.Name = "HomePositionPlayerPanelRotationsHeadingLabel"
        Me.HomePositionPlayerPanelRotationsHeadingLabel.Size = New System.Drawing.Size(60, 13)
        Me.HomePositionPlayerPanelRotationsHeadingLabel.TabIndex = 336
        Me.HomePositionPlayerPanelRotationsHeadingLabel.Text = "Rotations:"
        '
        'HomePositionPlayerPanelMatchLabel
        '
        Me.HomePositionPlayerPanelMatchLabel.AutoSize = True
        Me.HomePositionPlayerPanelMatchLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelMatchLabel.Location = New System.Drawing.Point(69, 135)
        Me.HomePositionPlayerPanelMatchLabel.Name = "HomePositionPlayerPanelMatchLabel"
        Me.HomePositionPlayerPanelMatchLabel.Size = New System.Drawing.Size(39, 17)
        Me.HomePositionPlayerPanelMatchLabel.TabIndex = 335
        Me.HomePositionPlayerPanelMatchLabel.Text = "00:00"
        '
        'HomePositionPlayerPanelQuarterLabel
        '
        Me.HomePositionPlayerPanelQuarterLabel.AutoSize = True
        Me.HomePositionPlayerPanelQuarterLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelQuarterLabel.Location = New System.Drawing.Point(68, 112)
        Me.HomePositionPlayerPanelQuarterLabel.Name = "HomePositionPlayerPanelQuarterLabel"
        Me.HomePositionPlayerPanelQuarterLabel.Size = New System.Drawing.Size(39, 17)
        Me.HomePositionPlayerPanelQuarterLabel.TabIndex = 334
        Me.HomePositionPlayerPanelQuarterLabel.Text = "00:00"
        '
        'HomePositionPlayerPanelCurrentLabel
        '
        Me.HomePositionPlayerPanelCurrentLabel.AutoSize = True
        Me.HomePositionPlayerPanelCurrentLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelCurrentLabel.Location = New System.Drawing.Point(69, 89)
        Me.HomePositionPlayerPanelCurrentLabel.Name = "HomePositionPlayerPanelCurrentLabel"
        Me.HomePositionPlayerPanelCurrentLabel.Size = New System.Drawing.Size(39, 17)
        Me.HomePositionPlayerPanelCurrentLabel.TabIndex = 333
        Me.HomePositionPlayerPanelCurrentLabel.Text = "00:00"
        '
        'HomePositionPlayerPanelTimeHeadingLabel
        '
        Me.HomePositionPlayerPanelTimeHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelTimeHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelTimeHeadingLabel.Location = New System.Drawing.Point(4, 69)
        Me.HomePositionPlayerPanelTimeHeadingLabel.Name = "HomePositionPlayerPanelTimeHeadingLabel"
        Me.HomePositionPlayerPanelTimeHeadingLabel.Size = New System.Drawing.Size(99, 13)
        Me.HomePositionPlayerPanelTimeHeadingLabel.TabIndex = 332
        Me.HomePositionPlayerPanelTimeHeadingLabel.Text = "Time/Rotations:"
        '
        'HomePositionPlayerPanelMatchHeadingLabel
        '
        Me.HomePositionPlayerPanelMatchHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelMatchHeadingLabel.Location = New System.Drawing.Point(26, 138)
        Me.HomePositionPlayerPanelMatchHeadingLabel.Name = "HomePositionPlayerPanelMatchHeadingLabel"
        Me.HomePositionPlayerPanelMatchHeadingLabel.Size = New System.Drawing.Size(42, 13)
        Me.HomePositionPlayerPanelMatchHeadingLabel.TabIndex = 331
        Me.HomePositionPlayerPanelMatchHeadingLabel.Text = "Match:"
        '
        'HomePositionPlayerPanelQuarterHeadingLabel
        '
        Me.HomePositionPlayerPanelQuarterHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelQuarterHeadingLabel.Location = New System.Drawing.Point(19, 115)
        Me.HomePositionPlayerPanelQuarterHeadingLabel.Name = "HomePositionPlayerPanelQuarterHeadingLabel"
        Me.HomePositionPlayerPanelQuarterHeadingLabel.Size = New System.Drawing.Size(49, 13)
        Me.HomePositionPlayerPanelQuarterHeadingLabel.TabIndex = 330
        Me.HomePositionPlayerPanelQuarterHeadingLabel.Text = "Quarter:"
        '
        'HomePositionPlayerPanelCurrentHeadingLabel
        '
        Me.HomePositionPlayerPanelCurrentHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelCurrentHeadingLabel.Location = New System.Drawing.Point(19, 92)
        Me.HomePositionPlayerPanelCurrentHeadingLabel.Name = "HomePositionPlayerPanelCurrentHeadingLabel"
        Me.HomePositionPlayerPanelCurrentHeadingLabel.Size = New System.Drawing.Size(49, 13)
        Me.HomePositionPlayerPanelCurrentHeadingLabel.TabIndex = 329
        Me.HomePositionPlayerPanelCurrentHeadingLabel.Text = "Current:"
        '
        'HomePositionPlayerPanelWarningTextBox
        '
        Me.HomePositionPlayerPanelWarningTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelWarningTextBox.Location = New System.Drawing.Point(72, 324)
        Me.HomePositionPlayerPanelWarningTextBox.Mask = "00:00"
        Me.HomePositionPlayerPanelWarningTextBox.Name = "HomePositionPlayerPanelWarningTextBox"
        Me.HomePositionPlayerPanelWarningTextBox.Size = New System.Drawing.Size(63, 22)
        Me.HomePositionPlayerPanelWarningTextBox.TabIndex = 326
        '
        'HomePositionPlayerPanelApplyPlayerButton
        '
        Me.HomePositionPlayerPanelApplyPlayerButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelApplyPlayerButton.Location = New System.Drawing.Point(18, 462)
        Me.HomePositionPlayerPanelApplyPlayerButton.Name = "HomePositionPlayerPanelApplyPlayerButton"
        Me.HomePositionPlayerPanelApplyPlayerButton.Size = New System.Drawing.Size(158, 23)
        Me.HomePositionPlayerPanelApplyPlayerButton.TabIndex = 325
        Me.HomePositionPlayerPanelApplyPlayerButton.Text = "Apply For All Players"
        Me.HomePositionPlayerPanelApplyPlayerButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelAlertHeadingLabel
        '
        Me.HomePositionPlayerPanelAlertHeadingLabel.AutoSize = True
        Me.HomePositionPlayerPanelAlertHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelAlertHeadingLabel.Location = New System.Drawing.Point(4, 304)
        Me.HomePositionPlayerPanelAlertHeadingLabel.Name = "HomePositionPlayerPanelAlertHeadingLabel"
        Me.HomePositionPlayerPanelAlertHeadingLabel.Size = New System.Drawing.Size(44, 13)
        Me.HomePositionPlayerPanelAlertHeadingLabel.TabIndex = 324
        Me.HomePositionPlayerPanelAlertHeadingLabel.Text = "Alerts:"
        '
        'HomePositionPlayerPanelReportButton
        '
        Me.HomePositionPlayerPanelReportButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelReportButton.Location = New System.Drawing.Point(18, 35)
        Me.HomePositionPlayerPanelReportButton.Name = "HomePositionPlayerPanelReportButton"
        Me.HomePositionPlayerPanelReportButton.Size = New System.Drawing.Size(158, 23)
        Me.HomePositionPlayerPanelReportButton.TabIndex = 323
        Me.HomePositionPlayerPanelReportButton.Text = "View Match Report"
        Me.HomePositionPlayerPanelReportButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelApplyQuarterButton
        '
        Me.HomePositionPlayerPanelApplyQuarterButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelApplyQuarterButton.Location = New System.Drawing.Point(18, 437)
        Me.HomePositionPlayerPanelApplyQuarterButton.Name = "HomePositionPlayerPanelApplyQuarterButton"
        Me.HomePositionPlayerPanelApplyQuarterButton.Size = New System.Drawing.Size(158, 23)
        Me.HomePositionPlayerPanelApplyQuarterButton.TabIndex = 322
        Me.HomePositionPlayerPanelApplyQuarterButton.Text = "Apply For All Quarters"
        Me.HomePositionPlayerPanelApplyQuarterButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelApplyButton
        '
        Me.HomePositionPlayerPanelApplyButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelApplyButton.Location = New System.Drawing.Point(18, 412)
        Me.HomePositionPlayerPanelApplyButton.Name = "HomePositionPlayerPanelApplyButton"
        Me.HomePositionPlayerPanelApplyButton.Size = New System.Drawing.Size(158, 23)
        Me.HomePositionPlayerPanelApplyButton.TabIndex = 321
        Me.HomePositionPlayerPanelApplyButton.Text = "Apply"
        Me.HomePositionPlayerPanelApplyButton.UseVisualStyleBackColor = True
        '
        'HomePositionPlayerPanelBenchLabel
        '
        Me.HomePositionPlayerPanelBenchLabel.AutoSize = True
        Me.HomePositionPlayerPanelBenchLabel.Location = New System.Drawing.Point(26, 379)
        Me.HomePositionPlayerPanelBenchLabel.Name = "HomePositionPlayerPanelBenchLabel"
        Me.HomePositionPlayerPanelBenchLabel.Size = New System.Drawing.Size(42, 13)
        Me.HomePositionPlayerPanelBenchLabel.TabIndex = 320
        Me.HomePositionPlayerPanelBenchLabel.Text = "Bench:"
        '
        'HomePositionPlayerPanelAlertLabel
        '
        Me.HomePositionPlayerPanelAlertLabel.AutoSize = True
        Me.HomePositionPlayerPanelAlertLabel.Location = New System.Drawing.Point(34, 353)
        Me.HomePositionPlayerPanelAlertLabel.Name = "HomePositionPlayerPanelAlertLabel"
        Me.HomePositionPlayerPanelAlertLabel.Size = New System.Drawing.Size(34, 13)
        Me.HomePositionPlayerPanelAlertLabel.TabIndex = 319
        Me.HomePositionPlayerPanelAlertLabel.Text = "Alert:"
        '
        'HomePositionPlayerPanelWarningLabel
        '
        Me.HomePositionPlayerPanelWarningLabel.AutoSize = True
        Me.HomePositionPlayerPanelWarningLabel.Location = New System.Drawing.Point(13, 327)
        Me.HomePositionPlayerPanelWarningLabel.Name = "HomePositionPlayerPanelWarningLabel"
        Me.HomePositionPlayerPanelWarningLabel.Size = New System.Drawing.Size(55, 13)
        Me.HomePositionPlayerPanelWarningLabel.TabIndex = 318
        Me.HomePositionPlayerPanelWarningLabel.Text = "Warning:"
        '
        'HomePositionPlayerPanelBenchTextBox
        '
        Me.HomePositionPlayerPanelBenchTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelBenchTextBox.Location = New System.Drawing.Point(72, 376)
        Me.HomePositionPlayerPanelBenchTextBox.Mask = "00:00"
        Me.HomePositionPlayerPanelBenchTextBox.Name = "HomePositionPlayerPanelBenchTextBox"
        Me.HomePositionPlayerPanelBenchTextBox.Size = New System.Drawing.Size(63, 22)
        Me.HomePositionPlayerPanelBenchTextBox.TabIndex = 316
        '
        'HomePositionPlayerPanelAlertTextBox
        '
        Me.HomePositionPlayerPanelAlertTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomePositionPlayerPanelAlertTextBox.Location = New System.Drawing.Point(72, 350)
        Me.HomePositionPlayerPanelAlertTextBox.Mask = "00:00"
        Me.HomePositionPlayerPanelAlertTextBox.Name = "HomePositionPlayerPanelAlertTextBox"
        Me.HomePositionPlayerPanelAlertTextBox.Size = New System.Drawing.Size(63, 22)
        Me.HomePositionPlayerPanelAlertTextBox.TabIndex = 315
        '
        'HomePositionPlayerPanelNameLabel
        '
        Me.HomePositionPlayerPanelNameLabel.AutoEllipsis = True
        Me.HomePositionPlayerPanelNameLabel.AutoSize = True
        Me.HomePositionPlayerPanelNameLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionPlayerPanelNameLabel.Location = New System.Drawing.Point(4, 6)
        Me.HomePositionPlayerPanelNameLabel.Name = "HomePositionPlayerPanelNameLabel"
        Me.HomePositionPlayerPanelNameLabel.Size = New System.Drawing.Size(61, 19)
        Me.HomePositionPlayerPanelNameLabel.TabIndex = 0
        Me.HomePositionPlayerPanelNameLabel.Text = "Player"
        '
        'HomePositionDetailsPanel
        '
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsLinkLabel)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsMatchLabel)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsMatchRateLabel)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsMatchSpeedLabel)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsMatchCountLabel)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsQuarterLabel)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsListView)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsQuarterRateLabel)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsQuarterSpeedLabel)
        Me.HomePositionDetailsPanel.Controls.Add(Me.HomePositionRotationsQuarterCountLabel)
        Me.HomePositionDetailsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomePositionDetailsPanel.Location = New System.Drawing.Point(0, 0)
        Me.HomePositionDetailsPanel.Name = "HomePositionDetailsPanel"
        Me.HomePositionDetailsPanel.Size = New System.Drawing.Size(193, 643)
        Me.HomePositionDetailsPanel.TabIndex = 25
        '
        'HomePositionRotationsLinkLabel
        '
        Me.HomePositionRotationsLinkLabel.AutoSize = True
        Me.HomePositionRotationsLinkLabel.DisabledLinkColor = System.Drawing.Color.Black
        Me.HomePositionRotationsLinkLabel.Enabled = False
        Me.HomePositionRotationsLinkLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsLinkLabel.Location = New System.Drawing.Point(3, 0)
        Me.HomePositionRotationsLinkLabel.Name = "HomePositionRotationsLinkLabel"
        Me.HomePositionRotationsLinkLabel.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.HomePositionRotationsLinkLabel.Size = New System.Drawing.Size(97, 31)
        Me.HomePositionRotationsLinkLabel.TabIndex = 34
        Me.HomePositionRotationsLinkLabel.TabStop = True
        Me.HomePositionRotationsLinkLabel.Tag = ""
        Me.HomePositionRotationsLinkLabel.Text = "Rotations"
        '
        'HomePositionRotationsMatchLabel
        '
        Me.HomePositionRotationsMatchLabel.AutoSize = True
        Me.HomePositionRotationsMatchLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomePositionRotationsMatchLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsMatchLabel.Location = New System.Drawing.Point(5, 162)
        Me.HomePositionRotationsMatchLabel.Name = "HomePositionRotationsMatchLabel"
        Me.HomePositionRotationsMatchLabel.Size = New System.Drawing.Size(50, 17)
        Me.HomePositionRotationsMatchLabel.TabIndex = 33
        Me.HomePositionRotationsMatchLabel.Text = "Match:"
        '
        'HomePositionRotationsMatchRateLabel
        '
        Me.HomePositionRotationsMatchRateLabel.AutoSize = True
        Me.HomePositionRotationsMatchRateLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomePositionRotationsMatchRateLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsMatchRateLabel.Location = New System.Drawing.Point(4, 212)
        Me.HomePositionRotationsMatchRateLabel.Name = "HomePositionRotationsMatchRateLabel"
        Me.HomePositionRotationsMatchRateLabel.Size = New System.Drawing.Size(99, 25)
        Me.HomePositionRotationsMatchRateLabel.TabIndex = 32
        Me.HomePositionRotationsMatchRateLabel.Text = "Rate: 0.00"
        '
        'HomePositionRotationsMatchSpeedLabel
        '
        Me.HomePositionRotationsMatchSpeedLabel.AutoSize = True
        Me.HomePositionRotationsMatchSpeedLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomePositionRotationsMatchSpeedLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsMatchSpeedLabel.Location = New System.Drawing.Point(4, 239)
        Me.HomePositionRotationsMatchSpeedLabel.Name = "HomePositionRotationsMatchSpeedLabel"
        Me.HomePositionRotationsMatchSpeedLabel.Size = New System.Drawing.Size(104, 25)
        Me.HomePositionRotationsMatchSpeedLabel.TabIndex = 31
        Me.HomePositionRotationsMatchSpeedLabel.Text = "Speed: 0.0"
        '
        'HomePositionRotationsMatchCountLabel
        '
        Me.HomePositionRotationsMatchCountLabel.AutoSize = True
        Me.HomePositionRotationsMatchCountLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomePositionRotationsMatchCountLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsMatchCountLabel.Location = New System.Drawing.Point(4, 185)
        Me.HomePositionRotationsMatchCountLabel.Name = "HomePositionRotationsMatchCountLabel"
        Me.HomePositionRotationsMatchCountLabel.Size = New System.Drawing.Size(118, 25)
        Me.HomePositionRotationsMatchCountLabel.TabIndex = 30
        Me.HomePositionRotationsMatchCountLabel.Text = "Rotations: 0"
        '
        'HomePositionRotationsQuarterLabel
        '
        Me.HomePositionRotationsQuarterLabel.AutoSize = True
        Me.HomePositionRotationsQuarterLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomePositionRotationsQuarterLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsQuarterLabel.Location = New System.Drawing.Point(5, 32)
        Me.HomePositionRotationsQuarterLabel.Name = "HomePositionRotationsQuarterLabel"
        Me.HomePositionRotationsQuarterLabel.Size = New System.Drawing.Size(60, 17)
        Me.HomePositionRotationsQuarterLabel.TabIndex = 29
        Me.HomePositionRotationsQuarterLabel.Text = "Quarter:"
        '
        'HomePositionRotationsQuarterRateLabel
        '
        Me.HomePositionRotationsQuarterRateLabel.AutoSize = True
        Me.HomePositionRotationsQuarterRateLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomePositionRotationsQuarterRateLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsQuarterRateLabel.Location = New System.Drawing.Point(4, 82)
        Me.HomePositionRotationsQuarterRateLabel.Name = "HomePositionRotationsQuarterRateLabel"
        Me.HomePositionRotationsQuarterRateLabel.Size = New System.Drawing.Size(99, 25)
        Me.HomePositionRotationsQuarterRateLabel.TabIndex = 27
        Me.HomePositionRotationsQuarterRateLabel.Text = "Rate: 0.00"
        '
        'HomePositionRotationsQuarterSpeedLabel
        '
        Me.HomePositionRotationsQuarterSpeedLabel.AutoSize = True
        Me.HomePositionRotationsQuarterSpeedLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomePositionRotationsQuarterSpeedLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsQuarterSpeedLabel.Location = New System.Drawing.Point(4, 109)
        Me.HomePositionRotationsQuarterSpeedLabel.Name = "HomePositionRotationsQuarterSpeedLabel"
        Me.HomePositionRotationsQuarterSpeedLabel.Size = New System.Drawing.Size(104, 25)
        Me.HomePositionRotationsQuarterSpeedLabel.TabIndex = 26
        Me.HomePositionRotationsQuarterSpeedLabel.Text = "Speed: 0.0"
        '
        'HomePositionRotationsQuarterCountLabel
        '
        Me.HomePositionRotationsQuarterCountLabel.AutoSize = True
        Me.HomePositionRotationsQuarterCountLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomePositionRotationsQuarterCountLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsQuarterCountLabel.Location = New System.Drawing.Point(4, 55)
        Me.HomePositionRotationsQuarterCountLabel.Name = "HomePositionRotationsQuarterCountLabel"
        Me.HomePositionRotationsQuarterCountLabel.Size = New System.Drawing.Size(118, 25)
        Me.HomePositionRotationsQuarterCountLabel.TabIndex = 25
        Me.HomePositionRotationsQuarterCountLabel.Text = "Rotations: 0"
        '
        'HomePositionMidfieldLinkLabel
        '
        Me.HomePositionMidfieldLinkLabel.AutoSize = True
        Me.HomePositionMidfieldLinkLabel.DisabledLinkColor = System.Drawing.Color.Black
        Me.HomePositionMidfieldLinkLabel.Enabled = False
        Me.HomePositionMidfieldLinkLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionMidfieldLinkLabel.Location = New System.Drawing.Point(3, 0)
        Me.HomePositionMidfieldLinkLabel.Name = "HomePositionMidfieldLinkLabel"
        Me.HomePositionMidfieldLinkLabel.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.HomePositionMidfieldLinkLabel.Size = New System.Drawing.Size(112, 31)
        Me.HomePositionMidfieldLinkLabel.TabIndex = 4
        Me.HomePositionMidfieldLinkLabel.TabStop = True
        Me.HomePositionMidfieldLinkLabel.Tag = "Midfield"
        Me.HomePositionMidfieldLinkLabel.Text = "Midfielders"
        '
        'FieldTabPage
        '
        Me.FieldTabPage.AutoScroll = True
        Me.FieldTabPage.AutoScrollMinSize = New System.Drawing.Size(1000, 648)
        Me.FieldTabPage.Controls.Add(Me.FieldMainPanel)
        Me.FieldTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FieldTabPage.Name = "FieldTabPage"
        Me.FieldTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.FieldTabPage.Size = New System.Drawing.Size(1000, 648)
        Me.FieldTabPage.TabIndex = 5
        Me.FieldTabPage.Text = "Field View"
        Me.FieldTabPage.UseVisualStyleBackColor = True
        '
        'FieldMainPanel
        '
        Me.FieldMainPanel.BackgroundImage = My.Resources.Resources.Field
        Me.FieldMainPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.FieldMainPanel.Controls.Add(Me.FieldMainLayoutPanel)
        Me.FieldMainPanel.Location = New System.Drawing.Point(17, 21)
        Me.FieldMainPanel.Name = "FieldMainPanel"
        Me.FieldMainPanel.Size = New System.Drawing.Size(1000, 649)
        Me.FieldMainPanel.TabIndex = 0
        '
        'FieldMainLayoutPanel
        '
        Me.FieldMainLayoutPanel.ColumnCount = 3
        Me.FieldMainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.5!))
        Me.FieldMainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.0!))
        Me.FieldMainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.5!))
        Me.FieldMainLayoutPanel.Controls.Add(Me.FieldAwayBenchPanel, 2, 0)
        Me.FieldMainLayoutPanel.Controls.Add(Me.FieldHomeBenchPanel, 0, 0)
        Me.FieldMainLayoutPanel.Controls.Add(Me.FieldFieldPanel, 1, 0)
        Me.FieldMainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldMainLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.FieldMainLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldMainLayoutPanel.Name = "FieldMainLayoutPanel"
        Me.FieldMainLayoutPanel.RowCount = 1
        Me.FieldMainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FieldMainLayoutPanel.Size = New System.Drawing.Size(1000, 649)
        Me.FieldMainLayoutPanel.TabIndex = 0
        '
        'FieldAwayBenchPanel
        '
        Me.FieldAwayBenchPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FieldAwayBenchPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldAwayBenchPanel.Controls.Add(Me.AwayFieldRotationsListView)
        Me.FieldAwayBenchPanel.Controls.Add(Me.FieldPlayerPanel)
        Me.FieldAwayBenchPanel.Controls.Add(Me.HomeRotationListView)
        Me.FieldAwayBenchPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldAwayBenchPanel.Location = New System.Drawing.Point(835, 0)
        Me.FieldAwayBenchPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldAwayBenchPanel.Name = "FieldAwayBenchPanel"
        Me.FieldAwayBenchPanel.Size = New System.Drawing.Size(165, 649)
        Me.FieldAwayBenchPanel.TabIndex = 1
        '
        'FieldPlayerPanel
        '
        Me.FieldPlayerPanel.AutoScroll = True
        Me.FieldPlayerPanel.AutoScrollMinSize = New System.Drawing.Size(160, 484)
        Me.FieldPlayerPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FieldPlayerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelAlertEnabledCheckBox)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelBenchDownButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelBenchUpButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelAlertDownButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelAlertUpButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelWarningDownButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelWarningUpButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelStatusHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelStatusComboBox)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelRotationGroupHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelRotationGroupComboBox)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelOptionsHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelCloseButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelRotationsLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelRotationsHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelMatchLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelQuarterLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelCurrentLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelTimeHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelMatchHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelQuarterHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelCurrentHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelWarningTextBox)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelApplyPlayerButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelAlertHeadingLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelReportButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelApplyQuarterButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelApplyButton)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelBenchLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelAlertLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelWarningLabel)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelBenchTextBox)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelAlertTextBox)
        Me.FieldPlayerPanel.Controls.Add(Me.FieldPlayerPanelNameLabel)
        Me.FieldPlayerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldPlayerPanel.Location = New System.Drawing.Point(0, 0)
        Me.FieldPlayerPanel.Name = "FieldPlayerPanel"
        Me.FieldPlayerPanel.Size = New System.Drawing.Size(163, 647)
        Me.FieldPlayerPanel.TabIndex = 18
        Me.FieldPlayerPanel.Visible = False
        '
        'FieldPlayerPanelAlertEnabledCheckBox
        '
        Me.FieldPlayerPanelAlertEnabledCheckBox.AutoSize = True
        Me.FieldPlayerPanelAlertEnabledCheckBox.Location = New System.Drawing.Point(72, 303)
        Me.FieldPlayerPanelAlertEnabledCheckBox.Name = "FieldPlayerPanelAlertEnabledCheckBox"
        Me.FieldPlayerPanelAlertEnabledCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.FieldPlayerPanelAlertEnabledCheckBox.TabIndex = 352
        Me.FieldPlayerPanelAlertEnabledCheckBox.Text = "Enabled"
        Me.FieldPlayerPanelAlertEnabledCheckBox.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelBenchDownButton
        '
        Me.FieldPlayerPanelBenchDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelBenchDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelBenchDownButton.Location = New System.Drawing.Point(125, 375)
        Me.FieldPlayerPanelBenchDownButton.Name = "FieldPlayerPanelBenchDownButton"
        Me.FieldPlayerPanelBenchDownButton.Size = New System.Drawing.Size(21, 24)
        Me.FieldPlayerPanelBenchDownButton.TabIndex = 351
        Me.FieldPlayerPanelBenchDownButton.Text = "-"
        Me.FieldPlayerPanelBenchDownButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelBenchUpButton
        '
        Me.FieldPlayerPanelBenchUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelBenchUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelBenchUpButton.Location = New System.Drawing.Point(105, 375)
        Me.FieldPlayerPanelBenchUpButton.Name = "FieldPlayerPanelBenchUpButton"
        Me.FieldPlayerPanelBenchUpButton.Size = New System.Drawing.Size(21, 24)
        Me.FieldPlayerPanelBenchUpButton.TabIndex = 350
        Me.FieldPlayerPanelBenchUpButton.Text = "+"
        Me.FieldPlayerPanelBenchUpButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelAlertDownButton
        '
        Me.FieldPlayerPanelAlertDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelAlertDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelAlertDownButton.Location = New System.Drawing.Point(125, 349)
        Me.FieldPlayerPanelAlertDownButton.Name = "FieldPlayerPanelAlertDownButton"
        Me.FieldPlayerPanelAlertDownButton.Size = New System.Drawing.Size(21, 24)
        Me.FieldPlayerPanelAlertDownButton.TabIndex = 349
        Me.FieldPlayerPanelAlertDownButton.Text = "-"
        Me.FieldPlayerPanelAlertDownButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelAlertUpButton
        '
        Me.FieldPlayerPanelAlertUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelAlertUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelAlertUpButton.Location = New System.Drawing.Point(105, 349)
        Me.FieldPlayerPanelAlertUpButton.Name = "FieldPlayerPanelAlertUpButton"
        Me.FieldPlayerPanelAlertUpButton.Size = New System.Drawing.Size(21, 24)
        Me.FieldPlayerPanelAlertUpButton.TabIndex = 348
        Me.FieldPlayerPanelAlertUpButton.Text = "+"
        Me.FieldPlayerPanelAlertUpButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelWarningDownButton
        '
        Me.FieldPlayerPanelWarningDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelWarningDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelWarningDownButton.Location = New System.Drawing.Point(125, 323)
        Me.FieldPlayerPanelWarningDownButton.Name = "FieldPlayerPanelWarningDownButton"
        Me.FieldPlayerPanelWarningDownButton.Size = New System.Drawing.Size(21, 24)
        Me.FieldPlayerPanelWarningDownButton.TabIndex = 347
        Me.FieldPlayerPanelWarningDownButton.Text = "-"
        Me.FieldPlayerPanelWarningDownButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelWarningUpButton
        '
        Me.FieldPlayerPanelWarningUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelWarningUpButton.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelWarningUpButton.Location = New System.Drawing.Point(105, 323)
        Me.FieldPlayerPanelWarningUpButton.Name = "FieldPlayerPanelWarningUpButton"
        Me.FieldPlayerPanelWarningUpButton.Size = New System.Drawing.Size(21, 24)
        Me.FieldPlayerPanelWarningUpButton.TabIndex = 346
        Me.FieldPlayerPanelWarningUpButton.Text = "+"
        Me.FieldPlayerPanelWarningUpButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelStatusHeadingLabel
        '
        Me.FieldPlayerPanelStatusHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelStatusHeadingLabel.Location = New System.Drawing.Point(15, 211)
        Me.FieldPlayerPanelStatusHeadingLabel.Name = "FieldPlayerPanelStatusHeadingLabel"
        Me.FieldPlayerPanelStatusHeadingLabel.Size = New System.Drawing.Size(42, 13)
        Me.FieldPlayerPanelStatusHeadingLabel.TabIndex = 345
        Me.FieldPlayerPanelStatusHeadingLabel.Text = "Status:"
        '
        'FieldPlayerPanelStatusComboBox
        '
        Me.FieldPlayerPanelStatusComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelStatusComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FieldPlayerPanelStatusComboBox.FormattingEnabled = True
        Me.FieldPlayerPanelStatusComboBox.Items.AddRange(New Object() {"Normal", "Assessing", "Injured", "Iced / Limit Reached"})
        Me.FieldPlayerPanelStatusComboBox.Location = New System.Drawing.Point(18, 227)
        Me.FieldPlayerPanelStatusComboBox.Name = "FieldPlayerPanelStatusComboBox"
        Me.FieldPlayerPanelStatusComboBox.Size = New System.Drawing.Size(128, 21)
        Me.FieldPlayerPanelStatusComboBox.TabIndex = 344
        '
        'FieldPlayerPanelRotationGroupHeadingLabel
        '
        Me.FieldPlayerPanelRotationGroupHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelRotationGroupHeadingLabel.Location = New System.Drawing.Point(15, 251)
        Me.FieldPlayerPanelRotationGroupHeadingLabel.Name = "FieldPlayerPanelRotationGroupHeadingLabel"
        Me.FieldPlayerPanelRotationGroupHeadingLabel.Size = New System.Drawing.Size(91, 13)
        Me.FieldPlayerPanelRotationGroupHeadingLabel.TabIndex = 341
        Me.FieldPlayerPanelRotationGroupHeadingLabel.Text = "Rotation Group:"
        '
        'FieldPlayerPanelRotationGroupComboBox
        '
        Me.FieldPlayerPanelRotationGroupComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelRotationGroupComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FieldPlayerPanelRotationGroupComboBox.FormattingEnabled = True
        Me.FieldPlayerPanelRotationGroupComboBox.Items.AddRange(New Object() {"None", "Blue", "Green", "Orange", "Pink", "Purple", "Red", "Yellow"})
        Me.FieldPlayerPanelRotationGroupComboBox.Location = New System.Drawing.Point(18, 267)
        Me.FieldPlayerPanelRotationGroupComboBox.Name = "FieldPlayerPanelRotationGroupComboBox"
        Me.FieldPlayerPanelRotationGroupComboBox.Size = New System.Drawing.Size(128, 21)
        Me.FieldPlayerPanelRotationGroupComboBox.TabIndex = 340
        '
        'FieldPlayerPanelOptionsHeadingLabel
        '
        Me.FieldPlayerPanelOptionsHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelOptionsHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelOptionsHeadingLabel.Location = New System.Drawing.Point(4, 188)
        Me.FieldPlayerPanelOptionsHeadingLabel.Name = "FieldPlayerPanelOptionsHeadingLabel"
        Me.FieldPlayerPanelOptionsHeadingLabel.Size = New System.Drawing.Size(53, 13)
        Me.FieldPlayerPanelOptionsHeadingLabel.TabIndex = 339
        Me.FieldPlayerPanelOptionsHeadingLabel.Text = "Options:"
        '
        'FieldPlayerPanelCloseButton
        '
        Me.FieldPlayerPanelCloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelCloseButton.Image = My.Resources.Resources.DeleteIcon
        Me.FieldPlayerPanelCloseButton.Location = New System.Drawing.Point(139, 5)
        Me.FieldPlayerPanelCloseButton.Name = "FieldPlayerPanelCloseButton"
        Me.FieldPlayerPanelCloseButton.Size = New System.Drawing.Size(20, 20)
        Me.FieldPlayerPanelCloseButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FieldPlayerPanelCloseButton.TabIndex = 338
        Me.FieldPlayerPanelCloseButton.TabStop = False
        '
        'FieldPlayerPanelRotationsLabel
        '
        Me.FieldPlayerPanelRotationsLabel.AutoSize = True
        Me.FieldPlayerPanelRotationsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelRotationsLabel.Location = New System.Drawing.Point(69, 158)
        Me.FieldPlayerPanelRotationsLabel.Name = "FieldPlayerPanelRotationsLabel"
        Me.FieldPlayerPanelRotationsLabel.Size = New System.Drawing.Size(15, 17)
        Me.FieldPlayerPanelRotationsLabel.TabIndex = 337
        Me.FieldPlayerPanelRotationsLabel.Text = "0"
        '
        'FieldPlayerPanelRotationsHeadingLabel
        '
        Me.FieldPlayerPanelRotationsHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelRotationsHeadingLabel.Location = New System.Drawing.Point(8, 161)
        Me.FieldPlayerPanelRotationsHeadingLabel.Name = "FieldPlayerPanelRotationsHeadingLabel"
        Me.FieldPlayerPanelRotationsHeadingLabel.Size = New System.Drawing.Size(60, 13)
        Me.FieldPlayerPanelRotationsHeadingLabel.TabIndex = 336
        Me.FieldPlayerPanelRotationsHeadingLabel.Text = "Rotations:"
        '
        'FieldPlayerPanelMatchLabel
        '
        Me.FieldPlayerPanelMatchLabel.AutoSize = True
        Me.FieldPlayerPanelMatchLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelMatchLabel.Location = New System.Drawing.Point(69, 135)
        Me.FieldPlayerPanelMatchLabel.Name = "FieldPlayerPanelMatchLabel"
        Me.FieldPlayerPanelMatchLabel.Size = New System.Drawing.Size(39, 17)
        Me.FieldPlayerPanelMatchLabel.TabIndex = 335
        Me.FieldPlayerPanelMatchLabel.Text = "00:00"
        '
        'FieldPlayerPanelQuarterLabel
        '
        Me.FieldPlayerPanelQuarterLabel.AutoSize = True
        Me.FieldPlayerPanelQuarterLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelQuarterLabel.Location = New System.Drawing.Point(68, 112)
        Me.FieldPlayerPanelQuarterLabel.Name = "FieldPlayerPanelQuarterLabel"
        Me.FieldPlayerPanelQuarterLabel.Size = New System.Drawing.Size(39, 17)
        Me.FieldPlayerPanelQuarterLabel.TabIndex = 334
        Me.FieldPlayerPanelQuarterLabel.Text = "00:00"
        '
        'FieldPlayerPanelCurrentLabel
        '
        Me.FieldPlayerPanelCurrentLabel.AutoSize = True
        Me.FieldPlayerPanelCurrentLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelCurrentLabel.Location = New System.Drawing.Point(69, 89)
        Me.FieldPlayerPanelCurrentLabel.Name = "FieldPlayerPanelCurrentLabel"
        Me.FieldPlayerPanelCurrentLabel.Size = New System.Drawing.Size(39, 17)
        Me.FieldPlayerPanelCurrentLabel.TabIndex = 333
        Me.FieldPlayerPanelCurrentLabel.Text = "00:00"
        '
        'FieldPlayerPanelTimeHeadingLabel
        '
        Me.FieldPlayerPanelTimeHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelTimeHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelTimeHeadingLabel.Location = New System.Drawing.Point(4, 69)
        Me.FieldPlayerPanelTimeHeadingLabel.Name = "FieldPlayerPanelTimeHeadingLabel"
        Me.FieldPlayerPanelTimeHeadingLabel.Size = New System.Drawing.Size(99, 13)
        Me.FieldPlayerPanelTimeHeadingLabel.TabIndex = 332
        Me.FieldPlayerPanelTimeHeadingLabel.Text = "Time/Rotations:"
        '
        'FieldPlayerPanelMatchHeadingLabel
        '
        Me.FieldPlayerPanelMatchHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelMatchHeadingLabel.Location = New System.Drawing.Point(26, 138)
        Me.FieldPlayerPanelMatchHeadingLabel.Name = "FieldPlayerPanelMatchHeadingLabel"
        Me.FieldPlayerPanelMatchHeadingLabel.Size = New System.Drawing.Size(42, 13)
        Me.FieldPlayerPanelMatchHeadingLabel.TabIndex = 331
        Me.FieldPlayerPanelMatchHeadingLabel.Text = "Match:"
        '
        'FieldPlayerPanelQuarterHeadingLabel
        '
        Me.FieldPlayerPanelQuarterHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelQuarterHeadingLabel.Location = New System.Drawing.Point(19, 115)
        Me.FieldPlayerPanelQuarterHeadingLabel.Name = "FieldPlayerPanelQuarterHeadingLabel"
        Me.FieldPlayerPanelQuarterHeadingLabel.Size = New System.Drawing.Size(49, 13)
        Me.FieldPlayerPanelQuarterHeadingLabel.TabIndex = 330
        Me.FieldPlayerPanelQuarterHeadingLabel.Text = "Quarter:"
        '
        'FieldPlayerPanelCurrentHeadingLabel
        '
        Me.FieldPlayerPanelCurrentHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelCurrentHeadingLabel.Location = New System.Drawing.Point(19, 92)
        Me.FieldPlayerPanelCurrentHeadingLabel.Name = "FieldPlayerPanelCurrentHeadingLabel"
        Me.FieldPlayerPanelCurrentHeadingLabel.Size = New System.Drawing.Size(49, 13)
        Me.FieldPlayerPanelCurrentHeadingLabel.TabIndex = 329
        Me.FieldPlayerPanelCurrentHeadingLabel.Text = "Current:"
        '
        'FieldPlayerPanelWarningTextBox
        '
        Me.FieldPlayerPanelWarningTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelWarningTextBox.Location = New System.Drawing.Point(72, 324)
        Me.FieldPlayerPanelWarningTextBox.Mask = "00:00"
        Me.FieldPlayerPanelWarningTextBox.Name = "FieldPlayerPanelWarningTextBox"
        Me.FieldPlayerPanelWarningTextBox.Size = New System.Drawing.Size(33, 22)
        Me.FieldPlayerPanelWarningTextBox.TabIndex = 326
        '
        'FieldPlayerPanelApplyPlayerButton
        '
        Me.FieldPlayerPanelApplyPlayerButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelApplyPlayerButton.Location = New System.Drawing.Point(18, 462)
        Me.FieldPlayerPanelApplyPlayerButton.Name = "FieldPlayerPanelApplyPlayerButton"
        Me.FieldPlayerPanelApplyPlayerButton.Size = New System.Drawing.Size(128, 23)
        Me.FieldPlayerPanelApplyPlayerButton.TabIndex = 325
        Me.FieldPlayerPanelApplyPlayerButton.Text = "Apply For All Players"
        Me.FieldPlayerPanelApplyPlayerButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelAlertHeadingLabel
        '
        Me.FieldPlayerPanelAlertHeadingLabel.AutoSize = True
        Me.FieldPlayerPanelAlertHeadingLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelAlertHeadingLabel.Location = New System.Drawing.Point(4, 304)
        Me.FieldPlayerPanelAlertHeadingLabel.Name = "FieldPlayerPanelAlertHeadingLabel"
        Me.FieldPlayerPanelAlertHeadingLabel.Size = New System.Drawing.Size(44, 13)
        Me.FieldPlayerPanelAlertHeadingLabel.TabIndex = 324
        Me.FieldPlayerPanelAlertHeadingLabel.Text = "Alerts:"
        '
        'FieldPlayerPanelReportButton
        '
        Me.FieldPlayerPanelReportButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelReportButton.Location = New System.Drawing.Point(18, 35)
        Me.FieldPlayerPanelReportButton.Name = "FieldPlayerPanelReportButton"
        Me.FieldPlayerPanelReportButton.Size = New System.Drawing.Size(128, 23)
        Me.FieldPlayerPanelReportButton.TabIndex = 323
        Me.FieldPlayerPanelReportButton.Text = "View Match Report"
        Me.FieldPlayerPanelReportButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelApplyQuarterButton
        '
        Me.FieldPlayerPanelApplyQuarterButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelApplyQuarterButton.Location = New System.Drawing.Point(18, 437)
        Me.FieldPlayerPanelApplyQuarterButton.Name = "FieldPlayerPanelApplyQuarterButton"
        Me.FieldPlayerPanelApplyQuarterButton.Size = New System.Drawing.Size(128, 23)
        Me.FieldPlayerPanelApplyQuarterButton.TabIndex = 322
    End Sub

End Class
End Namespace

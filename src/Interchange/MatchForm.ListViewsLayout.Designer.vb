Namespace Interchange
Partial Class MatchForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'FieldPlayerPanelApplyQuarterButton
        '
        Me.FieldPlayerPanelApplyQuarterButton.Text = "Apply For All Quarters"
        Me.FieldPlayerPanelApplyQuarterButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelApplyButton
        '
        Me.FieldPlayerPanelApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelApplyButton.Location = New System.Drawing.Point(18, 412)
        Me.FieldPlayerPanelApplyButton.Name = "FieldPlayerPanelApplyButton"
        Me.FieldPlayerPanelApplyButton.Size = New System.Drawing.Size(128, 23)
        Me.FieldPlayerPanelApplyButton.TabIndex = 321
        Me.FieldPlayerPanelApplyButton.Text = "Apply"
        Me.FieldPlayerPanelApplyButton.UseVisualStyleBackColor = True
        '
        'FieldPlayerPanelBenchLabel
        '
        Me.FieldPlayerPanelBenchLabel.AutoSize = True
        Me.FieldPlayerPanelBenchLabel.Location = New System.Drawing.Point(26, 379)
        Me.FieldPlayerPanelBenchLabel.Name = "FieldPlayerPanelBenchLabel"
        Me.FieldPlayerPanelBenchLabel.Size = New System.Drawing.Size(42, 13)
        Me.FieldPlayerPanelBenchLabel.TabIndex = 320
        Me.FieldPlayerPanelBenchLabel.Text = "Bench:"
        '
        'FieldPlayerPanelAlertLabel
        '
        Me.FieldPlayerPanelAlertLabel.AutoSize = True
        Me.FieldPlayerPanelAlertLabel.Location = New System.Drawing.Point(34, 353)
        Me.FieldPlayerPanelAlertLabel.Name = "FieldPlayerPanelAlertLabel"
        Me.FieldPlayerPanelAlertLabel.Size = New System.Drawing.Size(34, 13)
        Me.FieldPlayerPanelAlertLabel.TabIndex = 319
        Me.FieldPlayerPanelAlertLabel.Text = "Alert:"
        '
        'FieldPlayerPanelWarningLabel
        '
        Me.FieldPlayerPanelWarningLabel.AutoSize = True
        Me.FieldPlayerPanelWarningLabel.Location = New System.Drawing.Point(13, 327)
        Me.FieldPlayerPanelWarningLabel.Name = "FieldPlayerPanelWarningLabel"
        Me.FieldPlayerPanelWarningLabel.Size = New System.Drawing.Size(55, 13)
        Me.FieldPlayerPanelWarningLabel.TabIndex = 318
        Me.FieldPlayerPanelWarningLabel.Text = "Warning:"
        '
        'FieldPlayerPanelBenchTextBox
        '
        Me.FieldPlayerPanelBenchTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelBenchTextBox.Location = New System.Drawing.Point(72, 376)
        Me.FieldPlayerPanelBenchTextBox.Mask = "00:00"
        Me.FieldPlayerPanelBenchTextBox.Name = "FieldPlayerPanelBenchTextBox"
        Me.FieldPlayerPanelBenchTextBox.Size = New System.Drawing.Size(33, 22)
        Me.FieldPlayerPanelBenchTextBox.TabIndex = 316
        '
        'FieldPlayerPanelAlertTextBox
        '
        Me.FieldPlayerPanelAlertTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FieldPlayerPanelAlertTextBox.Location = New System.Drawing.Point(72, 350)
        Me.FieldPlayerPanelAlertTextBox.Mask = "00:00"
        Me.FieldPlayerPanelAlertTextBox.Name = "FieldPlayerPanelAlertTextBox"
        Me.FieldPlayerPanelAlertTextBox.Size = New System.Drawing.Size(33, 22)
        Me.FieldPlayerPanelAlertTextBox.TabIndex = 315
        '
        'FieldPlayerPanelNameLabel
        '
        Me.FieldPlayerPanelNameLabel.AutoEllipsis = True
        Me.FieldPlayerPanelNameLabel.AutoSize = True
        Me.FieldPlayerPanelNameLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldPlayerPanelNameLabel.Location = New System.Drawing.Point(4, 6)
        Me.FieldPlayerPanelNameLabel.Name = "FieldPlayerPanelNameLabel"
        Me.FieldPlayerPanelNameLabel.Size = New System.Drawing.Size(61, 19)
        Me.FieldPlayerPanelNameLabel.TabIndex = 0
        Me.FieldPlayerPanelNameLabel.Text = "Player"
        '
        'FieldHomeBenchPanel
        '
        Me.FieldHomeBenchPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FieldHomeBenchPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldHomeBenchPanel.Controls.Add(Me.HomeFieldRotationsListView)
        Me.FieldHomeBenchPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldHomeBenchPanel.Location = New System.Drawing.Point(0, 0)
        Me.FieldHomeBenchPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldHomeBenchPanel.Name = "FieldHomeBenchPanel"
        Me.FieldHomeBenchPanel.Size = New System.Drawing.Size(165, 649)
        Me.FieldHomeBenchPanel.TabIndex = 0
        '
        'PlayerContextMenu
        '
        Me.PlayerContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayerNameContextItem, Me.ContextMenuSeperator1, Me.InterchangeContextItem, Me.SubstituteContextItem, Me.SwitchTeamsContextMenu, Me.ContextMenuSeperator2, Me.ManualAlertContextItem, Me.DisableAlertsContextItem, Me.ContextMenuSeperator3, Me.AssessingContextItem, Me.InjuredContextItem, Me.IcedUpContextItem, Me.ContextMenuSeperator4, Me.PositionContextItem, Me.RotationContextItem, Me.ContextMenuSeperator5, Me.PlayerReportContextItem})
        Me.PlayerContextMenu.Name = "PlayerContextMenu"
        Me.PlayerContextMenu.Size = New System.Drawing.Size(184, 298)
        '
        'PlayerNameContextItem
        '
        Me.PlayerNameContextItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayerNameContextItem.Name = "PlayerNameContextItem"
        Me.PlayerNameContextItem.Size = New System.Drawing.Size(183, 22)
        Me.PlayerNameContextItem.Text = "Player"
        '
        'ContextMenuSeperator1
        '
        Me.ContextMenuSeperator1.Name = "ContextMenuSeperator1"
        Me.ContextMenuSeperator1.Size = New System.Drawing.Size(180, 6)
        '
        'InterchangeContextItem
        '
        Me.InterchangeContextItem.Name = "InterchangeContextItem"
        Me.InterchangeContextItem.Size = New System.Drawing.Size(183, 22)
        Me.InterchangeContextItem.Text = "Interchange"
        '
        'SubstituteContextItem
        '
        Me.SubstituteContextItem.CheckOnClick = True
        Me.SubstituteContextItem.Name = "SubstituteContextItem"
        Me.SubstituteContextItem.Size = New System.Drawing.Size(183, 22)
        Me.SubstituteContextItem.Text = "Substitute"
        '
        'SwitchTeamsContextMenu
        '
        Me.SwitchTeamsContextMenu.Name = "SwitchTeamsContextMenu"
        Me.SwitchTeamsContextMenu.Size = New System.Drawing.Size(183, 22)
        Me.SwitchTeamsContextMenu.Text = "Switch Teams"
        '
        'ContextMenuSeperator2
        '
        Me.ContextMenuSeperator2.Name = "ContextMenuSeperator2"
        Me.ContextMenuSeperator2.Size = New System.Drawing.Size(180, 6)
        '
        'ManualAlertContextItem
        '
        Me.ManualAlertContextItem.CheckOnClick = True
        Me.ManualAlertContextItem.Name = "ManualAlertContextItem"
        Me.ManualAlertContextItem.Size = New System.Drawing.Size(183, 22)
        Me.ManualAlertContextItem.Text = "Manual Alert"
        '
        'DisableAlertsContextItem
        '
        Me.DisableAlertsContextItem.CheckOnClick = True
        Me.DisableAlertsContextItem.Name = "DisableAlertsContextItem"
        Me.DisableAlertsContextItem.Size = New System.Drawing.Size(183, 22)
        Me.DisableAlertsContextItem.Text = "Disable Alerts"
        '
        'ContextMenuSeperator3
        '
        Me.ContextMenuSeperator3.Name = "ContextMenuSeperator3"
        Me.ContextMenuSeperator3.Size = New System.Drawing.Size(180, 6)
        '
        'AssessingContextItem
        '
        Me.AssessingContextItem.CheckOnClick = True
        Me.AssessingContextItem.Name = "AssessingContextItem"
        Me.AssessingContextItem.Size = New System.Drawing.Size(183, 22)
        Me.AssessingContextItem.Text = "Assessing"
        '
        'InjuredContextItem
        '
        Me.InjuredContextItem.CheckOnClick = True
        Me.InjuredContextItem.Name = "InjuredContextItem"
        Me.InjuredContextItem.Size = New System.Drawing.Size(183, 22)
        Me.InjuredContextItem.Text = "Injured"
        '
        'IcedUpContextItem
        '
        Me.IcedUpContextItem.CheckOnClick = True
        Me.IcedUpContextItem.Name = "IcedUpContextItem"
        Me.IcedUpContextItem.Size = New System.Drawing.Size(183, 22)
        Me.IcedUpContextItem.Text = "Iced / Limit Reached"
        '
        'ContextMenuSeperator4
        '
        Me.ContextMenuSeperator4.Name = "ContextMenuSeperator4"
        Me.ContextMenuSeperator4.Size = New System.Drawing.Size(180, 6)
        '
        'PositionContextItem
        '
        Me.PositionContextItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PositionMidfieldContextItem, Me.PositionForwardContextItem, Me.PositionBackContextItem})
        Me.PositionContextItem.Name = "PositionContextItem"
        Me.PositionContextItem.Size = New System.Drawing.Size(183, 22)
        Me.PositionContextItem.Text = "Position..."
        '
        'PositionMidfieldContextItem
        '
        Me.PositionMidfieldContextItem.CheckOnClick = True
        Me.PositionMidfieldContextItem.Name = "PositionMidfieldContextItem"
        Me.PositionMidfieldContextItem.Size = New System.Drawing.Size(118, 22)
        Me.PositionMidfieldContextItem.Text = "Midfield"
        '
        'PositionForwardContextItem
        '
        Me.PositionForwardContextItem.CheckOnClick = True
        Me.PositionForwardContextItem.Name = "PositionForwardContextItem"
        Me.PositionForwardContextItem.Size = New System.Drawing.Size(118, 22)
        Me.PositionForwardContextItem.Text = "Forward"
        '
        'PositionBackContextItem
        '
        Me.PositionBackContextItem.CheckOnClick = True
        Me.PositionBackContextItem.Name = "PositionBackContextItem"
        Me.PositionBackContextItem.Size = New System.Drawing.Size(118, 22)
        Me.PositionBackContextItem.Text = "Back"
        '
        'RotationContextItem
        '
        Me.RotationContextItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RotationNoneContextItem, Me.ToolStripSeparator4, Me.RotationBlueContextItem, Me.RotationGreenContextItem, Me.RotationOrangeContextItem, Me.RotationPinkContextItem, Me.RotationPurpleContextItem, Me.RotationRedContextItem, Me.RotationYellowContextItem})
        Me.RotationContextItem.Name = "RotationContextItem"
        Me.RotationContextItem.Size = New System.Drawing.Size(183, 22)
        Me.RotationContextItem.Text = "Rotation Group..."
        '
        'RotationNoneContextItem
        '
        Me.RotationNoneContextItem.CheckOnClick = True
        Me.RotationNoneContextItem.Name = "RotationNoneContextItem"
        Me.RotationNoneContextItem.Size = New System.Drawing.Size(113, 22)
        Me.RotationNoneContextItem.Tag = "None"
        Me.RotationNoneContextItem.Text = "None"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(110, 6)
        '
        'RotationBlueContextItem
        '
        Me.RotationBlueContextItem.CheckOnClick = True
        Me.RotationBlueContextItem.Name = "RotationBlueContextItem"
        Me.RotationBlueContextItem.Size = New System.Drawing.Size(113, 22)
        Me.RotationBlueContextItem.Tag = "Blue"
        Me.RotationBlueContextItem.Text = "Blue"
        '
        'RotationGreenContextItem
        '
        Me.RotationGreenContextItem.CheckOnClick = True
        Me.RotationGreenContextItem.Name = "RotationGreenContextItem"
        Me.RotationGreenContextItem.Size = New System.Drawing.Size(113, 22)
        Me.RotationGreenContextItem.Tag = "LawnGreen"
        Me.RotationGreenContextItem.Text = "Green"
        '
        'RotationOrangeContextItem
        '
        Me.RotationOrangeContextItem.CheckOnClick = True
        Me.RotationOrangeContextItem.Name = "RotationOrangeContextItem"
        Me.RotationOrangeContextItem.Size = New System.Drawing.Size(113, 22)
        Me.RotationOrangeContextItem.Tag = "Orange"
        Me.RotationOrangeContextItem.Text = "Orange"
        '
        'RotationPinkContextItem
        '
        Me.RotationPinkContextItem.CheckOnClick = True
        Me.RotationPinkContextItem.Name = "RotationPinkContextItem"
        Me.RotationPinkContextItem.Size = New System.Drawing.Size(113, 22)
        Me.RotationPinkContextItem.Tag = "DeepPink"
        Me.RotationPinkContextItem.Text = "Pink"
        '
        'RotationPurpleContextItem
        '
        Me.RotationPurpleContextItem.CheckOnClick = True
        Me.RotationPurpleContextItem.Name = "RotationPurpleContextItem"
        Me.RotationPurpleContextItem.Size = New System.Drawing.Size(113, 22)
        Me.RotationPurpleContextItem.Tag = "Purple"
        Me.RotationPurpleContextItem.Text = "Purple"
        '
        'RotationRedContextItem
        '
        Me.RotationRedContextItem.CheckOnClick = True
        Me.RotationRedContextItem.Name = "RotationRedContextItem"
        Me.RotationRedContextItem.Size = New System.Drawing.Size(113, 22)
        Me.RotationRedContextItem.Tag = "Red"
        Me.RotationRedContextItem.Text = "Red"
        '
        'RotationYellowContextItem
        '
        Me.RotationYellowContextItem.CheckOnClick = True
        Me.RotationYellowContextItem.Name = "RotationYellowContextItem"
        Me.RotationYellowContextItem.Size = New System.Drawing.Size(113, 22)
        Me.RotationYellowContextItem.Tag = "Yellow"
        Me.RotationYellowContextItem.Text = "Yellow"
        '
        'ContextMenuSeperator5
        '
        Me.ContextMenuSeperator5.Name = "ContextMenuSeperator5"
        Me.ContextMenuSeperator5.Size = New System.Drawing.Size(180, 6)
        '
        'PlayerReportContextItem
        '
        Me.PlayerReportContextItem.Name = "PlayerReportContextItem"
        Me.PlayerReportContextItem.Size = New System.Drawing.Size(183, 22)
        Me.PlayerReportContextItem.Text = "View Match Report..."
        '
        'MainTimer
        '
        Me.MainTimer.Interval = 996
        '
        'PlayerSettingsContextItem
        '
        Me.PlayerSettingsContextItem.Name = "PlayerSettingsContextItem"
        Me.PlayerSettingsContextItem.Size = New System.Drawing.Size(183, 22)
        Me.PlayerSettingsContextItem.Text = "Edit Player Settings..."
        '
        'MainNotifyIcon
        '
        Me.MainNotifyIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.MainNotifyIcon.BalloonTipTitle = "LanmeRel"
        Me.MainNotifyIcon.Visible = True
        '
        'HomeRotationsListView
        '
        Me.HomeRotationsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomeRotationsQuarterColumn, Me.HomeRotationsTimeColumn, Me.HomeRotationsCountColumn, Me.HomeRotationsProjectedColumn, Me.HomeRotationsSpeedColumn, Me.HomeRotationsRateColumn})
        Me.HomeRotationsListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeRotationsListView.FullRowSelect = True
        Me.HomeRotationsListView.Location = New System.Drawing.Point(0, 497)
        Me.HomeRotationsListView.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.HomeRotationsListView.Name = "HomeRotationsListView"
        Me.HomeRotationsListView.Size = New System.Drawing.Size(437, 145)
        Me.HomeRotationsListView.TabIndex = 0
        Me.HomeRotationsListView.UseCompatibleStateImageBehavior = False
        Me.HomeRotationsListView.View = System.Windows.Forms.View.Details
        '
        'HomeRotationsQuarterColumn
        '
        Me.HomeRotationsQuarterColumn.Text = "Quarter"
        Me.HomeRotationsQuarterColumn.Width = 70
        '
        'HomeRotationsTimeColumn
        '
        Me.HomeRotationsTimeColumn.Text = "Time"
        Me.HomeRotationsTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeRotationsTimeColumn.Width = 70
        '
        'HomeRotationsCountColumn
        '
        Me.HomeRotationsCountColumn.Text = "Rotations"
        Me.HomeRotationsCountColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeRotationsCountColumn.Width = 65
        '
        'HomeRotationsProjectedColumn
        '
        Me.HomeRotationsProjectedColumn.Text = "Projected"
        Me.HomeRotationsProjectedColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeRotationsProjectedColumn.Width = 65
        '
        'HomeRotationsSpeedColumn
        '
        Me.HomeRotationsSpeedColumn.Text = "Speed"
        Me.HomeRotationsSpeedColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeRotationsSpeedColumn.Width = 65
        '
        'HomeRotationsRateColumn
        '
        Me.HomeRotationsRateColumn.Text = "Rate"
        Me.HomeRotationsRateColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeRotationsRateColumn.Width = 95
        '
        'HomeBenchListView
        '
        Me.HomeBenchListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomeBenchNumberColumn, Me.HomeBenchNameColumn, Me.HomeBenchCurrentColumn, Me.HomeBenchQuarterColumn, Me.HomeBenchBenchColumn, Me.HomeBenchQuarterPercentColumn, Me.HomeBenchMatchColumn, Me.HomeBenchMatchPercentColumn, Me.HomeBenchRotationsColumn})
        Me.HomeBenchListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeBenchListView.FullRowSelect = True
        Me.HomeBenchListView.Location = New System.Drawing.Point(0, 0)
        Me.HomeBenchListView.Name = "HomeBenchListView"
        Me.HomeBenchListView.Size = New System.Drawing.Size(359, 127)
        Me.HomeBenchListView.TabIndex = 0
        Me.HomeBenchListView.UseCompatibleStateImageBehavior = False
        Me.HomeBenchListView.View = System.Windows.Forms.View.Details
        '
        'HomeBenchNumberColumn
        '
        Me.HomeBenchNumberColumn.Text = "#"
        Me.HomeBenchNumberColumn.Width = 25
        '
        'HomeBenchNameColumn
        '
        Me.HomeBenchNameColumn.Text = "Player"
        Me.HomeBenchNameColumn.Width = 110
        '
        'HomeBenchCurrentColumn
        '
        Me.HomeBenchCurrentColumn.Text = "Spell"
        Me.HomeBenchCurrentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeBenchCurrentColumn.Width = 54
        '
        'HomeBenchQuarterColumn
        '
        Me.HomeBenchQuarterColumn.Text = "Quarter"
        Me.HomeBenchQuarterColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeBenchQuarterColumn.Width = 54
        '
        'HomeBenchBenchColumn
        '
        Me.HomeBenchBenchColumn.Text = "Bench"
        Me.HomeBenchBenchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeBenchBenchColumn.Width = 54
        '
        'HomeBenchQuarterPercentColumn
        '
        Me.HomeBenchQuarterPercentColumn.Text = "Q%"
        Me.HomeBenchQuarterPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeBenchQuarterPercentColumn.Width = 54
        '
        'HomeBenchMatchColumn
        '
        Me.HomeBenchMatchColumn.Text = "Match"
        Me.HomeBenchMatchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeBenchMatchPercentColumn
        '
        Me.HomeBenchMatchPercentColumn.Text = "M%"
        Me.HomeBenchMatchPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeBenchMatchPercentColumn.Width = 54
        '
        'HomeBenchRotationsColumn
        '
        Me.HomeBenchRotationsColumn.Text = "Rotations"
        Me.HomeBenchRotationsColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeBenchRotationsColumn.Width = 63
        '
        'HomeFieldListView
        '
        Me.HomeFieldListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomeFieldNumberColumn, Me.HomeFieldNameColumn, Me.HomeFieldCurrentColumn, Me.HomeFieldQuarterColumn, Me.HomeFieldBenchColumn, Me.HomeFieldQuarterPercentColumn, Me.HomeFieldMatchColumn, Me.HomeFieldMatchPercentColumn, Me.HomeFieldRotationsColumn})
        Me.HomeFieldListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeFieldListView.FullRowSelect = True
        Me.HomeFieldListView.Location = New System.Drawing.Point(0, 0)
        Me.HomeFieldListView.Name = "HomeFieldListView"
        Me.HomeFieldListView.Size = New System.Drawing.Size(359, 511)
        Me.HomeFieldListView.TabIndex = 1
        Me.HomeFieldListView.UseCompatibleStateImageBehavior = False
        Me.HomeFieldListView.View = System.Windows.Forms.View.Details
        '
        'HomeFieldNumberColumn
        '
        Me.HomeFieldNumberColumn.Text = "#"
        Me.HomeFieldNumberColumn.Width = 25
        '
        'HomeFieldNameColumn
        '
        Me.HomeFieldNameColumn.Text = "Player"
        Me.HomeFieldNameColumn.Width = 110
        '
        'HomeFieldCurrentColumn
        '
        Me.HomeFieldCurrentColumn.Text = "Field"
        Me.HomeFieldCurrentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeFieldCurrentColumn.Width = 54
        '
        'HomeFieldQuarterColumn
        '
        Me.HomeFieldQuarterColumn.Text = "Quarter"
        Me.HomeFieldQuarterColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeFieldQuarterColumn.Width = 54
        '
        'HomeFieldBenchColumn
        '
        Me.HomeFieldBenchColumn.Text = "Bench"
        Me.HomeFieldBenchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeFieldBenchColumn.Width = 54
        '
        'HomeFieldQuarterPercentColumn
        '
        Me.HomeFieldQuarterPercentColumn.Text = "Q%"
        Me.HomeFieldQuarterPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeFieldQuarterPercentColumn.Width = 54
        '
        'HomeFieldMatchColumn
        '
        Me.HomeFieldMatchColumn.Text = "Match"
        Me.HomeFieldMatchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeFieldMatchPercentColumn
        '
        Me.HomeFieldMatchPercentColumn.Text = "M%"
        Me.HomeFieldMatchPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeFieldMatchPercentColumn.Width = 54
        '
        'HomeFieldRotationsColumn
        '
        Me.HomeFieldRotationsColumn.Text = "Rotations"
        Me.HomeFieldRotationsColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeFieldRotationsColumn.Width = 63
        '
        'HomeMonitorListView
        '
        Me.HomeMonitorListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomeMonitorNumberColumn, Me.HomeMonitorNameColumn, Me.HomeMonitorCurrentColumn, Me.HomeMonitorQuarterColumn, Me.HomeMonitorBenchColumn, Me.HomeMonitorQuarterPercentColumn, Me.HomeMonitorMatchColumn, Me.HomeMonitorMatchPercentColumn, Me.HomeMonitorRotationsColumn})
        Me.HomeMonitorListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeMonitorListView.FullRowSelect = True
        Me.HomeMonitorListView.Location = New System.Drawing.Point(0, 0)
        Me.HomeMonitorListView.Name = "HomeMonitorListView"
        Me.HomeMonitorListView.Size = New System.Drawing.Size(150, 46)
        Me.HomeMonitorListView.TabIndex = 2
        Me.HomeMonitorListView.UseCompatibleStateImageBehavior = False
        Me.HomeMonitorListView.View = System.Windows.Forms.View.Details
        '
        'HomeMonitorNumberColumn
        '
        Me.HomeMonitorNumberColumn.Text = "#"
        Me.HomeMonitorNumberColumn.Width = 25
        '
        'HomeMonitorNameColumn
        '
        Me.HomeMonitorNameColumn.Text = "Player"
        Me.HomeMonitorNameColumn.Width = 110
        '
        'HomeMonitorCurrentColumn
        '
        Me.HomeMonitorCurrentColumn.Text = "Spell"
        Me.HomeMonitorCurrentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeMonitorCurrentColumn.Width = 54
        '
        'HomeMonitorQuarterColumn
        '
        Me.HomeMonitorQuarterColumn.Text = "Quarter"
        Me.HomeMonitorQuarterColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeMonitorQuarterColumn.Width = 54
        '
        'HomeMonitorBenchColumn
        '
        Me.HomeMonitorBenchColumn.Text = "Bench"
        Me.HomeMonitorBenchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeMonitorBenchColumn.Width = 54
        '
        'HomeMonitorQuarterPercentColumn
        '
        Me.HomeMonitorQuarterPercentColumn.Text = "Q%"
        Me.HomeMonitorQuarterPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeMonitorQuarterPercentColumn.Width = 54
        '
        'HomeMonitorMatchColumn
        '
        Me.HomeMonitorMatchColumn.Text = "Match"
        Me.HomeMonitorMatchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeMonitorMatchPercentColumn
        '
        Me.HomeMonitorMatchPercentColumn.Text = "M%"
        Me.HomeMonitorMatchPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeMonitorMatchPercentColumn.Width = 54
        '
        'HomeMonitorRotationsColumn
        '
        Me.HomeMonitorRotationsColumn.Text = "Rotations"
        Me.HomeMonitorRotationsColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeMonitorRotationsColumn.Width = 63
        '
        'AwayBenchListView
        '
        Me.AwayBenchListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayBenchNumberColumn, Me.AwayBenchNameColumn, Me.AwayBenchCurrentColumn, Me.AwayBenchQuarterColumn, Me.AwayBenchBenchColumn, Me.AwayBenchQuarterPercentColumn, Me.AwayBenchMatchColumn, Me.AwayBenchMatchPercentColumn, Me.AwayBenchRotationsColumn})
        Me.AwayBenchListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayBenchListView.FullRowSelect = True
        Me.AwayBenchListView.Location = New System.Drawing.Point(0, 0)
        Me.AwayBenchListView.Name = "AwayBenchListView"
        Me.AwayBenchListView.Size = New System.Drawing.Size(549, 127)
        Me.AwayBenchListView.TabIndex = 0
        Me.AwayBenchListView.UseCompatibleStateImageBehavior = False
        Me.AwayBenchListView.View = System.Windows.Forms.View.Details
        '
        'AwayBenchNumberColumn
        '
        Me.AwayBenchNumberColumn.Text = "#"
        Me.AwayBenchNumberColumn.Width = 25
        '
        'AwayBenchNameColumn
        '
        Me.AwayBenchNameColumn.Text = "Player"
        Me.AwayBenchNameColumn.Width = 110
        '
        'AwayBenchCurrentColumn
        '
        Me.AwayBenchCurrentColumn.Text = "Spell"
        Me.AwayBenchCurrentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayBenchCurrentColumn.Width = 54
        '
        'AwayBenchQuarterColumn
        '
        Me.AwayBenchQuarterColumn.Text = "Quarter"
        Me.AwayBenchQuarterColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayBenchQuarterColumn.Width = 54
        '
        'AwayBenchBenchColumn
        '
        Me.AwayBenchBenchColumn.Text = "Bench"
        Me.AwayBenchBenchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayBenchBenchColumn.Width = 54
        '
        'AwayBenchQuarterPercentColumn
        '
        Me.AwayBenchQuarterPercentColumn.Text = "Q%"
        Me.AwayBenchQuarterPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayBenchQuarterPercentColumn.Width = 54
        '
        'AwayBenchMatchColumn
        '
        Me.AwayBenchMatchColumn.Text = "Match"
        Me.AwayBenchMatchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayBenchMatchPercentColumn
        '
        Me.AwayBenchMatchPercentColumn.Text = "M%"
        Me.AwayBenchMatchPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayBenchMatchPercentColumn.Width = 54
        '
        'AwayBenchRotationsColumn
        '
        Me.AwayBenchRotationsColumn.Text = "Rotations"
        Me.AwayBenchRotationsColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayFieldListView
        '
        Me.AwayFieldListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayFieldNumberColumn, Me.AwayFieldNameColumn, Me.AwayFieldCurrentColumn, Me.AwayFieldQuarterColumn, Me.AwayFieldBenchColumn, Me.AwayFieldQuarterPercentColumn, Me.AwayFieldMatchColumn, Me.AwayFieldMatchPercentColumn, Me.AwayFieldRotationsColumn})
        Me.AwayFieldListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayFieldListView.FullRowSelect = True
        Me.AwayFieldListView.Location = New System.Drawing.Point(0, 0)
        Me.AwayFieldListView.Name = "AwayFieldListView"
        Me.AwayFieldListView.Size = New System.Drawing.Size(549, 511)
        Me.AwayFieldListView.TabIndex = 1
        Me.AwayFieldListView.UseCompatibleStateImageBehavior = False
        Me.AwayFieldListView.View = System.Windows.Forms.View.Details
        '
        'AwayFieldNumberColumn
        '
        Me.AwayFieldNumberColumn.Text = "#"
        Me.AwayFieldNumberColumn.Width = 25
        '
        'AwayFieldNameColumn
        '
        Me.AwayFieldNameColumn.Text = "Player"
        Me.AwayFieldNameColumn.Width = 110
        '
        'AwayFieldCurrentColumn
        '
        Me.AwayFieldCurrentColumn.Text = "Field"
        Me.AwayFieldCurrentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayFieldCurrentColumn.Width = 54
        '
        'AwayFieldQuarterColumn
        '
        Me.AwayFieldQuarterColumn.Text = "Quarter"
        Me.AwayFieldQuarterColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayFieldQuarterColumn.Width = 54
        '
        'AwayFieldBenchColumn
        '
        Me.AwayFieldBenchColumn.Text = "Bench"
        Me.AwayFieldBenchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayFieldBenchColumn.Width = 54
        '
        'AwayFieldQuarterPercentColumn
        '
        Me.AwayFieldQuarterPercentColumn.Text = "Q%"
        Me.AwayFieldQuarterPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayFieldQuarterPercentColumn.Width = 54
        '
        'AwayFieldMatchColumn
        '
        Me.AwayFieldMatchColumn.Text = "Match"
        Me.AwayFieldMatchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayFieldMatchPercentColumn
        '
        Me.AwayFieldMatchPercentColumn.Text = "M%"
        Me.AwayFieldMatchPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayFieldMatchPercentColumn.Width = 54
        '
        'AwayFieldRotationsColumn
        '
        Me.AwayFieldRotationsColumn.Text = "Rotations"
        Me.AwayFieldRotationsColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayMonitorListView
        '
        Me.AwayMonitorListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayMonitorNumberColumn, Me.AwayMonitorNameColumn, Me.AwayMonitorCurrentColumn, Me.AwayMonitorQuarterColumn, Me.AwayMonitorBenchColumn, Me.AwayMonitorQuarterPercentColumn, Me.AwayMonitorMatchColumn, Me.AwayMonitorMatchPercentColumn, Me.AwayMonitorRotationsColumn})
        Me.AwayMonitorListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayMonitorListView.FullRowSelect = True
        Me.AwayMonitorListView.Location = New System.Drawing.Point(0, 0)
        Me.AwayMonitorListView.Name = "AwayMonitorListView"
        Me.AwayMonitorListView.Size = New System.Drawing.Size(150, 46)
        Me.AwayMonitorListView.TabIndex = 2
        Me.AwayMonitorListView.UseCompatibleStateImageBehavior = False
        Me.AwayMonitorListView.View = System.Windows.Forms.View.Details
        '
        'AwayMonitorNumberColumn
        '
        Me.AwayMonitorNumberColumn.Text = "#"
        Me.AwayMonitorNumberColumn.Width = 25
        '
        'AwayMonitorNameColumn
        '
        Me.AwayMonitorNameColumn.Text = "Player"
        Me.AwayMonitorNameColumn.Width = 110
        '
        'AwayMonitorCurrentColumn
        '
        Me.AwayMonitorCurrentColumn.Text = "Current"
        Me.AwayMonitorCurrentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayMonitorCurrentColumn.Width = 54
        '
        'AwayMonitorQuarterColumn
        '
        Me.AwayMonitorQuarterColumn.Text = "Quarter"
        Me.AwayMonitorQuarterColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayMonitorQuarterColumn.Width = 54
        '
        'AwayMonitorBenchColumn
        '
        Me.AwayMonitorBenchColumn.Text = "Bench"
        Me.AwayMonitorBenchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayMonitorBenchColumn.Width = 54
        '
        'AwayMonitorQuarterPercentColumn
        '
        Me.AwayMonitorQuarterPercentColumn.Text = "Q%"
        Me.AwayMonitorQuarterPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayMonitorQuarterPercentColumn.Width = 54
        '
        'AwayMonitorMatchColumn
        '
        Me.AwayMonitorMatchColumn.Text = "Match"
        Me.AwayMonitorMatchColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayMonitorMatchPercentColumn
        '
        Me.AwayMonitorMatchPercentColumn.Text = "M%"
        Me.AwayMonitorMatchPercentColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayMonitorMatchPercentColumn.Width = 54
        '
        'AwayMonitorRotationsColumn
        '
        Me.AwayMonitorRotationsColumn.Text = "Rotations"
        Me.AwayMonitorRotationsColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayRotationsListView
        '
        Me.AwayRotationsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayRotationsQuarterColumn, Me.AwayRotationsTimeColumn, Me.AwayRotationsCountColumn, Me.AwayRotationsProjectedColumn, Me.AwayRotationsSpeedColumn, Me.AwayRotationsRateColumn})
        Me.AwayRotationsListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AwayRotationsListView.FullRowSelect = True
        Me.AwayRotationsListView.Location = New System.Drawing.Point(0, 497)
        Me.AwayRotationsListView.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.AwayRotationsListView.Name = "AwayRotationsListView"
        Me.AwayRotationsListView.Size = New System.Drawing.Size(442, 145)
        Me.AwayRotationsListView.TabIndex = 0
        Me.AwayRotationsListView.UseCompatibleStateImageBehavior = False
        Me.AwayRotationsListView.View = System.Windows.Forms.View.Details
        '
        'AwayRotationsQuarterColumn
        '
        Me.AwayRotationsQuarterColumn.Text = "Quarter"
        Me.AwayRotationsQuarterColumn.Width = 70
        '
        'AwayRotationsTimeColumn
        '
        Me.AwayRotationsTimeColumn.Text = "Time"
        Me.AwayRotationsTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayRotationsTimeColumn.Width = 70
        '
        'AwayRotationsCountColumn
        '
        Me.AwayRotationsCountColumn.Text = "Rotations"
        Me.AwayRotationsCountColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayRotationsCountColumn.Width = 65
        '
        'AwayRotationsProjectedColumn
        '
        Me.AwayRotationsProjectedColumn.Text = "Projected"
        Me.AwayRotationsProjectedColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayRotationsProjectedColumn.Width = 65
        '
        'AwayRotationsSpeedColumn
        '
        Me.AwayRotationsSpeedColumn.Text = "Speed"
        Me.AwayRotationsSpeedColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayRotationsSpeedColumn.Width = 65
        '
        'AwayRotationsRateColumn
        '
        Me.AwayRotationsRateColumn.Text = "Rate"
        Me.AwayRotationsRateColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayRotationsRateColumn.Width = 100
        '
        'HomePositionRotationsListView
        '
        Me.HomePositionRotationsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomePositionRotationsQuarterColumn, Me.HomePositionRotationsTimeColumn, Me.HomePositionRotationsCountColumn})
        Me.HomePositionRotationsListView.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HomePositionRotationsListView.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePositionRotationsListView.FullRowSelect = True
        Me.HomePositionRotationsListView.Location = New System.Drawing.Point(0, 503)
        Me.HomePositionRotationsListView.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.HomePositionRotationsListView.Name = "HomePositionRotationsListView"
        Me.HomePositionRotationsListView.Size = New System.Drawing.Size(193, 140)
        Me.HomePositionRotationsListView.TabIndex = 28
        Me.HomePositionRotationsListView.UseCompatibleStateImageBehavior = False
        Me.HomePositionRotationsListView.View = System.Windows.Forms.View.Details
        '
        'HomePositionRotationsQuarterColumn
        '
        Me.HomePositionRotationsQuarterColumn.Text = "Q"
        Me.HomePositionRotationsQuarterColumn.Width = 32
        '
        'HomePositionRotationsTimeColumn
        '
        Me.HomePositionRotationsTimeColumn.Text = "Time"
        Me.HomePositionRotationsTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomePositionRotationsTimeColumn.Width = 70
        '
        'HomePositionRotationsCountColumn
        '
        Me.HomePositionRotationsCountColumn.Text = "Rotations"
        Me.HomePositionRotationsCountColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomePositionRotationsCountColumn.Width = 70
        '
        'AwayFieldRotationsListView
        '
        Me.AwayFieldRotationsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayFieldRotationsQuarterColumn, Me.AwayFieldRotationsTimeColumn, Me.AwayFieldRotationsCountColumn})
        Me.AwayFieldRotationsListView.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AwayFieldRotationsListView.FullRowSelect = True
        Me.AwayFieldRotationsListView.Location = New System.Drawing.Point(0, 534)
        Me.AwayFieldRotationsListView.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.AwayFieldRotationsListView.Name = "AwayFieldRotationsListView"
        Me.AwayFieldRotationsListView.Size = New System.Drawing.Size(163, 113)
        Me.AwayFieldRotationsListView.TabIndex = 17
        Me.AwayFieldRotationsListView.UseCompatibleStateImageBehavior = False
        Me.AwayFieldRotationsListView.View = System.Windows.Forms.View.Details
        '
        'AwayFieldRotationsQuarterColumn
        '
        Me.AwayFieldRotationsQuarterColumn.Text = "Q"
        Me.AwayFieldRotationsQuarterColumn.Width = 36
        '
        'AwayFieldRotationsTimeColumn
        '
        Me.AwayFieldRotationsTimeColumn.Text = "Time"
        Me.AwayFieldRotationsTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayFieldRotationsCountColumn
        '
        Me.AwayFieldRotationsCountColumn.Text = "Rotations"
        Me.AwayFieldRotationsCountColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AwayFieldRotationsCountColumn.Width = 62
        '
        'HomeRotationListView
        '
        Me.HomeRotationListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomeRotationNumberColumn, Me.HomeRotationPlayerColumn, Me.HomeRotationTimeColumn})
        Me.HomeRotationListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HomeRotationListView.FullRowSelect = True
        Me.HomeRotationListView.Location = New System.Drawing.Point(0, 0)
        Me.HomeRotationListView.Name = "HomeRotationListView"
        Me.HomeRotationListView.Size = New System.Drawing.Size(163, 647)
        Me.HomeRotationListView.TabIndex = 12
        Me.HomeRotationListView.UseCompatibleStateImageBehavior = False
        Me.HomeRotationListView.View = System.Windows.Forms.View.Details
        '
        'HomeRotationNumberColumn
        '
        Me.HomeRotationNumberColumn.Text = "#"
        Me.HomeRotationNumberColumn.Width = 25
        '
        'HomeRotationPlayerColumn
        '
        Me.HomeRotationPlayerColumn.Text = "Player"
        Me.HomeRotationPlayerColumn.Width = 93
        '
        'HomeRotationTimeColumn
        '
        Me.HomeRotationTimeColumn.Text = "Time"
        Me.HomeRotationTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeRotationTimeColumn.Width = 40
        '
        'HomeFieldRotationsListView
        '
        Me.HomeFieldRotationsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomeFieldRotationsQuarterColumn, Me.HomeFieldRotationsTimeColumn, Me.HomeFieldRotationsCountColumn})
        Me.HomeFieldRotationsListView.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HomeFieldRotationsListView.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeFieldRotationsListView.FullRowSelect = True
        Me.HomeFieldRotationsListView.Location = New System.Drawing.Point(0, 534)
        Me.HomeFieldRotationsListView.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.HomeFieldRotationsListView.Name = "HomeFieldRotationsListView"
        Me.HomeFieldRotationsListView.Size = New System.Drawing.Size(163, 113)
        Me.HomeFieldRotationsListView.TabIndex = 6
        Me.HomeFieldRotationsListView.UseCompatibleStateImageBehavior = False
        Me.HomeFieldRotationsListView.View = System.Windows.Forms.View.Details
        '
        'HomeFieldRotationsQuarterColumn
        '
        Me.HomeFieldRotationsQuarterColumn.Text = "Q"
        Me.HomeFieldRotationsQuarterColumn.Width = 36
        '
        'HomeFieldRotationsTimeColumn
        '
        Me.HomeFieldRotationsTimeColumn.Text = "Time"
        Me.HomeFieldRotationsTimeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeFieldRotationsCountColumn
        '
        Me.HomeFieldRotationsCountColumn.Text = "Rotations"
        Me.HomeFieldRotationsCountColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HomeFieldRotationsCountColumn.Width = 62
        '
        'FieldFieldPanel
        '
        Me.FieldFieldPanel.Controls.Add(Me.FieldRotationCountLayoutPanel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldAwayBackLabel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldAwayMidfieldLabel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldAwayForwardLabel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldHomeForwardLabel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldHomeBackLabel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldHomeMidfieldLabel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldForwardLinePanel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldBackLinePanel)
        Me.FieldFieldPanel.Controls.Add(Me.FieldDragCheckBox)
        Me.FieldFieldPanel.Controls.Add(Me.HomeLogoPictureBox)
        Me.FieldFieldPanel.Controls.Add(Me.AwayLogoPictureBox)
        Me.FieldFieldPanel.Controls.Add(Me.AwayRotationClearButton)
        Me.FieldFieldPanel.Controls.Add(Me.AwayRotationConfirmButton)
        Me.FieldFieldPanel.Controls.Add(Me.HomeNameLabel)
        Me.FieldFieldPanel.Controls.Add(Me.AwayNameLabel)
        Me.FieldFieldPanel.Controls.Add(Me.HomeRotationConfirmButton)
        Me.FieldFieldPanel.Controls.Add(Me.HomeRotationClearButton)
        Me.FieldFieldPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldFieldPanel.Location = New System.Drawing.Point(165, 0)
        Me.FieldFieldPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldFieldPanel.Name = "FieldFieldPanel"
        Me.FieldFieldPanel.Size = New System.Drawing.Size(670, 649)
        Me.FieldFieldPanel.TabIndex = 2
        '
        'FieldRotationCountLayoutPanel
        '
        Me.FieldRotationCountLayoutPanel.ColumnCount = 3
        Me.FieldRotationCountLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.FieldRotationCountLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.FieldRotationCountLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.FieldRotationCountLayoutPanel.Controls.Add(Me.FieldRotationCountSpeedPanel, 2, 0)
        Me.FieldRotationCountLayoutPanel.Controls.Add(Me.FieldRotationCountQuarterPanel, 0, 0)
        Me.FieldRotationCountLayoutPanel.Controls.Add(Me.FieldRotationCountMatchPanel, 1, 0)
        Me.FieldRotationCountLayoutPanel.Location = New System.Drawing.Point(417, 3)
        Me.FieldRotationCountLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldRotationCountLayoutPanel.Name = "FieldRotationCountLayoutPanel"
        Me.FieldRotationCountLayoutPanel.RowCount = 1
        Me.FieldRotationCountLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FieldRotationCountLayoutPanel.Size = New System.Drawing.Size(250, 48)
        Me.FieldRotationCountLayoutPanel.TabIndex = 186
        '
        'FieldRotationCountSpeedPanel
        '
        Me.FieldRotationCountSpeedPanel.BackColor = System.Drawing.Color.LightGreen
        Me.FieldRotationCountSpeedPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldRotationCountSpeedPanel.Controls.Add(Me.FieldRotationCountSpeedHeaderLabel)
        Me.FieldRotationCountSpeedPanel.Controls.Add(Me.FieldRotationCountSpeedLabel)
        Me.FieldRotationCountSpeedPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldRotationCountSpeedPanel.Location = New System.Drawing.Point(166, 0)
        Me.FieldRotationCountSpeedPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldRotationCountSpeedPanel.Name = "FieldRotationCountSpeedPanel"
        Me.FieldRotationCountSpeedPanel.Size = New System.Drawing.Size(84, 48)
        Me.FieldRotationCountSpeedPanel.TabIndex = 2
        '
        'FieldRotationCountSpeedHeaderLabel
        '
        Me.FieldRotationCountSpeedHeaderLabel.AutoSize = True
        Me.FieldRotationCountSpeedHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.FieldRotationCountSpeedHeaderLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldRotationCountSpeedHeaderLabel.Location = New System.Drawing.Point(22, -2)
        Me.FieldRotationCountSpeedHeaderLabel.Name = "FieldRotationCountSpeedHeaderLabel"
        Me.FieldRotationCountSpeedHeaderLabel.Size = New System.Drawing.Size(39, 13)
        Me.FieldRotationCountSpeedHeaderLabel.TabIndex = 21
        Me.FieldRotationCountSpeedHeaderLabel.Text = "Speed"
        '
        'FieldRotationCountSpeedLabel
        '
        Me.FieldRotationCountSpeedLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FieldRotationCountSpeedLabel.AutoSize = True
        Me.FieldRotationCountSpeedLabel.BackColor = System.Drawing.Color.Transparent
        Me.FieldRotationCountSpeedLabel.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldRotationCountSpeedLabel.Location = New System.Drawing.Point(21, 10)
        Me.FieldRotationCountSpeedLabel.Name = "FieldRotationCountSpeedLabel"
        Me.FieldRotationCountSpeedLabel.Size = New System.Drawing.Size(40, 30)
        Me.FieldRotationCountSpeedLabel.TabIndex = 22
        Me.FieldRotationCountSpeedLabel.Text = "0.0"
        '
        'FieldRotationCountQuarterPanel
        '
        Me.FieldRotationCountQuarterPanel.BackColor = System.Drawing.Color.LightGreen
        Me.FieldRotationCountQuarterPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldRotationCountQuarterPanel.Controls.Add(Me.FieldRotationCountQuarterHeaderLabel)
        Me.FieldRotationCountQuarterPanel.Controls.Add(Me.FieldRotationCountQuarterLabel)
        Me.FieldRotationCountQuarterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldRotationCountQuarterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FieldRotationCountQuarterPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldRotationCountQuarterPanel.Name = "FieldRotationCountQuarterPanel"
        Me.FieldRotationCountQuarterPanel.Size = New System.Drawing.Size(83, 48)
        Me.FieldRotationCountQuarterPanel.TabIndex = 0
        '
        'FieldRotationCountQuarterHeaderLabel
        '
        Me.FieldRotationCountQuarterHeaderLabel.AutoSize = True
        Me.FieldRotationCountQuarterHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.FieldRotationCountQuarterHeaderLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldRotationCountQuarterHeaderLabel.Location = New System.Drawing.Point(17, -2)
        Me.FieldRotationCountQuarterHeaderLabel.Name = "FieldRotationCountQuarterHeaderLabel"
        Me.FieldRotationCountQuarterHeaderLabel.Size = New System.Drawing.Size(46, 13)
        Me.FieldRotationCountQuarterHeaderLabel.TabIndex = 20
        Me.FieldRotationCountQuarterHeaderLabel.Text = "Quarter"
        '
        'FieldRotationCountQuarterLabel
        '
        Me.FieldRotationCountQuarterLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FieldRotationCountQuarterLabel.AutoSize = True
        Me.FieldRotationCountQuarterLabel.BackColor = System.Drawing.Color.Transparent
        Me.FieldRotationCountQuarterLabel.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldRotationCountQuarterLabel.Location = New System.Drawing.Point(20, 2)
        Me.FieldRotationCountQuarterLabel.Name = "FieldRotationCountQuarterLabel"
        Me.FieldRotationCountQuarterLabel.Size = New System.Drawing.Size(40, 47)
        Me.FieldRotationCountQuarterLabel.TabIndex = 19
        Me.FieldRotationCountQuarterLabel.Text = "0"
        '
        'FieldRotationCountMatchPanel
        '
        Me.FieldRotationCountMatchPanel.BackColor = System.Drawing.Color.LightGreen
        Me.FieldRotationCountMatchPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldRotationCountMatchPanel.Controls.Add(Me.FieldRotationCountMatchHeaderLabel)
        Me.FieldRotationCountMatchPanel.Controls.Add(Me.FieldRotationCountMatchLabel)
        Me.FieldRotationCountMatchPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldRotationCountMatchPanel.Location = New System.Drawing.Point(83, 0)
        Me.FieldRotationCountMatchPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldRotationCountMatchPanel.Name = "FieldRotationCountMatchPanel"
        Me.FieldRotationCountMatchPanel.Size = New System.Drawing.Size(83, 48)
        Me.FieldRotationCountMatchPanel.TabIndex = 1
        '
        'FieldRotationCountMatchHeaderLabel
        '
        Me.FieldRotationCountMatchHeaderLabel.AutoSize = True
        Me.FieldRotationCountMatchHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.FieldRotationCountMatchHeaderLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldRotationCountMatchHeaderLabel.Location = New System.Drawing.Point(20, -2)
        Me.FieldRotationCountMatchHeaderLabel.Name = "FieldRotationCountMatchHeaderLabel"
        Me.FieldRotationCountMatchHeaderLabel.Size = New System.Drawing.Size(40, 13)
        Me.FieldRotationCountMatchHeaderLabel.TabIndex = 21
        Me.FieldRotationCountMatchHeaderLabel.Text = "Match"
        '
        'FieldRotationCountMatchLabel
        '
        Me.FieldRotationCountMatchLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FieldRotationCountMatchLabel.AutoSize = True
        Me.FieldRotationCountMatchLabel.BackColor = System.Drawing.Color.Transparent
        Me.FieldRotationCountMatchLabel.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldRotationCountMatchLabel.Location = New System.Drawing.Point(20, 2)
        Me.FieldRotationCountMatchLabel.Name = "FieldRotationCountMatchLabel"
        Me.FieldRotationCountMatchLabel.Size = New System.Drawing.Size(40, 47)
        Me.FieldRotationCountMatchLabel.TabIndex = 22
        Me.FieldRotationCountMatchLabel.Text = "0"
        '
        'FieldAwayBackLabel
        '
        Me.FieldAwayBackLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldAwayBackLabel.AutoSize = True
        Me.FieldAwayBackLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldAwayBackLabel.ForeColor = System.Drawing.Color.Gray
        Me.FieldAwayBackLabel.Location = New System.Drawing.Point(629, 421)
        Me.FieldAwayBackLabel.Name = "FieldAwayBackLabel"
        Me.FieldAwayBackLabel.Size = New System.Drawing.Size(36, 13)
        Me.FieldAwayBackLabel.TabIndex = 185
        Me.FieldAwayBackLabel.Text = "Backs"
        '
        'FieldAwayMidfieldLabel
        '
        Me.FieldAwayMidfieldLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldAwayMidfieldLabel.AutoSize = True
        Me.FieldAwayMidfieldLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldAwayMidfieldLabel.ForeColor = System.Drawing.Color.Gray
        Me.FieldAwayMidfieldLabel.Location = New System.Drawing.Point(599, 241)
        Me.FieldAwayMidfieldLabel.Name = "FieldAwayMidfieldLabel"
        Me.FieldAwayMidfieldLabel.Size = New System.Drawing.Size(66, 13)
        Me.FieldAwayMidfieldLabel.TabIndex = 184
        Me.FieldAwayMidfieldLabel.Text = "Midfielders"
        '
        'FieldAwayForwardLabel
        '
        Me.FieldAwayForwardLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldAwayForwardLabel.AutoSize = True
        Me.FieldAwayForwardLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldAwayForwardLabel.ForeColor = System.Drawing.Color.Gray
        Me.FieldAwayForwardLabel.Location = New System.Drawing.Point(610, 219)
        Me.FieldAwayForwardLabel.Name = "FieldAwayForwardLabel"
        Me.FieldAwayForwardLabel.Size = New System.Drawing.Size(55, 13)
        Me.FieldAwayForwardLabel.TabIndex = 183
        Me.FieldAwayForwardLabel.Text = "Forwards"
        '
        'FieldHomeForwardLabel
        '
        Me.FieldHomeForwardLabel.AutoSize = True
        Me.FieldHomeForwardLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldHomeForwardLabel.ForeColor = System.Drawing.Color.Gray
        Me.FieldHomeForwardLabel.Location = New System.Drawing.Point(3, 421)
    End Sub

End Class
End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlayerSettingsForm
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
        Me.ManagingPlayerButton = New System.Windows.Forms.Button()
        Me.ManagingPlayerLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.QuarterAlertPanel = New System.Windows.Forms.Panel()
        Me.QuarterAlertAllOkButton = New System.Windows.Forms.Button()
        Me.QuarterAlertQuarterLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertQuarterComboBox = New System.Windows.Forms.ComboBox()
        Me.QuarterAlertOkButton = New System.Windows.Forms.Button()
        Me.QuarterAlertCancelButton = New System.Windows.Forms.Button()
        Me.QuarterAlertTitleLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertGroupBox = New System.Windows.Forms.GroupBox()
        Me.QuarterAlertReadyLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertPercentAlertLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertMinutesAlertLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertFieldAlertLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertPercentWarningLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertMinutesWarningLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertFieldWarningLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertReadyTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.QuarterAlertBenchLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertFieldAlertTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.QuarterAlertFieldWarningTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.QuarterAlertMinutesAlertTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.QuarterAlertPercentAlertUpDown = New System.Windows.Forms.NumericUpDown()
        Me.QuarterAlertAlertLabel = New System.Windows.Forms.Label()
        Me.QuarterAlertMinutesWarningTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.QuarterAlertPercentWarningUpDown = New System.Windows.Forms.NumericUpDown()
        Me.QuarterAlertWarningLabel = New System.Windows.Forms.Label()
        Me.MatchAlertPanel = New System.Windows.Forms.Panel()
        Me.MatchAlertPercentAlertLabel = New System.Windows.Forms.Label()
        Me.MatchAlertMinutesAlertLabel = New System.Windows.Forms.Label()
        Me.MatchAlertPercentWarningLabel = New System.Windows.Forms.Label()
        Me.MatchAlertMinutesWarningLabel = New System.Windows.Forms.Label()
        Me.MatchAlertOkButton = New System.Windows.Forms.Button()
        Me.MatchAlertMinutesAlertTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.MatchAlertPercentAlertUpDown = New System.Windows.Forms.NumericUpDown()
        Me.MatchAlertAlertLabel = New System.Windows.Forms.Label()
        Me.MatchAlertMinutesWarningTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.MatchAlertPercentWarningUpDown = New System.Windows.Forms.NumericUpDown()
        Me.MatchAlertWarningLabel = New System.Windows.Forms.Label()
        Me.MatchAlertCancelButton = New System.Windows.Forms.Button()
        Me.CreateNewTitleLabel = New System.Windows.Forms.Label()
        Me.ManageTypePanel = New System.Windows.Forms.Panel()
        Me.ManageTypeMatchAlertButton = New System.Windows.Forms.Button()
        Me.ManageTypeQuarterAlertButton = New System.Windows.Forms.Button()
        Me.ManageTypeMatchSettingsButton = New System.Windows.Forms.Button()
        Me.MatchSettingsPanel = New System.Windows.Forms.Panel()
        Me.MatchSettingOkButton = New System.Windows.Forms.Button()
        Me.MatchSettingsAlertsNoRadioButton = New System.Windows.Forms.RadioButton()
        Me.MatchSettingsAlertsYesRadioButton = New System.Windows.Forms.RadioButton()
        Me.MatchSettingsAlertsLabel = New System.Windows.Forms.Label()
        Me.MatchSettingsCancelButton = New System.Windows.Forms.Button()
        Me.MatchSettingsRotationComboBox = New System.Windows.Forms.ComboBox()
        Me.MatchSettingsRotationLabel = New System.Windows.Forms.Label()
        Me.MatchSettingsTitleLabel = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPlayerLeagueComboBox = New System.Windows.Forms.ComboBox()
        Me.SelectPlayerLeagueLabel = New System.Windows.Forms.Label()
        Me.SelectPlayerTeamComboBox = New System.Windows.Forms.ComboBox()
        Me.SelectPlayerTeamLabel = New System.Windows.Forms.Label()
        Me.SelectPlayerOkButton = New System.Windows.Forms.Button()
        Me.SelectPlayerTitleLabel = New System.Windows.Forms.Label()
        Me.SelectPlayerPlayerComboBox = New System.Windows.Forms.ComboBox()
        Me.SelectPlayerPlayerLabel = New System.Windows.Forms.Label()
        Me.SelectPlayerIDComboBox = New System.Windows.Forms.ComboBox()
        Me.SelectPlayerPanel = New System.Windows.Forms.Panel()
        Me.QuarterAlertPanel.SuspendLayout()
        Me.QuarterAlertGroupBox.SuspendLayout()
        CType(Me.QuarterAlertPercentAlertUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuarterAlertPercentWarningUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MatchAlertPanel.SuspendLayout()
        CType(Me.MatchAlertPercentAlertUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MatchAlertPercentWarningUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ManageTypePanel.SuspendLayout()
        Me.MatchSettingsPanel.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SelectPlayerPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ManagingPlayerButton
        '
        Me.ManagingPlayerButton.Location = New System.Drawing.Point(417, 32)
        Me.ManagingPlayerButton.Name = "ManagingPlayerButton"
        Me.ManagingPlayerButton.Size = New System.Drawing.Size(75, 23)
        Me.ManagingPlayerButton.TabIndex = 212
        Me.ManagingPlayerButton.Text = "Change"
        Me.ManagingPlayerButton.UseVisualStyleBackColor = True
        Me.ManagingPlayerButton.Visible = False
        '
        'ManagingPlayerLabel
        '
        Me.ManagingPlayerLabel.AutoSize = True
        Me.ManagingPlayerLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManagingPlayerLabel.Location = New System.Drawing.Point(9, 33)
        Me.ManagingPlayerLabel.Name = "ManagingPlayerLabel"
        Me.ManagingPlayerLabel.Size = New System.Drawing.Size(176, 20)
        Me.ManagingPlayerLabel.TabIndex = 205
        Me.ManagingPlayerLabel.Text = "Managing: Player Name"
        Me.ManagingPlayerLabel.Visible = False
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(417, 517)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 206
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'QuarterAlertPanel
        '
        Me.QuarterAlertPanel.BackColor = System.Drawing.Color.White
        Me.QuarterAlertPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuarterAlertPanel.Controls.Add(Me.QuarterAlertAllOkButton)
        Me.QuarterAlertPanel.Controls.Add(Me.QuarterAlertQuarterLabel)
        Me.QuarterAlertPanel.Controls.Add(Me.QuarterAlertQuarterComboBox)
        Me.QuarterAlertPanel.Controls.Add(Me.QuarterAlertOkButton)
        Me.QuarterAlertPanel.Controls.Add(Me.QuarterAlertCancelButton)
        Me.QuarterAlertPanel.Controls.Add(Me.QuarterAlertTitleLabel)
        Me.QuarterAlertPanel.Controls.Add(Me.QuarterAlertGroupBox)
        Me.QuarterAlertPanel.Location = New System.Drawing.Point(12, 61)
        Me.QuarterAlertPanel.Name = "QuarterAlertPanel"
        Me.QuarterAlertPanel.Size = New System.Drawing.Size(480, 450)
        Me.QuarterAlertPanel.TabIndex = 211
        Me.QuarterAlertPanel.Visible = False
        '
        'QuarterAlertAllOkButton
        '
        Me.QuarterAlertAllOkButton.Location = New System.Drawing.Point(38, 413)
        Me.QuarterAlertAllOkButton.Name = "QuarterAlertAllOkButton"
        Me.QuarterAlertAllOkButton.Size = New System.Drawing.Size(154, 23)
        Me.QuarterAlertAllOkButton.TabIndex = 304
        Me.QuarterAlertAllOkButton.Text = "Apply For Each Quarter"
        Me.QuarterAlertAllOkButton.UseVisualStyleBackColor = True
        '
        'QuarterAlertQuarterLabel
        '
        Me.QuarterAlertQuarterLabel.AutoSize = True
        Me.QuarterAlertQuarterLabel.Location = New System.Drawing.Point(109, 61)
        Me.QuarterAlertQuarterLabel.Name = "QuarterAlertQuarterLabel"
        Me.QuarterAlertQuarterLabel.Size = New System.Drawing.Size(49, 13)
        Me.QuarterAlertQuarterLabel.TabIndex = 242
        Me.QuarterAlertQuarterLabel.Text = "Quarter:"
        '
        'QuarterAlertQuarterComboBox
        '
        Me.QuarterAlertQuarterComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.QuarterAlertQuarterComboBox.FormattingEnabled = True
        Me.QuarterAlertQuarterComboBox.Items.AddRange(New Object() {"Quarter 1", "Quarter 2", "Quarter 3", "Quarter 4"})
        Me.QuarterAlertQuarterComboBox.Location = New System.Drawing.Point(161, 59)
        Me.QuarterAlertQuarterComboBox.Name = "QuarterAlertQuarterComboBox"
        Me.QuarterAlertQuarterComboBox.Size = New System.Drawing.Size(210, 21)
        Me.QuarterAlertQuarterComboBox.Sorted = True
        Me.QuarterAlertQuarterComboBox.TabIndex = 241
        '
        'QuarterAlertOkButton
        '
        Me.QuarterAlertOkButton.Location = New System.Drawing.Point(286, 413)
        Me.QuarterAlertOkButton.Name = "QuarterAlertOkButton"
        Me.QuarterAlertOkButton.Size = New System.Drawing.Size(75, 23)
        Me.QuarterAlertOkButton.TabIndex = 240
        Me.QuarterAlertOkButton.Text = "Apply"
        Me.QuarterAlertOkButton.UseVisualStyleBackColor = True
        '
        'QuarterAlertCancelButton
        '
        Me.QuarterAlertCancelButton.Location = New System.Drawing.Point(367, 413)
        Me.QuarterAlertCancelButton.Name = "QuarterAlertCancelButton"
        Me.QuarterAlertCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.QuarterAlertCancelButton.TabIndex = 72
        Me.QuarterAlertCancelButton.Text = "Cancel"
        Me.QuarterAlertCancelButton.UseVisualStyleBackColor = True
        '
        'QuarterAlertTitleLabel
        '
        Me.QuarterAlertTitleLabel.AutoSize = True
        Me.QuarterAlertTitleLabel.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuarterAlertTitleLabel.Location = New System.Drawing.Point(36, 11)
        Me.QuarterAlertTitleLabel.Name = "QuarterAlertTitleLabel"
        Me.QuarterAlertTitleLabel.Size = New System.Drawing.Size(406, 25)
        Me.QuarterAlertTitleLabel.TabIndex = 67
        Me.QuarterAlertTitleLabel.Text = "Interchange Quarter Warnings/Alerts"
        '
        'QuarterAlertGroupBox
        '
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertReadyLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertPercentAlertLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertMinutesAlertLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertFieldAlertLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertPercentWarningLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertMinutesWarningLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertFieldWarningLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertReadyTextBox)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertBenchLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertFieldAlertTextBox)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertFieldWarningTextBox)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertMinutesAlertTextBox)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertPercentAlertUpDown)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertAlertLabel)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertMinutesWarningTextBox)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertPercentWarningUpDown)
        Me.QuarterAlertGroupBox.Controls.Add(Me.QuarterAlertWarningLabel)
        Me.QuarterAlertGroupBox.Location = New System.Drawing.Point(38, 92)
        Me.QuarterAlertGroupBox.Name = "QuarterAlertGroupBox"
        Me.QuarterAlertGroupBox.Size = New System.Drawing.Size(404, 303)
        Me.QuarterAlertGroupBox.TabIndex = 303
        Me.QuarterAlertGroupBox.TabStop = False
        Me.QuarterAlertGroupBox.Text = "Settings"
        '
        'QuarterAlertReadyLabel
        '
        Me.QuarterAlertReadyLabel.AutoSize = True
        Me.QuarterAlertReadyLabel.Location = New System.Drawing.Point(76, 261)
        Me.QuarterAlertReadyLabel.Name = "QuarterAlertReadyLabel"
        Me.QuarterAlertReadyLabel.Size = New System.Drawing.Size(140, 13)
        Me.QuarterAlertReadyLabel.TabIndex = 326
        Me.QuarterAlertReadyLabel.Text = "Player is ready to go after:"
        '
        'QuarterAlertPercentAlertLabel
        '
        Me.QuarterAlertPercentAlertLabel.AutoSize = True
        Me.QuarterAlertPercentAlertLabel.Location = New System.Drawing.Point(76, 201)
        Me.QuarterAlertPercentAlertLabel.Name = "QuarterAlertPercentAlertLabel"
        Me.QuarterAlertPercentAlertLabel.Size = New System.Drawing.Size(136, 13)
        Me.QuarterAlertPercentAlertLabel.TabIndex = 325
        Me.QuarterAlertPercentAlertLabel.Text = "Quarter % is higher than:"
        '
        'QuarterAlertMinutesAlertLabel
        '
        Me.QuarterAlertMinutesAlertLabel.AutoSize = True
        Me.QuarterAlertMinutesAlertLabel.Location = New System.Drawing.Point(76, 178)
        Me.QuarterAlertMinutesAlertLabel.Name = "QuarterAlertMinutesAlertLabel"
        Me.QuarterAlertMinutesAlertLabel.Size = New System.Drawing.Size(176, 13)
        Me.QuarterAlertMinutesAlertLabel.TabIndex = 324
        Me.QuarterAlertMinutesAlertLabel.Text = "Quarter minutes are higher than:"
        '
        'QuarterAlertFieldAlertLabel
        '
        Me.QuarterAlertFieldAlertLabel.AutoSize = True
        Me.QuarterAlertFieldAlertLabel.Location = New System.Drawing.Point(76, 155)
        Me.QuarterAlertFieldAlertLabel.Name = "QuarterAlertFieldAlertLabel"
        Me.QuarterAlertFieldAlertLabel.Size = New System.Drawing.Size(188, 13)
        Me.QuarterAlertFieldAlertLabel.TabIndex = 323
        Me.QuarterAlertFieldAlertLabel.Text = "Player is on the field for more than:"
        '
        'QuarterAlertPercentWarningLabel
        '
        Me.QuarterAlertPercentWarningLabel.AutoSize = True
        Me.QuarterAlertPercentWarningLabel.Location = New System.Drawing.Point(76, 96)
        Me.QuarterAlertPercentWarningLabel.Name = "QuarterAlertPercentWarningLabel"
        Me.QuarterAlertPercentWarningLabel.Size = New System.Drawing.Size(136, 13)
        Me.QuarterAlertPercentWarningLabel.TabIndex = 322
        Me.QuarterAlertPercentWarningLabel.Text = "Quarter % is higher than:"
        '
        'QuarterAlertMinutesWarningLabel
        '
        Me.QuarterAlertMinutesWarningLabel.AutoSize = True
        Me.QuarterAlertMinutesWarningLabel.Location = New System.Drawing.Point(76, 72)
        Me.QuarterAlertMinutesWarningLabel.Name = "QuarterAlertMinutesWarningLabel"
        Me.QuarterAlertMinutesWarningLabel.Size = New System.Drawing.Size(176, 13)
        Me.QuarterAlertMinutesWarningLabel.TabIndex = 321
        Me.QuarterAlertMinutesWarningLabel.Text = "Quarter minutes are higher than:"
        '
        'QuarterAlertFieldWarningLabel
        '
        Me.QuarterAlertFieldWarningLabel.AutoSize = True
        Me.QuarterAlertFieldWarningLabel.Location = New System.Drawing.Point(76, 49)
        Me.QuarterAlertFieldWarningLabel.Name = "QuarterAlertFieldWarningLabel"
        Me.QuarterAlertFieldWarningLabel.Size = New System.Drawing.Size(188, 13)
        Me.QuarterAlertFieldWarningLabel.TabIndex = 320
        Me.QuarterAlertFieldWarningLabel.Text = "Player is on the field for more than:"
        '
        'QuarterAlertReadyTextBox
        '
        Me.QuarterAlertReadyTextBox.Location = New System.Drawing.Point(276, 258)
        Me.QuarterAlertReadyTextBox.Mask = "00:00"
        Me.QuarterAlertReadyTextBox.Name = "QuarterAlertReadyTextBox"
        Me.QuarterAlertReadyTextBox.Size = New System.Drawing.Size(74, 22)
        Me.QuarterAlertReadyTextBox.TabIndex = 319
        '
        'QuarterAlertBenchLabel
        '
        Me.QuarterAlertBenchLabel.AutoSize = True
        Me.QuarterAlertBenchLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuarterAlertBenchLabel.Location = New System.Drawing.Point(57, 235)
        Me.QuarterAlertBenchLabel.Name = "QuarterAlertBenchLabel"
        Me.QuarterAlertBenchLabel.Size = New System.Drawing.Size(124, 13)
        Me.QuarterAlertBenchLabel.TabIndex = 318
        Me.QuarterAlertBenchLabel.Text = "When on the bench..."
        '
        'QuarterAlertFieldAlertTextBox
        '
        Me.QuarterAlertFieldAlertTextBox.Location = New System.Drawing.Point(276, 152)
        Me.QuarterAlertFieldAlertTextBox.Mask = "00:00"
        Me.QuarterAlertFieldAlertTextBox.Name = "QuarterAlertFieldAlertTextBox"
        Me.QuarterAlertFieldAlertTextBox.Size = New System.Drawing.Size(74, 22)
        Me.QuarterAlertFieldAlertTextBox.TabIndex = 316
        '
        'QuarterAlertFieldWarningTextBox
        '
        Me.QuarterAlertFieldWarningTextBox.Location = New System.Drawing.Point(276, 46)
        Me.QuarterAlertFieldWarningTextBox.Mask = "00:00"
        Me.QuarterAlertFieldWarningTextBox.Name = "QuarterAlertFieldWarningTextBox"
        Me.QuarterAlertFieldWarningTextBox.Size = New System.Drawing.Size(74, 22)
        Me.QuarterAlertFieldWarningTextBox.TabIndex = 314
        '
        'QuarterAlertMinutesAlertTextBox
        '
        Me.QuarterAlertMinutesAlertTextBox.Location = New System.Drawing.Point(276, 175)
        Me.QuarterAlertMinutesAlertTextBox.Mask = "00:00"
        Me.QuarterAlertMinutesAlertTextBox.Name = "QuarterAlertMinutesAlertTextBox"
        Me.QuarterAlertMinutesAlertTextBox.Size = New System.Drawing.Size(74, 22)
        Me.QuarterAlertMinutesAlertTextBox.TabIndex = 312
        '
        'QuarterAlertPercentAlertUpDown
        '
        Me.QuarterAlertPercentAlertUpDown.Location = New System.Drawing.Point(276, 199)
        Me.QuarterAlertPercentAlertUpDown.Name = "QuarterAlertPercentAlertUpDown"
        Me.QuarterAlertPercentAlertUpDown.Size = New System.Drawing.Size(74, 22)
        Me.QuarterAlertPercentAlertUpDown.TabIndex = 311
        '
        'QuarterAlertAlertLabel
        '
        Me.QuarterAlertAlertLabel.AutoSize = True
        Me.QuarterAlertAlertLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuarterAlertAlertLabel.Location = New System.Drawing.Point(54, 129)
        Me.QuarterAlertAlertLabel.Name = "QuarterAlertAlertLabel"
        Me.QuarterAlertAlertLabel.Size = New System.Drawing.Size(98, 13)
        Me.QuarterAlertAlertLabel.TabIndex = 308
        Me.QuarterAlertAlertLabel.Text = "Alert me when..."
        '
        'QuarterAlertMinutesWarningTextBox
        '
        Me.QuarterAlertMinutesWarningTextBox.Location = New System.Drawing.Point(276, 69)
        Me.QuarterAlertMinutesWarningTextBox.Mask = "00:00"
        Me.QuarterAlertMinutesWarningTextBox.Name = "QuarterAlertMinutesWarningTextBox"
        Me.QuarterAlertMinutesWarningTextBox.Size = New System.Drawing.Size(74, 22)
        Me.QuarterAlertMinutesWarningTextBox.TabIndex = 307
        '
        'QuarterAlertPercentWarningUpDown
        '
        Me.QuarterAlertPercentWarningUpDown.Location = New System.Drawing.Point(276, 94)
        Me.QuarterAlertPercentWarningUpDown.Name = "QuarterAlertPercentWarningUpDown"
        Me.QuarterAlertPercentWarningUpDown.Size = New System.Drawing.Size(74, 22)
        Me.QuarterAlertPercentWarningUpDown.TabIndex = 306
        '
        'QuarterAlertWarningLabel
        '
        Me.QuarterAlertWarningLabel.AutoSize = True
        Me.QuarterAlertWarningLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuarterAlertWarningLabel.Location = New System.Drawing.Point(54, 23)
        Me.QuarterAlertWarningLabel.Name = "QuarterAlertWarningLabel"
        Me.QuarterAlertWarningLabel.Size = New System.Drawing.Size(100, 13)
        Me.QuarterAlertWarningLabel.TabIndex = 303
        Me.QuarterAlertWarningLabel.Text = "Warn me when..."
        '
        'MatchAlertPanel
        '
        Me.MatchAlertPanel.BackColor = System.Drawing.Color.White
        Me.MatchAlertPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertPercentAlertLabel)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertMinutesAlertLabel)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertPercentWarningLabel)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertMinutesWarningLabel)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertOkButton)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertMinutesAlertTextBox)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertPercentAlertUpDown)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertAlertLabel)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertMinutesWarningTextBox)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertPercentWarningUpDown)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertWarningLabel)
        Me.MatchAlertPanel.Controls.Add(Me.MatchAlertCancelButton)
        Me.MatchAlertPanel.Controls.Add(Me.CreateNewTitleLabel)
        Me.MatchAlertPanel.Location = New System.Drawing.Point(12, 61)
        Me.MatchAlertPanel.Name = "MatchAlertPanel"
        Me.MatchAlertPanel.Size = New System.Drawing.Size(480, 450)
        Me.MatchAlertPanel.TabIndex = 210
        Me.MatchAlertPanel.Visible = False
        '
        'MatchAlertPercentAlertLabel
        '
        Me.MatchAlertPercentAlertLabel.AutoSize = True
        Me.MatchAlertPercentAlertLabel.Location = New System.Drawing.Point(120, 293)
        Me.MatchAlertPercentAlertLabel.Name = "MatchAlertPercentAlertLabel"
        Me.MatchAlertPercentAlertLabel.Size = New System.Drawing.Size(129, 13)
        Me.MatchAlertPercentAlertLabel.TabIndex = 326
        Me.MatchAlertPercentAlertLabel.Text = "Match % is higher than:"
        '
        'MatchAlertMinutesAlertLabel
        '
        Me.MatchAlertMinutesAlertLabel.AutoSize = True
        Me.MatchAlertMinutesAlertLabel.Location = New System.Drawing.Point(120, 270)
        Me.MatchAlertMinutesAlertLabel.Name = "MatchAlertMinutesAlertLabel"
        Me.MatchAlertMinutesAlertLabel.Size = New System.Drawing.Size(169, 13)
        Me.MatchAlertMinutesAlertLabel.TabIndex = 325
        Me.MatchAlertMinutesAlertLabel.Text = "Match minutes are higher than:"
        '
        'MatchAlertPercentWarningLabel
        '
        Me.MatchAlertPercentWarningLabel.AutoSize = True
        Me.MatchAlertPercentWarningLabel.Location = New System.Drawing.Point(120, 188)
        Me.MatchAlertPercentWarningLabel.Name = "MatchAlertPercentWarningLabel"
        Me.MatchAlertPercentWarningLabel.Size = New System.Drawing.Size(129, 13)
        Me.MatchAlertPercentWarningLabel.TabIndex = 324
        Me.MatchAlertPercentWarningLabel.Text = "Match % is higher than:"
        '
        'MatchAlertMinutesWarningLabel
        '
        Me.MatchAlertMinutesWarningLabel.AutoSize = True
        Me.MatchAlertMinutesWarningLabel.Location = New System.Drawing.Point(120, 164)
        Me.MatchAlertMinutesWarningLabel.Name = "MatchAlertMinutesWarningLabel"
        Me.MatchAlertMinutesWarningLabel.Size = New System.Drawing.Size(169, 13)
        Me.MatchAlertMinutesWarningLabel.TabIndex = 323
        Me.MatchAlertMinutesWarningLabel.Text = "Match minutes are higher than:"
        '
        'MatchAlertOkButton
        '
        Me.MatchAlertOkButton.Location = New System.Drawing.Point(286, 413)
        Me.MatchAlertOkButton.Name = "MatchAlertOkButton"
        Me.MatchAlertOkButton.Size = New System.Drawing.Size(75, 23)
        Me.MatchAlertOkButton.TabIndex = 289
        Me.MatchAlertOkButton.Text = "Apply"
        Me.MatchAlertOkButton.UseVisualStyleBackColor = True
        '
        'MatchAlertMinutesAlertTextBox
        '
        Me.MatchAlertMinutesAlertTextBox.Location = New System.Drawing.Point(307, 267)
        Me.MatchAlertMinutesAlertTextBox.Mask = "00:00"
        Me.MatchAlertMinutesAlertTextBox.Name = "MatchAlertMinutesAlertTextBox"
        Me.MatchAlertMinutesAlertTextBox.Size = New System.Drawing.Size(74, 22)
        Me.MatchAlertMinutesAlertTextBox.TabIndex = 288
        '
        'MatchAlertPercentAlertUpDown
        '
        Me.MatchAlertPercentAlertUpDown.Location = New System.Drawing.Point(307, 291)
        Me.MatchAlertPercentAlertUpDown.Name = "MatchAlertPercentAlertUpDown"
        Me.MatchAlertPercentAlertUpDown.Size = New System.Drawing.Size(74, 22)
        Me.MatchAlertPercentAlertUpDown.TabIndex = 287
        '
        'MatchAlertAlertLabel
        '
        Me.MatchAlertAlertLabel.AutoSize = True
        Me.MatchAlertAlertLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MatchAlertAlertLabel.Location = New System.Drawing.Point(100, 244)
        Me.MatchAlertAlertLabel.Name = "MatchAlertAlertLabel"
        Me.MatchAlertAlertLabel.Size = New System.Drawing.Size(98, 13)
        Me.MatchAlertAlertLabel.TabIndex = 284
        Me.MatchAlertAlertLabel.Text = "Alert me when..."
        '
        'MatchAlertMinutesWarningTextBox
        '
        Me.MatchAlertMinutesWarningTextBox.Location = New System.Drawing.Point(307, 161)
        Me.MatchAlertMinutesWarningTextBox.Mask = "00:00"
        Me.MatchAlertMinutesWarningTextBox.Name = "MatchAlertMinutesWarningTextBox"
        Me.MatchAlertMinutesWarningTextBox.Size = New System.Drawing.Size(74, 22)
        Me.MatchAlertMinutesWarningTextBox.TabIndex = 283
        '
        'MatchAlertPercentWarningUpDown
        '
        Me.MatchAlertPercentWarningUpDown.Location = New System.Drawing.Point(307, 186)
        Me.MatchAlertPercentWarningUpDown.Name = "MatchAlertPercentWarningUpDown"
        Me.MatchAlertPercentWarningUpDown.Size = New System.Drawing.Size(74, 22)
        Me.MatchAlertPercentWarningUpDown.TabIndex = 282
        '
        'MatchAlertWarningLabel
        '
        Me.MatchAlertWarningLabel.AutoSize = True
        Me.MatchAlertWarningLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MatchAlertWarningLabel.Location = New System.Drawing.Point(100, 138)
        Me.MatchAlertWarningLabel.Name = "MatchAlertWarningLabel"
        Me.MatchAlertWarningLabel.Size = New System.Drawing.Size(100, 13)
        Me.MatchAlertWarningLabel.TabIndex = 279
        Me.MatchAlertWarningLabel.Text = "Warn me when..."
        '
        'MatchAlertCancelButton
        '
        Me.MatchAlertCancelButton.Location = New System.Drawing.Point(367, 413)
        Me.MatchAlertCancelButton.Name = "MatchAlertCancelButton"
        Me.MatchAlertCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.MatchAlertCancelButton.TabIndex = 72
        Me.MatchAlertCancelButton.Text = "Cancel"
        Me.MatchAlertCancelButton.UseVisualStyleBackColor = True
        '
        'CreateNewTitleLabel
        '
        Me.CreateNewTitleLabel.AutoSize = True
        Me.CreateNewTitleLabel.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateNewTitleLabel.Location = New System.Drawing.Point(44, 11)
        Me.CreateNewTitleLabel.Name = "CreateNewTitleLabel"
        Me.CreateNewTitleLabel.Size = New System.Drawing.Size(390, 25)
        Me.CreateNewTitleLabel.TabIndex = 66
        Me.CreateNewTitleLabel.Text = "Interchange Match Warnings/Alerts"
        '
        'ManageTypePanel
        '
        Me.ManageTypePanel.BackColor = System.Drawing.Color.White
        Me.ManageTypePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ManageTypePanel.Controls.Add(Me.ManageTypeMatchAlertButton)
        Me.ManageTypePanel.Controls.Add(Me.ManageTypeQuarterAlertButton)
        Me.ManageTypePanel.Controls.Add(Me.ManageTypeMatchSettingsButton)
        Me.ManageTypePanel.Location = New System.Drawing.Point(12, 61)
        Me.ManageTypePanel.Name = "ManageTypePanel"
        Me.ManageTypePanel.Size = New System.Drawing.Size(480, 450)
        Me.ManageTypePanel.TabIndex = 207
        Me.ManageTypePanel.Visible = False
        '
        'ManageTypeMatchAlertButton
        '
        Me.ManageTypeMatchAlertButton.Location = New System.Drawing.Point(128, 264)
        Me.ManageTypeMatchAlertButton.Name = "ManageTypeMatchAlertButton"
        Me.ManageTypeMatchAlertButton.Size = New System.Drawing.Size(224, 43)
        Me.ManageTypeMatchAlertButton.TabIndex = 14
        Me.ManageTypeMatchAlertButton.Text = "Interchange Match Warnings/Alerts"
        Me.ManageTypeMatchAlertButton.UseVisualStyleBackColor = True
        '
        'ManageTypeQuarterAlertButton
        '
        Me.ManageTypeQuarterAlertButton.Location = New System.Drawing.Point(128, 204)
        Me.ManageTypeQuarterAlertButton.Name = "ManageTypeQuarterAlertButton"
        Me.ManageTypeQuarterAlertButton.Size = New System.Drawing.Size(224, 43)
        Me.ManageTypeQuarterAlertButton.TabIndex = 13
        Me.ManageTypeQuarterAlertButton.Text = "Interchange Quarter Warnings/Alerts"
        Me.ManageTypeQuarterAlertButton.UseVisualStyleBackColor = True
        '
        'ManageTypeMatchSettingsButton
        '
        Me.ManageTypeMatchSettingsButton.Location = New System.Drawing.Point(128, 144)
        Me.ManageTypeMatchSettingsButton.Name = "ManageTypeMatchSettingsButton"
        Me.ManageTypeMatchSettingsButton.Size = New System.Drawing.Size(224, 43)
        Me.ManageTypeMatchSettingsButton.TabIndex = 12
        Me.ManageTypeMatchSettingsButton.Text = "Interchange Match Settings"
        Me.ManageTypeMatchSettingsButton.UseVisualStyleBackColor = True
        '
        'MatchSettingsPanel
        '
        Me.MatchSettingsPanel.BackColor = System.Drawing.Color.White
        Me.MatchSettingsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MatchSettingsPanel.Controls.Add(Me.MatchSettingOkButton)
        Me.MatchSettingsPanel.Controls.Add(Me.MatchSettingsAlertsNoRadioButton)
        Me.MatchSettingsPanel.Controls.Add(Me.MatchSettingsAlertsYesRadioButton)
        Me.MatchSettingsPanel.Controls.Add(Me.MatchSettingsAlertsLabel)
        Me.MatchSettingsPanel.Controls.Add(Me.MatchSettingsCancelButton)
        Me.MatchSettingsPanel.Controls.Add(Me.MatchSettingsRotationComboBox)
        Me.MatchSettingsPanel.Controls.Add(Me.MatchSettingsRotationLabel)
        Me.MatchSettingsPanel.Controls.Add(Me.MatchSettingsTitleLabel)
        Me.MatchSettingsPanel.Location = New System.Drawing.Point(12, 61)
        Me.MatchSettingsPanel.Name = "MatchSettingsPanel"
        Me.MatchSettingsPanel.Size = New System.Drawing.Size(480, 450)
        Me.MatchSettingsPanel.TabIndex = 208
        Me.MatchSettingsPanel.Visible = False
        '
        'MatchSettingOkButton
        '
        Me.MatchSettingOkButton.Location = New System.Drawing.Point(286, 413)
        Me.MatchSettingOkButton.Name = "MatchSettingOkButton"
        Me.MatchSettingOkButton.Size = New System.Drawing.Size(75, 23)
        Me.MatchSettingOkButton.TabIndex = 83
        Me.MatchSettingOkButton.Text = "Apply"
        Me.MatchSettingOkButton.UseVisualStyleBackColor = True
        '
        'MatchSettingsAlertsNoRadioButton
        '
        Me.MatchSettingsAlertsNoRadioButton.AutoSize = True
        Me.MatchSettingsAlertsNoRadioButton.Location = New System.Drawing.Point(230, 110)
        Me.MatchSettingsAlertsNoRadioButton.Name = "MatchSettingsAlertsNoRadioButton"
        Me.MatchSettingsAlertsNoRadioButton.Size = New System.Drawing.Size(40, 17)
        Me.MatchSettingsAlertsNoRadioButton.TabIndex = 74
        Me.MatchSettingsAlertsNoRadioButton.TabStop = True
        Me.MatchSettingsAlertsNoRadioButton.Text = "No"
        Me.MatchSettingsAlertsNoRadioButton.UseVisualStyleBackColor = True
        '
        'MatchSettingsAlertsYesRadioButton
        '
        Me.MatchSettingsAlertsYesRadioButton.AutoSize = True
        Me.MatchSettingsAlertsYesRadioButton.Location = New System.Drawing.Point(163, 110)
        Me.MatchSettingsAlertsYesRadioButton.Name = "MatchSettingsAlertsYesRadioButton"
        Me.MatchSettingsAlertsYesRadioButton.Size = New System.Drawing.Size(41, 17)
        Me.MatchSettingsAlertsYesRadioButton.TabIndex = 73
        Me.MatchSettingsAlertsYesRadioButton.TabStop = True
        Me.MatchSettingsAlertsYesRadioButton.Text = "Yes"
        Me.MatchSettingsAlertsYesRadioButton.UseVisualStyleBackColor = True
        '
        'MatchSettingsAlertsLabel
        '
        Me.MatchSettingsAlertsLabel.AutoSize = True
        Me.MatchSettingsAlertsLabel.Location = New System.Drawing.Point(160, 94)
        Me.MatchSettingsAlertsLabel.Name = "MatchSettingsAlertsLabel"
        Me.MatchSettingsAlertsLabel.Size = New System.Drawing.Size(153, 13)
        Me.MatchSettingsAlertsLabel.TabIndex = 72
        Me.MatchSettingsAlertsLabel.Text = "Enable Alerts For This Player:"
        '
        'MatchSettingsCancelButton
        '
        Me.MatchSettingsCancelButton.Location = New System.Drawing.Point(367, 413)
        Me.MatchSettingsCancelButton.Name = "MatchSettingsCancelButton"
        Me.MatchSettingsCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.MatchSettingsCancelButton.TabIndex = 71
        Me.MatchSettingsCancelButton.Text = "Cancel"
        Me.MatchSettingsCancelButton.UseVisualStyleBackColor = True
        '
        'MatchSettingsRotationComboBox
        '
        Me.MatchSettingsRotationComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MatchSettingsRotationComboBox.FormattingEnabled = True
        Me.MatchSettingsRotationComboBox.Items.AddRange(New Object() {"None", "Blue", "Green", "Orange", "Pink", "Purple", "Red", "Yellow"})
        Me.MatchSettingsRotationComboBox.Location = New System.Drawing.Point(163, 168)
        Me.MatchSettingsRotationComboBox.Name = "MatchSettingsRotationComboBox"
        Me.MatchSettingsRotationComboBox.Size = New System.Drawing.Size(156, 21)
        Me.MatchSettingsRotationComboBox.TabIndex = 68
        '
        'MatchSettingsRotationLabel
        '
        Me.MatchSettingsRotationLabel.AutoSize = True
        Me.MatchSettingsRotationLabel.Location = New System.Drawing.Point(160, 153)
        Me.MatchSettingsRotationLabel.Name = "MatchSettingsRotationLabel"
        Me.MatchSettingsRotationLabel.Size = New System.Drawing.Size(132, 13)
        Me.MatchSettingsRotationLabel.TabIndex = 67
        Me.MatchSettingsRotationLabel.Text = "Default Rotation Group:"
        '
        'MatchSettingsTitleLabel
        '
        Me.MatchSettingsTitleLabel.AutoSize = True
        Me.MatchSettingsTitleLabel.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MatchSettingsTitleLabel.Location = New System.Drawing.Point(88, 11)
        Me.MatchSettingsTitleLabel.Name = "MatchSettingsTitleLabel"
        Me.MatchSettingsTitleLabel.Size = New System.Drawing.Size(303, 25)
        Me.MatchSettingsTitleLabel.TabIndex = 65
        Me.MatchSettingsTitleLabel.Text = "Interchange Match Settings"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(500, 24)
        Me.MenuStrip1.TabIndex = 213
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportMenuItem, Me.ExportMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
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
        'SelectPlayerLeagueComboBox
        '
        Me.SelectPlayerLeagueComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectPlayerLeagueComboBox.FormattingEnabled = True
        Me.SelectPlayerLeagueComboBox.Location = New System.Drawing.Point(161, 196)
        Me.SelectPlayerLeagueComboBox.Name = "SelectPlayerLeagueComboBox"
        Me.SelectPlayerLeagueComboBox.Size = New System.Drawing.Size(210, 21)
        Me.SelectPlayerLeagueComboBox.Sorted = True
        Me.SelectPlayerLeagueComboBox.TabIndex = 11
        '
        'SelectPlayerLeagueLabel
        '
        Me.SelectPlayerLeagueLabel.AutoSize = True
        Me.SelectPlayerLeagueLabel.Location = New System.Drawing.Point(109, 198)
        Me.SelectPlayerLeagueLabel.Name = "SelectPlayerLeagueLabel"
        Me.SelectPlayerLeagueLabel.Size = New System.Drawing.Size(47, 13)
        Me.SelectPlayerLeagueLabel.TabIndex = 12
        Me.SelectPlayerLeagueLabel.Text = "League:"
        Me.SelectPlayerLeagueLabel.UseWaitCursor = True
        '
        'SelectPlayerTeamComboBox
        '
        Me.SelectPlayerTeamComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectPlayerTeamComboBox.FormattingEnabled = True
        Me.SelectPlayerTeamComboBox.Items.AddRange(New Object() {"Select league"})
        Me.SelectPlayerTeamComboBox.Location = New System.Drawing.Point(161, 222)
        Me.SelectPlayerTeamComboBox.Name = "SelectPlayerTeamComboBox"
        Me.SelectPlayerTeamComboBox.Size = New System.Drawing.Size(210, 21)
        Me.SelectPlayerTeamComboBox.Sorted = True
        Me.SelectPlayerTeamComboBox.TabIndex = 13
        '
        'SelectPlayerTeamLabel
        '
        Me.SelectPlayerTeamLabel.AutoSize = True
        Me.SelectPlayerTeamLabel.Location = New System.Drawing.Point(118, 225)
        Me.SelectPlayerTeamLabel.Name = "SelectPlayerTeamLabel"
        Me.SelectPlayerTeamLabel.Size = New System.Drawing.Size(36, 13)
        Me.SelectPlayerTeamLabel.TabIndex = 14
        Me.SelectPlayerTeamLabel.Text = "Team:"
        Me.SelectPlayerTeamLabel.UseWaitCursor = True
        '
        'SelectPlayerOkButton
        '
        Me.SelectPlayerOkButton.Enabled = False
        Me.SelectPlayerOkButton.Location = New System.Drawing.Point(296, 298)
        Me.SelectPlayerOkButton.Name = "SelectPlayerOkButton"
        Me.SelectPlayerOkButton.Size = New System.Drawing.Size(75, 23)
        Me.SelectPlayerOkButton.TabIndex = 15
        Me.SelectPlayerOkButton.Text = "Select"
        Me.SelectPlayerOkButton.UseVisualStyleBackColor = True
        '
        'SelectPlayerTitleLabel
        '
        Me.SelectPlayerTitleLabel.AutoSize = True
        Me.SelectPlayerTitleLabel.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectPlayerTitleLabel.Location = New System.Drawing.Point(142, 130)
        Me.SelectPlayerTitleLabel.Name = "SelectPlayerTitleLabel"
        Me.SelectPlayerTitleLabel.Size = New System.Drawing.Size(192, 29)
        Me.SelectPlayerTitleLabel.TabIndex = 16
        Me.SelectPlayerTitleLabel.Text = "Select Player..."
        '
        'SelectPlayerPlayerComboBox
        '
        Me.SelectPlayerPlayerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectPlayerPlayerComboBox.FormattingEnabled = True
        Me.SelectPlayerPlayerComboBox.Items.AddRange(New Object() {"Select league"})
        Me.SelectPlayerPlayerComboBox.Location = New System.Drawing.Point(161, 248)
        Me.SelectPlayerPlayerComboBox.Name = "SelectPlayerPlayerComboBox"
        Me.SelectPlayerPlayerComboBox.Size = New System.Drawing.Size(210, 21)
        Me.SelectPlayerPlayerComboBox.TabIndex = 17
        '
        'SelectPlayerPlayerLabel
        '
        Me.SelectPlayerPlayerLabel.AutoSize = True
        Me.SelectPlayerPlayerLabel.Location = New System.Drawing.Point(115, 251)
        Me.SelectPlayerPlayerLabel.Name = "SelectPlayerPlayerLabel"
        Me.SelectPlayerPlayerLabel.Size = New System.Drawing.Size(40, 13)
        Me.SelectPlayerPlayerLabel.TabIndex = 18
        Me.SelectPlayerPlayerLabel.Text = "Player:"
        Me.SelectPlayerPlayerLabel.UseWaitCursor = True
        '
        'SelectPlayerIDComboBox
        '
        Me.SelectPlayerIDComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectPlayerIDComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectPlayerIDComboBox.FormattingEnabled = True
        Me.SelectPlayerIDComboBox.Items.AddRange(New Object() {"Select league"})
        Me.SelectPlayerIDComboBox.Location = New System.Drawing.Point(377, 248)
        Me.SelectPlayerIDComboBox.Name = "SelectPlayerIDComboBox"
        Me.SelectPlayerIDComboBox.Size = New System.Drawing.Size(65, 21)
        Me.SelectPlayerIDComboBox.TabIndex = 19
        Me.SelectPlayerIDComboBox.Visible = False
        '
        'SelectPlayerPanel
        '
        Me.SelectPlayerPanel.BackColor = System.Drawing.Color.White
        Me.SelectPlayerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerIDComboBox)
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerPlayerLabel)
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerPlayerComboBox)
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerTitleLabel)
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerOkButton)
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerTeamLabel)
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerTeamComboBox)
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerLeagueLabel)
        Me.SelectPlayerPanel.Controls.Add(Me.SelectPlayerLeagueComboBox)
        Me.SelectPlayerPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectPlayerPanel.Location = New System.Drawing.Point(12, 33)
        Me.SelectPlayerPanel.Name = "SelectPlayerPanel"
        Me.SelectPlayerPanel.Size = New System.Drawing.Size(480, 450)
        Me.SelectPlayerPanel.TabIndex = 209
        '
        'PlayerSettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 551)
        Me.Controls.Add(Me.ManagingPlayerButton)
        Me.Controls.Add(Me.ManagingPlayerLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ManageTypePanel)
        Me.Controls.Add(Me.MatchSettingsPanel)
        Me.Controls.Add(Me.SelectPlayerPanel)
        Me.Controls.Add(Me.QuarterAlertPanel)
        Me.Controls.Add(Me.MatchAlertPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PlayerSettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PlayerSettingsForm"
        Me.QuarterAlertPanel.ResumeLayout(False)
        Me.QuarterAlertPanel.PerformLayout()
        Me.QuarterAlertGroupBox.ResumeLayout(False)
        Me.QuarterAlertGroupBox.PerformLayout()
        CType(Me.QuarterAlertPercentAlertUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuarterAlertPercentWarningUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MatchAlertPanel.ResumeLayout(False)
        Me.MatchAlertPanel.PerformLayout()
        CType(Me.MatchAlertPercentAlertUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MatchAlertPercentWarningUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ManageTypePanel.ResumeLayout(False)
        Me.MatchSettingsPanel.ResumeLayout(False)
        Me.MatchSettingsPanel.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SelectPlayerPanel.ResumeLayout(False)
        Me.SelectPlayerPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ManagingPlayerButton As System.Windows.Forms.Button
    Private WithEvents OkButton As System.Windows.Forms.Button
    Private WithEvents QuarterAlertPanel As System.Windows.Forms.Panel
    Private WithEvents QuarterAlertTitleLabel As System.Windows.Forms.Label
    Private WithEvents MatchAlertPanel As System.Windows.Forms.Panel
    Private WithEvents CreateNewTitleLabel As System.Windows.Forms.Label
    Private WithEvents ManageTypePanel As System.Windows.Forms.Panel
    Private WithEvents ManageTypeMatchAlertButton As System.Windows.Forms.Button
    Private WithEvents ManageTypeQuarterAlertButton As System.Windows.Forms.Button
    Private WithEvents ManageTypeMatchSettingsButton As System.Windows.Forms.Button
    Private WithEvents MatchSettingsPanel As System.Windows.Forms.Panel
    Private WithEvents MatchSettingsTitleLabel As System.Windows.Forms.Label
    Friend WithEvents MatchSettingsRotationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MatchSettingsRotationLabel As System.Windows.Forms.Label
    Friend WithEvents MatchSettingsAlertsYesRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MatchSettingsAlertsLabel As System.Windows.Forms.Label
    Friend WithEvents MatchSettingsCancelButton As System.Windows.Forms.Button
    Friend WithEvents QuarterAlertOkButton As System.Windows.Forms.Button
    Friend WithEvents QuarterAlertCancelButton As System.Windows.Forms.Button
    Friend WithEvents MatchAlertOkButton As System.Windows.Forms.Button
    Friend WithEvents MatchAlertMinutesAlertTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MatchAlertPercentAlertUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MatchAlertAlertLabel As System.Windows.Forms.Label
    Friend WithEvents MatchAlertMinutesWarningTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MatchAlertPercentWarningUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MatchAlertWarningLabel As System.Windows.Forms.Label
    Friend WithEvents MatchAlertCancelButton As System.Windows.Forms.Button
    Friend WithEvents MatchSettingOkButton As System.Windows.Forms.Button
    Friend WithEvents MatchSettingsAlertsNoRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents QuarterAlertQuarterLabel As System.Windows.Forms.Label
    Private WithEvents QuarterAlertQuarterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents QuarterAlertGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents QuarterAlertReadyTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents QuarterAlertBenchLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterAlertFieldAlertTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents QuarterAlertFieldWarningTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents QuarterAlertMinutesAlertTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents QuarterAlertPercentAlertUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents QuarterAlertAlertLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterAlertMinutesWarningTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents QuarterAlertPercentWarningUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents QuarterAlertWarningLabel As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuarterAlertReadyLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterAlertPercentAlertLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterAlertMinutesAlertLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterAlertFieldAlertLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterAlertPercentWarningLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterAlertMinutesWarningLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterAlertFieldWarningLabel As System.Windows.Forms.Label
    Friend WithEvents MatchAlertPercentAlertLabel As System.Windows.Forms.Label
    Friend WithEvents MatchAlertMinutesAlertLabel As System.Windows.Forms.Label
    Friend WithEvents MatchAlertPercentWarningLabel As System.Windows.Forms.Label
    Friend WithEvents MatchAlertMinutesWarningLabel As System.Windows.Forms.Label
    Private WithEvents SelectPlayerLeagueComboBox As System.Windows.Forms.ComboBox
    Private WithEvents SelectPlayerLeagueLabel As System.Windows.Forms.Label
    Private WithEvents SelectPlayerTeamComboBox As System.Windows.Forms.ComboBox
    Private WithEvents SelectPlayerTeamLabel As System.Windows.Forms.Label
    Private WithEvents SelectPlayerOkButton As System.Windows.Forms.Button
    Private WithEvents SelectPlayerTitleLabel As System.Windows.Forms.Label
    Private WithEvents SelectPlayerPlayerComboBox As System.Windows.Forms.ComboBox
    Private WithEvents SelectPlayerPlayerLabel As System.Windows.Forms.Label
    Private WithEvents SelectPlayerIDComboBox As System.Windows.Forms.ComboBox
    Private WithEvents SelectPlayerPanel As System.Windows.Forms.Panel
    Friend WithEvents ManagingPlayerLabel As System.Windows.Forms.Label
    Friend WithEvents ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuarterAlertAllOkButton As System.Windows.Forms.Button
End Class

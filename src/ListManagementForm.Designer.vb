<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListManagementForm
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
        Me.OkButton = New System.Windows.Forms.Button
        Me.EditExistingPanel = New System.Windows.Forms.Panel
        Me.EditExistingCancelButton = New System.Windows.Forms.Button
        Me.EditExistingTitleLabel = New System.Windows.Forms.Label
        Me.EditExistingDeleteButton = New System.Windows.Forms.Button
        Me.EditExistingPlayerLabel = New System.Windows.Forms.Label
        Me.EditExistingPlayerComboBox = New System.Windows.Forms.ComboBox
        Me.EditExistingOkButton = New System.Windows.Forms.Button
        Me.EditExistingGroupBox = New System.Windows.Forms.GroupBox
        Me.EditExistingIDTextBox = New System.Windows.Forms.TextBox
        Me.EditExistingCustomNameNoteLabel = New System.Windows.Forms.Label
        Me.EditExistingCustomNameTextBox = New System.Windows.Forms.TextBox
        Me.EditExistingCustomNameLabel = New System.Windows.Forms.Label
        Me.EditExistingLastNameTextBox = New System.Windows.Forms.TextBox
        Me.EditExistingLastNameLabel = New System.Windows.Forms.Label
        Me.EditExistingFirstNameTextBox = New System.Windows.Forms.TextBox
        Me.EditExistingFirstNameLabel = New System.Windows.Forms.Label
        Me.EditExistingNumberTextBox = New System.Windows.Forms.TextBox
        Me.EditExistingNumberLabel = New System.Windows.Forms.Label
        Me.CreateNewPanel = New System.Windows.Forms.Panel
        Me.CreateNewCancelButton = New System.Windows.Forms.Button
        Me.CreateNewTitleLabel = New System.Windows.Forms.Label
        Me.CreateNewOkButton = New System.Windows.Forms.Button
        Me.CreateNewDetailsGroupBox = New System.Windows.Forms.GroupBox
        Me.CreateNewCustomNameNoteLabel = New System.Windows.Forms.Label
        Me.CreateNewCustomNameTextBox = New System.Windows.Forms.TextBox
        Me.CreateNewCustomNameLabel = New System.Windows.Forms.Label
        Me.CreateNewLastNameTextBox = New System.Windows.Forms.TextBox
        Me.CreateNewLastNameLabel = New System.Windows.Forms.Label
        Me.CreateNewFirstNameTextBox = New System.Windows.Forms.TextBox
        Me.CreateNewFirstNameLabel = New System.Windows.Forms.Label
        Me.CreateNewNumberTextBox = New System.Windows.Forms.TextBox
        Me.CreateNewNumberLabel = New System.Windows.Forms.Label
        Me.AddExistingPanel = New System.Windows.Forms.Panel
        Me.AddExistingCancelButton = New System.Windows.Forms.Button
        Me.AddExistingNumberTextBox = New System.Windows.Forms.TextBox
        Me.AddExistingNumberLabel = New System.Windows.Forms.Label
        Me.AddExistingLabel = New System.Windows.Forms.Label
        Me.AddExistingPlayerLabel = New System.Windows.Forms.Label
        Me.AddExistingPlayerComboBox = New System.Windows.Forms.ComboBox
        Me.AddExistingTeamLabel = New System.Windows.Forms.Label
        Me.AddExistingTeamComboBox = New System.Windows.Forms.ComboBox
        Me.AddExistingLeagueLabel = New System.Windows.Forms.Label
        Me.AddExistingLeagueComboBox = New System.Windows.Forms.ComboBox
        Me.AddExistingOkButton = New System.Windows.Forms.Button
        Me.ManageTypePanel = New System.Windows.Forms.Panel
        Me.ManageTypeEditExistingButton = New System.Windows.Forms.Button
        Me.ManageTypeCreateNewButton = New System.Windows.Forms.Button
        Me.ManageTypeAddExistingButton = New System.Windows.Forms.Button
        Me.ManagingTeamLabel = New System.Windows.Forms.Label
        Me.SelectTeamPanel = New System.Windows.Forms.Panel
        Me.SelectTeamTitleLabel = New System.Windows.Forms.Label
        Me.SelectTeamOkButton = New System.Windows.Forms.Button
        Me.SelectTeamTeamLabel = New System.Windows.Forms.Label
        Me.SelectTeamTeamComboBox = New System.Windows.Forms.ComboBox
        Me.SelectTeamLeagueLabel = New System.Windows.Forms.Label
        Me.SelectTeamLeagueComboBox = New System.Windows.Forms.ComboBox
        Me.ManagingTeamButton = New System.Windows.Forms.Button
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditExistingPanel.SuspendLayout()
        Me.EditExistingGroupBox.SuspendLayout()
        Me.CreateNewPanel.SuspendLayout()
        Me.CreateNewDetailsGroupBox.SuspendLayout()
        Me.AddExistingPanel.SuspendLayout()
        Me.ManageTypePanel.SuspendLayout()
        Me.SelectTeamPanel.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(357, 442)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 51
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'EditExistingPanel
        '
        Me.EditExistingPanel.BackColor = System.Drawing.Color.White
        Me.EditExistingPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EditExistingPanel.Controls.Add(Me.EditExistingCancelButton)
        Me.EditExistingPanel.Controls.Add(Me.EditExistingTitleLabel)
        Me.EditExistingPanel.Controls.Add(Me.EditExistingDeleteButton)
        Me.EditExistingPanel.Controls.Add(Me.EditExistingPlayerLabel)
        Me.EditExistingPanel.Controls.Add(Me.EditExistingPlayerComboBox)
        Me.EditExistingPanel.Controls.Add(Me.EditExistingOkButton)
        Me.EditExistingPanel.Controls.Add(Me.EditExistingGroupBox)
        Me.EditExistingPanel.Location = New System.Drawing.Point(12, 61)
        Me.EditExistingPanel.Name = "EditExistingPanel"
        Me.EditExistingPanel.Size = New System.Drawing.Size(420, 375)
        Me.EditExistingPanel.TabIndex = 68
        Me.EditExistingPanel.Visible = False
        '
        'EditExistingCancelButton
        '
        Me.EditExistingCancelButton.Location = New System.Drawing.Point(269, 297)
        Me.EditExistingCancelButton.Name = "EditExistingCancelButton"
        Me.EditExistingCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.EditExistingCancelButton.TabIndex = 8
        Me.EditExistingCancelButton.Text = "Cancel"
        Me.EditExistingCancelButton.UseVisualStyleBackColor = True
        '
        'EditExistingTitleLabel
        '
        Me.EditExistingTitleLabel.AutoSize = True
        Me.EditExistingTitleLabel.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditExistingTitleLabel.Location = New System.Drawing.Point(103, 11)
        Me.EditExistingTitleLabel.Name = "EditExistingTitleLabel"
        Me.EditExistingTitleLabel.Size = New System.Drawing.Size(215, 25)
        Me.EditExistingTitleLabel.TabIndex = 67
        Me.EditExistingTitleLabel.Text = "Edit Existing Player"
        '
        'EditExistingDeleteButton
        '
        Me.EditExistingDeleteButton.Enabled = False
        Me.EditExistingDeleteButton.Location = New System.Drawing.Point(188, 297)
        Me.EditExistingDeleteButton.Name = "EditExistingDeleteButton"
        Me.EditExistingDeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.EditExistingDeleteButton.TabIndex = 7
        Me.EditExistingDeleteButton.Text = "Delete"
        Me.EditExistingDeleteButton.UseVisualStyleBackColor = True
        '
        'EditExistingPlayerLabel
        '
        Me.EditExistingPlayerLabel.AutoSize = True
        Me.EditExistingPlayerLabel.Location = New System.Drawing.Point(90, 62)
        Me.EditExistingPlayerLabel.Name = "EditExistingPlayerLabel"
        Me.EditExistingPlayerLabel.Size = New System.Drawing.Size(40, 13)
        Me.EditExistingPlayerLabel.TabIndex = 61
        Me.EditExistingPlayerLabel.Text = "Player:"
        Me.EditExistingPlayerLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EditExistingPlayerComboBox
        '
        Me.EditExistingPlayerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EditExistingPlayerComboBox.FormattingEnabled = True
        Me.EditExistingPlayerComboBox.Location = New System.Drawing.Point(134, 59)
        Me.EditExistingPlayerComboBox.Name = "EditExistingPlayerComboBox"
        Me.EditExistingPlayerComboBox.Size = New System.Drawing.Size(210, 21)
        Me.EditExistingPlayerComboBox.Sorted = True
        Me.EditExistingPlayerComboBox.TabIndex = 0
        '
        'EditExistingOkButton
        '
        Me.EditExistingOkButton.Enabled = False
        Me.EditExistingOkButton.Location = New System.Drawing.Point(107, 297)
        Me.EditExistingOkButton.Name = "EditExistingOkButton"
        Me.EditExistingOkButton.Size = New System.Drawing.Size(75, 23)
        Me.EditExistingOkButton.TabIndex = 6
        Me.EditExistingOkButton.Text = "Apply"
        Me.EditExistingOkButton.UseVisualStyleBackColor = True
        '
        'EditExistingGroupBox
        '
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingIDTextBox)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingCustomNameNoteLabel)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingCustomNameTextBox)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingCustomNameLabel)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingLastNameTextBox)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingLastNameLabel)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingFirstNameTextBox)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingFirstNameLabel)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingNumberTextBox)
        Me.EditExistingGroupBox.Controls.Add(Me.EditExistingNumberLabel)
        Me.EditExistingGroupBox.Enabled = False
        Me.EditExistingGroupBox.Location = New System.Drawing.Point(27, 103)
        Me.EditExistingGroupBox.Name = "EditExistingGroupBox"
        Me.EditExistingGroupBox.Size = New System.Drawing.Size(370, 188)
        Me.EditExistingGroupBox.TabIndex = 59
        Me.EditExistingGroupBox.TabStop = False
        Me.EditExistingGroupBox.Text = "Edit Player Details"
        '
        'EditExistingIDTextBox
        '
        Me.EditExistingIDTextBox.Location = New System.Drawing.Point(237, 38)
        Me.EditExistingIDTextBox.MaxLength = 2
        Me.EditExistingIDTextBox.Name = "EditExistingIDTextBox"
        Me.EditExistingIDTextBox.Size = New System.Drawing.Size(82, 22)
        Me.EditExistingIDTextBox.TabIndex = 2
        Me.EditExistingIDTextBox.Visible = False
        '
        'EditExistingCustomNameNoteLabel
        '
        Me.EditExistingCustomNameNoteLabel.AutoSize = True
        Me.EditExistingCustomNameNoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditExistingCustomNameNoteLabel.ForeColor = System.Drawing.Color.Red
        Me.EditExistingCustomNameNoteLabel.Location = New System.Drawing.Point(48, 142)
        Me.EditExistingCustomNameNoteLabel.Name = "EditExistingCustomNameNoteLabel"
        Me.EditExistingCustomNameNoteLabel.Size = New System.Drawing.Size(271, 12)
        Me.EditExistingCustomNameNoteLabel.TabIndex = 12
        Me.EditExistingCustomNameNoteLabel.Text = "Note: If left blank, the player's custom name will be their surname"
        '
        'EditExistingCustomNameTextBox
        '
        Me.EditExistingCustomNameTextBox.Location = New System.Drawing.Point(110, 119)
        Me.EditExistingCustomNameTextBox.MaxLength = 50
        Me.EditExistingCustomNameTextBox.Name = "EditExistingCustomNameTextBox"
        Me.EditExistingCustomNameTextBox.Size = New System.Drawing.Size(209, 22)
        Me.EditExistingCustomNameTextBox.TabIndex = 5
        '
        'EditExistingCustomNameLabel
        '
        Me.EditExistingCustomNameLabel.AutoSize = True
        Me.EditExistingCustomNameLabel.Location = New System.Drawing.Point(29, 122)
        Me.EditExistingCustomNameLabel.Name = "EditExistingCustomNameLabel"
        Me.EditExistingCustomNameLabel.Size = New System.Drawing.Size(81, 13)
        Me.EditExistingCustomNameLabel.TabIndex = 8
        Me.EditExistingCustomNameLabel.Text = "Custom Name:"
        '
        'EditExistingLastNameTextBox
        '
        Me.EditExistingLastNameTextBox.Location = New System.Drawing.Point(110, 65)
        Me.EditExistingLastNameTextBox.MaxLength = 50
        Me.EditExistingLastNameTextBox.Name = "EditExistingLastNameTextBox"
        Me.EditExistingLastNameTextBox.Size = New System.Drawing.Size(209, 22)
        Me.EditExistingLastNameTextBox.TabIndex = 3
        '
        'EditExistingLastNameLabel
        '
        Me.EditExistingLastNameLabel.AutoSize = True
        Me.EditExistingLastNameLabel.Location = New System.Drawing.Point(52, 68)
        Me.EditExistingLastNameLabel.Name = "EditExistingLastNameLabel"
        Me.EditExistingLastNameLabel.Size = New System.Drawing.Size(55, 13)
        Me.EditExistingLastNameLabel.TabIndex = 6
        Me.EditExistingLastNameLabel.Text = "Surname:"
        '
        'EditExistingFirstNameTextBox
        '
        Me.EditExistingFirstNameTextBox.Location = New System.Drawing.Point(110, 91)
        Me.EditExistingFirstNameTextBox.MaxLength = 50
        Me.EditExistingFirstNameTextBox.Name = "EditExistingFirstNameTextBox"
        Me.EditExistingFirstNameTextBox.Size = New System.Drawing.Size(209, 22)
        Me.EditExistingFirstNameTextBox.TabIndex = 4
        '
        'EditExistingFirstNameLabel
        '
        Me.EditExistingFirstNameLabel.AutoSize = True
        Me.EditExistingFirstNameLabel.Location = New System.Drawing.Point(44, 94)
        Me.EditExistingFirstNameLabel.Name = "EditExistingFirstNameLabel"
        Me.EditExistingFirstNameLabel.Size = New System.Drawing.Size(64, 13)
        Me.EditExistingFirstNameLabel.TabIndex = 4
        Me.EditExistingFirstNameLabel.Text = "First Name:"
        '
        'EditExistingNumberTextBox
        '
        Me.EditExistingNumberTextBox.Location = New System.Drawing.Point(110, 38)
        Me.EditExistingNumberTextBox.MaxLength = 2
        Me.EditExistingNumberTextBox.Name = "EditExistingNumberTextBox"
        Me.EditExistingNumberTextBox.Size = New System.Drawing.Size(61, 22)
        Me.EditExistingNumberTextBox.TabIndex = 1
        '
        'EditExistingNumberLabel
        '
        Me.EditExistingNumberLabel.AutoSize = True
        Me.EditExistingNumberLabel.Location = New System.Drawing.Point(57, 41)
        Me.EditExistingNumberLabel.Name = "EditExistingNumberLabel"
        Me.EditExistingNumberLabel.Size = New System.Drawing.Size(51, 13)
        Me.EditExistingNumberLabel.TabIndex = 2
        Me.EditExistingNumberLabel.Text = "Number:"
        '
        'CreateNewPanel
        '
        Me.CreateNewPanel.BackColor = System.Drawing.Color.White
        Me.CreateNewPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CreateNewPanel.Controls.Add(Me.CreateNewCancelButton)
        Me.CreateNewPanel.Controls.Add(Me.CreateNewTitleLabel)
        Me.CreateNewPanel.Controls.Add(Me.CreateNewOkButton)
        Me.CreateNewPanel.Controls.Add(Me.CreateNewDetailsGroupBox)
        Me.CreateNewPanel.Location = New System.Drawing.Point(12, 61)
        Me.CreateNewPanel.Name = "CreateNewPanel"
        Me.CreateNewPanel.Size = New System.Drawing.Size(420, 375)
        Me.CreateNewPanel.TabIndex = 67
        Me.CreateNewPanel.Visible = False
        '
        'CreateNewCancelButton
        '
        Me.CreateNewCancelButton.Location = New System.Drawing.Point(269, 276)
        Me.CreateNewCancelButton.Name = "CreateNewCancelButton"
        Me.CreateNewCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CreateNewCancelButton.TabIndex = 5
        Me.CreateNewCancelButton.Text = "Cancel"
        Me.CreateNewCancelButton.UseVisualStyleBackColor = True
        '
        'CreateNewTitleLabel
        '
        Me.CreateNewTitleLabel.AutoSize = True
        Me.CreateNewTitleLabel.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateNewTitleLabel.Location = New System.Drawing.Point(107, 11)
        Me.CreateNewTitleLabel.Name = "CreateNewTitleLabel"
        Me.CreateNewTitleLabel.Size = New System.Drawing.Size(206, 25)
        Me.CreateNewTitleLabel.TabIndex = 66
        Me.CreateNewTitleLabel.Text = "Create New Player"
        '
        'CreateNewOkButton
        '
        Me.CreateNewOkButton.Enabled = False
        Me.CreateNewOkButton.Location = New System.Drawing.Point(188, 276)
        Me.CreateNewOkButton.Name = "CreateNewOkButton"
        Me.CreateNewOkButton.Size = New System.Drawing.Size(75, 23)
        Me.CreateNewOkButton.TabIndex = 4
        Me.CreateNewOkButton.Text = "Add"
        Me.CreateNewOkButton.UseVisualStyleBackColor = True
        '
        'CreateNewDetailsGroupBox
        '
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewCustomNameNoteLabel)
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewCustomNameTextBox)
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewCustomNameLabel)
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewLastNameTextBox)
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewLastNameLabel)
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewFirstNameTextBox)
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewFirstNameLabel)
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewNumberTextBox)
        Me.CreateNewDetailsGroupBox.Controls.Add(Me.CreateNewNumberLabel)
        Me.CreateNewDetailsGroupBox.Location = New System.Drawing.Point(27, 80)
        Me.CreateNewDetailsGroupBox.Name = "CreateNewDetailsGroupBox"
        Me.CreateNewDetailsGroupBox.Size = New System.Drawing.Size(370, 190)
        Me.CreateNewDetailsGroupBox.TabIndex = 59
        Me.CreateNewDetailsGroupBox.TabStop = False
        Me.CreateNewDetailsGroupBox.Text = "New Player Details"
        '
        'CreateNewCustomNameNoteLabel
        '
        Me.CreateNewCustomNameNoteLabel.AutoSize = True
        Me.CreateNewCustomNameNoteLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateNewCustomNameNoteLabel.ForeColor = System.Drawing.Color.Red
        Me.CreateNewCustomNameNoteLabel.Location = New System.Drawing.Point(48, 146)
        Me.CreateNewCustomNameNoteLabel.Name = "CreateNewCustomNameNoteLabel"
        Me.CreateNewCustomNameNoteLabel.Size = New System.Drawing.Size(271, 12)
        Me.CreateNewCustomNameNoteLabel.TabIndex = 11
        Me.CreateNewCustomNameNoteLabel.Text = "Note: If left blank, the player's custom name will be their surname"
        '
        'CreateNewCustomNameTextBox
        '
        Me.CreateNewCustomNameTextBox.Location = New System.Drawing.Point(110, 122)
        Me.CreateNewCustomNameTextBox.MaxLength = 50
        Me.CreateNewCustomNameTextBox.Name = "CreateNewCustomNameTextBox"
        Me.CreateNewCustomNameTextBox.Size = New System.Drawing.Size(209, 22)
        Me.CreateNewCustomNameTextBox.TabIndex = 3
        '
        'CreateNewCustomNameLabel
        '
        Me.CreateNewCustomNameLabel.AutoSize = True
        Me.CreateNewCustomNameLabel.Location = New System.Drawing.Point(28, 125)
        Me.CreateNewCustomNameLabel.Name = "CreateNewCustomNameLabel"
        Me.CreateNewCustomNameLabel.Size = New System.Drawing.Size(81, 13)
        Me.CreateNewCustomNameLabel.TabIndex = 8
        Me.CreateNewCustomNameLabel.Text = "Custom Name:"
        '
        'CreateNewLastNameTextBox
        '
        Me.CreateNewLastNameTextBox.Location = New System.Drawing.Point(110, 68)
        Me.CreateNewLastNameTextBox.MaxLength = 50
        Me.CreateNewLastNameTextBox.Name = "CreateNewLastNameTextBox"
        Me.CreateNewLastNameTextBox.Size = New System.Drawing.Size(209, 22)
        Me.CreateNewLastNameTextBox.TabIndex = 1
        '
        'CreateNewLastNameLabel
        '
        Me.CreateNewLastNameLabel.AutoSize = True
        Me.CreateNewLastNameLabel.Location = New System.Drawing.Point(52, 71)
        Me.CreateNewLastNameLabel.Name = "CreateNewLastNameLabel"
        Me.CreateNewLastNameLabel.Size = New System.Drawing.Size(55, 13)
        Me.CreateNewLastNameLabel.TabIndex = 6
        Me.CreateNewLastNameLabel.Text = "Surname:"
        '
        'CreateNewFirstNameTextBox
        '
        Me.CreateNewFirstNameTextBox.Location = New System.Drawing.Point(110, 94)
        Me.CreateNewFirstNameTextBox.MaxLength = 50
        Me.CreateNewFirstNameTextBox.Name = "CreateNewFirstNameTextBox"
        Me.CreateNewFirstNameTextBox.Size = New System.Drawing.Size(209, 22)
        Me.CreateNewFirstNameTextBox.TabIndex = 2
        '
        'CreateNewFirstNameLabel
        '
        Me.CreateNewFirstNameLabel.AutoSize = True
        Me.CreateNewFirstNameLabel.Location = New System.Drawing.Point(43, 97)
        Me.CreateNewFirstNameLabel.Name = "CreateNewFirstNameLabel"
        Me.CreateNewFirstNameLabel.Size = New System.Drawing.Size(64, 13)
        Me.CreateNewFirstNameLabel.TabIndex = 4
        Me.CreateNewFirstNameLabel.Text = "First Name:"
        '
        'CreateNewNumberTextBox
        '
        Me.CreateNewNumberTextBox.Location = New System.Drawing.Point(110, 41)
        Me.CreateNewNumberTextBox.MaxLength = 2
        Me.CreateNewNumberTextBox.Name = "CreateNewNumberTextBox"
        Me.CreateNewNumberTextBox.Size = New System.Drawing.Size(61, 22)
        Me.CreateNewNumberTextBox.TabIndex = 0
        '
        'CreateNewNumberLabel
        '
        Me.CreateNewNumberLabel.AutoSize = True
        Me.CreateNewNumberLabel.Location = New System.Drawing.Point(57, 44)
        Me.CreateNewNumberLabel.Name = "CreateNewNumberLabel"
        Me.CreateNewNumberLabel.Size = New System.Drawing.Size(51, 13)
        Me.CreateNewNumberLabel.TabIndex = 2
        Me.CreateNewNumberLabel.Text = "Number:"
        '
        'AddExistingPanel
        '
        Me.AddExistingPanel.BackColor = System.Drawing.Color.White
        Me.AddExistingPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AddExistingPanel.Controls.Add(Me.AddExistingCancelButton)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingNumberTextBox)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingNumberLabel)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingLabel)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingPlayerLabel)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingPlayerComboBox)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingTeamLabel)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingTeamComboBox)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingLeagueLabel)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingLeagueComboBox)
        Me.AddExistingPanel.Controls.Add(Me.AddExistingOkButton)
        Me.AddExistingPanel.Location = New System.Drawing.Point(12, 61)
        Me.AddExistingPanel.Name = "AddExistingPanel"
        Me.AddExistingPanel.Size = New System.Drawing.Size(420, 375)
        Me.AddExistingPanel.TabIndex = 65
        Me.AddExistingPanel.Visible = False
        '
        'AddExistingCancelButton
        '
        Me.AddExistingCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AddExistingCancelButton.Location = New System.Drawing.Point(269, 243)
        Me.AddExistingCancelButton.Name = "AddExistingCancelButton"
        Me.AddExistingCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.AddExistingCancelButton.TabIndex = 5
        Me.AddExistingCancelButton.Text = "Cancel"
        Me.AddExistingCancelButton.UseVisualStyleBackColor = True
        '
        'AddExistingNumberTextBox
        '
        Me.AddExistingNumberTextBox.Location = New System.Drawing.Point(134, 193)
        Me.AddExistingNumberTextBox.MaxLength = 2
        Me.AddExistingNumberTextBox.Name = "AddExistingNumberTextBox"
        Me.AddExistingNumberTextBox.Size = New System.Drawing.Size(61, 22)
        Me.AddExistingNumberTextBox.TabIndex = 3
        '
        'AddExistingNumberLabel
        '
        Me.AddExistingNumberLabel.AutoSize = True
        Me.AddExistingNumberLabel.Location = New System.Drawing.Point(80, 196)
        Me.AddExistingNumberLabel.Name = "AddExistingNumberLabel"
        Me.AddExistingNumberLabel.Size = New System.Drawing.Size(51, 13)
        Me.AddExistingNumberLabel.TabIndex = 66
        Me.AddExistingNumberLabel.Text = "Number:"
        '
        'AddExistingLabel
        '
        Me.AddExistingLabel.AutoSize = True
        Me.AddExistingLabel.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddExistingLabel.Location = New System.Drawing.Point(42, 11)
        Me.AddExistingLabel.Name = "AddExistingLabel"
        Me.AddExistingLabel.Size = New System.Drawing.Size(337, 25)
        Me.AddExistingLabel.TabIndex = 65
        Me.AddExistingLabel.Text = "Add Player From Another Team"
        '
        'AddExistingPlayerLabel
        '
        Me.AddExistingPlayerLabel.AutoSize = True
        Me.AddExistingPlayerLabel.Location = New System.Drawing.Point(87, 169)
        Me.AddExistingPlayerLabel.Name = "AddExistingPlayerLabel"
        Me.AddExistingPlayerLabel.Size = New System.Drawing.Size(40, 13)
        Me.AddExistingPlayerLabel.TabIndex = 64
        Me.AddExistingPlayerLabel.Text = "Player:"
        Me.AddExistingPlayerLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AddExistingPlayerComboBox
        '
        Me.AddExistingPlayerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AddExistingPlayerComboBox.FormattingEnabled = True
        Me.AddExistingPlayerComboBox.Items.AddRange(New Object() {"Select league"})
        Me.AddExistingPlayerComboBox.Location = New System.Drawing.Point(134, 166)
        Me.AddExistingPlayerComboBox.Name = "AddExistingPlayerComboBox"
        Me.AddExistingPlayerComboBox.Size = New System.Drawing.Size(210, 21)
        Me.AddExistingPlayerComboBox.Sorted = True
        Me.AddExistingPlayerComboBox.TabIndex = 2
        '
        'AddExistingTeamLabel
        '
        Me.AddExistingTeamLabel.AutoSize = True
        Me.AddExistingTeamLabel.Location = New System.Drawing.Point(91, 142)
        Me.AddExistingTeamLabel.Name = "AddExistingTeamLabel"
        Me.AddExistingTeamLabel.Size = New System.Drawing.Size(36, 13)
        Me.AddExistingTeamLabel.TabIndex = 62
        Me.AddExistingTeamLabel.Text = "Team:"
        '
        'AddExistingTeamComboBox
        '
        Me.AddExistingTeamComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AddExistingTeamComboBox.FormattingEnabled = True
        Me.AddExistingTeamComboBox.Items.AddRange(New Object() {"Select league"})
        Me.AddExistingTeamComboBox.Location = New System.Drawing.Point(134, 139)
        Me.AddExistingTeamComboBox.Name = "AddExistingTeamComboBox"
        Me.AddExistingTeamComboBox.Size = New System.Drawing.Size(210, 21)
        Me.AddExistingTeamComboBox.Sorted = True
        Me.AddExistingTeamComboBox.TabIndex = 1
        '
        'AddExistingLeagueLabel
        '
        Me.AddExistingLeagueLabel.AutoSize = True
        Me.AddExistingLeagueLabel.Location = New System.Drawing.Point(82, 115)
        Me.AddExistingLeagueLabel.Name = "AddExistingLeagueLabel"
        Me.AddExistingLeagueLabel.Size = New System.Drawing.Size(47, 13)
        Me.AddExistingLeagueLabel.TabIndex = 60
        Me.AddExistingLeagueLabel.Text = "League:"
        '
        'AddExistingLeagueComboBox
        '
        Me.AddExistingLeagueComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AddExistingLeagueComboBox.FormattingEnabled = True
        Me.AddExistingLeagueComboBox.Location = New System.Drawing.Point(134, 112)
        Me.AddExistingLeagueComboBox.Name = "AddExistingLeagueComboBox"
        Me.AddExistingLeagueComboBox.Size = New System.Drawing.Size(210, 21)
        Me.AddExistingLeagueComboBox.Sorted = True
        Me.AddExistingLeagueComboBox.TabIndex = 0
        '
        'AddExistingOkButton
        '
        Me.AddExistingOkButton.Enabled = False
        Me.AddExistingOkButton.Location = New System.Drawing.Point(188, 243)
        Me.AddExistingOkButton.Name = "AddExistingOkButton"
        Me.AddExistingOkButton.Size = New System.Drawing.Size(75, 23)
        Me.AddExistingOkButton.TabIndex = 4
        Me.AddExistingOkButton.Text = "Add"
        Me.AddExistingOkButton.UseVisualStyleBackColor = True
        '
        'ManageTypePanel
        '
        Me.ManageTypePanel.BackColor = System.Drawing.Color.White
        Me.ManageTypePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ManageTypePanel.Controls.Add(Me.ManageTypeEditExistingButton)
        Me.ManageTypePanel.Controls.Add(Me.ManageTypeCreateNewButton)
        Me.ManageTypePanel.Controls.Add(Me.ManageTypeAddExistingButton)
        Me.ManageTypePanel.Location = New System.Drawing.Point(12, 61)
        Me.ManageTypePanel.Name = "ManageTypePanel"
        Me.ManageTypePanel.Size = New System.Drawing.Size(420, 375)
        Me.ManageTypePanel.TabIndex = 64
        Me.ManageTypePanel.Visible = False
        '
        'ManageTypeEditExistingButton
        '
        Me.ManageTypeEditExistingButton.Location = New System.Drawing.Point(100, 228)
        Me.ManageTypeEditExistingButton.Name = "ManageTypeEditExistingButton"
        Me.ManageTypeEditExistingButton.Size = New System.Drawing.Size(224, 43)
        Me.ManageTypeEditExistingButton.TabIndex = 2
        Me.ManageTypeEditExistingButton.Text = "Edit Existing Player"
        Me.ManageTypeEditExistingButton.UseVisualStyleBackColor = True
        '
        'ManageTypeCreateNewButton
        '
        Me.ManageTypeCreateNewButton.Location = New System.Drawing.Point(100, 168)
        Me.ManageTypeCreateNewButton.Name = "ManageTypeCreateNewButton"
        Me.ManageTypeCreateNewButton.Size = New System.Drawing.Size(224, 43)
        Me.ManageTypeCreateNewButton.TabIndex = 1
        Me.ManageTypeCreateNewButton.Text = "Create New Player"
        Me.ManageTypeCreateNewButton.UseVisualStyleBackColor = True
        '
        'ManageTypeAddExistingButton
        '
        Me.ManageTypeAddExistingButton.Location = New System.Drawing.Point(100, 108)
        Me.ManageTypeAddExistingButton.Name = "ManageTypeAddExistingButton"
        Me.ManageTypeAddExistingButton.Size = New System.Drawing.Size(224, 43)
        Me.ManageTypeAddExistingButton.TabIndex = 0
        Me.ManageTypeAddExistingButton.Text = "Add Player From Another Team"
        Me.ManageTypeAddExistingButton.UseVisualStyleBackColor = True
        '
        'ManagingTeamLabel
        '
        Me.ManagingTeamLabel.AutoSize = True
        Me.ManagingTeamLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManagingTeamLabel.Location = New System.Drawing.Point(9, 33)
        Me.ManagingTeamLabel.Name = "ManagingTeamLabel"
        Me.ManagingTeamLabel.Size = New System.Drawing.Size(176, 18)
        Me.ManagingTeamLabel.TabIndex = 15
        Me.ManagingTeamLabel.Text = "Managing: Team Name"
        Me.ManagingTeamLabel.Visible = False
        '
        'SelectTeamPanel
        '
        Me.SelectTeamPanel.BackColor = System.Drawing.Color.White
        Me.SelectTeamPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SelectTeamPanel.Controls.Add(Me.SelectTeamTitleLabel)
        Me.SelectTeamPanel.Controls.Add(Me.SelectTeamOkButton)
        Me.SelectTeamPanel.Controls.Add(Me.SelectTeamTeamLabel)
        Me.SelectTeamPanel.Controls.Add(Me.SelectTeamTeamComboBox)
        Me.SelectTeamPanel.Controls.Add(Me.SelectTeamLeagueLabel)
        Me.SelectTeamPanel.Controls.Add(Me.SelectTeamLeagueComboBox)
        Me.SelectTeamPanel.Location = New System.Drawing.Point(12, 33)
        Me.SelectTeamPanel.Name = "SelectTeamPanel"
        Me.SelectTeamPanel.Size = New System.Drawing.Size(420, 375)
        Me.SelectTeamPanel.TabIndex = 66
        '
        'SelectTeamTitleLabel
        '
        Me.SelectTeamTitleLabel.AutoSize = True
        Me.SelectTeamTitleLabel.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectTeamTitleLabel.Location = New System.Drawing.Point(121, 106)
        Me.SelectTeamTitleLabel.Name = "SelectTeamTitleLabel"
        Me.SelectTeamTitleLabel.Size = New System.Drawing.Size(183, 29)
        Me.SelectTeamTitleLabel.TabIndex = 16
        Me.SelectTeamTitleLabel.Text = "Select Team..."
        '
        'SelectTeamOkButton
        '
        Me.SelectTeamOkButton.Enabled = False
        Me.SelectTeamOkButton.Location = New System.Drawing.Point(268, 249)
        Me.SelectTeamOkButton.Name = "SelectTeamOkButton"
        Me.SelectTeamOkButton.Size = New System.Drawing.Size(75, 23)
        Me.SelectTeamOkButton.TabIndex = 2
        Me.SelectTeamOkButton.Text = "Select"
        Me.SelectTeamOkButton.UseVisualStyleBackColor = True
        '
        'SelectTeamTeamLabel
        '
        Me.SelectTeamTeamLabel.AutoSize = True
        Me.SelectTeamTeamLabel.Location = New System.Drawing.Point(90, 202)
        Me.SelectTeamTeamLabel.Name = "SelectTeamTeamLabel"
        Me.SelectTeamTeamLabel.Size = New System.Drawing.Size(36, 13)
        Me.SelectTeamTeamLabel.TabIndex = 14
        Me.SelectTeamTeamLabel.Text = "Team:"
        '
        'SelectTeamTeamComboBox
        '
        Me.SelectTeamTeamComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectTeamTeamComboBox.FormattingEnabled = True
        Me.SelectTeamTeamComboBox.Items.AddRange(New Object() {"Select league"})
        Me.SelectTeamTeamComboBox.Location = New System.Drawing.Point(133, 199)
        Me.SelectTeamTeamComboBox.Name = "SelectTeamTeamComboBox"
        Me.SelectTeamTeamComboBox.Size = New System.Drawing.Size(210, 21)
        Me.SelectTeamTeamComboBox.Sorted = True
        Me.SelectTeamTeamComboBox.TabIndex = 1
        '
        'SelectTeamLeagueLabel
        '
        Me.SelectTeamLeagueLabel.AutoSize = True
        Me.SelectTeamLeagueLabel.Location = New System.Drawing.Point(81, 174)
        Me.SelectTeamLeagueLabel.Name = "SelectTeamLeagueLabel"
        Me.SelectTeamLeagueLabel.Size = New System.Drawing.Size(47, 13)
        Me.SelectTeamLeagueLabel.TabIndex = 12
        Me.SelectTeamLeagueLabel.Text = "League:"
        '
        'SelectTeamLeagueComboBox
        '
        Me.SelectTeamLeagueComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectTeamLeagueComboBox.FormattingEnabled = True
        Me.SelectTeamLeagueComboBox.Location = New System.Drawing.Point(133, 172)
        Me.SelectTeamLeagueComboBox.Name = "SelectTeamLeagueComboBox"
        Me.SelectTeamLeagueComboBox.Size = New System.Drawing.Size(210, 21)
        Me.SelectTeamLeagueComboBox.Sorted = True
        Me.SelectTeamLeagueComboBox.TabIndex = 0
        '
        'ManagingTeamButton
        '
        Me.ManagingTeamButton.Location = New System.Drawing.Point(357, 32)
        Me.ManagingTeamButton.Name = "ManagingTeamButton"
        Me.ManagingTeamButton.Size = New System.Drawing.Size(75, 23)
        Me.ManagingTeamButton.TabIndex = 50
        Me.ManagingTeamButton.Text = "Change"
        Me.ManagingTeamButton.UseVisualStyleBackColor = True
        Me.ManagingTeamButton.Visible = False
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.HelpMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(440, 24)
        Me.MenuStrip.TabIndex = 72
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
        'ListManagementForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 474)
        Me.Controls.Add(Me.ManagingTeamButton)
        Me.Controls.Add(Me.ManagingTeamLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.EditExistingPanel)
        Me.Controls.Add(Me.CreateNewPanel)
        Me.Controls.Add(Me.ManageTypePanel)
        Me.Controls.Add(Me.AddExistingPanel)
        Me.Controls.Add(Me.SelectTeamPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ListManagementForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ListManagementForm"
        Me.TopMost = True
        Me.EditExistingPanel.ResumeLayout(False)
        Me.EditExistingPanel.PerformLayout()
        Me.EditExistingGroupBox.ResumeLayout(False)
        Me.EditExistingGroupBox.PerformLayout()
        Me.CreateNewPanel.ResumeLayout(False)
        Me.CreateNewPanel.PerformLayout()
        Me.CreateNewDetailsGroupBox.ResumeLayout(False)
        Me.CreateNewDetailsGroupBox.PerformLayout()
        Me.AddExistingPanel.ResumeLayout(False)
        Me.AddExistingPanel.PerformLayout()
        Me.ManageTypePanel.ResumeLayout(False)
        Me.SelectTeamPanel.ResumeLayout(False)
        Me.SelectTeamPanel.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents EditExistingPanel As System.Windows.Forms.Panel
    Private WithEvents CreateNewPanel As System.Windows.Forms.Panel
    Private WithEvents AddExistingPanel As System.Windows.Forms.Panel
    Private WithEvents ManageTypePanel As System.Windows.Forms.Panel
    Private WithEvents SelectTeamPanel As System.Windows.Forms.Panel
    Private WithEvents OkButton As System.Windows.Forms.Button
    Private WithEvents EditExistingDeleteButton As System.Windows.Forms.Button
    Private WithEvents EditExistingPlayerLabel As System.Windows.Forms.Label
    Private WithEvents EditExistingPlayerComboBox As System.Windows.Forms.ComboBox
    Private WithEvents EditExistingOkButton As System.Windows.Forms.Button
    Private WithEvents EditExistingGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents EditExistingCustomNameNoteLabel As System.Windows.Forms.Label
    Private WithEvents EditExistingCustomNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents EditExistingCustomNameLabel As System.Windows.Forms.Label
    Private WithEvents EditExistingLastNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents EditExistingLastNameLabel As System.Windows.Forms.Label
    Private WithEvents EditExistingFirstNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents EditExistingFirstNameLabel As System.Windows.Forms.Label
    Private WithEvents EditExistingNumberTextBox As System.Windows.Forms.TextBox
    Private WithEvents EditExistingNumberLabel As System.Windows.Forms.Label
    Private WithEvents CreateNewDetailsGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents CreateNewCustomNameNoteLabel As System.Windows.Forms.Label
    Private WithEvents CreateNewCustomNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents CreateNewCustomNameLabel As System.Windows.Forms.Label
    Private WithEvents CreateNewLastNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents CreateNewLastNameLabel As System.Windows.Forms.Label
    Private WithEvents CreateNewFirstNameTextBox As System.Windows.Forms.TextBox
    Private WithEvents CreateNewFirstNameLabel As System.Windows.Forms.Label
    Private WithEvents CreateNewNumberTextBox As System.Windows.Forms.TextBox
    Private WithEvents CreateNewNumberLabel As System.Windows.Forms.Label
    Private WithEvents CreateNewOkButton As System.Windows.Forms.Button
    Private WithEvents AddExistingOkButton As System.Windows.Forms.Button
    Private WithEvents ManagingTeamLabel As System.Windows.Forms.Label
    Private WithEvents ManageTypeEditExistingButton As System.Windows.Forms.Button
    Private WithEvents ManageTypeCreateNewButton As System.Windows.Forms.Button
    Private WithEvents ManageTypeAddExistingButton As System.Windows.Forms.Button
    Private WithEvents SelectTeamTitleLabel As System.Windows.Forms.Label
    Private WithEvents SelectTeamOkButton As System.Windows.Forms.Button
    Private WithEvents SelectTeamTeamLabel As System.Windows.Forms.Label
    Private WithEvents SelectTeamTeamComboBox As System.Windows.Forms.ComboBox
    Private WithEvents SelectTeamLeagueLabel As System.Windows.Forms.Label
    Private WithEvents SelectTeamLeagueComboBox As System.Windows.Forms.ComboBox
    Private WithEvents AddExistingLabel As System.Windows.Forms.Label
    Private WithEvents AddExistingPlayerLabel As System.Windows.Forms.Label
    Private WithEvents AddExistingPlayerComboBox As System.Windows.Forms.ComboBox
    Private WithEvents AddExistingTeamLabel As System.Windows.Forms.Label
    Private WithEvents AddExistingTeamComboBox As System.Windows.Forms.ComboBox
    Private WithEvents AddExistingLeagueLabel As System.Windows.Forms.Label
    Private WithEvents AddExistingLeagueComboBox As System.Windows.Forms.ComboBox
    Private WithEvents AddExistingNumberTextBox As System.Windows.Forms.TextBox
    Private WithEvents AddExistingNumberLabel As System.Windows.Forms.Label
    Private WithEvents EditExistingTitleLabel As System.Windows.Forms.Label
    Private WithEvents CreateNewTitleLabel As System.Windows.Forms.Label
    Private WithEvents EditExistingCancelButton As System.Windows.Forms.Button
    Private WithEvents CreateNewCancelButton As System.Windows.Forms.Button
    Private WithEvents AddExistingCancelButton As System.Windows.Forms.Button
    Private WithEvents ManagingTeamButton As System.Windows.Forms.Button
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents EditExistingIDTextBox As System.Windows.Forms.TextBox
End Class

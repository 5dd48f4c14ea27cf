<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScoreboardForm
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
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.HomeNameLabel = New System.Windows.Forms.Label
        Me.HomeSuperGoalsLabel = New System.Windows.Forms.Label
        Me.HomeSuperGoalsPanel = New System.Windows.Forms.Panel
        Me.HomeSuperGoalsQ3UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeSuperGoalsQ4UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeSuperGoalsQ2UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeSuperGoalsQ1UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomePanel = New System.Windows.Forms.Panel
        Me.HomeLogoPictureBox = New System.Windows.Forms.PictureBox
        Me.HomeScorePanel = New System.Windows.Forms.Panel
        Me.HomeScoreQ1TextBox = New System.Windows.Forms.TextBox
        Me.HomeScoreQ2TextBox = New System.Windows.Forms.TextBox
        Me.HomeScoreQ3TextBox = New System.Windows.Forms.TextBox
        Me.HomeScoreQ4TextBox = New System.Windows.Forms.TextBox
        Me.HomeScoreLabel = New System.Windows.Forms.Label
        Me.HomeBehindsPanel = New System.Windows.Forms.Panel
        Me.HomeBehindsQ3UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeBehindsQ4UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeBehindsQ2UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeBehindsQ1UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeBehindsLabel = New System.Windows.Forms.Label
        Me.HomeGoalsPanel = New System.Windows.Forms.Panel
        Me.HomeGoalsQ3UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeGoalsQ4UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeGoalsQ2UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeGoalsQ1UpDown = New System.Windows.Forms.NumericUpDown
        Me.HomeGoalsLabel = New System.Windows.Forms.Label
        Me.AwayPanel = New System.Windows.Forms.Panel
        Me.AwayLogoPictureBox = New System.Windows.Forms.PictureBox
        Me.AwayScorePanel = New System.Windows.Forms.Panel
        Me.AwayScoreQ1TextBox = New System.Windows.Forms.TextBox
        Me.AwayScoreQ2TextBox = New System.Windows.Forms.TextBox
        Me.AwayScoreQ3TextBox = New System.Windows.Forms.TextBox
        Me.AwayScoreQ4TextBox = New System.Windows.Forms.TextBox
        Me.AwayScoreLabel = New System.Windows.Forms.Label
        Me.AwaySuperGoalsPanel = New System.Windows.Forms.Panel
        Me.AwaySuperGoalsQ3UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwaySuperGoalsQ4UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwaySuperGoalsQ2UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwaySuperGoalsQ1UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwaySuperGoalsLabel = New System.Windows.Forms.Label
        Me.AwayBehindsPanel = New System.Windows.Forms.Panel
        Me.AwayBehindsQ3UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwayBehindsQ4UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwayBehindsQ2UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwayBehindsQ1UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwayBehindsLabel = New System.Windows.Forms.Label
        Me.AwayNameLabel = New System.Windows.Forms.Label
        Me.AwayGoalsPanel = New System.Windows.Forms.Panel
        Me.AwayGoalsQ3UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwayGoalsQ4UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwayGoalsQ2UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwayGoalsQ1UpDown = New System.Windows.Forms.NumericUpDown
        Me.AwayGoalsLabel = New System.Windows.Forms.Label
        Me.Quarter1Label = New System.Windows.Forms.Label
        Me.Quarter2Label = New System.Windows.Forms.Label
        Me.Quarter3Label = New System.Windows.Forms.Label
        Me.Quarter4Label = New System.Windows.Forms.Label
        Me.ShowScoreboardCheckBox = New System.Windows.Forms.CheckBox
        Me.HomeSuperGoalsPanel.SuspendLayout()
        CType(Me.HomeSuperGoalsQ3UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeSuperGoalsQ4UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeSuperGoalsQ2UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeSuperGoalsQ1UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HomePanel.SuspendLayout()
        CType(Me.HomeLogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HomeScorePanel.SuspendLayout()
        Me.HomeBehindsPanel.SuspendLayout()
        CType(Me.HomeBehindsQ3UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeBehindsQ4UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeBehindsQ2UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeBehindsQ1UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HomeGoalsPanel.SuspendLayout()
        CType(Me.HomeGoalsQ3UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeGoalsQ4UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeGoalsQ2UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeGoalsQ1UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AwayPanel.SuspendLayout()
        CType(Me.AwayLogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AwayScorePanel.SuspendLayout()
        Me.AwaySuperGoalsPanel.SuspendLayout()
        CType(Me.AwaySuperGoalsQ3UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwaySuperGoalsQ4UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwaySuperGoalsQ2UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwaySuperGoalsQ1UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AwayBehindsPanel.SuspendLayout()
        CType(Me.AwayBehindsQ3UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayBehindsQ4UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayBehindsQ2UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayBehindsQ1UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AwayGoalsPanel.SuspendLayout()
        CType(Me.AwayGoalsQ3UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayGoalsQ4UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayGoalsQ2UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayGoalsQ1UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(514, 284)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 158
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(433, 284)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 120
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'HomeNameLabel
        '
        Me.HomeNameLabel.AutoSize = True
        Me.HomeNameLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeNameLabel.Location = New System.Drawing.Point(90, 11)
        Me.HomeNameLabel.Name = "HomeNameLabel"
        Me.HomeNameLabel.Size = New System.Drawing.Size(93, 20)
        Me.HomeNameLabel.TabIndex = 156
        Me.HomeNameLabel.Text = "Home Team"
        '
        'HomeSuperGoalsLabel
        '
        Me.HomeSuperGoalsLabel.AutoSize = True
        Me.HomeSuperGoalsLabel.Location = New System.Drawing.Point(-1, 16)
        Me.HomeSuperGoalsLabel.Name = "HomeSuperGoalsLabel"
        Me.HomeSuperGoalsLabel.Size = New System.Drawing.Size(69, 13)
        Me.HomeSuperGoalsLabel.TabIndex = 159
        Me.HomeSuperGoalsLabel.Text = "Super Goals"
        '
        'HomeSuperGoalsPanel
        '
        Me.HomeSuperGoalsPanel.Controls.Add(Me.HomeSuperGoalsQ3UpDown)
        Me.HomeSuperGoalsPanel.Controls.Add(Me.HomeSuperGoalsQ4UpDown)
        Me.HomeSuperGoalsPanel.Controls.Add(Me.HomeSuperGoalsQ2UpDown)
        Me.HomeSuperGoalsPanel.Controls.Add(Me.HomeSuperGoalsQ1UpDown)
        Me.HomeSuperGoalsPanel.Controls.Add(Me.HomeSuperGoalsLabel)
        Me.HomeSuperGoalsPanel.Location = New System.Drawing.Point(4, 33)
        Me.HomeSuperGoalsPanel.Name = "HomeSuperGoalsPanel"
        Me.HomeSuperGoalsPanel.Size = New System.Drawing.Size(66, 225)
        Me.HomeSuperGoalsPanel.TabIndex = 164
        '
        'HomeSuperGoalsQ3UpDown
        '
        Me.HomeSuperGoalsQ3UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeSuperGoalsQ3UpDown.Location = New System.Drawing.Point(8, 131)
        Me.HomeSuperGoalsQ3UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeSuperGoalsQ3UpDown.Name = "HomeSuperGoalsQ3UpDown"
        Me.HomeSuperGoalsQ3UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeSuperGoalsQ3UpDown.TabIndex = 161
        Me.HomeSuperGoalsQ3UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeSuperGoalsQ4UpDown
        '
        Me.HomeSuperGoalsQ4UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeSuperGoalsQ4UpDown.Location = New System.Drawing.Point(8, 176)
        Me.HomeSuperGoalsQ4UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeSuperGoalsQ4UpDown.Name = "HomeSuperGoalsQ4UpDown"
        Me.HomeSuperGoalsQ4UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeSuperGoalsQ4UpDown.TabIndex = 162
        Me.HomeSuperGoalsQ4UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeSuperGoalsQ2UpDown
        '
        Me.HomeSuperGoalsQ2UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeSuperGoalsQ2UpDown.Location = New System.Drawing.Point(8, 86)
        Me.HomeSuperGoalsQ2UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeSuperGoalsQ2UpDown.Name = "HomeSuperGoalsQ2UpDown"
        Me.HomeSuperGoalsQ2UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeSuperGoalsQ2UpDown.TabIndex = 160
        Me.HomeSuperGoalsQ2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeSuperGoalsQ1UpDown
        '
        Me.HomeSuperGoalsQ1UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeSuperGoalsQ1UpDown.Location = New System.Drawing.Point(8, 41)
        Me.HomeSuperGoalsQ1UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeSuperGoalsQ1UpDown.Name = "HomeSuperGoalsQ1UpDown"
        Me.HomeSuperGoalsQ1UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeSuperGoalsQ1UpDown.TabIndex = 0
        Me.HomeSuperGoalsQ1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomePanel
        '
        Me.HomePanel.Controls.Add(Me.HomeLogoPictureBox)
        Me.HomePanel.Controls.Add(Me.HomeScorePanel)
        Me.HomePanel.Controls.Add(Me.HomeSuperGoalsPanel)
        Me.HomePanel.Controls.Add(Me.HomeBehindsPanel)
        Me.HomePanel.Controls.Add(Me.HomeNameLabel)
        Me.HomePanel.Controls.Add(Me.HomeGoalsPanel)
        Me.HomePanel.Location = New System.Drawing.Point(11, 11)
        Me.HomePanel.Name = "HomePanel"
        Me.HomePanel.Size = New System.Drawing.Size(272, 267)
        Me.HomePanel.TabIndex = 168
        '
        'HomeLogoPictureBox
        '
        Me.HomeLogoPictureBox.Location = New System.Drawing.Point(4, 8)
        Me.HomeLogoPictureBox.Name = "HomeLogoPictureBox"
        Me.HomeLogoPictureBox.Size = New System.Drawing.Size(24, 24)
        Me.HomeLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HomeLogoPictureBox.TabIndex = 172
        Me.HomeLogoPictureBox.TabStop = False
        '
        'HomeScorePanel
        '
        Me.HomeScorePanel.Controls.Add(Me.HomeScoreQ1TextBox)
        Me.HomeScorePanel.Controls.Add(Me.HomeScoreQ2TextBox)
        Me.HomeScorePanel.Controls.Add(Me.HomeScoreQ3TextBox)
        Me.HomeScorePanel.Controls.Add(Me.HomeScoreQ4TextBox)
        Me.HomeScorePanel.Controls.Add(Me.HomeScoreLabel)
        Me.HomeScorePanel.Location = New System.Drawing.Point(202, 33)
        Me.HomeScorePanel.Name = "HomeScorePanel"
        Me.HomeScorePanel.Size = New System.Drawing.Size(66, 225)
        Me.HomeScorePanel.TabIndex = 171
        '
        'HomeScoreQ1TextBox
        '
        Me.HomeScoreQ1TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.HomeScoreQ1TextBox.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeScoreQ1TextBox.Location = New System.Drawing.Point(8, 41)
        Me.HomeScoreQ1TextBox.MaxLength = 3
        Me.HomeScoreQ1TextBox.Name = "HomeScoreQ1TextBox"
        Me.HomeScoreQ1TextBox.ReadOnly = True
        Me.HomeScoreQ1TextBox.Size = New System.Drawing.Size(50, 33)
        Me.HomeScoreQ1TextBox.TabIndex = 165
        Me.HomeScoreQ1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeScoreQ2TextBox
        '
        Me.HomeScoreQ2TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.HomeScoreQ2TextBox.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeScoreQ2TextBox.Location = New System.Drawing.Point(8, 86)
        Me.HomeScoreQ2TextBox.MaxLength = 3
        Me.HomeScoreQ2TextBox.Name = "HomeScoreQ2TextBox"
        Me.HomeScoreQ2TextBox.ReadOnly = True
        Me.HomeScoreQ2TextBox.Size = New System.Drawing.Size(50, 33)
        Me.HomeScoreQ2TextBox.TabIndex = 164
        Me.HomeScoreQ2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeScoreQ3TextBox
        '
        Me.HomeScoreQ3TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.HomeScoreQ3TextBox.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeScoreQ3TextBox.Location = New System.Drawing.Point(8, 131)
        Me.HomeScoreQ3TextBox.MaxLength = 3
        Me.HomeScoreQ3TextBox.Name = "HomeScoreQ3TextBox"
        Me.HomeScoreQ3TextBox.ReadOnly = True
        Me.HomeScoreQ3TextBox.Size = New System.Drawing.Size(50, 33)
        Me.HomeScoreQ3TextBox.TabIndex = 163
        Me.HomeScoreQ3TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeScoreQ4TextBox
        '
        Me.HomeScoreQ4TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.HomeScoreQ4TextBox.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeScoreQ4TextBox.Location = New System.Drawing.Point(8, 176)
        Me.HomeScoreQ4TextBox.MaxLength = 3
        Me.HomeScoreQ4TextBox.Name = "HomeScoreQ4TextBox"
        Me.HomeScoreQ4TextBox.ReadOnly = True
        Me.HomeScoreQ4TextBox.Size = New System.Drawing.Size(50, 33)
        Me.HomeScoreQ4TextBox.TabIndex = 162
        Me.HomeScoreQ4TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeScoreLabel
        '
        Me.HomeScoreLabel.AutoSize = True
        Me.HomeScoreLabel.Location = New System.Drawing.Point(16, 16)
        Me.HomeScoreLabel.Name = "HomeScoreLabel"
        Me.HomeScoreLabel.Size = New System.Drawing.Size(35, 13)
        Me.HomeScoreLabel.TabIndex = 159
        Me.HomeScoreLabel.Text = "Score"
        '
        'HomeBehindsPanel
        '
        Me.HomeBehindsPanel.Controls.Add(Me.HomeBehindsQ3UpDown)
        Me.HomeBehindsPanel.Controls.Add(Me.HomeBehindsQ4UpDown)
        Me.HomeBehindsPanel.Controls.Add(Me.HomeBehindsQ2UpDown)
        Me.HomeBehindsPanel.Controls.Add(Me.HomeBehindsQ1UpDown)
        Me.HomeBehindsPanel.Controls.Add(Me.HomeBehindsLabel)
        Me.HomeBehindsPanel.Location = New System.Drawing.Point(136, 33)
        Me.HomeBehindsPanel.Name = "HomeBehindsPanel"
        Me.HomeBehindsPanel.Size = New System.Drawing.Size(66, 225)
        Me.HomeBehindsPanel.TabIndex = 170
        '
        'HomeBehindsQ3UpDown
        '
        Me.HomeBehindsQ3UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeBehindsQ3UpDown.Location = New System.Drawing.Point(8, 131)
        Me.HomeBehindsQ3UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeBehindsQ3UpDown.Name = "HomeBehindsQ3UpDown"
        Me.HomeBehindsQ3UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeBehindsQ3UpDown.TabIndex = 161
        Me.HomeBehindsQ3UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeBehindsQ4UpDown
        '
        Me.HomeBehindsQ4UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeBehindsQ4UpDown.Location = New System.Drawing.Point(8, 176)
        Me.HomeBehindsQ4UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeBehindsQ4UpDown.Name = "HomeBehindsQ4UpDown"
        Me.HomeBehindsQ4UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeBehindsQ4UpDown.TabIndex = 162
        Me.HomeBehindsQ4UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeBehindsQ2UpDown
        '
        Me.HomeBehindsQ2UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeBehindsQ2UpDown.Location = New System.Drawing.Point(8, 86)
        Me.HomeBehindsQ2UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeBehindsQ2UpDown.Name = "HomeBehindsQ2UpDown"
        Me.HomeBehindsQ2UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeBehindsQ2UpDown.TabIndex = 160
        Me.HomeBehindsQ2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeBehindsQ1UpDown
        '
        Me.HomeBehindsQ1UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeBehindsQ1UpDown.Location = New System.Drawing.Point(8, 41)
        Me.HomeBehindsQ1UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeBehindsQ1UpDown.Name = "HomeBehindsQ1UpDown"
        Me.HomeBehindsQ1UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeBehindsQ1UpDown.TabIndex = 0
        Me.HomeBehindsQ1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeBehindsLabel
        '
        Me.HomeBehindsLabel.AutoSize = True
        Me.HomeBehindsLabel.Location = New System.Drawing.Point(11, 16)
        Me.HomeBehindsLabel.Name = "HomeBehindsLabel"
        Me.HomeBehindsLabel.Size = New System.Drawing.Size(49, 13)
        Me.HomeBehindsLabel.TabIndex = 159
        Me.HomeBehindsLabel.Text = "Behinds"
        '
        'HomeGoalsPanel
        '
        Me.HomeGoalsPanel.Controls.Add(Me.HomeGoalsQ3UpDown)
        Me.HomeGoalsPanel.Controls.Add(Me.HomeGoalsQ4UpDown)
        Me.HomeGoalsPanel.Controls.Add(Me.HomeGoalsQ2UpDown)
        Me.HomeGoalsPanel.Controls.Add(Me.HomeGoalsQ1UpDown)
        Me.HomeGoalsPanel.Controls.Add(Me.HomeGoalsLabel)
        Me.HomeGoalsPanel.Location = New System.Drawing.Point(70, 33)
        Me.HomeGoalsPanel.Name = "HomeGoalsPanel"
        Me.HomeGoalsPanel.Size = New System.Drawing.Size(66, 225)
        Me.HomeGoalsPanel.TabIndex = 169
        '
        'HomeGoalsQ3UpDown
        '
        Me.HomeGoalsQ3UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeGoalsQ3UpDown.Location = New System.Drawing.Point(8, 131)
        Me.HomeGoalsQ3UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeGoalsQ3UpDown.Name = "HomeGoalsQ3UpDown"
        Me.HomeGoalsQ3UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeGoalsQ3UpDown.TabIndex = 161
        Me.HomeGoalsQ3UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeGoalsQ4UpDown
        '
        Me.HomeGoalsQ4UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeGoalsQ4UpDown.Location = New System.Drawing.Point(8, 176)
        Me.HomeGoalsQ4UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeGoalsQ4UpDown.Name = "HomeGoalsQ4UpDown"
        Me.HomeGoalsQ4UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeGoalsQ4UpDown.TabIndex = 162
        Me.HomeGoalsQ4UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeGoalsQ2UpDown
        '
        Me.HomeGoalsQ2UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeGoalsQ2UpDown.Location = New System.Drawing.Point(8, 86)
        Me.HomeGoalsQ2UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeGoalsQ2UpDown.Name = "HomeGoalsQ2UpDown"
        Me.HomeGoalsQ2UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeGoalsQ2UpDown.TabIndex = 160
        Me.HomeGoalsQ2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeGoalsQ1UpDown
        '
        Me.HomeGoalsQ1UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeGoalsQ1UpDown.Location = New System.Drawing.Point(8, 41)
        Me.HomeGoalsQ1UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.HomeGoalsQ1UpDown.Name = "HomeGoalsQ1UpDown"
        Me.HomeGoalsQ1UpDown.Size = New System.Drawing.Size(50, 33)
        Me.HomeGoalsQ1UpDown.TabIndex = 0
        Me.HomeGoalsQ1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomeGoalsLabel
        '
        Me.HomeGoalsLabel.AutoSize = True
        Me.HomeGoalsLabel.Location = New System.Drawing.Point(17, 16)
        Me.HomeGoalsLabel.Name = "HomeGoalsLabel"
        Me.HomeGoalsLabel.Size = New System.Drawing.Size(36, 13)
        Me.HomeGoalsLabel.TabIndex = 159
        Me.HomeGoalsLabel.Text = "Goals"
        '
        'AwayPanel
        '
        Me.AwayPanel.Controls.Add(Me.AwayLogoPictureBox)
        Me.AwayPanel.Controls.Add(Me.AwayScorePanel)
        Me.AwayPanel.Controls.Add(Me.AwaySuperGoalsPanel)
        Me.AwayPanel.Controls.Add(Me.AwayBehindsPanel)
        Me.AwayPanel.Controls.Add(Me.AwayNameLabel)
        Me.AwayPanel.Controls.Add(Me.AwayGoalsPanel)
        Me.AwayPanel.Location = New System.Drawing.Point(317, 11)
        Me.AwayPanel.Name = "AwayPanel"
        Me.AwayPanel.Size = New System.Drawing.Size(272, 267)
        Me.AwayPanel.TabIndex = 173
        '
        'AwayLogoPictureBox
        '
        Me.AwayLogoPictureBox.Location = New System.Drawing.Point(4, 8)
        Me.AwayLogoPictureBox.Name = "AwayLogoPictureBox"
        Me.AwayLogoPictureBox.Size = New System.Drawing.Size(24, 24)
        Me.AwayLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.AwayLogoPictureBox.TabIndex = 173
        Me.AwayLogoPictureBox.TabStop = False
        '
        'AwayScorePanel
        '
        Me.AwayScorePanel.Controls.Add(Me.AwayScoreQ1TextBox)
        Me.AwayScorePanel.Controls.Add(Me.AwayScoreQ2TextBox)
        Me.AwayScorePanel.Controls.Add(Me.AwayScoreQ3TextBox)
        Me.AwayScorePanel.Controls.Add(Me.AwayScoreQ4TextBox)
        Me.AwayScorePanel.Controls.Add(Me.AwayScoreLabel)
        Me.AwayScorePanel.Location = New System.Drawing.Point(202, 33)
        Me.AwayScorePanel.Name = "AwayScorePanel"
        Me.AwayScorePanel.Size = New System.Drawing.Size(66, 225)
        Me.AwayScorePanel.TabIndex = 171
        '
        'AwayScoreQ1TextBox
        '
        Me.AwayScoreQ1TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.AwayScoreQ1TextBox.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayScoreQ1TextBox.Location = New System.Drawing.Point(8, 41)
        Me.AwayScoreQ1TextBox.MaxLength = 3
        Me.AwayScoreQ1TextBox.Name = "AwayScoreQ1TextBox"
        Me.AwayScoreQ1TextBox.ReadOnly = True
        Me.AwayScoreQ1TextBox.Size = New System.Drawing.Size(50, 33)
        Me.AwayScoreQ1TextBox.TabIndex = 165
        Me.AwayScoreQ1TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayScoreQ2TextBox
        '
        Me.AwayScoreQ2TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.AwayScoreQ2TextBox.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayScoreQ2TextBox.Location = New System.Drawing.Point(8, 86)
        Me.AwayScoreQ2TextBox.MaxLength = 3
        Me.AwayScoreQ2TextBox.Name = "AwayScoreQ2TextBox"
        Me.AwayScoreQ2TextBox.ReadOnly = True
        Me.AwayScoreQ2TextBox.Size = New System.Drawing.Size(50, 33)
        Me.AwayScoreQ2TextBox.TabIndex = 164
        Me.AwayScoreQ2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayScoreQ3TextBox
        '
        Me.AwayScoreQ3TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.AwayScoreQ3TextBox.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayScoreQ3TextBox.Location = New System.Drawing.Point(8, 131)
        Me.AwayScoreQ3TextBox.MaxLength = 3
        Me.AwayScoreQ3TextBox.Name = "AwayScoreQ3TextBox"
        Me.AwayScoreQ3TextBox.ReadOnly = True
        Me.AwayScoreQ3TextBox.Size = New System.Drawing.Size(50, 33)
        Me.AwayScoreQ3TextBox.TabIndex = 163
        Me.AwayScoreQ3TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayScoreQ4TextBox
        '
        Me.AwayScoreQ4TextBox.BackColor = System.Drawing.SystemColors.Window
        Me.AwayScoreQ4TextBox.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayScoreQ4TextBox.Location = New System.Drawing.Point(8, 176)
        Me.AwayScoreQ4TextBox.MaxLength = 3
        Me.AwayScoreQ4TextBox.Name = "AwayScoreQ4TextBox"
        Me.AwayScoreQ4TextBox.ReadOnly = True
        Me.AwayScoreQ4TextBox.Size = New System.Drawing.Size(50, 33)
        Me.AwayScoreQ4TextBox.TabIndex = 162
        Me.AwayScoreQ4TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayScoreLabel
        '
        Me.AwayScoreLabel.AutoSize = True
        Me.AwayScoreLabel.Location = New System.Drawing.Point(16, 16)
        Me.AwayScoreLabel.Name = "AwayScoreLabel"
        Me.AwayScoreLabel.Size = New System.Drawing.Size(35, 13)
        Me.AwayScoreLabel.TabIndex = 159
        Me.AwayScoreLabel.Text = "Score"
        '
        'AwaySuperGoalsPanel
        '
        Me.AwaySuperGoalsPanel.Controls.Add(Me.AwaySuperGoalsQ3UpDown)
        Me.AwaySuperGoalsPanel.Controls.Add(Me.AwaySuperGoalsQ4UpDown)
        Me.AwaySuperGoalsPanel.Controls.Add(Me.AwaySuperGoalsQ2UpDown)
        Me.AwaySuperGoalsPanel.Controls.Add(Me.AwaySuperGoalsQ1UpDown)
        Me.AwaySuperGoalsPanel.Controls.Add(Me.AwaySuperGoalsLabel)
        Me.AwaySuperGoalsPanel.Location = New System.Drawing.Point(4, 33)
        Me.AwaySuperGoalsPanel.Name = "AwaySuperGoalsPanel"
        Me.AwaySuperGoalsPanel.Size = New System.Drawing.Size(66, 225)
        Me.AwaySuperGoalsPanel.TabIndex = 164
        '
        'AwaySuperGoalsQ3UpDown
        '
        Me.AwaySuperGoalsQ3UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwaySuperGoalsQ3UpDown.Location = New System.Drawing.Point(8, 131)
        Me.AwaySuperGoalsQ3UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwaySuperGoalsQ3UpDown.Name = "AwaySuperGoalsQ3UpDown"
        Me.AwaySuperGoalsQ3UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwaySuperGoalsQ3UpDown.TabIndex = 161
        Me.AwaySuperGoalsQ3UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwaySuperGoalsQ4UpDown
        '
        Me.AwaySuperGoalsQ4UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwaySuperGoalsQ4UpDown.Location = New System.Drawing.Point(8, 176)
        Me.AwaySuperGoalsQ4UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwaySuperGoalsQ4UpDown.Name = "AwaySuperGoalsQ4UpDown"
        Me.AwaySuperGoalsQ4UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwaySuperGoalsQ4UpDown.TabIndex = 162
        Me.AwaySuperGoalsQ4UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwaySuperGoalsQ2UpDown
        '
        Me.AwaySuperGoalsQ2UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwaySuperGoalsQ2UpDown.Location = New System.Drawing.Point(8, 86)
        Me.AwaySuperGoalsQ2UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwaySuperGoalsQ2UpDown.Name = "AwaySuperGoalsQ2UpDown"
        Me.AwaySuperGoalsQ2UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwaySuperGoalsQ2UpDown.TabIndex = 160
        Me.AwaySuperGoalsQ2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwaySuperGoalsQ1UpDown
        '
        Me.AwaySuperGoalsQ1UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwaySuperGoalsQ1UpDown.Location = New System.Drawing.Point(8, 41)
        Me.AwaySuperGoalsQ1UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwaySuperGoalsQ1UpDown.Name = "AwaySuperGoalsQ1UpDown"
        Me.AwaySuperGoalsQ1UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwaySuperGoalsQ1UpDown.TabIndex = 0
        Me.AwaySuperGoalsQ1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwaySuperGoalsLabel
        '
        Me.AwaySuperGoalsLabel.AutoSize = True
        Me.AwaySuperGoalsLabel.Location = New System.Drawing.Point(-1, 16)
        Me.AwaySuperGoalsLabel.Name = "AwaySuperGoalsLabel"
        Me.AwaySuperGoalsLabel.Size = New System.Drawing.Size(69, 13)
        Me.AwaySuperGoalsLabel.TabIndex = 159
        Me.AwaySuperGoalsLabel.Text = "Super Goals"
        '
        'AwayBehindsPanel
        '
        Me.AwayBehindsPanel.Controls.Add(Me.AwayBehindsQ3UpDown)
        Me.AwayBehindsPanel.Controls.Add(Me.AwayBehindsQ4UpDown)
        Me.AwayBehindsPanel.Controls.Add(Me.AwayBehindsQ2UpDown)
        Me.AwayBehindsPanel.Controls.Add(Me.AwayBehindsQ1UpDown)
        Me.AwayBehindsPanel.Controls.Add(Me.AwayBehindsLabel)
        Me.AwayBehindsPanel.Location = New System.Drawing.Point(136, 33)
        Me.AwayBehindsPanel.Name = "AwayBehindsPanel"
        Me.AwayBehindsPanel.Size = New System.Drawing.Size(66, 225)
        Me.AwayBehindsPanel.TabIndex = 170
        '
        'AwayBehindsQ3UpDown
        '
        Me.AwayBehindsQ3UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayBehindsQ3UpDown.Location = New System.Drawing.Point(8, 131)
        Me.AwayBehindsQ3UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwayBehindsQ3UpDown.Name = "AwayBehindsQ3UpDown"
        Me.AwayBehindsQ3UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwayBehindsQ3UpDown.TabIndex = 161
        Me.AwayBehindsQ3UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayBehindsQ4UpDown
        '
        Me.AwayBehindsQ4UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayBehindsQ4UpDown.Location = New System.Drawing.Point(8, 176)
        Me.AwayBehindsQ4UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwayBehindsQ4UpDown.Name = "AwayBehindsQ4UpDown"
        Me.AwayBehindsQ4UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwayBehindsQ4UpDown.TabIndex = 162
        Me.AwayBehindsQ4UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayBehindsQ2UpDown
        '
        Me.AwayBehindsQ2UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayBehindsQ2UpDown.Location = New System.Drawing.Point(8, 86)
        Me.AwayBehindsQ2UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwayBehindsQ2UpDown.Name = "AwayBehindsQ2UpDown"
        Me.AwayBehindsQ2UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwayBehindsQ2UpDown.TabIndex = 160
        Me.AwayBehindsQ2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayBehindsQ1UpDown
        '
        Me.AwayBehindsQ1UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayBehindsQ1UpDown.Location = New System.Drawing.Point(8, 41)
        Me.AwayBehindsQ1UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwayBehindsQ1UpDown.Name = "AwayBehindsQ1UpDown"
        Me.AwayBehindsQ1UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwayBehindsQ1UpDown.TabIndex = 0
        Me.AwayBehindsQ1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayBehindsLabel
        '
        Me.AwayBehindsLabel.AutoSize = True
        Me.AwayBehindsLabel.Location = New System.Drawing.Point(11, 16)
        Me.AwayBehindsLabel.Name = "AwayBehindsLabel"
        Me.AwayBehindsLabel.Size = New System.Drawing.Size(49, 13)
        Me.AwayBehindsLabel.TabIndex = 159
        Me.AwayBehindsLabel.Text = "Behinds"
        '
        'AwayNameLabel
        '
        Me.AwayNameLabel.AutoSize = True
        Me.AwayNameLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayNameLabel.Location = New System.Drawing.Point(91, 11)
        Me.AwayNameLabel.Name = "AwayNameLabel"
        Me.AwayNameLabel.Size = New System.Drawing.Size(90, 20)
        Me.AwayNameLabel.TabIndex = 156
        Me.AwayNameLabel.Text = "Away Team"
        '
        'AwayGoalsPanel
        '
        Me.AwayGoalsPanel.Controls.Add(Me.AwayGoalsQ3UpDown)
        Me.AwayGoalsPanel.Controls.Add(Me.AwayGoalsQ4UpDown)
        Me.AwayGoalsPanel.Controls.Add(Me.AwayGoalsQ2UpDown)
        Me.AwayGoalsPanel.Controls.Add(Me.AwayGoalsQ1UpDown)
        Me.AwayGoalsPanel.Controls.Add(Me.AwayGoalsLabel)
        Me.AwayGoalsPanel.Location = New System.Drawing.Point(70, 33)
        Me.AwayGoalsPanel.Name = "AwayGoalsPanel"
        Me.AwayGoalsPanel.Size = New System.Drawing.Size(66, 225)
        Me.AwayGoalsPanel.TabIndex = 169
        '
        'AwayGoalsQ3UpDown
        '
        Me.AwayGoalsQ3UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayGoalsQ3UpDown.Location = New System.Drawing.Point(8, 131)
        Me.AwayGoalsQ3UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwayGoalsQ3UpDown.Name = "AwayGoalsQ3UpDown"
        Me.AwayGoalsQ3UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwayGoalsQ3UpDown.TabIndex = 161
        Me.AwayGoalsQ3UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayGoalsQ4UpDown
        '
        Me.AwayGoalsQ4UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayGoalsQ4UpDown.Location = New System.Drawing.Point(8, 176)
        Me.AwayGoalsQ4UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwayGoalsQ4UpDown.Name = "AwayGoalsQ4UpDown"
        Me.AwayGoalsQ4UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwayGoalsQ4UpDown.TabIndex = 162
        Me.AwayGoalsQ4UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayGoalsQ2UpDown
        '
        Me.AwayGoalsQ2UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayGoalsQ2UpDown.Location = New System.Drawing.Point(8, 86)
        Me.AwayGoalsQ2UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwayGoalsQ2UpDown.Name = "AwayGoalsQ2UpDown"
        Me.AwayGoalsQ2UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwayGoalsQ2UpDown.TabIndex = 160
        Me.AwayGoalsQ2UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayGoalsQ1UpDown
        '
        Me.AwayGoalsQ1UpDown.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayGoalsQ1UpDown.Location = New System.Drawing.Point(8, 41)
        Me.AwayGoalsQ1UpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AwayGoalsQ1UpDown.Name = "AwayGoalsQ1UpDown"
        Me.AwayGoalsQ1UpDown.Size = New System.Drawing.Size(50, 33)
        Me.AwayGoalsQ1UpDown.TabIndex = 0
        Me.AwayGoalsQ1UpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayGoalsLabel
        '
        Me.AwayGoalsLabel.AutoSize = True
        Me.AwayGoalsLabel.Location = New System.Drawing.Point(17, 16)
        Me.AwayGoalsLabel.Name = "AwayGoalsLabel"
        Me.AwayGoalsLabel.Size = New System.Drawing.Size(36, 13)
        Me.AwayGoalsLabel.TabIndex = 159
        Me.AwayGoalsLabel.Text = "Goals"
        '
        'Quarter1Label
        '
        Me.Quarter1Label.AutoSize = True
        Me.Quarter1Label.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quarter1Label.Location = New System.Drawing.Point(291, 92)
        Me.Quarter1Label.Name = "Quarter1Label"
        Me.Quarter1Label.Size = New System.Drawing.Size(19, 19)
        Me.Quarter1Label.TabIndex = 174
        Me.Quarter1Label.Text = "1"
        '
        'Quarter2Label
        '
        Me.Quarter2Label.AutoSize = True
        Me.Quarter2Label.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quarter2Label.Location = New System.Drawing.Point(291, 137)
        Me.Quarter2Label.Name = "Quarter2Label"
        Me.Quarter2Label.Size = New System.Drawing.Size(19, 19)
        Me.Quarter2Label.TabIndex = 175
        Me.Quarter2Label.Text = "2"
        '
        'Quarter3Label
        '
        Me.Quarter3Label.AutoSize = True
        Me.Quarter3Label.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quarter3Label.Location = New System.Drawing.Point(291, 182)
        Me.Quarter3Label.Name = "Quarter3Label"
        Me.Quarter3Label.Size = New System.Drawing.Size(19, 19)
        Me.Quarter3Label.TabIndex = 176
        Me.Quarter3Label.Text = "3"
        '
        'Quarter4Label
        '
        Me.Quarter4Label.AutoSize = True
        Me.Quarter4Label.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quarter4Label.Location = New System.Drawing.Point(291, 226)
        Me.Quarter4Label.Name = "Quarter4Label"
        Me.Quarter4Label.Size = New System.Drawing.Size(19, 19)
        Me.Quarter4Label.TabIndex = 177
        Me.Quarter4Label.Text = "4"
        '
        'ShowScoreboardCheckBox
        '
        Me.ShowScoreboardCheckBox.AutoSize = True
        Me.ShowScoreboardCheckBox.Location = New System.Drawing.Point(11, 288)
        Me.ShowScoreboardCheckBox.Name = "ShowScoreboardCheckBox"
        Me.ShowScoreboardCheckBox.Size = New System.Drawing.Size(209, 17)
        Me.ShowScoreboardCheckBox.TabIndex = 178
        Me.ShowScoreboardCheckBox.Text = "Show Scoreboard at End of Quarter"
        Me.ShowScoreboardCheckBox.UseVisualStyleBackColor = True
        '
        'ScoreboardForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(600, 317)
        Me.Controls.Add(Me.ShowScoreboardCheckBox)
        Me.Controls.Add(Me.Quarter4Label)
        Me.Controls.Add(Me.Quarter3Label)
        Me.Controls.Add(Me.Quarter2Label)
        Me.Controls.Add(Me.Quarter1Label)
        Me.Controls.Add(Me.AwayPanel)
        Me.Controls.Add(Me.HomePanel)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OkButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScoreboardForm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ScoreboardForm"
        Me.TopMost = True
        Me.HomeSuperGoalsPanel.ResumeLayout(False)
        Me.HomeSuperGoalsPanel.PerformLayout()
        CType(Me.HomeSuperGoalsQ3UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeSuperGoalsQ4UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeSuperGoalsQ2UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeSuperGoalsQ1UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HomePanel.ResumeLayout(False)
        Me.HomePanel.PerformLayout()
        CType(Me.HomeLogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HomeScorePanel.ResumeLayout(False)
        Me.HomeScorePanel.PerformLayout()
        Me.HomeBehindsPanel.ResumeLayout(False)
        Me.HomeBehindsPanel.PerformLayout()
        CType(Me.HomeBehindsQ3UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeBehindsQ4UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeBehindsQ2UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeBehindsQ1UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HomeGoalsPanel.ResumeLayout(False)
        Me.HomeGoalsPanel.PerformLayout()
        CType(Me.HomeGoalsQ3UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeGoalsQ4UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeGoalsQ2UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeGoalsQ1UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AwayPanel.ResumeLayout(False)
        Me.AwayPanel.PerformLayout()
        CType(Me.AwayLogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AwayScorePanel.ResumeLayout(False)
        Me.AwayScorePanel.PerformLayout()
        Me.AwaySuperGoalsPanel.ResumeLayout(False)
        Me.AwaySuperGoalsPanel.PerformLayout()
        CType(Me.AwaySuperGoalsQ3UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwaySuperGoalsQ4UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwaySuperGoalsQ2UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwaySuperGoalsQ1UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AwayBehindsPanel.ResumeLayout(False)
        Me.AwayBehindsPanel.PerformLayout()
        CType(Me.AwayBehindsQ3UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayBehindsQ4UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayBehindsQ2UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayBehindsQ1UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AwayGoalsPanel.ResumeLayout(False)
        Me.AwayGoalsPanel.PerformLayout()
        CType(Me.AwayGoalsQ3UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayGoalsQ4UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayGoalsQ2UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayGoalsQ1UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents HomeSuperGoalsLabel As System.Windows.Forms.Label
    Private WithEvents HomeSuperGoalsPanel As System.Windows.Forms.Panel
    Private WithEvents HomeSuperGoalsQ3UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeSuperGoalsQ4UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeSuperGoalsQ2UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeSuperGoalsQ1UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomePanel As System.Windows.Forms.Panel
    Private WithEvents HomeScorePanel As System.Windows.Forms.Panel
    Private WithEvents HomeScoreQ1TextBox As System.Windows.Forms.TextBox
    Private WithEvents HomeScoreQ2TextBox As System.Windows.Forms.TextBox
    Private WithEvents HomeScoreQ3TextBox As System.Windows.Forms.TextBox
    Private WithEvents HomeScoreQ4TextBox As System.Windows.Forms.TextBox
    Private WithEvents HomeScoreLabel As System.Windows.Forms.Label
    Private WithEvents HomeBehindsPanel As System.Windows.Forms.Panel
    Private WithEvents HomeBehindsQ3UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeBehindsQ4UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeBehindsQ2UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeBehindsQ1UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeBehindsLabel As System.Windows.Forms.Label
    Private WithEvents HomeGoalsPanel As System.Windows.Forms.Panel
    Private WithEvents HomeGoalsQ3UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeGoalsQ4UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeGoalsQ2UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeGoalsQ1UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents HomeGoalsLabel As System.Windows.Forms.Label
    Private WithEvents AwayPanel As System.Windows.Forms.Panel
    Private WithEvents AwayScorePanel As System.Windows.Forms.Panel
    Private WithEvents AwayScoreQ1TextBox As System.Windows.Forms.TextBox
    Private WithEvents AwayScoreQ2TextBox As System.Windows.Forms.TextBox
    Private WithEvents AwayScoreQ3TextBox As System.Windows.Forms.TextBox
    Private WithEvents AwayScoreQ4TextBox As System.Windows.Forms.TextBox
    Private WithEvents AwayScoreLabel As System.Windows.Forms.Label
    Private WithEvents AwaySuperGoalsPanel As System.Windows.Forms.Panel
    Private WithEvents AwaySuperGoalsQ3UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwaySuperGoalsQ4UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwaySuperGoalsQ2UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwaySuperGoalsQ1UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwaySuperGoalsLabel As System.Windows.Forms.Label
    Private WithEvents AwayBehindsPanel As System.Windows.Forms.Panel
    Private WithEvents AwayBehindsQ3UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwayBehindsQ4UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwayBehindsQ2UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwayBehindsQ1UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwayBehindsLabel As System.Windows.Forms.Label
    Private WithEvents AwayNameLabel As System.Windows.Forms.Label
    Private WithEvents AwayGoalsPanel As System.Windows.Forms.Panel
    Private WithEvents AwayGoalsQ3UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwayGoalsQ4UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwayGoalsQ2UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwayGoalsQ1UpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AwayGoalsLabel As System.Windows.Forms.Label
    Private WithEvents Cancel_Button As System.Windows.Forms.Button
    Private WithEvents OkButton As System.Windows.Forms.Button
    Private WithEvents HomeNameLabel As System.Windows.Forms.Label
    Friend WithEvents Quarter1Label As System.Windows.Forms.Label
    Friend WithEvents Quarter2Label As System.Windows.Forms.Label
    Friend WithEvents Quarter3Label As System.Windows.Forms.Label
    Friend WithEvents Quarter4Label As System.Windows.Forms.Label
    Friend WithEvents HomeLogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents AwayLogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ShowScoreboardCheckBox As System.Windows.Forms.CheckBox
End Class

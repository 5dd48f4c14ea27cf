<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateLicenseForm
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
        Me.LicenseGroupBox = New System.Windows.Forms.GroupBox()
        Me.ActivationLabel = New System.Windows.Forms.Label()
        Me.ActivationUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ActivationCheckBox = New System.Windows.Forms.CheckBox()
        Me.DateComboBox = New System.Windows.Forms.DateTimePicker()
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
        Me.OkButton = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.LicenseGroupBox.SuspendLayout()
        CType(Me.ActivationUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LicenseGroupBox
        '
        Me.LicenseGroupBox.Controls.Add(Me.ActivationLabel)
        Me.LicenseGroupBox.Controls.Add(Me.ActivationUpDown)
        Me.LicenseGroupBox.Controls.Add(Me.ActivationCheckBox)
        Me.LicenseGroupBox.Controls.Add(Me.DateComboBox)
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
        Me.LicenseGroupBox.Location = New System.Drawing.Point(14, 12)
        Me.LicenseGroupBox.Name = "LicenseGroupBox"
        Me.LicenseGroupBox.Size = New System.Drawing.Size(392, 390)
        Me.LicenseGroupBox.TabIndex = 138
        Me.LicenseGroupBox.TabStop = False
        Me.LicenseGroupBox.Text = "License Settings"
        '
        'ActivationLabel
        '
        Me.ActivationLabel.AutoSize = True
        Me.ActivationLabel.Location = New System.Drawing.Point(30, 147)
        Me.ActivationLabel.Name = "ActivationLabel"
        Me.ActivationLabel.Size = New System.Drawing.Size(94, 13)
        Me.ActivationLabel.TabIndex = 151
        Me.ActivationLabel.Text = "Total Activations:"
        '
        'ActivationUpDown
        '
        Me.ActivationUpDown.Location = New System.Drawing.Point(33, 163)
        Me.ActivationUpDown.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.ActivationUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ActivationUpDown.Name = "ActivationUpDown"
        Me.ActivationUpDown.Size = New System.Drawing.Size(107, 22)
        Me.ActivationUpDown.TabIndex = 150
        Me.ActivationUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ActivationCheckBox
        '
        Me.ActivationCheckBox.AutoSize = True
        Me.ActivationCheckBox.Location = New System.Drawing.Point(33, 127)
        Me.ActivationCheckBox.Name = "ActivationCheckBox"
        Me.ActivationCheckBox.Size = New System.Drawing.Size(164, 17)
        Me.ActivationCheckBox.TabIndex = 149
        Me.ActivationCheckBox.Text = "Require Internet Activation"
        Me.ActivationCheckBox.UseVisualStyleBackColor = True
        '
        'DateComboBox
        '
        Me.DateComboBox.CustomFormat = "dd/MM/yyyy"
        Me.DateComboBox.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateComboBox.Location = New System.Drawing.Point(33, 231)
        Me.DateComboBox.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.DateComboBox.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateComboBox.Name = "DateComboBox"
        Me.DateComboBox.Size = New System.Drawing.Size(107, 22)
        Me.DateComboBox.TabIndex = 148
        '
        'LicenseClubNameTextBox
        '
        Me.LicenseClubNameTextBox.Location = New System.Drawing.Point(33, 82)
        Me.LicenseClubNameTextBox.MaxLength = 50
        Me.LicenseClubNameTextBox.Name = "LicenseClubNameTextBox"
        Me.LicenseClubNameTextBox.Size = New System.Drawing.Size(330, 22)
        Me.LicenseClubNameTextBox.TabIndex = 146
        Me.LicenseClubNameTextBox.TabStop = False
        '
        'LicenseClubNameLabel
        '
        Me.LicenseClubNameLabel.AutoSize = True
        Me.LicenseClubNameLabel.Location = New System.Drawing.Point(30, 67)
        Me.LicenseClubNameLabel.Name = "LicenseClubNameLabel"
        Me.LicenseClubNameLabel.Size = New System.Drawing.Size(66, 13)
        Me.LicenseClubNameLabel.TabIndex = 147
        Me.LicenseClubNameLabel.Text = "Club Name:"
        '
        'LicenseInterchangeExpiresCheckBox
        '
        Me.LicenseInterchangeExpiresCheckBox.AutoSize = True
        Me.LicenseInterchangeExpiresCheckBox.Checked = True
        Me.LicenseInterchangeExpiresCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LicenseInterchangeExpiresCheckBox.Enabled = False
        Me.LicenseInterchangeExpiresCheckBox.Location = New System.Drawing.Point(256, 321)
        Me.LicenseInterchangeExpiresCheckBox.Name = "LicenseInterchangeExpiresCheckBox"
        Me.LicenseInterchangeExpiresCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.LicenseInterchangeExpiresCheckBox.TabIndex = 145
        Me.LicenseInterchangeExpiresCheckBox.Text = "Expires"
        Me.LicenseInterchangeExpiresCheckBox.UseVisualStyleBackColor = True
        Me.LicenseInterchangeExpiresCheckBox.Visible = False
        '
        'LicenseFootyStatExpiresCheckBox
        '
        Me.LicenseFootyStatExpiresCheckBox.AutoSize = True
        Me.LicenseFootyStatExpiresCheckBox.Checked = True
        Me.LicenseFootyStatExpiresCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LicenseFootyStatExpiresCheckBox.Location = New System.Drawing.Point(144, 321)
        Me.LicenseFootyStatExpiresCheckBox.Name = "LicenseFootyStatExpiresCheckBox"
        Me.LicenseFootyStatExpiresCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.LicenseFootyStatExpiresCheckBox.TabIndex = 144
        Me.LicenseFootyStatExpiresCheckBox.Text = "Expires"
        Me.LicenseFootyStatExpiresCheckBox.UseVisualStyleBackColor = True
        Me.LicenseFootyStatExpiresCheckBox.Visible = False
        '
        'LicenseFootyEditExpiresCheckBox
        '
        Me.LicenseFootyEditExpiresCheckBox.AutoSize = True
        Me.LicenseFootyEditExpiresCheckBox.Checked = True
        Me.LicenseFootyEditExpiresCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LicenseFootyEditExpiresCheckBox.Location = New System.Drawing.Point(32, 321)
        Me.LicenseFootyEditExpiresCheckBox.Name = "LicenseFootyEditExpiresCheckBox"
        Me.LicenseFootyEditExpiresCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.LicenseFootyEditExpiresCheckBox.TabIndex = 143
        Me.LicenseFootyEditExpiresCheckBox.Text = "Expires"
        Me.LicenseFootyEditExpiresCheckBox.UseVisualStyleBackColor = True
        Me.LicenseFootyEditExpiresCheckBox.Visible = False
        '
        'LicenseExpiryDateLabel
        '
        Me.LicenseExpiryDateLabel.AutoSize = True
        Me.LicenseExpiryDateLabel.Location = New System.Drawing.Point(30, 215)
        Me.LicenseExpiryDateLabel.Name = "LicenseExpiryDateLabel"
        Me.LicenseExpiryDateLabel.Size = New System.Drawing.Size(67, 13)
        Me.LicenseExpiryDateLabel.TabIndex = 141
        Me.LicenseExpiryDateLabel.Text = "Expiry Date:"
        '
        'LicenseTrialCheckBox
        '
        Me.LicenseTrialCheckBox.AutoSize = True
        Me.LicenseTrialCheckBox.Location = New System.Drawing.Point(33, 34)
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
        Me.LicenseInterchangeComboBox.Location = New System.Drawing.Point(256, 298)
        Me.LicenseInterchangeComboBox.Name = "LicenseInterchangeComboBox"
        Me.LicenseInterchangeComboBox.Size = New System.Drawing.Size(107, 21)
        Me.LicenseInterchangeComboBox.TabIndex = 139
        '
        'LicenseFootyStatComboBox
        '
        Me.LicenseFootyStatComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LicenseFootyStatComboBox.FormattingEnabled = True
        Me.LicenseFootyStatComboBox.Items.AddRange(New Object() {"N/A", "Lite", "Full"})
        Me.LicenseFootyStatComboBox.Location = New System.Drawing.Point(144, 298)
        Me.LicenseFootyStatComboBox.Name = "LicenseFootyStatComboBox"
        Me.LicenseFootyStatComboBox.Size = New System.Drawing.Size(107, 21)
        Me.LicenseFootyStatComboBox.TabIndex = 138
        '
        'LicenseFootyEditComboBox
        '
        Me.LicenseFootyEditComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LicenseFootyEditComboBox.FormattingEnabled = True
        Me.LicenseFootyEditComboBox.Items.AddRange(New Object() {"N/A", "Full"})
        Me.LicenseFootyEditComboBox.Location = New System.Drawing.Point(32, 298)
        Me.LicenseFootyEditComboBox.Name = "LicenseFootyEditComboBox"
        Me.LicenseFootyEditComboBox.Size = New System.Drawing.Size(107, 21)
        Me.LicenseFootyEditComboBox.TabIndex = 137
        '
        'LicenseInterchangeLabel
        '
        Me.LicenseInterchangeLabel.AutoSize = True
        Me.LicenseInterchangeLabel.Location = New System.Drawing.Point(255, 283)
        Me.LicenseInterchangeLabel.Name = "LicenseInterchangeLabel"
        Me.LicenseInterchangeLabel.Size = New System.Drawing.Size(72, 13)
        Me.LicenseInterchangeLabel.TabIndex = 136
        Me.LicenseInterchangeLabel.Text = "Interchange:"
        '
        'LicenseFootyStatLabel
        '
        Me.LicenseFootyStatLabel.AutoSize = True
        Me.LicenseFootyStatLabel.Location = New System.Drawing.Point(141, 283)
        Me.LicenseFootyStatLabel.Name = "LicenseFootyStatLabel"
        Me.LicenseFootyStatLabel.Size = New System.Drawing.Size(59, 13)
        Me.LicenseFootyStatLabel.TabIndex = 135
        Me.LicenseFootyStatLabel.Text = "FootyStat:"
        '
        'LicenseFootyEditLabel
        '
        Me.LicenseFootyEditLabel.AutoSize = True
        Me.LicenseFootyEditLabel.Location = New System.Drawing.Point(30, 283)
        Me.LicenseFootyEditLabel.Name = "LicenseFootyEditLabel"
        Me.LicenseFootyEditLabel.Size = New System.Drawing.Size(59, 13)
        Me.LicenseFootyEditLabel.TabIndex = 134
        Me.LicenseFootyEditLabel.Text = "FootyEdit:"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(250, 408)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 137
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(331, 408)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 139
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'CreateLicenseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 443)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.LicenseGroupBox)
        Me.Controls.Add(Me.OkButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CreateLicenseForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CreateLicenseForm"
        Me.LicenseGroupBox.ResumeLayout(False)
        Me.LicenseGroupBox.PerformLayout()
        CType(Me.ActivationUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LicenseGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents DateComboBox As System.Windows.Forms.DateTimePicker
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
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents ActivationCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ActivationLabel As System.Windows.Forms.Label
    Friend WithEvents ActivationUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class

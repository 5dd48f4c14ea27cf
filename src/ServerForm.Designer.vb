<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServerForm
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
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.SettingsGroupBox = New System.Windows.Forms.GroupBox()
        Me.IPLabel = New System.Windows.Forms.Label()
        Me.IPHeaderLabel = New System.Windows.Forms.Label()
        Me.PortUpDown = New System.Windows.Forms.NumericUpDown()
        Me.PortHeaderLabel = New System.Windows.Forms.Label()
        Me.SettingsGroupBox.SuspendLayout()
        CType(Me.PortUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(137, 118)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 64
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(56, 118)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 63
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'SettingsGroupBox
        '
        Me.SettingsGroupBox.Controls.Add(Me.IPLabel)
        Me.SettingsGroupBox.Controls.Add(Me.IPHeaderLabel)
        Me.SettingsGroupBox.Controls.Add(Me.PortUpDown)
        Me.SettingsGroupBox.Controls.Add(Me.PortHeaderLabel)
        Me.SettingsGroupBox.Location = New System.Drawing.Point(12, 12)
        Me.SettingsGroupBox.Name = "SettingsGroupBox"
        Me.SettingsGroupBox.Size = New System.Drawing.Size(200, 100)
        Me.SettingsGroupBox.TabIndex = 69
        Me.SettingsGroupBox.TabStop = False
        Me.SettingsGroupBox.Text = "Server Settings"
        '
        'IPLabel
        '
        Me.IPLabel.AutoSize = True
        Me.IPLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPLabel.Location = New System.Drawing.Point(112, 29)
        Me.IPLabel.Name = "IPLabel"
        Me.IPLabel.Size = New System.Drawing.Size(52, 13)
        Me.IPLabel.TabIndex = 72
        Me.IPLabel.Text = "127.0.0.1"
        '
        'IPHeaderLabel
        '
        Me.IPHeaderLabel.AutoSize = True
        Me.IPHeaderLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPHeaderLabel.Location = New System.Drawing.Point(25, 29)
        Me.IPHeaderLabel.Name = "IPHeaderLabel"
        Me.IPHeaderLabel.Size = New System.Drawing.Size(63, 13)
        Me.IPHeaderLabel.TabIndex = 71
        Me.IPHeaderLabel.Text = "IP Address:"
        '
        'PortUpDown
        '
        Me.PortUpDown.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortUpDown.Location = New System.Drawing.Point(115, 60)
        Me.PortUpDown.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.PortUpDown.Minimum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.PortUpDown.Name = "PortUpDown"
        Me.PortUpDown.Size = New System.Drawing.Size(60, 22)
        Me.PortUpDown.TabIndex = 70
        Me.PortUpDown.Value = New Decimal(New Integer() {4000, 0, 0, 0})
        '
        'PortHeaderLabel
        '
        Me.PortHeaderLabel.AutoSize = True
        Me.PortHeaderLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortHeaderLabel.Location = New System.Drawing.Point(25, 62)
        Me.PortHeaderLabel.Name = "PortHeaderLabel"
        Me.PortHeaderLabel.Size = New System.Drawing.Size(75, 13)
        Me.PortHeaderLabel.TabIndex = 69
        Me.PortHeaderLabel.Text = "Port Number:"
        '
        'ServerForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(224, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.SettingsGroupBox)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OkButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ServerForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ServerForm"
        Me.SettingsGroupBox.ResumeLayout(False)
        Me.SettingsGroupBox.PerformLayout()
        CType(Me.PortUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents SettingsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents IPLabel As System.Windows.Forms.Label
    Friend WithEvents IPHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents PortUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents PortHeaderLabel As System.Windows.Forms.Label

End Class

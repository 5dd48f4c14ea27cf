Namespace FootyStat
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditStatForm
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TypeLabel = New System.Windows.Forms.Label
        Me.TypeComboBox = New System.Windows.Forms.ComboBox
        Me.RegionLabel = New System.Windows.Forms.Label
        Me.RegionComboBox = New System.Windows.Forms.ComboBox
        Me.ZoneLabel = New System.Windows.Forms.Label
        Me.StatLabel = New System.Windows.Forms.Label
        Me.StartTimeLabel = New System.Windows.Forms.Label
        Me.PlayerLabel = New System.Windows.Forms.Label
        Me.TeamLabel = New System.Windows.Forms.Label
        Me.ZoneComboBox = New System.Windows.Forms.ComboBox
        Me.PlayerComboBox = New System.Windows.Forms.ComboBox
        Me.StatComboBox = New System.Windows.Forms.ComboBox
        Me.TeamComboBox = New System.Windows.Forms.ComboBox
        Me.StartTimeTextBox = New System.Windows.Forms.MaskedTextBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TypeLabel)
        Me.GroupBox2.Controls.Add(Me.TypeComboBox)
        Me.GroupBox2.Controls.Add(Me.RegionLabel)
        Me.GroupBox2.Controls.Add(Me.RegionComboBox)
        Me.GroupBox2.Controls.Add(Me.ZoneLabel)
        Me.GroupBox2.Controls.Add(Me.StatLabel)
        Me.GroupBox2.Controls.Add(Me.StartTimeLabel)
        Me.GroupBox2.Controls.Add(Me.PlayerLabel)
        Me.GroupBox2.Controls.Add(Me.TeamLabel)
        Me.GroupBox2.Controls.Add(Me.ZoneComboBox)
        Me.GroupBox2.Controls.Add(Me.PlayerComboBox)
        Me.GroupBox2.Controls.Add(Me.StatComboBox)
        Me.GroupBox2.Controls.Add(Me.TeamComboBox)
        Me.GroupBox2.Controls.Add(Me.StartTimeTextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(249, 229)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Edit Stat"
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Location = New System.Drawing.Point(52, 106)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.Size = New System.Drawing.Size(33, 13)
        Me.TypeLabel.TabIndex = 31
        Me.TypeLabel.Text = "Type:"
        '
        'TypeComboBox
        '
        Me.TypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Location = New System.Drawing.Point(90, 103)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(121, 21)
        Me.TypeComboBox.Sorted = True
        Me.TypeComboBox.TabIndex = 30
        '
        'RegionLabel
        '
        Me.RegionLabel.AutoSize = True
        Me.RegionLabel.Location = New System.Drawing.Point(37, 187)
        Me.RegionLabel.Name = "RegionLabel"
        Me.RegionLabel.Size = New System.Drawing.Size(47, 13)
        Me.RegionLabel.TabIndex = 29
        Me.RegionLabel.Text = "Region:"
        '
        'RegionComboBox
        '
        Me.RegionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RegionComboBox.FormattingEnabled = True
        Me.RegionComboBox.Location = New System.Drawing.Point(90, 184)
        Me.RegionComboBox.Name = "RegionComboBox"
        Me.RegionComboBox.Size = New System.Drawing.Size(121, 21)
        Me.RegionComboBox.TabIndex = 28
        '
        'ZoneLabel
        '
        Me.ZoneLabel.AutoSize = True
        Me.ZoneLabel.Location = New System.Drawing.Point(46, 160)
        Me.ZoneLabel.Name = "ZoneLabel"
        Me.ZoneLabel.Size = New System.Drawing.Size(36, 13)
        Me.ZoneLabel.TabIndex = 18
        Me.ZoneLabel.Text = "Zone:"
        '
        'StatLabel
        '
        Me.StatLabel.AutoSize = True
        Me.StatLabel.Location = New System.Drawing.Point(52, 133)
        Me.StatLabel.Name = "StatLabel"
        Me.StatLabel.Size = New System.Drawing.Size(30, 13)
        Me.StatLabel.TabIndex = 17
        Me.StatLabel.Text = "Stat:"
        '
        'StartTimeLabel
        '
        Me.StartTimeLabel.AutoSize = True
        Me.StartTimeLabel.Location = New System.Drawing.Point(48, 26)
        Me.StartTimeLabel.Name = "StartTimeLabel"
        Me.StartTimeLabel.Size = New System.Drawing.Size(33, 13)
        Me.StartTimeLabel.TabIndex = 19
        Me.StartTimeLabel.Text = "Time:"
        '
        'PlayerLabel
        '
        Me.PlayerLabel.AutoSize = True
        Me.PlayerLabel.Location = New System.Drawing.Point(42, 79)
        Me.PlayerLabel.Name = "PlayerLabel"
        Me.PlayerLabel.Size = New System.Drawing.Size(40, 13)
        Me.PlayerLabel.TabIndex = 16
        Me.PlayerLabel.Text = "Player:"
        '
        'TeamLabel
        '
        Me.TeamLabel.AutoSize = True
        Me.TeamLabel.Location = New System.Drawing.Point(44, 52)
        Me.TeamLabel.Name = "TeamLabel"
        Me.TeamLabel.Size = New System.Drawing.Size(36, 13)
        Me.TeamLabel.TabIndex = 15
        Me.TeamLabel.Text = "Team:"
        '
        'ZoneComboBox
        '
        Me.ZoneComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZoneComboBox.FormattingEnabled = True
        Me.ZoneComboBox.Location = New System.Drawing.Point(90, 157)
        Me.ZoneComboBox.Name = "ZoneComboBox"
        Me.ZoneComboBox.Size = New System.Drawing.Size(121, 21)
        Me.ZoneComboBox.TabIndex = 12
        '
        'PlayerComboBox
        '
        Me.PlayerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlayerComboBox.FormattingEnabled = True
        Me.PlayerComboBox.Location = New System.Drawing.Point(90, 76)
        Me.PlayerComboBox.Name = "PlayerComboBox"
        Me.PlayerComboBox.Size = New System.Drawing.Size(121, 21)
        Me.PlayerComboBox.Sorted = True
        Me.PlayerComboBox.TabIndex = 8
        '
        'StatComboBox
        '
        Me.StatComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatComboBox.FormattingEnabled = True
        Me.StatComboBox.Location = New System.Drawing.Point(90, 130)
        Me.StatComboBox.Name = "StatComboBox"
        Me.StatComboBox.Size = New System.Drawing.Size(121, 21)
        Me.StatComboBox.Sorted = True
        Me.StatComboBox.TabIndex = 11
        '
        'TeamComboBox
        '
        Me.TeamComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TeamComboBox.FormattingEnabled = True
        Me.TeamComboBox.Location = New System.Drawing.Point(90, 49)
        Me.TeamComboBox.Name = "TeamComboBox"
        Me.TeamComboBox.Size = New System.Drawing.Size(121, 21)
        Me.TeamComboBox.TabIndex = 10
        '
        'StartTimeTextBox
        '
        Me.StartTimeTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.StartTimeTextBox.Location = New System.Drawing.Point(90, 23)
        Me.StartTimeTextBox.Mask = "99:00"
        Me.StartTimeTextBox.Name = "StartTimeTextBox"
        Me.StartTimeTextBox.Size = New System.Drawing.Size(65, 22)
        Me.StartTimeTextBox.TabIndex = 23
        Me.StartTimeTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(104, 245)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 25
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(185, 245)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 26
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'EditStatForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 280)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "EditStatForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EditStatForm"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ZoneLabel As System.Windows.Forms.Label
    Friend WithEvents StatLabel As System.Windows.Forms.Label
    Friend WithEvents StartTimeLabel As System.Windows.Forms.Label
    Friend WithEvents PlayerLabel As System.Windows.Forms.Label
    Friend WithEvents TeamLabel As System.Windows.Forms.Label
    Friend WithEvents ZoneComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PlayerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StatComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TeamComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StartTimeTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents RegionLabel As System.Windows.Forms.Label
    Friend WithEvents RegionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents TypeComboBox As System.Windows.Forms.ComboBox
End Class
End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CombineForm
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
        Me.FootyStatLabel = New System.Windows.Forms.Label
        Me.FootyStatTextBox = New System.Windows.Forms.TextBox
        Me.FootyStatButton = New System.Windows.Forms.Button
        Me.InterchangeButton = New System.Windows.Forms.Button
        Me.InterchangeTextBox = New System.Windows.Forms.TextBox
        Me.InterchangeLabel = New System.Windows.Forms.Label
        Me.OkButton = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.FootyStatOppositionButton = New System.Windows.Forms.Button
        Me.FootyStatOppositionTextBox = New System.Windows.Forms.TextBox
        Me.FootyStatOppositionLabel = New System.Windows.Forms.Label
        Me.InterchangeOppositionButton = New System.Windows.Forms.Button
        Me.InterchangeOppositionTextBox = New System.Windows.Forms.TextBox
        Me.InterchangeOppositionLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'FootyStatLabel
        '
        Me.FootyStatLabel.AutoSize = True
        Me.FootyStatLabel.Location = New System.Drawing.Point(14, 13)
        Me.FootyStatLabel.Name = "FootyStatLabel"
        Me.FootyStatLabel.Size = New System.Drawing.Size(110, 13)
        Me.FootyStatLabel.TabIndex = 0
        Me.FootyStatLabel.Text = "FootyStat Match File:"
        '
        'FootyStatTextBox
        '
        Me.FootyStatTextBox.Enabled = False
        Me.FootyStatTextBox.Location = New System.Drawing.Point(17, 29)
        Me.FootyStatTextBox.Name = "FootyStatTextBox"
        Me.FootyStatTextBox.Size = New System.Drawing.Size(309, 21)
        Me.FootyStatTextBox.TabIndex = 1
        '
        'FootyStatButton
        '
        Me.FootyStatButton.Location = New System.Drawing.Point(332, 28)
        Me.FootyStatButton.Name = "FootyStatButton"
        Me.FootyStatButton.Size = New System.Drawing.Size(75, 23)
        Me.FootyStatButton.TabIndex = 2
        Me.FootyStatButton.Text = "Browse..."
        Me.FootyStatButton.UseVisualStyleBackColor = True
        '
        'InterchangeButton
        '
        Me.InterchangeButton.Location = New System.Drawing.Point(332, 108)
        Me.InterchangeButton.Name = "InterchangeButton"
        Me.InterchangeButton.Size = New System.Drawing.Size(75, 23)
        Me.InterchangeButton.TabIndex = 8
        Me.InterchangeButton.Text = "Browse..."
        Me.InterchangeButton.UseVisualStyleBackColor = True
        '
        'InterchangeTextBox
        '
        Me.InterchangeTextBox.Enabled = False
        Me.InterchangeTextBox.Location = New System.Drawing.Point(17, 109)
        Me.InterchangeTextBox.Name = "InterchangeTextBox"
        Me.InterchangeTextBox.Size = New System.Drawing.Size(309, 21)
        Me.InterchangeTextBox.TabIndex = 7
        '
        'InterchangeLabel
        '
        Me.InterchangeLabel.AutoSize = True
        Me.InterchangeLabel.Location = New System.Drawing.Point(14, 93)
        Me.InterchangeLabel.Name = "InterchangeLabel"
        Me.InterchangeLabel.Size = New System.Drawing.Size(121, 13)
        Me.InterchangeLabel.TabIndex = 6
        Me.InterchangeLabel.Text = "Interchange Match File:"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(251, 203)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 9
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(332, 203)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 10
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'FootyStatOppositionButton
        '
        Me.FootyStatOppositionButton.Location = New System.Drawing.Point(332, 68)
        Me.FootyStatOppositionButton.Name = "FootyStatOppositionButton"
        Me.FootyStatOppositionButton.Size = New System.Drawing.Size(75, 23)
        Me.FootyStatOppositionButton.TabIndex = 13
        Me.FootyStatOppositionButton.Text = "Browse..."
        Me.FootyStatOppositionButton.UseVisualStyleBackColor = True
        '
        'FootyStatOppositionTextBox
        '
        Me.FootyStatOppositionTextBox.Enabled = False
        Me.FootyStatOppositionTextBox.Location = New System.Drawing.Point(17, 69)
        Me.FootyStatOppositionTextBox.Name = "FootyStatOppositionTextBox"
        Me.FootyStatOppositionTextBox.Size = New System.Drawing.Size(309, 21)
        Me.FootyStatOppositionTextBox.TabIndex = 12
        '
        'FootyStatOppositionLabel
        '
        Me.FootyStatOppositionLabel.AutoSize = True
        Me.FootyStatOppositionLabel.Location = New System.Drawing.Point(14, 53)
        Me.FootyStatOppositionLabel.Name = "FootyStatOppositionLabel"
        Me.FootyStatOppositionLabel.Size = New System.Drawing.Size(132, 13)
        Me.FootyStatOppositionLabel.TabIndex = 11
        Me.FootyStatOppositionLabel.Text = "FootyStat Opposition File:"
        '
        'InterchangeOppositionButton
        '
        Me.InterchangeOppositionButton.Location = New System.Drawing.Point(332, 148)
        Me.InterchangeOppositionButton.Name = "InterchangeOppositionButton"
        Me.InterchangeOppositionButton.Size = New System.Drawing.Size(75, 23)
        Me.InterchangeOppositionButton.TabIndex = 16
        Me.InterchangeOppositionButton.Text = "Browse..."
        Me.InterchangeOppositionButton.UseVisualStyleBackColor = True
        '
        'InterchangeOppositionTextBox
        '
        Me.InterchangeOppositionTextBox.Enabled = False
        Me.InterchangeOppositionTextBox.Location = New System.Drawing.Point(17, 149)
        Me.InterchangeOppositionTextBox.Name = "InterchangeOppositionTextBox"
        Me.InterchangeOppositionTextBox.Size = New System.Drawing.Size(309, 21)
        Me.InterchangeOppositionTextBox.TabIndex = 15
        '
        'InterchangeOppositionLabel
        '
        Me.InterchangeOppositionLabel.AutoSize = True
        Me.InterchangeOppositionLabel.Location = New System.Drawing.Point(14, 133)
        Me.InterchangeOppositionLabel.Name = "InterchangeOppositionLabel"
        Me.InterchangeOppositionLabel.Size = New System.Drawing.Size(143, 13)
        Me.InterchangeOppositionLabel.TabIndex = 14
        Me.InterchangeOppositionLabel.Text = "Interchange Opposition File:"
        '
        'CombineForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(420, 239)
        Me.Controls.Add(Me.InterchangeOppositionButton)
        Me.Controls.Add(Me.InterchangeOppositionTextBox)
        Me.Controls.Add(Me.InterchangeOppositionLabel)
        Me.Controls.Add(Me.FootyStatOppositionButton)
        Me.Controls.Add(Me.FootyStatOppositionTextBox)
        Me.Controls.Add(Me.FootyStatOppositionLabel)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.InterchangeButton)
        Me.Controls.Add(Me.InterchangeTextBox)
        Me.Controls.Add(Me.InterchangeLabel)
        Me.Controls.Add(Me.FootyStatButton)
        Me.Controls.Add(Me.FootyStatTextBox)
        Me.Controls.Add(Me.FootyStatLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CombineForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CombineForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FootyStatLabel As System.Windows.Forms.Label
    Friend WithEvents FootyStatTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FootyStatButton As System.Windows.Forms.Button
    Friend WithEvents InterchangeButton As System.Windows.Forms.Button
    Friend WithEvents InterchangeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InterchangeLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents FootyStatOppositionButton As System.Windows.Forms.Button
    Friend WithEvents FootyStatOppositionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FootyStatOppositionLabel As System.Windows.Forms.Label
    Friend WithEvents InterchangeOppositionButton As System.Windows.Forms.Button
    Friend WithEvents InterchangeOppositionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InterchangeOppositionLabel As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm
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
    Me.EmailLabel = New System.Windows.Forms.LinkLabel
    Me.WebsiteLabel = New System.Windows.Forms.LinkLabel
    Me.CopyrightLabel = New System.Windows.Forms.Label
    Me.OkButton = New System.Windows.Forms.Button
    Me.UpdateLabel = New System.Windows.Forms.Label
    Me.AdminTextBox = New System.Windows.Forms.TextBox
    Me.LogoPictureBox = New System.Windows.Forms.PictureBox
    CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'EmailLabel
    '
    Me.EmailLabel.AutoSize = True
    Me.EmailLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.EmailLabel.Location = New System.Drawing.Point(15, 398)
    Me.EmailLabel.Name = "EmailLabel"
    Me.EmailLabel.Size = New System.Drawing.Size(34, 13)
    Me.EmailLabel.TabIndex = 0
    Me.EmailLabel.TabStop = True
    Me.EmailLabel.Text = "Email"
    '
    'WebsiteLabel
    '
    Me.WebsiteLabel.AutoSize = True
    Me.WebsiteLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.WebsiteLabel.Location = New System.Drawing.Point(15, 427)
    Me.WebsiteLabel.Name = "WebsiteLabel"
    Me.WebsiteLabel.Size = New System.Drawing.Size(49, 13)
    Me.WebsiteLabel.TabIndex = 1
    Me.WebsiteLabel.TabStop = True
    Me.WebsiteLabel.Text = "Website"
    '
    'CopyrightLabel
    '
    Me.CopyrightLabel.AutoSize = True
    Me.CopyrightLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CopyrightLabel.Location = New System.Drawing.Point(15, 369)
    Me.CopyrightLabel.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
    Me.CopyrightLabel.MaximumSize = New System.Drawing.Size(0, 17)
    Me.CopyrightLabel.Name = "CopyrightLabel"
    Me.CopyrightLabel.Size = New System.Drawing.Size(126, 13)
    Me.CopyrightLabel.TabIndex = 28
    Me.CopyrightLabel.Text = "Copyright © LanmeRel"
    Me.CopyrightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'OkButton
    '
    Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.OkButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OkButton.Location = New System.Drawing.Point(253, 452)
    Me.OkButton.Name = "OkButton"
    Me.OkButton.Size = New System.Drawing.Size(75, 23)
    Me.OkButton.TabIndex = 2
    Me.OkButton.Text = "OK"
    Me.OkButton.UseVisualStyleBackColor = True
    '
    'UpdateLabel
    '
    Me.UpdateLabel.AutoSize = True
    Me.UpdateLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UpdateLabel.Location = New System.Drawing.Point(15, 457)
    Me.UpdateLabel.Name = "UpdateLabel"
    Me.UpdateLabel.Size = New System.Drawing.Size(127, 13)
    Me.UpdateLabel.TabIndex = 25
    Me.UpdateLabel.Text = "Current Version: 0.0.0.0"
    '
    'AdminTextBox
    '
    Me.AdminTextBox.Location = New System.Drawing.Point(409, 452)
    Me.AdminTextBox.Name = "AdminTextBox"
    Me.AdminTextBox.Size = New System.Drawing.Size(100, 22)
    Me.AdminTextBox.TabIndex = 3
    '
    'LogoPictureBox
    '
    Me.LogoPictureBox.BackColor = System.Drawing.Color.White
    Me.LogoPictureBox.Image = My.Resources.LanmeRelBanner
    Me.LogoPictureBox.Location = New System.Drawing.Point(0, -1)
    Me.LogoPictureBox.Margin = New System.Windows.Forms.Padding(0)
    Me.LogoPictureBox.Name = "LogoPictureBox"
    Me.LogoPictureBox.Size = New System.Drawing.Size(341, 360)
    Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.LogoPictureBox.TabIndex = 29
    Me.LogoPictureBox.TabStop = False
    '
    'AboutForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.OkButton
    Me.ClientSize = New System.Drawing.Size(340, 488)
    Me.Controls.Add(Me.AdminTextBox)
    Me.Controls.Add(Me.EmailLabel)
    Me.Controls.Add(Me.WebsiteLabel)
    Me.Controls.Add(Me.CopyrightLabel)
    Me.Controls.Add(Me.OkButton)
    Me.Controls.Add(Me.UpdateLabel)
    Me.Controls.Add(Me.LogoPictureBox)
    Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "AboutForm"
    Me.ShowInTaskbar = False
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "AboutForm"
    Me.TopMost = True
    CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Private WithEvents EmailLabel As System.Windows.Forms.LinkLabel
  Private WithEvents WebsiteLabel As System.Windows.Forms.LinkLabel
  Private WithEvents CopyrightLabel As System.Windows.Forms.Label
  Private WithEvents OkButton As System.Windows.Forms.Button
  Private WithEvents UpdateLabel As System.Windows.Forms.Label
  Private WithEvents AdminTextBox As System.Windows.Forms.TextBox
  Private WithEvents LogoPictureBox As System.Windows.Forms.PictureBox

End Class

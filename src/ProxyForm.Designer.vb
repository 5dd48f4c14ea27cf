<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProxyForm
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
        Me.AddressLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.PortLabel = New System.Windows.Forms.Label()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.PortUpDown = New System.Windows.Forms.NumericUpDown()
        Me.AddressTextBox = New System.Windows.Forms.TextBox()
        CType(Me.PortUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Location = New System.Drawing.Point(10, 53)
        Me.AddressLabel.Name = "AddressLabel"
        Me.AddressLabel.Size = New System.Drawing.Size(48, 13)
        Me.AddressLabel.TabIndex = 0
        Me.AddressLabel.Text = "Address:"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(108, 178)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Location = New System.Drawing.Point(10, 9)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(254, 26)
        Me.NoteLabel.TabIndex = 3
        Me.NoteLabel.Text = "Proxy authentication is required. If you are unsure of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this, ple" & _
            "ase speak with your IT Support."
        '
        'PortLabel
        '
        Me.PortLabel.AutoSize = True
        Me.PortLabel.Location = New System.Drawing.Point(10, 92)
        Me.PortLabel.Name = "PortLabel"
        Me.PortLabel.Size = New System.Drawing.Size(29, 13)
        Me.PortLabel.TabIndex = 4
        Me.PortLabel.Text = "Port:"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(189, 178)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'PortUpDown
        '
        Me.PortUpDown.Location = New System.Drawing.Point(13, 108)
        Me.PortUpDown.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.PortUpDown.Minimum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.PortUpDown.Name = "PortUpDown"
        Me.PortUpDown.Size = New System.Drawing.Size(100, 20)
        Me.PortUpDown.TabIndex = 25
        Me.PortUpDown.Value = New Decimal(New Integer() {4000, 0, 0, 0})
        '
        'AddressTextBox
        '
        Me.AddressTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressTextBox.Location = New System.Drawing.Point(13, 68)
        Me.AddressTextBox.MaxLength = 15
        Me.AddressTextBox.Name = "AddressTextBox"
        Me.AddressTextBox.Size = New System.Drawing.Size(100, 21)
        Me.AddressTextBox.TabIndex = 24
        Me.AddressTextBox.Text = "127.0.0.1"
        '
        'ProxyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(276, 213)
        Me.Controls.Add(Me.PortUpDown)
        Me.Controls.Add(Me.AddressTextBox)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.PortLabel)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.AddressLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ProxyForm"
        Me.Text = "ProxyForm"
        CType(Me.PortUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents PortUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents AddressTextBox As System.Windows.Forms.TextBox
End Class

Namespace FootyEdit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditVideoTagForm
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
        Me.EditGroupBox = New System.Windows.Forms.GroupBox()
        Me.EndTimeTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.EndTimeLabel = New System.Windows.Forms.Label()
        Me.PostBufferTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.PreBufferTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.PostBufferLabel = New System.Windows.Forms.Label()
        Me.StartTimeLabel = New System.Windows.Forms.Label()
        Me.PreBufferLabel = New System.Windows.Forms.Label()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.StartTimeTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.EditGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'EditGroupBox
        '
        Me.EditGroupBox.Controls.Add(Me.EndTimeTextBox)
        Me.EditGroupBox.Controls.Add(Me.EndTimeLabel)
        Me.EditGroupBox.Controls.Add(Me.PostBufferTextBox)
        Me.EditGroupBox.Controls.Add(Me.PreBufferTextBox)
        Me.EditGroupBox.Controls.Add(Me.NameTextBox)
        Me.EditGroupBox.Controls.Add(Me.PostBufferLabel)
        Me.EditGroupBox.Controls.Add(Me.StartTimeLabel)
        Me.EditGroupBox.Controls.Add(Me.PreBufferLabel)
        Me.EditGroupBox.Controls.Add(Me.NameLabel)
        Me.EditGroupBox.Controls.Add(Me.StartTimeTextBox)
        Me.EditGroupBox.Location = New System.Drawing.Point(11, 11)
        Me.EditGroupBox.Name = "EditGroupBox"
        Me.EditGroupBox.Size = New System.Drawing.Size(249, 186)
        Me.EditGroupBox.TabIndex = 30
        Me.EditGroupBox.TabStop = False
        Me.EditGroupBox.Text = "Edit Tag"
        '
        'EndTimeTextBox
        '
        Me.EndTimeTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.EndTimeTextBox.Location = New System.Drawing.Point(98, 56)
        Me.EndTimeTextBox.Mask = "99:00"
        Me.EndTimeTextBox.Name = "EndTimeTextBox"
        Me.EndTimeTextBox.Size = New System.Drawing.Size(65, 22)
        Me.EndTimeTextBox.TabIndex = 36
        Me.EndTimeTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'EndTimeLabel
        '
        Me.EndTimeLabel.AutoSize = True
        Me.EndTimeLabel.Location = New System.Drawing.Point(37, 59)
        Me.EndTimeLabel.Name = "EndTimeLabel"
        Me.EndTimeLabel.Size = New System.Drawing.Size(56, 13)
        Me.EndTimeLabel.TabIndex = 35
        Me.EndTimeLabel.Text = "End Time:"
        '
        'PostBufferTextBox
        '
        Me.PostBufferTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.PostBufferTextBox.Location = New System.Drawing.Point(98, 137)
        Me.PostBufferTextBox.Mask = "99:00"
        Me.PostBufferTextBox.Name = "PostBufferTextBox"
        Me.PostBufferTextBox.Size = New System.Drawing.Size(65, 22)
        Me.PostBufferTextBox.TabIndex = 34
        Me.PostBufferTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'PreBufferTextBox
        '
        Me.PreBufferTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.PreBufferTextBox.Location = New System.Drawing.Point(98, 110)
        Me.PreBufferTextBox.Mask = "99:00"
        Me.PreBufferTextBox.Name = "PreBufferTextBox"
        Me.PreBufferTextBox.Size = New System.Drawing.Size(65, 22)
        Me.PreBufferTextBox.TabIndex = 33
        Me.PreBufferTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(98, 83)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(121, 22)
        Me.NameTextBox.TabIndex = 32
        '
        'PostBufferLabel
        '
        Me.PostBufferLabel.AutoSize = True
        Me.PostBufferLabel.Location = New System.Drawing.Point(30, 140)
        Me.PostBufferLabel.Name = "PostBufferLabel"
        Me.PostBufferLabel.Size = New System.Drawing.Size(68, 13)
        Me.PostBufferLabel.TabIndex = 31
        Me.PostBufferLabel.Text = "Post-Buffer:"
        '
        'StartTimeLabel
        '
        Me.StartTimeLabel.AutoSize = True
        Me.StartTimeLabel.Location = New System.Drawing.Point(34, 32)
        Me.StartTimeLabel.Name = "StartTimeLabel"
        Me.StartTimeLabel.Size = New System.Drawing.Size(60, 13)
        Me.StartTimeLabel.TabIndex = 19
        Me.StartTimeLabel.Text = "Start Time:"
        '
        'PreBufferLabel
        '
        Me.PreBufferLabel.AutoSize = True
        Me.PreBufferLabel.Location = New System.Drawing.Point(35, 113)
        Me.PreBufferLabel.Name = "PreBufferLabel"
        Me.PreBufferLabel.Size = New System.Drawing.Size(62, 13)
        Me.PreBufferLabel.TabIndex = 16
        Me.PreBufferLabel.Text = "Pre-Buffer:"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(54, 86)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(39, 13)
        Me.NameLabel.TabIndex = 15
        Me.NameLabel.Text = "Name:"
        '
        'StartTimeTextBox
        '
        Me.StartTimeTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.StartTimeTextBox.Location = New System.Drawing.Point(98, 29)
        Me.StartTimeTextBox.Mask = "99:00"
        Me.StartTimeTextBox.Name = "StartTimeTextBox"
        Me.StartTimeTextBox.Size = New System.Drawing.Size(65, 22)
        Me.StartTimeTextBox.TabIndex = 23
        Me.StartTimeTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(104, 203)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 31
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(185, 203)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 32
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'EditVideoTagForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 237)
        Me.Controls.Add(Me.EditGroupBox)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditVideoTagForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EditVideoTagForm"
        Me.EditGroupBox.ResumeLayout(False)
        Me.EditGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EditGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents EndTimeTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EndTimeLabel As System.Windows.Forms.Label
    Friend WithEvents PostBufferTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PreBufferTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PostBufferLabel As System.Windows.Forms.Label
    Friend WithEvents StartTimeLabel As System.Windows.Forms.Label
    Friend WithEvents PreBufferLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents StartTimeTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
End Namespace

Namespace FootyEdit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VideoMergeForm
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
        Me.gbVideo = New System.Windows.Forms.GroupBox()
        Me.File6ClearButton = New System.Windows.Forms.Button()
        Me.File5ClearButton = New System.Windows.Forms.Button()
        Me.File5BrowseButton = New System.Windows.Forms.Button()
        Me.File6BrowseButton = New System.Windows.Forms.Button()
        Me.File6Label = New System.Windows.Forms.Label()
        Me.File5Label = New System.Windows.Forms.Label()
        Me.File5TextBox = New System.Windows.Forms.TextBox()
        Me.File6TextBox = New System.Windows.Forms.TextBox()
        Me.File4ClearButton = New System.Windows.Forms.Button()
        Me.File3ClearButton = New System.Windows.Forms.Button()
        Me.File2ClearButton = New System.Windows.Forms.Button()
        Me.File1ClearButton = New System.Windows.Forms.Button()
        Me.File1BrowseButton = New System.Windows.Forms.Button()
        Me.File2BrowseButton = New System.Windows.Forms.Button()
        Me.File4BrowseButton = New System.Windows.Forms.Button()
        Me.File3BrowseButton = New System.Windows.Forms.Button()
        Me.LocationLabel = New System.Windows.Forms.Label()
        Me.File4Label = New System.Windows.Forms.Label()
        Me.File3Label = New System.Windows.Forms.Label()
        Me.File2Label = New System.Windows.Forms.Label()
        Me.File1Label = New System.Windows.Forms.Label()
        Me.File1TextBox = New System.Windows.Forms.TextBox()
        Me.File2TextBox = New System.Windows.Forms.TextBox()
        Me.File3TextBox = New System.Windows.Forms.TextBox()
        Me.File4TextBox = New System.Windows.Forms.TextBox()
        Me.gbVideo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(534, 253)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 16
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(453, 253)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 15
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'gbVideo
        '
        Me.gbVideo.Controls.Add(Me.File6ClearButton)
        Me.gbVideo.Controls.Add(Me.File5ClearButton)
        Me.gbVideo.Controls.Add(Me.File5BrowseButton)
        Me.gbVideo.Controls.Add(Me.File6BrowseButton)
        Me.gbVideo.Controls.Add(Me.File6Label)
        Me.gbVideo.Controls.Add(Me.File5Label)
        Me.gbVideo.Controls.Add(Me.File5TextBox)
        Me.gbVideo.Controls.Add(Me.File6TextBox)
        Me.gbVideo.Controls.Add(Me.File4ClearButton)
        Me.gbVideo.Controls.Add(Me.File3ClearButton)
        Me.gbVideo.Controls.Add(Me.File2ClearButton)
        Me.gbVideo.Controls.Add(Me.File1ClearButton)
        Me.gbVideo.Controls.Add(Me.File1BrowseButton)
        Me.gbVideo.Controls.Add(Me.File2BrowseButton)
        Me.gbVideo.Controls.Add(Me.File4BrowseButton)
        Me.gbVideo.Controls.Add(Me.File3BrowseButton)
        Me.gbVideo.Controls.Add(Me.LocationLabel)
        Me.gbVideo.Controls.Add(Me.File4Label)
        Me.gbVideo.Controls.Add(Me.File3Label)
        Me.gbVideo.Controls.Add(Me.File2Label)
        Me.gbVideo.Controls.Add(Me.File1Label)
        Me.gbVideo.Controls.Add(Me.File1TextBox)
        Me.gbVideo.Controls.Add(Me.File2TextBox)
        Me.gbVideo.Controls.Add(Me.File3TextBox)
        Me.gbVideo.Controls.Add(Me.File4TextBox)
        Me.gbVideo.Location = New System.Drawing.Point(10, 12)
        Me.gbVideo.Name = "gbVideo"
        Me.gbVideo.Size = New System.Drawing.Size(599, 235)
        Me.gbVideo.TabIndex = 14
        Me.gbVideo.TabStop = False
        Me.gbVideo.Text = "Video Details"
        '
        'File6ClearButton
        '
        Me.File6ClearButton.Location = New System.Drawing.Point(500, 178)
        Me.File6ClearButton.Name = "File6ClearButton"
        Me.File6ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.File6ClearButton.TabIndex = 33
        Me.File6ClearButton.Tag = "1"
        Me.File6ClearButton.Text = "Clear"
        Me.File6ClearButton.UseVisualStyleBackColor = True
        '
        'File5ClearButton
        '
        Me.File5ClearButton.Location = New System.Drawing.Point(500, 151)
        Me.File5ClearButton.Name = "File5ClearButton"
        Me.File5ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.File5ClearButton.TabIndex = 32
        Me.File5ClearButton.Tag = "1"
        Me.File5ClearButton.Text = "Clear"
        Me.File5ClearButton.UseVisualStyleBackColor = True
        '
        'File5BrowseButton
        '
        Me.File5BrowseButton.Location = New System.Drawing.Point(419, 151)
        Me.File5BrowseButton.Name = "File5BrowseButton"
        Me.File5BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.File5BrowseButton.TabIndex = 24
        Me.File5BrowseButton.Tag = "1"
        Me.File5BrowseButton.Text = "Browse..."
        Me.File5BrowseButton.UseVisualStyleBackColor = True
        '
        'File6BrowseButton
        '
        Me.File6BrowseButton.Location = New System.Drawing.Point(419, 178)
        Me.File6BrowseButton.Name = "File6BrowseButton"
        Me.File6BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.File6BrowseButton.TabIndex = 25
        Me.File6BrowseButton.Tag = "2"
        Me.File6BrowseButton.Text = "Browse..."
        Me.File6BrowseButton.UseVisualStyleBackColor = True
        '
        'File6Label
        '
        Me.File6Label.AutoSize = True
        Me.File6Label.Location = New System.Drawing.Point(23, 183)
        Me.File6Label.Name = "File6Label"
        Me.File6Label.Size = New System.Drawing.Size(70, 13)
        Me.File6Label.TabIndex = 29
        Me.File6Label.Text = "Video File 6:"
        '
        'File5Label
        '
        Me.File5Label.AutoSize = True
        Me.File5Label.Location = New System.Drawing.Point(23, 156)
        Me.File5Label.Name = "File5Label"
        Me.File5Label.Size = New System.Drawing.Size(70, 13)
        Me.File5Label.TabIndex = 28
        Me.File5Label.Text = "Video File 5:"
        '
        'File5TextBox
        '
        Me.File5TextBox.Location = New System.Drawing.Point(94, 154)
        Me.File5TextBox.Name = "File5TextBox"
        Me.File5TextBox.ReadOnly = True
        Me.File5TextBox.Size = New System.Drawing.Size(319, 22)
        Me.File5TextBox.TabIndex = 20
        '
        'File6TextBox
        '
        Me.File6TextBox.Location = New System.Drawing.Point(94, 180)
        Me.File6TextBox.Name = "File6TextBox"
        Me.File6TextBox.ReadOnly = True
        Me.File6TextBox.Size = New System.Drawing.Size(319, 22)
        Me.File6TextBox.TabIndex = 21
        '
        'File4ClearButton
        '
        Me.File4ClearButton.Location = New System.Drawing.Point(500, 126)
        Me.File4ClearButton.Name = "File4ClearButton"
        Me.File4ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.File4ClearButton.TabIndex = 19
        Me.File4ClearButton.Tag = "1"
        Me.File4ClearButton.Text = "Clear"
        Me.File4ClearButton.UseVisualStyleBackColor = True
        '
        'File3ClearButton
        '
        Me.File3ClearButton.Location = New System.Drawing.Point(500, 100)
        Me.File3ClearButton.Name = "File3ClearButton"
        Me.File3ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.File3ClearButton.TabIndex = 18
        Me.File3ClearButton.Tag = "1"
        Me.File3ClearButton.Text = "Clear"
        Me.File3ClearButton.UseVisualStyleBackColor = True
        '
        'File2ClearButton
        '
        Me.File2ClearButton.Location = New System.Drawing.Point(500, 74)
        Me.File2ClearButton.Name = "File2ClearButton"
        Me.File2ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.File2ClearButton.TabIndex = 17
        Me.File2ClearButton.Tag = "1"
        Me.File2ClearButton.Text = "Clear"
        Me.File2ClearButton.UseVisualStyleBackColor = True
        '
        'File1ClearButton
        '
        Me.File1ClearButton.Location = New System.Drawing.Point(500, 47)
        Me.File1ClearButton.Name = "File1ClearButton"
        Me.File1ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.File1ClearButton.TabIndex = 16
        Me.File1ClearButton.Tag = "1"
        Me.File1ClearButton.Text = "Clear"
        Me.File1ClearButton.UseVisualStyleBackColor = True
        '
        'File1BrowseButton
        '
        Me.File1BrowseButton.Location = New System.Drawing.Point(419, 47)
        Me.File1BrowseButton.Name = "File1BrowseButton"
        Me.File1BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.File1BrowseButton.TabIndex = 6
        Me.File1BrowseButton.Tag = "1"
        Me.File1BrowseButton.Text = "Browse..."
        Me.File1BrowseButton.UseVisualStyleBackColor = True
        '
        'File2BrowseButton
        '
        Me.File2BrowseButton.Location = New System.Drawing.Point(419, 74)
        Me.File2BrowseButton.Name = "File2BrowseButton"
        Me.File2BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.File2BrowseButton.TabIndex = 7
        Me.File2BrowseButton.Tag = "2"
        Me.File2BrowseButton.Text = "Browse..."
        Me.File2BrowseButton.UseVisualStyleBackColor = True
        '
        'File4BrowseButton
        '
        Me.File4BrowseButton.Location = New System.Drawing.Point(419, 126)
        Me.File4BrowseButton.Name = "File4BrowseButton"
        Me.File4BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.File4BrowseButton.TabIndex = 8
        Me.File4BrowseButton.Tag = "4"
        Me.File4BrowseButton.Text = "Browse..."
        Me.File4BrowseButton.UseVisualStyleBackColor = True
        '
        'File3BrowseButton
        '
        Me.File3BrowseButton.Location = New System.Drawing.Point(419, 100)
        Me.File3BrowseButton.Name = "File3BrowseButton"
        Me.File3BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.File3BrowseButton.TabIndex = 9
        Me.File3BrowseButton.Tag = "3"
        Me.File3BrowseButton.Text = "Browse..."
        Me.File3BrowseButton.UseVisualStyleBackColor = True
        '
        'LocationLabel
        '
        Me.LocationLabel.AutoSize = True
        Me.LocationLabel.Location = New System.Drawing.Point(91, 34)
        Me.LocationLabel.Name = "LocationLabel"
        Me.LocationLabel.Size = New System.Drawing.Size(75, 13)
        Me.LocationLabel.TabIndex = 15
        Me.LocationLabel.Text = "File Location:"
        '
        'File4Label
        '
        Me.File4Label.AutoSize = True
        Me.File4Label.Location = New System.Drawing.Point(23, 131)
        Me.File4Label.Name = "File4Label"
        Me.File4Label.Size = New System.Drawing.Size(70, 13)
        Me.File4Label.TabIndex = 13
        Me.File4Label.Text = "Video File 4:"
        '
        'File3Label
        '
        Me.File3Label.AutoSize = True
        Me.File3Label.Location = New System.Drawing.Point(23, 105)
        Me.File3Label.Name = "File3Label"
        Me.File3Label.Size = New System.Drawing.Size(70, 13)
        Me.File3Label.TabIndex = 12
        Me.File3Label.Text = "Video File 3:"
        '
        'File2Label
        '
        Me.File2Label.AutoSize = True
        Me.File2Label.Location = New System.Drawing.Point(23, 79)
        Me.File2Label.Name = "File2Label"
        Me.File2Label.Size = New System.Drawing.Size(70, 13)
        Me.File2Label.TabIndex = 11
        Me.File2Label.Text = "Video File 2:"
        '
        'File1Label
        '
        Me.File1Label.AutoSize = True
        Me.File1Label.Location = New System.Drawing.Point(23, 52)
        Me.File1Label.Name = "File1Label"
        Me.File1Label.Size = New System.Drawing.Size(70, 13)
        Me.File1Label.TabIndex = 10
        Me.File1Label.Text = "Video File 1:"
        '
        'File1TextBox
        '
        Me.File1TextBox.Location = New System.Drawing.Point(94, 50)
        Me.File1TextBox.Name = "File1TextBox"
        Me.File1TextBox.ReadOnly = True
        Me.File1TextBox.Size = New System.Drawing.Size(319, 22)
        Me.File1TextBox.TabIndex = 2
        '
        'File2TextBox
        '
        Me.File2TextBox.Location = New System.Drawing.Point(94, 76)
        Me.File2TextBox.Name = "File2TextBox"
        Me.File2TextBox.ReadOnly = True
        Me.File2TextBox.Size = New System.Drawing.Size(319, 22)
        Me.File2TextBox.TabIndex = 3
        '
        'File3TextBox
        '
        Me.File3TextBox.Location = New System.Drawing.Point(94, 102)
        Me.File3TextBox.Name = "File3TextBox"
        Me.File3TextBox.ReadOnly = True
        Me.File3TextBox.Size = New System.Drawing.Size(319, 22)
        Me.File3TextBox.TabIndex = 4
        '
        'File4TextBox
        '
        Me.File4TextBox.Location = New System.Drawing.Point(94, 128)
        Me.File4TextBox.Name = "File4TextBox"
        Me.File4TextBox.ReadOnly = True
        Me.File4TextBox.Size = New System.Drawing.Size(319, 22)
        Me.File4TextBox.TabIndex = 5
        '
        'VideoMergeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 288)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.gbVideo)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VideoMergeForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VideoMergeForm"
        Me.gbVideo.ResumeLayout(False)
        Me.gbVideo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents gbVideo As System.Windows.Forms.GroupBox
    Friend WithEvents File6ClearButton As System.Windows.Forms.Button
    Friend WithEvents File5ClearButton As System.Windows.Forms.Button
    Friend WithEvents File5BrowseButton As System.Windows.Forms.Button
    Friend WithEvents File6BrowseButton As System.Windows.Forms.Button
    Friend WithEvents File6Label As System.Windows.Forms.Label
    Friend WithEvents File5Label As System.Windows.Forms.Label
    Friend WithEvents File5TextBox As System.Windows.Forms.TextBox
    Friend WithEvents File6TextBox As System.Windows.Forms.TextBox
    Friend WithEvents File4ClearButton As System.Windows.Forms.Button
    Friend WithEvents File3ClearButton As System.Windows.Forms.Button
    Friend WithEvents File2ClearButton As System.Windows.Forms.Button
    Friend WithEvents File1ClearButton As System.Windows.Forms.Button
    Friend WithEvents File1BrowseButton As System.Windows.Forms.Button
    Friend WithEvents File2BrowseButton As System.Windows.Forms.Button
    Friend WithEvents File4BrowseButton As System.Windows.Forms.Button
    Friend WithEvents File3BrowseButton As System.Windows.Forms.Button
    Friend WithEvents LocationLabel As System.Windows.Forms.Label
    Friend WithEvents File4Label As System.Windows.Forms.Label
    Friend WithEvents File3Label As System.Windows.Forms.Label
    Friend WithEvents File2Label As System.Windows.Forms.Label
    Friend WithEvents File1Label As System.Windows.Forms.Label
    Friend WithEvents File1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents File2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents File3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents File4TextBox As System.Windows.Forms.TextBox
End Class
End Namespace

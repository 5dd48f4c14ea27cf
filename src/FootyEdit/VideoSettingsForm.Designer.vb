Namespace FootyEdit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VideoSettingsForm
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
        Me.OkButton = New System.Windows.Forms.Button()
        Me.gbVideo = New System.Windows.Forms.GroupBox()
        Me.Q1BrowseButton = New System.Windows.Forms.Button()
        Me.Q2BrowseButton = New System.Windows.Forms.Button()
        Me.Q4BrowseButton = New System.Windows.Forms.Button()
        Me.Q3BrowseButton = New System.Windows.Forms.Button()
        Me.Q4StartTimeTextBox = New System.Windows.Forms.TextBox()
        Me.Q3StartTimeTextBox = New System.Windows.Forms.TextBox()
        Me.Q2StartTimeTextBox = New System.Windows.Forms.TextBox()
        Me.StartTimeLabel = New System.Windows.Forms.Label()
        Me.LocationLabel = New System.Windows.Forms.Label()
        Me.Q1StartTimeTextBox = New System.Windows.Forms.TextBox()
        Me.Q4Label = New System.Windows.Forms.Label()
        Me.Q3Label = New System.Windows.Forms.Label()
        Me.Q2Label = New System.Windows.Forms.Label()
        Me.Q1Label = New System.Windows.Forms.Label()
        Me.Q1LocationTextBox = New System.Windows.Forms.TextBox()
        Me.Q2LocationTextBox = New System.Windows.Forms.TextBox()
        Me.Q3LocationTextBox = New System.Windows.Forms.TextBox()
        Me.Q4LocationTextBox = New System.Windows.Forms.TextBox()
        Me.VideoMergeButton = New System.Windows.Forms.Button()
        Me.gbVideo.SuspendLayout()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(451, 200)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 10
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'gbVideo
        '
        Me.gbVideo.Controls.Add(Me.Q1BrowseButton)
        Me.gbVideo.Controls.Add(Me.Q2BrowseButton)
        Me.gbVideo.Controls.Add(Me.Q4BrowseButton)
        Me.gbVideo.Controls.Add(Me.Q3BrowseButton)
        Me.gbVideo.Controls.Add(Me.Q4StartTimeTextBox)
        Me.gbVideo.Controls.Add(Me.Q3StartTimeTextBox)
        Me.gbVideo.Controls.Add(Me.Q2StartTimeTextBox)
        Me.gbVideo.Controls.Add(Me.StartTimeLabel)
        Me.gbVideo.Controls.Add(Me.LocationLabel)
        Me.gbVideo.Controls.Add(Me.Q1StartTimeTextBox)
        Me.gbVideo.Controls.Add(Me.Q4Label)
        Me.gbVideo.Controls.Add(Me.Q3Label)
        Me.gbVideo.Controls.Add(Me.Q2Label)
        Me.gbVideo.Controls.Add(Me.Q1Label)
        Me.gbVideo.Controls.Add(Me.Q1LocationTextBox)
        Me.gbVideo.Controls.Add(Me.Q2LocationTextBox)
        Me.gbVideo.Controls.Add(Me.Q3LocationTextBox)
        Me.gbVideo.Controls.Add(Me.Q4LocationTextBox)
        Me.gbVideo.Location = New System.Drawing.Point(10, 11)
        Me.gbVideo.Name = "gbVideo"
        Me.gbVideo.Size = New System.Drawing.Size(516, 183)
        Me.gbVideo.TabIndex = 8
        Me.gbVideo.TabStop = False
        Me.gbVideo.Text = "Video Details"
        '
        'Q1BrowseButton
        '
        Me.Q1BrowseButton.Location = New System.Drawing.Point(419, 47)
        Me.Q1BrowseButton.Name = "Q1BrowseButton"
        Me.Q1BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.Q1BrowseButton.TabIndex = 6
        Me.Q1BrowseButton.Tag = "1"
        Me.Q1BrowseButton.Text = "Browse..."
        Me.Q1BrowseButton.UseVisualStyleBackColor = True
        '
        'Q2BrowseButton
        '
        Me.Q2BrowseButton.Location = New System.Drawing.Point(419, 74)
        Me.Q2BrowseButton.Name = "Q2BrowseButton"
        Me.Q2BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.Q2BrowseButton.TabIndex = 7
        Me.Q2BrowseButton.Tag = "2"
        Me.Q2BrowseButton.Text = "Browse..."
        Me.Q2BrowseButton.UseVisualStyleBackColor = True
        '
        'Q4BrowseButton
        '
        Me.Q4BrowseButton.Location = New System.Drawing.Point(419, 126)
        Me.Q4BrowseButton.Name = "Q4BrowseButton"
        Me.Q4BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.Q4BrowseButton.TabIndex = 8
        Me.Q4BrowseButton.Tag = "4"
        Me.Q4BrowseButton.Text = "Browse..."
        Me.Q4BrowseButton.UseVisualStyleBackColor = True
        '
        'Q3BrowseButton
        '
        Me.Q3BrowseButton.Location = New System.Drawing.Point(419, 100)
        Me.Q3BrowseButton.Name = "Q3BrowseButton"
        Me.Q3BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.Q3BrowseButton.TabIndex = 9
        Me.Q3BrowseButton.Tag = "3"
        Me.Q3BrowseButton.Text = "Browse..."
        Me.Q3BrowseButton.UseVisualStyleBackColor = True
        '
        'Q4StartTimeTextBox
        '
        Me.Q4StartTimeTextBox.Location = New System.Drawing.Point(356, 128)
        Me.Q4StartTimeTextBox.Name = "Q4StartTimeTextBox"
        Me.Q4StartTimeTextBox.ReadOnly = True
        Me.Q4StartTimeTextBox.Size = New System.Drawing.Size(57, 22)
        Me.Q4StartTimeTextBox.TabIndex = 19
        Me.Q4StartTimeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Q3StartTimeTextBox
        '
        Me.Q3StartTimeTextBox.Location = New System.Drawing.Point(356, 102)
        Me.Q3StartTimeTextBox.Name = "Q3StartTimeTextBox"
        Me.Q3StartTimeTextBox.ReadOnly = True
        Me.Q3StartTimeTextBox.Size = New System.Drawing.Size(57, 22)
        Me.Q3StartTimeTextBox.TabIndex = 18
        Me.Q3StartTimeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Q2StartTimeTextBox
        '
        Me.Q2StartTimeTextBox.Location = New System.Drawing.Point(356, 76)
        Me.Q2StartTimeTextBox.Name = "Q2StartTimeTextBox"
        Me.Q2StartTimeTextBox.ReadOnly = True
        Me.Q2StartTimeTextBox.Size = New System.Drawing.Size(57, 22)
        Me.Q2StartTimeTextBox.TabIndex = 17
        Me.Q2StartTimeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StartTimeLabel
        '
        Me.StartTimeLabel.AutoSize = True
        Me.StartTimeLabel.Location = New System.Drawing.Point(353, 33)
        Me.StartTimeLabel.Name = "StartTimeLabel"
        Me.StartTimeLabel.Size = New System.Drawing.Size(60, 13)
        Me.StartTimeLabel.TabIndex = 16
        Me.StartTimeLabel.Text = "Start Time:"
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
        'Q1StartTimeTextBox
        '
        Me.Q1StartTimeTextBox.Location = New System.Drawing.Point(356, 49)
        Me.Q1StartTimeTextBox.Name = "Q1StartTimeTextBox"
        Me.Q1StartTimeTextBox.ReadOnly = True
        Me.Q1StartTimeTextBox.Size = New System.Drawing.Size(57, 22)
        Me.Q1StartTimeTextBox.TabIndex = 14
        Me.Q1StartTimeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Q4Label
        '
        Me.Q4Label.AutoSize = True
        Me.Q4Label.Location = New System.Drawing.Point(30, 131)
        Me.Q4Label.Name = "Q4Label"
        Me.Q4Label.Size = New System.Drawing.Size(58, 13)
        Me.Q4Label.TabIndex = 13
        Me.Q4Label.Text = "Quarter 4:"
        '
        'Q3Label
        '
        Me.Q3Label.AutoSize = True
        Me.Q3Label.Location = New System.Drawing.Point(30, 105)
        Me.Q3Label.Name = "Q3Label"
        Me.Q3Label.Size = New System.Drawing.Size(58, 13)
        Me.Q3Label.TabIndex = 12
        Me.Q3Label.Text = "Quarter 3:"
        '
        'Q2Label
        '
        Me.Q2Label.AutoSize = True
        Me.Q2Label.Location = New System.Drawing.Point(30, 79)
        Me.Q2Label.Name = "Q2Label"
        Me.Q2Label.Size = New System.Drawing.Size(58, 13)
        Me.Q2Label.TabIndex = 11
        Me.Q2Label.Text = "Quarter 2:"
        '
        'Q1Label
        '
        Me.Q1Label.AutoSize = True
        Me.Q1Label.Location = New System.Drawing.Point(30, 53)
        Me.Q1Label.Name = "Q1Label"
        Me.Q1Label.Size = New System.Drawing.Size(58, 13)
        Me.Q1Label.TabIndex = 10
        Me.Q1Label.Text = "Quarter 1:"
        '
        'Q1LocationTextBox
        '
        Me.Q1LocationTextBox.Location = New System.Drawing.Point(94, 50)
        Me.Q1LocationTextBox.Name = "Q1LocationTextBox"
        Me.Q1LocationTextBox.ReadOnly = True
        Me.Q1LocationTextBox.Size = New System.Drawing.Size(256, 22)
        Me.Q1LocationTextBox.TabIndex = 2
        '
        'Q2LocationTextBox
        '
        Me.Q2LocationTextBox.Location = New System.Drawing.Point(94, 76)
        Me.Q2LocationTextBox.Name = "Q2LocationTextBox"
        Me.Q2LocationTextBox.ReadOnly = True
        Me.Q2LocationTextBox.Size = New System.Drawing.Size(256, 22)
        Me.Q2LocationTextBox.TabIndex = 3
        '
        'Q3LocationTextBox
        '
        Me.Q3LocationTextBox.Location = New System.Drawing.Point(94, 102)
        Me.Q3LocationTextBox.Name = "Q3LocationTextBox"
        Me.Q3LocationTextBox.ReadOnly = True
        Me.Q3LocationTextBox.Size = New System.Drawing.Size(256, 22)
        Me.Q3LocationTextBox.TabIndex = 4
        '
        'Q4LocationTextBox
        '
        Me.Q4LocationTextBox.Location = New System.Drawing.Point(94, 128)
        Me.Q4LocationTextBox.Name = "Q4LocationTextBox"
        Me.Q4LocationTextBox.ReadOnly = True
        Me.Q4LocationTextBox.Size = New System.Drawing.Size(256, 22)
        Me.Q4LocationTextBox.TabIndex = 5
        '
        'VideoMergeButton
        '
        Me.VideoMergeButton.Location = New System.Drawing.Point(10, 200)
        Me.VideoMergeButton.Name = "VideoMergeButton"
        Me.VideoMergeButton.Size = New System.Drawing.Size(120, 23)
        Me.VideoMergeButton.TabIndex = 11
        Me.VideoMergeButton.Text = "Merge Video Files"
        Me.VideoMergeButton.UseVisualStyleBackColor = True
        '
        'VideoSettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 230)
        Me.Controls.Add(Me.VideoMergeButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.gbVideo)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VideoSettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VideoSettings"
        Me.gbVideo.ResumeLayout(False)
        Me.gbVideo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents gbVideo As System.Windows.Forms.GroupBox
    Friend WithEvents Q4Label As System.Windows.Forms.Label
    Friend WithEvents Q3Label As System.Windows.Forms.Label
    Friend WithEvents Q2Label As System.Windows.Forms.Label
    Friend WithEvents Q1Label As System.Windows.Forms.Label
    Friend WithEvents Q3BrowseButton As System.Windows.Forms.Button
    Friend WithEvents Q4BrowseButton As System.Windows.Forms.Button
    Friend WithEvents Q2BrowseButton As System.Windows.Forms.Button
    Friend WithEvents Q1BrowseButton As System.Windows.Forms.Button
    Friend WithEvents Q1LocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Q2LocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Q3LocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Q4LocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StartTimeLabel As System.Windows.Forms.Label
    Friend WithEvents LocationLabel As System.Windows.Forms.Label
    Friend WithEvents Q4StartTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Q3StartTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Q2StartTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Q1StartTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VideoMergeButton As System.Windows.Forms.Button
End Class
End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatchSelectorForm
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
        Me.FootyEditPictureBox = New System.Windows.Forms.PictureBox()
        Me.FootyStatPictureBox = New System.Windows.Forms.PictureBox()
        Me.InterchangePictureBox = New System.Windows.Forms.PictureBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        CType(Me.FootyEditPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FootyStatPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InterchangePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FootyEditPictureBox
        '
        Me.FootyEditPictureBox.Image = Global.LanmeRel.My.Resources.Resources.FootyEditGreyscale
        Me.FootyEditPictureBox.Location = New System.Drawing.Point(12, 52)
        Me.FootyEditPictureBox.Name = "FootyEditPictureBox"
        Me.FootyEditPictureBox.Size = New System.Drawing.Size(300, 253)
        Me.FootyEditPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FootyEditPictureBox.TabIndex = 3
        Me.FootyEditPictureBox.TabStop = False
        '
        'FootyStatPictureBox
        '
        Me.FootyStatPictureBox.Image = Global.LanmeRel.My.Resources.Resources.FootyStatGreyscale
        Me.FootyStatPictureBox.InitialImage = Nothing
        Me.FootyStatPictureBox.Location = New System.Drawing.Point(317, 52)
        Me.FootyStatPictureBox.Name = "FootyStatPictureBox"
        Me.FootyStatPictureBox.Size = New System.Drawing.Size(300, 253)
        Me.FootyStatPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FootyStatPictureBox.TabIndex = 4
        Me.FootyStatPictureBox.TabStop = False
        '
        'InterchangePictureBox
        '
        Me.InterchangePictureBox.Image = Global.LanmeRel.My.Resources.Resources.InterchangeGreyscale
        Me.InterchangePictureBox.InitialImage = Nothing
        Me.InterchangePictureBox.Location = New System.Drawing.Point(622, 52)
        Me.InterchangePictureBox.Name = "InterchangePictureBox"
        Me.InterchangePictureBox.Size = New System.Drawing.Size(300, 253)
        Me.InterchangePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.InterchangePictureBox.TabIndex = 5
        Me.InterchangePictureBox.TabStop = False
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(7, 9)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 25)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "Match Title"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(847, 315)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 10
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Enabled = False
        Me.OkButton.Location = New System.Drawing.Point(766, 315)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 11
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'MatchSelectorForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(930, 350)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.InterchangePictureBox)
        Me.Controls.Add(Me.FootyStatPictureBox)
        Me.Controls.Add(Me.FootyEditPictureBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MatchSelectorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MatchSelector"
        CType(Me.FootyEditPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FootyStatPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InterchangePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FootyEditPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FootyStatPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents InterchangePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
End Class

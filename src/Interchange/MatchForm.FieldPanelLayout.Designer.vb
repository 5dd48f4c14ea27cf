Namespace Interchange
Partial Class MatchForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'FieldHomeForwardLabel
        '
        Me.FieldHomeForwardLabel.Name = "FieldHomeForwardLabel"
        Me.FieldHomeForwardLabel.Size = New System.Drawing.Size(55, 13)
        Me.FieldHomeForwardLabel.TabIndex = 182
        Me.FieldHomeForwardLabel.Text = "Forwards"
        '
        'FieldHomeBackLabel
        '
        Me.FieldHomeBackLabel.AutoSize = True
        Me.FieldHomeBackLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldHomeBackLabel.ForeColor = System.Drawing.Color.Gray
        Me.FieldHomeBackLabel.Location = New System.Drawing.Point(3, 219)
        Me.FieldHomeBackLabel.Name = "FieldHomeBackLabel"
        Me.FieldHomeBackLabel.Size = New System.Drawing.Size(36, 13)
        Me.FieldHomeBackLabel.TabIndex = 181
        Me.FieldHomeBackLabel.Text = "Backs"
        '
        'FieldHomeMidfieldLabel
        '
        Me.FieldHomeMidfieldLabel.AutoSize = True
        Me.FieldHomeMidfieldLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldHomeMidfieldLabel.ForeColor = System.Drawing.Color.Gray
        Me.FieldHomeMidfieldLabel.Location = New System.Drawing.Point(3, 241)
        Me.FieldHomeMidfieldLabel.Name = "FieldHomeMidfieldLabel"
        Me.FieldHomeMidfieldLabel.Size = New System.Drawing.Size(66, 13)
        Me.FieldHomeMidfieldLabel.TabIndex = 180
        Me.FieldHomeMidfieldLabel.Text = "Midfielders"
        '
        'FieldForwardLinePanel
        '
        Me.FieldForwardLinePanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldForwardLinePanel.BackColor = System.Drawing.Color.Maroon
        Me.FieldForwardLinePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldForwardLinePanel.Location = New System.Drawing.Point(0, 415)
        Me.FieldForwardLinePanel.Name = "FieldForwardLinePanel"
        Me.FieldForwardLinePanel.Size = New System.Drawing.Size(670, 3)
        Me.FieldForwardLinePanel.TabIndex = 179
        '
        'FieldBackLinePanel
        '
        Me.FieldBackLinePanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldBackLinePanel.BackColor = System.Drawing.Color.Maroon
        Me.FieldBackLinePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FieldBackLinePanel.Location = New System.Drawing.Point(0, 235)
        Me.FieldBackLinePanel.Name = "FieldBackLinePanel"
        Me.FieldBackLinePanel.Size = New System.Drawing.Size(670, 3)
        Me.FieldBackLinePanel.TabIndex = 178
        '
        'FieldDragCheckBox
        '
        Me.FieldDragCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldDragCheckBox.AutoSize = True
        Me.FieldDragCheckBox.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldDragCheckBox.ForeColor = System.Drawing.Color.Red
        Me.FieldDragCheckBox.Location = New System.Drawing.Point(487, 619)
        Me.FieldDragCheckBox.Name = "FieldDragCheckBox"
        Me.FieldDragCheckBox.Size = New System.Drawing.Size(178, 25)
        Me.FieldDragCheckBox.TabIndex = 177
        Me.FieldDragCheckBox.Text = "Field Drag Disabled"
        Me.FieldDragCheckBox.UseVisualStyleBackColor = True
        '
        'HomeLogoPictureBox
        '
        Me.HomeLogoPictureBox.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.HomeLogoPictureBox.Location = New System.Drawing.Point(265, 619)
        Me.HomeLogoPictureBox.Name = "HomeLogoPictureBox"
        Me.HomeLogoPictureBox.Size = New System.Drawing.Size(24, 24)
        Me.HomeLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HomeLogoPictureBox.TabIndex = 174
        Me.HomeLogoPictureBox.TabStop = False
        Me.HomeLogoPictureBox.Visible = False
        '
        'AwayLogoPictureBox
        '
        Me.AwayLogoPictureBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.AwayLogoPictureBox.Location = New System.Drawing.Point(265, 3)
        Me.AwayLogoPictureBox.Name = "AwayLogoPictureBox"
        Me.AwayLogoPictureBox.Size = New System.Drawing.Size(24, 24)
        Me.AwayLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.AwayLogoPictureBox.TabIndex = 173
        Me.AwayLogoPictureBox.TabStop = False
        Me.AwayLogoPictureBox.Visible = False
        '
        'AwayRotationClearButton
        '
        Me.AwayRotationClearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AwayRotationClearButton.Image = My.Resources.Resources.DisconnectedIcon
        Me.AwayRotationClearButton.Location = New System.Drawing.Point(547, 3)
        Me.AwayRotationClearButton.Name = "AwayRotationClearButton"
        Me.AwayRotationClearButton.Size = New System.Drawing.Size(120, 35)
        Me.AwayRotationClearButton.TabIndex = 18
        Me.AwayRotationClearButton.Text = "Clear Rotation"
        Me.AwayRotationClearButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AwayRotationClearButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AwayRotationClearButton.UseVisualStyleBackColor = True
        Me.AwayRotationClearButton.Visible = False
        '
        'AwayRotationConfirmButton
        '
        Me.AwayRotationConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AwayRotationConfirmButton.Image = My.Resources.Resources.ConnectedIcon
        Me.AwayRotationConfirmButton.Location = New System.Drawing.Point(426, 3)
        Me.AwayRotationConfirmButton.Name = "AwayRotationConfirmButton"
        Me.AwayRotationConfirmButton.Size = New System.Drawing.Size(120, 35)
        Me.AwayRotationConfirmButton.TabIndex = 17
        Me.AwayRotationConfirmButton.Text = "Confirm Rotation"
        Me.AwayRotationConfirmButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AwayRotationConfirmButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AwayRotationConfirmButton.UseVisualStyleBackColor = True
        Me.AwayRotationConfirmButton.Visible = False
        '
        'HomeNameLabel
        '
        Me.HomeNameLabel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.HomeNameLabel.AutoSize = True
        Me.HomeNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.HomeNameLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeNameLabel.Location = New System.Drawing.Point(295, 623)
        Me.HomeNameLabel.Name = "HomeNameLabel"
        Me.HomeNameLabel.Size = New System.Drawing.Size(82, 16)
        Me.HomeNameLabel.TabIndex = 14
        Me.HomeNameLabel.Text = "Home Team"
        '
        'AwayNameLabel
        '
        Me.AwayNameLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.AwayNameLabel.AutoSize = True
        Me.AwayNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.AwayNameLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayNameLabel.Location = New System.Drawing.Point(294, 7)
        Me.AwayNameLabel.Name = "AwayNameLabel"
        Me.AwayNameLabel.Size = New System.Drawing.Size(83, 16)
        Me.AwayNameLabel.TabIndex = 13
        Me.AwayNameLabel.Text = "Away Team"
        '
        'HomeRotationConfirmButton
        '
        Me.HomeRotationConfirmButton.Image = My.Resources.Resources.ConnectedIcon
        Me.HomeRotationConfirmButton.Location = New System.Drawing.Point(3, 3)
        Me.HomeRotationConfirmButton.Name = "HomeRotationConfirmButton"
        Me.HomeRotationConfirmButton.Size = New System.Drawing.Size(120, 35)
        Me.HomeRotationConfirmButton.TabIndex = 15
        Me.HomeRotationConfirmButton.Text = "Confirm Rotation"
        Me.HomeRotationConfirmButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HomeRotationConfirmButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HomeRotationConfirmButton.UseVisualStyleBackColor = True
        Me.HomeRotationConfirmButton.Visible = False
        '
        'HomeRotationClearButton
        '
        Me.HomeRotationClearButton.Image = My.Resources.Resources.DisconnectedIcon
        Me.HomeRotationClearButton.Location = New System.Drawing.Point(124, 3)
        Me.HomeRotationClearButton.Name = "HomeRotationClearButton"
        Me.HomeRotationClearButton.Size = New System.Drawing.Size(120, 35)
        Me.HomeRotationClearButton.TabIndex = 16
        Me.HomeRotationClearButton.Text = "Clear Rotation"
        Me.HomeRotationClearButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HomeRotationClearButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HomeRotationClearButton.UseVisualStyleBackColor = True
        Me.HomeRotationClearButton.Visible = False
        '
        'MatchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MatchForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MatchForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.MainTabControl.ResumeLayout(False)
        Me.HomeTabPage.ResumeLayout(False)
        Me.HomeTableLayoutPanel1.ResumeLayout(False)
        Me.HomeTableLayoutPanel2.ResumeLayout(False)
        Me.HomeTableLayoutPanel3.ResumeLayout(False)
        Me.HomePlayerPanel.ResumeLayout(False)
        Me.HomePlayerPanel.PerformLayout()
        CType(Me.HomePlayerPanelCloseButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HomeSplitContainer1.Panel1.ResumeLayout(False)
        Me.HomeSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.HomeSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HomeSplitContainer1.ResumeLayout(False)
        Me.HomeSplitContainer2.Panel1.ResumeLayout(False)
        Me.HomeSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.HomeSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HomeSplitContainer2.ResumeLayout(False)
        Me.AwayTabPage.ResumeLayout(False)
        Me.AwayTableLayoutPanel1.ResumeLayout(False)
        Me.AwaySplitContainer1.Panel1.ResumeLayout(False)
        Me.AwaySplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.AwaySplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AwaySplitContainer1.ResumeLayout(False)
        Me.AwaySplitContainer2.Panel1.ResumeLayout(False)
        Me.AwaySplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.AwaySplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AwaySplitContainer2.ResumeLayout(False)
        Me.AwayTableLayoutPanel2.ResumeLayout(False)
        Me.HomePositionTabPage.ResumeLayout(False)
        Me.HomePositionLayoutPanel.ResumeLayout(False)
        Me.HomePositionLayoutPanel.PerformLayout()
        Me.HomePositionPanel.ResumeLayout(False)
        Me.HomePositionPlayerPanel.ResumeLayout(False)
        Me.HomePositionPlayerPanel.PerformLayout()
        CType(Me.HomePositionPlayerPanelCloseButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HomePositionDetailsPanel.ResumeLayout(False)
        Me.HomePositionDetailsPanel.PerformLayout()
        Me.FieldTabPage.ResumeLayout(False)
        Me.FieldMainPanel.ResumeLayout(False)
        Me.FieldMainLayoutPanel.ResumeLayout(False)
        Me.FieldAwayBenchPanel.ResumeLayout(False)
        Me.FieldPlayerPanel.ResumeLayout(False)
        Me.FieldPlayerPanel.PerformLayout()
        CType(Me.FieldPlayerPanelCloseButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FieldHomeBenchPanel.ResumeLayout(False)
        Me.PlayerContextMenu.ResumeLayout(False)
        Me.FieldFieldPanel.ResumeLayout(False)
        Me.FieldFieldPanel.PerformLayout()
        Me.FieldRotationCountLayoutPanel.ResumeLayout(False)
        Me.FieldRotationCountSpeedPanel.ResumeLayout(False)
        Me.FieldRotationCountSpeedPanel.PerformLayout()
        Me.FieldRotationCountQuarterPanel.ResumeLayout(False)
        Me.FieldRotationCountQuarterPanel.PerformLayout()
        Me.FieldRotationCountMatchPanel.ResumeLayout(False)
        Me.FieldRotationCountMatchPanel.PerformLayout()
        CType(Me.HomeLogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayLogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace

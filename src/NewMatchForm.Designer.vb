<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewMatchForm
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
        Me.DetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.VenueTextBox = New System.Windows.Forms.TextBox()
        Me.NabCupCheckBox = New System.Windows.Forms.CheckBox()
        Me.HomeComboBox = New System.Windows.Forms.ComboBox()
        Me.HomeLabel = New System.Windows.Forms.Label()
        Me.PracticeCheckBox = New System.Windows.Forms.CheckBox()
        Me.DateComboBox = New System.Windows.Forms.DateTimePicker()
        Me.RoundTextBox = New System.Windows.Forms.TextBox()
        Me.TitleTextBox = New System.Windows.Forms.TextBox()
        Me.AwayComboBox = New System.Windows.Forms.ComboBox()
        Me.VenueComboBox = New System.Windows.Forms.ComboBox()
        Me.LeagueComboBox = New System.Windows.Forms.ComboBox()
        Me.RoundLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.AwayLabel = New System.Windows.Forms.Label()
        Me.VenueLabel = New System.Windows.Forms.Label()
        Me.LeagueLabel = New System.Windows.Forms.Label()
        Me.SubstituteCheckBox = New System.Windows.Forms.CheckBox()
        Me.RecordOppositionInterchangeCheckBox = New System.Windows.Forms.CheckBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RecordOppositionStatisticsCheckBox = New System.Windows.Forms.CheckBox()
        Me.DetailsGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DetailsGroupBox
        '
        Me.DetailsGroupBox.Controls.Add(Me.VenueTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.NabCupCheckBox)
        Me.DetailsGroupBox.Controls.Add(Me.HomeComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.HomeLabel)
        Me.DetailsGroupBox.Controls.Add(Me.PracticeCheckBox)
        Me.DetailsGroupBox.Controls.Add(Me.DateComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.RoundTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.TitleTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.AwayComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.VenueComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.LeagueComboBox)
        Me.DetailsGroupBox.Controls.Add(Me.RoundLabel)
        Me.DetailsGroupBox.Controls.Add(Me.TitleLabel)
        Me.DetailsGroupBox.Controls.Add(Me.DateLabel)
        Me.DetailsGroupBox.Controls.Add(Me.AwayLabel)
        Me.DetailsGroupBox.Controls.Add(Me.VenueLabel)
        Me.DetailsGroupBox.Controls.Add(Me.LeagueLabel)
        Me.DetailsGroupBox.Location = New System.Drawing.Point(13, 12)
        Me.DetailsGroupBox.Name = "DetailsGroupBox"
        Me.DetailsGroupBox.Size = New System.Drawing.Size(447, 182)
        Me.DetailsGroupBox.TabIndex = 107
        Me.DetailsGroupBox.TabStop = False
        Me.DetailsGroupBox.Text = "Match Details"
        '
        'VenueTextBox
        '
        Me.VenueTextBox.Location = New System.Drawing.Point(228, 134)
        Me.VenueTextBox.Name = "VenueTextBox"
        Me.VenueTextBox.Size = New System.Drawing.Size(202, 22)
        Me.VenueTextBox.TabIndex = 98
        Me.VenueTextBox.Visible = False
        '
        'NabCupCheckBox
        '
        Me.NabCupCheckBox.AutoSize = True
        Me.NabCupCheckBox.Location = New System.Drawing.Point(199, 30)
        Me.NabCupCheckBox.Name = "NabCupCheckBox"
        Me.NabCupCheckBox.Size = New System.Drawing.Size(103, 17)
        Me.NabCupCheckBox.TabIndex = 97
        Me.NabCupCheckBox.Text = "NAB Challenge"
        Me.NabCupCheckBox.UseVisualStyleBackColor = True
        '
        'HomeComboBox
        '
        Me.HomeComboBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomeComboBox.DropDownHeight = 175
        Me.HomeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HomeComboBox.DropDownWidth = 150
        Me.HomeComboBox.FormattingEnabled = True
        Me.HomeComboBox.IntegralHeight = False
        Me.HomeComboBox.Location = New System.Drawing.Point(86, 107)
        Me.HomeComboBox.Name = "HomeComboBox"
        Me.HomeComboBox.Size = New System.Drawing.Size(133, 21)
        Me.HomeComboBox.Sorted = True
        Me.HomeComboBox.TabIndex = 2
        '
        'HomeLabel
        '
        Me.HomeLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HomeLabel.AutoSize = True
        Me.HomeLabel.Location = New System.Drawing.Point(47, 110)
        Me.HomeLabel.Name = "HomeLabel"
        Me.HomeLabel.Size = New System.Drawing.Size(36, 13)
        Me.HomeLabel.TabIndex = 76
        Me.HomeLabel.Text = "Team:"
        '
        'PracticeCheckBox
        '
        Me.PracticeCheckBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PracticeCheckBox.AutoSize = True
        Me.PracticeCheckBox.Location = New System.Drawing.Point(86, 30)
        Me.PracticeCheckBox.Name = "PracticeCheckBox"
        Me.PracticeCheckBox.Size = New System.Drawing.Size(100, 17)
        Me.PracticeCheckBox.TabIndex = 7
        Me.PracticeCheckBox.Text = "Practice Match"
        Me.PracticeCheckBox.UseVisualStyleBackColor = True
        '
        'DateComboBox
        '
        Me.DateComboBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateComboBox.CustomFormat = "dd/MM/yyyy"
        Me.DateComboBox.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateComboBox.Location = New System.Drawing.Point(297, 81)
        Me.DateComboBox.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.DateComboBox.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateComboBox.Name = "DateComboBox"
        Me.DateComboBox.Size = New System.Drawing.Size(133, 22)
        Me.DateComboBox.TabIndex = 5
        '
        'RoundTextBox
        '
        Me.RoundTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RoundTextBox.Location = New System.Drawing.Point(386, 28)
        Me.RoundTextBox.MaxLength = 3
        Me.RoundTextBox.Name = "RoundTextBox"
        Me.RoundTextBox.Size = New System.Drawing.Size(44, 22)
        Me.RoundTextBox.TabIndex = 8
        Me.RoundTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleTextBox.BackColor = System.Drawing.Color.White
        Me.TitleTextBox.Location = New System.Drawing.Point(86, 54)
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.ReadOnly = True
        Me.TitleTextBox.Size = New System.Drawing.Size(344, 22)
        Me.TitleTextBox.TabIndex = 60
        Me.TitleTextBox.TabStop = False
        '
        'AwayComboBox
        '
        Me.AwayComboBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AwayComboBox.DropDownHeight = 175
        Me.AwayComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AwayComboBox.DropDownWidth = 150
        Me.AwayComboBox.FormattingEnabled = True
        Me.AwayComboBox.IntegralHeight = False
        Me.AwayComboBox.Location = New System.Drawing.Point(297, 107)
        Me.AwayComboBox.Name = "AwayComboBox"
        Me.AwayComboBox.Size = New System.Drawing.Size(133, 21)
        Me.AwayComboBox.Sorted = True
        Me.AwayComboBox.TabIndex = 3
        '
        'VenueComboBox
        '
        Me.VenueComboBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VenueComboBox.DropDownHeight = 175
        Me.VenueComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VenueComboBox.DropDownWidth = 200
        Me.VenueComboBox.FormattingEnabled = True
        Me.VenueComboBox.IntegralHeight = False
        Me.VenueComboBox.Location = New System.Drawing.Point(86, 134)
        Me.VenueComboBox.Name = "VenueComboBox"
        Me.VenueComboBox.Size = New System.Drawing.Size(133, 21)
        Me.VenueComboBox.Sorted = True
        Me.VenueComboBox.TabIndex = 4
        '
        'LeagueComboBox
        '
        Me.LeagueComboBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LeagueComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LeagueComboBox.DropDownWidth = 150
        Me.LeagueComboBox.FormattingEnabled = True
        Me.LeagueComboBox.Location = New System.Drawing.Point(86, 80)
        Me.LeagueComboBox.Name = "LeagueComboBox"
        Me.LeagueComboBox.Size = New System.Drawing.Size(133, 21)
        Me.LeagueComboBox.Sorted = True
        Me.LeagueComboBox.TabIndex = 1
        '
        'RoundLabel
        '
        Me.RoundLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RoundLabel.AutoSize = True
        Me.RoundLabel.Location = New System.Drawing.Point(335, 31)
        Me.RoundLabel.Name = "RoundLabel"
        Me.RoundLabel.Size = New System.Drawing.Size(45, 13)
        Me.RoundLabel.TabIndex = 72
        Me.RoundLabel.Text = "Round:"
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(17, 57)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(66, 13)
        Me.TitleLabel.TabIndex = 70
        Me.TitleLabel.Text = "Match Title:"
        '
        'DateLabel
        '
        Me.DateLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Location = New System.Drawing.Point(260, 83)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(34, 13)
        Me.DateLabel.TabIndex = 67
        Me.DateLabel.Text = "Date:"
        '
        'AwayLabel
        '
        Me.AwayLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AwayLabel.AutoSize = True
        Me.AwayLabel.Location = New System.Drawing.Point(225, 111)
        Me.AwayLabel.Name = "AwayLabel"
        Me.AwayLabel.Size = New System.Drawing.Size(69, 13)
        Me.AwayLabel.TabIndex = 64
        Me.AwayLabel.Text = "Opposition:"
        '
        'VenueLabel
        '
        Me.VenueLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VenueLabel.AutoSize = True
        Me.VenueLabel.Location = New System.Drawing.Point(40, 137)
        Me.VenueLabel.Name = "VenueLabel"
        Me.VenueLabel.Size = New System.Drawing.Size(43, 13)
        Me.VenueLabel.TabIndex = 61
        Me.VenueLabel.Text = "Venue:"
        '
        'LeagueLabel
        '
        Me.LeagueLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LeagueLabel.AutoSize = True
        Me.LeagueLabel.Location = New System.Drawing.Point(36, 83)
        Me.LeagueLabel.Name = "LeagueLabel"
        Me.LeagueLabel.Size = New System.Drawing.Size(47, 13)
        Me.LeagueLabel.TabIndex = 57
        Me.LeagueLabel.Text = "League:"
        '
        'SubstituteCheckBox
        '
        Me.SubstituteCheckBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubstituteCheckBox.AutoSize = True
        Me.SubstituteCheckBox.Location = New System.Drawing.Point(86, 73)
        Me.SubstituteCheckBox.Name = "SubstituteCheckBox"
        Me.SubstituteCheckBox.Size = New System.Drawing.Size(110, 17)
        Me.SubstituteCheckBox.TabIndex = 103
        Me.SubstituteCheckBox.Text = "Substitute Rules"
        Me.SubstituteCheckBox.UseVisualStyleBackColor = True
        '
        'RecordOppositionInterchangeCheckBox
        '
        Me.RecordOppositionInterchangeCheckBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RecordOppositionInterchangeCheckBox.AutoSize = True
        Me.RecordOppositionInterchangeCheckBox.Location = New System.Drawing.Point(86, 50)
        Me.RecordOppositionInterchangeCheckBox.Name = "RecordOppositionInterchangeCheckBox"
        Me.RecordOppositionInterchangeCheckBox.Size = New System.Drawing.Size(260, 17)
        Me.RecordOppositionInterchangeCheckBox.TabIndex = 102
        Me.RecordOppositionInterchangeCheckBox.Text = "Record Opposition Rotations (This Computer)"
        Me.RecordOppositionInterchangeCheckBox.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OkButton.Enabled = False
        Me.OkButton.Location = New System.Drawing.Point(307, 316)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 108
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(385, 316)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 109
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RecordOppositionStatisticsCheckBox)
        Me.GroupBox2.Controls.Add(Me.SubstituteCheckBox)
        Me.GroupBox2.Controls.Add(Me.RecordOppositionInterchangeCheckBox)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 200)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(447, 107)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Match Options"
        '
        'RecordOppositionStatisticsCheckBox
        '
        Me.RecordOppositionStatisticsCheckBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RecordOppositionStatisticsCheckBox.AutoSize = True
        Me.RecordOppositionStatisticsCheckBox.Location = New System.Drawing.Point(86, 27)
        Me.RecordOppositionStatisticsCheckBox.Name = "RecordOppositionStatisticsCheckBox"
        Me.RecordOppositionStatisticsCheckBox.Size = New System.Drawing.Size(255, 17)
        Me.RecordOppositionStatisticsCheckBox.TabIndex = 104
        Me.RecordOppositionStatisticsCheckBox.Text = "Record Opposition Statistics (This Computer)"
        Me.RecordOppositionStatisticsCheckBox.UseVisualStyleBackColor = True
        '
        'NewMatchForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(473, 351)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.DetailsGroupBox)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewMatchForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NewMatchForm"
        Me.DetailsGroupBox.ResumeLayout(False)
        Me.DetailsGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents DetailsGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents SubstituteCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents RecordOppositionInterchangeCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents NabCupCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents HomeComboBox As System.Windows.Forms.ComboBox
    Private WithEvents HomeLabel As System.Windows.Forms.Label
    Private WithEvents PracticeCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents DateComboBox As System.Windows.Forms.DateTimePicker
    Private WithEvents RoundTextBox As System.Windows.Forms.TextBox
    Private WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Private WithEvents AwayComboBox As System.Windows.Forms.ComboBox
    Private WithEvents VenueComboBox As System.Windows.Forms.ComboBox
    Private WithEvents LeagueComboBox As System.Windows.Forms.ComboBox
    Private WithEvents RoundLabel As System.Windows.Forms.Label
    Private WithEvents TitleLabel As System.Windows.Forms.Label
    Private WithEvents DateLabel As System.Windows.Forms.Label
    Private WithEvents AwayLabel As System.Windows.Forms.Label
    Private WithEvents VenueLabel As System.Windows.Forms.Label
    Private WithEvents LeagueLabel As System.Windows.Forms.Label
    Private WithEvents OkButton As System.Windows.Forms.Button
    Private WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents RecordOppositionStatisticsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VenueTextBox As System.Windows.Forms.TextBox
End Class

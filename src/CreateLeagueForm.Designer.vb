<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateLeagueForm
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
        Me.MainGroupBox = New System.Windows.Forms.GroupBox()
        Me.SubstituteFlagCheckBox = New System.Windows.Forms.CheckBox()
        Me.ReservesFlagCheckBox = New System.Windows.Forms.CheckBox()
        Me.VenuesTextBox = New System.Windows.Forms.TextBox()
        Me.VenuesLabel = New System.Windows.Forms.Label()
        Me.TeamsTextBox = New System.Windows.Forms.TextBox()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.TeamsLabel = New System.Windows.Forms.Label()
        Me.CreateButton = New System.Windows.Forms.Button()
        Me.MainGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainGroupBox
        '
        Me.MainGroupBox.Controls.Add(Me.SubstituteFlagCheckBox)
        Me.MainGroupBox.Controls.Add(Me.ReservesFlagCheckBox)
        Me.MainGroupBox.Controls.Add(Me.VenuesTextBox)
        Me.MainGroupBox.Controls.Add(Me.VenuesLabel)
        Me.MainGroupBox.Controls.Add(Me.TeamsTextBox)
        Me.MainGroupBox.Controls.Add(Me.NameTextBox)
        Me.MainGroupBox.Controls.Add(Me.NameLabel)
        Me.MainGroupBox.Controls.Add(Me.TeamsLabel)
        Me.MainGroupBox.Location = New System.Drawing.Point(13, 11)
        Me.MainGroupBox.Name = "MainGroupBox"
        Me.MainGroupBox.Size = New System.Drawing.Size(617, 444)
        Me.MainGroupBox.TabIndex = 140
        Me.MainGroupBox.TabStop = False
        Me.MainGroupBox.Text = "League Settings"
        '
        'SubstituteFlagCheckBox
        '
        Me.SubstituteFlagCheckBox.AutoSize = True
        Me.SubstituteFlagCheckBox.Location = New System.Drawing.Point(30, 108)
        Me.SubstituteFlagCheckBox.Name = "SubstituteFlagCheckBox"
        Me.SubstituteFlagCheckBox.Size = New System.Drawing.Size(110, 17)
        Me.SubstituteFlagCheckBox.TabIndex = 152
        Me.SubstituteFlagCheckBox.Text = "Substitute Rules"
        Me.SubstituteFlagCheckBox.UseVisualStyleBackColor = True
        '
        'ReservesFlagCheckBox
        '
        Me.ReservesFlagCheckBox.AutoSize = True
        Me.ReservesFlagCheckBox.Location = New System.Drawing.Point(30, 85)
        Me.ReservesFlagCheckBox.Name = "ReservesFlagCheckBox"
        Me.ReservesFlagCheckBox.Size = New System.Drawing.Size(110, 17)
        Me.ReservesFlagCheckBox.TabIndex = 151
        Me.ReservesFlagCheckBox.Text = "Reserves League"
        Me.ReservesFlagCheckBox.UseVisualStyleBackColor = True
        '
        'VenuesTextBox
        '
        Me.VenuesTextBox.Location = New System.Drawing.Point(313, 161)
        Me.VenuesTextBox.Multiline = True
        Me.VenuesTextBox.Name = "VenuesTextBox"
        Me.VenuesTextBox.Size = New System.Drawing.Size(277, 267)
        Me.VenuesTextBox.TabIndex = 150
        Me.VenuesTextBox.TabStop = False
        '
        'VenuesLabel
        '
        Me.VenuesLabel.AutoSize = True
        Me.VenuesLabel.Location = New System.Drawing.Point(310, 145)
        Me.VenuesLabel.Name = "VenuesLabel"
        Me.VenuesLabel.Size = New System.Drawing.Size(122, 13)
        Me.VenuesLabel.TabIndex = 149
        Me.VenuesLabel.Text = "Venues (One Per Line):"
        '
        'TeamsTextBox
        '
        Me.TeamsTextBox.Location = New System.Drawing.Point(30, 161)
        Me.TeamsTextBox.Multiline = True
        Me.TeamsTextBox.Name = "TeamsTextBox"
        Me.TeamsTextBox.Size = New System.Drawing.Size(277, 267)
        Me.TeamsTextBox.TabIndex = 148
        Me.TeamsTextBox.TabStop = False
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(30, 47)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(277, 22)
        Me.NameTextBox.TabIndex = 146
        Me.NameTextBox.TabStop = False
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(27, 32)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(79, 13)
        Me.NameLabel.TabIndex = 147
        Me.NameLabel.Text = "League Name:"
        '
        'TeamsLabel
        '
        Me.TeamsLabel.AutoSize = True
        Me.TeamsLabel.Location = New System.Drawing.Point(27, 145)
        Me.TeamsLabel.Name = "TeamsLabel"
        Me.TeamsLabel.Size = New System.Drawing.Size(147, 13)
        Me.TeamsLabel.TabIndex = 141
        Me.TeamsLabel.Text = "Team Names (One Per Line):"
        '
        'CreateButton
        '
        Me.CreateButton.Location = New System.Drawing.Point(555, 461)
        Me.CreateButton.Name = "CreateButton"
        Me.CreateButton.Size = New System.Drawing.Size(75, 23)
        Me.CreateButton.TabIndex = 139
        Me.CreateButton.Text = "Create"
        Me.CreateButton.UseVisualStyleBackColor = True
        '
        'CreateLeagueForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 495)
        Me.Controls.Add(Me.MainGroupBox)
        Me.Controls.Add(Me.CreateButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CreateLeagueForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CreateLeagueForm"
        Me.MainGroupBox.ResumeLayout(False)
        Me.MainGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SubstituteFlagCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ReservesFlagCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VenuesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VenuesLabel As System.Windows.Forms.Label
    Friend WithEvents TeamsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents TeamsLabel As System.Windows.Forms.Label
    Friend WithEvents CreateButton As System.Windows.Forms.Button
End Class

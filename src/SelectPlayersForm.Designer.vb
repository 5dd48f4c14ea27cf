<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectPlayersForm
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
        Me.HomeClearButton = New System.Windows.Forms.Button()
        Me.ListManagementButton = New System.Windows.Forms.Button()
        Me.AwayNameLabel = New System.Windows.Forms.Label()
        Me.AwayCountLabel = New System.Windows.Forms.Label()
        Me.HomePreviousButton = New System.Windows.Forms.Button()
        Me.HomeNameLabel = New System.Windows.Forms.Label()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.AwayClearButton = New System.Windows.Forms.Button()
        Me.HomeCountLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.AwayListView = New LanmeRel.ListViewEX()
        Me.AwayPlayerNumberColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AwayPlayerNameColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomePreviousListView = New LanmeRel.ListViewEX()
        Me.HomePreviousRoundColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomePreviousTeamColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomePlayerNameColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomePlayerNumberColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HomeListView = New LanmeRel.ListViewEX()
        Me.AwayPreviousListView = New LanmeRel.ListViewEX()
        Me.AwayPreviousRoundColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AwayPreviousTeamColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AwayPreviousButton = New System.Windows.Forms.Button()
        Me.HomePreviousOkButton = New System.Windows.Forms.Button()
        Me.AwayPreviousOkButton = New System.Windows.Forms.Button()
        Me.HomeLogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.AwayLogoPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.HomeLogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayLogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HomeClearButton
        '
        Me.HomeClearButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeClearButton.Location = New System.Drawing.Point(255, 436)
        Me.HomeClearButton.Name = "HomeClearButton"
        Me.HomeClearButton.Size = New System.Drawing.Size(75, 23)
        Me.HomeClearButton.TabIndex = 84
        Me.HomeClearButton.Text = "Clear"
        Me.HomeClearButton.UseVisualStyleBackColor = True
        '
        'ListManagementButton
        '
        Me.ListManagementButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListManagementButton.Location = New System.Drawing.Point(11, 12)
        Me.ListManagementButton.Name = "ListManagementButton"
        Me.ListManagementButton.Size = New System.Drawing.Size(155, 23)
        Me.ListManagementButton.TabIndex = 83
        Me.ListManagementButton.Text = "List Management"
        Me.ListManagementButton.UseVisualStyleBackColor = True
        '
        'AwayNameLabel
        '
        Me.AwayNameLabel.AutoSize = True
        Me.AwayNameLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayNameLabel.Location = New System.Drawing.Point(355, 45)
        Me.AwayNameLabel.Name = "AwayNameLabel"
        Me.AwayNameLabel.Size = New System.Drawing.Size(68, 13)
        Me.AwayNameLabel.TabIndex = 82
        Me.AwayNameLabel.Text = "Team Name"
        '
        'AwayCountLabel
        '
        Me.AwayCountLabel.AutoSize = True
        Me.AwayCountLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayCountLabel.Location = New System.Drawing.Point(536, 45)
        Me.AwayCountLabel.Name = "AwayCountLabel"
        Me.AwayCountLabel.Size = New System.Drawing.Size(142, 13)
        Me.AwayCountLabel.TabIndex = 81
        Me.AwayCountLabel.Text = "0 Players Selected [Max 30]"
        '
        'HomePreviousButton
        '
        Me.HomePreviousButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePreviousButton.Location = New System.Drawing.Point(11, 436)
        Me.HomePreviousButton.Name = "HomePreviousButton"
        Me.HomePreviousButton.Size = New System.Drawing.Size(157, 23)
        Me.HomePreviousButton.TabIndex = 77
        Me.HomePreviousButton.Text = "Select From Previous Match"
        Me.HomePreviousButton.UseVisualStyleBackColor = True
        '
        'HomeNameLabel
        '
        Me.HomeNameLabel.AutoSize = True
        Me.HomeNameLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeNameLabel.Location = New System.Drawing.Point(12, 45)
        Me.HomeNameLabel.Name = "HomeNameLabel"
        Me.HomeNameLabel.Size = New System.Drawing.Size(68, 13)
        Me.HomeNameLabel.TabIndex = 79
        Me.HomeNameLabel.Text = "Team Name"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(602, 476)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 75
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'AwayClearButton
        '
        Me.AwayClearButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayClearButton.Location = New System.Drawing.Point(602, 436)
        Me.AwayClearButton.Name = "AwayClearButton"
        Me.AwayClearButton.Size = New System.Drawing.Size(75, 23)
        Me.AwayClearButton.TabIndex = 76
        Me.AwayClearButton.Text = "Clear"
        Me.AwayClearButton.UseVisualStyleBackColor = True
        '
        'HomeCountLabel
        '
        Me.HomeCountLabel.AutoSize = True
        Me.HomeCountLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeCountLabel.Location = New System.Drawing.Point(189, 45)
        Me.HomeCountLabel.Name = "HomeCountLabel"
        Me.HomeCountLabel.Size = New System.Drawing.Size(142, 13)
        Me.HomeCountLabel.TabIndex = 78
        Me.HomeCountLabel.Text = "0 Players Selected [Max 30]"
        '
        'OkButton
        '
        Me.OkButton.Enabled = False
        Me.OkButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(521, 476)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 74
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'AwayListView
        '
        Me.AwayListView.CheckBoxes = True
        Me.AwayListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayPlayerNumberColumn, Me.AwayPlayerNameColumn})
        Me.AwayListView.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayListView.FullRowSelect = True
        Me.AwayListView.GridLines = True
        Me.AwayListView.Location = New System.Drawing.Point(358, 67)
        Me.AwayListView.Name = "AwayListView"
        Me.AwayListView.Size = New System.Drawing.Size(319, 363)
        Me.AwayListView.TabIndex = 73
        Me.AwayListView.UseCompatibleStateImageBehavior = False
        Me.AwayListView.View = System.Windows.Forms.View.Details
        '
        'AwayPlayerNumberColumn
        '
        Me.AwayPlayerNumberColumn.Text = "No."
        '
        'AwayPlayerNameColumn
        '
        Me.AwayPlayerNameColumn.Text = "Name"
        Me.AwayPlayerNameColumn.Width = 230
        '
        'HomePreviousListView
        '
        Me.HomePreviousListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomePreviousRoundColumn, Me.HomePreviousTeamColumn})
        Me.HomePreviousListView.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePreviousListView.FullRowSelect = True
        Me.HomePreviousListView.GridLines = True
        Me.HomePreviousListView.Location = New System.Drawing.Point(11, 67)
        Me.HomePreviousListView.MultiSelect = False
        Me.HomePreviousListView.Name = "HomePreviousListView"
        Me.HomePreviousListView.Size = New System.Drawing.Size(319, 363)
        Me.HomePreviousListView.TabIndex = 80
        Me.HomePreviousListView.TabStop = False
        Me.HomePreviousListView.UseCompatibleStateImageBehavior = False
        Me.HomePreviousListView.View = System.Windows.Forms.View.Details
        Me.HomePreviousListView.Visible = False
        '
        'HomePreviousRoundColumn
        '
        Me.HomePreviousRoundColumn.Text = "Round"
        Me.HomePreviousRoundColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HomePreviousTeamColumn
        '
        Me.HomePreviousTeamColumn.Text = "Opposition"
        Me.HomePreviousTeamColumn.Width = 230
        '
        'HomePlayerNameColumn
        '
        Me.HomePlayerNameColumn.Text = "Name"
        Me.HomePlayerNameColumn.Width = 230
        '
        'HomePlayerNumberColumn
        '
        Me.HomePlayerNumberColumn.Text = "No."
        '
        'HomeListView
        '
        Me.HomeListView.CheckBoxes = True
        Me.HomeListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HomePlayerNumberColumn, Me.HomePlayerNameColumn})
        Me.HomeListView.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeListView.FullRowSelect = True
        Me.HomeListView.GridLines = True
        Me.HomeListView.Location = New System.Drawing.Point(11, 67)
        Me.HomeListView.Name = "HomeListView"
        Me.HomeListView.Size = New System.Drawing.Size(319, 363)
        Me.HomeListView.TabIndex = 72
        Me.HomeListView.UseCompatibleStateImageBehavior = False
        Me.HomeListView.View = System.Windows.Forms.View.Details
        '
        'AwayPreviousListView
        '
        Me.AwayPreviousListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AwayPreviousRoundColumn, Me.AwayPreviousTeamColumn})
        Me.AwayPreviousListView.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayPreviousListView.FullRowSelect = True
        Me.AwayPreviousListView.GridLines = True
        Me.AwayPreviousListView.Location = New System.Drawing.Point(358, 67)
        Me.AwayPreviousListView.MultiSelect = False
        Me.AwayPreviousListView.Name = "AwayPreviousListView"
        Me.AwayPreviousListView.Size = New System.Drawing.Size(319, 363)
        Me.AwayPreviousListView.TabIndex = 85
        Me.AwayPreviousListView.TabStop = False
        Me.AwayPreviousListView.UseCompatibleStateImageBehavior = False
        Me.AwayPreviousListView.View = System.Windows.Forms.View.Details
        Me.AwayPreviousListView.Visible = False
        '
        'AwayPreviousRoundColumn
        '
        Me.AwayPreviousRoundColumn.Text = "Round"
        Me.AwayPreviousRoundColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AwayPreviousTeamColumn
        '
        Me.AwayPreviousTeamColumn.Text = "Opposition"
        Me.AwayPreviousTeamColumn.Width = 230
        '
        'AwayPreviousButton
        '
        Me.AwayPreviousButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayPreviousButton.Location = New System.Drawing.Point(358, 436)
        Me.AwayPreviousButton.Name = "AwayPreviousButton"
        Me.AwayPreviousButton.Size = New System.Drawing.Size(157, 23)
        Me.AwayPreviousButton.TabIndex = 86
        Me.AwayPreviousButton.Text = "Select From Previous Match"
        Me.AwayPreviousButton.UseVisualStyleBackColor = True
        '
        'HomePreviousOkButton
        '
        Me.HomePreviousOkButton.Enabled = False
        Me.HomePreviousOkButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomePreviousOkButton.Location = New System.Drawing.Point(174, 436)
        Me.HomePreviousOkButton.Name = "HomePreviousOkButton"
        Me.HomePreviousOkButton.Size = New System.Drawing.Size(75, 23)
        Me.HomePreviousOkButton.TabIndex = 87
        Me.HomePreviousOkButton.Text = "OK"
        Me.HomePreviousOkButton.UseVisualStyleBackColor = True
        Me.HomePreviousOkButton.Visible = False
        '
        'AwayPreviousOkButton
        '
        Me.AwayPreviousOkButton.Enabled = False
        Me.AwayPreviousOkButton.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AwayPreviousOkButton.Location = New System.Drawing.Point(521, 436)
        Me.AwayPreviousOkButton.Name = "AwayPreviousOkButton"
        Me.AwayPreviousOkButton.Size = New System.Drawing.Size(75, 23)
        Me.AwayPreviousOkButton.TabIndex = 88
        Me.AwayPreviousOkButton.Text = "OK"
        Me.AwayPreviousOkButton.UseVisualStyleBackColor = True
        Me.AwayPreviousOkButton.Visible = False
        '
        'HomeLogoPictureBox
        '
        Me.HomeLogoPictureBox.Location = New System.Drawing.Point(11, 41)
        Me.HomeLogoPictureBox.Name = "HomeLogoPictureBox"
        Me.HomeLogoPictureBox.Size = New System.Drawing.Size(24, 24)
        Me.HomeLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HomeLogoPictureBox.TabIndex = 175
        Me.HomeLogoPictureBox.TabStop = False
        Me.HomeLogoPictureBox.Visible = False
        '
        'AwayLogoPictureBox
        '
        Me.AwayLogoPictureBox.Location = New System.Drawing.Point(358, 41)
        Me.AwayLogoPictureBox.Name = "AwayLogoPictureBox"
        Me.AwayLogoPictureBox.Size = New System.Drawing.Size(24, 24)
        Me.AwayLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.AwayLogoPictureBox.TabIndex = 176
        Me.AwayLogoPictureBox.TabStop = False
        Me.AwayLogoPictureBox.Visible = False
        '
        'SelectPlayersForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(689, 511)
        Me.Controls.Add(Me.AwayLogoPictureBox)
        Me.Controls.Add(Me.HomeLogoPictureBox)
        Me.Controls.Add(Me.AwayPreviousOkButton)
        Me.Controls.Add(Me.HomePreviousOkButton)
        Me.Controls.Add(Me.AwayPreviousButton)
        Me.Controls.Add(Me.HomeClearButton)
        Me.Controls.Add(Me.ListManagementButton)
        Me.Controls.Add(Me.AwayNameLabel)
        Me.Controls.Add(Me.AwayCountLabel)
        Me.Controls.Add(Me.HomePreviousButton)
        Me.Controls.Add(Me.HomeNameLabel)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.AwayClearButton)
        Me.Controls.Add(Me.HomeCountLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.AwayListView)
        Me.Controls.Add(Me.HomeListView)
        Me.Controls.Add(Me.AwayPreviousListView)
        Me.Controls.Add(Me.HomePreviousListView)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectPlayersForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SelectPlayersForm"
        CType(Me.HomeLogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayLogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents HomePlayerNameColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents HomePlayerNumberColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents HomeListView As LanmeRel.ListViewEX
    Private WithEvents HomeClearButton As System.Windows.Forms.Button
    Private WithEvents ListManagementButton As System.Windows.Forms.Button
    Private WithEvents AwayNameLabel As System.Windows.Forms.Label
    Private WithEvents AwayCountLabel As System.Windows.Forms.Label
    Private WithEvents HomePreviousButton As System.Windows.Forms.Button
    Private WithEvents HomeNameLabel As System.Windows.Forms.Label
    Private WithEvents Cancel_Button As System.Windows.Forms.Button
    Private WithEvents AwayClearButton As System.Windows.Forms.Button
    Private WithEvents HomeCountLabel As System.Windows.Forms.Label
    Private WithEvents OkButton As System.Windows.Forms.Button
    Private WithEvents AwayListView As LanmeRel.ListViewEX
    Private WithEvents AwayPlayerNameColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayPlayerNumberColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents HomePreviousListView As LanmeRel.ListViewEX
    Private WithEvents HomePreviousRoundColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents HomePreviousTeamColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayPreviousListView As LanmeRel.ListViewEX
    Private WithEvents AwayPreviousRoundColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayPreviousTeamColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents AwayPreviousButton As System.Windows.Forms.Button
    Friend WithEvents HomePreviousOkButton As System.Windows.Forms.Button
    Friend WithEvents AwayPreviousOkButton As System.Windows.Forms.Button
    Friend WithEvents HomeLogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents AwayLogoPictureBox As System.Windows.Forms.PictureBox
End Class

Namespace FootyEdit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataTagSettingsForm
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.MainGroupBox = New System.Windows.Forms.GroupBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ForeColourLabel = New System.Windows.Forms.Label()
        Me.BackColourLabel = New System.Windows.Forms.Label()
        Me.ForeColourPanel = New System.Windows.Forms.Panel()
        Me.BackColourPanel = New System.Windows.Forms.Panel()
        Me.PostBufferTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.PreBufferTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.PostBufferLabel = New System.Windows.Forms.Label()
        Me.PreBufferLabel = New System.Windows.Forms.Label()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.DownButton = New System.Windows.Forms.Button()
        Me.UpButton = New System.Windows.Forms.Button()
        Me.MainListView = New System.Windows.Forms.ListView()
        Me.NameColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PreBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PostBufferColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OkButton = New System.Windows.Forms.Button()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.MainGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(647, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenuItem.Text = "Help"
        '
        'DeleteButton
        '
        Me.DeleteButton.Enabled = False
        Me.DeleteButton.Location = New System.Drawing.Point(98, 321)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(80, 23)
        Me.DeleteButton.TabIndex = 25
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(12, 321)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(80, 23)
        Me.AddButton.TabIndex = 24
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'MainGroupBox
        '
        Me.MainGroupBox.Controls.Add(Me.Cancel_Button)
        Me.MainGroupBox.Controls.Add(Me.ForeColourLabel)
        Me.MainGroupBox.Controls.Add(Me.BackColourLabel)
        Me.MainGroupBox.Controls.Add(Me.ForeColourPanel)
        Me.MainGroupBox.Controls.Add(Me.BackColourPanel)
        Me.MainGroupBox.Controls.Add(Me.PostBufferTextBox)
        Me.MainGroupBox.Controls.Add(Me.PreBufferTextBox)
        Me.MainGroupBox.Controls.Add(Me.ApplyButton)
        Me.MainGroupBox.Controls.Add(Me.PostBufferLabel)
        Me.MainGroupBox.Controls.Add(Me.PreBufferLabel)
        Me.MainGroupBox.Controls.Add(Me.NameLabel)
        Me.MainGroupBox.Controls.Add(Me.NameTextBox)
        Me.MainGroupBox.Enabled = False
        Me.MainGroupBox.Location = New System.Drawing.Point(438, 33)
        Me.MainGroupBox.Name = "MainGroupBox"
        Me.MainGroupBox.Size = New System.Drawing.Size(200, 332)
        Me.MainGroupBox.TabIndex = 23
        Me.MainGroupBox.TabStop = False
        Me.MainGroupBox.Text = "Tag Settings"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(104, 288)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 41
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'ForeColourLabel
        '
        Me.ForeColourLabel.AutoSize = True
        Me.ForeColourLabel.Location = New System.Drawing.Point(101, 170)
        Me.ForeColourLabel.Name = "ForeColourLabel"
        Me.ForeColourLabel.Size = New System.Drawing.Size(30, 13)
        Me.ForeColourLabel.TabIndex = 40
        Me.ForeColourLabel.Text = "Text:"
        '
        'BackColourLabel
        '
        Me.BackColourLabel.AutoSize = True
        Me.BackColourLabel.Location = New System.Drawing.Point(21, 170)
        Me.BackColourLabel.Name = "BackColourLabel"
        Me.BackColourLabel.Size = New System.Drawing.Size(73, 13)
        Me.BackColourLabel.TabIndex = 39
        Me.BackColourLabel.Text = "Background:"
        '
        'ForeColourPanel
        '
        Me.ForeColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ForeColourPanel.Location = New System.Drawing.Point(104, 186)
        Me.ForeColourPanel.Name = "ForeColourPanel"
        Me.ForeColourPanel.Size = New System.Drawing.Size(75, 21)
        Me.ForeColourPanel.TabIndex = 38
        '
        'BackColourPanel
        '
        Me.BackColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BackColourPanel.Location = New System.Drawing.Point(24, 186)
        Me.BackColourPanel.Name = "BackColourPanel"
        Me.BackColourPanel.Size = New System.Drawing.Size(75, 21)
        Me.BackColourPanel.TabIndex = 37
        '
        'PostBufferTextBox
        '
        Me.PostBufferTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.PostBufferTextBox.Location = New System.Drawing.Point(24, 138)
        Me.PostBufferTextBox.Mask = "99:00"
        Me.PostBufferTextBox.Name = "PostBufferTextBox"
        Me.PostBufferTextBox.Size = New System.Drawing.Size(65, 22)
        Me.PostBufferTextBox.TabIndex = 36
        Me.PostBufferTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'PreBufferTextBox
        '
        Me.PreBufferTextBox.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.PreBufferTextBox.Location = New System.Drawing.Point(24, 91)
        Me.PreBufferTextBox.Mask = "99:00"
        Me.PreBufferTextBox.Name = "PreBufferTextBox"
        Me.PreBufferTextBox.Size = New System.Drawing.Size(65, 22)
        Me.PreBufferTextBox.TabIndex = 35
        Me.PreBufferTextBox.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(24, 288)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(75, 23)
        Me.ApplyButton.TabIndex = 14
        Me.ApplyButton.Text = "Apply"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'PostBufferLabel
        '
        Me.PostBufferLabel.AutoSize = True
        Me.PostBufferLabel.Location = New System.Drawing.Point(21, 122)
        Me.PostBufferLabel.Name = "PostBufferLabel"
        Me.PostBufferLabel.Size = New System.Drawing.Size(68, 13)
        Me.PostBufferLabel.TabIndex = 12
        Me.PostBufferLabel.Text = "Post-Buffer:"
        '
        'PreBufferLabel
        '
        Me.PreBufferLabel.AutoSize = True
        Me.PreBufferLabel.Location = New System.Drawing.Point(21, 75)
        Me.PreBufferLabel.Name = "PreBufferLabel"
        Me.PreBufferLabel.Size = New System.Drawing.Size(62, 13)
        Me.PreBufferLabel.TabIndex = 11
        Me.PreBufferLabel.Text = "Pre-Buffer:"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(21, 28)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(39, 13)
        Me.NameLabel.TabIndex = 10
        Me.NameLabel.Text = "Name:"
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(24, 44)
        Me.NameTextBox.MaxLength = 50
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(155, 22)
        Me.NameTextBox.TabIndex = 9
        '
        'DownButton
        '
        Me.DownButton.Enabled = False
        Me.DownButton.Location = New System.Drawing.Point(352, 321)
        Me.DownButton.Name = "DownButton"
        Me.DownButton.Size = New System.Drawing.Size(80, 23)
        Me.DownButton.TabIndex = 22
        Me.DownButton.Text = "Move Down"
        Me.DownButton.UseVisualStyleBackColor = True
        '
        'UpButton
        '
        Me.UpButton.Enabled = False
        Me.UpButton.Location = New System.Drawing.Point(266, 321)
        Me.UpButton.Name = "UpButton"
        Me.UpButton.Size = New System.Drawing.Size(80, 23)
        Me.UpButton.TabIndex = 21
        Me.UpButton.Text = "Move Up"
        Me.UpButton.UseVisualStyleBackColor = True
        '
        'MainListView
        '
        Me.MainListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.PreBufferColumn, Me.PostBufferColumn})
        Me.MainListView.FullRowSelect = True
        Me.MainListView.GridLines = True
        Me.MainListView.Location = New System.Drawing.Point(12, 33)
        Me.MainListView.MultiSelect = False
        Me.MainListView.Name = "MainListView"
        Me.MainListView.Size = New System.Drawing.Size(420, 282)
        Me.MainListView.TabIndex = 20
        Me.MainListView.UseCompatibleStateImageBehavior = False
        Me.MainListView.View = System.Windows.Forms.View.Details
        '
        'NameColumn
        '
        Me.NameColumn.Text = "Name"
        Me.NameColumn.Width = 200
        '
        'PreBufferColumn
        '
        Me.PreBufferColumn.Text = "Pre-Buffer"
        Me.PreBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PreBufferColumn.Width = 80
        '
        'PostBufferColumn
        '
        Me.PostBufferColumn.Text = "Post-Buffer"
        Me.PostBufferColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PostBufferColumn.Width = 80
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(563, 373)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 42
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AboutMenuItem.Text = "About LanmeRel...."
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitMenuItem.Text = "Exit"
        '
        'DataTagSettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 408)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.MainGroupBox)
        Me.Controls.Add(Me.DownButton)
        Me.Controls.Add(Me.UpButton)
        Me.Controls.Add(Me.MainListView)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DataTagSettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DataTagSettingsForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.MainGroupBox.ResumeLayout(False)
        Me.MainGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents MainGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents PostBufferLabel As System.Windows.Forms.Label
    Friend WithEvents PreBufferLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DownButton As System.Windows.Forms.Button
    Friend WithEvents UpButton As System.Windows.Forms.Button
    Friend WithEvents MainListView As System.Windows.Forms.ListView
    Friend WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PreBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PostBufferColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PostBufferTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PreBufferTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ForeColourLabel As System.Windows.Forms.Label
    Friend WithEvents BackColourLabel As System.Windows.Forms.Label
    Friend WithEvents ForeColourPanel As System.Windows.Forms.Panel
    Friend WithEvents BackColourPanel As System.Windows.Forms.Panel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace

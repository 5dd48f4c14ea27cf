Namespace FootyEdit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BufferForm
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
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OverrideCheckBox = New System.Windows.Forms.CheckBox()
        Me.LeadOutTextBox = New System.Windows.Forms.TextBox()
        Me.LeadOutLabel = New System.Windows.Forms.Label()
        Me.LeadInTextBox = New System.Windows.Forms.TextBox()
        Me.LeadInLabel = New System.Windows.Forms.Label()
        Me.StatisticListView = New System.Windows.Forms.ListView()
        Me.StatisticColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LeadInColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LeadOutColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OkButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ApplyButton
        '
        Me.ApplyButton.Enabled = False
        Me.ApplyButton.Location = New System.Drawing.Point(314, 114)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(75, 23)
        Me.ApplyButton.TabIndex = 33
        Me.ApplyButton.Text = "Apply"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(315, 220)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 32
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OverrideCheckBox
        '
        Me.OverrideCheckBox.AutoSize = True
        Me.OverrideCheckBox.Location = New System.Drawing.Point(315, 91)
        Me.OverrideCheckBox.Name = "OverrideCheckBox"
        Me.OverrideCheckBox.Size = New System.Drawing.Size(86, 17)
        Me.OverrideCheckBox.TabIndex = 31
        Me.OverrideCheckBox.Text = "Override All"
        Me.OverrideCheckBox.UseVisualStyleBackColor = True
        '
        'LeadOutTextBox
        '
        Me.LeadOutTextBox.Location = New System.Drawing.Point(315, 65)
        Me.LeadOutTextBox.MaxLength = 2
        Me.LeadOutTextBox.Name = "LeadOutTextBox"
        Me.LeadOutTextBox.Size = New System.Drawing.Size(75, 22)
        Me.LeadOutTextBox.TabIndex = 30
        '
        'LeadOutLabel
        '
        Me.LeadOutLabel.AutoSize = True
        Me.LeadOutLabel.Location = New System.Drawing.Point(311, 49)
        Me.LeadOutLabel.Name = "LeadOutLabel"
        Me.LeadOutLabel.Size = New System.Drawing.Size(57, 13)
        Me.LeadOutLabel.TabIndex = 29
        Me.LeadOutLabel.Text = "Lead Out:"
        '
        'LeadInTextBox
        '
        Me.LeadInTextBox.Location = New System.Drawing.Point(315, 26)
        Me.LeadInTextBox.MaxLength = 2
        Me.LeadInTextBox.Name = "LeadInTextBox"
        Me.LeadInTextBox.Size = New System.Drawing.Size(75, 22)
        Me.LeadInTextBox.TabIndex = 28
        '
        'LeadInLabel
        '
        Me.LeadInLabel.AutoSize = True
        Me.LeadInLabel.Location = New System.Drawing.Point(311, 9)
        Me.LeadInLabel.Name = "LeadInLabel"
        Me.LeadInLabel.Size = New System.Drawing.Size(47, 13)
        Me.LeadInLabel.TabIndex = 27
        Me.LeadInLabel.Text = "Lead In:"
        '
        'StatisticListView
        '
        Me.StatisticListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.StatisticColumn, Me.LeadInColumn, Me.LeadOutColumn})
        Me.StatisticListView.FullRowSelect = True
        Me.StatisticListView.GridLines = True
        Me.StatisticListView.Location = New System.Drawing.Point(9, 10)
        Me.StatisticListView.MultiSelect = False
        Me.StatisticListView.Name = "StatisticListView"
        Me.StatisticListView.Size = New System.Drawing.Size(300, 200)
        Me.StatisticListView.TabIndex = 26
        Me.StatisticListView.UseCompatibleStateImageBehavior = False
        Me.StatisticListView.View = System.Windows.Forms.View.Details
        '
        'StatisticColumn
        '
        Me.StatisticColumn.Text = "Statistic"
        Me.StatisticColumn.Width = 150
        '
        'LeadInColumn
        '
        Me.LeadInColumn.Text = "Lead In"
        Me.LeadInColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LeadOutColumn
        '
        Me.LeadOutColumn.Text = "Lead Out"
        Me.LeadOutColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(234, 220)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 25
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'BufferForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 253)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OverrideCheckBox)
        Me.Controls.Add(Me.LeadOutTextBox)
        Me.Controls.Add(Me.LeadOutLabel)
        Me.Controls.Add(Me.LeadInTextBox)
        Me.Controls.Add(Me.LeadInLabel)
        Me.Controls.Add(Me.StatisticListView)
        Me.Controls.Add(Me.OkButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "BufferForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LeadTimeForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OverrideCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LeadOutTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LeadOutLabel As System.Windows.Forms.Label
    Friend WithEvents LeadInTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LeadInLabel As System.Windows.Forms.Label
    Friend WithEvents StatisticListView As System.Windows.Forms.ListView
    Friend WithEvents StatisticColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents LeadInColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents LeadOutColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents OkButton As System.Windows.Forms.Button
End Class
End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsColumnForm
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
        Me.CompareGridGroupBox = New System.Windows.Forms.GroupBox
        Me.CompareGridForeColourLabel = New System.Windows.Forms.Label
        Me.CompareGridBackColourLabel = New System.Windows.Forms.Label
        Me.CompareGridForeColourPanel = New System.Windows.Forms.Panel
        Me.CompareGridBackColourPanel = New System.Windows.Forms.Panel
        Me.CompareGridTypeComboBox = New System.Windows.Forms.ComboBox
        Me.CompareGridApplyButton = New System.Windows.Forms.Button
        Me.CompareGridStatisticLabel = New System.Windows.Forms.Label
        Me.CompareGridTypeLabel = New System.Windows.Forms.Label
        Me.CompareGridStatisticComboBox = New System.Windows.Forms.ComboBox
        Me.CompareGridHeadingLabel = New System.Windows.Forms.Label
        Me.CompareGridHeadingTextBox = New System.Windows.Forms.TextBox
        Me.CompareGridGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'CompareGridGroupBox
        '
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridForeColourLabel)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridBackColourLabel)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridForeColourPanel)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridBackColourPanel)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridTypeComboBox)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridApplyButton)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridStatisticLabel)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridTypeLabel)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridStatisticComboBox)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridHeadingLabel)
        Me.CompareGridGroupBox.Controls.Add(Me.CompareGridHeadingTextBox)
        Me.CompareGridGroupBox.Enabled = False
        Me.CompareGridGroupBox.Location = New System.Drawing.Point(12, 12)
        Me.CompareGridGroupBox.Name = "CompareGridGroupBox"
        Me.CompareGridGroupBox.Size = New System.Drawing.Size(200, 358)
        Me.CompareGridGroupBox.TabIndex = 18
        Me.CompareGridGroupBox.TabStop = False
        Me.CompareGridGroupBox.Text = "Column Settings"
        '
        'CompareGridForeColourLabel
        '
        Me.CompareGridForeColourLabel.AutoSize = True
        Me.CompareGridForeColourLabel.Location = New System.Drawing.Point(21, 217)
        Me.CompareGridForeColourLabel.Name = "CompareGridForeColourLabel"
        Me.CompareGridForeColourLabel.Size = New System.Drawing.Size(64, 13)
        Me.CompareGridForeColourLabel.TabIndex = 19
        Me.CompareGridForeColourLabel.Text = "Text Colour:"
        '
        'CompareGridBackColourLabel
        '
        Me.CompareGridBackColourLabel.AutoSize = True
        Me.CompareGridBackColourLabel.Location = New System.Drawing.Point(21, 171)
        Me.CompareGridBackColourLabel.Name = "CompareGridBackColourLabel"
        Me.CompareGridBackColourLabel.Size = New System.Drawing.Size(101, 13)
        Me.CompareGridBackColourLabel.TabIndex = 18
        Me.CompareGridBackColourLabel.Text = "Background Colour:"
        '
        'CompareGridForeColourPanel
        '
        Me.CompareGridForeColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CompareGridForeColourPanel.Location = New System.Drawing.Point(24, 233)
        Me.CompareGridForeColourPanel.Name = "CompareGridForeColourPanel"
        Me.CompareGridForeColourPanel.Size = New System.Drawing.Size(155, 21)
        Me.CompareGridForeColourPanel.TabIndex = 17
        '
        'CompareGridBackColourPanel
        '
        Me.CompareGridBackColourPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CompareGridBackColourPanel.Location = New System.Drawing.Point(24, 186)
        Me.CompareGridBackColourPanel.Name = "CompareGridBackColourPanel"
        Me.CompareGridBackColourPanel.Size = New System.Drawing.Size(155, 21)
        Me.CompareGridBackColourPanel.TabIndex = 16
        '
        'CompareGridTypeComboBox
        '
        Me.CompareGridTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CompareGridTypeComboBox.FormattingEnabled = True
        Me.CompareGridTypeComboBox.Items.AddRange(New Object() {"Statistic", "Total", "Efficiency", "Score"})
        Me.CompareGridTypeComboBox.Location = New System.Drawing.Point(24, 92)
        Me.CompareGridTypeComboBox.Name = "CompareGridTypeComboBox"
        Me.CompareGridTypeComboBox.Size = New System.Drawing.Size(155, 21)
        Me.CompareGridTypeComboBox.TabIndex = 15
        '
        'CompareGridApplyButton
        '
        Me.CompareGridApplyButton.Image = My.Resources.Resources.ConnectedIcon
        Me.CompareGridApplyButton.Location = New System.Drawing.Point(99, 306)
        Me.CompareGridApplyButton.Name = "CompareGridApplyButton"
        Me.CompareGridApplyButton.Size = New System.Drawing.Size(80, 30)
        Me.CompareGridApplyButton.TabIndex = 14
        Me.CompareGridApplyButton.Text = "Apply"
        Me.CompareGridApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CompareGridApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CompareGridApplyButton.UseVisualStyleBackColor = True
        '
        'CompareGridStatisticLabel
        '
        Me.CompareGridStatisticLabel.AutoSize = True
        Me.CompareGridStatisticLabel.Location = New System.Drawing.Point(21, 123)
        Me.CompareGridStatisticLabel.Name = "CompareGridStatisticLabel"
        Me.CompareGridStatisticLabel.Size = New System.Drawing.Size(47, 13)
        Me.CompareGridStatisticLabel.TabIndex = 12
        Me.CompareGridStatisticLabel.Text = "Statistic:"
        '
        'CompareGridTypeLabel
        '
        Me.CompareGridTypeLabel.AutoSize = True
        Me.CompareGridTypeLabel.Location = New System.Drawing.Point(21, 76)
        Me.CompareGridTypeLabel.Name = "CompareGridTypeLabel"
        Me.CompareGridTypeLabel.Size = New System.Drawing.Size(34, 13)
        Me.CompareGridTypeLabel.TabIndex = 11
        Me.CompareGridTypeLabel.Text = "Type:"
        '
        'CompareGridStatisticComboBox
        '
        Me.CompareGridStatisticComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CompareGridStatisticComboBox.FormattingEnabled = True
        Me.CompareGridStatisticComboBox.Location = New System.Drawing.Point(24, 139)
        Me.CompareGridStatisticComboBox.Name = "CompareGridStatisticComboBox"
        Me.CompareGridStatisticComboBox.Size = New System.Drawing.Size(155, 21)
        Me.CompareGridStatisticComboBox.TabIndex = 7
        '
        'CompareGridHeadingLabel
        '
        Me.CompareGridHeadingLabel.AutoSize = True
        Me.CompareGridHeadingLabel.Location = New System.Drawing.Point(21, 28)
        Me.CompareGridHeadingLabel.Name = "CompareGridHeadingLabel"
        Me.CompareGridHeadingLabel.Size = New System.Drawing.Size(45, 13)
        Me.CompareGridHeadingLabel.TabIndex = 10
        Me.CompareGridHeadingLabel.Text = "Header:"
        '
        'CompareGridHeadingTextBox
        '
        Me.CompareGridHeadingTextBox.Location = New System.Drawing.Point(24, 44)
        Me.CompareGridHeadingTextBox.MaxLength = 3
        Me.CompareGridHeadingTextBox.Name = "CompareGridHeadingTextBox"
        Me.CompareGridHeadingTextBox.Size = New System.Drawing.Size(50, 20)
        Me.CompareGridHeadingTextBox.TabIndex = 9
        '
        'SettingsColumnForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 448)
        Me.Controls.Add(Me.CompareGridGroupBox)
        Me.Name = "SettingsColumnForm"
        Me.Text = "SettingsColumnForm"
        Me.CompareGridGroupBox.ResumeLayout(False)
        Me.CompareGridGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CompareGridGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CompareGridForeColourLabel As System.Windows.Forms.Label
    Friend WithEvents CompareGridBackColourLabel As System.Windows.Forms.Label
    Friend WithEvents CompareGridForeColourPanel As System.Windows.Forms.Panel
    Friend WithEvents CompareGridBackColourPanel As System.Windows.Forms.Panel
    Friend WithEvents CompareGridTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CompareGridApplyButton As System.Windows.Forms.Button
    Friend WithEvents CompareGridStatisticLabel As System.Windows.Forms.Label
    Friend WithEvents CompareGridTypeLabel As System.Windows.Forms.Label
    Friend WithEvents CompareGridStatisticComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CompareGridHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents CompareGridHeadingTextBox As System.Windows.Forms.TextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReplayQuarterForm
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
        Me.QuarterLabel = New System.Windows.Forms.Label()
        Me.QuarterComboBox = New System.Windows.Forms.ComboBox()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'QuarterLabel
        '
        Me.QuarterLabel.AutoSize = True
        Me.QuarterLabel.Location = New System.Drawing.Point(16, 14)
        Me.QuarterLabel.Name = "QuarterLabel"
        Me.QuarterLabel.Size = New System.Drawing.Size(113, 13)
        Me.QuarterLabel.TabIndex = 0
        Me.QuarterLabel.Text = "Select Replay Quarter:"
        '
        'QuarterComboBox
        '
        Me.QuarterComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.QuarterComboBox.FormattingEnabled = True
        Me.QuarterComboBox.Items.AddRange(New Object() {"Quarter 1", "Quarter 2", "Quarter 3", "Quarter 4"})
        Me.QuarterComboBox.Location = New System.Drawing.Point(19, 30)
        Me.QuarterComboBox.Name = "QuarterComboBox"
        Me.QuarterComboBox.Size = New System.Drawing.Size(210, 21)
        Me.QuarterComboBox.Sorted = True
        Me.QuarterComboBox.TabIndex = 242
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(73, 81)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 243
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(154, 81)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 244
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'ReplayQuarterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 118)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.QuarterComboBox)
        Me.Controls.Add(Me.QuarterLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReplayQuarterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReplayQuarterForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents QuarterLabel As System.Windows.Forms.Label
    Private WithEvents QuarterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class

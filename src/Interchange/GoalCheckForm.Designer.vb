Namespace Interchange
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GoalCheckForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GoalCheckForm))
        Me.InstructionLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.LengthUpDown = New System.Windows.Forms.NumericUpDown()
        Me.LengthLabel = New System.Windows.Forms.Label()
        CType(Me.LengthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InstructionLabel
        '
        Me.InstructionLabel.AutoSize = True
        Me.InstructionLabel.Location = New System.Drawing.Point(13, 35)
        Me.InstructionLabel.Name = "InstructionLabel"
        Me.InstructionLabel.Size = New System.Drawing.Size(444, 104)
        Me.InstructionLabel.TabIndex = 14
        Me.InstructionLabel.Text = resources.GetString("InstructionLabel.Text")
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(376, 201)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 13
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.Location = New System.Drawing.Point(12, 9)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(205, 17)
        Me.HeaderLabel.TabIndex = 12
        Me.HeaderLabel.Text = "What is the Goal Check System?"
        '
        'LengthUpDown
        '
        Me.LengthUpDown.Location = New System.Drawing.Point(244, 161)
        Me.LengthUpDown.Name = "LengthUpDown"
        Me.LengthUpDown.Size = New System.Drawing.Size(57, 20)
        Me.LengthUpDown.TabIndex = 11
        Me.LengthUpDown.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'LengthLabel
        '
        Me.LengthLabel.AutoSize = True
        Me.LengthLabel.Location = New System.Drawing.Point(161, 163)
        Me.LengthLabel.Name = "LengthLabel"
        Me.LengthLabel.Size = New System.Drawing.Size(77, 13)
        Me.LengthLabel.TabIndex = 10
        Me.LengthLabel.Text = "Check Length:"
        '
        'GoalCheckForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 236)
        Me.Controls.Add(Me.InstructionLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.LengthUpDown)
        Me.Controls.Add(Me.LengthLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GoalCheckForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GoalCheckForm"
        CType(Me.LengthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InstructionLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents LengthUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LengthLabel As System.Windows.Forms.Label
End Class
End Namespace

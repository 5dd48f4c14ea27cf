Namespace Interchange
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RotationsSpeedForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RotationsSpeedForm))
        Me.QuarterLengthUpDown = New System.Windows.Forms.NumericUpDown()
        Me.QuarterLengthLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.InstructionLabel = New System.Windows.Forms.Label()
        CType(Me.QuarterLengthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'QuarterLengthUpDown
        '
        Me.QuarterLengthUpDown.Location = New System.Drawing.Point(275, 247)
        Me.QuarterLengthUpDown.Name = "QuarterLengthUpDown"
        Me.QuarterLengthUpDown.Size = New System.Drawing.Size(57, 22)
        Me.QuarterLengthUpDown.TabIndex = 3
        Me.QuarterLengthUpDown.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'QuarterLengthLabel
        '
        Me.QuarterLengthLabel.AutoSize = True
        Me.QuarterLengthLabel.Location = New System.Drawing.Point(131, 249)
        Me.QuarterLengthLabel.Name = "QuarterLengthLabel"
        Me.QuarterLengthLabel.Size = New System.Drawing.Size(138, 13)
        Me.QuarterLengthLabel.TabIndex = 2
        Me.QuarterLengthLabel.Text = "Standard Quarter Length:"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(376, 283)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 8
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.Location = New System.Drawing.Point(11, 9)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(159, 17)
        Me.HeaderLabel.TabIndex = 7
        Me.HeaderLabel.Text = "What is Rotation Speed?"
        '
        'InstructionLabel
        '
        Me.InstructionLabel.AutoSize = True
        Me.InstructionLabel.Location = New System.Drawing.Point(12, 35)
        Me.InstructionLabel.Name = "InstructionLabel"
        Me.InstructionLabel.Size = New System.Drawing.Size(439, 182)
        Me.InstructionLabel.TabIndex = 9
        Me.InstructionLabel.Text = resources.GetString("InstructionLabel.Text")
        '
        'RotationsSpeedForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 318)
        Me.Controls.Add(Me.InstructionLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.QuarterLengthUpDown)
        Me.Controls.Add(Me.QuarterLengthLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RotationsSpeedForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RotationsSpeedForm"
        CType(Me.QuarterLengthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents QuarterLengthUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents QuarterLengthLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents InstructionLabel As System.Windows.Forms.Label
End Class
End Namespace

Namespace Interchange
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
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
        Me.RotationsGroupBox = New System.Windows.Forms.GroupBox()
        Me.WarningLabel = New System.Windows.Forms.Label()
        Me.AlertLabel = New System.Windows.Forms.Label()
        Me.QuarterLabel = New System.Windows.Forms.Label()
        Me.QuarterWarningUpDown = New System.Windows.Forms.NumericUpDown()
        Me.QuarterAlertUpDown = New System.Windows.Forms.NumericUpDown()
        Me.MatchLabel = New System.Windows.Forms.Label()
        Me.MatchWarningUpDown = New System.Windows.Forms.NumericUpDown()
        Me.MatchAlertUpDown = New System.Windows.Forms.NumericUpDown()
        Me.SpeedLabel = New System.Windows.Forms.Label()
        Me.SpeedWarningUpDown = New System.Windows.Forms.NumericUpDown()
        Me.SpeedAlertUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ColourGroupBox = New System.Windows.Forms.GroupBox()
        Me.ColourListBox = New System.Windows.Forms.ListBox()
        Me.ColourUpButton = New System.Windows.Forms.Button()
        Me.ColourDownButton = New System.Windows.Forms.Button()
        Me.IntervalGroupBox = New System.Windows.Forms.GroupBox()
        Me.MatchReportCheckBox = New System.Windows.Forms.CheckBox()
        Me.ScoreboardCheckBox = New System.Windows.Forms.CheckBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.RotationsGroupBox.SuspendLayout()
        Me.ColourGroupBox.SuspendLayout()
        Me.IntervalGroupBox.SuspendLayout()
        CType(Me.QuarterWarningUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuarterAlertUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MatchWarningUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MatchAlertUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpeedWarningUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpeedAlertUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RotationsGroupBox
        '
        Me.RotationsGroupBox.Controls.Add(Me.WarningLabel)
        Me.RotationsGroupBox.Controls.Add(Me.AlertLabel)
        Me.RotationsGroupBox.Controls.Add(Me.QuarterLabel)
        Me.RotationsGroupBox.Controls.Add(Me.QuarterWarningUpDown)
        Me.RotationsGroupBox.Controls.Add(Me.QuarterAlertUpDown)
        Me.RotationsGroupBox.Controls.Add(Me.MatchLabel)
        Me.RotationsGroupBox.Controls.Add(Me.MatchWarningUpDown)
        Me.RotationsGroupBox.Controls.Add(Me.MatchAlertUpDown)
        Me.RotationsGroupBox.Controls.Add(Me.SpeedLabel)
        Me.RotationsGroupBox.Controls.Add(Me.SpeedWarningUpDown)
        Me.RotationsGroupBox.Controls.Add(Me.SpeedAlertUpDown)
        Me.RotationsGroupBox.Location = New System.Drawing.Point(12, 12)
        Me.RotationsGroupBox.Size = New System.Drawing.Size(360, 130)
        Me.RotationsGroupBox.Text = "Rotation Warnings"
        Me.RotationsGroupBox.Name = "RotationsGroupBox"
        Me.RotationsGroupBox.TabIndex = 0
        '
        'WarningLabel
        '
        Me.WarningLabel.AutoSize = True
        Me.WarningLabel.Location = New System.Drawing.Point(160, 20)
        Me.WarningLabel.Text = "Warning"
        Me.WarningLabel.Name = "WarningLabel"
        Me.WarningLabel.TabIndex = 1
        '
        'AlertLabel
        '
        Me.AlertLabel.AutoSize = True
        Me.AlertLabel.Location = New System.Drawing.Point(260, 20)
        Me.AlertLabel.Text = "Alert"
        Me.AlertLabel.Name = "AlertLabel"
        Me.AlertLabel.TabIndex = 2
        '
        'QuarterLabel
        '
        Me.QuarterLabel.AutoSize = True
        Me.QuarterLabel.Location = New System.Drawing.Point(10, 47)
        Me.QuarterLabel.Text = "Quarter Rotations"
        Me.QuarterLabel.Name = "QuarterLabel"
        Me.QuarterLabel.TabIndex = 3
        '
        'QuarterWarningUpDown
        '
        Me.QuarterWarningUpDown.Location = New System.Drawing.Point(160, 45)
        Me.QuarterWarningUpDown.Size = New System.Drawing.Size(80, 20)
        Me.QuarterWarningUpDown.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.QuarterWarningUpDown.Name = "QuarterWarningUpDown"
        Me.QuarterWarningUpDown.TabIndex = 4
        '
        'QuarterAlertUpDown
        '
        Me.QuarterAlertUpDown.Location = New System.Drawing.Point(260, 45)
        Me.QuarterAlertUpDown.Size = New System.Drawing.Size(80, 20)
        Me.QuarterAlertUpDown.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.QuarterAlertUpDown.Name = "QuarterAlertUpDown"
        Me.QuarterAlertUpDown.TabIndex = 5
        '
        'MatchLabel
        '
        Me.MatchLabel.AutoSize = True
        Me.MatchLabel.Location = New System.Drawing.Point(10, 74)
        Me.MatchLabel.Text = "Match Rotations"
        Me.MatchLabel.Name = "MatchLabel"
        Me.MatchLabel.TabIndex = 6
        '
        'MatchWarningUpDown
        '
        Me.MatchWarningUpDown.Location = New System.Drawing.Point(160, 72)
        Me.MatchWarningUpDown.Size = New System.Drawing.Size(80, 20)
        Me.MatchWarningUpDown.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.MatchWarningUpDown.Name = "MatchWarningUpDown"
        Me.MatchWarningUpDown.TabIndex = 7
        '
        'MatchAlertUpDown
        '
        Me.MatchAlertUpDown.Location = New System.Drawing.Point(260, 72)
        Me.MatchAlertUpDown.Size = New System.Drawing.Size(80, 20)
        Me.MatchAlertUpDown.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.MatchAlertUpDown.Name = "MatchAlertUpDown"
        Me.MatchAlertUpDown.TabIndex = 8
        '
        'SpeedLabel
        '
        Me.SpeedLabel.AutoSize = True
        Me.SpeedLabel.Location = New System.Drawing.Point(10, 101)
        Me.SpeedLabel.Text = "Rotation Speed"
        Me.SpeedLabel.Name = "SpeedLabel"
        Me.SpeedLabel.TabIndex = 9
        '
        'SpeedWarningUpDown
        '
        Me.SpeedWarningUpDown.Location = New System.Drawing.Point(160, 99)
        Me.SpeedWarningUpDown.Size = New System.Drawing.Size(80, 20)
        Me.SpeedWarningUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.SpeedWarningUpDown.DecimalPlaces = 1
        Me.SpeedWarningUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SpeedWarningUpDown.Name = "SpeedWarningUpDown"
        Me.SpeedWarningUpDown.TabIndex = 10
        '
        'SpeedAlertUpDown
        '
        Me.SpeedAlertUpDown.Location = New System.Drawing.Point(260, 99)
        Me.SpeedAlertUpDown.Size = New System.Drawing.Size(80, 20)
        Me.SpeedAlertUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.SpeedAlertUpDown.DecimalPlaces = 1
        Me.SpeedAlertUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SpeedAlertUpDown.Name = "SpeedAlertUpDown"
        Me.SpeedAlertUpDown.TabIndex = 11
        '
        'ColourGroupBox
        '
        Me.ColourGroupBox.Controls.Add(Me.ColourListBox)
        Me.ColourGroupBox.Controls.Add(Me.ColourUpButton)
        Me.ColourGroupBox.Controls.Add(Me.ColourDownButton)
        Me.ColourGroupBox.Location = New System.Drawing.Point(12, 148)
        Me.ColourGroupBox.Size = New System.Drawing.Size(360, 150)
        Me.ColourGroupBox.Text = "Rotation Colour Priority"
        Me.ColourGroupBox.Name = "ColourGroupBox"
        Me.ColourGroupBox.TabIndex = 12
        '
        'ColourListBox
        '
        Me.ColourListBox.Location = New System.Drawing.Point(10, 20)
        Me.ColourListBox.Size = New System.Drawing.Size(250, 121)
        Me.ColourListBox.Name = "ColourListBox"
        Me.ColourListBox.TabIndex = 13
        '
        'ColourUpButton
        '
        Me.ColourUpButton.Location = New System.Drawing.Point(270, 20)
        Me.ColourUpButton.Size = New System.Drawing.Size(75, 23)
        Me.ColourUpButton.Text = "Up"
        Me.ColourUpButton.UseVisualStyleBackColor = True
        Me.ColourUpButton.Name = "ColourUpButton"
        Me.ColourUpButton.TabIndex = 14
        '
        'ColourDownButton
        '
        Me.ColourDownButton.Location = New System.Drawing.Point(270, 49)
        Me.ColourDownButton.Size = New System.Drawing.Size(75, 23)
        Me.ColourDownButton.Text = "Down"
        Me.ColourDownButton.UseVisualStyleBackColor = True
        Me.ColourDownButton.Name = "ColourDownButton"
        Me.ColourDownButton.TabIndex = 15
        '
        'IntervalGroupBox
        '
        Me.IntervalGroupBox.Controls.Add(Me.MatchReportCheckBox)
        Me.IntervalGroupBox.Controls.Add(Me.ScoreboardCheckBox)
        Me.IntervalGroupBox.Location = New System.Drawing.Point(12, 304)
        Me.IntervalGroupBox.Size = New System.Drawing.Size(360, 70)
        Me.IntervalGroupBox.Text = "At Interval"
        Me.IntervalGroupBox.Name = "IntervalGroupBox"
        Me.IntervalGroupBox.TabIndex = 16
        '
        'MatchReportCheckBox
        '
        Me.MatchReportCheckBox.AutoSize = True
        Me.MatchReportCheckBox.Location = New System.Drawing.Point(10, 20)
        Me.MatchReportCheckBox.Text = "Show Match Report"
        Me.MatchReportCheckBox.UseVisualStyleBackColor = True
        Me.MatchReportCheckBox.Name = "MatchReportCheckBox"
        Me.MatchReportCheckBox.TabIndex = 17
        '
        'ScoreboardCheckBox
        '
        Me.ScoreboardCheckBox.AutoSize = True
        Me.ScoreboardCheckBox.Location = New System.Drawing.Point(10, 43)
        Me.ScoreboardCheckBox.Text = "Show Scoreboard"
        Me.ScoreboardCheckBox.UseVisualStyleBackColor = True
        Me.ScoreboardCheckBox.Name = "ScoreboardCheckBox"
        Me.ScoreboardCheckBox.TabIndex = 18
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(216, 384)
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        Me.OkButton.Name = "OkButton"
        Me.OkButton.TabIndex = 19
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(297, 384)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.TabIndex = 20
        '
        'SettingsForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(384, 419)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.IntervalGroupBox)
        Me.Controls.Add(Me.ColourGroupBox)
        Me.Controls.Add(Me.RotationsGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Interchange Settings"
        CType(Me.QuarterWarningUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuarterAlertUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MatchWarningUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MatchAlertUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpeedWarningUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpeedAlertUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RotationsGroupBox.ResumeLayout(False)
        Me.RotationsGroupBox.PerformLayout()
        Me.ColourGroupBox.ResumeLayout(False)
        Me.ColourGroupBox.PerformLayout()
        Me.IntervalGroupBox.ResumeLayout(False)
        Me.IntervalGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RotationsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents WarningLabel As System.Windows.Forms.Label
    Friend WithEvents AlertLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterLabel As System.Windows.Forms.Label
    Friend WithEvents QuarterWarningUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents QuarterAlertUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MatchLabel As System.Windows.Forms.Label
    Friend WithEvents MatchWarningUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MatchAlertUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SpeedLabel As System.Windows.Forms.Label
    Friend WithEvents SpeedWarningUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SpeedAlertUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ColourGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ColourListBox As System.Windows.Forms.ListBox
    Friend WithEvents ColourUpButton As System.Windows.Forms.Button
    Friend WithEvents ColourDownButton As System.Windows.Forms.Button
    Friend WithEvents IntervalGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MatchReportCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ScoreboardCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
End Namespace

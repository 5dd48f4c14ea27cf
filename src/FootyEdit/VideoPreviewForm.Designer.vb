Namespace FootyEdit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VideoPreviewForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VideoPreviewForm))
        Me.StartTimeButton = New System.Windows.Forms.Button()
        Me.MainMediaPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.PreviewTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MainMediaPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StartTimeButton
        '
        Me.StartTimeButton.Location = New System.Drawing.Point(578, 417)
        Me.StartTimeButton.Name = "StartTimeButton"
        Me.StartTimeButton.Size = New System.Drawing.Size(87, 23)
        Me.StartTimeButton.TabIndex = 2
        Me.StartTimeButton.Text = "Set Start Time"
        Me.StartTimeButton.UseVisualStyleBackColor = True
        '
        'MainMediaPlayer
        '
        Me.MainMediaPlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainMediaPlayer.Enabled = True
        Me.MainMediaPlayer.Location = New System.Drawing.Point(0, 0)
        Me.MainMediaPlayer.Name = "MainMediaPlayer"
        Me.MainMediaPlayer.OcxState = CType(resources.GetObject("MainMediaPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MainMediaPlayer.Size = New System.Drawing.Size(673, 446)
        Me.MainMediaPlayer.TabIndex = 3
        '
        'PreviewTimer
        '
        Me.PreviewTimer.Interval = 1000
        '
        'VideoPreviewForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 446)
        Me.Controls.Add(Me.StartTimeButton)
        Me.Controls.Add(Me.MainMediaPlayer)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "VideoPreviewForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VideoPreviewForm"
        CType(Me.MainMediaPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StartTimeButton As System.Windows.Forms.Button
    Friend WithEvents MainMediaPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents PreviewTimer As System.Windows.Forms.Timer
End Class
End Namespace

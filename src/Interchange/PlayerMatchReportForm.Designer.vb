Namespace Interchange
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlayerMatchReportForm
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
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource5 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource6 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource7 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource8 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource9 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource10 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource11 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.LogoHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerMatchReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerQ1RotationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerQ2RotationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerQ3RotationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerQ4RotationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerQ1TimelineBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerQ2TimelineBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerQ3TimelineBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerQ4TimelineBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerMatchTimelineBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainReport = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.LogoHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerMatchReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerQ1RotationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerQ2RotationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerQ3RotationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerQ4RotationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerQ1TimelineBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerQ2TimelineBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerQ3TimelineBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerQ4TimelineBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerMatchTimelineBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'LogoHeaderBindingSource
        '
        Me.LogoHeaderBindingSource.DataSource = GetType(FTReports.LogoHeader)
        '
        'PlayerMatchReportBindingSource
        '
        Me.PlayerMatchReportBindingSource.DataSource = GetType(FTReports.PlayerMatchReport)
        '
        'PlayerQ1RotationBindingSource
        '
        Me.PlayerQ1RotationBindingSource.DataSource = GetType(FTReports.PlayerQ1Rotation)
        '
        'PlayerQ2RotationBindingSource
        '
        Me.PlayerQ2RotationBindingSource.DataSource = GetType(FTReports.PlayerQ2Rotation)
        '
        'PlayerQ3RotationBindingSource
        '
        Me.PlayerQ3RotationBindingSource.DataSource = GetType(FTReports.PlayerQ3Rotation)
        '
        'PlayerQ4RotationBindingSource
        '
        Me.PlayerQ4RotationBindingSource.DataSource = GetType(FTReports.PlayerQ4Rotation)
        '
        'PlayerQ1TimelineBindingSource
        '
        Me.PlayerQ1TimelineBindingSource.DataSource = GetType(FTReports.PlayerQ1Timeline)
        '
        'PlayerQ2TimelineBindingSource
        '
        Me.PlayerQ2TimelineBindingSource.DataSource = GetType(FTReports.PlayerQ2Timeline)
        '
        'PlayerQ3TimelineBindingSource
        '
        Me.PlayerQ3TimelineBindingSource.DataSource = GetType(FTReports.PlayerQ3Timeline)
        '
        'PlayerQ4TimelineBindingSource
        '
        Me.PlayerQ4TimelineBindingSource.DataSource = GetType(FTReports.PlayerQ4Timeline)
        '
        'PlayerMatchTimelineBindingSource
        '
        Me.PlayerMatchTimelineBindingSource.DataSource = GetType(FTReports.PlayerMatchTimeline)
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.HelpMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintMenuItem, Me.ToolStripSeparator1, Me.ExitMenuitem})
        Me.FileMenuItem.Name = "FileMenuItem"
        Me.FileMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileMenuItem.Text = "File"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.PrintMenuItem.Text = "Print..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(105, 6)
        '
        'ExitMenuitem
        '
        Me.ExitMenuitem.Name = "ExitMenuitem"
        Me.ExitMenuitem.Size = New System.Drawing.Size(108, 22)
        Me.ExitMenuitem.Text = "Exit"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenuItem.Text = "Help"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.AboutMenuItem.Text = "About LanmeRel..."
        '
        'MainReport
        '
        Me.MainReport.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "Logo"
        ReportDataSource1.Value = Me.LogoHeaderBindingSource
        ReportDataSource2.Name = "MatchDetails"
        ReportDataSource2.Value = Me.PlayerMatchReportBindingSource
        ReportDataSource3.Name = "Q1Rotation"
        ReportDataSource3.Value = Me.PlayerQ1RotationBindingSource
        ReportDataSource4.Name = "Q2Rotation"
        ReportDataSource4.Value = Me.PlayerQ2RotationBindingSource
        ReportDataSource5.Name = "Q3Rotation"
        ReportDataSource5.Value = Me.PlayerQ3RotationBindingSource
        ReportDataSource6.Name = "Q4Rotation"
        ReportDataSource6.Value = Me.PlayerQ4RotationBindingSource
        ReportDataSource7.Name = "Q1Timeline"
        ReportDataSource7.Value = Me.PlayerQ1TimelineBindingSource
        ReportDataSource8.Name = "Q2Timeline"
        ReportDataSource8.Value = Me.PlayerQ2TimelineBindingSource
        ReportDataSource9.Name = "Q3Timeline"
        ReportDataSource9.Value = Me.PlayerQ3TimelineBindingSource
        ReportDataSource10.Name = "Q4Timeline"
        ReportDataSource10.Value = Me.PlayerQ4TimelineBindingSource
        ReportDataSource11.Name = "MatchTimeline"
        ReportDataSource11.Value = Me.PlayerMatchTimelineBindingSource
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource1)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource2)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource3)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource4)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource5)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource6)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource7)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource8)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource9)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource10)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource11)
        Me.MainReport.LocalReport.EnableExternalImages = True
        Me.MainReport.LocalReport.ReportEmbeddedResource = "LanmeRel.InterchangePlayerMatchReport.rdlc"
        Me.MainReport.Location = New System.Drawing.Point(0, 24)
        Me.MainReport.Name = "MainReport"
        Me.MainReport.ShowBackButton = False
        Me.MainReport.ShowFindControls = False
        Me.MainReport.ShowStopButton = False
        Me.MainReport.Size = New System.Drawing.Size(784, 537)
        Me.MainReport.TabIndex = 1
        '
        'PlayerMatchReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.MainReport)
        Me.Controls.Add(Me.MenuStrip)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "PlayerMatchReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "Interchange"
        Me.Text = "PlayerMatchReportForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.LogoHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerMatchReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerQ1RotationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerQ2RotationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerQ3RotationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerQ4RotationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerQ1TimelineBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerQ2TimelineBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerQ3TimelineBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerQ4TimelineBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerMatchTimelineBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MainReport As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents LogoHeaderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerMatchReportBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerQ1RotationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerQ2RotationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerQ3RotationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerQ4RotationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerQ1TimelineBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerQ2TimelineBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerQ3TimelineBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerQ4TimelineBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerMatchTimelineBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace

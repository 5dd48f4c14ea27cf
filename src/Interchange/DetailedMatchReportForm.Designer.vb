Namespace Interchange
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetailedMatchReportForm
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
        Me.RotationsHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MatchHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BenchFooterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LogoHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DetailedMatchReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAlertsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightToLeftMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainReport = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.RotationsHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MatchHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BenchFooterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailedMatchReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'RotationsHeaderBindingSource
        '
        Me.RotationsHeaderBindingSource.DataMember = "RotationsHeader"
        '
        'MatchHeaderBindingSource
        '
        Me.MatchHeaderBindingSource.DataMember = "MatchHeader"
        '
        'BenchFooterBindingSource
        '
        Me.BenchFooterBindingSource.DataMember = "BenchFooter"
        '
        'LogoHeaderBindingSource
        '
        Me.LogoHeaderBindingSource.DataMember = "LogoHeader"
        '
        'DetailedMatchReportBindingSource
        '
        Me.DetailedMatchReportBindingSource.DataSource = GetType(FTReports.DetailedMatchReport)
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.ViewToolStripMenuItem, Me.HelpMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintMenuItem, Me.ToolStripSeparator1, Me.ExitMenuItem})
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
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.ExitMenuItem.Text = "Exit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowAlertsMenuItem, Me.RightToLeftMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'ShowAlertsMenuItem
        '
        Me.ShowAlertsMenuItem.CheckOnClick = True
        Me.ShowAlertsMenuItem.Name = "ShowAlertsMenuItem"
        Me.ShowAlertsMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ShowAlertsMenuItem.Text = "Show Alerts"
        '
        'RightToLeftMenuItem
        '
        Me.RightToLeftMenuItem.CheckOnClick = True
        Me.RightToLeftMenuItem.Name = "RightToLeftMenuItem"
        Me.RightToLeftMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.RightToLeftMenuItem.Text = "Right to Left"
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
        ReportDataSource1.Name = "RotationsHeader"
        ReportDataSource1.Value = Me.RotationsHeaderBindingSource
        ReportDataSource2.Name = "MatchHeader"
        ReportDataSource2.Value = Me.MatchHeaderBindingSource
        ReportDataSource3.Name = "BenchFooter"
        ReportDataSource3.Value = Me.BenchFooterBindingSource
        ReportDataSource4.Name = "LogoHeader"
        ReportDataSource4.Value = Me.LogoHeaderBindingSource
        ReportDataSource5.Name = "DetailedMatchReport"
        ReportDataSource5.Value = Me.DetailedMatchReportBindingSource
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource1)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource2)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource3)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource4)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource5)
        Me.MainReport.LocalReport.EnableExternalImages = True
        Me.MainReport.LocalReport.ReportEmbeddedResource = "LanmeRel.InterchangeDetailedMatchReport.rdlc"
        Me.MainReport.Location = New System.Drawing.Point(0, 24)
        Me.MainReport.Name = "MainReport"
        Me.MainReport.ShowBackButton = False
        Me.MainReport.ShowFindControls = False
        Me.MainReport.ShowStopButton = False
        Me.MainReport.Size = New System.Drawing.Size(784, 537)
        Me.MainReport.TabIndex = 1
        Me.MainReport.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        '
        'DetailedMatchReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.MainReport)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "DetailedMatchReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "Interchange"
        Me.Text = "DetailedMatchReportForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RotationsHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MatchHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BenchFooterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailedMatchReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainReport As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAlertsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightToLeftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotationsHeaderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MatchHeaderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BenchFooterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LogoHeaderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DetailedMatchReportBindingSource As System.Windows.Forms.BindingSource
End Class
End Namespace

Namespace Interchange
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SeasonPlayerReportForm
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
        Me.LogoHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerHeaderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerSeasonReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerSeasonMatchReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.YearLabel = New System.Windows.Forms.ToolStripLabel()
        Me.YearComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.LeagueLabel = New System.Windows.Forms.ToolStripLabel()
        Me.LeagueComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.TeamLabel = New System.Windows.Forms.ToolStripLabel()
        Me.TeamComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.PlayerLabel = New System.Windows.Forms.ToolStripLabel()
        Me.PlayerComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.GenerateButton = New System.Windows.Forms.ToolStripButton()
        Me.IDComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainReport = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.LogoHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerHeaderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerSeasonReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerSeasonMatchReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainToolStrip.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'LogoHeaderBindingSource
        '
        Me.LogoHeaderBindingSource.DataSource = GetType(FTReports.LogoHeader)
        '
        'PlayerHeaderBindingSource
        '
        Me.PlayerHeaderBindingSource.DataSource = GetType(FTReports.PlayerHeader)
        '
        'PlayerSeasonReportBindingSource
        '
        Me.PlayerSeasonReportBindingSource.DataSource = GetType(FTReports.PlayerSeasonReport)
        '
        'PlayerSeasonMatchReportBindingSource
        '
        Me.PlayerSeasonMatchReportBindingSource.DataSource = GetType(FTReports.PlayerSeasonMatchReport)
        '
        'MainToolStrip
        '
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YearLabel, Me.YearComboBox, Me.LeagueLabel, Me.LeagueComboBox, Me.TeamLabel, Me.TeamComboBox, Me.PlayerLabel, Me.PlayerComboBox, Me.GenerateButton, Me.IDComboBox})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(784, 25)
        Me.MainToolStrip.TabIndex = 4
        Me.MainToolStrip.Text = "ToolStrip1"
        '
        'YearLabel
        '
        Me.YearLabel.Name = "YearLabel"
        Me.YearLabel.Size = New System.Drawing.Size(33, 22)
        Me.YearLabel.Text = "Year:"
        '
        'YearComboBox
        '
        Me.YearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YearComboBox.Name = "YearComboBox"
        Me.YearComboBox.Size = New System.Drawing.Size(121, 25)
        '
        'LeagueLabel
        '
        Me.LeagueLabel.Name = "LeagueLabel"
        Me.LeagueLabel.Size = New System.Drawing.Size(48, 22)
        Me.LeagueLabel.Text = "League:"
        '
        'LeagueComboBox
        '
        Me.LeagueComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LeagueComboBox.Name = "LeagueComboBox"
        Me.LeagueComboBox.Size = New System.Drawing.Size(121, 25)
        Me.LeagueComboBox.Sorted = True
        '
        'TeamLabel
        '
        Me.TeamLabel.Name = "TeamLabel"
        Me.TeamLabel.Size = New System.Drawing.Size(40, 22)
        Me.TeamLabel.Text = "Team:"
        '
        'TeamComboBox
        '
        Me.TeamComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TeamComboBox.Items.AddRange(New Object() {"Select league"})
        Me.TeamComboBox.Name = "TeamComboBox"
        Me.TeamComboBox.Size = New System.Drawing.Size(121, 25)
        Me.TeamComboBox.Sorted = True
        '
        'PlayerLabel
        '
        Me.PlayerLabel.Name = "PlayerLabel"
        Me.PlayerLabel.Size = New System.Drawing.Size(42, 22)
        Me.PlayerLabel.Text = "Player:"
        '
        'PlayerComboBox
        '
        Me.PlayerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlayerComboBox.DropDownWidth = 200
        Me.PlayerComboBox.Items.AddRange(New Object() {"Select league"})
        Me.PlayerComboBox.Name = "PlayerComboBox"
        Me.PlayerComboBox.Size = New System.Drawing.Size(121, 25)
        Me.PlayerComboBox.Sorted = True
        '
        'GenerateButton
        '
        Me.GenerateButton.Image = Global.LanmeRel.My.Resources.Resources.CombineIcon
        Me.GenerateButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GenerateButton.Name = "GenerateButton"
        Me.GenerateButton.Size = New System.Drawing.Size(74, 22)
        Me.GenerateButton.Text = "Generate"
        '
        'IDComboBox
        '
        Me.IDComboBox.Name = "IDComboBox"
        Me.IDComboBox.Size = New System.Drawing.Size(75, 23)
        Me.IDComboBox.Visible = False
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.HelpMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip.TabIndex = 3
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
        ReportDataSource1.Name = "LogoHeader"
        ReportDataSource1.Value = Me.LogoHeaderBindingSource
        ReportDataSource2.Name = "PlayerHeader"
        ReportDataSource2.Value = Me.PlayerHeaderBindingSource
        ReportDataSource3.Name = "PlayerSeasonReport"
        ReportDataSource3.Value = Me.PlayerSeasonReportBindingSource
        ReportDataSource4.Name = "PlayerSeasonMatchReport"
        ReportDataSource4.Value = Me.PlayerSeasonMatchReportBindingSource
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource1)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource2)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource3)
        Me.MainReport.LocalReport.DataSources.Add(ReportDataSource4)
        Me.MainReport.LocalReport.EnableExternalImages = True
        Me.MainReport.LocalReport.ReportEmbeddedResource = "LanmeRel.InterchangeSeasonPlayerReport.rdlc"
        Me.MainReport.Location = New System.Drawing.Point(0, 49)
        Me.MainReport.Name = "MainReport"
        Me.MainReport.ShowBackButton = False
        Me.MainReport.ShowFindControls = False
        Me.MainReport.ShowStopButton = False
        Me.MainReport.Size = New System.Drawing.Size(784, 512)
        Me.MainReport.TabIndex = 5
        '
        'SeasonPlayerReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.MainReport)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Name = "SeasonPlayerReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "Interchange"
        Me.Text = "SeasonPlayerReportForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.LogoHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerHeaderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerSeasonReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerSeasonMatchReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents YearLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents YearComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents LeagueLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LeagueComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TeamLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TeamComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainReport As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents LogoHeaderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerHeaderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerSeasonReportBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerSeasonMatchReportBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayerLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents PlayerComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents IDComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GenerateButton As System.Windows.Forms.ToolStripButton
End Class
End Namespace

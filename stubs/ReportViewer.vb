' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms), which no package serves here.
' A plain control that shows the rows of each data source it is given, one table a data source,
' with the report's display name as its caption. No .rdlc layout is read.
Imports System.ComponentModel

Namespace Global.Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        PrintLayout = 1
    End Enum

    Public Enum ZoomMode
        Percent = 2
    End Enum

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class LocalReport
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public Property DisplayName As String = ""
        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean
        Friend Viewer As ReportViewer

        Public Sub Refresh()
            If Viewer IsNot Nothing Then Viewer.RefreshReport()
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _caption As New Label With {.Dock = DockStyle.Top, .Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
        Private ReadOnly _panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}

        Public ReadOnly Property LocalReport As New LocalReport
        Public Property ZoomMode As ZoomMode
        Public Property ShowBackButton As Boolean
        Public Property ShowFindControls As Boolean
        Public Property ShowStopButton As Boolean
        Public ReadOnly Property Tables As New List(Of DataGridView)

        Public Sub New()
            LocalReport.Viewer = Me
            Controls.Add(_panel)
            Controls.Add(_caption)
        End Sub

        ''' <summary>
        ''' This does nothing here; Microsoft's ReportViewer switches to its print-layout view.
        ''' </summary>
        Public Sub SetDisplayMode(mode As DisplayMode)
        End Sub

        ''' <summary>Shows a table of rows for every data source.</summary>
        Public Sub RefreshReport()
            Clear()
            _caption.Text = LocalReport.DisplayName
            For Each source In LocalReport.DataSources
                Dim grid As New DataGridView With {.Name = source.Name, .ReadOnly = True, .AllowUserToAddRows = False,
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .Width = Math.Max(200, Width - 30), .Height = 150}
                grid.DataSource = source.Value
                _panel.Controls.Add(New Label With {.Text = source.Name, .AutoSize = True})
                _panel.Controls.Add(grid)
                Tables.Add(grid)
            Next
            Refresh()
        End Sub

        Public Sub Clear()
            _panel.Controls.Clear()
            Tables.Clear()
        End Sub

        ''' <summary>
        ''' This only shows the dialog, with an empty document, and returns the user's answer;
        ''' nothing is printed, whereas Microsoft's viewer prints the report.
        ''' </summary>
        Public Function PrintDialog() As DialogResult
            Using dialog As New PrintDialog With {.Document = New Drawing.Printing.PrintDocument With {.DocumentName = LocalReport.DisplayName}}
                Return dialog.ShowDialog()
            End Using
        End Function
    End Class

End Namespace

Imports FTLibrary
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary


Namespace FootyStat
Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

#Region " Form Methods "
    ' Form
    Private Sub SettingsForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Save the settings
        SaveSettings()

        MatchListForm.Show()

    End Sub

    Private Sub SettingsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Settings form load method

        ' Set form icon
        Me.Icon = My.Resources.LanmeRelIcon

        ' Set form text
        Me.Text = String.Format("FootyStat Settings{0}", GlobalCertificate.TitleExtension)

        ' Load settings
        LoadForm()

        ' Disable export for trial version
        ExportMenuItem.Enabled = Not GlobalCertificate.TrialFlag

    End Sub
    Private Sub LoadForm()
        'Load the form with the data in the settings objects

        'Create collection of stats
        CreateStatisticCollection()

        'Create stat columns
        CreateStatisticColumns()

        'Select main tab control page one
        MainTabControl.SelectedIndex = 0

    End Sub

    ' Statistics
    Private Sub CreateStatisticCollection()
        'Method creates a collection of statistics

        'Dimension local variables
        Dim tableLayout As New TableLayoutPanel
        Dim columnCount, rowCount As Integer
        Dim i As Integer

        'Clear the panel control
        StatisticPanel.Controls.Clear()

        'Size the button array to the collection, which adding, deleting or importing changes
        ReDim _statButton(GlobalSettings.FootyStat.StatCollection.Count - 1)

        'Initialise dynamic table layout panel
        columnCount = Math.Ceiling(Math.Sqrt(GlobalSettings.FootyStat.StatCollection.Count))
        rowCount = Math.Round(Math.Sqrt(GlobalSettings.FootyStat.StatCollection.Count))
        With tableLayout
            .ColumnCount = columnCount
            .RowCount = rowCount
            .Margin = New Padding(0)
            .Dock = DockStyle.Fill
            For i = 0 To columnCount

                .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
                .RowStyles.Add(New RowStyle(SizeType.Percent, 100))

            Next
        End With

        Dim column As Integer = 0
        Dim row As Integer = 0

        'Create each button and place them on the table layout
        For i = 0 To GlobalSettings.FootyStat.StatCollection.Count - 1

            'Create the new button
            _statButton(i) = New Button
            With _statButton(i)
                .Tag = i
                .Text = GlobalSettings.FootyStat.StatCollection(i).Name
                .Name = GlobalSettings.FootyStat.StatCollection(i).Influence
                .Dock = DockStyle.Fill
                .Margin = New Padding(0)
                .BackColor = GlobalSettings.FootyStat.StatCollection(i).BackColour
                .ForeColor = GlobalSettings.FootyStat.StatCollection(i).ForeColour
            End With

            'Add the event handler
            AddHandler _statButton(i).MouseClick, AddressOf statButton_MouseClick
            AddHandler _statButton(i).MouseMove, AddressOf statButton_MouseMove
            AddHandler _statButton(i).MouseLeave, AddressOf statButton_MouseLeave

            'Check number of columns
            If column = columnCount + 1 Then
                column = 0
                row += 1
            End If
            column += 1

            'Add button control to the table layout control
            tableLayout.Controls.Add(_statButton(i), column - 1, row)

        Next

        'Add table layout control to panel control
        StatisticPanel.Controls.Add(tableLayout)


    End Sub

    Private Sub CreateStatisticColumns()
        'Method creates statistic columns on the list view control

        'Dimension local variables
        Dim lvi As ListViewItem
        Dim column As StatColumn

        'Clear the list views
        CompareGridListView.Items.Clear()
        TeamGridListView.Items.Clear()
        PercenterGridListView.Items.Clear()

        'Load compare grid
        For Each column In GlobalSettings.FootyStat.StatGridCompareColumns

            'Add the column
            With column
                lvi = CompareGridListView.Items.Add(New ListViewItem(New String() {.Heading, .Type, .Statistic}))
                lvi.BackColor = .BackColour
                lvi.ForeColor = .ForeColour
            End With

        Next

        'Load team grid
        For Each column In GlobalSettings.FootyStat.StatGridTeamColumns

            'Add the column
            With column
                lvi = TeamGridListView.Items.Add(New ListViewItem(New String() {.Heading, .Type, .Statistic}))
                lvi.BackColor = .BackColour
                lvi.ForeColor = .ForeColour
            End With

        Next

        'Load percenter grid
        For Each column In GlobalSettings.FootyStat.StatGridPercenterColumns

            'Add the column
            With column
                lvi = PercenterGridListView.Items.Add(New ListViewItem(New String() {.Heading, .Type, .Statistic}))
                lvi.BackColor = .BackColour
                lvi.ForeColor = .ForeColour
            End With

        Next

    End Sub

    ' Control
    Private Sub MainTabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainTabControl.SelectedIndexChanged
        'Method executes on a change of the main tab control page

        'Clear the edit controls
        ClearStatisticEdit()

        ClearCompareGridEdit()
        SetCompareGridEdit(False)
        ClearTeamGridEdit()
        SetTeamGridEdit(False)
        ClearPercenterGridEdit()
        SetPercenterGridEdit(False)

    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        'Update settings values, save then close this form and open the match list form

        Close()

    End Sub

    ' Menu
    Private Sub ImportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportMenuItem.Click
        'Method imports FootyStat settings

        'Dimension local variables
        Dim fd As New OpenFileDialog
        Dim formatBuild As BinaryFormatter
        Dim LeagueFileDirectory, matchFileDirectory As String
        Dim FootyStatSettings As FTLibrary.FootyStat.Settings

        'Create file dialog box
        With fd
            .DefaultExt = My.Resources.DataFileExtension
            .Filter = String.Format("Data Files|*{0}", My.Resources.DataFileExtension)
        End With

        'Show file dialog
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try

                'Store the league and match file directory as they should stay the same
                LeagueFileDirectory = GlobalSettings.LeagueFileDirectory
                matchFileDirectory = GlobalSettings.MatchFileDirectory

                'Get the file and populate the FootyStat settings object
                Using fs As New FileStream(fd.FileName, FileMode.Open)
                    formatBuild = New BinaryFormatter() With {.Binder = New DataFileBinder}
                    FootyStatSettings = formatBuild.Deserialize(fs)
                End Using

                'If we get to this point then the object was successfully read, therefore copy it to the global object
                GlobalSettings.FootyStat = FootyStatSettings

                'Save settings back to the file
                SaveSettings()

                'Load the form
                LoadForm()

                'Show message saying successfully import
                MessageBox.Show("Settings successfully imported.", My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            Catch ex As Exception

                MessageBox.Show(String.Format("Error: Unable to import settings.{0}{1}", vbCrLf, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    Private Sub ExportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMenuItem.Click
        'Method exports FootyStat settings

        'Dimension local variables
        Dim fd As New SaveFileDialog
        Dim formatBuild As BinaryFormatter

        'Create file dialog box
        With fd
            .Title = "LanmeRel"
            .DefaultExt = My.Resources.DataFileExtension
            .FileName = "FootyStat Settings"
            .Filter = String.Format("Data Files|*{0}", My.Resources.DataFileExtension)
        End With

        'Show file dialog
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try

                'Create the file object and save data
                Using fs As New FileStream(fd.FileName, FileMode.Create)
                    formatBuild = New BinaryFormatter()
                    formatBuild.Serialize(fs, GlobalSettings.FootyStat)
                End Using

            Catch ex As Exception

                MessageBox.Show(String.Format("Error: Unable to export settings.{0}{1}", vbCrLf, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        'Method shows the about form

        AboutForm.ShowDialog()

    End Sub

    ' Button
    Private Sub statButton_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'Method handles mouse click event for stat button

        'Get the selected stat and update the text field
        _selectedStat = sender.Tag

        'Update fields
        StatisticNameTextBox.Text = GlobalSettings.FootyStat.StatCollection(_selectedStat).Name
        StatisticTypeKickRadioButton.Checked = GlobalSettings.FootyStat.StatCollection(_selectedStat).Type = "Kick"
        StatisticTypeHandballRadioButton.Checked = GlobalSettings.FootyStat.StatCollection(_selectedStat).Type = "Handball"
        StatisticTypeMarkRadioButton.Checked = GlobalSettings.FootyStat.StatCollection(_selectedStat).Type = "Mark"
        StatisticTypePercenterRadioButton.Checked = GlobalSettings.FootyStat.StatCollection(_selectedStat).Type = "Percenter"
        StatisticTypeOtherRadioButton.Checked = GlobalSettings.FootyStat.StatCollection(_selectedStat).Type = "Other"
        StatisticInfluencePositiveRadioButton.Checked = GlobalSettings.FootyStat.StatCollection(_selectedStat).Influence = "Positive"
        StatisticInfluenceNegativeRadioButton.Checked = GlobalSettings.FootyStat.StatCollection(_selectedStat).Influence = "Negative"
        StatisticInfluenceNeutralRadioButton.Checked = GlobalSettings.FootyStat.StatCollection(_selectedStat).Influence = "Neutral"
        StatisticBackColourPanel.BackColor = GlobalSettings.FootyStat.StatCollection(_selectedStat).BackColour
        StatisticForeColourPanel.BackColor = GlobalSettings.FootyStat.StatCollection(_selectedStat).ForeColour

        'Enable the controls
        StatisticApplyButton.Enabled = True
        StatisticGroupBox.Enabled = True
        StatisticDeleteButton.Enabled = True

        'Check if the stat is either first or last stat
        StatisticUpButton.Enabled = (_selectedStat > 0)
        StatisticDownButton.Enabled = (_selectedStat < _statButton.Length - 1)

    End Sub
#End Region

End Class
End Namespace

' Part of the match form that handles the detail tab, the command buttons and several menu and
' form events, all working on the shared GlobalMatch and GlobalSettings objects. The home rotation
' list is rebuilt by ranking field players on their rotation colour's priority and then their time
' on, and each player records the list row it landed in. Replaying a quarter wipes that quarter's
' team, player and match figures and the undo history before the quarter is restarted. Position
' link labels change the selected field player's position, broadcast the change as a network
' message and refresh the field layout. The field drag toggle writes its state back to the saved
' settings.
Imports System.Text.RegularExpressions
Imports LanmeRel.Core
Imports LanmeRel.Interchange.SaveModule
Imports FTLibrary
Imports FTLibrary.CalculationsModule
Imports FTLibrary.ConversionsModule
Imports FTLibrary.LogModule

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private delegate types; Control.Invoke needs a delegate whose signature matches the target
    ''' method when that method takes arguments, just as MethodInvoker serves the parameterless call
    ''' below.
    ''' </summary>
    Private Delegate Sub _handleNetworkMessageDelegate(ByVal receivedMessage As Long)
    Private Delegate Sub _networkMessageDelegate(ByVal networkMessage As Boolean)
    Private Delegate Sub _playerColourDelegate(ByVal player As MatchPlayer, ByVal displaySwitch As Boolean)
    Private Delegate Sub _playerFieldDelegate(ByRef player As MatchPlayer, ByVal networkMessage As Boolean)
    Private Delegate Sub _playerRefDelegate(ByRef player As MatchPlayer)
    Private Delegate Sub _playerRotationColourDelegate(ByVal teamType As String, ByVal matchID As Integer, ByVal rotationColour As Color)
    Private Delegate Sub _playerValDelegate(ByVal player As MatchPlayer)
    Private Delegate Sub _rotatePlayersDelegate(ByRef player1 As MatchPlayer, ByRef player2 As MatchPlayer)
    Private Delegate Sub _showNotifyIconDelegate(ByVal message As String)
    Private Delegate Sub _switchPlayerToBenchDelegate(ByRef player As MatchPlayer, ByVal doTimeline As Boolean)
    Private Delegate Sub _switchPlayersDelegate(ByRef player As MatchPlayer, ByVal fieldSwitch As Boolean, ByVal networkMessage As Boolean)
    Private Delegate Sub _tickAwayPlayerDelegate(ByVal awayPlayer As MatchPlayer)
    Private Delegate Sub _tickHomePlayerDelegate(ByVal homePlayer As MatchPlayer)
    Private Delegate Sub _undoDelegate(ByVal undoItem As Undo)
    Private Delegate Sub _undoGoalDelegate(ByVal team As String)
    Private Delegate Sub _updateNetworkControlsDelegate(ByVal status As Integer)

#Region "Menu Bar"

#End Region

#Region "Detail Tab"

    Private Sub SortHomeRotationListView()
        ' Called off the UI thread, the method re-runs itself on the UI thread through Invoke,
        ' because the ListView can only be touched there.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SortHomeRotationListView))
        Else
            Try
                ' The list is only rebuilt when opposition interchange is not being recorded;
                ' otherwise the current rows are left alone.
                If GlobalMatch.RecordOppositionInterchange = False Then
                    Dim fieldPlayers As New List(Of MatchPlayer)
                    For Each p As MatchPlayer In GlobalMatch.HomeTeam.Players
                        If p.Status = MatchPlayer.MatchPlayerStatus.Field Then
                            ' apply weighting
                            Select Case p.Settings.RotationColour
                                Case Color.Transparent
                                    p.RotationID = 990000
                                Case Color.Blue
                                    p.RotationID = GlobalSettings.Interchange.RotationColourPriority.IndexOf("Blue") * 10000
                                Case Color.LawnGreen
                                    p.RotationID = GlobalSettings.Interchange.RotationColourPriority.IndexOf("Green") * 10000
                                Case Color.Orange
                                    p.RotationID = GlobalSettings.Interchange.RotationColourPriority.IndexOf("Orange") * 10000
                                Case Color.DeepPink
                                    p.RotationID = GlobalSettings.Interchange.RotationColourPriority.IndexOf("Pink") * 10000
                                Case Color.Purple
                                    p.RotationID = GlobalSettings.Interchange.RotationColourPriority.IndexOf("Purple") * 10000
                                Case Color.Red
                                    p.RotationID = GlobalSettings.Interchange.RotationColourPriority.IndexOf("Red") * 10000
                                Case Color.Yellow
                                    p.RotationID = GlobalSettings.Interchange.RotationColourPriority.IndexOf("Yellow") * 10000
                            End Select
                            ' Time on is subtracted inside the band, so the player who has been on
                            ' longest sorts first. For example, Blue at priority index 1 with
                            ' CurrentTime 1200 gives 8800, ahead of another Blue at 600 (9400).
                            ' Bands stay separate only while CurrentTime is below 10000.
                            p.RotationID -= p.CurrentTime ' sort by time on
                            fieldPlayers.Add(p)
                        End If
                    Next
                    ' sort list
                    Dim lastIndex As Long = fieldPlayers.Count - 1
                    ' Bubble sort into ascending RotationID order. With no field players,
                    ' lastIndex is -1 and neither loop runs.
                    For i As Long = 0 To lastIndex - 1
                        For j As Long = 0 To lastIndex - i - 1
                            ' Using >= means players with equal RotationID are also swapped.
                            If fieldPlayers(j).RotationID >= fieldPlayers(j + 1).RotationID Then
                                ' swap variables
                                Dim temp As MatchPlayer = fieldPlayers(j)
                                fieldPlayers(j) = fieldPlayers(j + 1)
                                fieldPlayers(j + 1) = temp
                            End If
                        Next
                    Next
                    ' add players to listview
                    HomeRotationListView.Items.Clear()
                    For Each p As MatchPlayer In fieldPlayers
                        Dim lvItem As New ListViewItem(New String() {p.Number, p.FullName(GlobalSettings.PlayerNameDisplayMode, False), CalcMinutes(p.CurrentTime, False)})
                        If p.Settings.RotationColour <> Color.Transparent Then
                            lvItem.BackColor = p.Settings.RotationColour
                            ' Light backgrounds (green, orange, yellow) get black text and the
                            ' darker colours get white. Transparent rows keep the default colours.
                            If p.Settings.RotationColour = Color.LawnGreen Or p.Settings.RotationColour = Color.Orange Or p.Settings.RotationColour = Color.Yellow Then
                                lvItem.ForeColor = Color.Black
                            Else
                                lvItem.ForeColor = Color.White
                            End If
                        End If
                        HomeRotationListView.Items.Add(lvItem)
                        ' Stores the row index just added on the matching home player, so later
                        ' code can find that player's row in the rotation list by MatchID.
                        For Each mp As MatchPlayer In GlobalMatch.HomeTeam.Players
                            If mp.MatchID = p.MatchID Then
                                mp.RotationListID = HomeRotationListView.Items.Count - 1
                                Exit For
                            End If
                        Next
                    Next
                End If
            Catch ex As Exception
                ' Any failure while rebuilding is logged rather than shown, and the list may be
                ' left partly filled.
                LogMessage(LogMessageType.ProgramLog, ex.Message)
            End Try
        End If
    End Sub

#End Region

#Region "Command Buttons"

    Private Sub ChangePlayersButton_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ChangePlayersButton.Click
        ' Cancel is the default button, so pressing Enter does not discard the match.
        If MessageBox.Show("Are you sure you want to change players?" & vbNewLine & "Any current match settings will be lost.", My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            SelectPlayersForm.Show()
            Me.Close()
        End If
    End Sub

    Private Sub ReplayQuarterButton_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ReplayQuarterButton.Click
        If ReplayQuarterForm.ShowDialog = DialogResult.OK Then
            ' The current quarter's data is cleared while CurrentQuarter still points at it, and
            ' only then is the index stepped back one before StartQuarter runs.
            ClearQuarter(GlobalMatch.CurrentQuarter)
            GlobalMatch.CurrentQuarter -= 1
            StartQuarter()
        End If
    End Sub

    ''' <summary>
    ''' Puts fresh, empty quarter objects in place of the old ones rather than editing them, so no
    ''' figures from the replayed quarter survive.
    ''' </summary>
    Private Sub ClearQuarter(ByVal quarter As Integer)
        ' reset quarter values
        GlobalMatch.HomeTeam.Quarter(quarter) = New MatchTeamQuarter
        For Each p As MatchPlayer In GlobalMatch.HomeTeam.Players
            p.Quarter(quarter) = New MatchPlayerQuarter
        Next
        ' Away team data is only reset when the opposition's interchange is being recorded.
        If GlobalMatch.RecordOppositionInterchange = True Then
            GlobalMatch.AwayTeam.Quarter(quarter) = New MatchTeamQuarter
            For Each p As MatchPlayer In GlobalMatch.AwayTeam.Players
                p.Quarter(quarter) = New MatchPlayerQuarter
            Next
        End If
        GlobalMatch.Quarter(quarter) = New MatchQuarter
        ' Undo entries are cleared because they describe actions in the data that has just been
        ' wiped.
        _undoList.Clear()
    End Sub

#End Region

#Region "Minimize Events"

#End Region

#Region "Form Events"

    Private Sub HomePositionLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles HomePositionMidfieldLinkLabel.LinkClicked, HomePositionForwardLinkLabel.LinkClicked, HomePositionBackLinkLabel.LinkClicked
        ' update field position
        If GlobalMatch.HomeTeam.FieldSwitchID > -1 Then
            GlobalMatch.HomeTeam.Players(GlobalMatch.HomeTeam.FieldSwitchID).Settings.Position = CType(sender, LinkLabel).Tag
            Select Case CType(sender, LinkLabel).Tag
                Case "Midfield"
                    ' send network message
                    SendNetworkMessage(NetworkMessage.HomePositionSwitch, 1 & Format(GlobalMatch.HomeTeam.FieldSwitchID, "00") & 1)
                Case "Back"
                    ' send network message
                    SendNetworkMessage(NetworkMessage.HomePositionSwitch, 1 & Format(GlobalMatch.HomeTeam.FieldSwitchID, "00") & 2)
                Case "Forward"
                    ' send network message
                    SendNetworkMessage(NetworkMessage.HomePositionSwitch, 1 & Format(GlobalMatch.HomeTeam.FieldSwitchID, "00") & 3)
            End Select
            ' Rotation markings are cleared and players re-sorted so the field display shows the
            ' new position.
            ClearHomeFieldRotations()
            SortHomePositionPlayers()
        End If
    End Sub

    Private Sub MainTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles MainTabControl.SelectedIndexChanged
        ResizeForm()
    End Sub

#End Region

    ''' <summary>
    ''' No Handles clause here, so the handler must be attached to the report menu items when they
    ''' are created. Each item carries the team type in its Name and the player ID in its Tag.
    ''' </summary>
    Private Sub playerReportMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Try
            PlayerMatchReportForm.TeamType = CType(sender, ToolStripMenuItem).Name
            PlayerMatchReportForm.PlayerID = CType(sender, ToolStripMenuItem).Tag
            PlayerMatchReportForm.Show()
        Catch ex As Exception
            ' The message joins a fixed line, the report viewer error resource and the exception
            ' text, each on its own line.
            MessageBox.Show(String.Format("Error: Unable to generate report.{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

#Region "Menu Commands"

    Private Sub FieldDragCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles FieldDragCheckBox.CheckedChanged
        ' The saved setting stores the inverse of the checkbox, since a checked box means dragging
        ' is allowed and not locked.
        GlobalSettings.Interchange.LockFieldDrag = Not FieldDragCheckBox.Checked
        SaveSettings()
        ' Keeps the menu item in step with the checkbox so both controls show the same state.
        FieldDragMenuItem.Checked = FieldDragCheckBox.Checked
        If FieldDragCheckBox.Checked = True Then
            FieldDragCheckBox.ForeColor = Color.Green
            FieldDragCheckBox.Text = "Field Drag Enabled"
        Else
            FieldDragCheckBox.ForeColor = Color.Red
            FieldDragCheckBox.Text = "Field Drag Disabled"
        End If
    End Sub

#End Region

End Class
End Namespace

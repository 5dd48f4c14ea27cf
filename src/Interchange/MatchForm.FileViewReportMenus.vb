' Handles the match form's menu commands for running the network server, choosing how players are
' shown, and opening reports. The server item does different things depending on its current
' caption, so that caption acts as the state of the network. Each display option writes its choice
' to GlobalSettings.Interchange, saves it with SaveModule.SaveSettings, and then redraws the
' affected controls. Each report command sets TeamType on a report form before showing it, and
' catches exceptions from showing the form so they appear in a message box instead of stopping the
' form.
#Region " Imports "

Imports FTLibrary

#End Region

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

    Private WithEvents PlayerSettingsContextItem As System.Windows.Forms.ToolStripMenuItem

#Region " Form Control "

    ''' <summary>
    ''' The command depends only on the item's Text, so each Case string must match the caption
    ''' assigned to the item exactly, including the trailing dots. A caption that matches none of
    ''' them reaches Case Else, and the click does nothing.
    ''' </summary>
    Private Sub RunServerMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunServerMenuItem.Click
        With RunServerMenuItem
            Select Case .Text
                Case "Start Server..."

                    ' The server starts only when ServerForm closes with OK. The log entry has the
                    ' form "Start Server - <local address>:<port>" and is written before
                    ' StartServer runs.
                    If ServerForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        LogMessage(54, "Start Server - " & NetworkModule.LocalIPAddress() & ":" & GlobalSettings.PortNumber)
                        StartServer()
                    End If

                Case "Stop Server..."

                    ' Button2 (Cancel) is the default button, so pressing Enter dismisses the
                    ' prompt without stopping the server.
                    If MessageBox.Show("Are you sure you want to stop the server?" & vbNewLine & _
                                       "All clients will be disconnected.", My.Resources.MessageBoxCaption, _
                                       MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                                       MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

                        LogMessage(55, "Stop Server")
                        ' Message 102 goes out with an empty payload before StopServer is called,
                        ' while the server is still running to send it.
                        NetworkModule.SendNetworkMessage(102, "")
                        NetworkServer.NetworkServerModule.StopServer()
                        ' The controls go back to the disconnected state only after the server has
                        ' stopped, so the menu offers starting again.
                        UpdateNetworkControls(ControlMode.NetworkDisconnect)

                    End If

                Case "Disconnect"

                    ' Cancel is again the default button, so a disconnect needs an explicit OK.
                    If MessageBox.Show("Are you sure you want to disconnect?", My.Resources.MessageBoxCaption, _
                                       MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                                       MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

                        LogMessage(56, "Disconnect")
                        NetworkModule.Disconnect(True)
                        ' NetworkDisconnect is the same state used after stopping the server, so
                        ' disconnecting also leaves no network mode selected.
                        UpdateNetworkControls(ControlMode.NetworkDisconnect)

                    End If

                Case "Reconnect"

                    LogMessage(57, "Reconnect")
                    ' Reconnect asks for no confirmation, and the result of the dialog is ignored.
                    ReconnectForm.ShowDialog()

                Case Else

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Close raises the form's closing events, so a FormClosing handler can still cancel the exit.
    ''' </summary>
    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ScoreboardMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScoreboardMenuItem.Click
        ' ShowDialog is modal, so the match form takes no input until the scoreboard closes.
        ScoreboardForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike the three name items below, this item clears no other item and only refreshes the
    ''' names.
    ''' </summary>
    Private Sub DisplayNumberMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayNumberMenuItem.Click
        SetPlayerNames()
    End Sub

    ''' <summary>
    ''' The three name items behave like radio buttons only when one becomes checked: the other two
    ''' are cleared. Unchecking an item leaves all three unchecked. The handler reads Checked as the
    ''' state after the click, and SetPlayerNames runs in both cases.
    ''' </summary>
    Private Sub DisplayFirstInitialMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayFirstInitialMenuItem.Click

        If DisplayFirstInitialMenuItem.Checked Then
            DisplayFirstNameMenuItem.Checked = False
            DisplayCustomNameMenuItem.Checked = False
        End If

        SetPlayerNames()

    End Sub

    ''' <summary>
    ''' Same rule as the first-initial item: checking first names clears the initial and custom
    ''' options.
    ''' </summary>
    Private Sub DisplayFirstNameMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayFirstNameMenuItem.Click

        If DisplayFirstNameMenuItem.Checked Then
            DisplayFirstInitialMenuItem.Checked = False
            DisplayCustomNameMenuItem.Checked = False
        End If

        SetPlayerNames()

    End Sub

    ''' <summary>
    ''' Checking custom names clears the other two name options before the names are redrawn.
    ''' </summary>
    Private Sub DisplayCustomNameMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayCustomNameMenuItem.Click

        If DisplayCustomNameMenuItem.Checked Then
            DisplayFirstInitialMenuItem.Checked = False
            DisplayFirstNameMenuItem.Checked = False
        End If

        SetPlayerNames()

    End Sub

    Private Sub ShowPlayerPanelsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPlayerPanelsMenuItem.Click

        ' The saved setting is the inverse of the menu tick. A checked item stores HidePlayerPanel
        ' = False.
        GlobalSettings.Interchange.HidePlayerPanel = Not ShowPlayerPanelsMenuItem.Checked
        ' Settings are saved before the panel is shown or hidden, so the choice is stored even if
        ' redrawing fails.
        SaveModule.SaveSettings()

        If ShowPlayerPanelsMenuItem.Checked Then
            ShowPlayerPanel()
        Else
            HidePlayerPanel()
        End If

    End Sub

    Private Sub ShowFieldPositionsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowFieldPositionsMenuItem.Click

        ' Stored inverted as with the panels: a ticked item means the labels are not hidden. The
        ' setting is written and saved before DisplayPositionLabels redraws them.
        GlobalSettings.Interchange.HidePositionLabels = Not ShowFieldPositionsMenuItem.Checked
        SaveModule.SaveSettings()

        DisplayPositionLabels()

    End Sub

    ''' <summary>
    ''' This handler is attached to InverseFieldColoursMenuItem. Unlike the two items above, the
    ''' setting takes the tick directly, with no inversion.
    ''' </summary>
    Private Sub InvertFieldColoursMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InverseFieldColoursMenuItem.Click

        GlobalSettings.Interchange.InvertFieldColours = _
            InverseFieldColoursMenuItem.Checked
        SaveModule.SaveSettings()

        ' Every player of both teams is recoloured so the new setting reaches the whole field.
        ' Home and away use separate colour routines, each called with True.
        For Each Player As MatchPlayer In GlobalMatch.HomeTeam.Players

            SetHomePlayerColours(Player, True)

        Next

        For Each Player As MatchPlayer In GlobalMatch.AwayTeam.Players

            SetAwayPlayerColours(Player, True)

        Next

    End Sub

    ''' <summary>
    ''' This item opens the home match report only while RecordOppositionInterchange is False. When
    ''' it is True, the click does nothing here, and the Home and Away items further down are the
    ''' ones that open reports.
    ''' </summary>
    Private Sub MatchReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchReportMenuItem.Click

        Try

            If Not GlobalMatch.RecordOppositionInterchange Then
                ' TeamType is set before Show, so the form has its team when it is displayed.
                MatchReportForm.TeamType = "Home"
                MatchReportForm.Show()
            End If

        Catch ex As Exception

            ' The text is "Error: Unable to generate report." followed by a new line, the
            ' ReportViewerError resource, another new line, and the exception message. {0} is used
            ' twice for the two line breaks.
            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the home match report with no check on RecordOppositionInterchange.
    ''' </summary>
    Private Sub HomeMatchReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeMatchReportMenuItem.Click

        Try

            MatchReportForm.TeamType = "Home"
            MatchReportForm.Show()

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Same as the home item, but TeamType is "Away", so the report covers the away team.
    ''' </summary>
    Private Sub AwayMatchReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayMatchReportMenuItem.Click

        Try

            MatchReportForm.TeamType = "Away"
            MatchReportForm.Show()

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Follows the match report pattern: the position report for the home team opens only when
    ''' RecordOppositionInterchange is False.
    ''' </summary>
    Private Sub PositionMatchReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PositionMatchReportMenuItem.Click

        Try

            If Not GlobalMatch.RecordOppositionInterchange Then
                PositionReportForm.TeamType = "Home"
                PositionReportForm.Show()
            End If

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the home position report unconditionally.
    ''' </summary>
    Private Sub HomePositionReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePositionReportMenuItem.Click

        Try

            PositionReportForm.TeamType = "Home"
            PositionReportForm.Show()

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the position report for the away team; only TeamType differs from the home item.
    ''' </summary>
    Private Sub AwayPositionReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayPositionReportMenuItem.Click

        Try

            PositionReportForm.TeamType = "Away"
            PositionReportForm.Show()

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' The detailed match report follows the same rule: it opens for the home team only while
    ''' RecordOppositionInterchange is False.
    ''' </summary>
    Private Sub DetailedMatchReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailedMatchReportMenuItem.Click

        Try

            If Not GlobalMatch.RecordOppositionInterchange Then
                DetailedMatchReportForm.TeamType = "Home"
                DetailedMatchReportForm.Show()
            End If

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the home detailed report with no check on RecordOppositionInterchange.
    ''' </summary>
    Private Sub HomeDetailedMatchReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeDetailedMatchReportMenuItem.Click

        Try

            DetailedMatchReportForm.TeamType = "Home"
            DetailedMatchReportForm.Show()

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the detailed report with TeamType "Away". Errors are reported in the same format as
    ''' the other report items.
    ''' </summary>
    Private Sub AwayDetailedMatchReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayDetailedMatchReportMenuItem.Click

        Try

            DetailedMatchReportForm.TeamType = "Away"
            DetailedMatchReportForm.Show()

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' The projections report opens for "Home" only when RecordOppositionInterchange is False.
    ''' Otherwise the click has no effect.
    ''' </summary>
    Private Sub ProjectsReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectsReportMenuItem.Click

        Try

            If Not GlobalMatch.RecordOppositionInterchange Then
                ProjectionsReportForm.TeamType = "Home"
                ProjectionsReportForm.Show()
            End If

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the home projections report unconditionally.
    ''' </summary>
    Private Sub HomeProjectionsReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeProjectionsReportMenuItem.Click

        Try

            ProjectionsReportForm.TeamType = "Home"
            ProjectionsReportForm.Show()

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Away variant of the projections report: TeamType is set to "Away" before Show, and any
    ''' exception is reported in the shared error format.
    ''' </summary>
    Private Sub AwayProjectionsReportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwayProjectionsReportMenuItem.Click

        Try

            ProjectionsReportForm.TeamType = "Away"
            ProjectionsReportForm.Show()

        Catch ex As Exception

            MessageBox.Show(String.Format("Error: Unable to generate report." & _
                                     "{0}{1}{0}{2}", vbNewLine, My.Resources.ReportViewerError, ex.Message), My.Resources.MessageBoxCaption, _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region

End Class
End Namespace

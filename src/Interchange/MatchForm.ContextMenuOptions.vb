' Context-menu handlers act on one selected player, found by _selectedContextType ("Home" or
' "Away") and _selectedContextID, its index in that team's Players list; both must be set before
' any item is clicked. Most handlers run in the same order: validate or confirm with a message
' box, broadcast through SendNetworkMessage, update GlobalMatch, then refresh colours and re-sort
' the affected lists. Network payloads are a team digit (1 for Home, 2 for Away), the index as two
' digits and sometimes a trailing value. The three injury handlers share SetPlayerInjuryStatus,
' which also restarts the player's timeline while a match is in progress. Switching teams moves
' the player object between teams, renumbers MatchID, and tears down and rebuilds every player
' control.
Imports FTLibrary

Namespace Interchange
Partial Public Class MatchForm
    Inherits System.Windows.Forms.Form

#Region "HOME CONTEXT MENU OPTIONS"
    'Handles switching a player from one team to another
    Private Sub SwitchTeamsContextMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SwitchTeamsContextMenu.Click

        'Limit player numbers
        'The other team can only have 30 players
        If _selectedContextType = "Home" And GlobalMatch.AwayTeam.Players.Count = 30 Then
            ' Each team is capped at 30 players, so a Home player is refused when Away is full,
            ' and the reverse. And evaluates both operands, so the away count is read whichever
            ' type is selected.
            MessageBox.Show(String.Format("Maximum number of players (30) reached for [{0}].{1}[{2}] cannot be moved.", GlobalMatch.AwayTeam.Name, Chr(13) & Chr(10), GlobalMatch.HomeTeam.Players(_selectedContextID).ToString()), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf _selectedContextType = "Away" And GlobalMatch.HomeTeam.Players.Count = 30 Then
            MessageBox.Show(String.Format("Maximum number of players (30) reached for [{0}].{1}[{2}] cannot be moved.", GlobalMatch.HomeTeam.Name, Chr(13) & Chr(10), GlobalMatch.AwayTeam.Players(_selectedContextID).ToString()), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        'Don't allow a player to be added to another team if they are already playing for that team
        'People seem to occasionally choose the wrong player
        Dim loopPlayer As MatchPlayer
        ' Players are compared by ID, not by object, so a player already listed on the destination
        ' team under a separate entry is refused, and the loop stops at the first match.
        For Each loopPlayer In GlobalMatch.Team(If(_selectedContextType = "Home", "Away", "Home")).Players
            If loopPlayer.ID = GlobalMatch.Team(_selectedContextType).Players(_selectedContextID).ID Then
                MessageBox.Show(String.Format("[{0}] is already playing for the other team and cannot be moved.", GlobalMatch.Team(_selectedContextType).Players(_selectedContextID).ToString()), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
        Next

        ' Button2 (Cancel) is the default, so pressing Enter leaves both teams unchanged; only OK
        ' carries on.
        If MessageBox.Show(String.Format("Please confirm you want to switch [{0}] to the other team.", GlobalMatch.Team(_selectedContextType).Players(_selectedContextID).ToString()), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

            'Move the player
            Select Case _selectedContextType
                Case "Home"
                    ' The destination count before Add is the index the player will take, so it is
                    ' stored as MatchID first. For example, if Away has 22 players, the moved
                    ' player gets MatchID 22 and is read back below as AwayTeam.Players(22).
                    Dim playerID As Integer = GlobalMatch.AwayTeam.Players.Count
                    GlobalMatch.HomeTeam.Players.Item(_selectedContextID).MatchID = playerID
                    GlobalMatch.AwayTeam.Players.Add(GlobalMatch.HomeTeam.Players.Item(_selectedContextID))
                    ' RemoveAt shifts every later Home entry down by one, so the loop below
                    ' renumbers MatchID from 0 to keep it equal to each player's list index.
                    GlobalMatch.HomeTeam.Players.RemoveAt(_selectedContextID)

                    'Resequence player IDs
                    Dim i As Integer = 0
                    For Each loopPlayer In GlobalMatch.HomeTeam.Players
                        loopPlayer.MatchID = i
                        i += 1
                    Next

                    ' The moved player is always put on the bench of its new team, whatever status
                    ' it had before.
                    DoAwayPlayerToBench(GlobalMatch.AwayTeam.Players(playerID))
                Case "Away"
                    ' Same indexing as the Home case: the new MatchID is the Home count before
                    ' Add, and the Away list is then renumbered from 0.
                    Dim playerID As Integer = GlobalMatch.HomeTeam.Players.Count
                    GlobalMatch.AwayTeam.Players.Item(_selectedContextID).MatchID = playerID
                    GlobalMatch.HomeTeam.Players.Add(GlobalMatch.AwayTeam.Players.Item(_selectedContextID))
                    GlobalMatch.AwayTeam.Players.RemoveAt(_selectedContextID)

                    'Resequence player IDs
                    Dim i As Integer = 0
                    For Each loopPlayer In GlobalMatch.AwayTeam.Players
                        loopPlayer.MatchID = i
                        i += 1
                    Next

                    DoHomePlayerToBench(GlobalMatch.HomeTeam.Players(playerID))
            End Select

            'Delete the player form the list
            HomeTableLayoutPanel2.Controls.RemoveByKey("homePlayerLayoutPanel")
            ' Both teams' list panels are removed, because indexes on both sides may have changed,
            ' before the lists are recreated below.
            AwayTableLayoutPanel2.Controls.RemoveByKey("awayPlayerLayoutPanel")

            'Remove player from the field and reset
            For i = 0 To homeFieldPlayerButton.Count - 1
                ' A button not found on the field is taken to be on the home bench. Each slot is
                ' then set to Nothing, so no button from before the move is left in the array.
                If FieldFieldPanel.Controls.Contains(homeFieldPlayerButton(i)) Then
                    FieldFieldPanel.Controls.Remove(homeFieldPlayerButton(i))
                Else
                    FieldHomeBenchPanel.Controls.Remove(homeFieldPlayerButton(i))
                End If
                homeFieldPlayerButton(i) = Nothing
            Next
            ' The same teardown runs for the away buttons, using the away bench panel.
            For i = 0 To awayFieldPlayerButton.Count - 1
                If FieldFieldPanel.Controls.Contains(awayFieldPlayerButton(i)) Then
                    FieldFieldPanel.Controls.Remove(awayFieldPlayerButton(i))
                Else
                    FieldAwayBenchPanel.Controls.Remove(awayFieldPlayerButton(i))
                End If
                awayFieldPlayerButton(i) = Nothing
            Next

            'Reset the position menus
            HomePlayerMatchReportMenuItem.DropDownItems.Clear()
            ' Both position menus are emptied so items built from the old team lists are not kept.
            AwayPlayerMatchReportMenuItem.DropDownItems.Clear()

            'Recreate the player lists and sort
            CreateHomePlayers()
            ' Both teams are recreated before either is sorted, and the form is resized last.
            CreateAwayPlayers()

            SortHomeFieldBenchPlayers()
            SortAwayFieldBenchPlayers()

            ResizeForm()
        End If

    End Sub

    'Handles setting a player as a substitute
    Private Sub SubstituteContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SubstituteContextItem.Click

        'Always allow players to be moved off the field
        If SubstituteContextItem.Checked = False Then
            ' An item that reads unchecked at click time benches the player with no status check,
            ' so a field player or substitute can always be taken off.
            Select Case _selectedContextType
                Case "Home"
                    ' The trailing 0 marks a move to the bench. For example, home index 7 gives
                    ' "1070". The same message type with a trailing 1 marks a substitute below.
                    SendNetworkMessage(NetworkModule.NetworkMessage.MatchPlayerFieldToBench, "1" & Format$(_selectedContextID, "00") & "0")
                    DoHomePlayerToBench(GlobalMatch.HomeTeam.Players.Item(_selectedContextID))

                    SetHomePlayerColours(GlobalMatch.HomeTeam.Players.Item(_selectedContextID), True)

                    ' Home re-sorts both the field/bench order and the position list; the Away
                    ' case re-sorts only the field/bench order.
                    SortHomeFieldBenchPlayers()
                    SortHomePositionPlayers()
                Case "Away"
                    SendNetworkMessage(NetworkModule.NetworkMessage.MatchPlayerFieldToBench, "2" & Format$(_selectedContextID, "00") & "0")
                    DoAwayPlayerToBench(GlobalMatch.AwayTeam.Players.Item(_selectedContextID))

                    SetAwayPlayerColours(GlobalMatch.AwayTeam.Players.Item(_selectedContextID), True)

                    SortAwayFieldBenchPlayers()
            End Select
            ' Leaving here stops the substitute logic below from running on the same click.
            Exit Sub
        End If

        'Primary logic begins here
        'Only bench players can be put on the field as substitutes
        Select Case _selectedContextType
            Case "Home"
                ' Relies on MatchPlayerStatus ordering: every value above Field counts as
                ' benched. Reordering the enum changes who can become a substitute.
                If GlobalMatch.HomeTeam.Players.Item(_selectedContextID).Status > MatchPlayer.MatchPlayerStatus.Field Then
                    ' For example, home index 12 becomes "1121", with the trailing 1 meaning
                    ' substitute.
                    SendNetworkMessage(NetworkModule.NetworkMessage.MatchPlayerFieldToBench, "1" & Format$(_selectedContextID, "00") & "1")
                    DoHomePlayerToSubstitute(GlobalMatch.HomeTeam.Players.Item(_selectedContextID))

                    SetHomePlayerColours(GlobalMatch.HomeTeam.Players.Item(_selectedContextID), True)

                    SortHomeFieldBenchPlayers()
                    SortHomePositionPlayers()
                Else
                    ' A player whose status is not above Field keeps it. Only a warning is shown
                    ' and no message is sent.
                    MessageBox.Show(String.Format("You can only switch benched players into substitutes.{0}Please put [{1}] on the bench and try again.", Chr(13) & Chr(10), GlobalMatch.HomeTeam.Players(_selectedContextID).ToString()), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If
            Case "Away"
                If GlobalMatch.AwayTeam.Players.Item(_selectedContextID).Status > MatchPlayer.MatchPlayerStatus.Field Then
                    ' Same payload layout as the home case, led by team digit 2.
                    SendNetworkMessage(NetworkModule.NetworkMessage.MatchPlayerFieldToBench, "2" & Format$(_selectedContextID, "00") & "1")
                    DoAwayPlayerToSubstitute(GlobalMatch.AwayTeam.Players.Item(_selectedContextID))

                    SetAwayPlayerColours(GlobalMatch.AwayTeam.Players.Item(_selectedContextID), True)

                    SortAwayFieldBenchPlayers()
                Else
                    MessageBox.Show(String.Format("You can only switch benched players into substitutes.{0}Please put [{1}] on the bench and try again.", Chr(13) & Chr(10), GlobalMatch.AwayTeam.Players(_selectedContextID).ToString()), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If
        End Select

    End Sub

    'Handles manually flagging an alert on a player
    Private Sub ManualAlertContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ManualAlertContextItem.Click

        ' The message goes out before the local AlertStatus changes and ends in 1 when the item is
        ' checked. For example, flagging away index 3 gives "2031". Any type other than "Away" is
        ' sent as team 1.
        SendNetworkMessage(NetworkModule.NetworkMessage.ManualAlertPlayer, If(_selectedContextType = "Away", "2", "1") & Format$(_selectedContextID, "00") & If(ManualAlertContextItem.Checked = True, "1", "0"))

        Select Case _selectedContextType
            Case "Home"
                ' Checked maps to ManualAlert and unchecked to None, so clearing the flag also
                ' clears any other alert status the player held.
                GlobalMatch.HomeTeam.Players.Item(_selectedContextID).AlertStatus = If(ManualAlertContextItem.Checked = True, SystemAlert.ManualAlert, SystemAlert.None)

                SetHomePlayerColours(GlobalMatch.HomeTeam.Players.Item(_selectedContextID), True)
            Case "Away"
                GlobalMatch.AwayTeam.Players.Item(_selectedContextID).AlertStatus = If(ManualAlertContextItem.Checked = True, SystemAlert.ManualAlert, SystemAlert.None)

                SetAwayPlayerColours(GlobalMatch.AwayTeam.Players.Item(_selectedContextID), True)
        End Select

    End Sub

    'Handles disabling breach alerts for a specific player
    Private Sub DisableAlertsContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisableAlertsContextItem.Click

        ' Writing through GlobalMatch.Team covers both teams in one line. No network message is
        ' sent for this setting.
        GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).Settings.DisableAlerts = DisableAlertsContextItem.Checked

        'Remove the alert from the panel, but only if turning OFF
        If DisableAlertsContextItem.Checked = True Then
            ' When alerts are turned back on nothing is restored on the panel; the stored setting
            ' is the only change.
            Select Case _selectedContextType
                Case "Home"
                    RemoveHomePlayerAlert(GlobalMatch.HomeTeam.Players.Item(_selectedContextID))
                Case "Away"
                    RemoveAwayPlayerAlert(GlobalMatch.AwayTeam.Players.Item(_selectedContextID))
            End Select
        End If

    End Sub

    'Processes setting a players injury status
    'TeamType = Home/Away
    'PlayerID = Player record to use
    'Status = Status to set
    Private Sub SetPlayerInjuryStatus(ByVal teamType As String, ByVal playerID As Integer, ByVal injurystatus As Integer)
        ' The status is stored first. Then, only while InProgress is set (a paused match does not
        ' count here), the player's current timeline is closed with UpdatePlayerTimeline and
        ' StatusTime is reset to 0 before a new timeline opens.
        GlobalMatch.Team(teamType).Players.Item(playerID).InjuryStatus = injurystatus
        If GlobalMatch.InProgress Then
            PlayerMatchModule.UpdatePlayerTimeline(GlobalMatch.Team(teamType).Players.Item(playerID))
            GlobalMatch.Team(teamType).Players.Item(playerID).StatusTime = 0
            If injurystatus = MatchPlayerInjuryStatus.Unassigned Then
                ' With no injury, the new timeline's code is the player's Status plus 3; otherwise
                ' it is the injury status plus 5. For example, an injury status of 2 opens code 7.
                PlayerMatchModule.CreatePlayerTimeline(GlobalMatch.Team(teamType).Players.Item(playerID), GlobalMatch.Team(teamType).Players.Item(playerID).Status + 3)
            Else
                PlayerMatchModule.CreatePlayerTimeline(GlobalMatch.Team(teamType).Players.Item(playerID), injurystatus + 5)
            End If
        End If

        ' Colours and sort order are refreshed whether or not a timeline was written. Away gets no
        ' position re-sort here.
        Select Case teamType
            Case "Home"
                SetHomePlayerColours(GlobalMatch.HomeTeam.Players.Item(playerID), True)
                SortHomeFieldBenchPlayers()
                SortHomePositionPlayers()
            Case "Away"
                SetAwayPlayerColours(GlobalMatch.AwayTeam.Players.Item(playerID), True)
                SortAwayFieldBenchPlayers()
        End Select
    End Sub

    'Handles setting a players injury status to under assessment
    Private Sub AssessingContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AssessingContextItem.Click

        ' Unchecked means the assessing flag is being cleared, so the default Unassigned is kept.
        Dim newInjuryStatus As Integer = MatchPlayerInjuryStatus.Unassigned
        Dim oldInjuryStatus As Integer = GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).InjuryStatus

        If AssessingContextItem.Checked = True Then newInjuryStatus = MatchPlayerInjuryStatus.Assessing

        ' Called before SetPlayerInjuryStatus, so the undo record is given the player while its
        ' InjuryStatus still holds the old value.
        AddUndoInjury(_selectedContextType, GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID))

        'Game time timeline calculations
        'If a player goes from available (normal or assessing) to injury/iced or from injury/iced to available
        If ((newInjuryStatus >= MatchPlayerInjuryStatus.Injured And oldInjuryStatus <= MatchPlayerInjuryStatus.Assessing) Or (newInjuryStatus <= MatchPlayerInjuryStatus.Assessing And oldInjuryStatus >= MatchPlayerInjuryStatus.Injured)) And (GlobalMatch.InProgress Or GlobalMatch.IsPaused) Then
            ' An event is added only when the status crosses between the at-or-below-Assessing
            ' group and the at-or-above-Injured group, and only in a running or paused match. For
            ' example, clearing Injured back to Assessing adds one blank MatchTeamEvent to the
            ' current quarter.
            GlobalMatch.Team(_selectedContextType).Quarter(GlobalMatch.CurrentQuarter).Events.Add(New FTLibrary.MatchTeamEvent)
        End If

        ' The newInjuryStatus integer is appended as-is. For example, home index 5 set to Assessing gives
        ' "105" followed by that value.
        SendNetworkMessage(NetworkModule.NetworkMessage.MatchPlayerInjuryStatus, If(_selectedContextType = "Away", "2", "1") & Format$(_selectedContextID, "00") & newInjuryStatus)

        ' The local change is applied after the message is sent, using the same value.
        SetPlayerInjuryStatus(_selectedContextType, _selectedContextID, newInjuryStatus)

    End Sub

    'Handles setting a players injury status to injured
    Private Sub InjuredContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InjuredContextItem.Click

        If InjuredContextItem.Checked = True Then
            ' Cancelling either confirmation exits before the injury list, the undo record, the
            ' network or the player is touched.
            If MessageBox.Show(String.Format("This will flag [{0}] as injured.{1}Do you want to continue?", GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).ToString(), Chr(13) & Chr(10)), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Else
            If MessageBox.Show(String.Format("The injury flag will be removed from [{0}].{1}Do you want to continue?", GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).ToString(), Chr(13) & Chr(10)), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        Dim newInjuryStatus As Integer = MatchPlayerInjuryStatus.Unassigned
        Dim oldInjuryStatus As Integer = GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).InjuryStatus
        ' Only flagging creates an injury record; clearing the flag leaves earlier Injuries
        ' entries in place.
        If InjuredContextItem.Checked = True Then
            newInjuryStatus = MatchPlayerInjuryStatus.Injured

            Dim tmpMatchPlayerInjury As New MatchPlayerInjury
            ' The record holds GetMatchPlayerExtended's result for this player, plus the current
            ' quarter and clock time at the moment of flagging.
            tmpMatchPlayerInjury.Player = PlayerMatchModule.GetMatchPlayerExtended(GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID))
            tmpMatchPlayerInjury.Quarter = GlobalMatch.CurrentQuarter
            tmpMatchPlayerInjury.QuarterTime = GlobalMatch.CurrentTime
            GlobalMatch.Team(_selectedContextType).Injuries.Add(tmpMatchPlayerInjury)

            ' Count - 1 is the entry just added, so its Player is given the Injured status that
            ' SetPlayerInjuryStatus later gives the match player.
            GlobalMatch.Team(_selectedContextType).Injuries(GlobalMatch.Team(_selectedContextType).Injuries.Count - 1).Player.InjuryStatus = newInjuryStatus
        End If

        ' The undo call comes after the injury record is added but still before the match player's
        ' status changes.
        AddUndoInjury(_selectedContextType, GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID))

        'Game time timeline calculations
        'If a player goes from available (normal or assessing) to injury/iced or from injury/iced to available
        If ((newInjuryStatus >= MatchPlayerInjuryStatus.Injured And oldInjuryStatus <= MatchPlayerInjuryStatus.Assessing) Or (newInjuryStatus <= MatchPlayerInjuryStatus.Assessing And oldInjuryStatus >= MatchPlayerInjuryStatus.Injured)) And (GlobalMatch.InProgress Or GlobalMatch.IsPaused) Then
            ' For example, going from Assessing to Injured during a paused match adds one blank
            ' MatchTeamEvent to the current quarter.
            GlobalMatch.Team(_selectedContextType).Quarter(GlobalMatch.CurrentQuarter).Events.Add(New FTLibrary.MatchTeamEvent)
        End If

        ' Same layout as the Assessing handler, ending with the integer value of Injured or
        ' Unassigned.
        SendNetworkMessage(NetworkModule.NetworkMessage.MatchPlayerInjuryStatus, If(_selectedContextType = "Away", "2", "1") & Format$(_selectedContextID, "00") & newInjuryStatus)

        SetPlayerInjuryStatus(_selectedContextType, _selectedContextID, newInjuryStatus)

    End Sub

    'Handles setting a players injury status to iced up
    Private Sub IcedUpContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IcedUpContextItem.Click

        ' Works like the injured handler, with the Iced status and its own confirmation text.
        If IcedUpContextItem.Checked = True Then
            If MessageBox.Show(String.Format("This will flag [{0}] as iced/limit reached.{1}Do you want to continue?", GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).ToString(), Chr(13) & Chr(10)), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Else
            If MessageBox.Show(String.Format("The iced/limit reached flag will be removed from [{0}].{1}Do you want to continue?", GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).ToString(), Chr(13) & Chr(10)), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        Dim newInjuryStatus As Integer = MatchPlayerInjuryStatus.Unassigned
        Dim oldInjuryStatus As Integer = GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).InjuryStatus
        If IcedUpContextItem.Checked = True Then
            newInjuryStatus = MatchPlayerInjuryStatus.Iced

            Dim tmpMatchPlayerInjury As New MatchPlayerInjury
            tmpMatchPlayerInjury.Player = PlayerMatchModule.GetMatchPlayerExtended(GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID))
            tmpMatchPlayerInjury.Quarter = GlobalMatch.CurrentQuarter
            tmpMatchPlayerInjury.QuarterTime = GlobalMatch.CurrentTime
            GlobalMatch.Team(_selectedContextType).Injuries.Add(tmpMatchPlayerInjury)

            ' As with Injured, the new entry is last in Injuries and gets the Iced status on its
            ' Player.
            GlobalMatch.Team(_selectedContextType).Injuries(GlobalMatch.Team(_selectedContextType).Injuries.Count - 1).Player.InjuryStatus = newInjuryStatus
        End If

        AddUndoInjury(_selectedContextType, GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID))

        'Game time timeline calculations
        'If a player goes from available (normal or assessing) to injury/iced or from injury/iced to available
        If ((newInjuryStatus >= MatchPlayerInjuryStatus.Injured And oldInjuryStatus <= MatchPlayerInjuryStatus.Assessing) Or (newInjuryStatus <= MatchPlayerInjuryStatus.Assessing And oldInjuryStatus >= MatchPlayerInjuryStatus.Injured)) And (GlobalMatch.InProgress Or GlobalMatch.IsPaused) Then
            ' The same boundary test as above decides whether setting or clearing Iced adds an
            ' event.
            GlobalMatch.Team(_selectedContextType).Quarter(GlobalMatch.CurrentQuarter).Events.Add(New FTLibrary.MatchTeamEvent)
        End If

        SendNetworkMessage(NetworkModule.NetworkMessage.MatchPlayerInjuryStatus, If(_selectedContextType = "Away", "2", "1") & Format$(_selectedContextID, "00") & newInjuryStatus)

        SetPlayerInjuryStatus(_selectedContextType, _selectedContextID, newInjuryStatus)

    End Sub

    'Handles setting a players position to back
    Private Sub PositionBackContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PositionBackContextItem.Click
        ' The message type alone carries the position, so the payload is just the team digit and
        ' index, for example "207" for away index 7.
        SendNetworkMessage(NetworkModule.NetworkMessage.ChangePlayerPositionToBack, If(_selectedContextType = "Away", "2", "1") & Format$(_selectedContextID, "00"))

        ' Position is stored as plain text. The other two handlers store "Forward" and "Midfield".
        GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).Settings.Position = "Back"

        ' The home position list is re-sorted whichever team the player belongs to.
        SortHomePositionPlayers()
    End Sub

    'Handles setting a players position to forward
    Private Sub PositionForwardContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PositionForwardContextItem.Click
        ' Same payload layout as the Back handler, under the forward message type.
        SendNetworkMessage(NetworkModule.NetworkMessage.ChangePlayerPositionToForward, If(_selectedContextType = "Away", "2", "1") & Format$(_selectedContextID, "00"))

        GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).Settings.Position = "Forward"

        SortHomePositionPlayers()
    End Sub

    'Handles setting a players position to midfield
    Private Sub PositionMidfieldContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PositionMidfieldContextItem.Click
        ' Same payload layout as the Back handler, under the midfield message type.
        SendNetworkMessage(NetworkModule.NetworkMessage.ChangePlayerPositionToMidfield, If(_selectedContextType = "Away", "2", "1") & Format$(_selectedContextID, "00"))

        GlobalMatch.Team(_selectedContextType).Players.Item(_selectedContextID).Settings.Position = "Midfield"

        SortHomePositionPlayers()
    End Sub

    'Handles setting a players colour rotation
    Private Sub RotationContextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RotationNoneContextItem.Click, _
                                                                                                RotationBlueContextItem.Click, _
                                                                                                RotationGreenContextItem.Click, _
                                                                                                RotationOrangeContextItem.Click, _
                                                                                                RotationPinkContextItem.Click, _
                                                                                                RotationPurpleContextItem.Click, _
                                                                                                RotationRedContextItem.Click, _
                                                                                                RotationYellowContextItem.Click

        Dim colour As Color
        Dim colourSetting As Integer
        ' Items with empty Text are ignored entirely: no message is sent and no colour is set.
        If CType(sender, ToolStripMenuItem).Text <> String.Empty Then
            ' The Tag holds a colour name. "None" becomes Transparent; any other tag goes through
            ' Color.FromName.
            colour = If(CType(sender, ToolStripMenuItem).Tag = "None", Color.Transparent, Color.FromName(CType(sender, ToolStripMenuItem).Tag))
            ' Known colours compare equal by name, so the tag must name one of these eight
            ' exactly. Any other colour leaves colourSetting at its default 0, the same code as
            ' None.
            Select Case colour
                Case Color.Transparent : colourSetting = 0
                Case Color.Blue : colourSetting = 1
                Case Color.LawnGreen : colourSetting = 2
                Case Color.Orange : colourSetting = 3
                Case Color.DeepPink : colourSetting = 4
                Case Color.Purple : colourSetting = 5
                Case Color.Red : colourSetting = 6
                Case Color.Yellow : colourSetting = 7
            End Select

            ' The code is appended as a single digit. For example, Purple on home index 4 sends
            ' "1045".
            SendNetworkMessage(NetworkModule.NetworkMessage.SetPlayerRotation, If(_selectedContextType = "Away", "2", "1") & Format$(_selectedContextID, "00") & colourSetting)
            ' The Color itself, not the numeric code, is passed on for the local change.
            SetPlayerRotationColour(_selectedContextType, _selectedContextID, colour)
            ' The home rotation list is re-sorted only when opposition interchange is not being
            ' recorded.
            If GlobalMatch.RecordOppositionInterchange = False Then SortHomeRotationListView()
        End If

    End Sub


#End Region

End Class
End Namespace

' Brings saved settings and match data up to the current layout, one numbered step at a time,
' using an integer upgrade version stored on each object. SettingsFile and MatchFile note the
' stored version, run each step whose version has not been reached, and save only if a step raised
' the version. The match step moves player field positions, folds Ruck and Wing into Midfield, and
' rebuilds each quarter's event segments, split at injury times, with rotation rates and a
' rotation speed.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports FTLibrary

Namespace Upgrade
Module UpgradeModule

#Region "Variables"

    Public Property SettingsVersion As Integer = 1
    Public Property MatchVersion As Integer = 1

#End Region

    Public Sub SettingsFile()

        ' The version is captured before any step runs, so the comparison below detects whether a
        ' step ran. Each step adds one, so version 0 becomes 1.
        Dim settingsFileVersion As Integer = GlobalSettings.UpgradeVersion

        If settingsFileVersion < 1 Then SettingsFile_1()

        If GlobalSettings.UpgradeVersion > settingsFileVersion Then SaveModule.SaveSettings()

    End Sub

    ''' <summary>
    ''' Step from settings version 0 to 1: turns on player display for both sides.
    ''' </summary>
    Public Sub SettingsFile_1()

        GlobalSettings.FootyStat.HomeSettings.ShowPlayers = True
        GlobalSettings.FootyStat.AwaySettings.ShowPlayers = True

        GlobalSettings.UpgradeVersion += 1

    End Sub

    Public Sub MatchFile(ByRef matchItem As Match, filePath As String)

        ' Same pattern as SettingsFile, but the match is written back to filePath instead of being
        ' saved through SaveModule.
        Dim matchFileVersion As Integer = matchItem.UpgradeVersion

        If matchFileVersion < 1 Then MatchFile_1(matchItem)

        If matchItem.UpgradeVersion > matchFileVersion Then

            ' The match is serialized in memory first and the match file is overwritten only on success.
            Dim buffer As New System.IO.MemoryStream()

            Try

                Dim formatter As New BinaryFormatter

                formatter.Serialize(buffer, matchItem)

                ' The file is written only after Serialize completes, so a serialization failure
                ' leaves the existing file as it was. Exceptions are swallowed, and the caller
                ' keeps the upgraded match in memory.
                System.IO.File.WriteAllBytes(filePath, buffer.ToArray())

            Catch ex As Exception

                ' Error

            End Try

            ' Placed after the Try block so the buffer is closed whether or not the write
            ' succeeded.
            buffer.Close()

        End If

    End Sub

    ''' <summary>
    ''' Step from match version 0 to 1. Both teams' positions are shifted, but Away team data is
    ''' reworked only when opposition interchange was recorded.
    ''' </summary>
    Private Sub MatchFile_1(ByRef matchItem As Match)

        If matchItem.SoftwareVersion Is Nothing Then matchItem.SoftwareVersion = "1.7.1.0"
        matchItem.FieldPanelSize = New System.Drawing.Size(670, 649)

        For Each player As MatchPlayer In matchItem.HomeTeam.Players
            ' Moves each player 165 pixels left to fit the fixed panel size set above, e.g. X 400
            ' becomes 235.
            player.FieldLocation = New Point(player.FieldLocation.X - 165, player.FieldLocation.Y)
        Next

        For Each player As MatchPlayer In matchItem.AwayTeam.Players
            player.FieldLocation = New Point(player.FieldLocation.X - 165, player.FieldLocation.Y)
        Next

        MatchFileTeam_1(matchItem, "Home")

        If matchItem.RecordOppositionInterchange Then MatchFileTeam_1(matchItem, "Away")

        matchItem.UpgradeVersion += 1

    End Sub

    Private Sub MatchFileTeam_1(ByRef matchItem As Match, team As String)

        ' This local bench count is reduced at injuries later on. The team's stored
        ' TotalBenchCount is still used unchanged when the rotation speed is computed.
        Dim totalBenchCount As Integer = matchItem.Team(team).TotalBenchCount

        For Each injury As MatchPlayerInjury In matchItem.Team(team).Injuries
            If injury.Player.InjuryStatus = MatchPlayerInjuryStatus.Unassigned Then injury.Player.InjuryStatus = MatchPlayerInjuryStatus.Injured
        Next

        For Each player As MatchPlayer In matchItem.Team(team).Players

            If player.Settings.Position = "Wing" Or player.Settings.Position = "Ruck" Then player.Settings.Position = "Midfield"

            ' Ruck and Wing time and rotations are added to Midfield and then zeroed, so each
            ' quarter's totals are preserved.
            For q As Integer = 1 To 4
                player.Quarter(q).PositionMidfield.Time += player.Quarter(q).PositionRuck.Time
                player.Quarter(q).PositionMidfield.Time += player.Quarter(q).PositionWing.Time
                player.Quarter(q).PositionMidfield.Rotations += player.Quarter(q).PositionRuck.Rotations
                player.Quarter(q).PositionMidfield.Rotations += player.Quarter(q).PositionWing.Rotations
                player.Quarter(q).PositionRuck.Time = 0
                player.Quarter(q).PositionWing.Time = 0
                player.Quarter(q).PositionRuck.Rotations = 0
                player.Quarter(q).PositionWing.Rotations = 0
            Next

        Next

        For q As Integer = 1 To 4

            ' Only quarters that were played and have no events yet are rebuilt.
            If matchItem.Quarter(q).Time > 0 And matchItem.Team(team).Quarter(q).Events Is Nothing Then

                matchItem.Team(team).Quarter(q).Events = New List(Of MatchTeamEvent)

                Dim previousInjuryTime As Integer = 0

                For Each injury As MatchPlayerInjury In matchItem.Team(team).Injuries
                    If injury.Quarter = q Then
                        ' Segments are the gaps between injury times in this quarter, e.g.
                        ' injuries at 300 and 700 give segments of 300 and 400. An injury at or
                        ' before the previous one adds no segment.
                        Dim eventTime As Integer = injury.QuarterTime - previousInjuryTime
                        If eventTime > 0 Then
                            previousInjuryTime = injury.QuarterTime
                            matchItem.Team(team).Quarter(q).Events.Add(New MatchTeamEvent With {.Time = eventTime})
                        End If
                    End If
                Next

                ' The closing segment covers the rest of the quarter, e.g. 1200 minus 700 gives
                ' 500. With no injuries, one segment spans the whole quarter.
                If previousInjuryTime = 0 Then
                    matchItem.Team(team).Quarter(q).Events.Add(New MatchTeamEvent With {.Time = matchItem.Quarter(q).Time})
                ElseIf matchItem.Quarter(q).Time > previousInjuryTime Then
                    matchItem.Team(team).Quarter(q).Events.Add(New MatchTeamEvent With {.Time = matchItem.Quarter(q).Time - previousInjuryTime})
                End If

                If matchItem.Team(team).Quarter(q).Events.Count = 1 Then
                    matchItem.Team(team).Quarter(q).Events.Last.Rotations = matchItem.Team(team).Quarter(q).Rotations
                    Dim rateValue As Decimal = 0
                    ' The rate is rotations per minute per bench player, e.g. 12 rotations over
                    ' 1200 seconds with 4 on the bench gives 12 / 20 / 4 = 0.15.
                    If totalBenchCount > 0 Then rateValue = ((matchItem.Team(team).Quarter(q).Events.Last.Rotations / (matchItem.Team(team).Quarter(q).Events.Last.Time / 60)) / totalBenchCount)
                    matchItem.Team(team).Quarter(q).Events.Last.Rate = rateValue
                Else
                    Dim tempTime As Integer = 0 : Dim previousTempTime As Integer = 0
                    For Each timelineEvent As MatchTeamEvent In matchItem.Team(team).Quarter(q).Events

                        tempTime += timelineEvent.Time
                        For Each timeline In matchItem.Team(team).Quarter(q).Timeline
                            ' Counts ReplaceOut entries whose time falls after the previous
                            ' segment end and up to and including this segment end.
                            If timeline.Type = MatchTeamTimeline.TimelineTypes.ReplaceOut And timeline.QuarterTime <= tempTime And timeline.QuarterTime > previousTempTime Then
                                timelineEvent.Rotations += 1
                            End If
                        Next

                        Dim rateValue As Decimal = 0
                        If totalBenchCount > 0 Then rateValue = ((timelineEvent.Rotations / (timelineEvent.Time / 60)) / totalBenchCount)
                        timelineEvent.Rate = rateValue

                        ' When an injury ends this segment, the following segments are rated with
                        ' one fewer bench player.
                        For Each injury As MatchPlayerInjury In matchItem.Team(team).Injuries
                            If injury.Quarter = q And injury.QuarterTime = tempTime Then
                                totalBenchCount -= 1
                                Exit For
                            End If
                        Next

                        previousTempTime = tempTime

                    Next
                End If

                Dim rotationSpeed As Decimal = 0
                For Each quarterEvent As MatchTeamEvent In matchItem.Team(team).Quarter(q).Events
                    Dim eventRate As Decimal = quarterEvent.Rate
                    ' Weights each segment's rate by its share of the quarter, e.g. 700 and 500 of
                    ' 1200 seconds.
                    eventRate = quarterEvent.Rate * (quarterEvent.Time / matchItem.Quarter(q).Time)
                    rotationSpeed += eventRate
                Next

                ' The weighted rate is scaled by 60, by the bench count and then by QuarterLength
                ' / 60, rounding to one decimal at each step. For example, 0.15 × 60 × 4 = 36, and
                ' a QuarterLength of 1200 gives 36 × 20 = 720.
                Dim eventRotationSpeed As Decimal = Math.Round(rotationSpeed * 60 * matchItem.Team(team).TotalBenchCount, 1)
                eventRotationSpeed *= (GlobalSettings.QuarterLength / 60)
                matchItem.Team(team).Quarter(q).RotationSpeed = Math.Round(eventRotationSpeed, 1)

            End If

        Next

    End Sub

End Module
End Namespace

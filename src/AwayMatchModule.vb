Imports FTLibrary

Module AwayMatchModule

  ''' <summary>
  ''' Maps a match slot to its screen position. Slots 0 to 18 have fixed points, and any higher slot
  ''' is placed relative to an earlier player. Slots 0 to 17 mirror the home ones end to end, so the
  ''' away backs start at the bottom (the away back zone) and no away button covers a home one.
  ''' </summary>
  Public Function GetAwayStartingFieldLocation(ByVal matchID As Integer) As Point
    Select Case matchID
      'Bench
      Case 0
        Return New Point(414, 512)
      Case 1
        Return New Point(259, 512)
      Case 2
        Return New Point(104, 512)

      Case 3
        Return New Point(414, 424)
      Case 4
        Return New Point(259, 424)
      Case 5
        Return New Point(104, 424)

      Case 6
        Return New Point(502, 284)
      Case 7
        Return New Point(12, 284)

      'Interchange
      Case 8
        Return New Point(180, 370)
      Case 9
        Return New Point(180, 328)
      Case 10
        Return New Point(180, 284)
      Case 11
        Return New Point(180, 242)

      'Field - Backs
      Case 12
        Return New Point(414, 144)
      Case 13
        Return New Point(259, 144)
      Case 14
        Return New Point(104, 144)
        'Field - Mids
      Case 15
        Return New Point(414, 56)
      Case 16
        Return New Point(259, 56)
      Case 17
        Return New Point(104, 56)

      Case 18 'Coach
        Return New Point(4, 3)

      Case Else
        ' Stacks 44 pixels below the current location of Players(matchID - 1), at x = 4. For
        ' example, Y 100 gives (4, 144). That player must already be placed.
        Return New Point(4, GlobalMatch.AwayTeam.Players(matchID - 1).FieldLocation.Y + 44)

    End Select
  End Function

  Public Sub CreateAwayTimeline(ByVal AwayPlayer As MatchPlayer, ByVal timelineType As Integer)
    CreateTeamTimeline(GlobalMatch.AwayTeam, AwayPlayer, timelineType)
  End Sub
  Public Sub UpdateAwayTimeline(ByVal AwayPlayer As MatchPlayer)
    UpdateTeamTimeline(GlobalMatch.AwayTeam, AwayPlayer)
  End Sub
  Public Sub SetAwayProjectedRotations()
    SetTeamProjectedRotations(GlobalMatch.AwayTeam)
  End Sub
  Public Function CalcAwayProjectedRotations() As Integer
    Return CalcTeamProjectedRotations(GlobalMatch.AwayTeam)
  End Function

  ''' <summary>
  ''' Stamps the event with both the quarter clock and the match clock, and files it under the
  ''' current quarter.
  ''' </summary>
  Public Sub CreateTeamTimeline(ByVal team As MatchTeam, ByVal player As MatchPlayer, ByVal timelineType As Integer)
    Dim timeLine As New MatchTeamTimeline With {.Player = GetMatchPlayerExtended(player), .QuarterTime = GlobalMatch.CurrentTime(), .MatchTime = GlobalMatch.MatchTime(), .Type = timelineType}
    team.Quarter(GlobalMatch.CurrentQuarter).Timeline.Add(timeLine)
  End Sub
  Public Sub UpdateTeamTimeline(ByVal team As MatchTeam, ByVal player As MatchPlayer)
    For count = team.Quarter(GlobalMatch.CurrentQuarter).Timeline.Count - 1 To 0 Step -1   'Start from the bottom of the timeline.  If a substitution occurs, the last event for that player is the important one.
      ' Only entries whose Type is below SubRecall take a length. If no entry matches, nothing
      ' changes.
      If team.Quarter(GlobalMatch.CurrentQuarter).Timeline(count).Player.MatchID = player.MatchID And team.Quarter(GlobalMatch.CurrentQuarter).Timeline(count).Type < MatchTeamTimeline.TimelineTypes.SubRecall Then
        team.Quarter(GlobalMatch.CurrentQuarter).Timeline(count).Length = player.StatusTime
        Exit For
      End If
    Next
  End Sub

  ''' <summary>
  ''' Averages each quarter's rotations over the team's other saved matches from the same year and
  ''' league, skipping the current match date. Files that fail to load are skipped without notice.
  ''' </summary>
  Public Sub SetTeamProjectedRotations(ByVal team As MatchTeam)
    Try
      Dim avg(3) As Integer
      Dim totalrotations(3) As Integer
      Dim matchesFound As Integer

      Dim matchFiles As New System.IO.DirectoryInfo(IO.Path.Combine(GlobalSettings.MatchFileDirectory, GlobalMatch.Year)) 'Process files in the directory specified
      For Each file As System.IO.FileInfo In matchFiles.GetFiles("*" & My.Resources.MatchFileExtension)
        Try
          Dim matchFile As Match = LoadMatch(file.FullName)
          If matchFile.Year = GlobalMatch.Year And matchFile.League = GlobalMatch.League And (matchFile.HomeTeam.Name = team.Name Or matchFile.AwayTeam.Name = team.Name) And matchFile.MatchDate <> GlobalMatch.MatchDate Then
            If matchFile.AwayTeam.Name = team.Name And matchFile.AwayTeam.MatchRotations > 0 Then
              For count = 1 To 4
                totalrotations(count - 1) += matchFile.AwayTeam.Quarter(count).Rotations
              Next
            ElseIf matchFile.HomeTeam.Name = team.Name And matchFile.HomeTeam.MatchRotations > 0 Then
              For count = 1 To 4
                totalrotations(count - 1) += matchFile.HomeTeam.Quarter(count).Rotations
              Next
            Else
              Continue For
            End If
            ' Only matches that added rotations are counted, so this is the divisor for the
            ' averages.
            matchesFound += 1

            For count = 1 To 4
              avg(count - 1) += matchFile.Quarter(count).Time
            Next
          End If
        Catch ex As Exception
          'Do Nothing
        End Try
      Next

      ' By default each quarter keeps its actual count, so finished quarters are never
      ' overwritten.
      For count = 1 To 4
        team.Quarter(count).ProjectedRotations = team.Quarter(count).Rotations
      Next

      If matchesFound > 0 Then
        For count = 1 To 4
          If count > GlobalMatch.CurrentQuarter Or (count = GlobalMatch.CurrentQuarter And GlobalMatch.InProgress = True) Then
            ' Math.Round rounds to even on a tie. For example, 14 / 3 = 4.67 gives 5, but 5 / 2 =
            ' 2.5 gives 2.
            team.Quarter(count).ProjectedRotations = Math.Round(totalrotations(count - 1) / matchesFound)
          End If
        Next
      End If

    Catch ex As Exception
      LogMessage(262, ex.Message)
    End Try
  End Sub
  ''' <summary>
  ''' Actual rotations plus the current rate times the minutes left. For example, 6 rotations at 600
  ''' s in a 20-minute quarter gives a rate of 0.60 × 10 = 6, so 12.
  ''' </summary>
  Public Function CalcTeamProjectedRotations(ByVal team As MatchTeam) As Integer
    If GlobalMatch.CurrentTime > GlobalSettings.QuarterLength * 60 Then 'End of quarter takes max time for Quarter length
      Return team.Quarter(GlobalMatch.CurrentQuarter).Rotations
    ElseIf team.Quarter(GlobalMatch.CurrentQuarter).Rotations = 0 Then
      Return team.Quarter(GlobalMatch.CurrentQuarter).ProjectedRotations
    Else
      Dim quarterLeft As Integer = (GlobalSettings.QuarterLength * 60) - GlobalMatch.CurrentTime
      ' The rate comes back as an N2 string and is parsed again under the current culture.
      Dim projectedRotations As Integer = Math.Round(CType(CalcRotationsRate(GlobalMatch.CurrentTime, team.Quarter(GlobalMatch.CurrentQuarter).Rotations, False), Double) * (quarterLeft / 60))

      Return team.Quarter(GlobalMatch.CurrentQuarter).Rotations + projectedRotations
    End If
  End Function
End Module

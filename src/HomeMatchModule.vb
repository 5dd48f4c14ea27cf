' Gives each home player's match ID a fixed point on the match screen, and hands home-team
' timeline and projected-rotation work to the shared team routines with GlobalMatch.HomeTeam. IDs
' 0 to 17 and the coach's 18 have set points. Higher IDs are placed relative to an earlier player,
' so those players need locations first.
Imports FTLibrary

Module HomeMatchModule

  Public Function GetHomeStartingFieldLocation(ByVal matchID As Integer) As Point
    Select Case matchID
      'Bench
      Case 0
        Return New Point(107, 100)
      Case 1
        Return New Point(262, 100)
      Case 2
        Return New Point(417, 100)

      Case 3
        Return New Point(107, 188)
      Case 4
        Return New Point(262, 188)
      Case 5
        Return New Point(417, 188)

      Case 6
        Return New Point(19, 328)
      Case 7
        Return New Point(509, 328)

      'Interchange
      Case 8
        Return New Point(341, 242)
      Case 9
        Return New Point(341, 284)
      Case 10
        Return New Point(341, 328)
      Case 11
        Return New Point(341, 370)

      'Field - Backs
      Case 12
        Return New Point(107, 468)
      Case 13
        Return New Point(262, 468)
      Case 14
        Return New Point(417, 468)
        'Field - Mids
      Case 15
        Return New Point(107, 556)
      Case 16
        Return New Point(262, 556)
      Case 17
        Return New Point(417, 556)

      Case 18 'Coach
        Return New Point(4, 3)

      Case Else
        ' IDs above 18 stack in a column at x 4, each 44 pixels below Players(matchID - 1), whose
        ' FieldLocation must already be set. For example, if Players(18) sits at (4, 3), ID 19
        ' gets (4, 47).
        Return New Point(4, GlobalMatch.HomeTeam.Players(matchID - 1).FieldLocation.Y + 44)

    End Select
  End Function

  Public Sub CreateHomeTimeline(ByVal HomePlayer As MatchPlayer, ByVal timelineType As Integer)
    CreateTeamTimeline(GlobalMatch.HomeTeam, HomePlayer, timelineType)
  End Sub
  Public Sub UpdateHomeTimeline(ByVal HomePlayer As MatchPlayer)
    UpdateTeamTimeline(GlobalMatch.HomeTeam, HomePlayer)
  End Sub
  Public Sub SetHomeProjectedRotations()
    SetTeamProjectedRotations(GlobalMatch.HomeTeam)
  End Sub
  Public Function CalcHomeProjectedRotations() As Integer
    Return CalcTeamProjectedRotations(GlobalMatch.HomeTeam)
  End Function
End Module

Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' One line of a quarter's rotations: the player who came off and the player who went on,
    ''' each with the rotation colour, at the quarter time of the change. Either side may be
    ''' Nothing when a quarter has more changes one way than the other.
    ''' </summary>
    <Serializable>
    Public MustInherit Class RotationsReport

        Public Property Time As String
        Public Property OffName As String
        Public Property OffColour As String
        Public Property OnName As String
        Public Property OnColour As String

        Protected Sub New(ByVal playerOff As MatchTeamTimeline, ByVal playerOn As MatchTeamTimeline, ByVal match As Match, ByVal teamType As String)
            If playerOff IsNot Nothing Then
                Time = Minutes(playerOff.QuarterTime)
                OffName = PlayerName(match.Team(teamType).Players(playerOff.Player.MatchID))
                OffColour = ColourName(playerOff.Player.RotationColour)
            End If
            If playerOn IsNot Nothing Then
                If playerOff Is Nothing Then Time = Minutes(playerOn.QuarterTime)
                OnName = PlayerName(match.Team(teamType).Players(playerOn.Player.MatchID))
                OnColour = ColourName(playerOn.Player.RotationColour)
            End If
        End Sub

    End Class

End Namespace

Imports FTLibrary

Namespace FTReports

    ''' <summary>The team's rotation totals for the match.</summary>
    <Serializable>
    Public Class RotationsHeader

        Public Property Team As String
        Public Property MatchTime As String
        Public Property Rotations As Integer
        ''' <summary>Rotations a minute of match time, e.g. "0.50".</summary>
        Public Property Rate As String
        Public Property Speed As Decimal

        ''' <summary>
        ''' teamType selects the team in match.Team for the name, rotation total and speed, while
        ''' the match time is the match's own.
        ''' </summary>
        Public Sub New(ByVal match As Match, ByVal teamType As String)
            Team = match.Team(teamType).Name
            MatchTime = Minutes(match.MatchTime)
            Rotations = match.Team(teamType).MatchRotations
            ' Reads the Rotations set just above, so the order matters: 40 rotations over 4800
            ' seconds gives 40 / 80 minutes = "0.50"; zero time or rotations gives "0.00".
            Rate = RotationsRate(match.MatchTime, Rotations)
            Speed = match.Team(teamType).MatchRotationSpeed
        End Sub

    End Class

End Namespace

Namespace FTLibrary

    ''' <summary>
    ''' One side of a match (Match.HomeTeam, Match.AwayTeam, Match.Team("Home"/"Away")): the team's
    ''' name and logo, the players picked, each quarter (Quarter(1) to Quarter(4); Quarter(0) is
    ''' before the first quarter), the injuries and the Interchange selection state.
    ''' </summary>
    <Serializable>
    Public Class MatchTeam
        Inherits Team

        Public Shadows Property Players As New List(Of MatchPlayer)
        Public Property Quarter As MatchTeamQuarter() = {New MatchTeamQuarter, New MatchTeamQuarter, New MatchTeamQuarter, New MatchTeamQuarter, New MatchTeamQuarter}
        Public Property Injuries As New List(Of MatchPlayerInjury)

        ''' <summary>MatchID of the player selected for a switch, -1 when none.</summary>
        Public Property FieldSwitchID As Integer = -1
        Public Property SubstituteSwitchID As Integer = -1
        Public Property FieldSwitchList As New List(Of Integer)
        Public Property BenchSwitchList As New List(Of Integer)

        Public ReadOnly Property MonitorCount As Integer
            Get
                Return Players.Where(Function(p) p.IsMonitored).Count
            End Get
        End Property

        ''' <summary>Players on the interchange bench (not on the field, not substitutes).</summary>
        Public ReadOnly Property TotalBenchCount As Integer
            Get
                Return Players.Where(Function(p) p.Status = MatchPlayer.MatchPlayerStatus.Bench).Count
            End Get
        End Property

        ''' <summary>
        ''' The bench less one for each injured or iced player (Injured and up, the change that starts
        ''' a new team event), as the rotations are shared by fewer players; at least 1.
        ''' </summary>
        Public ReadOnly Property ActiveBenchCount As Integer
            Get
                Return Math.Max(1, TotalBenchCount - Players.Where(Function(p) p.InjuryStatus >= MatchPlayerInjuryStatus.Injured).Count)
            End Get
        End Property

        Public ReadOnly Property MatchRotations As Integer
            Get
                Return Quarter.Sum(Function(q) q.Rotations)
            End Get
        End Property

        ''' <summary>The rotations of the quarters before currentQuarter plus the projection of the others.</summary>
        Public ReadOnly Property MatchProjectedRotations(ByVal currentQuarter As Integer) As Integer
            Get
                Dim total As Integer = 0
                For q As Integer = 1 To Quarter.Length - 1
                    total += If(q < currentQuarter, Quarter(q).Rotations, Quarter(q).ProjectedRotations)
                Next
                Return total
            End Get
        End Property

        ''' <summary>The average rotation speed of the quarters played, to one decimal.</summary>
        Public ReadOnly Property MatchRotationSpeed As Decimal
            Get
                Dim played As List(Of MatchTeamQuarter) = Quarter.Skip(1).Where(Function(q) q.IsPlayed).ToList
                If played.Count = 0 Then Return 0
                Return Math.Round(played.Sum(Function(q) q.RotationSpeed) / played.Count, 1)
            End Get
        End Property

        Public ReadOnly Property MatchScore As Integer
            Get
                Return Quarter.Sum(Function(q) q.Score)
            End Get
        End Property

    End Class

End Namespace

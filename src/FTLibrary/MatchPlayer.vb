Namespace FTLibrary

    ''' <summary>
    ''' A player picked for a match: the player's details plus everything counted during the match.
    ''' Quarter(0) is the time before the first quarter; Quarter(1) to Quarter(4) are the quarters.
    ''' </summary>
    <Serializable>
    Public Class MatchPlayer
        Inherits Player

        ''' <summary>
        ''' Where the player is. Anything above Field is off the ground; the numbers are sent over
        ''' the network and saved.
        ''' </summary>
        Public Enum MatchPlayerStatus
            Field = 0
            Bench = 1
            Substitute = 2
        End Enum

        ''' <summary>The player's index in the team's Players, which the buttons and lists use.</summary>
        Public Property MatchID As Integer
        ''' <summary>A MatchPlayerStatus value, kept as the number the messages and files carry.</summary>
        Public Property Status As Integer
        ''' <summary>A MatchPlayerInjuryStatus value.</summary>
        Public Property InjuryStatus As Integer
        ''' <summary>1 is a manual alert, 0 none.</summary>
        Public Property AlertStatus As Integer
        Public Property IsSubstituted As Boolean
        Public Property IsMonitored As Boolean
        Public Property Settings As New MatchPlayerSettings
        Public Property Quarter As MatchPlayerQuarter() = {New MatchPlayerQuarter, New MatchPlayerQuarter, New MatchPlayerQuarter, New MatchPlayerQuarter, New MatchPlayerQuarter}

        ''' <summary>Seconds since the player last went on or off the ground.</summary>
        Public Property CurrentTime As Integer
        ''' <summary>Seconds in the current status, injury changes included.</summary>
        Public Property StatusTime As Integer
        Public Property FieldLocation As Point

        ' Rows of the player in the Interchange lists and the FootyStat grids.
        Public Property FieldListID As Integer
        Public Property BenchListID As Integer
        Public Property MonitorListID As Integer
        Public Property RotationListID As Integer
        ''' <summary>Sort weight of the rotation list.</summary>
        Public Property RotationID As Integer
        Public Property StatCompareGridID As Integer
        Public Property StatPercenterGridID As Integer
        Public Property StatTeamGridID As Integer

        ''' <summary>Field seconds over the whole match.</summary>
        Public ReadOnly Property MatchTime As Integer
            Get
                Return Quarter.Sum(Function(q) q.Time)
            End Get
        End Property

        Public ReadOnly Property MatchRotations As Integer
            Get
                Return Quarter.Sum(Function(q) q.Rotations)
            End Get
        End Property

        ''' <summary>Field seconds in the named position over the whole match.</summary>
        Public Function MatchPositionTime(ByVal position As String) As Integer
            Return Quarter.Sum(Function(q) q.Position(position).Time)
        End Function

    End Class

End Namespace

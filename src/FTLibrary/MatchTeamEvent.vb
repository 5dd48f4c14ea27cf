Namespace FTLibrary

    ''' <summary>
    ''' A stretch of a quarter between two changes in a team's fit bench (an injury set or
    ''' cleared): its length in seconds, the rotations made in it and their rate per minute per
    ''' bench player. The last event of the current quarter grows by a second each clock tick.
    ''' </summary>
    <Serializable>
    Public Class MatchTeamEvent

        Public Property Time As Integer
        Public Property Rotations As Integer
        Public Property Rate As Decimal
        ''' <summary>What started the event, the quarter time it started and the player it concerns.</summary>
        Public Property IconID As Integer
        Public Property QuarterTime As Integer
        Public Property PlayerID As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal iconID As Integer, ByVal quarterTime As Integer, ByVal playerID As Integer)
            Me.IconID = iconID
            Me.QuarterTime = quarterTime
            Me.PlayerID = playerID
        End Sub

    End Class

End Namespace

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

    End Class

End Namespace

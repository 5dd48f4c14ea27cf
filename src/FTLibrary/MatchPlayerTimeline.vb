Namespace FTLibrary

    ''' <summary>
    ''' One entry of a player's quarter timeline, written when the player changes status. The times
    ''' are taken at that moment; Length is the seconds spent in the status until the next entry.
    ''' </summary>
    <Serializable>
    Public Class MatchPlayerTimeline

        Public Property Type As Integer
        Public Property Status As Integer
        Public Property InjuryStatus As Integer
        Public Property IsSubstituted As Boolean
        Public Property Position As String
        Public Property RotationColour As Color
        Public Property QuarterTime As Integer
        Public Property MatchTime As Integer
        Public Property FieldTime As Integer
        Public Property BenchTime As Integer
        Public Property MatchFieldTime As Integer
        Public Property MatchBenchTime As Integer
        Public Property Length As Integer

    End Class

End Namespace

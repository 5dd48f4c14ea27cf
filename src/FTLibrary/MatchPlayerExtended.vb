Namespace FTLibrary

    ''' <summary>
    ''' A copy of a player's match state taken at one moment (goal, injury, timeline entry,
    ''' starting and ending bench), made by GetMatchPlayerExtended.
    ''' </summary>
    <Serializable>
    Public Class MatchPlayerExtended

        Public Property MatchID As Integer
        Public Property Status As Integer
        Public Property InjuryStatus As Integer
        Public Property IsSubstituted As Boolean
        Public Property Position As String
        Public Property RotationColour As Color
        Public Property FieldLocation As Point
        Public Property CurrentTime As Integer
        Public Property QuarterTime As Integer
        Public Property MatchTime As Integer

    End Class

End Namespace

Namespace FTLibrary

    <Serializable>
    Public Class MatchPlayerExtended

        Public CurrentTime As Object
        Public FieldLocation As Object
        Public InjuryStatus As Object
        Public IsSubstituted As Object
        Public MatchID As Object
        Public MatchTime As Object
        Public Position As Object
        Public QuarterTime As Object
        Public RotationColour As Object
        Public Status As Object

    End Class

End Namespace

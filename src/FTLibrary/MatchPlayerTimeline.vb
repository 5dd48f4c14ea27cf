Namespace FTLibrary

    <Serializable>
    Public Class MatchPlayerTimeline

        Public BenchTime As Object
        Public FieldTime As Object
        Public InjuryStatus As Object
        Public IsSubstituted As Object
        Public Length As Object
        Public MatchBenchTime As Object
        Public MatchFieldTime As Object
        Public MatchTime As Object
        Public Position As Object
        Public QuarterTime As Object
        Public RotationColour As Object
        Public Status As Object
        Public Type As Object

    End Class

End Namespace

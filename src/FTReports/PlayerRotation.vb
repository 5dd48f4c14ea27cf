Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' One entry of a player's quarter timeline: when it began, how long it lasted, where and in
    ''' which colour, and the player's field and bench time in the quarter when it began.
    ''' </summary>
    <Serializable>
    Public MustInherit Class PlayerRotation

        Public Property Time As String
        Public Property Length As String
        Public Property Status As String
        Public Property Position As String
        Public Property Colour As String
        Public Property FieldTime As String
        Public Property BenchTime As String

        Protected Sub New(ByVal entry As MatchPlayerTimeline)
            Time = Minutes(entry.QuarterTime)
            Length = Minutes(entry.Length)
            Status = StatusName(SpellStatus(entry))
            Position = entry.Position
            Colour = ColourName(entry.RotationColour)
            FieldTime = Minutes(entry.FieldTime)
            BenchTime = Minutes(entry.BenchTime)
        End Sub

    End Class

End Namespace

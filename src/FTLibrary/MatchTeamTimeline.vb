Namespace FTLibrary

    <Serializable>
    Public Class MatchTeamTimeline

        Public MatchTime As Object
        Public Player As Object
        Public QuarterTime As Object
        Public TimelineTypes As Object
        Public Type As Object

    End Class

End Namespace

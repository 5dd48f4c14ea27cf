Imports FTLibrary

Namespace FTReports

    ''' <summary>The totals of the player's quarter 2 timeline.</summary>
    <Serializable>
    Public Class PlayerQ2Timeline
        Inherits PlayerTimeline

        Public Sub New(ByVal timeline As IEnumerable(Of MatchPlayerTimeline))
            MyBase.New(timeline)
        End Sub

    End Class

End Namespace

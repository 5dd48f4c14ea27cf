Imports FTLibrary

Namespace FTReports

    ''' <summary>The totals of the player's quarter 4 timeline.</summary>
    <Serializable>
    Public Class PlayerQ4Timeline
        Inherits PlayerTimeline

        Public Sub New(ByVal timeline As IEnumerable(Of MatchPlayerTimeline))
            MyBase.New(timeline)
        End Sub

    End Class

End Namespace

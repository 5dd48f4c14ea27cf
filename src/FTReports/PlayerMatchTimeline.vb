Imports FTLibrary

Namespace FTReports

    ''' <summary>The totals of the player's four quarter timelines together.</summary>
    <Serializable>
    Public Class PlayerMatchTimeline
        Inherits PlayerTimeline

        Public Sub New(ByVal timeline As IEnumerable(Of MatchPlayerTimeline))
            MyBase.New(timeline)
        End Sub

    End Class

End Namespace

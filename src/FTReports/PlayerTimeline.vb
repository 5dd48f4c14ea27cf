Imports FTLibrary

Namespace FTReports

    ''' <summary>The totals of a list of timeline entries: time on the field and off it, the field share and the number of field spells.</summary>
    <Serializable>
    Public MustInherit Class PlayerTimeline

        Public Property FieldTime As String
        Public Property BenchTime As String
        Public Property FieldPercent As String
        Public Property Spells As Integer

        Protected Sub New(ByVal timeline As IEnumerable(Of MatchPlayerTimeline))
            Dim totals As Integer() = TimelineTotals(timeline)
            FieldTime = Minutes(totals(0))
            BenchTime = Minutes(totals(1))
            FieldPercent = Percent(totals(0), totals(0) + totals(1))
            Spells = totals(2)
        End Sub

    End Class

End Namespace

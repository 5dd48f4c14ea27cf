Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' The match report row with each quarter's rotations, the time on the bench and each
    ''' quarter's spells from the player's timeline.
    ''' </summary>
    <Serializable>
    Public Class DetailedMatchReport
        Inherits MatchReport

        Public Property Q1Rotations As Integer
        Public Property Q2Rotations As Integer
        Public Property Q3Rotations As Integer
        Public Property Q4Rotations As Integer
        Public Property BenchTime As String
        ''' <summary>The quarter's spells in order, e.g. "F 05:00, B 02:10, F 03:00"; reversed when right to left.</summary>
        Public Property Q1Timeline As String
        Public Property Q2Timeline As String
        Public Property Q3Timeline As String
        Public Property Q4Timeline As String

        ''' <summary>
        ''' The base constructor fills the standard row first. This one then adds rotations and
        ''' timelines for each quarter, 1 to 4.
        ''' </summary>
        Public Sub New(ByVal match As Match, ByVal player As MatchPlayer, ByVal teamType As String, ByVal rightToLeft As Boolean, ByVal showAlerts As Boolean)
            MyBase.New(match, player, teamType, rightToLeft, showAlerts)
            Q1Rotations = player.Quarter(1).Rotations
            Q2Rotations = player.Quarter(2).Rotations
            Q3Rotations = player.Quarter(3).Rotations
            Q4Rotations = player.Quarter(4).Rotations
            ' Bench time is the part of the match the player was not on the field: match seconds
            ' minus the player's field seconds. For example, 4800 − 3600 = 1200 seconds, shown
            ' through Minutes.
            BenchTime = Minutes(match.MatchTime - player.MatchTime)
            Q1Timeline = TimelineText(player.Quarter(1).Timeline, rightToLeft)
            Q2Timeline = TimelineText(player.Quarter(2).Timeline, rightToLeft)
            Q3Timeline = TimelineText(player.Quarter(3).Timeline, rightToLeft)
            Q4Timeline = TimelineText(player.Quarter(4).Timeline, rightToLeft)
        End Sub

        ''' <summary>
        ''' Each timeline entry becomes one spell, in entry order. A spell is the first letter of
        ''' the status name that SpellStatus and StatusName give, then the entry's length through
        ''' Minutes.
        ''' </summary>
        Private Shared Function TimelineText(ByVal timeline As IEnumerable(Of MatchPlayerTimeline), ByVal rightToLeft As Boolean) As String
            Dim spells As New List(Of String)
            For Each entry As MatchPlayerTimeline In timeline
                spells.Add(Left(StatusName(SpellStatus(entry)), 1) & " " & Minutes(entry.Length))
            Next
            ' Right-to-left reports reverse the spell list before joining. An empty timeline gives
            ' an empty string either way.
            If rightToLeft Then spells.Reverse()
            Return String.Join(", ", spells)
        End Function

    End Class

End Namespace

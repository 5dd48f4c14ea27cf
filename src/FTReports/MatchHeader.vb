Imports FTLibrary

Namespace FTReports

    ''' <summary>The match the report is about: its details and the score.</summary>
    <Serializable>
    Public Class MatchHeader

        Public Property Title As String
        Public Property League As String
        Public Property Round As String
        Public Property Venue As String
        Public Property MatchDate As String
        Public Property HomeTeam As String
        Public Property AwayTeam As String
        Public Property HomeScore As Integer
        Public Property AwayScore As Integer

        ''' <summary>
        ''' The match details, the two sides' names and their scores are copied as they stand when
        ''' the header is built. Reassigning them on the match later does not change the header.
        ''' </summary>
        Public Sub New(ByVal match As Match)
            Title = match.Title
            League = match.League
            Round = match.Round
            Venue = match.Venue
            MatchDate = match.MatchDate
            HomeTeam = match.HomeTeam.Name
            AwayTeam = match.AwayTeam.Name
            ' The scores are each team's MatchScore, so the header shows whatever total MatchTeam
            ' holds at construction.
            HomeScore = match.HomeTeam.MatchScore
            AwayScore = match.AwayTeam.MatchScore
        End Sub

    End Class

End Namespace

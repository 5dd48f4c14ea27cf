Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' One player's goal summary: the goals the team kicked and conceded while the player was on
    ''' the field, the margin, and their share of all the team's goals for and against.
    ''' </summary>
    <Serializable>
    Public Class GoalSummaryReport

        Public Property Number As String
        Public Property Name As String
        Public Property GoalsFor As Integer
        Public Property GoalsAgainst As Integer
        Public Property Margin As Integer
        Public Property ForPercent As String
        Public Property AgainstPercent As String

        Public Sub New(ByVal player As MatchPlayer, ByVal match As Match, ByVal teamType As String)
            Number = CStr(player.Number)
            Name = PlayerName(player)
            GoalsFor = ReportFunctions.GoalsFor(player)
            GoalsAgainst = ReportFunctions.GoalsAgainst(player)
            Margin = GoalsFor - GoalsAgainst

            ' Both teams' goals are counted from the home goal lists, where GoalFor marks a home
            ' goal, because the away lists are kept only when the opposition is recorded.
            Dim homeGoals, awayGoals As Integer
            For quarter As Integer = 1 To 4
                For Each goal As MatchTeamGoal In match.HomeTeam.Quarter(quarter).GoalList
                    If goal.GoalFor Then homeGoals += 1 Else awayGoals += 1
                Next
            Next
            If teamType = "Away" Then
                ForPercent = Percent(GoalsFor, awayGoals)
                AgainstPercent = Percent(GoalsAgainst, homeGoals)
            Else
                ForPercent = Percent(GoalsFor, homeGoals)
                AgainstPercent = Percent(GoalsAgainst, awayGoals)
            End If
        End Sub

    End Class

End Namespace

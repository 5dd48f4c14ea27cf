Imports FTLibrary

Namespace FTReports

    ''' <summary>The player match report's totals: the match report row with the goals kicked and conceded while the player was on the field.</summary>
    <Serializable>
    Public Class PlayerMatchReport
        Inherits MatchReport

        Public Property GoalsFor As Integer
        Public Property GoalsAgainst As Integer

        Public Sub New(ByVal player As MatchPlayer, ByVal match As Match)
            MyBase.New(match, player, Nothing, False, False)
            GoalsFor = ReportFunctions.GoalsFor(player)
            GoalsAgainst = ReportFunctions.GoalsAgainst(player)
        End Sub

    End Class

End Namespace

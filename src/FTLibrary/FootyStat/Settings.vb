Namespace FTLibrary.FootyStat

    ''' <summary>
    ''' FootyStat settings: the statistics (a stat's ID is its index in StatCollection), the columns
    ''' of the compare, team and percenter grids, and each team's grid sorting.
    ''' </summary>
    <Serializable>
    Public Class Settings

        Public Property StatCollection As New List(Of Stat)
        Public Property StatGridCompareColumns As New List(Of StatColumn)
        Public Property StatGridTeamColumns As New List(Of StatColumn)
        Public Property StatGridPercenterColumns As New List(Of StatColumn)
        Public Property HomeSettings As New TeamSettings
        Public Property AwaySettings As New TeamSettings
        Public Property ShowPlayersOnRight As Boolean = False

        Public Sub New()
            ' Name, Type, Influence
            Dim stats(,) As String = {
                {"Kick", "Kick", "Positive"}, {"Kick Clanger", "Kick", "Negative"},
                {"Handball", "Handball", "Positive"}, {"Handball Clanger", "Handball", "Negative"},
                {"Mark", "Mark", "Positive"}, {"Contested Mark", "Mark", "Positive"},
                {"Tackle", "Other", "Positive"}, {"Hitout", "Other", "Neutral"},
                {"Clearance", "Other", "Positive"}, {"Inside 50", "Other", "Positive"},
                {"Rebound 50", "Other", "Positive"}, {"Free For", "Other", "Positive"},
                {"Free Against", "Other", "Negative"}, {"Spoil", "Percenter", "Positive"},
                {"Smother", "Percenter", "Positive"}, {"Shepherd", "Percenter", "Positive"}}
            For i As Integer = 0 To stats.GetLength(0) - 1
                StatCollection.Add(New Stat With {.ID = i, .Name = stats(i, 0), .Type = stats(i, 1), .Influence = stats(i, 2)})
            Next

            AddColumn(StatGridCompareColumns, "K", "Total", "Total Kicks")
            AddColumn(StatGridCompareColumns, "HB", "Total", "Total Handballs")
            AddColumn(StatGridCompareColumns, "D", "Total", "Total Disposals")
            AddColumn(StatGridCompareColumns, "DE%", "Efficiency", "Disposal Efficiency")
            AddColumn(StatGridCompareColumns, "M", "Total", "Total Marks")
            AddColumn(StatGridCompareColumns, "T", "Statistic", "Tackle")
            AddColumn(StatGridCompareColumns, "G", "Score", "Goal")
            AddColumn(StatGridCompareColumns, "B", "Score", "Behind")

            AddColumn(StatGridTeamColumns, "CM", "Statistic", "Contested Mark")
            AddColumn(StatGridTeamColumns, "HO", "Statistic", "Hitout")
            AddColumn(StatGridTeamColumns, "CL", "Statistic", "Clearance")
            AddColumn(StatGridTeamColumns, "I50", "Statistic", "Inside 50")
            AddColumn(StatGridTeamColumns, "R50", "Statistic", "Rebound 50")
            AddColumn(StatGridTeamColumns, "FF", "Statistic", "Free For")
            AddColumn(StatGridTeamColumns, "FA", "Statistic", "Free Against")

            AddColumn(StatGridPercenterColumns, "SP", "Statistic", "Spoil")
            AddColumn(StatGridPercenterColumns, "SM", "Statistic", "Smother")
            AddColumn(StatGridPercenterColumns, "SH", "Statistic", "Shepherd")
            AddColumn(StatGridPercenterColumns, "1%", "Total", "Total 1%ers")
        End Sub

        ''' <summary>
        ''' A "Statistic" column takes the stat's ID, every other type 100, as the settings form does.
        ''' </summary>
        Private Sub AddColumn(ByVal columns As List(Of StatColumn), ByVal heading As String, ByVal type As String, ByVal statistic As String)
            Dim id As Integer = If(type = "Statistic", StatCollection.FindIndex(Function(s) s.Name = statistic), 100)
            Dim back As Color = Color.Transparent
            Select Case type
                Case "Total" : back = Color.LightYellow
                Case "Efficiency" : back = Color.LightCyan
                Case "Score" : back = Color.MistyRose
            End Select
            columns.Add(New StatColumn(id, heading, type, statistic, back, Color.Black))
        End Sub

    End Class

    ''' <summary>
    ''' One team's FootyStat display: whether its players are shown, and the column (0 number,
    ''' 1 name, 2 and on the stat columns) and order each grid sorts by. The home grids store the
    ''' order as 0 ascending and 1 descending, the away grids as SortOrder values (1 and 2).
    ''' </summary>
    <Serializable>
    Public Class TeamSettings

        Public Property ShowPlayers As Boolean = True
        Public Property CompareGridSortProperty As Integer = 0
        Public Property CompareGridSortOrder As Integer = 0
        Public Property TeamGridSortProperty As Integer = 0
        Public Property TeamGridSortOrder As Integer = 0
        Public Property PercenterGridSortProperty As Integer = 0
        Public Property PercenterGridSortOrder As Integer = 0

    End Class

End Namespace

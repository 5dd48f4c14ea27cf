Imports FTLibrary

Namespace FTReports.FootyStat

    ''' <summary>
    ''' One cell of a FootyStat statistics table: a player's, or a team total's, value for one
    ''' statistic, with the colours the cell had in the list, as colour names.
    ''' </summary>
    <Serializable>
    Public Class HomeMatchReport

        ''' <summary>"Home" or "Away" for a team total, empty for a player.</summary>
        Public Property Team As String
        Public Property Number As String
        Public Property Name As String
        Public Property Stat As String
        Public Property Value As String
        Public Property BackColour As String
        Public Property ForeColour As String

        Public Sub New(ByVal player As Player, ByVal stat As String, ByVal value As String, ByVal backColour As String, ByVal foreColour As String)
            Me.New(String.Empty, PlayerName(player), stat, value, backColour, foreColour)
            Number = CStr(player.Number)
        End Sub

        ''' <param name="backColour">Color.ToString text, e.g. "Color [LightBlue]".</param>
        Public Sub New(ByVal team As String, ByVal teamName As String, ByVal stat As String, ByVal value As String, ByVal backColour As String, ByVal foreColour As String)
            Me.Team = team
            Number = String.Empty
            Name = teamName
            Me.Stat = stat
            Me.Value = value
            Me.BackColour = ColourName(backColour)
            Me.ForeColour = ColourName(foreColour)
        End Sub

    End Class

End Namespace

Imports FTLibrary

Namespace FTReports.FootyStat

    ''' <summary>A cell of the away team's statistics table, as HomeMatchReport.</summary>
    <Serializable>
    Public Class AwayMatchReport
        Inherits HomeMatchReport

        ''' <summary>
        ''' The player cell goes to HomeMatchReport unchanged, so the away cell carries the same
        ''' fields and colour-name handling; only the class differs.
        ''' </summary>
        Public Sub New(ByVal player As Player, ByVal stat As String, ByVal value As String, ByVal backColour As String, ByVal foreColour As String)
            MyBase.New(player, stat, value, backColour, foreColour)
        End Sub

        ''' <summary>
        ''' The team-total cell is passed on unchanged to the base constructor.
        ''' </summary>
        Public Sub New(ByVal team As String, ByVal teamName As String, ByVal stat As String, ByVal value As String, ByVal backColour As String, ByVal foreColour As String)
            MyBase.New(team, teamName, stat, value, backColour, foreColour)
        End Sub

    End Class

End Namespace

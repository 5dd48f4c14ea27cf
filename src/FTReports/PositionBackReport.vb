Imports FTLibrary

Namespace FTReports

    ''' <summary>A player's row of the back position table.</summary>
    <Serializable>
    Public Class PositionBackReport
        Inherits PositionReport

        Public Sub New(ByVal match As Match, ByVal player As MatchPlayer, ByVal teamType As String, ByVal rightToLeft As Boolean, ByVal showAlerts As Boolean)
            ' PositionReport always receives "Back" as its third argument; the match, the player
            ' and both flags pass through as given.
            MyBase.New(match, player, "Back", rightToLeft, showAlerts)
        End Sub

    End Class

End Namespace

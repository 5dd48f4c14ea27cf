Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' One cell of the season's player matrix: a player in a round, with the share of the match
    ''' the player was on the field. A round the player missed, or a label such as "Av%", gets a
    ''' cell whose Percentage the season report may fill.
    ''' </summary>
    <Serializable>
    Public Class SeasonPlayerReport

        Public Property ID As Integer
        Public Property Name As String
        Public Property Round As String
        Public Property Percentage As String
        ''' <summary>LightGray for an injured player's match, which the averages leave out.</summary>
        Public Property BackColour As String

        Public Sub New(ByVal player As MatchPlayer, ByVal match As Match)
            Me.New(player, CStr(match.Round))
            Percentage = Percent(player.MatchTime, match.MatchTime, False)
            If player.InjuryStatus > MatchPlayerInjuryStatus.Assessing Then BackColour = "LightGray"
        End Sub

        Public Sub New(ByVal player As Player, ByVal round As String)
            ID = player.ID
            Name = String.Format("{0}, {1}", player.LastName, player.FirstName)
            Me.Round = round
            Percentage = String.Empty
            BackColour = "White"
        End Sub

    End Class

End Namespace

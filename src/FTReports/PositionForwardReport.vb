Imports FTLibrary

Namespace FTReports

    ''' <summary>A player's row of the forward position table.</summary>
    <Serializable>
    Public Class PositionForwardReport
        Inherits PositionReport

        Public Sub New(ByVal match As Match, ByVal player As MatchPlayer, ByVal teamType As String, ByVal rightToLeft As Boolean, ByVal showAlerts As Boolean)
            ' Passes the fixed key "Forward", so PositionReport reads each quarter's time and
            ' rotations in that position and the shares of field and match time.
            MyBase.New(match, player, "Forward", rightToLeft, showAlerts)
        End Sub

    End Class

End Namespace

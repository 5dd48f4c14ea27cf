Imports FTLibrary

Namespace FTReports

    ''' <summary>A line of the quarter 4 rotations.</summary>
    <Serializable>
    Public Class RotationsQ4Report
        Inherits RotationsReport

        Public Sub New(ByVal playerOff As MatchTeamTimeline, ByVal playerOn As MatchTeamTimeline, ByVal match As Match, ByVal teamType As String)
            ' Quarter 4 lines use RotationsReport unchanged: names and colours come from the
            ' team's players, and either side may be Nothing.
            MyBase.New(playerOff, playerOn, match, teamType)
        End Sub

    End Class

End Namespace

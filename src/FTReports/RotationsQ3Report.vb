Imports FTLibrary

Namespace FTReports

    ''' <summary>A line of the quarter 3 rotations.</summary>
    <Serializable>
    Public Class RotationsQ3Report
        Inherits RotationsReport

        Public Sub New(ByVal playerOff As MatchTeamTimeline, ByVal playerOn As MatchTeamTimeline, ByVal match As Match, ByVal teamType As String)
            ' All work happens in RotationsReport; this type only separates quarter 3 lines, whose
            ' off side, when present, sets the shown time.
            MyBase.New(playerOff, playerOn, match, teamType)
        End Sub

    End Class

End Namespace

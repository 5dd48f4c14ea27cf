Imports FTLibrary

Namespace FTReports

    ''' <summary>An entry of the player's quarter 4 timeline.</summary>
    <Serializable>
    Public Class PlayerQ4Rotation
        Inherits PlayerRotation

        Public Sub New(ByVal entry As MatchPlayerTimeline)
            MyBase.New(entry)
        End Sub

    End Class

End Namespace

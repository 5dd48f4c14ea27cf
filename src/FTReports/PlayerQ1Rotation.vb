Imports FTLibrary

Namespace FTReports

    ''' <summary>An entry of the player's quarter 1 timeline.</summary>
    <Serializable>
    Public Class PlayerQ1Rotation
        Inherits PlayerRotation

        Public Sub New(ByVal entry As MatchPlayerTimeline)
            MyBase.New(entry)
        End Sub

    End Class

End Namespace

Namespace FTLibrary

    <Serializable>
    Public Class MatchPlayerSettings

        Public DisableAlerts As Object
        Public ID As Object
        Public MinutesAlert As Object
        Public MinutesWarning As Object
        Public PercentAlert As Object
        Public PercentWarning As Object
        Public Quarter As Object
        Public RotationColour As Object

    End Class

End Namespace

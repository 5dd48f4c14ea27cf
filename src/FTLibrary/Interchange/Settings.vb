Namespace FTLibrary.Interchange

    ''' <summary>
    ''' Interchange settings. Rotation warnings and alerts are team rotation counts (0 switches one
    ''' off); speed warnings and alerts are projected rotations a quarter, shown when the speed
    ''' falls below them; GoalCheckLength is in seconds.
    ''' </summary>
    <Serializable>
    Public Class Settings

        Public Property AlertSystem As Boolean = True
        Public Property QuarterWarning As Integer = 20
        Public Property QuarterAlert As Integer = 25
        Public Property MatchWarning As Integer = 80
        Public Property MatchAlert As Integer = 90
        Public Property SpeedWarning As Decimal = 20
        Public Property SpeedAlert As Decimal = 15
        Public Property GoalCheckSystem As Boolean = False
        Public Property GoalCheckLength As Integer = 30
        Public Property RotationSwitchSystem As Boolean = False
        ''' <summary>
        ''' Rotation colours, highest priority first.
        ''' </summary>
        Public Property RotationColourPriority As New List(Of String) From {"Blue", "Green", "Orange", "Pink", "Purple", "Red", "Yellow"}
        Public Property HidePlayerPanel As Boolean = False
        Public Property HidePositionLabels As Boolean = False
        Public Property InvertFieldColours As Boolean = False
        Public Property LockFieldDrag As Boolean = False
        Public Property HomeSettings As New TeamSettings
        Public Property AwaySettings As New TeamSettings

    End Class

    ''' <summary>
    ''' The column and order (0 ascending) each of a team's field, bench and monitor lists sorts by.
    ''' </summary>
    <Serializable>
    Public Class TeamSettings

        Public Property FieldSortProperty As Integer = 0
        Public Property FieldSortOrder As Integer = 0
        Public Property BenchSortProperty As Integer = 0
        Public Property BenchSortOrder As Integer = 0
        Public Property MonitorSortProperty As Integer = 0
        Public Property MonitorSortOrder As Integer = 0

    End Class

End Namespace

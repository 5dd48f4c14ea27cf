' Holds MatchForm's form-wide state: home and away lists for field switches and goal rotations,
' timer-error flags, an undo list and fixed button arrays, plus the constructor and disposal.
Imports FTLibrary

Namespace Interchange
    Partial Public Class MatchForm
        Inherits Form
#Region " Class Level Variables "

        Private _logTimerError As Boolean = True
        Private _formLoaded As Boolean = False
        Private _undoList As New List(Of Undo)
        Private _homeFieldSwitchList As New List(Of Integer)
        Private _homeLogTimerError As Boolean = True
        Private _homeGoalRotationList As New List(Of MatchTeamGoalRotation)

        Private _awayFieldSwitchList As New List(Of Integer)
        Private _awayLogTimerError As Boolean = True
        Private _awayGoalRotationList As New List(Of MatchTeamGoalRotation)

        ''' <summary>
        ''' With an upper bound of 30, each of these arrays holds 31 slots, indexed 0 to 30.
        ''' </summary>
        Private homePlayerButton(30) As Button
        Private awayPlayerButton(30) As Button
        Private homeFieldPlayerButton(30) As Button
        Private awayFieldPlayerButton(30) As Button
        Private homePositionPlayerButton(30) As Button

#End Region

        Public Sub New()
            InitializeComponent()
        End Sub

        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                ' Managed components are released only when disposing is True; the field stays
                ' Nothing if the designer created none.
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                ' Inside Finally, base Form disposal still runs even if releasing the components
                ' throws.
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Required by the Windows Form Designer

    End Class
End Namespace

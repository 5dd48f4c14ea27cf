Namespace FTLibrary

    ''' <summary>
    ''' One Interchange action that the Undo button can reverse: its type, the team ("Home" or
    ''' "Away"), the quarter clock when it was done and a copy of the players it changed.
    ''' </summary>
    <Serializable>
    Public Class Undo

        Public Property Type As UndoType
        Public Property Team As String = ""
        Public Property CurrentTime As Integer
        Public Property Players As New List(Of UndoPlayer)

    End Class

    ''' <summary>The kinds of Undo.</summary>
    Public Enum UndoType
        Rotation = 1
        InjuryLimitIced = 2
        Goal = 3
        StartQuarter = 100
        EndQuarter = 101
    End Enum

    ''' <summary>A player as an Undo found it, with the seconds the player had been in that status.</summary>
    <Serializable>
    Public Class UndoPlayer
        Inherits MatchPlayerExtended

        Public Property StatusTime As Integer

    End Class

End Namespace

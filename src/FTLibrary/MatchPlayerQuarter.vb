Namespace FTLibrary

    ''' <summary>
    ''' One player's quarter: field seconds (Time), rotations, goals scored for and against while on
    ''' the field, the player's timeline and the time and rotations in each position.
    ''' </summary>
    <Serializable>
    Public Class MatchPlayerQuarter
        Inherits Quarter

        Public Property Rotations As Integer
        Public Property GoalsFor As Integer
        Public Property GoalsAgainst As Integer
        Public Property Timeline As New List(Of MatchPlayerTimeline)

        Public Property PositionBack As New MatchPlayerRotation
        Public Property PositionForward As New MatchPlayerRotation
        Public Property PositionMidfield As New MatchPlayerRotation
        ' Ruck and wing are only found in older match files; the upgrade folds them into midfield.
        Public Property PositionRuck As New MatchPlayerRotation
        Public Property PositionWing As New MatchPlayerRotation

        ''' <summary>
        ''' The record of the named position ("Back", "Forward", "Midfield", "Ruck", "Wing"). Any
        ''' other name, the empty one included, throws.
        ''' </summary>
        Public Function Position(ByVal name As String) As MatchPlayerRotation
            Select Case name
                Case "Back"
                    Return PositionBack
                Case "Forward"
                    Return PositionForward
                Case "Midfield"
                    Return PositionMidfield
                Case "Ruck"
                    Return PositionRuck
                Case "Wing"
                    Return PositionWing
                Case Else
                    Throw New ArgumentException("Unknown position: " & name, NameOf(name))
            End Select
        End Function

    End Class

End Namespace

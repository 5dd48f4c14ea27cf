Imports System.ComponentModel
Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' One spell of a player in a quarter. The report form lengthens the last row's Rotation while
    ''' the next timeline entries keep the same status, so Rotation is a copy and the player's own
    ''' timeline is left as it is.
    ''' </summary>
    <Serializable>
    Public Class RotationBreakdownReport

        Public Property ID As Integer
        Public Property Name As String
        Public Property Quarter As Integer
        Public Property Status As Integer
        Public Property Colour As String
        <Browsable(False)>
        Public Property Rotation As MatchPlayerTimeline

        ''' <summary>The spell's length, e.g. "05:00".</summary>
        Public ReadOnly Property Time As String
            Get
                Return Minutes(Rotation.Length)
            End Get
        End Property

        Public Sub New(ByVal player As MatchPlayer, ByVal quarter As Integer, ByVal status As Integer, ByVal entry As MatchPlayerTimeline)
            ID = player.ID
            Name = PlayerName(player)
            Me.Quarter = quarter
            Me.Status = status
            Colour = ColourName(entry.RotationColour)
            Rotation = New MatchPlayerTimeline With {.QuarterTime = entry.QuarterTime, .Length = entry.Length, .Status = entry.Status,
                .Type = entry.Type, .Position = entry.Position, .RotationColour = entry.RotationColour}
        End Sub

    End Class

End Namespace

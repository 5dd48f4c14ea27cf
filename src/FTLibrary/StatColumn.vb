Namespace FTLibrary

    ''' <summary>
    ''' A FootyStat grid column. Type is Statistic, Total, Efficiency or Score; Statistic names the
    ''' stat, total, efficiency or score counted; ID is the stat's ID for a Statistic column and
    ''' 100 otherwise.
    ''' </summary>
    <Serializable>
    Public Class StatColumn

        Public Property ID As Integer
        Public Property Heading As String
        Public Property Type As String
        Public Property Statistic As String
        Public Property BackColour As Color
        Public Property ForeColour As Color

        Public Sub New(ByVal id As Integer, ByVal heading As String, ByVal type As String, ByVal statistic As String, ByVal backColour As Color, ByVal foreColour As Color)
            Me.ID = id
            Me.Heading = heading
            Me.Type = type
            Me.Statistic = statistic
            Me.BackColour = backColour
            Me.ForeColour = foreColour
        End Sub

    End Class

End Namespace

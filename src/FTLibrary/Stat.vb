Namespace FTLibrary

    ''' <summary>
    ''' A FootyStat statistic button. ID is its index in the stat collection; Type is Kick, Handball,
    ''' Mark, Percenter or Other; Influence is Positive, Negative or Neutral. The Grid*Columns lists
    ''' hold the grid column numbers (list position + 2) the stat counts in.
    ''' </summary>
    <Serializable>
    Public Class Stat

        Public Property ID As Integer
        Public Property Name As String = ""
        Public Property Type As String = "Other"
        Public Property Influence As String = "Neutral"
        Public Property BackColour As Color = Color.Transparent
        Public Property ForeColour As Color = Color.Black
        Public Property GridCompareColumns As New List(Of Integer)
        Public Property GridTeamColumns As New List(Of Integer)
        Public Property GridPercenterColumns As New List(Of Integer)

    End Class

End Namespace

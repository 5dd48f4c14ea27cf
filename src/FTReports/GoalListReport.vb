Namespace FTReports

    ''' <summary>
    ''' One line of the goal list, filled by the goal report: the first line of a goal carries its
    ''' quarter, time and the scoring team, each line a player on the field and one on the bench
    ''' with their rotation colours, and the goal's last line a solid border.
    ''' </summary>
    <Serializable>
    Public Class GoalListReport

        Public Property Quarter As String
        Public Property Time As String
        Public Property Team As String
        Public Property FieldName As String
        Public Property FieldBackColour As String
        Public Property BenchName As String
        Public Property BenchBackColour As String
        Public Property BorderStyle As String

    End Class

End Namespace

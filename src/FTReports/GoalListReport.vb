Namespace FTReports

    <Serializable>
    Public Class GoalListReport

        Public BenchBackColour As Object
        Public BenchName As Object
        Public BorderStyle As Object
        Public FieldBackColour As Object
        Public FieldName As Object
        Public Quarter As Object
        Public Team As Object
        Public Time As Object

    End Class

End Namespace

Namespace FTLibrary

    <Serializable>
    Public Class MatchStatCustom

        Public Checked As Object
        Public EndTime As Object
        Public ID As Object
        Public MatchID As Object
        Public Name As Object
        Public Player As Object
        Public PostBuffer As Object
        Public PreBuffer As Object
        Public Quarter As Object
        Public Region As Object
        Public StartTime As Object
        Public Team As Object
        Public Type As Object
        Public Zone As Object

    End Class

End Namespace

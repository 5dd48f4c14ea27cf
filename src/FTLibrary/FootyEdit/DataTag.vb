Namespace FTLibrary.FootyEdit

    <Serializable>
    Public Class DataTag

        Public EndTime As Object
        Public MatchID As Object
        Public Name As Object
        Public PostBuffer As Object
        Public PreBuffer As Object
        Public StartTime As Object

    End Class

End Namespace

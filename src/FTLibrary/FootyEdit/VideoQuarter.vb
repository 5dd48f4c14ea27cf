Namespace FTLibrary.FootyEdit

    <Serializable>
    Public Class VideoQuarter

        Public ActionString As Object
        Public Moments As Object
        Public StartTime As Object
        Public VideoLocation As Object

    End Class

End Namespace

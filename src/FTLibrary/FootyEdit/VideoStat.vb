Namespace FTLibrary.FootyEdit

    <Serializable>
    Public Class VideoStat

        Public CalcStartTime As Object
        Public EndTime As Object

    End Class

End Namespace

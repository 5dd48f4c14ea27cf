Namespace FTLibrary.FootyStat

    <Serializable>
    Public Class Settings


    End Class

End Namespace

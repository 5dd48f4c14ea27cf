Namespace FTLibrary.FootyEdit

    <Serializable>
    Public Class VideoEdit

        Public AVISYNTH_CutVideo As Object

    End Class

End Namespace

Namespace FTLibrary

    <Serializable>
    Public Class NetworkType

        Public Client As Object
        Public FootyEdit As Object
        Public InterchangeMan As Object
        Public Server As Object
        Public StatMaster As Object
        Public Undefined As Object

    End Class

End Namespace

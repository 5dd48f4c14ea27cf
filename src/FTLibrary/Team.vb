Namespace FTLibrary

    <Serializable>
    Public Class Team

        Public HasReserves As Object
        Public Logo As Object
        Public Name As Object
        Public Players As Object
        Public TimelineAction As Object

    End Class

End Namespace

Namespace FTLibrary

    ''' <summary>
    ''' A team of a league with its players. A match keeps its two sides as MatchTeam, which is a
    ''' Team as well.
    ''' </summary>
    <Serializable>
    Public Class Team

        Public Property Name As String = ""
        Public Property HasReserves As Boolean
        Public Property Logo As Image
        Public Property Players As New List(Of Player)

    End Class

End Namespace

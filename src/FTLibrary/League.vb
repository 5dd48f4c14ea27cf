Namespace FTLibrary

    ''' <summary>
    ''' A league file: its teams and venues, and the list changes made on this computer (Updates),
    ''' which are applied again when a newer version of the league is installed, unless the newer
    ''' version clears them.
    ''' </summary>
    <Serializable>
    Public Class League

        Public Property Name As String = ""
        ''' <summary>Release of the league file as yyyyMMdd; a higher number replaces a lower one.</summary>
        Public Property Version As Integer
        Public Property HasReserves As Boolean
        Public Property SubstituteRule As Boolean
        Public Property ClearUpdates As Boolean
        Public Property Teams As New List(Of Team)
        Public Property Venues As New List(Of String)
        Public Property Updates As New List(Of LeagueUpdate)

    End Class

End Namespace

Namespace FTLibrary

    ''' <summary>
    ''' One quarter of a match: its clock (Time, in seconds), the FootyStat stats, the FootyEdit data
    ''' and video tags, and the video of the quarter with the second where play starts in it.
    ''' </summary>
    <Serializable>
    Public Class MatchQuarter
        Inherits Quarter

        Public Property Stats As New List(Of MatchStat)
        ''' <summary>Whether the FootyStat grids count this quarter's stats.</summary>
        Public Property ShowStats As Boolean = True

        Public Property DataTags As New List(Of FootyEdit.DataTag)
        Public Property VideoTags As New List(Of FootyEdit.DataTag)
        Public Property VideoLocation As String = ""
        Public Property VideoStartTime As Integer

    End Class

End Namespace

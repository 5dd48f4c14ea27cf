Namespace FTLibrary.FootyEdit

    ''' <summary>
    ''' One quarter of a video compile: its video file, where the quarter starts in it, the moments
    ''' to cut and the AviSynth Trim list built from them.
    ''' </summary>
    <Serializable>
    Public Class VideoQuarter

        Public Property VideoLocation As String = ""
        Public Property StartTime As Integer
        Public Property Moments As New List(Of VideoStat)
        Public Property ActionString As String = ""

    End Class

End Namespace

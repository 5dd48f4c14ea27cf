Namespace FTLibrary.FootyEdit

    ''' <summary>
    ''' A moment to cut from a quarter's video: its start and end with the buffers before and after,
    ''' all in seconds from the quarter's start (frames once ProcessingForm has converted them).
    ''' </summary>
    <Serializable>
    Public Class VideoStat

        Public Property StartTime As Integer
        Public Property EndTime As Integer
        Public Property PreBuffer As Integer
        Public Property PostBuffer As Integer

        Public Sub New(ByVal startTime As Integer, ByVal endTime As Integer, ByVal preBuffer As Integer, ByVal postBuffer As Integer)
            Me.StartTime = startTime
            Me.EndTime = endTime
            Me.PreBuffer = preBuffer
            Me.PostBuffer = postBuffer
        End Sub

        ''' <summary>
        ''' The start with its pre-buffer, never before the quarter's start.
        ''' </summary>
        Public ReadOnly Property CalcStartTime As Integer
            Get
                Return Math.Max(0, StartTime - PreBuffer)
            End Get
        End Property

        ''' <summary>
        ''' The end with its post-buffer.
        ''' </summary>
        Public ReadOnly Property CalcEndTime As Integer
            Get
                Return EndTime + PostBuffer
            End Get
        End Property

    End Class

End Namespace

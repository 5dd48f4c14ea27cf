Namespace FTLibrary

    ''' <summary>
    ''' One entry of the day's log (Logs\yyyyMMdd_Computer.dat), stamped with the time it was made.
    ''' </summary>
    <Serializable>
    Public Class Log

        Public Property Code As Integer
        Public Property Message As String = ""
        Public Property TimeOfDay As String = Date.Now.ToString("HH:mm:ss")

    End Class

End Namespace

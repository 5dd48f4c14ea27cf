Namespace FTLibrary.FootyEdit

    ''' <summary>
    ''' A data tag or video tag of a match quarter. MatchID is the match's running tag number; times
    ''' and buffers are seconds from the quarter's start. Tags sort by start time.
    ''' </summary>
    <Serializable>
    Public Class DataTag
        Implements IComparable(Of DataTag)

        Public Property MatchID As Integer
        Public Property Name As String = ""
        Public Property StartTime As Integer
        Public Property EndTime As Integer
        Public Property PreBuffer As Integer
        Public Property PostBuffer As Integer

        Public Function CompareTo(ByVal other As DataTag) As Integer Implements IComparable(Of DataTag).CompareTo
            Return StartTime.CompareTo(other.StartTime)
        End Function

    End Class

End Namespace

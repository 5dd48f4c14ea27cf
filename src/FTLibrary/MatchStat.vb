Namespace FTLibrary

    ''' <summary>
    ''' A statistic recorded in a match quarter. MatchID is the match-wide running number; ID is
    ''' the stat's index in the stat collection; Type is "Statistic" or "Score" (Name "Goal" or
    ''' "Behind"); times and buffers are in seconds; Team is "Home" or "Away".
    ''' </summary>
    <Serializable>
    Public Class MatchStat

        Public Property MatchID As Integer
        Public Property ID As Integer
        Public Property Name As String = ""
        Public Property Type As String = ""
        Public Property StartTime As Integer
        Public Property EndTime As Integer
        Public Property Zone As String = ""
        Public Property Region As String = ""
        Public Property Team As String = ""
        Public Property Player As Integer
        Public Property PreBuffer As Integer
        Public Property PostBuffer As Integer

    End Class

End Namespace

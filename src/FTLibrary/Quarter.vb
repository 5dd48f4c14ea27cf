Namespace FTLibrary

    ''' <summary>
    ''' What every quarter record holds: the seconds counted in it. The match, team and player
    ''' quarters build on it, so the season reports read any of them as a Quarter.
    ''' </summary>
    <Serializable>
    Public Class Quarter

        Public Property Time As Integer

    End Class

End Namespace

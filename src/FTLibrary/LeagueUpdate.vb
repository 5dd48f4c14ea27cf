Namespace FTLibrary

    ''' <summary>One change to a team's player list made in List Management.</summary>
    <Serializable>
    Public Class LeagueUpdate

        Public Enum Types
            Addition = 0
            Update = 1
            Removal = 2
        End Enum

        Public Property Type As Types
        ''' <summary>The name of the team changed.</summary>
        Public Property Team As String = ""
        Public Property Player As Player

    End Class

End Namespace

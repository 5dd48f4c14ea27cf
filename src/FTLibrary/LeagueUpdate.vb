Namespace FTLibrary

    <Serializable>
    Public Class LeagueUpdate

        Public Player As Object
        Public Team As Object
        Public Type As Object
        Public Types As Object

    End Class

End Namespace

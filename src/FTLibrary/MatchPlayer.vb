Namespace FTLibrary

    <Serializable>
    Public Class MatchPlayer

        Public AlertStatus As Object
        Public BenchListID As Object
        Public CurrentTime As Object
        Public FieldListID As Object
        Public FieldLocation As Object
        Public FirstName As Object
        Public FullName As Object
        Public ID As Object
        Public InjuryStatus As Object
        Public IsMonitored As Object
        Public IsSubstituted As Object
        Public LastName As Object
        Public MatchID As Object
        Public MatchPlayerInjured As Object
        Public MatchPlayerStatus As Object
        Public MatchRotations As Object
        Public MatchTime As Object
        Public MonitorListID As Object
        Public Number As Object
        Public Quarter As Object
        Public RotationID As Object
        Public RotationListID As Object
        Public Settings As Object
        Public StatCompareGridID As Object
        Public StatPercenterGridID As Object
        Public StatTeamGridID As Object
        Public Status As Object
        Public StatusTime As Object

    End Class

End Namespace

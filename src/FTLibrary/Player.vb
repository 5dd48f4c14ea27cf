Namespace FTLibrary

    <Serializable>
    Public Class Player

        Public CustomName As Object
        Public FirstName As Object
        Public FullName As Object
        Public ID As Object
        Public LastName As Object
        Public Number As Object
        Public NumberComparer As Object
        Public PlayerInjuryStatus As Object
        Public PlayerStatus As Object

    End Class

End Namespace

Namespace FTLibrary

    <Serializable>
    Public Class Stat

        Public BackColour As Object
        Public ForeColour As Object
        Public GridCompareColumns As Object
        Public GridPercenterColumns As Object
        Public GridTeamColumns As Object
        Public ID As Object
        Public Influence As Object
        Public Name As Object
        Public Type As Object

    End Class

End Namespace

Namespace FTLibrary

    <Serializable>
    Public Class MatchPlayerInjury

        Public Player As Object
        Public Quarter As Object
        Public QuarterTime As Object

    End Class

End Namespace

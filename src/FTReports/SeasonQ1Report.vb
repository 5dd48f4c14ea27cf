Namespace FTReports

    <Serializable>
    Public Class SeasonQ1Report

        Public Opposition As Object
        Public Result As Object
        Public ResultTotal As Object
        Public Rotations As Object
        Public RotationsAverage As Object
        Public RoundNumber As Object
        Public Score As Object
        Public ScoreTotal As Object
        Public Speed As Object
        Public SpeedAverage As Object
        Public Team As Object
        Public Time As Object
        Public TimeAverage As Object

    End Class

End Namespace

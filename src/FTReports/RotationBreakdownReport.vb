Namespace FTReports

    <Serializable>
    Public Class RotationBreakdownReport

        Public ID As Object
        Public Quarter As Object
        Public Rotation As Object
        Public Status As Object

    End Class

End Namespace

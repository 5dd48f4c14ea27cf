Imports FTLibrary

Namespace FTReports

    ''' <summary>The team's bench: how many bench places there are and how many can still be used.</summary>
    <Serializable>
    Public Class BenchFooter

        Public Property ActiveBench As Integer
        Public Property TotalBench As Integer

        Public Sub New(ByVal match As Match, ByVal teamType As String)
            ActiveBench = match.Team(teamType).ActiveBenchCount
            TotalBench = match.Team(teamType).TotalBenchCount
        End Sub

    End Class

End Namespace

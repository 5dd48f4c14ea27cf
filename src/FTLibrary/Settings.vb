Namespace FTLibrary

    <Serializable>
    Public Class Settings

        Public AutoReconnect As Object
        Public AutoUpdates As Object
        Public Connections As Object
        Public CurrentVersion As Object
        Public FootyEdit As Object
        Public FootyStat As Object
        Public Interchange As Object
        Public LastPlayerID As Object
        Public LeagueFileDirectory As Object
        Public MailQueue As Object
        Public MatchFileDirectory As Object
        Public MatchListSortOrder As Object
        Public MatchListSortProperty As Object
        Public MatchReportAtInterval As Object
        Public PlayerNameDisplayMode As Object
        Public PortNumber As Object
        Public QuarterLength As Object
        Public ReportSettings As Object
        Public ScoreboardAtInterval As Object
        Public UpgradeVersion As Object

    End Class

End Namespace

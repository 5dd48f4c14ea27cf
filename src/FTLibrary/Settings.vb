Namespace FTLibrary

    ''' <summary>
    ''' The program settings saved as Settings.dat. A new instance holds what a first start needs.
    ''' </summary>
    <Serializable>
    Public Class Settings

        Public Property CurrentVersion As String = ""
        Public Property UpgradeVersion As Integer = 0
        Public Property AutoUpdates As Boolean = True
        Public Property LeagueFileDirectory As String = IO.Path.Combine(DataDirectory, "Leagues")
        Public Property MatchFileDirectory As String = IO.Path.Combine(DataDirectory, "Matches")
        Public Property PortNumber As Integer = 4000
        Public Property AutoReconnect As Boolean = True
        Public Property Connections As New List(Of Connection)
        Public Property MailQueue As New List(Of MailItem)
        Public Property LastPlayerID As Integer = 1000000
        ''' <summary>
        ''' Match list column (0 league, 1 default order, 2 round, 3 teams, 4 status) and order
        ''' (1 reversed).
        ''' </summary>
        Public Property MatchListSortProperty As Integer = 1
        Public Property MatchListSortOrder As Integer = 0
        ''' <summary>
        ''' 0 default name, 2 first initial, 4 first name, 6 custom name; plus 1 to show the number.
        ''' </summary>
        Public Property PlayerNameDisplayMode As Integer = 0
        ''' <summary>
        ''' Quarter length in minutes, used for the rotation projections.
        ''' </summary>
        Public Property QuarterLength As Integer = 30
        Public Property MatchReportAtInterval As Boolean = False
        Public Property ScoreboardAtInterval As Boolean = True
        Public Property ReportSettings As New Global.FTLibrary.ReportSettings
        Public Property FootyEdit As New Global.FTLibrary.FootyEdit.Settings
        Public Property FootyStat As New Global.FTLibrary.FootyStat.Settings
        Public Property Interchange As New Global.FTLibrary.Interchange.Settings

        ''' <summary>
        ''' %LocalAppData%\LanmeRel, the folder of the program's data files.
        ''' </summary>
        Public Shared ReadOnly Property DataDirectory As String
            Get
                Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LanmeRel")
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Options of the Interchange position reports.
    ''' </summary>
    <Serializable>
    Public Class ReportSettings

        Public Property RightToLeft As Boolean = False
        Public Property ShowAlerts As Boolean = True

    End Class

End Namespace

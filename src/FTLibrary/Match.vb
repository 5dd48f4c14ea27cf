Imports System.Globalization

Namespace FTLibrary

    ''' <summary>
    ''' A match: its details, the two teams, the quarters (Quarter(1) to Quarter(4); Quarter(0) is
    ''' before the first quarter) and the FootyStat and FootyEdit parts. The default order is by
    ''' date, then round.
    ''' </summary>
    <Serializable>
    Public Class Match
        Implements IComparable(Of Match)

#Region "Details"

        ''' <summary>The file name of the match: ToString when created, with " (n)" added for a duplicate.</summary>
        Public Property Title As String = ""
        Public Property League As String = ""
        Public Property Round As String = ""
        ''' <summary>The date as dd/MM/yyyy.</summary>
        Public Property MatchDate As String = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        Public Property Venue As String = ""
        Public Property PracticeMatch As Boolean
        Public Property NABCup As Boolean
        Public Property SubstituteRules As Boolean
        Public Property RecordOppositionStatistics As Boolean
        Public Property RecordOppositionInterchange As Boolean
        Public Property SoftwareVersion As String
        Public Property UpgradeVersion As Integer

        ''' <summary>The year of the match date, which names the folder the match is saved in.</summary>
        Public ReadOnly Property Year As String
            Get
                Return DateValue().Year.ToString
            End Get
        End Property

        Public Overrides Function ToString() As String
            Dim kind As String = If(PracticeMatch, " Practice Match", If(NABCup, " NAB Challenge", ""))
            Return String.Format("{0}{1} - Round {2} - {3} vs {4}", League, kind, Round, HomeTeam.Name, AwayTeam.Name)
        End Function

#End Region

#Region "Teams"

        Public Property HomeTeam As New MatchTeam
        Public Property AwayTeam As New MatchTeam

        ''' <summary>The side named "Home" or "Away"; Nothing for any other name.</summary>
        Public ReadOnly Property Team(ByVal teamType As String) As MatchTeam
            Get
                Select Case teamType
                    Case "Home" : Return HomeTeam
                    Case "Away" : Return AwayTeam
                    Case Else : Return Nothing
                End Select
            End Get
        End Property

        ''' <summary>The name of the team ahead at the end, or "Draw".</summary>
        Public ReadOnly Property MatchResult As String
            Get
                Return Winner(HomeTeam.MatchScore, AwayTeam.MatchScore)
            End Get
        End Property

        ''' <summary>The name of the team that won the quarter, or "Draw".</summary>
        Public ReadOnly Property QuarterResult(ByVal quarterNumber As Integer) As String
            Get
                Return Winner(HomeTeam.Quarter(quarterNumber).Score, AwayTeam.Quarter(quarterNumber).Score)
            End Get
        End Property

        Private Function Winner(ByVal homeScore As Integer, ByVal awayScore As Integer) As String
            If homeScore > awayScore Then Return HomeTeam.Name
            If awayScore > homeScore Then Return AwayTeam.Name
            Return "Draw"
        End Function

#End Region

#Region "Clock"

        Public Property Quarter As MatchQuarter() = {New MatchQuarter, New MatchQuarter, New MatchQuarter, New MatchQuarter, New MatchQuarter}
        ''' <summary>0 before the first quarter starts, then the quarter being or last played.</summary>
        Public Property CurrentQuarter As Integer
        Public Property InProgress As Boolean
        Public Property IsPaused As Boolean
        Public Property ReplayQuarter As Boolean

        ''' <summary>Seconds played in the current quarter.</summary>
        Public ReadOnly Property CurrentTime As Integer
            Get
                Return Quarter(CurrentQuarter).Time
            End Get
        End Property

        ''' <summary>Seconds played in the whole match.</summary>
        Public ReadOnly Property MatchTime As Integer
            Get
                Return Quarter.Sum(Function(q) q.Time)
            End Get
        End Property

        ''' <summary>
        ''' The state of the match as the clock label shows it between quarters: "START MATCH",
        ''' "QUARTER TIME", "HALF TIME", "THREE QUARTER TIME" or "FULL TIME"; while a quarter is
        ''' played, "QUARTER n".
        ''' </summary>
        Public ReadOnly Property Status As String
            Get
                If InProgress Then Return "QUARTER " & CurrentQuarter
                Select Case CurrentQuarter
                    Case 0 : Return "START MATCH"
                    Case 1 : Return "QUARTER TIME"
                    Case 2 : Return "HALF TIME"
                    Case 3 : Return "THREE QUARTER TIME"
                    Case Else : Return "FULL TIME"
                End Select
            End Get
        End Property

        ''' <summary>The state as the Match List shows it, e.g. "Not Started", "Q2 In Progress", "Half Time".</summary>
        Public ReadOnly Property ListStatus As String
            Get
                If CurrentQuarter = 0 And Not InProgress Then Return "Not Started"
                If InProgress Then Return String.Format("Q{0} In Progress", CurrentQuarter)
                Return CultureInfo.InvariantCulture.TextInfo.ToTitleCase(Status.ToLowerInvariant)
            End Get
        End Property

        ''' <summary>How far the match has gone: 0 not started, 2q - 1 during quarter q, 2q after it.</summary>
        Private ReadOnly Property Progress As Integer
            Get
                Return CurrentQuarter * 2 - If(InProgress, 1, 0)
            End Get
        End Property

#End Region

#Region "FootyStat and FootyEdit"

        Public Property FieldPanelSize As Size
        Public Property StatCollection As List(Of Stat)
        Public Property StatGridCompareColumns As List(Of StatColumn)
        Public Property StatGridTeamColumns As List(Of StatColumn)
        Public Property StatGridPercenterColumns As List(Of StatColumn)
        Public Property CustomStatList As List(Of MatchStatCustom)
        ''' <summary>The ID the next stat is given.</summary>
        Public Property StatID As Integer
        ''' <summary>The ID the next data or video tag is given.</summary>
        Public Property TagID As Integer

#End Region

#Region "Order"

        Private Function DateValue() As Date
            Dim value As Date
            If Date.TryParseExact(MatchDate, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then Return value
            If Date.TryParse(MatchDate, value) Then Return value
            Return Date.Today
        End Function

        ''' <summary>
        ''' Sort value of a round: pre-season (P) and night series (N) rounds first, numbered rounds by
        ''' number, then elimination and qualifying, semi, preliminary and grand finals.
        ''' </summary>
        Private Shared Function RoundValue(ByVal round As String) As Integer
            Dim number As Integer
            If round Is Nothing Then round = ""
            If Integer.TryParse(round, number) Then Return number
            If round = "GF" Then Return 1003
            Select Case If(round.Length >= 2, round.Substring(0, 2), round)
                Case "PF" : Return 1002
                Case "SF" : Return 1001
                Case "EF", "QF" : Return 1000
            End Select
            If round.Length = 2 AndAlso Char.IsDigit(round(1)) Then
                If round(0) = "P"c Then Return -2
                If round(0) = "N"c Then Return -1
            End If
            Return 1004
        End Function

        Public Function CompareTo(ByVal other As Match) As Integer Implements IComparable(Of Match).CompareTo
            If other Is Nothing Then Return 1
            Dim result As Integer = DateValue().CompareTo(other.DateValue())
            If result = 0 Then result = RoundValue(Round).CompareTo(RoundValue(other.Round))
            If result = 0 Then result = String.Compare(Title, other.Title, StringComparison.CurrentCultureIgnoreCase)
            Return result
        End Function

        Public Shared ReadOnly Property LeagueComparer As IComparer(Of Match) = New MatchComparer(Function(x, y) String.Compare(x.League, y.League, StringComparison.CurrentCultureIgnoreCase))
        Public Shared ReadOnly Property RoundComparer As IComparer(Of Match) = New MatchComparer(Function(x, y) RoundValue(x.Round).CompareTo(RoundValue(y.Round)))
        Public Shared ReadOnly Property TeamComparer As IComparer(Of Match) = New MatchComparer(
            Function(x, y)
                Dim result As Integer = String.Compare(x.HomeTeam.Name, y.HomeTeam.Name, StringComparison.CurrentCultureIgnoreCase)
                If result = 0 Then result = String.Compare(x.AwayTeam.Name, y.AwayTeam.Name, StringComparison.CurrentCultureIgnoreCase)
                Return result
            End Function)
        Public Shared ReadOnly Property StatusComparer As IComparer(Of Match) = New MatchComparer(Function(x, y) x.Progress.CompareTo(y.Progress))

        ''' <summary>Orders by one key, then by the default order.</summary>
        Private Class MatchComparer
            Implements IComparer(Of Match)

            Private ReadOnly _key As Comparison(Of Match)

            Public Sub New(ByVal key As Comparison(Of Match))
                _key = key
            End Sub

            Public Function Compare(ByVal x As Match, ByVal y As Match) As Integer Implements IComparer(Of Match).Compare
                Dim result As Integer = _key(x, y)
                If result = 0 Then result = x.CompareTo(y)
                Return result
            End Function
        End Class

#End Region

    End Class

End Namespace

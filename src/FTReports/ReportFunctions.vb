Imports System.Drawing
Imports FTLibrary

Namespace FTReports

    ''' <summary>
    ''' The calculations the report rows share. The first three give the same text as the program's
    ''' CalcMinutes, CalcPercent and CalcRotationsRate, which this library cannot reach.
    ''' </summary>
    Friend Module ReportFunctions

        ''' <summary>Player and timeline status values as the program stores them.</summary>
        Friend Const FieldStatus As Integer = 0
        Friend Const BenchStatus As Integer = 1
        Friend Const SubstituteStatus As Integer = 2

        ''' <summary>3725 seconds gives "62:05"; zero gives an empty string when showBlank is True.</summary>
        Friend Function Minutes(ByVal seconds As Integer, Optional ByVal showBlank As Boolean = False) As String
            If seconds = 0 And showBlank Then Return String.Empty
            Dim span As New TimeSpan(0, 0, seconds)
            Return String.Format("{0:00}:{1:00}", span.Hours * 60 + span.Minutes, span.Seconds)
        End Function

        ''' <summary>Rounds toward 50: 1/3 gives 34, 2/3 gives 66, and 100 only for the whole.</summary>
        Friend Function Percent(ByVal time As Integer, ByVal totalTime As Integer, Optional ByVal showSymbol As Boolean = True) As String
            Dim value As Decimal = 0
            If time <> 0 And totalTime <> 0 Then value = CDec(time / totalTime * 100.0)
            value = If(value >= 50, Math.Floor(value), Math.Ceiling(value))
            Return If(showSymbol, value & "%", CStr(value))
        End Function

        ''' <summary>A time with its share, as the season reports show it: "45:00 [75%]".</summary>
        Friend Function TimeShare(ByVal time As Integer, ByVal totalTime As Integer) As String
            Return String.Format("{0} [{1}]", Minutes(time), Percent(time, totalTime))
        End Function

        ''' <summary>Rotations a minute: 5 rotations in 600 seconds gives "0.50".</summary>
        Friend Function RotationsRate(ByVal time As Integer, ByVal rotations As Integer) As String
            If time = 0 Or rotations = 0 Then Return "0.00"
            Return Math.Round(rotations / (time / 60.0), 2).ToString("N2")
        End Function

        ''' <summary>The report's colour text: a known colour by name, any other as #RRGGBB; Color.ToString text such as "Color [LightBlue]" gives "LightBlue".</summary>
        Friend Function ColourName(ByVal colour As Object) As String
            If colour Is Nothing Then Return String.Empty
            If TypeOf colour Is Color Then
                Dim value As Color = CType(colour, Color)
                If value.IsNamedColor Then Return value.Name
                Return String.Format("#{0:X2}{1:X2}{2:X2}", value.R, value.G, value.B)
            End If
            Dim text As String = CStr(colour)
            If text.Contains(" [") Then text = Split(Split(text, " [")(1), "]")(0)
            Return text
        End Function

        ''' <summary>The player's first and last name (display mode 4, as GetPlayerName shows it) without the number, which has its own column.</summary>
        Friend Function PlayerName(ByVal player As Player) As String
            Return player.FullName(4, False)
        End Function

        Friend Function GoalsFor(ByVal player As MatchPlayer) As Integer
            Dim total As Integer = 0
            For quarter As Integer = 1 To 4
                total += player.Quarter(quarter).GoalsFor
            Next
            Return total
        End Function

        Friend Function GoalsAgainst(ByVal player As MatchPlayer) As Integer
            Dim total As Integer = 0
            For quarter As Integer = 1 To 4
                total += player.Quarter(quarter).GoalsAgainst
            Next
            Return total
        End Function

        ''' <summary>
        ''' The row colours of the player lists: injury first, then bench, substitute or substituted,
        ''' else field. With alerts shown, a player under alert is red.
        ''' </summary>
        Friend Function StatusColours(ByVal player As MatchPlayer, ByVal showAlerts As Boolean) As String()
            If showAlerts And player.AlertStatus = 1 Then Return {"Red", "White"}
            Select Case player.InjuryStatus
                Case MatchPlayerInjuryStatus.Assessing
                    Return {"Yellow", "Black"}
                Case MatchPlayerInjuryStatus.Injured
                    Return {"#641E1E", "White"}
                Case MatchPlayerInjuryStatus.Iced
                    Return {"MidnightBlue", "White"}
            End Select
            Select Case player.Status
                Case BenchStatus
                    Return {"SkyBlue", "Black"}
                Case SubstituteStatus
                    If player.IsSubstituted Then Return {"#D21E1E", "White"}
                    Return {"LightGreen", "Black"}
            End Select
            Return {"AliceBlue", "Black"}
        End Function

        ''' <summary>Field time, bench time and field spells of a list of timeline entries.</summary>
        Friend Function TimelineTotals(ByVal timeline As IEnumerable(Of MatchPlayerTimeline)) As Integer()
            Dim totals(2) As Integer
            For Each entry As MatchPlayerTimeline In timeline
                If SpellStatus(entry) = FieldStatus Then
                    totals(0) += entry.Length
                    totals(2) += 1
                Else
                    totals(1) += entry.Length
                End If
            Next
            Return totals
        End Function

        ''' <summary>
        ''' Where the player was for the entry's spell. A move (OnField, OnBench, OnSubstitute) is
        ''' written before the status changes, so its Status is the old place and its Type the new one.
        ''' </summary>
        Friend Function SpellStatus(ByVal entry As MatchPlayerTimeline) As Integer
            If entry.Type >= TimelineEventValue.OnField And entry.Type <= TimelineEventValue.OnSubstitute Then Return entry.Type - TimelineEventValue.OnField
            Return entry.Status
        End Function

        ''' <summary>"Field", "Bench" or "Substitute" for a timeline status; any other gives an empty string.</summary>
        Friend Function StatusName(ByVal status As Integer) As String
            Select Case status
                Case FieldStatus
                    Return "Field"
                Case BenchStatus
                    Return "Bench"
                Case SubstituteStatus
                    Return "Substitute"
            End Select
            Return String.Empty
        End Function

    End Module

End Namespace

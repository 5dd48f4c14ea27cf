''' <summary>
''' Converts between second counts and mm:ss or h:mm:ss text, formats percentages and derives
''' rotation rates; CalcRotationsSpeed reads and writes the current quarter's events in the shared
''' GlobalMatch state.
''' </summary>
Module CalculationsModule
  Public Function CalcMinutes(ByVal seconds As Integer, Optional ByVal showBlank As Boolean = True) As String
    If seconds = 0 And showBlank = True Then Return String.Empty
    ' Hours are folded into the minute field, so 3725 seconds gives 62:05 rather than wrapping;
    ' zero gives an empty string unless showBlank is False.
    Dim timespan As TimeSpan = New TimeSpan(0, 0, seconds)
    Return String.Format("{0:00}:{1:00}", (timespan.Hours * 60) + timespan.Minutes, timespan.Seconds)
  End Function

  Public Function TimeToTicks(ByVal value As String) As Integer
    ' Reads minutes:seconds into total seconds with a blank side counted as zero, so ":30" gives
    ' 30 and "2:" gives 120.
    Return (If(Split(value, ":")(0) = "", 0, CType(Split(value, ":")(0), Integer)) * 60) + If(Split(value, ":")(1) = "", 0, CType(Split(value, ":")(1), Integer))
  End Function


  Public Function CalcSeconds(ByVal time As String) As Integer
    Dim timeArray() As String = Split(time, ":")
    If timeArray.Count = 3 Then 'Check if hours are included
      Return (CType(timeArray(0), Integer) * 60 * 60) + (CType(timeArray(1), Integer) * 60) + CType(timeArray(2), Integer)
    Else
      Return ((CType(Split(time, ":")(0), Double) * 60.0) + CType(Split(time, ":")(1), Double))
    End If
  End Function

  Public Function CalcPercent(ByVal time As Integer, ByVal totalTime As Integer, Optional ByVal showSymbol As Boolean = True) As String
    Dim percent = 0.ToString
    If time <> 0 And totalTime <> 0 Then percent = CType((time / totalTime) * 100.0, String)

    ' Values round toward 50, so 49.2 becomes 50 and 50.8 becomes 50; a zero time or total gives
    ' 0.
    If CDec(percent) >= 50 Then
      percent = Math.Floor(CDec(percent))
    Else
      percent = Math.Ceiling(CDec(percent))
    End If

    If showSymbol Then percent += "%"

    Return percent
  End Function

  Public Function CalcRotationsRate(ByVal time As Integer, ByVal rotations As Integer, Optional ByVal showString As Boolean = True) As String
    Dim rate As String = "0.00"
    ' Rotations per minute to two places, e.g. 30 rotations in 600 seconds gives 3.00; showString
    ' False leaves a bare number for callers that convert it.
    If time <> 0 And rotations <> 0 Then rate = Math.Round(rotations / (time / 60.0), 2).ToString("N2")
    If showString Then rate += " / Minute"
    Return rate
  End Function

  ''' <summary>
  ''' Each event's rate is weighted by its share of the elapsed quarter. The last event keeps its
  ''' own rate, so earlier events add their own rates, not sums. Events must not be empty.
  ''' </summary>
  Public Function CalcRotationsSpeed(ByVal team As String) As Decimal
    Dim additional As Decimal = 0
    Dim rate As Decimal = 0
    ' The last event's rate is recomputed on each call and stays 0 while that event has no time or
    ' rotations.
    GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rate = 0
    If GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Last.Time > 0 And GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations > 0 Then
      ' Dividing by ActiveBenchCount makes this a rate per active bench player.
      Dim wRate As Decimal = GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rotations / (GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Last.Time / 60) / GlobalMatch.Team(team).ActiveBenchCount
      GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Last.Rate = wRate
      wRate *= (GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Last.Time / GlobalMatch.CurrentTime)
      rate += wRate
    End If

    If GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Count > 1 Then
      For count = 0 To GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events.Count - 2
        Dim eRate As Decimal = GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events(count).Rate
        eRate *= GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Events(count).Time / GlobalMatch.CurrentTime
        rate += eRate
      Next
    End If

    ' Projects over one hour less the elapsed time, so at 600 seconds this is 3000 seconds, or 50
    ' minutes; once an hour has passed, the full hour is used again.
    Dim additionalSeconds As Integer = 60 * 60
    If GlobalMatch.CurrentTime < additionalSeconds Then
      additionalSeconds -= GlobalMatch.CurrentTime
    End If
    ' The per-player rate is scaled back up by TotalBenchCount and rounded to one decimal before
    ' the quarter's rotations are added.
    additional = (rate * (additionalSeconds / 60)) * GlobalMatch.Team(team).TotalBenchCount
    additional = Math.Round(additional, 1)

    Dim total As Decimal = GlobalMatch.Team(team).Quarter(GlobalMatch.CurrentQuarter).Rotations + additional
    total *= (GlobalSettings.QuarterLength / 60)
    Return total
  End Function
End Module

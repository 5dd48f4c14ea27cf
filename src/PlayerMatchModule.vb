Imports FTLibrary

''' <summary>
''' Helpers that turn match player state from GlobalMatch and GlobalSettings into display names,
''' button text, a one-row ListViewEX summary and snapshot records. Most routines read the active
''' quarter through GlobalMatch.CurrentQuarter, so it must be set before they are called.
''' SetMatchPlayerSettings copies a player's saved settings from GlobalModule.PlayerSettings and
''' takes the starting position from GetStartingPosition. CreatePlayerTimeline appends a record to
''' the current quarter's timeline, and UpdatePlayerTimeline later sets the Length of the last
''' record appended.
''' </summary>
Module PlayerMatchModule

    ''' <summary>
    ''' The player index 99 stands for the team itself and returns the team name, while any other
    ''' index is looked up in Players. Any team value other than "Home" or "Away" yields "Stoppage".
    ''' With no declared return type, callers receive an Object holding the string.
    ''' </summary>
    Public Function GetPlayerName(ByVal team As String, ByVal player As Integer)
        ' Return the player name based on the team and the player index
        Select Case team
            Case "Home"
                If player = 99 Then
                    Return GlobalMatch.HomeTeam.Name
                Else
                    Return GlobalMatch.HomeTeam.Players(player).FullName(4, False)
                End If
            Case "Away"
                If player = 99 Then
                    Return GlobalMatch.AwayTeam.Name
                Else
                    Return GlobalMatch.AwayTeam.Players(player).FullName(4, False)
                End If
            Case Else
                Return "Stoppage"
        End Select
    End Function

    ''' <summary>
    ''' Match IDs 0 to 17 map in blocks of six to Back, Midfield and Forward. IDs 18 to 29 cycle
    ''' Midfield, Back, Forward in groups of three, so 22 gives Back. IDs outside 0 to 29 return an
    ''' empty string.
    ''' </summary>
    Public Function GetStartingPosition(ByVal matchID As Integer) As String
        ' Return the player's default position based on match position
        Select Case matchID
            Case 0 To 5
                Return "Back"
            Case 6 To 11
                Return "Midfield"
            Case 12 To 17
                Return "Forward"
            Case 18, 21, 24, 27
                Return "Midfield"
            Case 19, 22, 25, 28
                Return "Back"
            Case 20, 23, 26, 29
                Return "Forward"
            Case Else
                Return ""
        End Select
    End Function

    Public Function PlayerFieldButtonSize() As Size
        Return New Size(149, 44)
    End Function

    Public Function PlayerFieldButtonText(ByVal playerItem As MatchPlayer, ByVal displayNumber As Boolean) As String
        ' Return the player button text
        Dim buttonText As String = playerItem.FullName(GlobalSettings.PlayerNameDisplayMode, displayNumber)
        ' Names over 16 characters keep their first 16 and gain "...", so a 20-character name
        ' becomes 19 characters.
        If buttonText.Length > 16 Then
            buttonText = buttonText.Substring(0, 16) & "..."
        End If
        ' The second line shows field minutes, the quarter percentage, the match percentage and
        ' the rotations in the current quarter, each separated by two spaces.
        Return buttonText & vbNewLine & CalcMinutes(playerItem.CurrentTime, False) & "  " & CalcPercent(playerItem.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True) & "  " & CalcPercent(playerItem.MatchTime, GlobalMatch.MatchTime, True) & "  " & playerItem.Quarter(GlobalMatch.CurrentQuarter).Rotations
    End Function

    ''' <summary>
    ''' This matches PlayerFieldButtonText except that the name is never truncated.
    ''' </summary>
    Public Function PlayerPositionButtonText(ByVal playerItem As MatchPlayer, ByVal displayNumber As Boolean) As String
        ' Return the player button text
        Dim buttonText As String = playerItem.FullName(GlobalSettings.PlayerNameDisplayMode, displayNumber)
        Return buttonText & vbNewLine & CalcMinutes(playerItem.CurrentTime, False) & "  " & CalcPercent(playerItem.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True) & "  " & CalcPercent(playerItem.MatchTime, GlobalMatch.MatchTime, True) & "  " & playerItem.Quarter(GlobalMatch.CurrentQuarter).Rotations
    End Function

    ''' <summary>
    ''' The loop scans the list in order and stops at the first matching ID. If no ID matches, the
    ''' player's settings are left as they were, including Position.
    ''' </summary>
    Public Sub SetMatchPlayerSettings(ByRef player As MatchPlayer)
        ' Set the default match player settings
        For Each saProp As MatchPlayerSettings In GlobalModule.PlayerSettings
            If saProp.ID = player.ID Then
                player.Settings.DisableAlerts = saProp.DisableAlerts
                player.Settings.MinutesAlert = saProp.MinutesAlert
                player.Settings.MinutesWarning = saProp.MinutesWarning
                player.Settings.PercentAlert = saProp.PercentAlert
                player.Settings.PercentWarning = saProp.PercentWarning
                player.Settings.Quarter(1) = saProp.Quarter(1)
                player.Settings.Quarter(2) = saProp.Quarter(2)
                player.Settings.Quarter(3) = saProp.Quarter(3)
                player.Settings.Quarter(4) = saProp.Quarter(4)
                player.Settings.RotationColour = saProp.RotationColour
                ' The position comes from the player's MatchID, not from the saved settings.
                player.Settings.Position = GetStartingPosition(player.MatchID)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a headerless, non-scrolling details view with a single row. The column widths total
    ''' 145, which fits within the control's width of 147.
    ''' </summary>
    Public Function PlayerFieldListView(ByVal player As MatchPlayer) As ListViewEX
        ' Create the player button data structure
        Dim playerDataStructure As New ListViewEX
        playerDataStructure.View = View.Details
        playerDataStructure.FullRowSelect = False
        playerDataStructure.Scrollable = False
        playerDataStructure.HeaderStyle = ColumnHeaderStyle.None
        With playerDataStructure
            .Size = New Size(147, 21)
            .Font = New Font("Tahoma", 8, FontStyle.Regular)
            ' Create the data columns
            .Columns.Add("Time", 39, HorizontalAlignment.Center)
            .Columns.Add("Q%", 41, HorizontalAlignment.Center)
            .Columns.Add("M%", 41, HorizontalAlignment.Center)
            .Columns.Add("Rotations", 24, HorizontalAlignment.Center)
        End With

        ' Add the initial data
        Dim dataItem As ListViewItem
        ' A substituted player shows "-" instead of field minutes.
        Dim minutes As String = "-"
        If Not player.IsSubstituted Then
            minutes = CalcMinutes(player.CurrentTime, False)
        End If
        ' The last column uses MatchRotations for the whole match. The button text functions use
        ' the current quarter's rotations instead.
        dataItem = New ListViewItem(New String() {minutes, CalcPercent(player.Quarter(GlobalMatch.CurrentQuarter).Time, GlobalMatch.CurrentTime, True), CalcPercent(player.MatchTime, GlobalMatch.MatchTime, True), CStr(player.MatchRotations)})
        ' Without this, the item's style overrides each subitem and the three background colours
        ' below would not show. The first column keeps the default colours.
        dataItem.UseItemStyleForSubItems = False
        With dataItem
            .SubItems.Item(1).BackColor = Color.AntiqueWhite
            .SubItems.Item(2).BackColor = Color.LemonChiffon
            .SubItems.Item(3).BackColor = Color.LavenderBlush
        End With

        ' Add the list item to the player button
        playerDataStructure.Items.Add(dataItem)
        Return playerDataStructure
    End Function

    ''' <summary>
    ''' Copies a snapshot of the player, with QuarterTime taken from the current quarter. The
    ''' function has no declared return type, so it returns Object.
    ''' </summary>
    Public Function GetMatchPlayerExtended(ByVal player As MatchPlayer)
        ' Gets and returns a match player object
        Dim matchPlayerExtended As New MatchPlayerExtended
        matchPlayerExtended.CurrentTime = player.CurrentTime
        matchPlayerExtended.FieldLocation = player.FieldLocation
        matchPlayerExtended.InjuryStatus = player.InjuryStatus
        matchPlayerExtended.MatchID = player.MatchID
        matchPlayerExtended.Position = player.Settings.Position
        matchPlayerExtended.QuarterTime = player.Quarter(GlobalMatch.CurrentQuarter).Time
        matchPlayerExtended.MatchTime = player.MatchTime
        matchPlayerExtended.RotationColour = player.Settings.RotationColour
        matchPlayerExtended.Status = player.Status
        matchPlayerExtended.IsSubstituted = player.IsSubstituted
        Return matchPlayerExtended
    End Function

    Public Sub CreatePlayerTimeline(ByRef player As MatchPlayer, ByVal timelineType As Integer)
        ' Creates a new player timeline record
        Dim timeLine As New MatchPlayerTimeline
        timeLine.QuarterTime = GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time
        timeLine.MatchTime = GlobalMatch.MatchTime
        timeLine.Type = timelineType
        timeLine.Status = player.Status
        timeLine.InjuryStatus = player.InjuryStatus
        timeLine.RotationColour = player.Settings.RotationColour
        timeLine.FieldTime = player.Quarter(GlobalMatch.CurrentQuarter).Time
        timeLine.BenchTime = GlobalMatch.Quarter(GlobalMatch.CurrentQuarter).Time - player.Quarter(GlobalMatch.CurrentQuarter).Time
        timeLine.MatchFieldTime = player.MatchTime
        timeLine.MatchBenchTime = GlobalMatch.MatchTime - player.MatchTime
        timeLine.IsSubstituted = player.IsSubstituted
        timeLine.Position = player.Settings.Position
        player.Quarter(GlobalMatch.CurrentQuarter).Timeline.Add(timeLine)
    End Sub

    Public Sub UpdatePlayerTimeline(ByRef player As MatchPlayer)
        ' Updates the last player timeline record
        If player.Quarter(GlobalMatch.CurrentQuarter).Timeline.Count > 0 Then
            ' The length is the player's StatusTime, capped at GlobalMatch.CurrentTime. For
            ' example, a StatusTime of 320 with a CurrentTime of 300 gives 300. The Count check
            ' skips quarters that have no records yet.
            player.Quarter(GlobalMatch.CurrentQuarter).Timeline(player.Quarter(GlobalMatch.CurrentQuarter).Timeline.Count - 1).Length = If(player.StatusTime > GlobalMatch.CurrentTime, GlobalMatch.CurrentTime, player.StatusTime)
        End If
    End Sub

End Module

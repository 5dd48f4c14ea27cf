' Holds the application-wide state that forms share: the current match, settings, license
' certificate, log, network identity, and references to the open match forms. SetMatchStatistics
' gives a match its statistic and grid column definitions from the settings the first time it
' runs. It also maps each statistic to the grid columns it feeds. ShowMatchForm reads the
' certificate to choose which match form to open and records the resulting network role.
' AdjustClock shifts a quarter's clock and, through AdjustClockTeam, every time recorded against
' that quarter and later ones. ImportLeague copies a league file into the league directory, and
' CRoundToValue turns round labels into sortable integers.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Module GlobalModule

    ''' <summary>
    ''' Set by ShowMatchForm whenever the selector form is opened, either for a trial certificate or
    ''' when more than one mode is licensed.
    ''' </summary>
    Private _MatchSelectorFormThread As MatchSelectorForm
    Public Property MatchSelectorFormThread() As MatchSelectorForm
        Get
            Return _MatchSelectorFormThread
        End Get
        Set(ByVal value As MatchSelectorForm)
            _MatchSelectorFormThread = value
        End Set
    End Property
    ''' <summary>
    ''' ShowMatchForm resets this and InterchangeFormThread to Nothing on the licensed path before
    ''' opening a form, so after that path at most one of them refers to a form.
    ''' </summary>
    Private _FootyStatFormThread As FootyStat.MatchForm
    Public Property FootyStatFormThread() As FootyStat.MatchForm
        Get
            Return _FootyStatFormThread
        End Get
        Set(ByVal value As FootyStat.MatchForm)
            _FootyStatFormThread = value
        End Set
    End Property
    Private _InterchangeFormThread As Interchange.MatchForm
    Public Property InterchangeFormThread() As Interchange.MatchForm
        Get
            Return _InterchangeFormThread
        End Get
        Set(ByVal value As Interchange.MatchForm)
            _InterchangeFormThread = value
        End Set
    End Property

    ''' <summary>
    ''' Columns whose Type is "Statistic" match a single stat by ID. Any other column is an
    ''' aggregate matched by its Statistic name against the stat's Type. For example, a "Kick" stat
    ''' belongs to "Total Kicks", "Kicking Efficiency", "Total Disposals" and "Disposal Efficiency"
    ''' columns.
    ''' </summary>
    Private Function StatBelongsInColumn(ByVal statItem As FTLibrary.Stat, ByVal columnItem As FTLibrary.StatColumn) As Boolean

        Select Case columnItem.Type
            Case "Statistic"
                ' A "Statistic" column with a different ID does not fall into the aggregate test;
                ' it reaches the final Return False.
                If statItem.ID = columnItem.ID Then

                    Return True

                End If
            Case Else
                ' VB And/Or do not short-circuit, so every comparison is evaluated. A "Handball"
                ' stat matches "Total Handballs", "Handball Efficiency" and both disposal columns.
                ' "Mark" and "Percenter" each match one total column.
                If (statItem.Type = "Kick" And (columnItem.Statistic = "Total Kicks" Or columnItem.Statistic = "Kicking Efficiency")) Or
                   (statItem.Type = "Handball" And (columnItem.Statistic = "Total Handballs" Or columnItem.Statistic = "Handball Efficiency")) Or
                   ((statItem.Type = "Kick" Or statItem.Type = "Handball") And (columnItem.Statistic = "Total Disposals" Or columnItem.Statistic = "Disposal Efficiency")) Or
                   (statItem.Type = "Mark" And columnItem.Statistic = "Total Marks") Or
                   (statItem.Type = "Percenter" And columnItem.Statistic = "Total 1%ers") Then

                    Return True

                End If
        End Select

        Return False

    End Function

    ''' <summary>
    ''' Does work only while the match has no StatCollection, so a second call for the same match
    ''' changes nothing. The match is given the settings' collection and column lists by assignment,
    ''' then each stat's three column-index lists are rebuilt.
    ''' </summary>
    Public Sub SetMatchStatistics()
        Dim stat As FTLibrary.Stat

        If GlobalMatch.StatCollection Is Nothing Then

            GlobalMatch.StatCollection = GlobalSettings.FootyStat.StatCollection
            GlobalMatch.StatGridCompareColumns = GlobalSettings.FootyStat.StatGridCompareColumns
            GlobalMatch.StatGridTeamColumns = GlobalSettings.FootyStat.StatGridTeamColumns
            GlobalMatch.StatGridPercenterColumns = GlobalSettings.FootyStat.StatGridPercenterColumns

            For Each stat In GlobalMatch.StatCollection

                ' New lists are created for every stat, so indexes from an earlier mapping are not
                ' kept.
                stat.GridCompareColumns = New List(Of Integer)
                stat.GridTeamColumns = New List(Of Integer)
                stat.GridPercenterColumns = New List(Of Integer)

                For item As Integer = 0 To GlobalMatch.StatGridCompareColumns.Count - 1

                    If StatBelongsInColumn(stat, GlobalMatch.StatGridCompareColumns(item)) Then

                        ' Indexes are recorded two past the column's list position; the first
                        ' column in the list (item 0) is stored as 2, the third as 4.
                        stat.GridCompareColumns.Add(item + 2)

                    End If

                Next

                For item As Integer = 0 To GlobalMatch.StatGridTeamColumns.Count - 1

                    If StatBelongsInColumn(stat, GlobalMatch.StatGridTeamColumns(item)) Then

                        stat.GridTeamColumns.Add(item + 2)

                    End If

                Next

                For item As Integer = 0 To GlobalMatch.StatGridPercenterColumns.Count - 1

                    If StatBelongsInColumn(stat, GlobalMatch.StatGridPercenterColumns(item)) Then

                        stat.GridPercenterColumns.Add(item + 2)

                    End If

                Next

            Next

        End If

    End Sub

#Region "Network Parameters"

    ''' <summary>
    ''' Defaults to False, and nothing in this module sets it.
    ''' </summary>
    Private _superAdminMode As Boolean = False
    Public Property SuperAdminMode() As Boolean
        Get
            Return _superAdminMode
        End Get
        Set(ByVal value As Boolean)
            _superAdminMode = value
        End Set
    End Property
    ''' <summary>
    ''' Starts at -1. IsNetworkClient treats only positive IDs as a client, so both -1 and 0 mean
    ''' not a client.
    ''' </summary>
    Private _networkID As Integer = -1
    Public Property MyNetworkID() As Integer
        Get
            Return _networkID
        End Get
        Set(ByVal value As Integer)
            _networkID = value
        End Set
    End Property
    ''' <summary>
    ''' -1 means no role. ShowMatchForm resets it to -1 on each licensed call, then sets a
    ''' NetworkType value only when it opens a single-mode form.
    ''' </summary>
    Private _networkType As Integer = -1
    Public Property MyNetworkType() As Integer
        Get
            Return _networkType
        End Get
        Set(ByVal value As Integer)
            _networkType = value
        End Set
    End Property
    Public Function IsNetworkClient() As Boolean

        Return _networkID > 0

    End Function


#End Region

#Region "Global Objects and Property Setters/Getters"

    Private _globalCertificate As FTLibrary.Certificate
    Public Property GlobalCertificate() As FTLibrary.Certificate
        Get
            Return _globalCertificate
        End Get
        Set(ByVal value As FTLibrary.Certificate)
            _globalCertificate = value
        End Set
    End Property

    Private _globalSettings As FTLibrary.Settings
    Public Property GlobalSettings() As FTLibrary.Settings
        Get
            Return _globalSettings
        End Get
        Set(ByVal value As FTLibrary.Settings)
            _globalSettings = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list, so callers can add to it before any assignment.
    ''' </summary>
    Private _playerSettings As New List(Of FTLibrary.MatchPlayerSettings)
    Public Property PlayerSettings() As List(Of FTLibrary.MatchPlayerSettings)
        Get

            Return _playerSettings

        End Get
        Set(ByVal value As List(Of FTLibrary.MatchPlayerSettings))

            _playerSettings = value

        End Set
    End Property

    Private _globalMatch As FTLibrary.Match
    Public Property GlobalMatch() As FTLibrary.Match
        Get

            Return _globalMatch

        End Get
        Set(ByVal value As FTLibrary.Match)

            _globalMatch = value

        End Set
    End Property

    ''' <summary>
    ''' Has no initializer and stays Nothing until something assigns a list.
    ''' </summary>
    Private _globalLog As List(Of FTLibrary.Log)
    Public Property GlobalLog() As List(Of FTLibrary.Log)
        Get

            Return _globalLog

        End Get
        Set(ByVal value As List(Of FTLibrary.Log))

            _globalLog = value

        End Set
    End Property

    Public ReadOnly Property DataFileDirectory() As String
        Get

            ' Builds a folder path under the per-user local application data folder; the folder is
            ' not created here.
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LanmeRel")

        End Get
    End Property

#End Region

    ''' <summary>
    ''' Any exception from the ping, such as a host that cannot be resolved, is reported as False
    ''' instead of being thrown.
    ''' </summary>
    Public Function CheckForActiveInternet() As Boolean

        Try

            Return My.Computer.Network.Ping(My.Settings.PingHost)

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' The target file name comes from the loaded league's Name, not from the name of the file the
    ''' user picked. An existing file with that name needs confirmation before it is overwritten.
    ''' </summary>
    Public Sub ImportLeague()

        Dim myOpenLeagueDialog As New OpenFileDialog

        With myOpenLeagueDialog
            .DefaultExt = My.Resources.DataFileExtension
            .Filter = String.Format("Data Files|*{0}", My.Resources.DataFileExtension)
        End With

        If myOpenLeagueDialog.ShowDialog() = DialogResult.OK Then

            Try
                Dim myLeague As FTLibrary.League = LanmeRel.LoadModule.LoadLeague(myOpenLeagueDialog.FileName)

                Dim aryFiles() As FileInfo
                Dim objFile As FileInfo
                Dim objDirectory As DirectoryInfo

                ' The directory scan only decides whether to ask; the match uses exact string
                ' equality between the league name plus extension and each file name.
                objDirectory = New DirectoryInfo(GlobalSettings.LeagueFileDirectory)
                aryFiles = objDirectory.GetFiles
                For Each objFile In aryFiles

                    If myLeague.Name & My.Resources.DataFileExtension = objFile.Name Then

                        ' Cancel leaves without writing anything. OK stops the scan and goes on to
                        ' overwrite.
                        If MessageBox.Show(String.Format("This will overwrite the {0} league file.{1}Do you want to continue?", myLeague.Name, ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then

                            Exit Sub

                        End If

                        Exit For

                    End If

                Next

                ' FileMode.Create makes a new file or truncates an existing one, then the whole
                ' League object is written with BinaryFormatter.
                Using myFileStream As New FileStream(Path.Combine(GlobalSettings.LeagueFileDirectory, myLeague.Name & My.Resources.DataFileExtension), FileMode.Create)
                    Dim myFormatter As New BinaryFormatter

                    myFormatter.Serialize(myFileStream, myLeague)
                End Using

                MessageBox.Show(String.Format("The {0} league file was imported successfully.", myLeague.Name), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            Catch ex As Exception

                ' Failures while loading, listing the directory or writing all end here; they are
                ' logged with code 263 and shown to the user, so no partial success message
                ' appears.
                LogMessage(263, ex.Message)
                MessageBox.Show(String.Format("Error: Unable to import selected league.{0}{1}", ControlChars.NewLine, ex.Message), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Ranks round labels so sorting by value puts them in order: P1–P9 give -2, N1–N9 give -1,
    ''' numeric rounds give their own number, and finals give 1000–1003. Any other label gives 1004.
    ''' For example, "QF2" gives 1000, "12" gives 12, "GF" gives 1003 and "XYZ" gives 1004.
    ''' </summary>
    Public Function CRoundToValue(ByVal round As String) As Integer

        If round = "P1" Or round = "P2" Or round = "P3" Or round = "P4" Or round = "P5" Or round = "P6" Or round = "P7" Or round = "P8" Or round = "P9" Then

            Return -2

        ElseIf round = "N1" Or round = "N2" Or round = "N3" Or round = "N4" Or round = "N5" Or round = "N6" Or round = "N7" Or round = "N8" Or round = "N9" Then

            Return -1

        ElseIf IsNumeric(round) Then

            ' IsNumeric accepts forms such as "3.5", which CInt rounds to 4. A number outside the
            ' Integer range makes CInt throw instead of returning.
            Return CInt(round)

        ElseIf round = "EF" Or round = "EF1" Or round = "EF2" Or round = "EF3" Or round = "EF4" Or round = "QF" Or round = "QF1" Or round = "QF2" Or round = "QF3" Or round = "QF4" Then

            ' Elimination and qualifying finals share 1000, so they sort as equal.
            Return 1000

        ElseIf round = "SF" Or round = "SF1" Or round = "SF2" Or round = "SF3" Or round = "SF4" Then

            Return 1001

        ElseIf round = "PF" Or round = "PF1" Or round = "PF2" Then

            Return 1002

        ElseIf round = "GF" Then

            Return 1003

        Else

            Return 1004

        End If

    End Function

    ''' <summary>
    ''' Returns True only when a form was shown. Trial certificates open the selector unless
    ''' expired. Licensed certificates count their enabled modes; the FootyEdit mode is counted only
    ''' without a network connection. More than one mode opens the selector. Exactly one opens that
    ''' mode's form directly, even if its license has expired, as long as the match has started
    ''' (CurrentQuarter &gt; 0).
    ''' </summary>
    Public Function ShowMatchForm(ByVal networkConnection As Boolean) As Boolean

        If GlobalCertificate.TrialFlag Then

            If GlobalCertificate.IsExpired() Then

                MessageBox.Show(String.Format("Your trial has now expired.{0}If you have a valid license file, please import this using the License menu at the top of the screen.{0}If you wish to purchase a license, please contact support@vendor.example.", ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ShowMatchForm = False

            Else

                MatchSelectorFormThread = New MatchSelectorForm
                MatchSelectorFormThread.Show()
                ShowMatchForm = True

            End If

        Else

            Dim numTypes As Integer = 0

            If Not networkConnection AndAlso GlobalCertificate.FootyEditFlag() Then

                numTypes += 1

            End If

            If GlobalCertificate.FootyStatFlag() Then

                numTypes += 1

            End If

            If GlobalCertificate.InterchangeFlag() Then

                numTypes += 1

            End If

            ' Clears the previous role and form references before choosing, so a rejected call
            ' leaves none of them set.
            MyNetworkType = -1
            FootyStatFormThread = Nothing
            InterchangeFormThread = Nothing

            If numTypes > 1 Then

                MatchSelectorFormThread = New MatchSelectorForm
                MatchSelectorFormThread.Show()
                ShowMatchForm = True

            ElseIf numTypes = 1 Then

                ' Because And is not short-circuit, GlobalMatch.CurrentQuarter is read here
                ' whenever this branch runs. Example: only FootyStatFlag is set,
                ' FootyStatIsExpired is True and CurrentQuarter is 2, so this test fails and the
                ' next one opens the FootyStat form.
                If GlobalCertificate.FootyEditFlag() And (GlobalMatch.CurrentQuarter > 0 Or Not GlobalCertificate.FootyEditIsExpired()) And Not networkConnection Then

                    MyNetworkType = NetworkType.FootyEdit
                    My.Forms.LanmeRel_FootyEdit_MatchForm.Show()
                    ShowMatchForm = True

                ElseIf GlobalCertificate.FootyStatFlag() And (GlobalMatch.CurrentQuarter > 0 Or Not GlobalCertificate.FootyStatIsExpired()) Then

                    ' This instance takes the server role and tells clients, before the form
                    ' opens, which client type to initialise as.
                    MyNetworkType = NetworkType.Server
                    NetworkModule.SendNetworkMessage(NetworkMessage.InitialiseClient, CStr(NetworkType.FootyStatClient))

                    FootyStatFormThread = New FootyStat.MatchForm
                    FootyStatFormThread.Show()
                    ShowMatchForm = True

                ElseIf GlobalCertificate.InterchangeFlag() And (GlobalMatch.CurrentQuarter > 0 Or Not GlobalCertificate.InterchangeIsExpired()) Then

                    MyNetworkType = NetworkType.InterchangeServer
                    NetworkModule.SendNetworkMessage(NetworkMessage.InitialiseClient, CStr(NetworkType.InterchangeClient))

                    InterchangeFormThread = New Interchange.MatchForm
                    InterchangeFormThread.Show()
                    ShowMatchForm = True

                Else

                    ' Reached when the single licensed mode has expired and the match has not
                    ' started, or when this call does not meet the single flag's other conditions.
                    MessageBox.Show(String.Format("Your license has now expired.{0}If you have a valid license file, please import this using the License menu at the top of the Match List screen.{0}If you wish to purchase a license, please contact support@vendor.example.", ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    ShowMatchForm = False

                End If

            Else

                ' Reached with no enabled modes, including when only the FootyEdit mode is
                ' licensed and a network connection is requested.
                MessageBox.Show(String.Format("Invalid license.{0}Please contact support@vendor.example.", ControlChars.NewLine), My.Resources.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ShowMatchForm = False

            End If

        End If

    End Function
    ''' <summary>
    ''' A negative seconds value shortens the quarter. The away team's times are shifted only when
    ''' opposition interchanges are recorded, since otherwise they are not tracked.
    ''' </summary>
    Public Sub AdjustClock(ByVal quarter As Integer, ByVal seconds As Integer)

        Dim matchQtr As FTLibrary.MatchQuarter

        matchQtr = GlobalMatch.Quarter(quarter)

        matchQtr.Time += seconds

        AdjustClockTeam("Home", quarter, seconds)

        If GlobalMatch.RecordOppositionInterchange Then

            AdjustClockTeam("Away", quarter, seconds)

        End If

    End Sub

    ''' <summary>
    ''' Shifts one team's recorded times for a clock change. QuarterTime values move only within the
    ''' adjusted quarter. MatchTime values move in that quarter and every later quarter up to
    ''' CurrentQuarter, because cumulative times include the adjusted quarter. Whether a player
    ''' counts as on the field is always read from that player's first timeline entry in the
    ''' adjusted quarter.
    ''' </summary>
    Private Sub AdjustClockTeam(ByVal teamType As String, ByVal quarter As Integer, ByVal seconds As Integer)

        ' Makes sure each player object's CurrentTime is shifted once even when the player appears
        ' in several entries. A player with three timeline entries in the quarter gets +seconds
        ' once, not three times.
        Dim playerList As New List(Of Integer)
        Dim matchTimeline As FTLibrary.MatchTeamTimeline
        For Each matchTimeline In GlobalMatch.Team(teamType).Quarter(quarter).Timeline

            matchTimeline.QuarterTime += seconds

            If GlobalMatch.Team(teamType).Players(matchTimeline.Player.MatchID).Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then

                matchTimeline.Player.QuarterTime += seconds

            End If

            If Not playerList.Contains(matchTimeline.Player.MatchID) Then

                matchTimeline.Player.CurrentTime += seconds
                playerList.Add(matchTimeline.Player.MatchID)

            End If

        Next

        Dim currQtr As Integer
        ' Example: quarter 2 gains 30 seconds while CurrentQuarter is 4, so every MatchTime in
        ' quarters 2, 3 and 4 gains 30.
        For currQtr = quarter To GlobalMatch.CurrentQuarter

            For Each matchTimeline In GlobalMatch.Team(teamType).Quarter(currQtr).Timeline

                matchTimeline.MatchTime += seconds

                If GlobalMatch.Team(teamType).Players(matchTimeline.Player.MatchID).Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then

                    matchTimeline.Player.MatchTime += seconds

                End If

            Next

        Next

        ' Reused for injuries so CurrentTime is again shifted once per player within this list.
        playerList.Clear()

        Dim matchInjury As FTLibrary.MatchPlayerInjury
        For Each matchInjury In GlobalMatch.Team(teamType).Injuries

            ' Only injuries in the adjusted quarter move their quarter-relative times; injuries in
            ' later quarters move only match time below.
            If matchInjury.Quarter = quarter Then

                matchInjury.QuarterTime += seconds

                If GlobalMatch.Team(teamType).Players(matchInjury.Player.MatchID).Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then

                    matchInjury.Player.QuarterTime += seconds

                End If

                If Not playerList.Contains(matchInjury.Player.MatchID) Then

                    matchInjury.Player.CurrentTime += seconds
                    playerList.Add(matchInjury.Player.MatchID)

                End If

            End If

            If (matchInjury.Quarter >= quarter) Then

                If GlobalMatch.Team(teamType).Players(matchInjury.Player.MatchID).Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then

                    matchInjury.Player.MatchTime += seconds

                End If

            End If

        Next

        ' Reused once more so each goal player's CurrentTime is shifted once.
        playerList.Clear()

        Dim matchGoal As FTLibrary.MatchTeamGoal
        Dim matchPlayer As FTLibrary.MatchPlayerExtended
        For Each matchGoal In GlobalMatch.Team(teamType).Quarter(quarter).GoalList

            matchGoal.QuarterTime += seconds

            For Each matchPlayer In matchGoal.Players

                If GlobalMatch.Team(teamType).Players(matchPlayer.MatchID).Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then

                    matchPlayer.QuarterTime += seconds

                End If
                If Not playerList.Contains(matchPlayer.MatchID) Then

                    matchPlayer.CurrentTime += seconds
                    playerList.Add(matchPlayer.MatchID)

                End If

            Next

        Next

        ' Goals in the adjusted and later quarters carry cumulative match times, so their players'
        ' MatchTime moves as well.
        For currQtr = quarter To GlobalMatch.CurrentQuarter
            For Each matchGoal In GlobalMatch.Team(teamType).Quarter(currQtr).GoalList
                For Each matchPlayer In matchGoal.Players
                    If GlobalMatch.Team(teamType).Players(matchPlayer.MatchID).Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then

                        matchPlayer.MatchTime += seconds

                    End If
                Next
            Next
        Next

        Dim teamPlayer As FTLibrary.MatchPlayer
        Dim matchPlayerTimeline As FTLibrary.MatchPlayerTimeline
        Dim matchPlayerQuarter As FTLibrary.MatchPlayerQuarter
        Dim matchPlayerPosition As FTLibrary.MatchPlayerRotation

        For Each teamPlayer In GlobalMatch.Team(teamType).Players

            ' Only the first timeline entry of each player's quarter is lengthened.
            matchPlayerTimeline = teamPlayer.Quarter(quarter).Timeline(0)
            matchPlayerTimeline.Length += seconds

            ' Field players also gain quarter playing time and time in the position named by their
            ' first timeline entry.
            If teamPlayer.Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then

                matchPlayerQuarter = teamPlayer.Quarter(quarter)
                matchPlayerQuarter.Time += seconds

                matchPlayerPosition = teamPlayer.Quarter(quarter).Position(teamPlayer.Quarter(quarter).Timeline(0).Position)
                matchPlayerPosition.Time += seconds

            End If

            For Each matchPlayerTimeline In teamPlayer.Quarter(quarter).Timeline
                ' Entries with QuarterTime 0 are left alone, so entries at the start of the
                ' quarter keep their place. Field or bench time is chosen from the first entry's
                ' status.
                If matchPlayerTimeline.QuarterTime > 0 Then
                    matchPlayerTimeline.QuarterTime += seconds
                    If teamPlayer.Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then
                        matchPlayerTimeline.FieldTime += seconds
                    Else
                        matchPlayerTimeline.BenchTime += seconds
                    End If
                End If

            Next

            For currQtr = quarter To GlobalMatch.CurrentQuarter

                For Each matchPlayerTimeline In teamPlayer.Quarter(currQtr).Timeline
                    ' Only entries with positive MatchTime move. In the adjusted quarter the field
                    ' or bench totals change only for entries that also have positive QuarterTime;
                    ' later quarters' entries always change.
                    If matchPlayerTimeline.MatchTime > 0 Then

                        matchPlayerTimeline.MatchTime += seconds

                        If currQtr <> quarter Or matchPlayerTimeline.QuarterTime > 0 Then

                            If teamPlayer.Quarter(quarter).Timeline(0).Status = FTLibrary.MatchPlayer.MatchPlayerStatus.Field Then
                                matchPlayerTimeline.MatchFieldTime += seconds
                            Else
                                matchPlayerTimeline.MatchBenchTime += seconds
                            End If

                        End If

                    End If

                Next

            Next

        Next

        Dim matchEvent As FTLibrary.MatchTeamEvent
        ' Moves the quarter's first event. Rotation speed is recalculated only after every time
        ' above has been shifted, so it reflects the adjusted values.
        matchEvent = GlobalMatch.Team(teamType).Quarter(quarter).Events(0)
        matchEvent.Time += seconds
        GlobalMatch.Team(teamType).Quarter(quarter).RotationSpeed = CalculationsModule.CalcRotationsSpeed(teamType)

    End Sub

End Module

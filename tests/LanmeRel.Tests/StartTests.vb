' The program keeps its state in shared modules and one data folder, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start job: the splash screen's load, with %LocalAppData% in a new temporary folder (Mono
''' reads it from XDG_DATA_HOME).
''' </summary>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly _localAppData As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", _localAppData)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
        If Directory.Exists(_localAppData) Then Directory.Delete(_localAppData, True)
    End Sub

    Private Shared Sub Start()
        Using splash As New SplashScreenForm
            splash.Show()
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartCreatesTrialCertificateAndInstallsBundledLeagues()
        Start()

        Dim expiry As String = Format(Now.AddDays(14), "dd/MM/yyyy")
        Assert.StartsWith(_localAppData, DataFileDirectory)
        Assert.True(GlobalCertificate.TrialFlag)
        Assert.Equal(expiry, GlobalCertificate.ExpiryDate)
        Assert.False(GlobalCertificate.IsExpired())

        ' The next start reads the same trial back from Pass.dat.
        GlobalCertificate = Nothing
        LoadCertificate()
        Assert.Equal(expiry, GlobalCertificate.ExpiryDate)

        For Each leagueName In {"AFL", "NEAFL", "SANFL", "TAC Cup", "TSL", "VFL", "WAFL"}
            Dim league As League = LoadLeague(leagueName)
            Assert.Equal(leagueName, league.Name)
            Assert.NotEmpty(league.Teams)
            Assert.All(league.Teams, Sub(team) Assert.True(team.Players.Count >= 22, team.Name))
        Next
    End Sub

    <Fact>
    Public Sub NewerBundledLeagueKeepsListChangesAndNewerLeagueFileStays()
        Start()

        ' An older VFL file holding a player added in List Management.
        Dim vfl As League = LoadLeague("VFL")
        Dim added As New Player With {.ID = 99999, .FirstName = "New", .LastName = "Player", .Number = "45"}
        vfl.Version = 1
        vfl.Teams.Clear()
        vfl.Updates.Add(New LeagueUpdate With {.Type = LeagueUpdate.Types.Addition, .Team = "Coburg", .Player = added})
        SaveLeague(vfl)

        ' A WAFL file newer than the bundled one.
        Dim wafl As League = LoadLeague("WAFL")
        wafl.Version = 29991231
        wafl.Teams.RemoveAt(0)
        SaveLeague(wafl)

        Start()

        vfl = LoadLeague("VFL")
        Assert.True(vfl.Version > 1)
        Assert.Contains(vfl.Teams.Single(Function(team) team.Name = "Coburg").Players, Function(player) player.ID = 99999)
        Assert.Equal(wafl.Teams.Count, LoadLeague("WAFL").Teams.Count)
    End Sub

End Class

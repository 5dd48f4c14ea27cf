' The program keeps its state in shared modules and one data folder, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start job: the splash screen's load (ProgramTest starts it in a new, empty data folder).
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    Private Shared Sub StartAgain()
        Using splash As New SplashScreenForm
            splash.Show()
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartCreatesTrialCertificateAndInstallsBundledLeagues()
        Dim expiry As String = Format(Now.AddDays(14), "dd/MM/yyyy")
        Assert.StartsWith(LocalAppData, DataFileDirectory)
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
    Public Sub NewerBundledLeagueKeepsListChangesAndSameVersionFileStays()
        ' An older VFL file holding a player added in List Management.
        Dim vfl As League = LoadLeague("VFL")
        Dim added As New Player With {.ID = 99999, .FirstName = "New", .LastName = "Player", .Number = "45"}
        vfl.Version = 1
        vfl.Teams.Clear()
        vfl.Updates.Add(New LeagueUpdate With {.Type = LeagueUpdate.Types.Addition, .Team = "Coburg", .Player = added})
        SaveLeague(vfl)

        ' A WAFL file of the bundled version, with a club removed.
        Dim wafl As League = LoadLeague("WAFL")
        wafl.Teams.RemoveAt(0)
        SaveLeague(wafl)

        StartAgain()

        vfl = LoadLeague("VFL")
        Assert.True(vfl.Version > 1)
        Assert.Contains(vfl.Teams.Single(Function(team) team.Name = "Coburg").Players, Function(player) player.ID = 99999)
        Assert.Equal(wafl.Teams.Count, LoadLeague("WAFL").Teams.Count)
    End Sub

End Class

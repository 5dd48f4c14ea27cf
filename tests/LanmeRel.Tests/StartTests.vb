''' <summary>
''' The start job: the splash screen's load on a machine where the program has never run.
''' %LocalAppData% is a new temporary folder (Mono reads it from XDG_DATA_HOME).
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartCreatesTrialCertificateAndInstallsBundledLeagues()
        Dim localAppData As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", localAppData)
        Try
            Using splash As New SplashScreenForm
                splash.Show()
            End Using

            Dim expiry As String = Format(Now.AddDays(14), "dd/MM/yyyy")
            Assert.True(GlobalCertificate.TrialFlag)
            Assert.Equal(expiry, GlobalCertificate.ExpiryDate)
            Assert.False(GlobalCertificate.IsExpired())
            Assert.StartsWith(localAppData, DataFileDirectory)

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
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
            Directory.Delete(localAppData, True)
        End Try
    End Sub

End Class

''' <summary>
''' The trial and expiry rules every product check rests on.
''' </summary>
Public Class CertificateTests

    <Fact>
    Public Sub BlankCertificateIsATrialThatExpiresAfterItsDays()
        Dim trial As New Certificate
        Assert.True(trial.TrialFlag)
        Assert.False(trial.ActivationRequiredFlag)
        Assert.Equal("Full", trial.InterchangeLicense)

        ' Until the splash gives it a date the trial counts as expired.
        Assert.True(trial.IsExpired)
        Assert.True(trial.FootyStatIsExpired)

        trial.ExpiryDate = Format(Now.AddDays(14), "dd/MM/yyyy")
        Assert.Equal(14, trial.Remaining)
        Assert.False(trial.IsExpired)
        Assert.False(trial.FootyEditIsExpired)
        Assert.Equal(" - Trial (14 days remaining)", trial.TitleExtension)

        ' The expiry day itself has no day left.
        trial.ExpiryDate = Format(Now, "dd/MM/yyyy")
        Assert.Equal(0, trial.Remaining)
        Assert.True(trial.InterchangeIsExpired)

        ' Once recorded, a later date (a clock turned back) does not revive it.
        trial.ExpiredFlag = True
        trial.ExpiryDate = Format(Now.AddDays(10), "dd/MM/yyyy")
        Assert.True(trial.IsExpired)
        Assert.Equal(" - Trial Expired", trial.TitleExtension)
    End Sub

    <Fact>
    Public Sub OnlyExpiringProductsOfALicenceExpire()
        Dim licence As New Certificate With {.TrialFlag = False, .ExpiryDate = "31/12/2014", .FootyEditType = 0, .FootyStatType = 1, .FootyStatExpiryFlag = False}
        Assert.True(licence.IsExpired)
        Assert.False(licence.FootyEditFlag)
        Assert.Equal("N/A", licence.FootyEditLicense)
        Assert.Equal("Lite", licence.FootyStatLicense)
        Assert.False(licence.FootyStatIsExpired)
        Assert.True(licence.InterchangeIsExpired)
        Assert.Equal("", licence.TitleExtension)
    End Sub

End Class

Imports GARDALOR.Recht.Api
Imports Xunit

''' <summary>Part 005: licence check and the web API answers held as defaults in the settings.</summary>
Public Class ApiTests

    <Fact>
    Public Sub NoKeyIsRefusedAndGetsNoOnlineAccess()
        Dim lic As New LicenseCheck.License("", "")
        Assert.False(lic.IsLicenseValid())
        Assert.False(lic.IsActivated)
        Dim errors As LicenseCheck.LicenseMatchingErrors = lic.FullCheck
        ' An empty key may be reported as a missing number or as a general error, so either flag
        ' passes.
        Assert.True(errors.HasFlag(LicenseCheck.LicenseMatchingErrors.NumberMissing) OrElse errors.HasFlag(LicenseCheck.LicenseMatchingErrors.ErrorsOccured))
    End Sub

    <Fact>
    Public Sub ForgedKeyIsRefused()
        Dim lic As New LicenseCheck.License("BELTENIX367-PROFESSIONAL-21-X-MAX-AAAAA-BBBBB-CCCC-DDDD-EEEE-FFFF-GGGG", "1234-5678-9ABC")
        Assert.False(lic.IsLicenseValid())
        Assert.False(lic.IsActivated)
        ' The And keeps only the two flags of interest, so a nonzero result means at least one of
        ' them is set.
        Assert.NotEqual(0, CInt(lic.FullCheck And (LicenseCheck.LicenseMatchingErrors.InvalidNumber Or LicenseCheck.LicenseMatchingErrors.ErrorsOccured)))
    End Sub

    <Fact>
    Public Sub DefaultProductInfoGivesBaseRateAndVatByDate()
        Dim info As api_product_info = New api_product_info().OBJECT_LOADED
        Assert.NotNull(info)
        Assert.Equal(-0.88D, info.ezb.zinssatz)
        Assert.Equal("Forderungsaufstellung", info.product.name)
        ' MwStSatz is checked against this info, so it is first placed in the shared webData,
        ' where it stays set for later tests.
        webData.ProductInfo = info
        Assert.Equal(16D, webData.MwStSatz(#8/1/2020#))
        Assert.Equal(19D, webData.MwStSatz(#6/1/2021#))
        Assert.Equal(15D, webData.MwStSatz(#1/1/1995#))
    End Sub

    <Theory>
    <InlineData("2026-12-14 23:00", False, True)>
    <InlineData("2026-12-15 01:00", False, False)>
    <InlineData("2026-12-15 01:00", True, True)>
    Public Sub ProductInfoIsFetchedOncePerDay(lastRetrieve As String, cacheEmpty As Boolean, due As Boolean)
        ' Retrieval is due when the last fetch was on an earlier calendar day or the cache is
        ' empty. With now at 15.12. 10:00, a fetch at 23:00 on 14.12. is due, but one at 01:00 the
        ' same day is not.
        Assert.Equal(due, ApiRetriever.ProductInfoRetrievalDue(CDate(lastRetrieve), cacheEmpty, #12/15/2026 10:00#))
    End Sub

End Class

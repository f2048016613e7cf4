' The licence key rule the login's licence check rests on.
Public Class LicenceTests
    <Fact>
    Public Sub CheckLicenseKeyDays_GivesTheDaysToTheKeysDateOnlyForThisMachine()
        Dim strMac As String = DashboardLoad.GetMacAddress()
        Dim strKey As String = Registration.GenerateLicenseKey(Today.AddDays(20), strMac)
        ' The key is for today plus 20 days and this machine's address. The 20–25 range leaves
        ' room for how the remaining days are counted.
        Assert.InRange(Registration.CheckLicenseKeyDays(strKey, False), 20, 25)
        ' Changes only the address's first character, to 1 if it was 9 and to 9 otherwise, so the
        ' address always differs.
        Dim strOther As String = Registration.GenerateLicenseKey(Today.AddDays(20), If(strMac.StartsWith("9"), "1", "9") & strMac.Substring(1))
        ' A key for another machine, an empty key and an unreadable key all give zero days.
        Assert.Equal(0, Registration.CheckLicenseKeyDays(strOther, False))
        Assert.Equal(0, Registration.CheckLicenseKeyDays("", False))
        Assert.Equal(0, Registration.CheckLicenseKeyDays("garbled-key", False))
    End Sub
End Class

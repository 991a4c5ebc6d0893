Imports System.Text.RegularExpressions

Public Class HelperTests
    <Fact>
    Public Sub EmailValidatorAcceptsAnAddressAndRefusesText()
        Assert.True(EmailValidator.IsMatch("ann@example.org", EmailValidator.Expessão_Validadora_Email, RegexOptions.IgnoreCase))
        Assert.False(EmailValidator.IsMatch("ann.example.org", EmailValidator.Expessão_Validadora_Email, RegexOptions.IgnoreCase))
    End Sub

    <Fact>
    Public Sub VersionComparerFindsOnlyANewerVersion()
        Assert.True(VersionComparer("1.2.0.0", "1.1.9.9"))
        Assert.False(VersionComparer("1.1.9.9", "1.1.9.9"))
        Assert.False(VersionComparer("1.0", "1.1"))
    End Sub
End Class

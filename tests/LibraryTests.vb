''' <summary>
''' Exercises the licensing library without forms. Signing keys must survive saving and loading with
''' and without a password, and a signed license must verify with its key's public half and return
''' every field. Altered text, another key, a past date and non-XML text each fail with their own
''' message, and the developer license's shared XML is reset afterwards.
''' </summary>
Public Class LibraryTests

    Private Shared Function TempFile() As String
        Return Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".xml")
    End Function

    ''' <summary>
    ''' An empty password takes SaveFile's plain key XML path; any other gives a ProtectedKey
    ''' element.
    ''' </summary>
    <Theory>
    <InlineData("")>
    <InlineData("secret")>
    Public Sub SigningKey_SurvivesSaveAndLoad(ByVal password As String)
        Dim key As New LicenseSigningKey
        Dim file As String = TempFile()
        key.SaveFile(file, password)

        Dim loaded As New LicenseSigningKey
        loaded.LoadFile(file, password)
        Assert.Equal(key.PrivateKeyXML, loaded.PrivateKeyXML)
        Assert.Equal(key.PrivateKeyHash, loaded.PrivateKeyHash)
    End Sub

    <Fact>
    Public Sub ProtectedKey_WrongOrEmptyPassword_Throws()
        Dim file As String = TempFile()
        Call New LicenseSigningKey().SaveFile(file, "secret")
        Assert.DoesNotContain("<RSAKeyValue>", IO.File.ReadAllText(file))

        ' Empty and wrong passwords fail at different steps, so any exception type passes.
        Assert.ThrowsAny(Of Exception)(Sub() Call New LicenseSigningKey().LoadFile(file))
        Assert.ThrowsAny(Of Exception)(Sub() Call New LicenseSigningKey().LoadFile(file, "wrong"))
    End Sub

    <Fact>
    Public Sub GeneratedLicense_VerifiesWithItsPublicKey_AndReturnsEveryField()
        Dim key As New LicenseSigningKey
        Dim expiry As Date = Date.Now.AddDays(30)
        ' Restrictions' outer spaces check that whitespace survives signing and parsing.
        Dim lic As New License With {.ProductName = "Widget", .OwnerName = "Jane Doe", .SerialNumber = "ABCDE-12345",
            .Restrictions = " one seat ", .ExpirationDate = expiry, .ExpirationCheckOnlineOnly = True, .HardwareID = "HW",
            .LicenseInfo1 = "i1", .LicenseInfo2 = "i2", .LicenseInfo3 = "i3"}

        Dim msg As String = String.Empty
        Dim result As License = Nothing
        Assert.True(New LicenseVerification(key.PublicKeyXML).VerifyLicenseXML(lic.GeneratedSignedLicenseXML(key), msg, result))
        Assert.Equal({"Widget", "Jane Doe", "ABCDE-12345", " one seat ", "HW", "i1", "i2", "i3"},
                     {result.ProductName, result.OwnerName, result.SerialNumber, result.Restrictions, result.HardwareID, result.LicenseInfo1, result.LicenseInfo2, result.LicenseInfo3})
        ' RoundtripKind keeps the date's kind and every tick, so the parsed date equals expiry
        ' exactly.
        Assert.Equal(expiry, result.ExpirationDate)
        Assert.True(result.ExpirationCheckOnlineOnly)
    End Sub

    <Fact>
    Public Sub LicenseWithoutExpirationDate_NeverExpires()
        Dim key As New LicenseSigningKey
        Dim msg As String = String.Empty
        Dim result As License = Nothing
        ' A fresh License has ExpirationDate Date.MinValue, which VerifyLicenseXML skips in its
        ' expiry check.
        Assert.True(New LicenseVerification(key.PublicKeyXML).VerifyLicenseXML(New License().GeneratedSignedLicenseXML(key), msg, result))
        Assert.Equal(Date.MinValue, result.ExpirationDate)
    End Sub

    <Fact>
    Public Sub AlteredLicense_OrAnotherKey_FailsWithMessage()
        Dim key As New LicenseSigningKey
        Dim xml As String = New License With {.OwnerName = "Jane Doe"}.GeneratedSignedLicenseXML(key)

        Dim msg As String = String.Empty
        ' Changing one field's text changes the signed bytes, so the old signature no longer
        ' matches.
        Assert.False(New LicenseVerification(key.PublicKeyXML).VerifyLicenseXML(xml.Replace("Jane Doe", "John Doe"), msg, Nothing))
        Assert.Contains("altered", msg)

        msg = String.Empty
        ' A freshly made key did not sign xml, so verification fails.
        Assert.False(New LicenseVerification(New LicenseSigningKey().PublicKeyXML).VerifyLicenseXML(xml, msg, Nothing))
        Assert.Contains("altered", msg)
    End Sub

    <Fact>
    Public Sub ExpiredLicense_FailsWithMessage()
        Dim key As New LicenseSigningKey
        Dim xml As String = New License With {.ExpirationDate = Date.Now.AddDays(-1)}.GeneratedSignedLicenseXML(key)
        Dim msg As String = String.Empty
        Assert.False(New LicenseVerification(key.PublicKeyXML).VerifyLicenseXML(xml, msg, Nothing))
        Assert.Contains("expired", msg)
    End Sub

    <Fact>
    Public Sub TextThatIsNoLicense_OrAKeyThatIsNone_IsRefused()
        Dim msg As String = String.Empty
        ' Plain text is no XML, so parsing fails and the not-a-license message results.
        Assert.False(New LicenseVerification(New LicenseSigningKey().PublicKeyXML).VerifyLicenseXML("not a license", msg, Nothing))
        Assert.Contains("not a license", msg)
        Assert.ThrowsAny(Of Exception)(Function() New LicenseVerification(String.Empty))
    End Sub

    <Fact>
    Public Sub DeveloperLicense_IsInvalidWithoutXML_AndWhenSignedByAnyOtherKey()
        Try
            DeveloperLicense.LicenseXML = Nothing
            Assert.False(DeveloperLicense.ValidateDeveloperLicense())
            ' Signed by a new key, not the vendor's, so even a well-formed license is refused.
            DeveloperLicense.LicenseXML = New License With {.ProductName = "Toolbox"}.GeneratedSignedLicenseXML(New LicenseSigningKey)
            Assert.False(DeveloperLicense.ValidateDeveloperLicense())
        Finally
            ' LicenseXML is shared static state, so it is cleared whatever the asserts do.
            DeveloperLicense.LicenseXML = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub HashOfFile_GivesUppercaseSHA1()
        Dim file As String = TempFile()
        IO.File.WriteAllText(file, "abc")
        ' WriteAllText writes UTF-8 without a byte order mark, so the hash covers exactly the
        ' three bytes of abc.
        Assert.Equal("A9993E364706816ABA3E25717850C26C9CD0D89D", New SHA1().hashOfFile(file))
    End Sub

End Class

''' <summary>
''' Checks license files against the public key of the key pair that signed them.
''' </summary>
Public Class LicenseVerification

    Private ReadOnly PublicKey As New RSACryptoServiceProvider

    ''' <summary>An empty or malformed key throws.</summary>
    Public Sub New(ByVal publicKeyXML As String)
        PublicKey.FromXmlString(publicKeyXML)
    End Sub

    ''' <summary>
    ''' True, with lic filled from the file, when the signature holds and the license has not
    ''' expired; otherwise False, with msg saying why.
    ''' </summary>
    Public Function VerifyLicenseXML(ByVal xml As String, ByRef msg As String, ByRef lic As License) As Boolean
        Dim doc As XElement
        Try
            ' Whitespace is kept, so fields with leading or trailing spaces read back as signed.
            doc = XElement.Parse(xml, LoadOptions.PreserveWhitespace)
        Catch ex As XmlException
            doc = Nothing
        End Try
        If doc Is Nothing OrElse doc.Name <> "License" OrElse doc.Element("Signature") Is Nothing OrElse License.FieldNames.Any(Function(n) doc.Element(n) Is Nothing) Then
            msg = "The text is not a license file."
            Return False
        End If

        Dim values As String() = License.FieldNames.Select(Function(n) doc.Element(n).Value).ToArray
        Dim valid As Boolean
        Try
            valid = PublicKey.VerifyData(License.SignedData(values), "SHA256", Convert.FromBase64String(doc.Element("Signature").Value))
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is CryptographicException
            valid = False
        End Try
        If valid = False Then
            msg = "The signature is wrong, or the license was altered."
            Return False
        End If

        Dim signed As License = License.FromFieldValues(values)
        If signed.ExpirationDate <> Date.MinValue AndAlso signed.ExpirationDate < Date.Now Then
            msg = "The license expired on " & signed.ExpirationDate & "."
            Return False
        End If
        lic = signed
        Return True
    End Function

End Class

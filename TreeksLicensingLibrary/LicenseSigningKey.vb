''' <summary>
''' The RSA key pair that signs licenses. Its file holds either the plain private key XML or, with
''' a password, the private key encrypted with AES under a key derived from that password.
''' </summary>
Public Class LicenseSigningKey

    Private Const KeySize As Integer = 2048
    Private Const PasswordIterations As Integer = 10000

    Friend KeyPair As New RSACryptoServiceProvider(KeySize)

    Public ReadOnly Property PrivateKeyXML As String
        Get
            Return KeyPair.ToXmlString(True)
        End Get
    End Property

    Public ReadOnly Property PublicKeyXML As String
        Get
            Return KeyPair.ToXmlString(False)
        End Get
    End Property

    ''' <summary>The first 16 hex digits of the private key's SHA-1: short enough for the toolbox's label.</summary>
    Public ReadOnly Property PrivateKeyHash As String
        Get
            Return SHA1.HashOfBytes(Encoding.UTF8.GetBytes(PrivateKeyXML)).Substring(0, 16)
        End Get
    End Property

    Public Sub SaveFile(ByVal FileName As String, Optional ByVal Password As String = "")
        Dim keyXML As String = PrivateKeyXML
        Dim doc As XElement = XElement.Parse(keyXML)
        If Password <> String.Empty Then
            Dim salt As Byte() = RandomBytes(16)
            Using cipher As Aes = CreateCipher(Password, salt)
                Dim plain As Byte() = Encoding.UTF8.GetBytes(keyXML)
                Dim data As Byte() = cipher.CreateEncryptor.TransformFinalBlock(plain, 0, plain.Length)
                doc = New XElement("ProtectedKey", New XElement("Salt", Convert.ToBase64String(salt)), New XElement("IV", Convert.ToBase64String(cipher.IV)), New XElement("Data", Convert.ToBase64String(data)))
            End Using
        End If
        doc.Save(FileName)
    End Sub

    Public Sub LoadFile(ByVal FileName As String, Optional ByVal Password As String = "")
        Dim doc As XElement = XElement.Load(FileName)
        Dim keyXML As String = doc.ToString(SaveOptions.DisableFormatting)
        If doc.Name = "ProtectedKey" Then
            If Password = String.Empty Then Throw New CryptographicException("The key file is protected by a password.")
            Using cipher As Aes = CreateCipher(Password, Convert.FromBase64String(doc.Element("Salt").Value))
                cipher.IV = Convert.FromBase64String(doc.Element("IV").Value)
                Dim data As Byte() = Convert.FromBase64String(doc.Element("Data").Value)
                ' A wrong password fails here on the padding, or below on the key XML.
                keyXML = Encoding.UTF8.GetString(cipher.CreateDecryptor.TransformFinalBlock(data, 0, data.Length))
            End Using
        End If
        Dim loaded As New RSACryptoServiceProvider
        loaded.FromXmlString(keyXML)
        KeyPair = loaded
    End Sub

    Private Shared Function CreateCipher(ByVal Password As String, ByVal salt As Byte()) As Aes
        Dim cipher As Aes = Aes.Create
        Using kdf As New Rfc2898DeriveBytes(Password, salt, PasswordIterations)
            cipher.Key = kdf.GetBytes(32)
        End Using
        Return cipher
    End Function

End Class

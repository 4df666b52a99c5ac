Public Module RandomText

    Private Const Characters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"

    ''' <summary>
    ''' That many random characters from A-Z and 0-9, as used for serial numbers.
    ''' </summary>
    Public Function GenerateRandomString(ByVal length As Integer) As String
        Return New String(RandomBytes(length).Select(Function(b) Characters(b Mod Characters.Length)).ToArray)
    End Function

    Friend Function RandomBytes(ByVal count As Integer) As Byte()
        Dim bytes(count - 1) As Byte
        Using rng As New RNGCryptoServiceProvider
            rng.GetBytes(bytes)
        End Using
        Return bytes
    End Function

End Module

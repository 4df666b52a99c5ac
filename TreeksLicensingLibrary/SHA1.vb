''' <summary>
''' SHA-1 hashes as 40 uppercase hex digits, the form that the toolbox keeps in txtValidHash.
''' </summary>
Public Class SHA1

    Public Function hashOfFile(ByVal path As String) As String
        ' A missing file has no hash: the callers compare the text and report the mismatch.
        If File.Exists(path) = False Then Return String.Empty
        Return HashOfBytes(File.ReadAllBytes(path))
    End Function

    Friend Shared Function HashOfBytes(ByVal data As Byte()) As String
        Using sha As New SHA1Managed
            Return BitConverter.ToString(sha.ComputeHash(data)).Replace("-", String.Empty)
        End Using
    End Function

End Class

''' <summary>
''' A license's fields, and the signed XML license file made from them.
''' </summary>
Public Class License

    Public Property ProductName As String = String.Empty
    Public Property OwnerName As String = String.Empty
    Public Property SerialNumber As String = String.Empty
    Public Property Restrictions As String = String.Empty
    ''' <summary>Date.MinValue means that the license never expires.</summary>
    Public Property ExpirationDate As Date = Date.MinValue
    Public Property ExpirationCheckOnlineOnly As Boolean
    Public Property HardwareID As String = String.Empty
    Public Property LicenseInfo1 As String = String.Empty
    Public Property LicenseInfo2 As String = String.Empty
    Public Property LicenseInfo3 As String = String.Empty

    ''' <summary>The elements of a license file, in the order in which their text is signed.</summary>
    Friend Shared ReadOnly FieldNames As String() = {"ProductName", "OwnerName", "SerialNumber", "Restrictions", "ExpirationDate", "ExpirationCheckOnlineOnly", "HardwareID", "LicenseInfo1", "LicenseInfo2", "LicenseInfo3"}

    Public Function GeneratedSignedLicenseXML(ByVal key As LicenseSigningKey) As String
        Dim values As String() = {ProductName, OwnerName, SerialNumber, Restrictions, XmlConvert.ToString(ExpirationDate, XmlDateTimeSerializationMode.RoundtripKind), XmlConvert.ToString(ExpirationCheckOnlineOnly), HardwareID, LicenseInfo1, LicenseInfo2, LicenseInfo3}
        Dim doc As New XElement("License", FieldNames.Select(Function(name, i) New XElement(name, values(i))))
        doc.Add(New XElement("Signature", Convert.ToBase64String(key.KeyPair.SignData(SignedData(values), "SHA256"))))
        Return doc.ToString
    End Function

    ''' <summary>
    ''' The bytes that the signature covers: each field's text behind its length, so that no other
    ''' set of fields gives the same bytes.
    ''' </summary>
    Friend Shared Function SignedData(ByVal values As String()) As Byte()
        Return Encoding.UTF8.GetBytes(String.Concat(values.Select(Function(v) v.Length & ":" & v)))
    End Function

    Friend Shared Function FromFieldValues(ByVal values As String()) As License
        Return New License With {.ProductName = values(0), .OwnerName = values(1), .SerialNumber = values(2), .Restrictions = values(3),
            .ExpirationDate = XmlConvert.ToDateTime(values(4), XmlDateTimeSerializationMode.RoundtripKind), .ExpirationCheckOnlineOnly = XmlConvert.ToBoolean(values(5)),
            .HardwareID = values(6), .LicenseInfo1 = values(7), .LicenseInfo2 = values(8), .LicenseInfo3 = values(9)}
    End Function

End Class

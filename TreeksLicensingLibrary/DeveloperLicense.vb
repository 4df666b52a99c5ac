''' <summary>
''' The developer license that lifts the toolbox's demo mode. It must be signed by the vendor's
''' key, whose public half alone is held here.
''' </summary>
Public Class DeveloperLicense

    Private Const VendorPublicKeyXML As String = "<RSAKeyValue><Modulus>x275KL/DCmqpGPEZTLG+HFERmjKgPX9xpnAH1e46+N9IrUXnVoz+v2omXaQB8zCB48TUPNA4o3cTvKbhUjSRTZyGH12vWRj9cSvMf7XzUNoYaZY39BcrZoG3gl7lBZhGpIKUwMP0iyxq3B9vOzzP3F6wgdyUcYFytghTDhA/uTr9GHmix71Lg07NS5jn+zGxuM/0hEfVFheTpBKELfhFwSPtmV+V00O9hFDOFk9qUyUQKK/tloX3n8Qa86wlUU6vCWCTSKrdj2U/qKXh0jj0l7PoFL1e1CjME3DFepFUNad+hFlLV6a2C4MmSaxMitCsvvotw456s4we6OUnOBNfKw==</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"

    Public Shared LicenseXML As String

    Public Shared Function ValidateDeveloperLicense() As Boolean
        If String.IsNullOrEmpty(LicenseXML) Then Return False
        Return New LicenseVerification(VendorPublicKeyXML).VerifyLicenseXML(LicenseXML, String.Empty, Nothing)
    End Function

End Class

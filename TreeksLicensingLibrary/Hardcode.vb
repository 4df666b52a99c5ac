''' <summary>
''' Names that the toolbox and the library share: where the developer license's path is kept,
''' the file copied beside the library, and the variable that names the Windows folder.
''' </summary>
Public Class Hardcode

    Public Const DevLicenseRegKeyPath As String = "HKEY_CURRENT_USER\Software\Treeks Licensing Library\"
    Public Const DevLicenseRegKeyName As String = "Developer Toolbox License Path"
    Public Const LibFilenameTemplate As String = "DeveloperLicense.xml"
    Public Const WindowsEnvironmentVariable As String = "windir"

End Class

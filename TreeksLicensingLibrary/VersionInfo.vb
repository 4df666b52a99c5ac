''' <summary>
''' Gives the version number of the assembly that contains this class.
''' </summary>
Public Class VersionInfo

    Public Shared ReadOnly Property AssemblyVersion As Version
        Get
            Return GetType(VersionInfo).Assembly.GetName.Version
        End Get
    End Property

End Class

Public Class HardwareID

    ''' <summary>
    ''' A hash of this machine's network adapters' physical addresses and its name. The addresses
    ''' are sorted, so the order in which the system lists the adapters does not matter.
    ''' </summary>
    Public Shared ReadOnly Property ActualHardwareID As String
        Get
            Dim parts As List(Of String) = NetworkInterface.GetAllNetworkInterfaces.Select(Function(n) n.GetPhysicalAddress.ToString).OrderBy(Function(a) a).ToList
            parts.Add(Environment.MachineName)
            Return SHA1.HashOfBytes(Encoding.UTF8.GetBytes(String.Join("|", parts)))
        End Get
    End Property

End Class

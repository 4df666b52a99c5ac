' Stand-in for regsvr32.exe and .NET 4.0's RegAsm.exe, the Windows registration tools that the
' toolbox's Register COM tab runs and that this machine lacks. It registers nothing: it takes the
' switches and the file, and says whether that file is there to be registered. With /s, like
' regsvr32, it prints nothing, and only its exit code tells.
Module Program

    Function Main(ByVal args As String()) As Integer
        ' A switch is a slash and one letter; a path here starts with a slash too, so only those go.
        Dim file As String = String.Join(" ", args.Where(Function(a) a.StartsWith("/") = False OrElse a.Length > 2))
        Dim silent As Boolean = args.Contains("/s")
        If IO.File.Exists(file) Then
            If silent = False Then Console.WriteLine("Registered " & file & ".")
            Return 0
        End If
        If silent = False Then Console.Error.WriteLine("File not found: " & file)
        Return 1
    End Function

End Module

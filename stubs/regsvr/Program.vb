' Stand-in for regsvr32.exe and regsvr64.exe, the Windows registration tools that the toolbox's
' Register COM tab runs and that this machine lacks. It registers nothing: it takes the switches
' and the file, and says whether that file is there to be registered.
Module Program

    Function Main(ByVal args As String()) As Integer
        ' A switch is a slash and one letter; a path here starts with a slash too, so only those go.
        Dim file As String = String.Join(" ", args.Where(Function(a) a.StartsWith("/") = False OrElse a.Length > 2))
        If IO.File.Exists(file) Then
            Console.WriteLine("Registered " & file & ".")
            Return 0
        End If
        Console.Error.WriteLine("File not found: " & file)
        Return 1
    End Function

End Module

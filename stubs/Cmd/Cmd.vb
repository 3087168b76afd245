' Stands in for Windows' command interpreter CMD.exe, for "CMD /c command arguments": it runs
' the command (a program found on PATH, ".exe" added when the name has none) with the given
' arguments in the current folder, waits for it and returns its exit code.
Module Cmd
    Function Main(args As String()) As Integer
        Dim i As Integer = Array.FindIndex(args, Function(a) a.Equals("/c", StringComparison.OrdinalIgnoreCase))
        If i < 0 OrElse i + 1 >= args.Length Then Return 0
        Dim name As String = args(i + 1)
        If Path.GetExtension(name) = "" Then name &= ".exe"
        Dim found As String = Environment.GetEnvironmentVariable("PATH").Split(Path.PathSeparator).
            Select(Function(d) Path.Combine(d, name)).FirstOrDefault(Function(f) File.Exists(f))
        If found Is Nothing Then
            Console.Error.WriteLine("'" & args(i + 1) & "' is not recognized as an internal or external command.")
            Return 1
        End If
        ' Mono on Linux splits the argument text as a POSIX shell does, so each argument goes in
        ' single quotes.
        Dim rest As String = String.Join(" ", args.Skip(i + 2).Select(Function(a) "'" & a.Replace("'", "'\''") & "'"))
        Using p As Process = Process.Start(New ProcessStartInfo(found, rest) With {.UseShellExecute = False})
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function
End Module

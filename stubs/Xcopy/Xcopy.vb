' Stands in for Windows' xcopy.exe: xcopy source [destination] [/s] [/d] [/f] [/y].
' The source is a folder (its files are copied) or one file; the destination is a folder,
' made when missing. /s copies subfolders too (none left empty), /d copies only files newer
' than their copy, /f lists each file "source -> destination", /y overwrites without asking
' (files are always overwritten here). Hidden files are skipped, as xcopy does without /h.
' Paths may use backslashes. Exit code 0, or 4 when the source is not found.
Module Xcopy
    Private subdirs, newerOnly, list As Boolean
    Private copied As Integer

    Function Main(args As String()) As Integer
        Dim paths As New List(Of String)
        For Each a As String In args
            ' A switch group is "/" and one letter, repeated ("/s/d/f/y"); else a path.
            If a.StartsWith("/") AndAlso a.Split("/"c).Skip(1).All(Function(sw) sw.Length = 1) Then
                For Each sw As String In a.Split("/"c)
                    Select Case sw.ToLowerInvariant()
                        Case "s" : subdirs = True
                        Case "d" : newerOnly = True
                        Case "f" : list = True
                    End Select
                Next
            Else
                paths.Add(a.Replace("\"c, "/"c))
            End If
        Next
        Dim source As String = paths(0)
        Dim dest As String = If(paths.Count > 1, paths(1), ".")
        If Directory.Exists(source) Then
            CopyFolder(source, dest)
        ElseIf File.Exists(source) Then
            CopyFile(source, Path.Combine(dest, Path.GetFileName(source)))
        Else
            Console.WriteLine("File not found - " & Path.GetFileName(source))
            Console.WriteLine("0 File(s) copied")
            Return 4
        End If
        Console.WriteLine(copied & " File(s) copied")
        Return 0
    End Function

    Sub CopyFolder(source As String, dest As String)
        For Each f As String In Directory.GetFiles(source).OrderBy(Function(x) x)
            If (File.GetAttributes(f) And FileAttributes.Hidden) = 0 Then CopyFile(f, Path.Combine(dest, Path.GetFileName(f)))
        Next
        If subdirs Then
            For Each d As String In Directory.GetDirectories(source).OrderBy(Function(x) x)
                If (File.GetAttributes(d) And FileAttributes.Hidden) = 0 Then CopyFolder(d, Path.Combine(dest, Path.GetFileName(d)))
            Next
        End If
    End Sub

    Sub CopyFile(source As String, dest As String)
        If newerOnly AndAlso File.Exists(dest) AndAlso File.GetLastWriteTimeUtc(source) <= File.GetLastWriteTimeUtc(dest) Then Return
        Directory.CreateDirectory(Path.GetDirectoryName(dest))
        If list Then Console.WriteLine(Path.GetFullPath(source) & " -> " & Path.GetFullPath(dest))
        File.Copy(source, dest, True)
        copied += 1
    End Sub
End Module

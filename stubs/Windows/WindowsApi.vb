' Stands in for the Windows API calls GetPrivateProfileStringA, WritePrivateProfileStringA
' (kernel32) and GetInputState (user32), which the program declared and Mono cannot load.
' The INI file is UTF-8 text; backslashes in its path become '/', and a file whose name differs
' only in case is the same file. Sections and keys match whatever their case.
' GetInputState: Mono's Windows Forms gives no public way to see whether keyboard or mouse
' input is waiting in its X11 queue, so this always answers 0 (no input waiting); callers then
' pump messages on their own count instead of at once.
Namespace WindowsApi
    Public Module ProfileApi
        Private Function FindFile(fileName As String) As String
            Dim path As String = fileName.Replace("\"c, "/"c)
            If IO.File.Exists(path) Then Return path
            Dim dir As String = IO.Path.GetDirectoryName(path)
            If dir = "" Then dir = "."
            If IO.Directory.Exists(dir) Then
                For Each f As String In IO.Directory.GetFiles(dir)
                    If String.Equals(IO.Path.GetFileName(f), IO.Path.GetFileName(path), StringComparison.OrdinalIgnoreCase) Then Return f
                Next
            End If
            Return path
        End Function

        Private Function SectionName(line As String) As String
            Dim t As String = line.Trim()
            If t.StartsWith("[") AndAlso t.Contains("]") Then Return t.Substring(1, t.IndexOf("]"c) - 1).Trim()
            Return Nothing
        End Function

        ' Index of the line holding key in section (keyLine), and of the section header and
        ' the last line of that section's entries; -1 when not found.
        Private Sub Locate(lines As List(Of String), section As String, key As String, ByRef head As Integer, ByRef last As Integer, ByRef keyLine As Integer)
            head = -1 : last = -1 : keyLine = -1
            Dim inside As Boolean = False
            For i As Integer = 0 To lines.Count - 1
                Dim s As String = SectionName(lines(i))
                If s IsNot Nothing Then
                    If inside Then Exit For
                    inside = String.Equals(s, section, StringComparison.OrdinalIgnoreCase)
                    If inside Then head = i : last = i
                ElseIf inside AndAlso lines(i).Trim() <> "" AndAlso Not lines(i).TrimStart().StartsWith(";") Then
                    last = i
                    Dim eq As Integer = lines(i).IndexOf("="c)
                    If keyLine < 0 AndAlso eq >= 0 AndAlso String.Equals(lines(i).Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then keyLine = i
                End If
            Next
        End Sub

        Public Function GetPrivateProfileString(lpApplicationName As String, lpKeyName As String, lpDefault As String,
                                                lpReturnedString As System.Text.StringBuilder, nSize As Integer, lpFileName As String) As Integer
            Dim value As String = If(lpDefault, "").TrimEnd()
            Dim path As String = FindFile(lpFileName)
            If IO.File.Exists(path) Then
                Dim lines As New List(Of String)(IO.File.ReadAllLines(path, Text.Encoding.UTF8))
                Dim head, last, keyLine As Integer
                Locate(lines, lpApplicationName, lpKeyName, head, last, keyLine)
                If keyLine >= 0 Then value = lines(keyLine).Substring(lines(keyLine).IndexOf("="c) + 1).Trim()
            End If
            If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(nSize - 1, 0))
            lpReturnedString.Length = 0
            lpReturnedString.Append(value)
            Return value.Length
        End Function

        Public Function WritePrivateProfileString(lpApplicationName As String, lpKeyName As String, lpString As String, lpFileName As String) As Integer
            Try
                Dim path As String = FindFile(lpFileName)
                Dim lines As New List(Of String)
                If IO.File.Exists(path) Then lines.AddRange(IO.File.ReadAllLines(path, Text.Encoding.UTF8))
                Dim head, last, keyLine As Integer
                Locate(lines, lpApplicationName, lpKeyName, head, last, keyLine)
                Dim entry As String = lpKeyName & "=" & lpString
                If keyLine >= 0 Then
                    lines(keyLine) = entry
                ElseIf head >= 0 Then
                    lines.Insert(last + 1, entry)
                Else
                    lines.Add("[" & lpApplicationName & "]")
                    lines.Add(entry)
                End If
                IO.File.WriteAllText(path, String.Join(vbCrLf, lines) & vbCrLf, New Text.UTF8Encoding(False))
                Return 1
            Catch ex As IO.IOException
                Return 0
            Catch ex As UnauthorizedAccessException
                Return 0
            End Try
        End Function

        Public Function GetInputState() As Integer
            Return 0
        End Function
    End Module
End Namespace

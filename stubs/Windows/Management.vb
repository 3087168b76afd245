' Stands in for System.Management (WMI), which Mono does not implement: the query
' "select ... from Win32_Process" answered from this machine's /proc. Each process gives
' ProcessId, Name and CommandLine as Windows shows them. A program run by Mono is named after
' its .exe (e.g. "evleDor.exe"), and its command line starts with the exe path, the folder and
' file name joined with "\" as Windows joins them, followed by the program's arguments.
Namespace System.Management
    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            If Not Text.RegularExpressions.Regex.IsMatch(query, "\bfrom\s+Win32_Process\b", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                Throw New NotSupportedException(query)
            End If
            Dim result As New ManagementObjectCollection
            For Each dir As String In IO.Directory.GetDirectories("/proc")
                Dim pid As Integer
                If Not Integer.TryParse(IO.Path.GetFileName(dir), pid) Then Continue For
                Try
                    result.Add(ProcessObject(dir, pid))
                Catch ex As IO.IOException ' the process ended meanwhile
                End Try
            Next
            Return result
        End Function

        Private Declare Function readlink Lib "libc" (path As String, buf As Byte(), size As IntPtr) As IntPtr

        Private Shared Function LinkTarget(path As String) As String
            Dim buf(4095) As Byte
            Dim n As Integer = readlink(path, buf, New IntPtr(buf.Length)).ToInt32()
            Return If(n > 0, Text.Encoding.UTF8.GetString(buf, 0, n), "")
        End Function

        Private Shared Function ProcessObject(dir As String, pid As Integer) As ManagementObject
            Dim args As String() = IO.File.ReadAllText(dir & "/cmdline").Split(ChrW(0))
            Dim argv As New List(Of String)(args.Take(Math.Max(args.Length - 1, 0)))
            Dim name As String = IO.File.ReadAllText(dir & "/comm").Trim()
            If IO.Path.GetFileName(LinkTarget(dir & "/exe")).StartsWith("mono") Then
                Dim exe As Integer = argv.FindIndex(1, Function(a) Not a.StartsWith("-"))
                If exe > 0 Then
                    Dim full As String = IO.Path.GetFullPath(IO.Path.Combine(LinkTarget(dir & "/cwd"), argv(exe)))
                    name = IO.Path.GetFileName(full)
                    argv.RemoveRange(0, exe)
                    argv(0) = IO.Path.GetDirectoryName(full) & "\" & name
                End If
            End If
            Dim o As New ManagementObject
            o.Properties("ProcessId") = CUInt(pid)
            o.Properties("Name") = name
            o.Properties("CommandLine") = If(argv.Count = 0, Nothing, String.Join(" ", argv.Select(Function(a) If(a.Contains(" "), """" & a & """", a))))
            Return o
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Friend ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Return Properties(propertyName)
            End Get
        End Property
    End Class
End Namespace

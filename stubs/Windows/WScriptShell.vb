' Stands in for the Windows Script Host shell (COM ProgId "WScript.Shell"), which Mono cannot
' create: CreateObject("WScript.Shell") finds this class by its ProgId. CreateShortcut gives a
' shortcut whose Save writes the file at its path as UTF-8 text, one "Name=value" line for each
' of Description, Hotkey, TargetPath, WorkingDirectory and Arguments.
Namespace IWshRuntimeLibrary
    <Runtime.InteropServices.ProgId("WScript.Shell")>
    Public Class WshShell
        Public Function CreateShortcut(PathLink As String) As WshShortcut
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Public Class WshShortcut
        Private ReadOnly path As String

        Public Sub New(PathLink As String)
            path = PathLink
        End Sub

        Public Property Description As String
        Public Property Hotkey As String
        Public Property TargetPath As String
        Public Property WorkingDirectory As String
        Public Property Arguments As String

        Public Sub Save()
            IO.File.WriteAllLines(path, {"Description=" & Description, "Hotkey=" & Hotkey, "TargetPath=" & TargetPath,
                                         "WorkingDirectory=" & WorkingDirectory, "Arguments=" & Arguments}, New Text.UTF8Encoding(False))
        End Sub
    End Class
End Namespace

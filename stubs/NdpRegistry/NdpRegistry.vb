' Stands in for the registry entries that a Windows host with .NET Framework 4.8 holds under
' HKLM\SOFTWARE\Microsoft\NET Framework Setup\NDP (the installed framework versions). Run under
' Mono, it writes them into Mono's registry so that programs reading them find them there.
Module NdpRegistry
    Sub Main()
        Const ndp As String = "SOFTWARE\Microsoft\NET Framework Setup\NDP\"
        For Each profile As String In {"Client", "Full"}
            Using k As RegistryKey = Registry.LocalMachine.CreateSubKey(ndp & "v4\" & profile)
                k.SetValue("Version", "4.8.04084")
                k.SetValue("Release", 528040, RegistryValueKind.DWord)
                k.SetValue("Install", 1, RegistryValueKind.DWord)
                k.SetValue("TargetVersion", "4.0.0")
                k.SetValue("InstallPath", "C:\Windows\Microsoft.NET\Framework64\v4.0.30319\")
            End Using
        Next
        Using k As RegistryKey = Registry.LocalMachine.CreateSubKey(ndp & "v4.0\Client")
            k.SetValue("Version", "4.0.0.0")
            k.SetValue("Install", 1, RegistryValueKind.DWord)
        End Using
    End Sub
End Module

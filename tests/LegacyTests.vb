Imports System.Security.Cryptography
Imports Microsoft.Win32.TaskScheduler

''' <summary>The legacy file backup (C and 1), the legacy dump backup settings (D), damaged settings.</summary>
Public Class LegacyTests
    ''' <summary>
    ''' Abbreviated English weekday name such as "Mon", fixed when the class loads. The file-backup
    ''' tests look for the copied files in a subfolder of the backup folder with this name.
    ''' </summary>
    Private Shared ReadOnly Day As String = Date.Now.ToString("ddd", Globalization.CultureInfo.InvariantCulture)

    ''' <summary>A data folder with a file in a subfolder, and [백업설정] of suclient.ini pointing at it.</summary>
    Private Shared Function PrepareFileBackup(name As String) As String
        ' Db.Folder deletes and recreates each folder, so every test starts with an empty data
        ' folder and an empty backup folder named after it, e.g. "legacy-data" and "legacy".
        Dim data = Db.Folder(name & "-data"), bk = Db.Folder(name)
        Directory.CreateDirectory(Path.Combine(data, "sub"))
        ' One file inside a subfolder lets the tests check that the backup copies subfolders and
        ' keeps their layout, sub/chart.dat under the weekday folder.
        File.WriteAllText(Path.Combine(data, "sub", "chart.dat"), "x")
        Dim ini = Application.StartupPath & "\suclient.ini"
        ' Key 01 holds the folder to back up and key 03 the backup folder; the window test finds
        ' the latter in row 2 of its grid. Keys 07 and 09 are set to "N" before every test, so no
        ' earlier test's value stays behind.
        IniFile_Write(ini, "백업설정", "01", data)
        IniFile_Write(ini, "백업설정", "03", bk)
        IniFile_Write(ini, "백업설정", "07", "N")
        IniFile_Write(ini, "백업설정", "09", "N")
        Return bk
    End Function

    ''' <summary>Runs evleDor.exe with an argument as its users do, and waits for it to end.</summary>
    Private Shared Sub RunProgram(argument As String)
        ' The exe path is quoted so that a startup folder with spaces stays one argument to mono.
        ' UseShellExecute False makes Process.Start run mono directly.
        Using p = Process.Start(New ProcessStartInfo("mono", """" & Application.StartupPath & "/evleDor.exe"" " & argument) With {.UseShellExecute = False})
            ' WaitForExit returns False if the program is still running after 60 seconds, which
            ' fails the test. Disposing the Process object does not stop the program.
            Assert.True(p.WaitForExit(60000), "evleDor.exe " & argument & " did not end")
        End Using
    End Sub

    <Fact>
    Public Sub FileBackupWindowSavesTheGridAndCopiesIntoTheWeekdayFolder()
        Dim bk = PrepareFileBackup("legacy")
        Dim capture = Db.Folder("legacy-capture")
        File.WriteAllText(Path.Combine(capture, "x-ray.jpg"), "x")
        Ui.Run(Sub()
                   ' frmBackup ends the program when closed, so the test only hides it.
                   Dim f As New frmBackup
                   f.Show()
                   ' Column 1 shows the settings by row. Row 2 is the backup folder from key 03
                   ' and row 3 the time, which saving writes to key 04, as the check after the
                   ' window shows. Rows 6 and 7 switch on the capture backup and give its folder.
                   Dim sv = f.sprSetup.Sheets(0)
                   Assert.Equal(bk, sv.Cells(2, 1).Value)
                   sv.Cells(3, 1).Text = "03:00"
                   sv.Cells(6, 1).Value = "Y 캡쳐자료 백업"
                   sv.Cells(7, 1).Value = capture
                   f.BtnSave.PerformClick()
                   f.Hide()
                   ' A fresh window must load "03:00" back from the saved settings. This proves
                   ' BtnSave wrote them, rather than the first window only holding them.
                   f = New frmBackup
                   f.Show()
                   Assert.Equal("03:00", f.sprSetup.Sheets(0).Cells(3, 1).Text)
                   f.btnBackup.PerformClick()
                   f.Hide()
               End Sub)
        ' The name differs in case from suclient.ini written in PrepareFileBackup; the test
        ' expects both names to reach the same file.
        Assert.Equal("03:00", IniFile_Read(Application.StartupPath & "\SuClient.ini", "백업설정", "04"))
        ' The data folder's subfolder and the capture folder both end up under the weekday folder,
        ' the capture files in a subfolder named capture. The check goes through Ui.WaitFor rather
        ' than being made at once.
        Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(bk, Day, "sub", "chart.dat")) AndAlso
                                          File.Exists(Path.Combine(bk, Day, "capture", "x-ray.jpg"))))
    End Sub

    ''' <summary>백업 before a backup path is saved says a setting is missing.</summary>
    <Fact>
    Public Sub FileBackupWithoutAPathSaysASettingIsMissing()
        PrepareFileBackup("no-path")
        ' Only the backup folder is blanked after a full setup, so the missing-setting message can
        ' come from no other key.
        IniFile_Write(Application.StartupPath & "\suclient.ini", "백업설정", "03", "")
        Ui.ForgetShown()
        Ui.Run(Sub()
                   Dim f As New frmBackup
                   f.Show()
                   f.btnBackup.PerformClick()
                   f.Hide()
               End Sub)
        Assert.Contains("지정되지 않은 설정값이 있습니다. 확인해주세요.", Ui.Shown)
    End Sub

    <Fact>
    Public Sub HeadlessFileBackupCopiesAndEnds()
        Dim bk = PrepareFileBackup("headless")
        ' The argument 1 starts the file backup without its window; the copy must then appear
        ' under the weekday folder.
        RunProgram("1")
        Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(bk, Day, "sub", "chart.dat"))))
    End Sub

    <Fact>
    Public Sub DamagedSettingsAreDeletedAndTheProgramStartsAgain()
        Dim bk = PrepareFileBackup("damaged")
        ' Mono keeps a program's user.config under a folder named after the SHA-1 of its address.
        Dim exe = "file://" & Application.StartupPath & "/evleDor.exe"
        ' Lowercase hex, two characters per byte, so SHA-1's 20 bytes give a 40-character folder
        ' suffix.
        Dim hash = String.Concat(SHA1.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(exe)).Select(Function(b) b.ToString("x2")))
        Dim config = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "evleDor", "evleDor.exe_Url_" & hash, "user.config")
        Directory.CreateDirectory(Path.GetDirectoryName(config))
        ' An unclosed XML document makes reading these settings fail. The test expects the program
        ' to delete the file and still run the backup.
        File.WriteAllText(config, "<configuration><userSettings>")
        RunProgram("1")
        Assert.False(File.Exists(config))
        Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(bk, Day, "sub", "chart.dat"))), "the program did not start again")
    End Sub

    <Fact>
    Public Sub DumpBackupSettingsSaveRegisterAndMigrateToTheSettingList()
        Db.MakeSampleDatabase()
        Dim bk = Db.Folder("legacy-dump")
        With New Global.evleDor.My.MySettings
            ' Clearing SettingList and the old single-setting fields makes the dump setting form
            ' start from the legacy layout. After saving, the setting lives only in SettingList
            ' and BackupPath1 stays empty.
            .SettingList = Nothing
            .BackupPath1 = "" : .BackupTime1 = "" : .BackupTerm = ""
            .Save()
        End With
        Ui.Run(Sub()
                   Dim f As New frmDumpBackupSetting
                   f.Show()
                   f.optDefault.Checked = True
                   f.TxtPath1.Text = bk
                   f.DtiPath1.Text = "02:30"
                   ' Index 0 of the cycle list is stored as 백업주기|5 in the migrated setting.
                   f.CmbCycle.SelectedIndex = 0
                   f.CmdSave.PerformClick()
                   ' This TaskService reads the registered tasks, so the assertion checks that
                   ' saving registered the task eClick백업1 with the argument A.
                   Using ts As New TaskService
                       Assert.Equal("A", ts.GetTask("eClick백업1").Definition.Actions(0).Arguments)
                   End Using
                   f.CmdBackup.PerformClick()
                   f.Close()
               End Sub)
        Dim saved As New Global.evleDor.My.MySettings
        ' SettingList entries are name|value pairs joined by ||, e.g.
        ' 백업경로|folder||백업시간|02:30||백업주기|5||백업리스트|…. The list part must name evtest.
        Assert.StartsWith("백업경로|" & bk & "||백업시간|02:30||백업주기|5||백업리스트|", saved.SettingList(0))
        Assert.Contains("evtest", saved.SettingList(0))
        Assert.Equal("", saved.BackupPath1)
        ' The dump lands under the backup folder in 1일/Dump/<database>/, with one .dtz file per
        ' table.
        Assert.True(File.Exists(Path.Combine(bk, "1일", "Dump", "evtest", "patient.dtz")))
    End Sub
End Class

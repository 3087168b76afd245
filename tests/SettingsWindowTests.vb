Imports Microsoft.Win32.TaskScheduler

''' <summary>The backup settings window B (frmBackupSetting with UserBackupSetting tabs).</summary>
Public Class SettingsWindowTests
    Private Shared Function Saved() As Specialized.StringCollection
        ' A fresh MySettings instance reads what was last saved, not the window's in-memory copy.
        Return New Global.evleDor.My.MySettings().SettingList
    End Function

    Private Shared Function FindTask(name As String) As Task
        Using ts As New TaskService
            Return ts.GetTask(name)
        End Using
    End Function

    ''' <summary>Opens the window as Sub main does for "B", lets the test act on it, then closes it.</summary>
    Private Shared Sub WithWindow(act As Action(Of frmBackupSetting, UserBackupSetting()))
        ' Emptying Shown first means later checks on message texts see only this window's boxes.
        Ui.ForgetShown()
        Ui.Run(Sub()
                   Dim f As New frmBackupSetting
                   Try
                       f.Show()
                       act(f, CType(Ui.Hidden(f, "UserBackup"), UserBackupSetting()))
                   Finally
                       ' Closing in Finally means a failed assertion still closes the window
                       ' before the next test opens another.
                       f.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SavesTheSettingAndRegistersItsTask()
        Db.MakeSampleDatabase()
        Db.SaveSettings()
        Query("DELETE FROM cs2002.baselist")
        Using ts As New TaskService
            ' Removing a task left by an earlier run makes the Enabled and trigger checks describe
            ' this save only.
            If ts.GetTask("eClick백업1") IsNot Nothing Then ts.RootFolder.DeleteTask("eClick백업1")
        End Using
        Dim bk = Db.Folder("settings")
        WithWindow(Sub(f, tabs)
                       Dim u = tabs(0)
                       ' A new setting starts with every server database; the user picks two and orders them.
                       Assert.Contains("evtest", Enumerable.Range(0, u.SprSettingNew.Sheets(0).RowCount).Select(Function(r) CStr(u.SprSettingNew.Sheets(0).Cells(r, 0).Value)))
                       u.TsmAllDelete.PerformClick()
                       Dim evtest = Enumerable.Range(0, u.SprDBList.Sheets(0).RowCount).First(Function(r) CStr(u.SprDBList.Sheets(0).Cells(r, 0).Value) = "evtest")
                       Ui.ClickCell(u.SprDBList, evtest, 0, twice:=True)
                       Ui.ClickCell(u.SprDBList, evtest, 0, twice:=True)
                       Dim clinic = Enumerable.Range(0, u.SprDBList.Sheets(0).RowCount).First(Function(r) CStr(u.SprDBList.Sheets(0).Cells(r, 0).Value) = "cs2002")
                       Ui.ClickCell(u.SprDBList, clinic, 0, twice:=True)
                       Ui.ClickCell(u.SprSettingNew, 1, 0)
                       ' Row 1 is cs2002, added second; moving it up gives the saved order
                       ' "cs2002,evtest".
                       u.cmdUp.PerformClick()
                       u.TxtPath.Text = bk
                       u.cmbCompress.SelectedIndex = 1
                       f.cmbPacket.SelectedIndex = 2
                       f.CmdSave.PerformClick()
                   End Sub)
        Assert.Equal({"백업경로|" & bk & "||백업시간|02:00||백업주기|7||백업리스트|cs2002,evtest||압축옵션|1||사용안함|0"}, Saved().Cast(Of String))
        Assert.Equal("256M", New Global.evleDor.My.MySettings().MaxAllowedPacket)
        Dim task = FindTask("eClick백업1")
        Assert.True(task.Enabled)
        ' The task starts the program with A1, the same form that RunScheduled reproduces for
        ' setting 1.
        Assert.Equal("A1", task.Definition.Actions(0).Arguments)
        Assert.Equal(New TimeSpan(2, 0, 0), task.Definition.Triggers(0).StartBoundary.TimeOfDay)
        Assert.Equal(1, Query("SELECT * FROM cs2002.baselist WHERE bl_gubun = '16'").Rows.Count)

        ' 사용안함 switches the task off at once.
        WithWindow(Sub(f, tabs) tabs(0).chkUse.Checked = True)
        ' No 저장 click follows the checkbox, yet the saved task is now disabled.
        Assert.False(FindTask("eClick백업1").Enabled)
    End Sub

    <Fact>
    Public Sub AddsAtMostTenTabsAndRemovesTheLastWithItsTask()
        Db.SaveSettings("백업경로|/a||백업시간|02:00||백업주기|5||백업리스트|evtest", "백업경로|/b||백업시간|03:00||백업주기|5||백업리스트|evtest")
        WithWindow(Sub(f, tabs)
                       Assert.Equal(2, f.TabSetting.TabCount)
                       Assert.Equal("/b", tabs(1).TxtPath.Text)
                       f.CmdSave.PerformClick()
                       ' Each saved setting gets its own task, numbered by its position, so the
                       ' second is eClick백업2.
                       Assert.NotNull(FindTask("eClick백업2"))
                       For i = 1 To 9
                           f.cmdSetAdd.PerformClick()
                       Next
                       ' Two tabs plus nine adds would make eleven, so the ninth add is refused
                       ' with the limit message.
                       Assert.Equal(10, f.TabSetting.TabCount)
                       Assert.Contains("설정은 최대 10개까지 지정할 수 있습니다.", Ui.Shown)
                       For i = 1 To 8
                           f.cmdSetDel.PerformClick()
                       Next
                       ' Eight removals from ten tabs leave the two saved settings.
                       Assert.Equal(2, f.TabSetting.TabCount)
                       ' A tab added after removals takes the next number again.
                       f.cmdSetAdd.PerformClick()
                       Assert.Equal("설정3", f.TabSetting.TabPages(2).Text)
                       f.cmdSetDel.PerformClick()
                       ' The last setting is removed whichever tab is selected.
                       f.TabSetting.SelectedIndex = 0
                       f.cmdSetDel.PerformClick()
                   End Sub)
        Assert.Null(FindTask("eClick백업2"))
        Assert.Equal(1, Saved().Count)
        Assert.StartsWith("백업경로|/a||", Saved()(0))
    End Sub

    <Fact>
    Public Sub RunsTheCurrentSettingAndEverySetting()
        Db.MakeSampleDatabase()
        Dim bk = Db.Folder("run-from-settings")
        Db.SaveSettings("백업경로|" & bk & "\one||백업시간|02:00||백업주기|5||백업리스트|evtest||압축옵션|2",
                        "백업경로|" & bk & "\two||백업시간|02:00||백업주기|5||백업리스트|evtest||압축옵션|2")
        WithWindow(Sub(f, tabs)
                       f.CmdBackup.PerformClick()
                       ' 백업 runs only the selected tab's setting, so the folder "two" must still
                       ' be absent.
                       Assert.True(Ui.WaitFor(Function() IO.File.Exists(Path.Combine(bk, "one", "1일", "Dump", "evtest.dbz"))))
                       Assert.False(Directory.Exists(Path.Combine(bk, "two")))
                       Ui.CallHidden(f.cmdBackupAll, "RaiseClick")
                   End Sub)
        ' The second setting's archive exists only after the all-settings button, so that button
        ' ran every setting.
        Assert.True(IO.File.Exists(Path.Combine(bk, "two", "1일", "Dump", "evtest.dbz")))
    End Sub

    <Fact>
    Public Sub ShowsTheBackupLogOfTheChosenDates()
        Query("DELETE FROM cs2002.hosbackuplog;
               INSERT INTO cs2002.hosbackuplog (hbl_pathgubun, hbl_backuppath, hbl_symd, hbl_gubun, hbl_errormsg, hbl_etc4)
               VALUES ('2', '/bk', @p0, '-1', 'disk full', '1'), ('1', '/old', '20000101', '1', '', '')", Date.Now.ToString("yyyyMMdd"))
        Db.SaveSettings()
        WithWindow(Sub(f, tabs)
                       Ui.CallHidden(f.cmdBackupLog, "RaiseClick")
                       Dim log = Application.OpenForms.OfType(Of frmBackupLog).Single()
                       Dim sv = log.SprList.Sheets(0)
                       ' The window's default date range finds only today's row.
                       Assert.Equal(1, sv.RowCount)
                       Assert.Equal("2", sv.Cells(0, sv.Columns("설정구분").Index).Value)
                       Assert.Equal("에러발생", sv.Cells(0, sv.Columns("에러구분").Index).Value)
                       Assert.Equal("O", sv.Cells(0, sv.Columns("백업중단여부").Index).Value)
                       log.dtpSymd.Value = New Date(1999, 12, 31)
                       log.btnSearch.PerformClick()
                       ' Moving the start date before 20000101 also brings in the older row.
                       Assert.Equal(2, sv.RowCount)
                       log.dtpSymd.Value = New Date(1990, 1, 1) : log.dtpEymd.Value = New Date(1990, 1, 2)
                       log.btnSearch.PerformClick()
                       Assert.Equal(0, sv.RowCount)
                       log.Close()
                   End Sub)
    End Sub

    ''' <summary>Without the clinic server no tab is loaded, and 저장 says a setting is missing.</summary>
    <Fact>
    Public Sub SavingWithoutTheServerSaysASettingIsMissing()
        Dim ini = Application.StartupPath & "\SuClient.ini"
        ' Port 3107 instead of 3106 keeps the window from reaching the server; the Finally block
        ' writes 3106 back so later tests can connect.
        IniFile_Write(ini, "0002", "106", "3107")
        Try
            WithWindow(Sub(f, tabs)
                           Assert.Null(tabs)
                           f.CmdSave.PerformClick()
                       End Sub)
        Finally
            IniFile_Write(ini, "0002", "106", "3106")
        End Try
        Assert.Contains("지정되지 않은 설정값이 있습니다. 확인해주세요.", Ui.Shown)
    End Sub

    ''' <summary>바탕화면 바로가기생성 leaves eClick백업.lnk on the desktop, aimed at evleDor.exe with A1.</summary>
    <Fact>
    Public Sub CreatesTheDesktopShortcut()
        Db.SaveSettings()
        ' A Windows desktop always exists; this machine may have none.
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Directory.CreateDirectory(desktop)
        Dim lnk = Path.Combine(desktop, "eClick백업.lnk")
        ' File.Delete does nothing if the file is missing, and deleting first ensures the lines
        ' read afterwards come from this click.
        File.Delete(lnk)
        WithWindow(Sub(f, tabs) f.CmdIcon.PerformClick())
        Assert.Equal({"Description=", "Hotkey=", "TargetPath=" & Application.StartupPath & "\evleDor.exe",
                      "WorkingDirectory=" & Application.StartupPath, "Arguments=A1"}, File.ReadAllLines(lnk))
    End Sub
End Class

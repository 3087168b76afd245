''' <summary>The rules the jobs rest on: day rotation, the settings string, quoting, stop time, restore options.</summary>
Public Class RuleTests
    Private Shared Function Settings(first As Date) As Global.evleDor.My.MySettings
        Return New Global.evleDor.My.MySettings With {.FirstBackupDate = first}
    End Function

    ''' <summary>Day folder n is (days since the first backup mod the term) + 1; unset is 1; other terms leave it.</summary>
    <Fact>
    Public Sub DayFolderRotatesOverTheTerm()
        Ui.Run(Sub()
                   Dim f As New frmDumpBackup
                   Dim folder = Function(term As String, first As Date) As Integer
                                    Ui.SetHidden(f, "Myset", Settings(first))
                                    Dim args = New Object() {term, 0, ""}
                                    Ui.CallHidden(f, "DaySunseoCalculate", args)
                                    Return CInt(args(1))
                                End Function
                   Assert.Equal(1, folder("5", Date.MinValue))
                   Assert.Equal(3, folder("5", Date.Today.AddDays(-12)))
                   Assert.Equal(10, folder("10", Date.Today.AddDays(-9)))
                   Assert.Equal(0, folder("7", Date.Today.AddDays(-3)))
                   f.Dispose()
               End Sub)
    End Sub

    ''' <summary>Entries are key|value pairs joined by ||; file-copy pairs repeat; a value holding | is skipped.</summary>
    <Fact>
    Public Sub SettingStringIsSplitIntoItsKeys()
        Ui.Run(Sub()
                   Dim f As New frmDumpBackup
                   Dim s = Settings(Date.MinValue)
                   s.SettingList = New Specialized.StringCollection From {
                       "백업경로|/bk||백업주기|10||백업리스트|a,b||파일데이터경로|/d1||백업이름|one||파일데이터경로|/d2||백업이름|two||압축옵션|1||백업중지시간|a|b"}
                   Ui.SetHidden(f, "Myset", s)
                   Assert.True(CBool(Ui.CallHidden(f, "BackupSettingRead", 0)))
                   Assert.False(CBool(Ui.CallHidden(f, "BackupSettingRead", 1)))
                   Dim b = Ui.Hidden(f, "BackupSet")
                   Assert.Equal("/bk", Ui.Hidden(b, "BackupPath"))
                   Assert.Equal("10", Ui.Hidden(b, "BackupTerm"))
                   Assert.Equal("a,b", Ui.Hidden(b, "Backuplist"))
                   Assert.Equal({"/d1", "/d2"}, CType(Ui.Hidden(b, "KijonDataPath"), String()))
                   Assert.Equal({"one", "two"}, CType(Ui.Hidden(b, "KijonBackupName"), String()))
                   Assert.Equal("1", Ui.Hidden(b, "BackupCompress"))
                   Assert.Null(Ui.Hidden(b, "BackupStopTime"))
                   f.Dispose()
               End Sub)
    End Sub

    ''' <summary>The old single-path settings become one SettingList entry, once, and are cleared.</summary>
    <Fact>
    Public Sub OldFileCopySettingsMigrateOnce()
        Dim s = Settings(Date.MinValue)
        s.SettingList = Nothing
        s.BackupMethod = False
        s.BackupPath1 = "/bk" : s.BackupTime1 = "02:30" : s.BackupTerm = "5" : s.BackupDataPath = "/srv/Data/Clinic"
        Dim args = 3
        MysettingsChangeChk(s, setR, args)
        Assert.Equal(0, args)
        Assert.Equal("백업경로|/bk||백업시간|02:30||백업주기|5||파일데이터경로|/srv/Data/Clinic||백업이름|Clinic", s.SettingList(0))
        Assert.Equal("", s.BackupPath1)
        args = 3
        MysettingsChangeChk(s, setR, args)
        Assert.Equal(1, s.SettingList.Count)
        Assert.Equal(3, args)
    End Sub

    ''' <summary>mysqldump's arguments are quoted only where a space, tab or quote needs it, and hold no password.</summary>
    <Fact>
    Public Sub DumpArgumentsAreQuotedByWindowsRules()
        Ui.Run(Sub()
                   Dim f As New frmDumpBackup
                   Assert.Equal("--max_allowed_packet=512M -uroot -P3106 -h127.0.0.1 --quick ""my db"" ""a\""b""",
                                Ui.CallHidden(f, "BuildDumpArguments", "--max_allowed_packet=512M", "3106", "127.0.0.1", "my db", "a""b", "--quick"))
                   Assert.Equal("-uroot -P3106 -h127.0.0.1 clinic ""C:\x y\\""",
                                Ui.CallHidden(f, "BuildDumpArguments", "", "3106", "127.0.0.1", "clinic", "C:\x y\", ""))
                   f.Dispose()
               End Sub)
    End Sub

    ''' <summary>A mysqldump that fails, here on a database that is gone, is an error with its message, not an empty dump.</summary>
    <Fact>
    Public Sub AFailedDumpIsAnError()
        Dim target = Path.Combine(Db.Folder("failed-dump"), "gone.sql")
        Ui.Run(Sub()
                   Dim f As New frmDumpBackup
                   Dim args = Ui.CallHidden(f, "BuildDumpArguments", "", "3106", "127.0.0.1", "gone", Nothing, "")
                   Dim err = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Ui.CallHidden(f, "RunMysqlDump", args, target))
                   Assert.Contains("Unknown database", err.InnerException.Message)
                   f.Dispose()
               End Sub)
    End Sub

    ''' <summary>로그테이블 제외 leaves out databases named *log under the _backup name too, and tables named *log or *logs.</summary>
    <Fact>
    Public Sub LogExceptionLeavesOutLogDatabasesAndTables()
        Ui.Run(Sub()
                   Dim f As New frmDumpRestore
                   Dim rows As New List(Of BackupThreadSetting) From {
                       New BackupThreadSetting With {.DBName = "clinlog_backup", .TblName = "patient"},
                       New BackupThreadSetting With {.DBName = "clinic_backup", .TblName = "accesslogs"},
                       New BackupThreadSetting With {.DBName = "clinic_backup", .TblName = "patient"}}
                   Dim kept = CType(Ui.CallHidden(f, "ExceptLog", rows), List(Of BackupThreadSetting))
                   Assert.Equal({"clinic_backup&patient"}, kept.Select(Function(b) b.DBName & "&" & b.TblName))
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub FileSizesReadInTheLargestWholeUnit()
        Assert.Equal("0 Bytes", frmDumpRestore.GetFileSize(0))
        Assert.Equal("1023 Bytes", frmDumpRestore.GetFileSize(1023))
        Assert.Equal("1.5 KB", frmDumpRestore.GetFileSize(1536))
        Assert.Equal("1 MB", frmDumpRestore.GetFileSize(1048576))
        Assert.Equal("2.25 GB", frmDumpRestore.GetFileSize(2.25 * 1073741824))
    End Sub

    ''' <summary>A stop time already passed ends the backup before its first table and marks the log.</summary>
    <Fact>
    Public Sub StopTimeEndsTheBackupEarly()
        Db.MakeSampleDatabase()
        Dim bk = Db.Folder("stopped")
        Db.SaveSettings("백업경로|" & bk & "||백업시간|02:00||백업주기|5||백업리스트|evtest||압축옵션|0||백업중지시간|00:00")
        Query("DELETE FROM cs2002.hosbackuplog")
        ScheduledBackupTests.RunScheduled(1)
        Assert.False(File.Exists(Path.Combine(bk, "5일", "Dump", "evtest", "patient.dtz")))
        Dim log = Query("SELECT hbl_gubun, hbl_etc4 FROM cs2002.hosbackuplog").Rows(0)
        Assert.Equal("1", log("hbl_gubun"))
        Assert.Equal("1", log("hbl_etc4"))
    End Sub

    ''' <summary>Mode 1 refreshes a changed table's entry on the next run and keeps the others.</summary>
    <Fact>
    Public Sub DatabaseArchiveIsRefreshedTableByTable()
        Db.MakeSampleDatabase()
        Dim bk = Db.Folder("refresh")
        Db.SaveSettings("백업경로|" & bk & "||백업시간|02:00||백업주기|5||백업리스트|evtest||압축옵션|1")
        ScheduledBackupTests.RunScheduled(1)
        ' Times within a second of the last dump count as unchanged.
        Threading.Thread.Sleep(2500)
        Query("INSERT INTO evtest.patient VALUES (3, 'third')")
        Query("DELETE FROM cs2002.hosbackuplog")
        ScheduledBackupTests.RunScheduled(1)
        Using zip = Compression.ZipFile.OpenRead(Path.Combine(bk, "1일", "Dump", "evtest", "evtest.ddz"))
            Assert.Equal({"patient.sql", "visitlog.sql"}, zip.Entries.Select(Function(e) e.Name).OrderBy(Function(n) n))
            Using r As New StreamReader(zip.GetEntry("patient.sql").Open())
                Assert.Contains("'third'", r.ReadToEnd())
            End Using
        End Using
        Assert.Equal("", Query("SELECT hbl_errormsg FROM cs2002.hosbackuplog").Rows(0)(0))
    End Sub
End Class

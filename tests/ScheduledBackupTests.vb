''' <summary>The scheduled dump backup A&lt;n&gt; (frmDumpBackup).</summary>
Public Class ScheduledBackupTests
    ''' <summary>Starts setting n's backup as Sub main does for "A&lt;n&gt;".</summary>
    Friend Shared Sub RunScheduled(n As Integer)
        ' Runs on the shared UI thread from Ui.Run, so the form, its timers and any message boxes
        ' it raises are all pumped and answered there.
        Ui.Run(Sub()
                   SchedulerRun = True
                   Dim f As New frmDumpBackup With {.Arguments = CStr(n), .Argmts = "A" & n}
                   f.Show()
                   ' WaitFor's result is not checked; if the backup has not closed or hidden the
                   ' form within 5 seconds, only the assertions after this call reveal it.
                   Ui.WaitFor(Function() f.IsDisposed OrElse Not f.Visible, 5)
               End Sub)
    End Sub

    ''' <summary>Mode 0 zips each table (.dtz), 1 each database table by table (.ddz), 2 each database whole (.dbz).</summary>
    <Theory>
    <InlineData("0", "evtest/patient.dtz", "patient.sql")>
    <InlineData("1", "evtest/evtest.ddz", "patient.sql")>
    <InlineData("2", "evtest.dbz", "evtest.sql")>
    Public Sub DumpsIntoTheDayFolderAndLogsTheRun(mode As String, file As String, entry As String)
        Db.MakeSampleDatabase()
        Dim bk = Db.Folder("scheduled")
        Db.SaveSettings("백업경로|" & bk & "||백업시간|02:00||백업주기|5||백업리스트|evtest||압축옵션|" & mode & "||사용안함|0")
        Query("DELETE FROM cs2002.hosbackuplog")

        RunScheduled(1)

        Dim dump = Path.Combine(bk, "1일", "Dump", file)
        Assert.True(IO.File.Exists(dump), "no " & dump)
        Using zip = Compression.ZipFile.OpenRead(dump)
            Using r As New StreamReader(zip.GetEntry(entry).Open())
                ' An INSERT for patient shows that the table's rows, not just its schema, reached
                ' the archive.
                Assert.Contains("INSERT INTO `patient`", r.ReadToEnd())
            End Using
        End Using
        Assert.True(IO.File.Exists(Path.Combine(bk, "1일", "TimeTextFile.txt")))
        Dim log = Query("SELECT * FROM cs2002.hosbackuplog")
        Assert.Equal(1, log.Rows.Count)
        Assert.Equal("1", log.Rows(0)("hbl_gubun"))
        Assert.Equal("evtest", log.Rows(0)("hbl_dblist"))
        Assert.Equal("", log.Rows(0)("hbl_errormsg"))
        Assert.Equal(Date.Today, New Global.evleDor.My.MySettings().FirstBackupDate)
    End Sub

    <Fact>
    Public Sub CopiesFileDataFoldersIntoCopy()
        Dim data = Db.Folder("file-data"), bk = Db.Folder("file-copy")
        File.WriteAllText(Path.Combine(data, "chart.dat"), "x")
        ' With no 백업리스트 the setting copies files only, and 백업이름 names the folder under Copy that
        ' receives them.
        Db.SaveSettings("백업경로|" & bk & "||백업시간|02:00||백업주기|5||파일데이터경로|" & data & "||백업이름|chart")
        Query("DELETE FROM cs2002.hosbackuplog")
        RunScheduled(1)
        Assert.True(IO.File.Exists(Path.Combine(bk, "1일", "Copy", "chart", "chart.dat")))
        Assert.StartsWith("백업방식-파일복사", CStr(Query("SELECT hbl_settings FROM cs2002.hosbackuplog").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub OffersTheSettingsWhenThereIsNone()
        With New Global.evleDor.My.MySettings
            .SettingList = Nothing
            .BackupPath1 = ""
            ' Both the list and the old single-path value are emptied, so no older setting can be
            ' migrated into a list entry and the run finds none.
            .Save()
        End With
        Ui.ForgetShown()
        ' Answering No keeps the settings window from opening, so RunScheduled can return.
        Ui.Answers.Enqueue(DialogResult.No)
        RunScheduled(1)
        Assert.Equal({"백업설정이 지정되어 있지 않습니다. " & vbLf & "백업설정을 지정하시겠습니까?"}, Ui.Shown)
    End Sub
End Class

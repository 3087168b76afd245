Imports FarPoint.Win.Spread

''' <summary>The restore window (frmDumpRestore), on a backup made by the scheduled backup.</summary>
Public Class RestoreWindowTests
    ''' <summary>
    ''' Built once, the first time any test reads Backup.Value, then shared by every test of the
    ''' class. It recreates the sample database, points setting 1 at restore-source and runs the
    ''' scheduled backup into it. Lazy's default mode runs the factory once even if two threads ask
    ''' together. If the factory throws, every later read throws the same exception.
    ''' </summary>
    Private Shared ReadOnly Backup As New Lazy(Of String)(Function()
                                                               Db.MakeSampleDatabase()
                                                               Dim bk = Db.Folder("restore-source")
                                                               ' Backs up evtest to this folder at 02:00 with a
                                                               ' 5-day cycle; the scheduled run fills its first day
                                                               ' folder.
                                                               Db.SaveSettings("백업경로|" & bk & "||백업시간|02:00||백업주기|5||백업리스트|evtest||압축옵션|0||사용안함|0")
                                                               ScheduledBackupTests.RunScheduled(1)
                                                               Return bk
                                                           End Function)

    ''' <summary>Opens the restore window on setting 1, lets the test act on it, then closes it.</summary>
    Private Shared Sub WithWindow(act As Action(Of frmDumpRestore), ParamArray settings As String())
        ' Reading Backup.Value first matters. Its factory saves its own settings, so forcing it
        ' here keeps it from overwriting the settings saved on the next line.
        Dim bk = Backup.Value
        ' Without arguments, setting 1 points at the shared backup with a 5-day cycle. Settings
        ' given by a test replace the whole list, in their order.
        Db.SaveSettings(If(settings.Length > 0, settings, {"백업경로|" & bk & "||백업시간|02:00||백업주기|5||백업리스트|evtest"}))
        Ui.ForgetShown()
        Ui.Run(Sub()
                   Dim f As New frmDumpRestore
                   ' Close runs in Finally, so a failed assertion inside act still closes the
                   ' window before the next test.
                   Try
                       f.Show()
                       act(f)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Picks backup path 1, its first day and the database evtest.</summary>
    Private Shared Sub Browse(f As frmDumpRestore)
        ' The order matters: the day options belong to the chosen path, and the database list to
        ' the chosen day. The database is picked by clicking its row in column 1.
        f.OptDataPath1.PerformClick()
        f.OptBackupDay1.PerformClick()
        Ui.ClickCell(f.SprDBList, RowOf(f.SprDBList, "DB명칭", "evtest"), 1)
    End Sub

    ''' <summary>Waits for the end of a restore: its message, then the buttons enabled again.</summary>
    Private Shared Sub Restored(f As frmDumpRestore)
        ' Both conditions are required: the completion message, and cmdCancel enabled again, which
        ' marks that the window has given its buttons back.
        Assert.True(Ui.WaitFor(Function() Ui.Shown.Contains("복원이 완료되었습니다.") AndAlso f.cmdCancel.Enabled), "the restore did not end")
    End Sub

    ''' <summary>
    ''' Finds the column by its tag, then returns the first row whose cell text equals value, or -1
    ''' when no row does.
    ''' </summary>
    Private Shared Function RowOf(grid As FpSpread, tag As String, value As String) As Integer
        Dim sv = grid.Sheets(0)
        For r = 0 To sv.RowCount - 1
            If CStr(sv.Cells(r, sv.Columns(tag).Index).Value) = value Then Return r
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Every row's value in the tagged column, in grid order; the tests sort it where the order is
    ''' not fixed.
    ''' </summary>
    Private Shared Function Column(grid As FpSpread, tag As String) As List(Of String)
        Dim sv = grid.Sheets(0)
        Return Enumerable.Range(0, sv.RowCount).Select(Function(r) CStr(sv.Cells(r, sv.Columns(tag).Index).Value)).ToList()
    End Function

    <Fact>
    Public Sub BrowsesDaysDatabasesAndTables()
        WithWindow(Sub(f)
                       Assert.True(f.OptDataPath1.Visible)
                       Assert.False(f.OptDataPath2.Visible)
                       Browse(f)
                       ' The day option's label is 1일차 followed by today's month and day, e.g.
                       ' 1일차(03월07일) on March 7. The format copies 월 and 일 literally.
                       Assert.Equal("1일차(" & Date.Now.ToString("MM월dd일") & ")", f.OptBackupDay1.Text)
                       Assert.True(f.OptBackupDay5.Visible)
                       Assert.False(f.OptBackupDay2.Visible)
                       Assert.Equal({"evtest"}, Column(f.SprDBList, "DB명칭"))
                       ' Both tables of the sample database are listed, each as a .dtz backup
                       ' file.
                       Assert.Equal({"patient", "visitlog"}, Column(f.SprTableList, "테이블명칭").OrderBy(Function(t) t))
                       Assert.Equal({".dtz", ".dtz"}, Column(f.SprTableList, "확장자"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub QueuesTablesAndMarksThem()
        WithWindow(Sub(f)
                       Browse(f)
                       Dim tables = f.SprTableList.Sheets(0), queue = f.SprBokwonList.Sheets(0)
                       Dim patient = RowOf(f.SprTableList, "테이블명칭", "patient")
                       ' A double click on column 2 queues the table. The queue row gets Tag "1",
                       ' and a bitmap mark appears in column 0 of both the table row and the
                       ' database row.
                       Ui.ClickCell(f.SprTableList, patient, 2, twice:=True)
                       Assert.Equal({"patient"}, Column(f.SprBokwonList, "테이블명칭"))
                       Assert.Equal("1", queue.Rows(0).Tag)
                       Assert.IsType(Of Bitmap)(tables.Cells(patient, 0).Value)
                       Assert.IsType(Of Bitmap)(f.SprDBList.Sheets(0).Cells(0, 0).Value)

                       ' Queues every table; patient, already queued, is not added twice.
                       f.전체Tbl이동.PerformClick()
                       Assert.Equal({"patient", "visitlog"}, Column(f.SprBokwonList, "테이블명칭").OrderBy(Function(t) t))

                       ' The header's search box finds a row; Delete removes the active row.
                       Ui.ClickCell(f.SprBokwonList, -1, 1, MouseButtons.Right)
                       Assert.True(f.TxtBokwonListTbl.Visible)
                       f.TxtBokwonListTbl.Text = "visit"
                       ' Enter in the box moves the active queue row to the first match, here
                       ' visitlog for "visit".
                       Ui.CallHidden(f.TxtBokwonListTbl, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                       Assert.Equal("visitlog", queue.Cells(queue.ActiveRowIndex, 1).Value)
                       Ui.CallHidden(f.SprBokwonList, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                       Assert.Equal({"patient"}, Column(f.SprBokwonList, "테이블명칭"))

                       ' Removing visitlog from the queue cleared its mark in the table list.
                       Dim visitlog = RowOf(f.SprTableList, "테이블명칭", "visitlog")
                       Assert.Null(tables.Cells(visitlog, 0).Value)
                       ' A deleted table can be queued again, once.
                       Ui.ClickCell(f.SprTableList, visitlog, 2, twice:=True)
                       Ui.ClickCell(f.SprTableList, visitlog, 2, twice:=True)
                       Assert.Equal({"patient", "visitlog"}, Column(f.SprBokwonList, "테이블명칭"))
                       ' Clearing the whole queue removes every mark, on the tables and on the
                       ' database.
                       f.전체삭제.PerformClick()
                       Assert.Equal(0, queue.RowCount)
                       Assert.Null(tables.Cells(patient, 0).Value)
                       Assert.Null(f.SprDBList.Sheets(0).Cells(0, 0).Value)
                       Ui.ClickCell(f.SprTableList, patient, 2, twice:=True)
                       Assert.Equal({"patient"}, Column(f.SprBokwonList, "테이블명칭"))

                       ' 취소 resets the lists; a database folder dropped on the restore list then
                       ' queues each of its backup files once.
                       f.cmdCancel.PerformClick()
                       Assert.Equal(0, f.SprDBList.Sheets(0).RowCount)
                       ' The database list is empty after 취소, so Browse must run again before the
                       ' drop.
                       Browse(f)
                       ' The dump folder of the shared backup, holding one .dtz file per table.
                       Dim folder = Path.Combine(Backup.Value, "1일", "Dump", "evtest")
                       Dim data As New DataObject(DataFormats.FileDrop, New String() {folder})
                       Ui.CallHidden(f.SprBokwonList, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       ' The same folder is dropped twice, yet the queue still holds each file
                       ' once.
                       Ui.CallHidden(f.SprBokwonList, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       Assert.Equal({"patient", "visitlog"}, Column(f.SprBokwonList, "테이블명칭").OrderBy(Function(t) t))

                       ' Blocks picked bottom first are deleted all the same.
                       Dim blocks = CType(Ui.Hidden(queue, "Selections"), List(Of FarPoint.Win.Spread.Model.CellRange))
                       ' CellRange(row, column, rowCount, columnCount) with -1 for the column and
                       ' its count selects whole rows. Row 1 is added first, then row 0, so both
                       ' queue rows sit in the hidden Selections list bottom first.
                       blocks.Add(New FarPoint.Win.Spread.Model.CellRange(1, -1, 1, -1))
                       blocks.Add(New FarPoint.Win.Spread.Model.CellRange(0, -1, 1, -1))
                       f.선택한줄삭제.PerformClick()
                       Assert.Equal(0, queue.RowCount)
                   End Sub)
    End Sub

    ''' <summary>A folder dropped from another setting's backup path offers to switch to that path and its day.</summary>
    <Fact>
    Public Sub DroppingAFolderOfAnotherBackupPathSwitchesToIt()
        WithWindow(Sub(f)
                       ' The path is written with backslashes, as a Windows drop would give it.
                       ' The settings passed below make this setting 2's path, while setting 1
                       ' points at an empty folder.
                       Dim data As New DataObject(DataFormats.FileDrop, New String() {Backup.Value & "\1일\Dump\evtest"})
                       Ui.CallHidden(f.SprBokwonList, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       Assert.Contains("기존과 다른 백업경로의 백업파일들을 선택하였습니다. 기존 리스트를 초기화하시겠습니까?", Ui.Shown)
                       ' After the question, the window has moved to path 2 and its first day and
                       ' queued the dropped folder's two tables.
                       Assert.True(f.OptDataPath2.Checked)
                       Assert.True(f.OptBackupDay1.Checked)
                       Assert.Equal({"patient", "visitlog"}, Column(f.SprBokwonList, "테이블명칭").OrderBy(Function(t) t))
                   End Sub, "백업경로|" & Db.Folder("other-path") & "||백업주기|5", "백업경로|" & Backup.Value & "||백업주기|5")
    End Sub

    ''' <summary>A setting with an empty backup cycle warns and lists no days.</summary>
    <Fact>
    Public Sub ASettingWithAnEmptyCycleListsNoDays()
        WithWindow(Sub(f)
                       ' The cycle in the setting given below is empty, so clicking path 1 shows
                       ' the warning and no day option.
                       f.OptDataPath1.PerformClick()
                       Assert.Contains("백업주기가 지정되었는지 백업설정을 확인해주세요.", Ui.Shown)
                       Assert.False(f.OptBackupDay1.Visible)
                   End Sub, "백업경로|" & Backup.Value & "||백업시간|02:00||백업주기|")
    End Sub

    <Fact>
    Public Sub RestoresQueuedTablesIntoTheBackupDatabase()
        ' Forces the shared backup first, since its factory recreates the sample database. The
        ' drop that follows must come after it, so that no earlier restore's evtest_backup
        ' remains.
        Backup.Value.ToString()
        Query("DROP DATABASE IF EXISTS evtest_backup")
        WithWindow(Sub(f)
                       Browse(f)
                       f.전체Tbl이동.PerformClick()
                       f.cmdRestore.PerformClick()
                       Restored(f)
                       ' One log row per table; without 원본이름으로 복원 the tables go into
                       ' evtest_backup.
                       Assert.Equal({"OK", "OK"}, Column(f.SprLoglist, "처리사항"))
                       Assert.Equal({"evtest_backup", "evtest_backup"}, Column(f.SprLoglist, "DB명칭"))
                       Assert.Equal(100, f.BarTotal.Value)
                   End Sub)
        ' The restored tables hold the sample rows: two patients and visitlog's single memo.
        Assert.Equal(2, Query("SELECT * FROM evtest_backup.patient").Rows.Count)
        Assert.Equal("first", Query("SELECT memo FROM evtest_backup.visitlog").Rows(0)(0))
    End Sub
    ''' <summary>원본이름으로 복원 recreates the original database; 로그테이블 제외 leaves out *log tables; 오류내역보기 shows errors only.</summary>
    <Fact>
    Public Sub RestoresUnderTheOriginalNameWithoutLogTables()
        Backup.Value.ToString()
        ' This table is added after the backup. Restoring under the original name recreates
        ' evtest, so the table disappears, and visitlog, whose name ends in log, is left out; only
        ' patient remains.
        Query("CREATE TABLE IF NOT EXISTS evtest.extra (id INT)")
        WithWindow(Sub(f)
                       Browse(f)
                       f.전체Tbl이동.PerformClick()
                       f.chknotName.Checked = True
                       f.ChkLogException.Checked = True
                       f.cmdRestore.PerformClick()
                       Restored(f)
                       Assert.Equal({"evtest"}, Column(f.SprLoglist, "DB명칭"))
                       ' ChkGubun hides the rows without errors, so the OK row 0 goes out of view;
                       ' cmdLog then hides the log panel.
                       f.ChkGubun.Checked = True
                       Assert.False(f.SprLoglist.Sheets(0).Rows(0).Visible)
                       f.cmdLog.PerformClick()
                       Assert.False(f.PnlLog.Visible)
                   End Sub)
        Dim tables = Query("SHOW TABLES FROM evtest").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))
        Assert.Equal({"patient"}, tables)
    End Sub

    ''' <summary>A dump that the mysql client refuses is logged as an error, not as restored.</summary>
    <Fact>
    Public Sub ADumpTheClientRefusesIsLoggedAsAnError()
        Dim broken = Path.Combine(Db.Folder("broken-dump"), "evtest")
        Directory.CreateDirectory(broken)
        ' A .dtz here is a zip with one .sql entry. Using disposes the writer before the archive,
        ' so the entry's text is written before the zip is closed.
        Using zip = Compression.ZipFile.Open(Path.Combine(broken, "broken.dtz"), Compression.ZipArchiveMode.Create),
              w As New StreamWriter(zip.CreateEntry("broken.sql").Open())
            w.Write("this is not sql;")
        End Using
        WithWindow(Sub(f)
                       Dim data As New DataObject(DataFormats.FileDrop, New String() {Path.Combine(broken, "broken.dtz")})
                       ' A single file dropped without browsing first is queued on its own.
                       Ui.CallHidden(f.SprBokwonList, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       f.cmdRestore.PerformClick()
                       Restored(f)
                       ' The mysql client rejects the text, and the one queued file is logged as
                       ' 오류.
                       Assert.Equal({"오류"}, Column(f.SprLoglist, "처리사항"))
                   End Sub)
    End Sub
End Class

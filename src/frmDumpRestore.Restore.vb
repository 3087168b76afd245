' Loads backup files into a restore list, restores them on worker threads, and shows progress and
' a log. Files and folders arrive through a file or folder picker or by dragging onto
' SprBokwonList, and each row's Tag records whether it came from a .dtz, .ddz or .dbz file.
' cmdRestore_Click creates the target databases, turns the rows into BackupThreadSetting items
' dealt round-robin over ThreadCnt indexes, and hands each index's group to threadCtr. threadCtr
' raises its events off the UI thread, so each handler goes through Invoke to fill the per-thread
' and total progress bars and the log sheet. cmdCancel_Click returns every list, bar and log to
' its empty state.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.IO.Compression
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexTask
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class frmDumpRestore
    Inherits DevComponents.DotNetBar.OfficeForm

    '2019년 신규 추가된 부분
#Region "Log 구분 및 로그 Exception"
    Private Sub LogGubunChk()
        With SprLoglist.Sheets(0)
            '''로그 구분
            If ChkGubun.Checked = True Then
                ' When ChkGubun is checked, only log rows whose 처리사항 is exactly "오류" stay visible.
                ' Otherwise every row is shown again, so unchecking undoes the filter.
                For i As Integer = 0 To .RowCount - 1
                    If .Cells(i, .Columns("처리사항").Index).Value = "오류" Then
                        .SetRowVisible(i, True)
                    Else
                        .SetRowVisible(i, False)
                    End If
                Next
            Else
                For i As Integer = 0 To .RowCount - 1
                    .SetRowVisible(i, True)
                Next
            End If
        End With
    End Sub

#End Region

#Region "버튼 클릭이벤트"
    ''' <summary>
    ''' Swaps back from the live restore log panel to the log list panel.
    ''' </summary>
    Private Sub cmdLogExit_Click(sender As Object, e As EventArgs) Handles cmdLogExit.Click
        If PnlLog.Visible = True Then
            PnlLog.Visible = False
            PnlLoglist.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Picks files rather than a folder, and does nothing until FormLoadChk marks the form as
    ''' loaded.
    ''' </summary>
    Private Sub cmdSearch_Click(sender As Object, e As EventArgs)
        If FormLoadChk = True Then
            Call BackupFileFind(False)
        End If
    End Sub

    Private Sub 백업폴더찾기_Click(sender As Object, e As EventArgs) Handles 백업폴더찾기2.Click
        If FormLoadChk = True Then
            Call BackupFileFind(True)
        End If
    End Sub

    ''' <summary>
    ''' In file mode, only .dtz and .dbz files become restore rows. In folder mode, the chosen
    ''' folder is passed whole to GetFileList, which expands it recursively. In both modes,
    ''' DragDropPathRead must accept the first path or nothing is added.
    ''' </summary>
    Private Sub BackupFileFind(ByVal FolderPicker As Boolean)
        '''보관일수 Search - 파일찾기
        Dim op As New CommonOpenFileDialog, tt As String = String.Empty

        '''시작 디렉토리 설정
        With op
            If Not BackupSet Is Nothing Then .InitialDirectory = BackupSet(0).BackupPath
        End With

        If FolderPicker = False Then
            With op
                .Title = "백업파일찾기"
                .Multiselect = True
                .IsFolderPicker = False
                If .ShowDialog() = CommonFileDialogResult.Ok Then
                    '''폴더경로
                    Dim op_FileName As String() = .FileNames.ToArray
                    If op_FileName.Length = 0 Then
                        Exit Sub
                    Else
                        With SprBokwonList.Sheets(0)
                            ' Only the first selected file is checked by DragDropPathRead; the
                            ' others are assumed to sit beside it.
                            If DragDropPathRead(op_FileName(0)) = False Then Exit Sub

                            Dim DBName As String, TblName As String, FileSize As String, FilePath As String, ModifyDate As Date
                            For i As Integer = 0 To op_FileName.Length - 1
                                tt = Path.GetExtension(op_FileName(i))
                                If tt <> ".dtz" And tt <> ".dbz" Then Continue For
                                ' The parent folder's name is taken as the database name. For
                                ' example, shop\orders.dtz gives DBName "shop" and TblName
                                ' "orders" with Tag "1", while shop\shop.dbz gives Tag "3".
                                DBName = New FileInfo(op_FileName(i)).Directory.Name
                                TblName = Path.GetFileNameWithoutExtension(op_FileName(i))
                                FileSize = GetFileSize(New FileInfo(op_FileName(i)).Length)
                                FilePath = Path.GetDirectoryName(op_FileName(i))
                                ModifyDate = File.GetLastWriteTime(op_FileName(i))
                                ' Tag "1" means a table's .dtz, whatever its name. "3" means a .dbz
                                ' that carries the folder's (database's) name.
                                If DBName <> TblName Then
                                    tt = "1"
                                ElseIf DBName = TblName Then
                                    If tt = ".dtz" Then
                                        tt = "1"
                                    ElseIf tt = ".dbz" Then
                                        tt = "3"
                                    End If
                                End If
                                Call TableToBokwonMove(DBName, TblName, FileSize, ModifyDate, FilePath, tt)
                            Next i
                            ' Runs once after all the picked files have been moved, not once per
                            ' file.
                            Call DBTblListCheck()
                        End With
                    End If
                End If
            End With
        Else
            With op
                .Title = "백업폴더찾기"
                .IsFolderPicker = True
                If .ShowDialog() = CommonFileDialogResult.Ok Then
                    '''폴더경로
                    Dim op_FileName As String() = .FileNames.ToArray
                    If op_FileName.Length > 0 Then
                        If DragDropPathRead(op_FileName(0)) = True Then
                            ' GetFileList accepts both folders and files, so the folder list is
                            ' passed as it is.
                            Call GetFileList(op_FileName)
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Picks the largest unit the size reaches and formats it with up to two decimals. For example,
    ''' 1536 gives 1.5 KB and 1048576 gives "1 MB". Zero or negative sizes fall through to "0
    ''' Bytes", and sizes under 1024 are shown unscaled.
    ''' </summary>
    Friend Shared Function GetFileSize(ByVal ByteSize As Double) As String
        GetFileSize = "0 Bytes"
        If ByteSize >= 1073741824 Then
            GetFileSize = String.Format("{0:##.##}", ByteSize / 1073741824) & " GB"
        ElseIf ByteSize >= 1048576 Then
            GetFileSize = String.Format("{0:##.##}", ByteSize / 1048576) & " MB"
        ElseIf ByteSize >= 1024 Then
            GetFileSize = String.Format("{0:##.##}", ByteSize / 1024) & " KB"
        ElseIf ByteSize > 0 AndAlso ByteSize < 1024 Then
            GetFileSize = ByteSize.ToString & " Bytes"
        End If
    End Function
#End Region

#Region "복원"
    ''' <summary>
    ''' Builds one BackupThreadSetting per restore row. Indexes are dealt round-robin from 1 to
    ''' count: with count 3 and five rows the indexes are 1,2,3,1,2. With count 0 or less, every row
    ''' gets index 1.
    ''' </summary>
    Private Function GetBTSList(ByVal count As Integer, ByVal ZipStr As String) As List(Of BackupThreadSetting)
        Dim list As New List(Of BackupThreadSetting)
        With Me.SprBokwonList.Sheets(0)
            If .RowCount = 0 Then
                Return list
            End If
            Dim cnt As Integer = 0
            For i As Integer = 0 To .RowCount - 1
                Dim bts1 As New BackupThreadSetting
                Dim BackupPath As String = .Cells(i, .Columns("경로").Index).Value
                Dim DBName As String = .Cells(i, .Columns("DB명칭").Index).Value
                Dim TblName As String = .Cells(i, .Columns("테이블명칭").Index).Value
                cnt = cnt + 1
                If count < cnt Then
                    cnt = 1
                End If
                bts1.index = cnt
                ' ZipStr is shared by all rows. A .dtz path uses the table name, while .ddz and
                ' .dbz paths use the database name, so every table of one database points at the
                ' same archive.
                Select Case ZipStr
                    Case ".dtz"
                        bts1.BackupFile = String.Format("{0}\{1}{2}", BackupPath, TblName, ZipStr)
                    Case ".ddz"
                        bts1.BackupFile = String.Format("{0}\{1}{2}", BackupPath, DBName, ZipStr)
                    Case ".dbz"
                        bts1.BackupFile = String.Format("{0}\{1}{2}", BackupPath, DBName, ZipStr)
                End Select
                ' Must match the naming used by BackupDBCreate in cmdRestore_Click, or the threads
                ' would restore into a database that was never created.
                bts1.DBName = If(chknotName.Checked = True, DBName, String.Format("{0}_backup", DBName))
                bts1.TblName = TblName
                ' Concatenating with "" turns a Nothing Tag into an empty string before trimming.
                bts1.CompressGubun = Trim(.Rows(i).Tag & "")
                list.Add(bts1)
            Next
            Return list
        End With
    End Function

    ''' <summary>
    ''' Order matters here: confirm, lock the controls, create or replace every target database,
    ''' then split the rows into per-thread groups and start threadCtr. Once ControlEnabled(False)
    ''' has run, every exit path must re-enable the controls; the empty-list return does this
    ''' itself.
    ''' </summary>
    Private Sub cmdRestore_Click(sender As Object, e As EventArgs) Handles cmdRestore.Click
        If FormLoadChk = False Then Exit Sub

        ' A visible progress bar means a run has started, so a second click is ignored instead of
        ' starting more threads.
        If Me.CircularBarBokwon.Visible = True OrElse Me.BarTotal.Visible = True Then
            Return
        End If

        Dim DBName As String = "", TempName As String = "", CompressGubun As String = "dtz"
        With SprBokwonList.Sheets(0)
            If .RowCount = 0 Then
                Msg("복원할 데이터가 선택되지 않았습니다. 확인해주세요.", MessageBoxButtons.OK, 1, "")
                Return
            Else
                ' ReBokwonCheck returns False when some row already has a result. Re-running
                ' blanks 처리사항 and 상태 so the next run starts clean.
                If ReBokwonCheck() = False Then
                    If Msg("복원을 진행한 리스트가 있습니다. 무시하고 재진행하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub
                    For i As Integer = 0 To .RowCount - 1
                        .Cells(i, .Columns("처리사항").Index).Value = ""
                        .Cells(i, .Columns("상태").Index).Value = ""
                    Next
                Else
                    If chknotName.Checked = True Then
                        If Msg("[초기셋팅 권장] " & vbNewLine & "원본이름으로 복원시 같은 이름의 데이터베이스가 삭제됩니다. 진행 하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Exit Sub
                    Else
                        If Msg("복원을 진행하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub
                    End If
                End If

                Call ControlEnabled(False)
                If PnlLog.Visible = False Then
                    PnlLog.Visible = True
                    PnlLoglist.Visible = False
                End If

                '''data base create
                For i As Integer = 0 To .RowCount - 1
                    ' With chknotName checked, rows restore under their original database name.
                    ' Otherwise "_backup" is appended, the same rule GetBTSList applies.
                    If chknotName.Checked = True Then
                        DBName = .Cells(i, .Columns("DB명칭").Index).Value
                    Else
                        DBName = .Cells(i, .Columns("DB명칭").Index).Value & "_backup"
                    End If

                    ' Only the previous row's name is compared, so consecutive rows of one
                    ' database create it once.
                    If TempName = "" OrElse TempName <> DBName Then
                        Call BackupDBCreate(DBName)
                        TempName = DBName
                    End If
                Next

                ' Only the first row's Tag decides the archive extension for the whole run.
                CompressGubun = Me.SprBokwonList.Sheets(0).Rows(0).Tag
                Dim ZipStr As String = "dtz"
                Select Case CompressGubun
                    Case "1"
                        ZipStr = ".dtz"
                    Case "2"
                        ZipStr = ".ddz"
                    Case "3"
                        ZipStr = ".dbz"
                End Select

                '''복원

                Me.threadCtr.Clear()
                Dim btsList = GetBTSList(Me.ThreadCnt, ZipStr)
                ' The log filter runs after round-robin indexing, so the surviving groups can be
                ' uneven in size.
                If Me.ChkLogException.Checked Then btsList = Me.ExceptLog(btsList)

                If btsList.Count = 0 Then
                    Msg("복원할 데이터를 먼저 등록하세요.!!", MessageBoxButtons.OK, 1, "")
                    Call ControlEnabled(True)
                    Return
                End If
                ' This is the divisor for the overall percentage and is capped at ThreadCnt.
                If btsList.Count > ThreadCnt Then
                    Me.ThreadTotalCnt = ThreadCnt
                Else
                    Me.ThreadTotalCnt = btsList.Count
                End If

                ' Each distinct index becomes one group, and threadCtr gets one list per index. At
                ' most ThreadCnt groups exist, because GetBTSList never assigns an index above it.
                Dim idxGroupByList = btsList.GroupBy(Function(s) s.index, Function(index, bts) New With {.index = index, .Group = bts})
                For Each ig In idxGroupByList
                    Dim list = ig.Group.ToList
                    Me.threadCtr.ItemAdd(ig.index, list)
                Next

                Me.threadCtr.ThreadStart()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Patterns are matched against the final DBName, which already carries "_backup" when
    ''' chknotName is unchecked; the pattern choice follows that.
    ''' </summary>
    Private Function ExceptLog(btsList As List(Of BackupThreadSetting)) As List(Of BackupThreadSetting)
        ' Excludes rows whose database name ends in "log" (before the "_backup" that restoring
        ' under a new name adds), or whose table name ends in "log" or "logs".
        Return btsList.Where(Function(s) Not s.DBName Like If(chknotName.Checked, "*log", "*log_backup") AndAlso Not s.TblName Like "*log" AndAlso Not s.TblName Like "*logs").ToList
    End Function

    Private Sub threadCtr_IsThreadEnded(index As Integer) Handles threadCtr.IsThreadEnded
    End Sub

    ''' <summary>
    ''' Invoke waits for the call to finish, so the worker raising this event is held until the
    ''' message box is closed. The controls are re-enabled and the end counter reset only after
    ''' that.
    ''' </summary>
    Private Sub threadCtr_IsThreadAllEnded() Handles threadCtr.IsAllThreadEnded
        ' The box opens on the UI thread, like every other update of the window.
        Invoke(New MethodInvoker(Sub() Msg("복원이 완료되었습니다.", MessageBoxButtons.OK, 1, "")))
        Invoke(New ThreadControlEnabled(AddressOf ThreadControlEnable), True)
        Me.threadCtr.threadEndedCount = 0
    End Sub

    ''' <summary>
    ''' Marshals a thread's percentage onto the UI thread, where the form's controls may be touched.
    ''' </summary>
    Private Sub threadCtr_ThreadProgressing2(Index As Integer, Per As Integer) Handles threadCtr.ThreadProgressing2
        Invoke(New ThreadProgress2(AddressOf ThreadProgressing2), Index, Per)
    End Sub

    Private Sub ThreadControlEnable(ByVal EnableBool As Boolean)
        Call ControlEnabled(EnableBool)
    End Sub

    ''' <summary>
    ''' The bar for this thread index is shown and updated. Then every visible BarTh_ bar is summed
    ''' and divided by ThreadTotalCnt. For example, two bars at 100 and 50 with ThreadTotalCnt 2
    ''' give a total of 75%.
    ''' </summary>
    Private Sub ThreadProgressing2(ByVal Index As Integer, ByVal Per As Integer)
        Dim barIndex As New ProgressBarX
        Dim barThread As New ProgressBarX
        Dim AllPer As Integer = 0
        ' barIndex starts as a detached new bar and is replaced only if BarFind finds the named
        ' control, so an index with no bar changes nothing on screen.
        Call BarFind("BarTh_" & Index, barIndex)
        barIndex.Visible = True
        barIndex.TextVisible = True
        barIndex.Value = Per
        barIndex.Text = Per & "%"
        Me.BarTotal.Visible = True
        Me.BarTotal.TextVisible = True
        For i As Integer = 1 To ThreadCnt
            If BarFind("BarTh_" & i, barThread) = True Then
                If barThread.Visible = True Then AllPer += barThread.Value
            End If
        Next
        ' The Value gets the quotient rounded to an Integer, while the text shows the raw quotient
        ' and can carry decimals, such as 33.3333333333333%.
        Me.BarTotal.Value = AllPer / ThreadTotalCnt
        Me.BarTotal.Text = "전체 복원 진행상태" & " - " & (AllPer / ThreadTotalCnt) & "%"
    End Sub

    Private Sub threadCtr_ThreadProgressLog(DBName As String, TblName As String, State As String, Cheori As String, FileSize As String, ModifyDate As String, FilePath As String) Handles threadCtr.ThreadProgressLog
        ' Marshals the log row onto the UI thread before it is added to the sheet.
        Invoke(New ThreadProgressLog(AddressOf ThreadProgressingLog), DBName, TblName, State, Cheori, FileSize, ModifyDate, FilePath)
    End Sub

    Private Sub ThreadProgressingLog(ByVal DBName As String, ByVal TblName As String, ByVal State As String, ByVal Cheori As String, ByVal FileSize As String, ByVal ModifyDate As String, ByVal FilePath As String)
        Call BokwonLogAdd(DBName, TblName, State, Cheori, FileSize, ModifyDate, FilePath)
    End Sub

    ''' <summary>
    ''' The row count is raised first. The new row is then found as one past the last row holding
    ''' data, so on an empty sheet it is row 0, and the time of writing is stamped as 복원시간.
    ''' </summary>
    Private Sub BokwonLogAdd(ByVal DBName As String, ByVal TblName As String, ByVal State As String, ByVal Cheori As String, ByVal FileSize As String, ByVal ModifyDate As String, ByVal FilePath As String)
        Dim rRow As Integer
        With SprLoglist.Sheets(0)
            .RowCount += 1
            rRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            .Cells(rRow, .Columns("DB명칭").Index).Value = DBName
            .Cells(rRow, .Columns("테이블명칭").Index).Value = TblName
            .Cells(rRow, .Columns("상태").Index).Value = State
            .Cells(rRow, .Columns("처리사항").Index).Value = Cheori
            .Cells(rRow, .Columns("복원시간").Index).Value = Format(Now, "yyyy-MM-dd HH:mm:ss")
            .Cells(rRow, .Columns("파일크기").Index).Value = FileSize
            .Cells(rRow, .Columns("수정한날짜").Index).Value = ModifyDate
            .Cells(rRow, .Columns("경로").Index).Value = FilePath
        End With
    End Sub
#End Region

#Region "MultiThread 설정"
    ''' <summary>
    ''' Creates bars BarTh_1 to BarTh_ThreadCnt, the names that BarFind and BarSetting look up
    ''' later.
    ''' </summary>
    Private Sub ThreadProgressBarAdd()
        For i As Integer = 1 To ThreadCnt
            ProgressBarAdd(i)
        Next
        ' Docked controls dock in reverse z-order, so sending BarTotal to the back docks it first,
        ' at the very bottom edge below the per-thread bars.
        Me.BarTotal.SendToBack()
    End Sub

    ''' <summary>
    ''' Each bar starts hidden, and ThreadProgressing2 shows it when its thread first reports.
    ''' </summary>
    Private Sub ProgressBarAdd(ByVal Count As Integer)
        Dim BarProgress As New ProgressBarX
        Dim ProgressBarName As String = "BarTh_" & Count
        With BarProgress
            .Name = ProgressBarName
            .Dock = DockStyle.Bottom
            .Height = 18
            .BringToFront()
            .Visible = False
        End With
        Me.Controls.Add(BarProgress)
    End Sub

    ''' <summary>
    ''' Searches only the form's direct child controls. On a match, Bar is replaced through ByRef;
    ''' otherwise the caller's object is left untouched.
    ''' </summary>
    Private Function BarFind(ByVal BarName As String, ByRef Bar As ProgressBarX) As Boolean
        With Me
            For Each c As Control In .Controls
                If c.Name = BarName Then
                    Bar = c
                    Return True
                End If
            Next
        End With
        Return False
    End Function
#End Region

#Region "백업 복원용 함수"
    ''' <summary>
    ''' With chknotName checked, the existing database of the same name is dropped before it is
    ''' created again. Otherwise it is created only if it is missing, and existing data is kept.
    ''' </summary>
    Private Sub BackupDBCreate(ByVal DBName As String)
        Dim DBcreate As String, DBDrop As String
        If chknotName.Checked = True Then
            ' Doubling backticks keeps a name containing ` inside the quoted identifier.
            DBDrop = String.Format(" DROP DATABASE `{0}`", Replace(DBName, "`", "``"))
            Call My_EXECUTE(myCon, DBDrop, "")
        End If

        '''chknotName 체크시 디비 삭제 후 생성
        DBcreate = String.Format(" CREATE DATABASE IF NOT EXISTS `{0}`", Replace(DBName, "`", "``"))
        Call My_EXECUTE(myCon, DBcreate, "")
    End Sub

    ''' <summary>
    ''' Locks the folder picker and Cancel while a restore runs. Cancel would otherwise clear lists
    ''' and bars mid-run.
    ''' </summary>
    Private Sub ControlEnabled(ByVal Enabled As Boolean)
        Me.백업폴더찾기2.Enabled = Enabled
        Me.cmdCancel.Enabled = Enabled
    End Sub

    ''' <summary>
    ''' Returns True only when no row has a 처리사항 entry, meaning nothing in the list has been
    ''' restored yet. An empty sheet also returns True.
    ''' </summary>
    Private Function ReBokwonCheck() As Boolean
        With SprBokwonList.Sheets(0)
            For i As Integer = 0 To .RowCount - 1
                If .Cells(i, .Columns("처리사항").Index).Value <> "" Then Return False
            Next
            Return True
        End With
    End Function

#End Region

#Region "Spread event"
    ''' <summary>
    ''' A right-click on the 테이블명칭 header shows txtTblList. A right-click on a cell first makes it
    ''' the active cell, then opens CmsTbl at the mouse pointer.
    ''' </summary>
    Private Sub SprTableList_CellClick(sender As Object, e As CellClickEventArgs) Handles SprTableList.CellClick
        If FormLoadChk = False Then Exit Sub

        If e.ColumnHeader = True Then   '''컬럼명 체크한경우
            If e.Button = MouseButtons.Right And e.Column = SprTableList.Sheets(0).Columns("테이블명칭").Index Then
                Call TextBoxVisible(Me.txtTblList)
            End If
        Else
            If e.Button = MouseButtons.Right Then
                Call SetActiveCell_RClick(SprTableList, e)
                CmsTbl.Show(Cursor.Position)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Header clicks are ignored, and for a cell the row's extension is turned into the same Tag
    ''' code used elsewhere: .dtz 1, .ddz 2, .dbz 3. Any other extension leaves the Tag empty.
    ''' </summary>
    Private Sub SprTableList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles SprTableList.CellDoubleClick   '''테이블 더블 클릭시 복원폴더 이동
        If FormLoadChk = False Then Exit Sub

        If e.ColumnHeader Then Exit Sub
        If e.RowHeader Then Exit Sub

        With SprTableList.Sheets(0)
            Dim DBName As String = .Cells(e.Row, .Columns("DB명칭").Index).Value,
            TblName As String = .Cells(e.Row, .Columns("테이블명칭").Index).Value,
            FileSize As String = .Cells(e.Row, .Columns("파일크기").Index).Value,
            ModifyDate As String = .Cells(e.Row, .Columns("수정한날짜").Index).Value,
            FilePath As String = .Cells(e.Row, .Columns("경로").Index).Value,
            FileExnt As String = .Cells(e.Row, .Columns("확장자").Index).Value,
            CompressGubun As String = ""
            Select Case FileExnt
                Case ".dtz"
                    CompressGubun = "1"
                Case ".ddz"
                    CompressGubun = "2"
                Case ".dbz"
                    CompressGubun = "3"
            End Select
            With SprBokwonList.Sheets(0)
                Call TableToBokwonMove(DBName, TblName, FileSize, ModifyDate, FilePath, CompressGubun)
            End With

            Call DBTblListCheck()
        End With
    End Sub

    ''' <summary>
    ''' Sets column 0 of every row up to the last row with data. On an empty sheet the last row is
    ''' -1, so nothing changes.
    ''' </summary>
    Private Sub spreadChecked(ByVal nChecked As Boolean)
        Dim To_Row As Integer = -1
        With SprTableList.Sheets(0)
            To_Row = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            For i As Integer = 0 To To_Row
                If nChecked = True Then
                    .Cells(i, 0).Value = True
                Else
                    .Cells(i, 0).Value = False
                End If
            Next
        End With
    End Sub
#End Region

#Region "Cancel"
    ''' <summary>
    ''' Resets the screen fully: panels, backup-day list, database, table and restore lists, log
    ''' rows and progress bars. The backup-day list is then reloaded when a backup path is set up.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        If PnlLog.Visible = True Then
            PnlLog.Visible = False
            PnlLoglist.Visible = True
        End If

        Call BackupDayReadClear() '''백업일수 List Clear
        Call ButtonVisible()

        Call DBListClear()
        Call TblListClear()
        Call BokwonListClear()

        '''Log 초기화
        With SprLoglist.Sheets(0)
            ' Clearing the range and then setting RowCount to 0 leaves no stale values behind for
            ' BokwonLogAdd's last-non-empty-row lookup.
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .RowCount = 0
        End With

        Call BarSetting(False)  '''진행바 초기화

        If Not BackupSet Is Nothing AndAlso BackupSet.Length > 0 AndAlso BackupSet(0).BackupPath <> "" Then
            Call ButtonVisible()
            Call BackupDayRead("1")
        End If
    End Sub

    ''' <summary>
    ''' Zeroes and shows or hides the total bar and each BarTh_ bar, and resets ThreadCompleteCheck
    ''' to 0.
    ''' </summary>
    Private Sub BarSetting(ByVal Bool As Boolean)
        Me.BarTotal.Value = 0 : Me.BarTotal.Visible = Bool
        Dim BarTh As New ProgressBarX
        For i As Integer = 1 To ThreadCnt
            If BarFind("BarTh_" & i, BarTh) = True Then
                BarTh.Value = 0
                BarTh.Visible = Bool
            End If
        Next
        Me.ThreadCompleteCheck = 0
    End Sub
#End Region

#Region "Drag - Drop 설정 = Bokwon List Spread"
    ''' <summary>
    ''' Only multi-item drops are checked. Each dropped item whose parent folder equals a configured
    ''' backup path adds one to the count, and two or more matches refuse the drop.
    ''' </summary>
    Private Function PathDuplicateCheck(ByVal DragFiles As String()) As Boolean
        '''다른 날짜의 백업폴더가 2개이상 들어온경우 사용 X
        If DragFiles.Length > 1 Then
            Dim bFolderPath As String, FolderCnt As Integer
            For i As Integer = 0 To DragFiles.Length - 1
                Dim fi As New FileInfo(DragFiles(i))
                bFolderPath = fi.DirectoryName
                If BackupSet.Length > 0 Then
                    For j As Integer = 0 To BackupSet.Length - 1
                        If bFolderPath = BackupSet(j).BackupPath Then
                            FolderCnt += 1
                        End If
                    Next
                End If
            Next
            If FolderCnt > 1 Then
                Msg("백업일자폴더가 2개이상 선택하였습니다. 하나의 백업일자폴더만 선택하여 드래그해주세요.", MessageBoxButtons.OK, 1, "")
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' A drop goes through the same DragDropPathRead gate as the pickers, then through GetFileList.
    ''' </summary>
    Private Sub SprBokwonList_DragDrop(sender As Object, e As DragEventArgs) Handles SprBokwonList.DragDrop
        Dim DragFiles As String() = e.Data.GetData(DataFormats.FileDrop)
        If DragFiles.Length = 0 Then Return
        If Not BackupSet Is Nothing Then
            If PathDuplicateCheck(DragFiles) = False Then Exit Sub
        End If

        Dim Bool As Boolean
        Call BackupDayOptButtonCheck(DragFiles, Bool)  '''라디오버튼의 값을 변경하는 경우 false 리턴
        If DragDropPathRead(DragFiles(0)) = True Then
            Call GetFileList(DragFiles)
        End If
    End Sub

    Private Sub SprBokwonList_DragEnter(sender As Object, e As DragEventArgs) Handles SprBokwonList.DragEnter
        '''허용하는 것이 Drop되고 있는지 확인
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Folders are expanded recursively and files are added one by one. Rows are reserved in
    ''' advance, and afterwards the count is cut back to the last filled row, so reserved rows that
    ''' BokwonListAdd did not fill are dropped.
    ''' </summary>
    Private Sub GetFileList(ByVal DirectoryFile As String())
        SprBokwonList.SuspendLayout()
        With SprBokwonList.Sheets(0)
            For i As Integer = 0 To DirectoryFile.Length - 1
                Dim attr As FileAttributes = File.GetAttributes(DirectoryFile(i))
                ' Any path with the Directory flag counts as a folder, whatever its other flags.
                If (attr And FileAttributes.Directory) = FileAttributes.Directory Then
                    ' Every file found is passed on, whatever its extension, so any filtering has
                    ' to happen in BokwonListAdd.
                    Dim BokwonFiles As String() = GetSearchFile(DirectoryFile(i))
                    .RowCount += BokwonFiles.Length
                    For j As Integer = 0 To BokwonFiles.Length - 1
                        Call BokwonListAdd(BokwonFiles(j))
                    Next
                Else
                    .RowCount += 1
                    Call BokwonListAdd(DirectoryFile(i))
                End If
            Next
            Call DBTblListCheck()
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With
        SprBokwonList.ResumeLayout()
    End Sub

    '''폴더 찾기
    Friend Shared Function GetSearchFile(ByVal _strPath As String) As String()
        ' The starting value is what gets returned when GetFiles throws an IOException. Other
        ' exception types are not caught and reach the caller.
        Dim strFiles = New String() {""}
        Try
            strFiles = Directory.GetFiles(_strPath, "*.*", System.IO.SearchOption.AllDirectories)
        Catch err As IOException
            MessageBox.Show(err.Message)
        End Try
        Return strFiles
    End Function

#End Region

End Class

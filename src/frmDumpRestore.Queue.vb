' Collects dump files into the restore queue held by SprBokwonList, either from files on disk or
' from rows of the DB list (SprDBList) and table list (SprTableList). Each file's extension picks
' a compression kind: .dtz gives "1", .ddz gives "2" and .dbz gives "3", and the kind is stored in
' the queued row's Tag. TableToBokwonMove appends the rows, and _fileChecker skips DB and table
' pairs that are already queued. Every change to the queue ends in DBTblListCheck, which rebuilds
' _fileChecker from the queue and puts a check image on queued DB and table rows. The backup-day
' radio buttons carry a backup folder in their Tag, and handlers on the source lists and move
' menus do nothing until FormLoadChk is true.
Imports System.IO
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient

Partial Public Class frmDumpRestore
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Accepts only .dtz, .ddz and .dbz paths, compared case-sensitively, and returns silently for
    ''' anything else. For .dtz the DB name is the parent folder and the table is the file name, so
    ''' "...\Dump\shop\orders.dtz" queues DB "shop", table "orders", kind "1". For .ddz and .dbz the
    ''' DB and table names are both the bare file name, so "shop.ddz" queues "shop"/"shop" with kind
    ''' "2".
    ''' </summary>
    Private Sub BokwonListAdd(DirectoryFile As String)
        Dim CompressGubun As String = ""
        Dim ext As String
        Dim DBName As String
        Dim FileSize As String
        Dim Path As String
        Dim ModifyDate As Date
        Dim tblName As String
        ext = IO.Path.GetExtension(DirectoryFile)
        If ext <> ".dtz" And ext <> ".ddz" And ext <> ".dbz" Then
            Exit Sub
        End If
        If ext = ".dtz" Then
            CompressGubun = "1"
        ElseIf ext = ".ddz" Then
            CompressGubun = "2"
        ElseIf ext = ".dbz" Then
            CompressGubun = "3"
        End If

        If ext = ".dtz" OrElse ext = ".ddz" Then
            Dim dirInfo As New FileInfo(DirectoryFile)
            If ext = ".dtz" Then
                DBName = dirInfo.Directory.Name
            ElseIf ext = ".ddz" Then
                DBName = dirInfo.Name.Replace(ext, "")
            End If


            tblName = IO.Path.GetFileNameWithoutExtension(dirInfo.FullName)
            ' The size is queued as the String that GetFileSize returns for the byte length, not
            ' as a number.
            FileSize = GetFileSize(dirInfo.Length)
            Path = IO.Path.GetDirectoryName(DirectoryFile)
            ModifyDate = dirInfo.LastWriteTime
            ' ModifyDate is a Date but TableToBokwonMove takes a String, so the implicit
            ' conversion here formats it with the current culture.
            TableToBokwonMove(DBName, tblName, FileSize, ModifyDate, Path, CompressGubun)
        ElseIf ext = ".dbz" Then
            Dim dirInfo As New FileInfo(DirectoryFile)
            DBName = IO.Path.GetFileNameWithoutExtension(DirectoryFile)
            tblName = IO.Path.GetFileNameWithoutExtension(DirectoryFile)
            FileSize = GetFileSize(New FileInfo(DirectoryFile).Length)
            Path = IO.Path.GetDirectoryName(DirectoryFile)
            ModifyDate = File.GetLastWriteTime(DirectoryFile)
            TableToBokwonMove(DBName, tblName, FileSize, ModifyDate, Path, CompressGubun)
        End If
    End Sub

    ''' <summary>
    ''' Looks only at the first dragged path and at the first checked backup-day option. OptChecked
    ''' reports whether any option is checked, and the result is True only when that option's Tag
    ''' folder occurs in the path. An empty DragFiles array throws on the first line.
    ''' </summary>
    Private Function BackupDayOptButtonCheck(ByVal DragFiles() As String, ByRef OptChecked As Boolean) As Boolean
        Dim FilePath As String = DragFiles(0)
        Dim OptArray As RadioButton() = {OptBackupDay1, OptBackupDay2, OptBackupDay3, OptBackupDay4, OptBackupDay5,
                                         OptBackupDay6, OptBackupDay7, OptBackupDay8, OptBackupDay9, OptBackupDay10}

        For intAA As Integer = 0 To OptArray.Length - 1
            If OptArray(intAA).Checked Then
                OptChecked = True
                If FilePath.Contains(OptArray(intAA).Tag) Then
                    Return True
                Else
                    Return False
                End If
            End If
        Next
        OptChecked = False
        Return False
    End Function

    ''' <summary>
    ''' Returns False only when the user answers No to one of the clear-the-lists prompts, and
    ''' otherwise True, even when no option matched the path. The first pass matches the path
    ''' against each BackupSet entry's BackupPath. Entry intAA is tied to OptDataPaths(intAA) and is
    ''' loaded by BackupDayRead(intAA + 1).
    ''' </summary>
    Private Function DragDropPathRead(ByVal FilePath As String) As Boolean
        Dim OptArray As RadioButton() = {OptBackupDay1, OptBackupDay2, OptBackupDay3, OptBackupDay4, OptBackupDay5,
                                         OptBackupDay6, OptBackupDay7, OptBackupDay8, OptBackupDay9, OptBackupDay10}
        Dim OptDataPaths As RadioButton() = {OptDataPath1, OptDataPath2, OptDataPath3, OptDataPath4, OptDataPath5,
                                             OptDataPath6, OptDataPath7, OptDataPath8, OptDataPath9, OptDataPath10}
        Dim CheckCount As Integer

        ' A path under a setting's backup path whose option is not checked offers to reset the
        ' lists and switch to it. Settings without a backup path are passed over.
        If BackupSet IsNot Nothing Then
            For intAA As Integer = 0 To BackupSet.Length - 1
                If BackupSet(intAA).BackupPath <> "" AndAlso FilePath.Contains(BackupSet(intAA).BackupPath) AndAlso OptDataPaths(intAA).Checked = False Then
                    ' Answering Yes clears the table and queue lists, loads that setting through
                    ' BackupDayRead and checks its data-path option. Answering No changes nothing
                    ' and returns False at once.
                    If Msg("기존과 다른 백업경로의 백업파일들을 선택하였습니다. 기존 리스트를 초기화하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                        TblListClear()
                        BokwonListClear()
                        BackupDayRead(intAA + 1)
                        OptDataPaths(intAA).Checked = True
                        Exit For
                    Else
                        Return False
                    End If
                End If
            Next
        End If

        ' Substring matching picks the first option, in order 1 to 10, whose Tag appears anywhere
        ' in the path. The prompt appears only if that option is unchecked while some other option
        ' is checked; with nothing checked, the switch happens silently.
        For intAA As Integer = 0 To OptArray.Length - 1
            If OptArray(intAA).Tag <> "" Then
                If FilePath.Contains(OptArray(intAA).Tag) Then
                    If OptArray(intAA).Checked = False Then
                        CheckCount = 0
                        For intBB As Integer = 0 To OptArray.Length - 1
                            If OptArray(intBB).Checked Then
                                CheckCount = CheckCount + 1
                            End If
                        Next
                        If CheckCount > 0 Then
                            If Msg("기존과 다른 백업경로의 백업파일들을 선택하였습니다. 기존 리스트를 초기화하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                                TblListClear()
                                BokwonListClear()
                            Else
                                Return False
                            End If
                        End If
                    End If
                    ' The option is checked and its Dump folder is loaded through GetDirectory
                    ' whether or not the lists were cleared. A mark refresh follows, so the new
                    ' source rows show what is already queued.
                    OptArray(intAA).Checked = True
                    If OptArray(intAA).Tag <> "" Then
                        Dim FolderFile As String = OptArray(intAA).Tag & "\Dump\"
                        GetDirectory(FolderFile)
                        DBTblListCheck()
                        Exit For
                    End If
                    Exit For
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Walks the tree depth first: each subfolder is searched before the current folder's own files
    ''' are added, so a branch's deeper files come ahead of its parents' files. The same list is
    ''' passed down through the recursion, and a caller may supply one to append to.
    ''' </summary>
    Private Shared Function DirSearch(sDir As String, Optional temp As List(Of FileInfo) = Nothing) As List(Of FileInfo)
        If temp Is Nothing Then
            temp = New List(Of FileInfo)
        End If

        Dim d As New DirectoryInfo(sDir)

        For Each dd As String In Directory.GetDirectories(sDir)
            DirSearch(dd, temp)
        Next

        For Each f As FileInfo In d.GetFiles()
            temp.Add(f)
        Next

        Return temp
    End Function

    ''' <summary>
    ''' Shared by all ten data-path options. The clicked option's Tag is handed to BackupDayRead
    ''' before the three list clears run.
    ''' </summary>
    Private Sub OptDataPath1_Click(sender As Object, e As EventArgs) Handles OptDataPath1.Click, OptDataPath2.Click, OptDataPath3.Click, OptDataPath4.Click, OptDataPath5.Click,
                           OptDataPath6.Click, OptDataPath7.Click, OptDataPath8.Click, OptDataPath9.Click, OptDataPath10.Click

        If FormLoadChk = False Then
            Exit Sub
        End If

        Dim OptTag As String = sender.tag
        BackupDayRead(OptTag)
        DBListClear()
        TblListClear()
        BokwonListClear()
    End Sub

    ''' <summary>
    ''' Any left click on a body cell clears the table list first, but only clicks in the Check,
    ''' DB명칭 or 경로 columns refill it through TableListDisplay, using that row's DB name and path.
    ''' Marks are refreshed only when Display returns True. A right click on the DB명칭 header opens
    ''' the DB search box; a right click outside the column header moves the active cell there and
    ''' opens CmsDB at the cursor.
    ''' </summary>
    Private Sub SprDBList_CellClick(sender As Object, e As CellClickEventArgs) Handles SprDBList.CellClick
        If FormLoadChk = False Then
            Exit Sub
        End If

        Dim SV As SheetView = SprDBList.Sheets(0)
        Dim CellNum As Integer

        If e.ColumnHeader = False And e.RowHeader = False And e.Button = MouseButtons.Left Then
            TblListClear()
            CellNum = e.Column

            If CellNum = SV.Columns("Check").Index OrElse CellNum = SV.Columns("DB명칭").Index OrElse CellNum = SV.Columns("경로").Index Then
                Dim Path As String = SV.Cells(e.Row, SV.Columns("경로").Index).Value
                Dim DBName As String = SV.Cells(e.Row, SV.Columns("DB명칭").Index).Value
                Dim display = New TableListDisplay(SprTableList.Sheets(0), DBName, Path)
                If display.Display() Then
                    DBTblListCheck()
                End If
            End If
        ElseIf e.ColumnHeader = True And e.Button = MouseButtons.Right And e.Column = SV.Columns("DB명칭").Index Then
            TextBoxVisible(txtDBList)
        ElseIf e.ColumnHeader = False And e.Button = MouseButtons.Right Then
            SetActiveCell_RClick(SprDBList, e)
            CmsDB.Show(Cursor.Position)
        End If

        SV = Nothing
    End Sub

    ''' <summary>
    ''' Only one of the four search boxes is visible at a time. The one passed in, matched by Name,
    ''' is shown, cleared and focused, and the other three are hidden.
    ''' </summary>
    Private Sub TextBoxVisible(ByVal TxtBox As TextBox)
        Dim TextArray As TextBox() = {txtBokwonListDB, TxtBokwonListTbl, txtDBList, txtTblList}

        For intAA As Integer = 0 To TextArray.Length - 1
            If TxtBox.Name = TextArray(intAA).Name Then
                TxtBox.Visible = True 'Textbox 보이게
                TxtBox.Focus()
                TxtBox.Text = ""
            Else
                TextArray(intAA).Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' The duplicate test keys on DB name and table name only, so the same table from a different
    ''' path or backup day is not queued a second time. The new row goes after the last row holding
    ''' data, which makes it row 0 on an empty sheet, and RowCount grows by one with each call. The
    ''' row Tag keeps the compression kind passed in, which is empty when none is given.
    ''' </summary>
    Private Sub TableToBokwonMove(ByVal DBName As String, ByVal TblName As String, ByVal FileSize As String, ByVal ModifyDate As String, ByVal Path As String, Optional ByVal CompressGubun As String = "")
        If _fileChecker.IsExists(DBName, TblName) Then Exit Sub

        _fileChecker.Add(DBName, TblName)

        Dim targetSV As SheetView = SprBokwonList.Sheets(0)
        Dim NewRow As Integer
        NewRow = targetSV.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

        targetSV.RowCount += 1

        targetSV.Cells(NewRow, targetSV.Columns("DB명칭").Index).Value = DBName
        targetSV.Cells(NewRow, targetSV.Columns("테이블명칭").Index).Value = TblName
        targetSV.Cells(NewRow, targetSV.Columns("파일크기").Index).Value = FileSize
        targetSV.Cells(NewRow, targetSV.Columns("수정한날짜").Index).Value = ModifyDate
        targetSV.Cells(NewRow, targetSV.Columns("경로").Index).Value = Path
        targetSV.Rows(NewRow).Tag = CompressGubun
        targetSV = Nothing

    End Sub

    ''' <summary>
    ''' Queues table-list rows in one of three ways: every row of each selected block when the sheet
    ''' has a block selection, only the active row otherwise, or every row when AllMove is True.
    ''' Each row's 확장자 cell picks the compression kind with the same mapping BokwonListAdd uses.
    ''' Controls are disabled only around the all-rows pass.
    ''' </summary>
    Private Sub TableToBokwonListMove(ByVal AllMove As Boolean)
        Dim SV As SheetView = SprTableList.Sheets(0)
        Dim DBName As String
        Dim TblName As String
        Dim FileSize As String
        Dim ModifyDate As String
        Dim Path As String
        Dim CompressGubun As String = ""
        Dim SelectionRange() As CellRange = Nothing
        Dim SelRow As Integer
        Dim ext As String

        If AllMove = False Then
            If IsBlockedSpread(SprTableList, 0) Then
                SelectionRange = SV.GetSelections
                For intAA As Integer = 0 To SelectionRange.Length - 1

                    For intBB As Integer = 0 To SelectionRange(intAA).RowCount - 1
                        ' A block's rows run from its Row through Row + RowCount - 1, so a block
                        ' starting at row 4 with RowCount 3 queues rows 4, 5 and 6.
                        SelRow = SelectionRange(intAA).Row + intBB
                        DBName = SV.Cells(SelRow, SV.Columns("DB명칭").Index).Value
                        TblName = SV.Cells(SelRow, SV.Columns("테이블명칭").Index).Value
                        FileSize = SV.Cells(SelRow, SV.Columns("파일크기").Index).Value
                        ModifyDate = SV.Cells(SelRow, SV.Columns("수정한날짜").Index).Value
                        Path = SV.Cells(SelRow, SV.Columns("경로").Index).Value
                        ext = SV.Cells(SelRow, SV.Columns("확장자").Index).Value

                        If ext = ".dtz" Then
                            CompressGubun = "1"
                        ElseIf ext = ".ddz" Then
                            CompressGubun = "2"
                        ElseIf ext = ".dbz" Then
                            CompressGubun = "3"
                        End If
                        TableToBokwonMove(DBName, TblName, FileSize, ModifyDate, Path, CompressGubun)
                    Next
                Next
            Else
                DBName = SV.Cells(SV.ActiveRowIndex, SV.Columns("DB명칭").Index).Value
                TblName = SV.Cells(SV.ActiveRowIndex, SV.Columns("테이블명칭").Index).Value
                FileSize = SV.Cells(SV.ActiveRowIndex, SV.Columns("파일크기").Index).Value
                ModifyDate = SV.Cells(SV.ActiveRowIndex, SV.Columns("수정한날짜").Index).Value
                Path = SV.Cells(SV.ActiveRowIndex, SV.Columns("경로").Index).Value
                ext = SV.Cells(SV.ActiveRowIndex, SV.Columns("확장자").Index).Value

                If ext = ".dtz" Then
                    CompressGubun = "1"
                ElseIf ext = ".ddz" Then
                    CompressGubun = "2"
                ElseIf ext = ".dbz" Then
                    CompressGubun = "3"
                End If
                TableToBokwonMove(DBName, TblName, FileSize, ModifyDate, Path, CompressGubun)
            End If
        Else
            ControlEnabled(False)
            For intAA As Integer = 0 To SV.RowCount - 1
                DBName = SV.Cells(intAA, SV.Columns("DB명칭").Index).Value
                TblName = SV.Cells(intAA, SV.Columns("테이블명칭").Index).Value
                FileSize = SV.Cells(intAA, SV.Columns("파일크기").Index).Value
                ModifyDate = SV.Cells(intAA, SV.Columns("수정한날짜").Index).Value
                Path = SV.Cells(intAA, SV.Columns("경로").Index).Value
                ext = SV.Cells(intAA, SV.Columns("확장자").Index).Value

                If ext = ".dtz" Then
                    CompressGubun = "1"
                ElseIf ext = ".ddz" Then
                    CompressGubun = "2"
                ElseIf ext = ".dbz" Then
                    CompressGubun = "3"
                End If

                TableToBokwonMove(DBName, TblName, FileSize, ModifyDate, Path, CompressGubun)
            Next
            ControlEnabled(True)
        End If
        ' Runs after every mode, so the check marks and _fileChecker match the queue.
        DBTblListCheck()
        SV = Nothing
    End Sub
    ''' <summary>
    ''' The DB list marks any DB that has at least one queued table. A table-list row is marked only
    ''' when its exact DB and table pair is queued: the Tbl list is a quick pre-filter, and the
    ''' "DB&amp;table" key, such as "shop&amp;orders", decides. Unmarked rows keep whatever cell
    ''' type they had and only lose their value.
    ''' </summary>
    Private Sub DBTblListCheck()
        Dim DB As New List(Of String)
        Dim Tbl As New List(Of String)
        Dim DBTbl As New List(Of String)
        Dim ImageCell As New ImageCellType()
        Dim bmp As Bitmap = Nothing

        CheckImageAdd(ImageCell, bmp)

        Dim SVColl As SheetView = SprBokwonList.Sheets(0)

        ' _fileChecker is refilled from the restore list, so rows deleted from it can be queued again.
        _fileChecker.Clear()
        For intAA As Integer = 0 To SVColl.RowCount - 1
            _fileChecker.Add(SVColl.Cells(intAA, SVColl.Columns("DB명칭").Index).Value, SVColl.Cells(intAA, SVColl.Columns("테이블명칭").Index).Value)
            If DB.Contains(SVColl.Cells(intAA, SVColl.Columns("DB명칭").Index).Value) = False Then
                DB.Add(SVColl.Cells(intAA, SVColl.Columns("DB명칭").Index).Value)
            End If
            If Tbl.Contains(SVColl.Cells(intAA, SVColl.Columns("테이블명칭").Index).Value) = False Then
                Tbl.Add(SVColl.Cells(intAA, SVColl.Columns("테이블명칭").Index).Value)
            End If
            ' The "&"-joined key lets a single list lookup test the pair, while DB and table are
            ' also kept apart for the DB-list marks and the pre-filter.
            DBTbl.Add(SVColl.Cells(intAA, SVColl.Columns("DB명칭").Index).Value & "&" & SVColl.Cells(intAA, SVColl.Columns("테이블명칭").Index).Value)
        Next

        SVColl = Nothing

        Dim DBSheetView As SheetView = SprDBList.Sheets(0)
        For intAA As Integer = 0 To DBSheetView.RowCount - 1
            If DB.Contains(DBSheetView.Cells(intAA, DBSheetView.Columns("DB명칭").Index).Value) Then
                DBSheetView.Cells(intAA, DBSheetView.Columns("Check").Index).CellType = ImageCell
                DBSheetView.Cells(intAA, DBSheetView.Columns("Check").Index).Value = bmp
            Else
                DBSheetView.Cells(intAA, DBSheetView.Columns("Check").Index).Value = Nothing
            End If
        Next
        DBSheetView = Nothing

        Dim TblSheetView As SheetView = SprTableList.Sheets(0)
        For intAA As Integer = 0 To TblSheetView.RowCount - 1
            If Tbl.Contains(TblSheetView.Cells(intAA, TblSheetView.Columns("테이블명칭").Index).Value) Then
                If DBTbl.Contains(TblSheetView.Cells(intAA, TblSheetView.Columns("DB명칭").Index).Value & "&" & TblSheetView.Cells(intAA, TblSheetView.Columns("테이블명칭").Index).Value) Then
                    TblSheetView.Cells(intAA, TblSheetView.Columns("Check").Index).CellType = ImageCell
                    TblSheetView.Cells(intAA, TblSheetView.Columns("Check").Index).Value = bmp
                Else
                    TblSheetView.Cells(intAA, TblSheetView.Columns("Check").Index).Value = Nothing
                End If
            Else
                TblSheetView.Cells(intAA, TblSheetView.Columns("Check").Index).Value = Nothing

            End If
        Next
        TblSheetView = Nothing

    End Sub

    ''' <summary>
    ''' ImageCell and bmp are outputs for the caller. The cell type is set to stretch its image, and
    ''' bmp is a separate Bitmap copied from a temporary one that is disposed at End Using, so the
    ''' returned image stays usable.
    ''' </summary>
    Private Sub CheckImageAdd(ByRef ImageCell As ImageCellType, ByRef bmp As Bitmap)
        ImageCell.Style = RenderStyle.Stretch
        Using img As New Bitmap(My.Resources.Check)
            bmp = New Bitmap(img)
        End Using
    End Sub


    ''' <summary>
    ''' Compares by fixed column positions 0, 1 and 6 rather than by column names, trimming the
    ''' stored values but not the arguments. The scan stops at the first row with an empty DB cell,
    ''' so rows below a blank one are never checked. True means all three values matched on some
    ''' row.
    ''' </summary>
    Private Function BokwonListDuplicateCheck(ByVal DBName As String, ByVal TblName As String, ByVal Path As String) As Boolean
        Dim SV As SheetView = SprBokwonList.Sheets(0)
        Dim ExistsDB As String
        Dim ExistsTbl As String
        Dim ExistsPath As String
        For intAA As Integer = 0 To SV.RowCount - 1
            ExistsDB = Trim(SV.Cells(intAA, 0).Value & "")
            ExistsTbl = Trim(SV.Cells(intAA, 1).Value & "")
            ExistsPath = Trim(SV.Cells(intAA, 6).Value & "")

            If ExistsDB = "" Then Exit For

            If DBName = ExistsDB AndAlso TblName = ExistsTbl AndAlso Path = ExistsPath Then
                Return True
            End If
        Next
        SV = Nothing
        Return False
    End Function

    ''' <summary>
    ''' The four move handlers differ only in source and scope: tables or DBs, and the selection or
    ''' everything.
    ''' </summary>
    Private Sub 선택Tbl이동_Click(sender As Object, e As EventArgs) Handles 선택Tbl이동.Click
        If FormLoadChk = False Then
            Exit Sub
        End If
        TableToBokwonListMove(False)
    End Sub

    Private Sub 전체Tbl이동_Click(sender As Object, e As EventArgs) Handles 전체Tbl이동.Click
        If FormLoadChk = False Then
            Exit Sub
        End If
        TableToBokwonListMove(True)
    End Sub

    Private Sub 선택DB이동_Click(sender As Object, e As EventArgs) Handles 선택DB이동.Click
        If FormLoadChk = False Then
            Exit Sub
        End If
        DBToBokwonlistMove(False)
    End Sub

    Private Sub 전체DB이동_Click(sender As Object, e As EventArgs) Handles 전체DB이동.Click
        If FormLoadChk = False Then
            Exit Sub
        End If
        DBToBokwonlistMove(True)
    End Sub

    ''' <summary>
    ''' The first checked backup-day option supplies the source, with its Tag plus "\Dump" as the
    ''' dump folder. If no option is checked, or the DB list is empty, a message is shown and
    ''' nothing is queued. Moving all DBs goes through DragDropPathRead first, so declining its
    ''' prompt queues nothing. Otherwise each selected or active DB row is read from its own folder;
    ''' for example, Tag "C:\Bk\Day1" and DB "shop" give "C:\Bk\Day1\Dump\shop".
    ''' </summary>
    Private Sub DBToBokwonlistMove(ByVal AllMove As Boolean)
        Dim OptArray As RadioButton() = {OptBackupDay1, OptBackupDay2, OptBackupDay3, OptBackupDay4, OptBackupDay5,
                                         OptBackupDay6, OptBackupDay7, OptBackupDay8, OptBackupDay9, OptBackupDay10}
        Dim BackInfo As Boolean = False
        Dim DataPath() As String
        Dim FilePathArray() As String
        Dim DBName As String = ""
        Dim SelectionRange() As CellRange = Nothing
        Dim SelRow As Integer = 0

        ReDim DataPath(0)
        ReDim FilePathArray(0)

        For intAA As Integer = 0 To OptArray.Length - 1
            If OptArray(intAA).Checked Then
                BackInfo = True
                If OptArray(intAA).Tag <> "" Then
                    DataPath(0) = OptArray(intAA).Tag & "\Dump"
                    Exit For
                End If
                Exit For
            End If
        Next
        If BackInfo = False Then
            Msg("백업일자를 선택해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim sv As SheetView = SprDBList.Sheets(0)
        If sv.RowCount = 0 Then
            Msg("해당 백업일자에 백업데이터가 없습니다. 다른 백업일자를 선택해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ControlEnabled(False)

        If AllMove Then
            If DragDropPathRead(DataPath(0)) Then
                GetFileList(DataPath)
            End If
        Else
            If IsBlockedSpread(SprDBList, 0) Then
                SelectionRange = sv.GetSelections
                For intAA As Integer = 0 To SelectionRange.Length - 1
                    For intBB As Integer = 0 To SelectionRange(intAA).RowCount - 1
                        SelRow = SelectionRange(intAA).Row + intBB
                        DBName = sv.Cells(SelRow, sv.Columns("DB명칭").Index).Value
                        ' FilePathArray is a single reused slot, so GetFileList is called once per
                        ' selected DB with only that DB's folder.
                        FilePathArray(0) = DataPath(0) & "\" & DBName
                        GetFileList(FilePathArray)
                    Next
                Next
            Else
                DBName = sv.Cells(sv.ActiveRowIndex, sv.Columns("DB명칭").Index).Value
                FilePathArray(0) = DataPath(0) & "\" & DBName
                GetFileList(FilePathArray)
            End If

        End If

        ControlEnabled(True)
        sv = Nothing
    End Sub

    Private Sub 선택한줄삭제_Click(sender As Object, e As EventArgs) Handles 선택한줄삭제.Click
        SelectedBokwonRowDelete()
    End Sub

    ''' <summary>
    ''' Marks and _fileChecker are refreshed only when rows were actually removed.
    ''' </summary>
    Private Sub 전체삭제_Click(sender As Object, e As EventArgs) Handles 전체삭제.Click
        Dim SV As SheetView = SprBokwonList.Sheets(0)

        If SV.RowCount > 0 Then
            SV.RemoveRows(0, SV.RowCount)
            DBTblListCheck()
        End If

        SV = Nothing
    End Sub

    ''' <summary>
    ''' The two checks are independent. A right click on a body cell opens CmsBokwon only when the
    ''' queue has rows, and a right click on the DB명칭 or 테이블명칭 header opens the matching search box.
    ''' </summary>
    Private Sub SprBokwonList_CellClick(sender As Object, e As CellClickEventArgs) Handles SprBokwonList.CellClick
        Dim SV As SheetView = SprBokwonList.Sheets(0)

        If e.ColumnHeader = False And e.Button = MouseButtons.Right Then
            If SV.RowCount > 0 Then
                SetActiveCell_RClick(SprBokwonList, e)
                CmsBokwon.Show(Cursor.Position)
            End If
        End If
        If e.ColumnHeader = True And e.Button = MouseButtons.Right Then
            If e.Column = SV.Columns("DB명칭").Index Then
                TextBoxVisible(txtBokwonListDB)
            ElseIf e.Column = SV.Columns("테이블명칭").Index Then
                TextBoxVisible(TxtBokwonListTbl)
            End If
        End If

        SV = Nothing
    End Sub

    ''' <summary>
    ''' The Delete key removes the same rows as the context-menu delete, and only when the queue is
    ''' not empty.
    ''' </summary>
    Private Sub SprBokwonList_KeyDown(sender As Object, e As KeyEventArgs) Handles SprBokwonList.KeyDown
        Dim SV As SheetView = SprBokwonList.Sheets(0)

        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            If SV.RowCount > 0 Then
                SelectedBokwonRowDelete()
            End If
        End If
        SV = Nothing
    End Sub

    ''' <summary>
    ''' Removes every row of each selected block, or the active row when there is no block
    ''' selection, then refreshes marks and _fileChecker. decIndex counts the rows already removed,
    ''' since each removal shifts later rows up by one.
    ''' </summary>
    Private Sub SelectedBokwonRowDelete()
        Dim SV As SheetView = SprBokwonList.Sheets(0)
        Dim SelectionRange() As CellRange = Nothing
        Dim SelRow As Integer
        If SV.RowCount > 0 Then
            Dim decIndex As Integer = 0
            If IsBlockedSpread(SprBokwonList, 0) Then
                SelectionRange = SV.GetSelections
                ' Blocks are taken top first, whatever order they were picked in.
                Array.Sort(SelectionRange, Function(a, b) a.Row.CompareTo(b.Row))
                For intAA As Integer = 0 To SelectionRange.Length - 1
                    For intBB As Integer = 0 To SelectionRange(intAA).RowCount - 1
                        ' With blocks at rows 2-3 and 7, row 2 is removed first. Original row 3 is
                        ' then at 3 - 1 = 2, and original row 7 at 7 - 2 = 5. The offset holds
                        ' only because the blocks were sorted, so earlier removals lie above.
                        SelRow = SelectionRange(intAA).Row + intBB - decIndex
                        SV.RemoveRows(SelRow, 1)
                        decIndex = decIndex + 1
                    Next
                Next
                ' After a block removal the active cell is reset to the top left, because its old
                ' position may now be past the last row.
                SV.SetActiveCell(0, 0)
            Else
                SV.RemoveRows(SV.ActiveRowIndex, 1)
            End If
            DBTblListCheck()
        End If
        SV = Nothing
    End Sub

    ''' <summary>
    ''' Shared by the four search boxes. Enter runs SpreadSeek with the trimmed text on the list and
    ''' column that box belongs to, then hides the box; other keys are ignored here.
    ''' </summary>
    Private Sub txtDBList_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBokwonListTbl.KeyDown, txtBokwonListDB.KeyDown, txtTblList.KeyDown, txtDBList.KeyDown
        Dim TextName As TextBox = CType(sender, TextBox)
        If e.KeyCode = Keys.Enter Then
            Select Case TextName.Name
                Case txtDBList.Name
                    SpreadSeek(SprDBList, SprDBList.Sheets(0).Columns("DB명칭").Index, Trim(txtDBList.Text), False, False)

                Case txtTblList.Name
                    SpreadSeek(SprTableList, SprTableList.Sheets(0).Columns("테이블명칭").Index, Trim(txtTblList.Text), False, False)

                Case txtBokwonListDB.Name
                    SpreadSeek(SprBokwonList, SprBokwonList.Sheets(0).Columns("DB명칭").Index, Trim(txtBokwonListDB.Text), False, False)

                Case TxtBokwonListTbl.Name
                    SpreadSeek(SprBokwonList, SprBokwonList.Sheets(0).Columns("테이블명칭").Index, Trim(TxtBokwonListTbl.Text), False, False)
            End Select

            TextName.Visible = False
        End If

    End Sub

    Partial Public Class TableListDisplay
        ''' <summary>
        ''' Nested helper that the DB-list click builds from the table-list sheet, a DB name and a
        ''' path, and then asks to Display. sv and dBName are ReadOnly, so only a constructor or
        ''' initializer can set them.
        ''' </summary>
        Private ReadOnly sv As SheetView
        Private ReadOnly dBName As String
        Private dirs() As String
    End Class

    ''' <summary>
    ''' Closes the connection myCon when the form closes.
    ''' </summary>
    Private Sub frmDumpRestore_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ConClose(myCon)
    End Sub
End Class

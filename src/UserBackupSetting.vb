' Edits one scheduled database backup entry. ListLoad clears the form, parses the stored entry at
' the given index of the settings' SettingList into the controls, and then fills the database
' grids from the server's schema names. BackupSave goes the other way: it joins the controls into
' one key|value string with double-bar separators, appends it to SettingList, saves, and registers
' a daily Windows Task Scheduler task. SprDBList holds every database found, SprSettingNew the
' databases chosen, and SprSettingPast extra folders with their backup names. FormLoadChk keeps
' the checkbox handlers idle until Load finishes, and SetNumber ties the not-in-use box to the
' loaded entry's task.
Imports DevComponents.DotNetBar
Imports System.IO
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32

Public Class UserBackupSetting
    ''' <summary>
    ''' Stays False until Load ends, so the CheckedChanged handlers ignore changes made during first
    ''' setup. After that, setting the checkboxes from code also fires them.
    ''' </summary>
    Dim FormLoadChk As Boolean
    ''' <summary>
    ''' The 1-based number of the loaded entry, used to build the task name that SetTaskDisabled
    ''' changes. It stays 0 until ListLoad runs.
    ''' </summary>
    Dim SetNumber As Integer
    Dim tooltip As New ToolTip

    Public Sub New()

        ' Windows Form 디자이너에 필요합니다.
        InitializeComponent()
        SpreadSetCursor(Me)
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub
    Private Sub UserBackupSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty cycle box defaults to index 1, which BackupSave writes as a 7-day cycle.
        If cmbCycle.SelectedIndex = -1 Then
            cmbCycle.SelectedIndex = 1
        End If

        ' A picker that was never set holds the default DateTime, so it gets today's date at 02:00
        ' for the start or 08:00 for the stop time. Only the HH:mm part is ever saved.
        If DtiPath.Value = Nothing Then DtiPath.Value = DateTime.Parse(DateTime.Now.ToString("yyyy-MM-dd 02:00"))
        If dtiOperateTime.Value = Nothing Then dtiOperateTime.Value = DateTime.Parse(DateTime.Now.ToString("yyyy-MM-dd 08:00"))

        SetTooltip()

        FormLoadChk = True
    End Sub
    Private Sub SetTooltip()
        tooltip.SetToolTip(chkUse, "해당 체크 시 작업스케줄러에 등록 시 사용안함으로 지정합니다." & vbCrLf & "기존 설정이 있는 경우 기존 설정에 바로 적용됩니다.")
        tooltip.SetToolTip(dtiOperateTime, "지정한 시간동안 백업을 진행하고 종료하는 설정입니다." & vbCrLf & "ex) 백업시간을 02:00으로 지정하고, 백업작동시간을 08:00으로 지정시 2시부터 8시간동안 백업을 진행한 후, 로그를 남기고 종료합니다.")

        ' Both tips share this one ToolTip, so the balloon style, 10 ms initial and reshow delays
        ' and 3-second display apply to each.
        tooltip.IsBalloon = True
        tooltip.ToolTipIcon = ToolTipIcon.Info
        tooltip.ToolTipTitle = "도움말"
        tooltip.InitialDelay = 10
        tooltip.AutoPopDelay = 3000
        tooltip.ReshowDelay = 10
    End Sub
    ''' <summary>
    ''' Reloads the form for the SettingList entry at 0-based index Num. BackupSettingLoad runs
    ''' before DBListReadSpr so that a stored database list or stored folders can stop DBListReadSpr
    ''' from filling the chosen list with every database.
    ''' </summary>
    Friend Sub ListLoad(Num As Integer, MySet As My.MySettings)
        SettingRead_SuClient()
        If HospConnection() = False Then Exit Sub

        ' Task names are 1-based while SettingList indexes are 0-based, so entry 0 belongs to
        ' "eClick백업1". SetTaskDisabled relies on this number, so it is set before the boxes
        ' are cleared and loaded.
        SetNumber = Num + 1

        Clear()
        BackupSettingLoad(Num, MySet)
        DBListReadSpr()
    End Sub
    ''' <summary>
    ''' Resets the form between entries. The combo boxes and pickers keep any value already chosen
    ''' and only get defaults when unset, while text, checkboxes and grids are emptied.
    ''' </summary>
    Private Sub Clear()
        TxtPath.Text = ""
        If cmbCycle.SelectedIndex = -1 Then
            cmbCycle.SelectedIndex = 1
        End If

        If cmbCompress.SelectedIndex = -1 Then
            cmbCompress.SelectedIndex = 0
        End If

        If DtiPath.Value = Nothing Then DtiPath.Value = DateTime.Parse(DateTime.Now.ToString("yyyy-MM-dd 02:00"))
        If dtiOperateTime.Value = Nothing Then dtiOperateTime.Value = DateTime.Parse(DateTime.Now.ToString("yyyy-MM-dd 08:00"))
        dtiOperateTime.Enabled = False
        ' Loading only ever checks these boxes, so they start unchecked for each entry.
        chkEndTime.Checked = False
        ChkDateCheck.Checked = False
        chkUse.Checked = False

        SprDBList.Sheets(0).RowCount = 0
        SprSettingNew.Sheets(0).RowCount = 0

        ' The folder grid is left with one blank row rather than none. Loaded or added folders
        ' then fill rows from 0 upward.
        With SprSettingPast.Sheets(0)
            .RowCount = 1
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
        End With
    End Sub
    Private Sub DBListReadSpr()
        Dim Qry As String
        Dim databaseName As String

        ' Lists user databases. System schemas are excluded, and the LIKE pattern with a backslash
        ' escape drops every schema whose name contains a literal underscore, since a bare _ would
        ' match any character.
        Qry = vbCrLf & "SELECT SCHEMA_NAME " & _
                     vbCrLf & "FROM INFORMATION_SCHEMA.SCHEMATA" & _
                     vbCrLf & "WHERE SCHEMA_NAME NOT IN ('information_schema', 'test', 'mysql', 'performance_schema')" & _
                 vbCrLf & "AND SCHEMA_NAME NOT LIKE '%\_%' ESCAPE '\\'; "

        Dim DTm As DataTable = My_SELECT(myCon, Qry, setR.DbDir)

        ' With no schemas returned, both grids stay as Clear left them.
        If DTm.Rows.Count > 0 Then
            With SprDBList.Sheets(0)
                .ClearRange(0, 0, .RowCount, .ColumnCount, True)
                .RowCount = DTm.Rows.Count
                For Rw As Integer = 0 To DTm.Rows.Count - 1
                    databaseName = DTm.Rows(Rw)("SCHEMA_NAME")

                    .Cells(Rw, .Columns("DB리스트").Index).Value = databaseName
                Next
            End With

            With SprSettingNew.Sheets(0)
                ' The chosen list is prefilled with every database only for an entry that has no
                ' stored database list and no stored folder; otherwise the loaded choices are
                ' kept.
                If .RowCount > 0 Or CopySettingChk() = True Then DTm.Dispose() : DTm = Nothing : Exit Sub

                .ClearRange(0, 0, .RowCount, .ColumnCount, True)
                .RowCount = DTm.Rows.Count
                For Rw As Integer = 0 To DTm.Rows.Count - 1
                    databaseName = DTm.Rows(Rw)("SCHEMA_NAME")

                    .Cells(Rw, .Columns("DB리스트").Index).Value = databaseName
                Next
            End With
        End If

        DTm.Dispose() : DTm = Nothing
    End Sub
    ''' <summary>
    ''' True when the first folder row holds a path. With the blank row Clear leaves, an entry with
    ''' no stored folders gives False.
    ''' </summary>
    Private Function CopySettingChk() As Boolean
        With SprSettingPast.Sheets(0)
            If .RowCount > 0 AndAlso .Cells(0, .Columns("파일데이터경로").Index).Value <> "" Then
                Return True
            End If
        End With

        Return False
    End Function
    ''' <summary>
    ''' Parses one stored entry. For example, '백업경로|D:\Bak||백업시간|02:00||백업주기|10||백업리스트|a,b' splits
    ''' on || into four pieces, and each piece splits on | into a key and a value. That gives path
    ''' D:\Bak, start 02:00, cycle index 2 and chosen rows a and b. Pieces without exactly two
    ''' parts, and unknown keys, are skipped.
    ''' </summary>
    Friend Sub BackupSettingLoad(Num As Integer, Myset As My.MySettings)

        With Myset
            ' A missing list is created on the settings object, and the form stays as Clear left
            ' it.
            If .SettingList Is Nothing Then
                .SettingList = New Specialized.StringCollection
                Exit Sub
            End If
        End With

        ' An index past the end, such as one for a new entry, also leaves the cleared form.
        If Myset.SettingList.Count <= Num Then Exit Sub

        Dim BackUpSettingStr As String = Myset.SettingList(Num)

        Dim SettingArr As String() = Split(BackUpSettingStr, "||")

        ' Entries stored without a compression key load as option 0.
        If BackUpSettingStr.Contains("압축옵션") = False Then cmbCompress.SelectedIndex = 0

        ' Row counter for the folder grid. Each path key adds a row and fills it at this index;
        ' the following name key fills the same row and moves the counter on. A path must
        ' therefore be stored before its name.
        Dim KijonIndex As Integer = 0
        For Each Itm As String In SettingArr
            Dim SplArr As String() = Split(Itm, "|")

            If SplArr IsNot Nothing AndAlso SplArr.Length = 2 Then
                Select Case SplArr(0)
                    Case "백업경로" : TxtPath.Text = SplArr(1)
                    Case "백업시간"
                        ' The stored HH:mm is placed on today's date. A value that does not parse
                        ' as a date leaves the picker unchanged.
                        Dim InputStr As String = DateTime.Now.ToString("yyyy-MM-dd ") & SplArr(1)
                        If IsDate(InputStr) Then
                            DtiPath.Value = CDate(InputStr)
                        End If
                    Case "백업주기"
                        ' Stored days map back to the combo index: 5 to 0, 7 to 1 and 10 to 2. Any
                        ' other value leaves the current index.
                        Select Case SplArr(1)
                            Case 5 : cmbCycle.SelectedIndex = 0
                            Case 7 : cmbCycle.SelectedIndex = 1
                            Case 10 : cmbCycle.SelectedIndex = 2
                        End Select
                    Case "백업리스트"
                        With SprSettingNew.Sheets(0)
                            ' The comma-separated names become rows in their stored order.
                            Dim BackupListArr As String() = Split(SplArr(1), ",")
                            Dim BackupListIndex As Integer = 0

                            For Each DB As String In BackupListArr
                                .RowCount += 1
                                .Cells(BackupListIndex, .Columns("DB리스트").Index).Value = DB
                                BackupListIndex += 1
                            Next
                        End With
                    Case "파일데이터경로"
                        With SprSettingPast.Sheets(0)
                            .RowCount += 1
                            .Cells(KijonIndex, .Columns("파일데이터경로").Index).Text = SplArr(1)
                        End With
                    Case "백업이름"
                        With SprSettingPast.Sheets(0)
                            .Cells(KijonIndex, .Columns("백업이름").Index).Text = SplArr(1)
                            KijonIndex += 1
                        End With
                    Case "압축옵션"
                        Select Case SplArr(1)
                            Case 0 : cmbCompress.SelectedIndex = 0
                            Case 1 : cmbCompress.SelectedIndex = 1
                            Case 2 : cmbCompress.SelectedIndex = 2
                        End Select
                    Case "날짜비교없이백업"
                        If SplArr(1) = "진행" Then
                            ChkDateCheck.Checked = True
                        End If
                    Case "사용안함"
                        If SplArr(1) = "1" Then chkUse.Checked = True
                    Case "백업중지시간"
                        ' The stop key is stored only when its checkbox was on, so finding it
                        ' ticks the box and enables the picker directly. This does not rely on the
                        ' CheckedChanged handler.
                        Dim InputStr As String = DateTime.Now.ToString("yyyy-MM-dd ") & SplArr(1)
                        If IsDate(InputStr) Then
                            dtiOperateTime.Value = CDate(InputStr)
                            chkEndTime.Checked = True
                            dtiOperateTime.Enabled = True
                        End If
                End Select
            End If

        Next
    End Sub
    ''' <summary>
    ''' Builds the entry string from the controls, always adds it as a new SettingList item, and
    ''' saves the settings. With SchdBool True, a task numbered by the new list count is registered,
    ''' so the third item becomes task 3 with argument A3.
    ''' </summary>
    Friend Sub BackupSave(Myset As My.MySettings, Optional SchdBool As Boolean = True)

        Dim HospPath As String = TxtPath.Text
        ' Only the clock time is kept, e.g. 02:00.
        Dim BackupTime As String = DtiPath.Value.ToString("HH:mm")

        Dim DBList As String = ""
        Dim KijonDataPath As String = ""
        Dim KijonBackupName As String = ""
        Dim BackupCycle As String
        Dim BackupSaveString As String
        Dim CompressNum As String = ""
        Dim DateCheckText As String = ""
        Dim UseChkText As String = ""
        If chkUse.Checked = True Then
            UseChkText = "1"
        Else
            UseChkText = "0"
        End If
        Dim BackupStopTime As String = dtiOperateTime.Value.ToString("HH:mm")

        ' Combo index to days: 0 gives 5, 1 gives 7, 2 gives 10, and no selection falls back to 7.
        Select Case cmbCycle.SelectedIndex
            Case 0 : BackupCycle = 5
            Case 1 : BackupCycle = 7
            Case 2 : BackupCycle = 10
            Case Else : BackupCycle = 7
        End Select

        ' With no compression chosen, CompressNum stays empty and the key is left out. Loading
        ' then treats the entry as option 0.
        Select Case cmbCompress.SelectedIndex
            Case 0 : CompressNum = 0
            Case 1 : CompressNum = 1
            Case 2 : CompressNum = 2
        End Select

        ' Joins the chosen databases in grid order with commas, e.g. rows a, b and c give a,b,c.
        With SprSettingNew.Sheets(0)
            For Rw As Integer = 0 To .RowCount - 1
                If Rw = 0 Then
                    DBList = .Cells(Rw, .Columns("DB리스트").Index).Value
                Else
                    DBList &= "," & .Cells(Rw, .Columns("DB리스트").Index).Value
                End If
            Next
        End With

        ' The list key is written only when at least one database was chosen. Its absence is what
        ' lets DBListReadSpr prefill the chosen list on the next load.
        If DBList <> "" Then
            BackupSaveString = "백업경로|" & HospPath & "||백업시간|" & BackupTime & "||백업주기|" & BackupCycle & "||백업리스트|" & DBList
        Else
            BackupSaveString = "백업경로|" & HospPath & "||백업시간|" & BackupTime & "||백업주기|" & BackupCycle
        End If

        With SprSettingPast.Sheets(0)
            ' Folder pairs are written only when the first folder row has a path, and rows with a
            ' blank path are skipped. Each path is written before its name, the order
            ' BackupSettingLoad needs.
            If .RowCount > 0 And CopySettingChk() Then
                For Rw As Integer = 0 To .RowCount - 1
                    KijonDataPath = Trim(.Cells(Rw, .Columns("파일데이터경로").Index).Value & "")
                    KijonBackupName = Trim(.Cells(Rw, .Columns("백업이름").Index).Value & "")

                    If KijonDataPath <> "" Then
                        BackupSaveString &= "||파일데이터경로|" & KijonDataPath & "||백업이름|" & KijonBackupName
                    End If
                Next
            End If
        End With

        If CompressNum <> "" Then
            BackupSaveString &= "||압축옵션|" & CompressNum
        End If

        If ChkDateCheck.Checked = True Then
            DateCheckText = "진행"
            BackupSaveString &= "||날짜비교없이백업|" & DateCheckText
        End If

        ' The not-in-use flag is always written, as 1 or 0. The date-check and stop-time keys
        ' appear only when their boxes are ticked.
        BackupSaveString &= "||사용안함|" & UseChkText

        If chkEndTime.Checked = True Then
            BackupSaveString &= "||백업중지시간|" & BackupStopTime
        End If

        With Myset
            If .SettingList Is Nothing Then
                .SettingList = New Specialized.StringCollection
                .SettingList.Add(BackupSaveString)
            Else
                .SettingList.Add(BackupSaveString)
            End If

            .Save()
            ' The task number and the A argument both come from the list count after the add,
            ' matching the 1-based numbering ListLoad uses for SetNumber.
            If SchdBool = True Then TaskSchedulerRegi("eClick백업" & Myset.SettingList.Count, BackupTime, Myset.SettingList.Count)

            ' With a connection present, a check-table row named after either of these names is
            ' renamed by ReplaceCheckTable.
            If myCon IsNot Nothing Then
                ReplaceCheckTable("higdata0")
                ReplaceCheckTable("hwgdata0")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Renames a hosbackupcheck row from the given name to that name with 2 appended, e.g. higdata0
    ''' becomes higdata02. The UPDATE runs only when the SELECT finds such a row.
    ''' </summary>
    Private Sub ReplaceCheckTable(tblName As String)
        Dim Qry As String = String.Format(vbCrLf & "SELECT hbc_databasename FROM hosbackupcheck " & _
                                          vbCrLf & "WHERE hbc_databasename = '{0}' ", tblName)

        Dim DTm = My_SELECT(myCon, Qry, setR.DbDir)

        If DTm.Rows.Count > 0 Then
            Qry = String.Format(vbCrLf & "UPDATE hosbackupcheck SET hbc_databasename = '{0}2' WHERE hbc_databasename = '{1}'", tblName, tblName)

            My_EXECUTE(myCon, Qry, setR.DbDir)
        End If

        DTm.Dispose()
    End Sub
    ''' <summary>
    ''' Registers a root-folder task under TaskName that runs the program in the application folder
    ''' each day at BackupTime. It passes A followed by Argument and uses the application folder as
    ''' the working directory.
    ''' </summary>
    Private Sub TaskSchedulerRegi(TaskName As String, BackupTime As String, Argument As String)
        Using ts As New Microsoft.Win32.TaskScheduler.TaskService
            Dim td As Microsoft.Win32.TaskScheduler.TaskDefinition = ts.NewTask
            With td
                .RegistrationInfo.Description = TaskName
                ' A ticked not-in-use box registers the task disabled; SetTaskDisabled later flips
                ' this same flag.
                .Settings.Enabled = Not chkUse.Checked

                Dim tsk As New Microsoft.Win32.TaskScheduler.DailyTrigger(1)
                With tsk
                    ' The start is today at BackupTime with seconds 00, e.g. 02:00 gives today at
                    ' 02:00:00. The daily interval repeats it every day from then.
                    .StartBoundary = DateTime.Parse(Format(DateTime.Now, "yyyy-MM-dd") & " " & BackupTime & ":00")
                    .DaysInterval = 1
                End With

                ' Runs in the logged-on user's session with the highest privileges, so the task
                ' runs only while that user is logged on.
                .Principal.LogonType = Microsoft.Win32.TaskScheduler.TaskLogonType.InteractiveToken
                .Principal.RunLevel = Microsoft.Win32.TaskScheduler.TaskRunLevel.Highest
                .Triggers.Add(tsk)
                .Actions.Add(New Microsoft.Win32.TaskScheduler.ExecAction(Application.StartupPath & "\evleDor.exe", "A" & Argument, Application.StartupPath))

                ' 컴퓨터가 유휴 상태일 경우에만 작업 실행 (로컬 시스템 리소스가 가용할 때만 작업을 실행할 수 있도록 보장하는 옵션) - 노트북 등 유휴 필요
                .Settings.RunOnlyIfIdle = False
                ' These idle values only gate the start when RunOnlyIfIdle is True; with it False
                ' they are not applied.
                .Settings.IdleSettings.IdleDuration = TimeSpan.FromMinutes(10)
                .Settings.IdleSettings.WaitTimeout = TimeSpan.FromHours(1)
                .Settings.IdleSettings.StopOnIdleEnd = False
                .Settings.IdleSettings.RestartOnIdle = False

                ' 컴퓨터가 배터리 전원으로 작동하는 경우에도 작업 실행
                .Settings.DisallowStartIfOnBatteries = False

                ' 이 작업이 실행하는 데 네트워크 연결이 필요할 경우
                .Settings.RunOnlyIfNetworkAvailable = False
            End With
            ts.RootFolder.RegisterTaskDefinition(TaskName, td)
        End Using
    End Sub
    Private Sub BtnPath1_Click(sender As Object, e As EventArgs) Handles BtnPath1.Click
        Dim FBD As New FolderBrowserDialog

        FBD.RootFolder = Environment.SpecialFolder.MyComputer
        FBD.ShowDialog()

        ' Cancelling a new dialog leaves SelectedPath empty, so the box keeps its text.
        If FBD.SelectedPath <> "" Then
            Dim SelectPath As String = FBD.SelectedPath
            TxtPath.Text = SelectPath
        End If
    End Sub

    ''' <summary>
    ''' Adds a folder row named after the folder's last path part, e.g. C:\Data\Images is named
    ''' Images. The row after the last row holding data is filled, so the blank row Clear leaves is
    ''' used first.
    ''' </summary>
    Private Sub CmdSetKijonAdd_Click(sender As Object, e As EventArgs) Handles CmdSetKijonAdd.Click
        With SprSettingPast.Sheets(0)
            Dim FBD As New FolderBrowserDialog

            FBD.RootFolder = Environment.SpecialFolder.MyComputer
            FBD.ShowDialog()

            If FBD.SelectedPath <> "" Then
                .RowCount += 1
                Dim SelectPath As String = FBD.SelectedPath
                Dim BackupName As String = IO.Path.GetFileName(FBD.SelectedPath)
                Dim ActiveIndex As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

                .Cells(ActiveIndex, .Columns("파일데이터경로").Index).Value = SelectPath
                .Cells(ActiveIndex, .Columns("백업이름").Index).Value = BackupName
            End If
        End With
    End Sub

    Private Sub SprDBList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDBList.CellDoubleClick
        If e.Button = MouseButtons.Left And e.ColumnHeader = False Then
            With SprDBList.Sheets(0)
                Dim DBName As String = .Cells(.ActiveRowIndex, .Columns("DB리스트").Index).Value

                DBValueMove(DBName)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds DBName to the end of the chosen list unless it is already there, so a database is never
    ''' chosen twice.
    ''' </summary>
    Private Sub DBValueMove(DBName As String)
        Dim ExistChk As Boolean = False

        With SprSettingNew.Sheets(0)
            For Rw As Integer = 0 To .RowCount - 1
                If DBName = .Cells(Rw, .Columns("DB리스트").Index).Value Then ExistChk = True
            Next

            If ExistChk = False Then
                .RowCount += 1
                ' The target index is taken after the row is added, as the row after the last one
                ' holding data.
                Dim ActiveIndex As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

                .Cells(ActiveIndex, .Columns("DB리스트").Index).Value = DBName
            End If
        End With
    End Sub
    Private Sub cmdUP_Click(sender As Object, e As EventArgs) Handles cmdUp.Click, TsmUp.Click
        ' Both the button and the menu item move the active row of the chosen list. The
        ' right-click handler sets that row first.
        SpreadRow_UPandDown(SprSettingNew.Sheets(0), True)
    End Sub
    Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles cmdDown.Click, TsmDown.Click
        SpreadRow_UPandDown(SprSettingNew.Sheets(0), False)
    End Sub
    Private Sub SprSettingNew_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprSettingNew.CellClick
        ' A right-click makes the clicked row active before the menu opens, so menu items act on
        ' that row rather than on an earlier selection.
        If e.Button = MouseButtons.Right Then SprSettingNew.Sheets(0).ActiveRowIndex = e.Row
        If e.ColumnHeader = False And e.RowHeader = False And e.Button = MouseButtons.Right And SprSettingNew.Sheets(0).RowCount > 0 Then CmsUpDown.Show(Cursor.Position)
    End Sub
    Private Sub SprDBList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDBList.CellClick
        If e.Button = MouseButtons.Right Then SprDBList.Sheets(0).ActiveRowIndex = e.Row
        If e.ColumnHeader = False And e.RowHeader = False And e.Button = MouseButtons.Right And SprDBList.Sheets(0).RowCount > 0 Then CmsMove.Show(Cursor.Position)
    End Sub
    Private Sub TsmMove_Click(sender As Object, e As EventArgs) Handles TsmMove.Click
        With SprDBList.Sheets(0)
            Dim DBName As String = .Cells(.ActiveRowIndex, .Columns("DB리스트").Index).Value

            DBValueMove(DBName)
        End With
    End Sub
    ''' <summary>
    ''' Moves every listed database, and DBValueMove skips the ones already chosen.
    ''' </summary>
    Private Sub TsmAllMove_Click(sender As Object, e As EventArgs) Handles TsmAllMove.Click
        With SprDBList.Sheets(0)
            For Rw As Integer = 0 To .RowCount - 1
                Dim DBName As String = .Cells(Rw, .Columns("DB리스트").Index).Value

                DBValueMove(DBName)
            Next
        End With
    End Sub
    Private Sub TsmDelete_Click(sender As Object, e As EventArgs) Handles TsmDelete.Click
        With SprSettingNew.Sheets(0)
            .RemoveRows(.ActiveRowIndex, 1)
        End With
    End Sub
    Private Sub TsmAllDelete_Click(sender As Object, e As EventArgs) Handles TsmAllDelete.Click
        With SprSettingNew.Sheets(0)
            .RemoveRows(0, .RowCount)
        End With
    End Sub
    Private Sub SprSettingPast_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprSettingPast.CellClick
        If e.Button = MouseButtons.Right Then SprSettingPast.Sheets(0).ActiveRowIndex = e.Row
        If e.ColumnHeader = False And e.RowHeader = False And e.Button = MouseButtons.Right And SprSettingPast.Sheets(0).RowCount > 0 Then CmsKijon.Show(Cursor.Position)
    End Sub
    Private Sub TsmKijonDel_Click(sender As Object, e As EventArgs) Handles TsmKijonDel.Click
        With SprSettingPast.Sheets(0)
            .RemoveRows(.ActiveRowIndex, 1)
        End With
    End Sub
    Private Sub TsmKijonAllDel_Click(sender As Object, e As EventArgs) Handles TsmKijonAllDel.Click
        With SprSettingPast.Sheets(0)
            .RemoveRows(0, .RowCount)
        End With
    End Sub
    Private Sub SprSettingNew_KeyDown(sender As Object, e As KeyEventArgs) Handles SprSettingNew.KeyDown
        With SprSettingNew.Sheets(0)
            If e.KeyCode = Keys.Delete And .RowCount > 0 Then
                .RemoveRows(.ActiveRowIndex, 1)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Delete removes only a row that holds a folder path, and restores a single blank row when the
    ''' last one goes.
    ''' </summary>
    Private Sub SprSettingPast_KeyDown(sender As Object, e As KeyEventArgs) Handles SprSettingPast.KeyDown
        With SprSettingPast.Sheets(0)
            If e.KeyCode = Keys.Delete And .RowCount > 0 Then
                If Trim(.Cells(.ActiveRowIndex, .Columns("파일데이터경로").Index).Value & "") <> "" Then
                    .RemoveRows(.ActiveRowIndex, 1)
                    If .RowCount = 0 Then .RowCount = 1
                End If
            End If
        End With
    End Sub
    Private Sub chkUse_CheckedChanged(sender As Object, e As EventArgs) Handles chkUse.CheckedChanged
        ' After load, ticking or clearing the box changes the existing task at once, not only at
        ' the next save.
        If FormLoadChk = True Then SetTaskDisabled(chkUse.Checked)
    End Sub
    ''' <summary>
    ''' Finds the task for the loaded entry by name and re-registers its definition with Enabled set
    ''' to the opposite of SetBool. When no such task exists, nothing changes.
    ''' </summary>
    Private Sub SetTaskDisabled(SetBool As Boolean)
        Dim TaskName As String = "eClick백업" & SetNumber
        Using ts As New Microsoft.Win32.TaskScheduler.TaskService

            Dim task As Microsoft.Win32.TaskScheduler.Task = ts.GetTask(TaskName)

            If task IsNot Nothing Then
                Dim td As Microsoft.Win32.TaskScheduler.TaskDefinition = task.Definition
                td.Settings.Enabled = Not SetBool
                ts.RootFolder.RegisterTaskDefinition(TaskName, td)
            End If
        End Using
    End Sub

    Private Sub chkEndTime_CheckedChanged(sender As Object, e As EventArgs) Handles chkEndTime.CheckedChanged
        ' After load, the stop-time picker is editable only while its checkbox is ticked.
        If FormLoadChk = True Then
            If chkEndTime.Checked = True Then
                dtiOperateTime.Enabled = True
            Else
                dtiOperateTime.Enabled = False
            End If
        End If
    End Sub
End Class

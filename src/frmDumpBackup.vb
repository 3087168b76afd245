' Runs one numbered backup setting from start to finish. It refuses to run beside an identical
' instance, reads the setting, dumps the chosen MySQL/MariaDB databases with mysqldump and copies
' configured file folders with xcopy. The load handler works in a fixed order (settings,
' connection, BackupSettingRead into BackupSet, FLUSH TABLES, DataDir) before DumpBackupRun, which
' needs all of them. DumpBackupRun picks one of three file layouts by the compression option and
' skips tables whose last update time matches the time stamped on their previous dump. Each run is
' one hosbackuplog row, inserted at the start and later updated by matching its server start time.
' Rotation folders count days from Myset.FirstBackupDate, which the first run to reach the dump
' step sets.
Imports System.IO
Imports System.Management
Imports System.IO.Compression
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports System.Threading.Thread

Public Class frmDumpBackup
    ''' <summary>
    ''' Setting number as text. The load handler turns it into a zero-based index, defaults it to
    ''' "1" for the first setting and shows it in titles. It is also passed on as PathGubun, which
    ''' names the temp dump folder and keys the log and check tables.
    ''' </summary>
    Public Arguments As String
    ''' <summary>
    ''' Only drives the duplicate-instance check; when it is empty the WMI scan is skipped entirely.
    ''' </summary>
    Public Argmts As String
    ''' <summary>
    ''' Filled by BackupSettingRead and then read by DumpBackupRun, CompareStopTime and
    ''' BackuplogRegist; every field stays as text.
    ''' </summary>
    Private BackupSet As BackupSetting
    Private Myset As My.MySettings
    ''' <summary>
    ''' Set from the server's datadir variable. GetLastIbdFileTime appends the database name
    ''' straight onto it, so it relies on the reported path ending in a separator.
    ''' </summary>
    Private DataDir As String
    ''' <summary>
    ''' One parsed setting. KijonDataPath and KijonBackupName are parallel arrays that each grow by
    ''' one for every matching key, so the Nth path pairs with the Nth name only when the setting
    ''' lists them in the same order.
    ''' </summary>
    Structure BackupSetting
        Dim BackupPath As String
        Dim BackupTime As String
        Dim BackupTerm As String
        Dim Backuplist As String
        Dim KijonDataPath() As String
        Dim KijonBackupName() As String
        Dim BackupCompress As String
        Dim BackupDateCheckPass As String
        Dim BackupStopTime As String
        Dim BackupUse As String
        Dim MaxAllowedPacket As String
    End Structure

    ''' <summary>
    ''' Control path: duplicate check, connection, setting lookup, then one backup run with at most
    ''' one retry after a dropped connection. Every path that got past the first connection ends at
    ''' FINISH, which closes both connections and the form; a failed first connection jumps past
    ''' that to FINISH2.
    ''' </summary>
    Private Sub frmDumpBackup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim objWMIService As ManagementObjectSearcher
        Dim colItems As ManagementObjectCollection
        Dim objItem As ManagementObject

        Dim CountProc As Integer
        Dim pname As String
        Dim cmdLine As String
        Dim VerifyCmdStr As String
        '실행중인 프로그램의 갯수를 확인한다.
        '실행중인 프로그램 수가 1개 이상이면 pass
        If Argmts <> "" Then
            Dim sqlStr As String = String.Format("select ProcessId, Name, CommandLine from Win32_Process")
            objWMIService = New ManagementObjectSearcher(sqlStr)
            colItems = objWMIService.Get()

            CountProc = 0
            ' Compared in upper case with quotes stripped, e.g. Argmts "2" gives "<STARTUP
            ' PATH>\EVLEDOR.EXE 2". The running instance matches itself, so a count of 2 means a
            ' second copy with the same argument is already running, and this one quits.
            VerifyCmdStr = (Application.StartupPath & "\evleDor.exe " & Argmts).ToUpper()

            For Each objItem In colItems
                pname = objItem("Name")
                ' Quotes are removed so that a quoted executable path matches the unquoted
                ' VerifyCmdStr; a process whose command line cannot be read compares as empty and
                ' never matches.
                cmdLine = Replace(objItem("CommandLine"), """", "")
                If cmdLine <> "" Then cmdLine = cmdLine.ToUpper()
                If pname.ToUpper() = "EVLEDOR.EXE" And cmdLine = VerifyCmdStr Then
                    CountProc = CountProc + 1
                    If CountProc > 1 Then
                        GoTo FINISH
                    End If
                End If
            Next
        End If

        Myset = New My.MySettings

        ' If HospConnection fails, the form neither backs up nor goes through FINISH.
        SettingRead_SuClient()
        If (HospConnection() = False) Then
            GoTo FINISH2
        End If
        SettingRead_ServerSetup()
        Dim BackupIdx As Integer = 0
        ' Zero-based index into Myset.SettingList, e.g. argument "3" reads entry 2. Empty or
        ' non-numeric arguments leave it at 0.
        If IsNumeric(Arguments) Then
            BackupIdx = Val(Arguments) - 1
        End If
        ' Only the first setting runs MysettingsChangeChk. An empty argument becomes "1" here so
        ' that titles, log rows and the temp folder name show setting 1.
        If BackupIdx = 0 Then
            Call MysettingsChangeChk(Myset, setR, BackupIdx)
            If Arguments = "" Then Arguments = "1"
        End If
        ' A missing list is replaced by an empty one, so Count is 0 and the user is only offered
        ' the setup dialog; no backup runs on this pass.
        If Myset.SettingList Is Nothing Then
            Myset.SettingList = New Specialized.StringCollection
            If Myset.SettingList.Count = 0 Then
                If Msg("백업설정이 지정되어 있지 않습니다. " & vbLf & "백업설정을 지정하시겠습니까?",
                            MessageBoxButtons.YesNo,
                            1, "") <> DialogResult.No Then
                    Dim frm As New frmBackupSetting
                    frm.ShowDialog()
                End If
            End If
        Else
            ' False when the index is past the end of the list; the user is then offered the setup
            ' dialog instead of a backup.
            If BackupSettingRead(BackupIdx) = False Then
                If Msg("백업설정이 지정되어 있지 않습니다. " & vbLf & "백업설정을 지정하시겠습니까?",
                        MessageBoxButtons.YesNo,
                        1, "") <> DialogResult.No Then
                    Dim frm As New frmBackupSetting
                    frm.ShowDialog()
                End If
            Else
                ' Shown before the run so the labels and the bar update during it; Me.Visible is
                ' then passed as the Popup flag.
                Me.Show()
                Me.Focus()
                Call Clear()
                If ServerConnectMariaDB(svCon) = "Y" Then
                    Call FlushServer()
                    ' Must be set before DumpBackupRun, because the InnoDB fallback in
                    ' SetInnoDBUpdateTime looks for .ibd files under this path.
                    DataDir = GetDataDirPath()
                    Me.Text = "eClick 백업 (설정" & Arguments & "번 백업)"
                    NotifyIcon.Text = "eClick 백업 (설정" & Arguments & "번 백업)이 진행중입니다."
                    Dim ConnectState As Boolean
                    ConnectState = True
                    ' ConnectState is ByRef, and DumpBackupRun sets it to False only when it
                    ' caught an error while myCon was closed.
                    DumpBackupRun(BackupSet.BackupPath, BackupSet.BackupTerm, Arguments, Me.Visible, ConnectState, BackupSet.BackupCompress)
                    If ConnectState = False Then
                        Call ConClose(myCon)
                        ' A failed reconnect still closes the connections and the form at FINISH.
                        If HospConnection() = False Then GoTo FINISH
                        ConnectState = True
                        ' Second and last attempt; the ConnectState it returns is not checked
                        ' again.
                        DumpBackupRun(BackupSet.BackupPath, BackupSet.BackupTerm, Arguments, Me.Visible, ConnectState, BackupSet.BackupCompress)
                    End If
                    ' The first run stores today as the start of the rotation that
                    ' DaySunseoCalculate counts from; later runs keep that date.
                    If Myset.FirstBackupDate = Date.MinValue Then
                        Myset.FirstBackupDate = Date.Today
                        Myset.Save()
                    End If
                End If
            End If
        End If

' Also reached by falling through after a normal run.
FINISH:
        Call ConClose(myCon)
        Call ConClose(svCon)
        Me.Close()
FINISH2:
    End Sub
    ''' <summary>
    ''' Parses entry Arg of SettingList, a string of "key|value" pairs joined by "||". Example:
    ''' "k1|D:\Bk||k2|5" splits into "k1|D:\Bk" and "k2|5". Pairs that do not split into exactly two
    ''' parts (a missing value, or a value that holds "|") are ignored, as are unknown keys, and a
    ''' repeated scalar key keeps its last value. Returns False only when the index is past the end
    ''' of the list.
    ''' </summary>
    Private Function BackupSettingRead(ByVal Arg As Integer) As Boolean
        Dim DataStr() As String
        Dim tmpStr() As String
        Dim CntSet As Integer
        Dim CntSet2 As Integer
        With BackupSet
            If (Myset.SettingList.Count = 0) Or (Myset.SettingList.Count <= Arg) Then
                BackupSettingRead = False
            Else
                ' A Nothing entry becomes "" here, and that parses to no values at all.
                DataStr = Split(Trim(Myset.SettingList(Arg) & ""), "||")
                CntSet = 0
                CntSet2 = 0
                For Each oneItem As String In DataStr
                    tmpStr = Split(oneItem, "|")
                    If tmpStr IsNot Nothing Then
                        If tmpStr.Length = 2 Then
                            Select Case tmpStr(0)
                                Case "백업경로"
                                    .BackupPath = tmpStr(1)
                                Case "백업시간"
                                    .BackupTime = tmpStr(1)
                                Case "백업주기"
                                    .BackupTerm = tmpStr(1)
                                Case "백업리스트"
                                    .Backuplist = tmpStr(1)
                                Case "파일데이터경로"
                                    ReDim Preserve .KijonDataPath(CntSet)
                                    .KijonDataPath(CntSet) = tmpStr(1)
                                    CntSet = CntSet + 1
                                Case "백업이름"
                                    ReDim Preserve .KijonBackupName(CntSet2)
                                    .KijonBackupName(CntSet2) = tmpStr(1)
                                    CntSet2 = CntSet2 + 1
                                Case "압축옵션"
                                    .BackupCompress = tmpStr(1)
                                Case "날짜비교없이백업"
                                    .BackupDateCheckPass = tmpStr(1)
                                Case "백업중지시간"
                                    .BackupStopTime = tmpStr(1)
                                Case "사용안함"
                                    .BackupUse = tmpStr(1)
                            End Select
                        End If
                    End If
                Next
                ' The packet size comes from Myset rather than from the setting string, so every
                ' setting shares it.
                .MaxAllowedPacket = Myset.MaxAllowedPacket
                BackupSettingRead = True
            End If
        End With
    End Function
    ''' <summary>
    ''' Resets the progress widgets; the bar stays hidden until DumpBackupRun shows it.
    ''' </summary>
    Private Sub Clear()
        lblTblName.Text = ""
        lblFilePath.Text = ""
        lblProgress.Text = ""
        txtInfo.Text = ""
        Bar.Value = 0
        Bar.Visible = False
    End Sub
    Private Sub tmpDumpFolderCheck(ByVal diTemp As DirectoryInfo)
        If diTemp.Exists = False Then
            diTemp.Create()
        End If
    End Sub
    ''' <summary>
    ''' True once the current time reaches startTime plus the stop setting read as hours and
    ''' minutes. startTime is the moment the run began, not midnight: a run started at 22:10 with
    ''' "02:00" gets a limit of 00:10 the next day. A Nothing setting never stops the run. A value
    ''' not in "HH:mm" form throws, and DumpBackupRun's outer Catch records that error. Only the
    ''' per-table zip mode checks it.
    ''' </summary>
    Private Function CompareStopTime(ByVal startTime As Date) As Boolean
        If BackupSet.BackupStopTime Is Nothing Then
            CompareStopTime = False
        Else
            Dim DateNow As Date = Date.Now
            Dim DateStop As Date = Date.ParseExact(BackupSet.BackupStopTime, "HH:mm", CultureInfo.InvariantCulture)
            Dim RealStopDate = startTime.Add(DateStop.TimeOfDay())

            If DateNow >= RealStopDate Then
                CompareStopTime = True
            Else
                CompareStopTime = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns "" when the server reports no datadir row.
    ''' </summary>
    Private Function GetDataDirPath() As String
        GetDataDirPath = ""
        Dim sqlStr As String = "SHOW VARIABLES LIKE 'datadir'"
        Dim Tmp As DataTable = My_SELECT(myCon, sqlStr, setR.DbDir)
        If Tmp.Rows.Count > 0 Then
            GetDataDirPath = Trim(Tmp.Rows(0)("Value") & "")
        End If
        Tmp.Dispose()
    End Function
    ''' <summary>
    ''' Returns Nothing (Date.MinValue) when the .ibd file does not exist.
    ''' </summary>
    Private Function GetLastIbdFileTime(ByVal dbName As String, ByVal tblName As String) As Date
        GetLastIbdFileTime = Nothing
        Dim IbdPath As String = DataDir & dbName & "\" & tblName & ".ibd"
        If File.Exists(IbdPath) Then
            GetLastIbdFileTime = File.GetLastWriteTime(IbdPath)
        End If
    End Function
    ''' <summary>
    ''' Gives a substitute change time for an InnoDB table whose information_schema update_time is
    ''' NULL. The .ibd file's write time is kept in hosbackupcheck, one row per setting, port,
    ''' database, table and weekday (the weekday is fixed at "sun" here), and the value stored there
    ''' is what comes back. The caller compares only to the second, so the milliseconds in a freshly
    ''' returned file time do not matter.
    ''' </summary>
    Private Function SetInnoDBUpdateTime(ByVal pathGubun As String, ByVal port As String, ByVal dbName As String, ByVal tblName As String, ByVal FileModifyTime As Date) As Date
        Dim dayNow As String = "sun"
        Dim FileUpdateTime As Date
        Dim currentYYYYmmDDTime As String
        Dim FileUpdateTime2 As Date
        Dim sqlStr As String

        FileUpdateTime = GetLastIbdFileTime(dbName, tblName)
        ' For a missing .ibd file this formats Date.MinValue, so "0001-01-01 00:00:00" is what
        ' gets written.
        currentYYYYmmDDTime = FileUpdateTime.ToString("yyyy-MM-dd HH:mm:ss")
        FileUpdateTime2 = Nothing
        If FileUpdateTime <> Nothing Then
            ' Milliseconds are dropped so that a file time differing only in fractions of a second
            ' is not taken as newer than the stored one.
            FileUpdateTime2 = New DateTime(FileUpdateTime.Year, FileUpdateTime.Month, FileUpdateTime.Day, FileUpdateTime.Hour, FileUpdateTime.Minute, FileUpdateTime.Second)
        End If

        sqlStr = String.Format(vbCrLf & "SELECT hbc_updatetime FROM hosbackupcheck " &
                                        vbCrLf & "WHERE hbc_setting = '{0}' " &
                                        vbCrLf & "AND hbc_port = '{1}' " &
                                        vbCrLf & "AND hbc_databasename = '{2}' " &
                                        vbCrLf & "AND hbc_tablename = '{3}' " &
                                        vbCrLf & "AND hbc_weekday = '{4}' ", pathGubun, port, dbName, tblName, dayNow)
        Dim Tmp As DataTable = My_SELECT(myCon, sqlStr, setR.DbDir)
        Dim GetTblTime As Date = Nothing
        If Tmp.Rows.Count > 0 Then
            'hosbackupcheck Table에 존재하는 경우(update)
            If Not IsDBNull(Tmp.Rows(0)("hbc_updatetime")) Then GetTblTime = CDate(Tmp.Rows(0)("hbc_updatetime"))
            ' If the stored time is NULL, GetTblTime stays MinValue and any existing .ibd file
            ' counts as newer.
            Dim UpdateTime2 As Date = New DateTime(GetTblTime.Year, GetTblTime.Month, GetTblTime.Day, GetTblTime.Hour, GetTblTime.Minute, GetTblTime.Second)
            ' Example: stored 10:00:00 and .ibd written at 10:05:30.4; the truncated 10:05:30 is
            ' later, so the row is updated and 10:05:30.4 is returned, which the caller then uses
            ' to dump and stamp the dump file.
            If (FileUpdateTime <> Nothing) AndAlso (FileUpdateTime2 > UpdateTime2) Then
                sqlStr = String.Format(vbCrLf & "UPDATE hosbackupcheck " &
                                        vbCrLf & "SET hbc_updatetime = '{0}'" &
                                        vbCrLf & "WHERE hbc_setting = '{1}' " &
                                        vbCrLf & "AND hbc_port = '{2}' " &
                                        vbCrLf & "AND hbc_databasename = '{3}' " &
                                        vbCrLf & "AND hbc_tablename = '{4}' " &
                                        vbCrLf & "AND hbc_weekday = '{5}' ", currentYYYYmmDDTime, pathGubun, port, dbName, tblName, dayNow)
                My_EXECUTE(myCon, sqlStr, setR.DbDir)
                Tmp.Dispose()
                Return FileUpdateTime
            ElseIf (FileModifyTime = GetTblTime) Then
                Tmp.Dispose()
                Return GetTblTime
            Else
                sqlStr = String.Format(vbCrLf & "UPDATE hosbackupcheck " &
                                        vbCrLf & "SET hbc_updatetime = '{0}'" &
                                        vbCrLf & "WHERE hbc_setting = '{1}' " &
                                        vbCrLf & "AND hbc_port = '{2}' " &
                                        vbCrLf & "AND hbc_databasename = '{3}' " &
                                        vbCrLf & "AND hbc_tablename = '{4}' " &
                                        vbCrLf & "AND hbc_weekday = '{5}' ", currentYYYYmmDDTime, pathGubun, port, dbName, tblName, dayNow)
                My_EXECUTE(myCon, sqlStr, setR.DbDir)
            End If
        Else
            'hosbackupcheck Table에 없으면 insert
            sqlStr = String.Format(vbCrLf & "INSERT INTO hosbackupcheck (hbc_setting, hbc_port, hbc_databasename, hbc_tablename, hbc_weekday, hbc_updatetime) " &
                                   vbCrLf & "VALUES ('{0}', '{1}', '{2}','{3}','{4}', '{5}') ", pathGubun, port, dbName, tblName, dayNow, currentYYYYmmDDTime)
            My_EXECUTE(myCon, sqlStr, setR.DbDir)
        End If
        ' Reached after the plain UPDATE or the INSERT. The row is read back so the result is what
        ' the table now holds, or Nothing if the row is missing or NULL.
        Tmp.Dispose()
        Dim returnTime As Date = Nothing
        sqlStr = String.Format(vbCrLf & "SELECT hbc_updatetime FROM hosbackupcheck " &
                                       vbCrLf & "WHERE hbc_setting = '{0}' " &
                                       vbCrLf & "AND hbc_port = '{1}' " &
                                       vbCrLf & "AND hbc_databasename = '{2}' " &
                                       vbCrLf & "AND hbc_tablename = '{3}' " &
                                       vbCrLf & "AND hbc_weekday = '{4}' ", pathGubun, port, dbName, tblName, dayNow)
        Tmp = My_SELECT(myCon, sqlStr, setR.DbDir)
        If Tmp.Rows.Count > 0 Then
            If Not IsDBNull(Tmp.Rows(0)("hbc_updatetime")) Then returnTime = CDate(Tmp.Rows(0)("hbc_updatetime"))
        End If
        Tmp.Dispose()
        Return returnTime
    End Function
    ''' <summary>
    ''' Runs one backup of BackupSet. Empty or "0" compression dumps each table into its own zip
    ''' (.dtz); "1" dumps tables into a temp folder and keeps one archive per database (.ddz); "2"
    ''' dumps each whole database into one zip (.dbz); any other value dumps nothing and only copies
    ''' files. Outside the in-place archive patching of mode 1, an object is dumped when its update
    ''' time is unknown, differs from its last stamped time, or date checking is switched off. The
    ''' log row is updated after every third database and after the last, then once more at the end.
    ''' </summary>
    Private Sub DumpBackupRun(ByVal BackupPath As String, ByVal BackupTerm As String, ByVal PathGubun As String, ByVal Popup As Boolean, ByRef ConnectState As Boolean, ByVal BackupCompress As String)
        Dim ListDB As New List(Of String)
        Call DBListRead(BackupSet.Backuplist, ListDB)
        Dim listDbCount As Integer = ListDB.Count()
        Dim StrSQL As String
        Dim MyTable As DataTable
        MyTable = Nothing
        ' Weekday name in the current culture, used as the folder name when the term is 7.
        Dim weekTitle As String = WeekdayName(Weekday(Date.Now, FirstDayOfWeek.Sunday), False, FirstDayOfWeek.Sunday)
        Dim BkIP As String = setR.Server
        Dim BkPort As String = setR.Port

        ' Stays empty until the end, so log updates during the run keep the end date and time
        ' empty and the status at "0" unless an error has been recorded.
        Dim BkEndTime As String = ""
        Dim BkStartTime As String = ""
        Dim ErrMsg As String = ""
        Dim dumpExtension As String = ""
        Dim settingBackupPath As String = ""
        Dim resultBackupPath As String = ""
        Dim settingCopyPath As String = ""
        Dim errMessage As String = ""
        Dim CompleteCompareDB As String = ""
        ' CompleteDbCnt counts every database passed and sets how often the log is updated;
        ' CompleteCnt counts only databases that returned tables and drives the bar.
        Dim CompleteDbCnt As Integer = 0
        Dim CompleteCnt As Integer = 0
        Dim CompleteBeforeFlag As Boolean = False
        ' The stop limit is measured from this start moment; see CompareStopTime.
        Dim backupStopCompleteTime As Date = DateTime.Now
        Dim backupLogFolder As String = ""
        Dim elapsedTime As String = ""
        ' Built only for a non-empty setting, e.g. "512M" gives "--max_allowed_packet=512M";
        ' BuildDumpArguments leaves it out when it is empty.
        Dim maxAllowedPacket = If(BackupSet.MaxAllowedPacket <> "", "--max_allowed_packet=" & BackupSet.MaxAllowedPacket, "")

        Bar.Value = 0
        Bar.Visible = True
        Dim Folder1 As Integer
        ' A term of 7 rotates by weekday name. Otherwise DaySunseoCalculate picks day folder N of
        ' the term, e.g. "3일". A term other than "5" or "10" leaves Folder1 at 0 unless no first
        ' backup date exists, which gives 1. backupLogFolder is a fixed folder: the Sunday folder,
        ' or the folder named after the term itself, e.g. "5일" for a 5-day term.
        If BackupTerm = 7 Then
            resultBackupPath = BackupPath & "\" & weekTitle
            backupLogFolder = BackupPath & "\일요일"
        Else
            Call DaySunseoCalculate(BackupTerm, Folder1, BackupPath)
            resultBackupPath = BackupPath & "\" & Folder1 & "일"
            backupLogFolder = String.Format("{0}\{1}일", BackupPath, BackupTerm)
        End If
        ' Collapses doubled separators when BackupPath ends in one, e.g. "D:\Bk\" plus "\3일"
        ' becomes "D:\Bk\3일".
        resultBackupPath = Replace(resultBackupPath, "\\", "\")
        ' Server time as "yyyyMMddHHmmss".
        BkStartTime = ServerDateNow()
        ' The first call inserts the log row. BkStartTime must be passed unchanged to every later
        ' call, because the UPDATE finds the row by this start time.
        Call BackuplogRegist(ListDB, BackupPath, PathGubun, BkStartTime, BkEndTime, True, resultBackupPath, ErrMsg, "", "")
        Try
            ' Mode 0 writes its dumps to backupLogFolder, not to today's folder, so change
            ' detection always compares against one fixed set of files. The xcopy after the loop
            ' carries changed files into today's folder.
            If BackupCompress = Nothing OrElse Trim(BackupCompress) = "" Or Trim(BackupCompress) = "0" Then
                If ListDB.Count > 0 Then
                    ''' Dump압축 및 파일개별압축
                    dumpExtension = "dtz"
                    ' The temp folder name includes the setting number, so different settings
                    ' never share temp files.
                    Dim diDumpTemp As DirectoryInfo = New DirectoryInfo(Application.StartupPath & "\temp\temp_dump" & PathGubun)
                    Call tmpDumpFolderCheck(diDumpTemp)
                    For Each itemData In ListDB
                        ' Today's folder is created here even though mode 0 writes into
                        ' backupCopyDir; the later xcopy fills it.
                        Dim diDump As DirectoryInfo = New DirectoryInfo(resultBackupPath & "\Dump\" & itemData)
                        If diDump.Exists = False Then
                            diDump.Create()
                        End If
                        Dim backupCopyDir As DirectoryInfo = New DirectoryInfo(backupLogFolder & "\Dump\" & itemData)
                        If Not backupCopyDir.Exists Then backupCopyDir.Create()
                        StrSQL = " SELECT table_schema, table_name, engine, update_time FROM information_schema.TABLES "
                        StrSQL = StrSQL & " WHERE table_schema = '" & itemData & "' "
                        StrSQL = StrSQL & " AND table_type != 'VIEW' "
                        StrSQL = StrSQL & " ORDER BY table_name "
                        MyTable = My_SELECT(myCon, StrSQL, setR.DbDir)
                        If MyTable.Rows.Count > 0 Then
                            Dim cnt As Integer = 0
                            txtInfo.Text = itemData & "데이터베이스의 테이블들을 백업중입니다."
                            ' Once the stop time has passed, the outer loop ends at the next
                            ' database. That database and the rest get no log update until the
                            ' final call after the Try.
                            If CompleteBeforeFlag = True Then Exit For
                            For Each rw As DataRow In MyTable.Rows
                                cnt += 1
                                ' Checked before each table, so a dump that has already started is
                                ' never cut short. Only this table loop ends here, and the
                                ' database is still counted for the bar.
                                If CompareStopTime(backupStopCompleteTime) = True Then
                                    CompleteBeforeFlag = True
                                    Exit For
                                End If
                                Dim tableName As String = Trim(rw("table_name") & "")
                                If tableName <> "" Then
                                    Dim tmpDumpPath As String = diDumpTemp.FullName & "\" & tableName & ".sql"
                                    Dim dumpFilePath As String = backupCopyDir.FullName & "\" & tableName & "." & dumpExtension
                                    Dim tblEngin As String = If(IsDBNull(rw("engine")), "", rw("engine").ToString.Trim)
                                    Dim tableOption As String = GetTableEngineOption(tblEngin)
                                    Dim tmpUpdateTime As Date = Nothing
                                    If Not IsDBNull(rw("update_time")) Then tmpUpdateTime = CDate(rw("update_time"))

                                    lblTblName.Text = itemData & "_" & tableName
                                    lblFilePath.Text = resultBackupPath & "\Dump\" & tableName & "." & dumpExtension
                                    Dim dumpFileUpdateTime As Date
                                    dumpFileUpdateTime = File.GetLastWriteTime(dumpFilePath)
                                    ' The fallback runs only for InnoDB. Tables of other engines
                                    ' with a NULL time stay Nothing and are dumped on every run.
                                    If tmpUpdateTime = Nothing AndAlso tblEngin.ToUpper = "INNODB" Then 'information_schema.tables에 반영안되는 경우가 있음.
                                        tmpUpdateTime = SetInnoDBUpdateTime(PathGubun, BkPort, itemData, tableName, dumpFileUpdateTime)
                                    End If
                                    ' File.GetLastWriteTime returns a fixed early sentinel time
                                    ' for a missing file, so a table without a dump is always
                                    ' dumped. The times are compared as strings to the second:
                                    ' update_time 10:05:30 against a dump stamped 10:05:30.4
                                    ' counts as equal, and the table is skipped.
                                    If (tmpUpdateTime = Nothing) OrElse
                                            (tmpUpdateTime.ToString("yyyy-MM-dd HH:mm:ss") <> dumpFileUpdateTime.ToString("yyyy-MM-dd HH:mm:ss")) OrElse
                                            (Trim(BackupSet.BackupDateCheckPass) <> "") Then
                                        Try
                                            ' The table goes to the temp .sql first and only the
                                            ' zipped result reaches the backup folder. A failed
                                            ' dump throws before zipping, so the previous .dtz
                                            ' stays in place.
                                            RunMysqlDump(BuildDumpArguments(maxAllowedPacket, BkPort, BkIP, itemData, tableName, tableOption), tmpDumpPath)
                                            ZipArchiveCompressFile(tmpDumpPath, tableName, dumpFilePath)
                                            If File.Exists(dumpFilePath) Then
                                                ' Stamping the dump with the table's update time is
                                                ' what lets the next run's comparison match and skip
                                                ' an unchanged table.
                                                File.SetLastWriteTime(dumpFilePath, If(tmpUpdateTime = Nothing, Date.Now, tmpUpdateTime)) 'Datetime.Now 2019.08.22 dbbackup과의 비교에서 사용
                                            End If
                                        Catch ex As Exception
                                            ' Messages are appended only while the text is under
                                            ' 255 characters, so one long message can still take
                                            ' it past that length.
                                            If errMessage.Length < 255 Then
                                                If errMessage = "" Then
                                                    errMessage = ex.Message
                                                Else
                                                    errMessage = errMessage & vbLf & ex.Message
                                                End If
                                            End If
                                        End Try
                                        ' The temp file is removed after each table. If it cannot
                                        ' be deleted, it is renamed with a timestamp suffix; if
                                        ' the rename also fails, the error leaves through the
                                        ' outer Catch.
                                        Try
                                            File.Delete(tmpDumpPath)
                                        Catch exErr As Exception
                                            File.Move(tmpDumpPath, tmpDumpPath & DateTime.Now.ToString("yyyyMMddHHmmss"))
                                        End Try
                                    End If
                                    lblProgress.Text = "(" & cnt & "/" & MyTable.Rows.Count & ") "
                                    Call DoEvents(50)
                                End If
                            Next
                            ' Example: 2 of 3 databases done gives Int(66.67) = 66 percent.
                            CompleteCnt += 1
                            Bar.Value = Int(CompleteCnt / listDbCount * 100)
                            NotifyIcon.Text = "eClick 백업 (설정" & Arguments & "번 백업)이 진행중입니다. (" & Int(CompleteCnt / listDbCount * 100) & "% 진행중)"
                        End If
                        ' The database in which the stop time was reached is left out of the
                        ' completed list, unless it is the first one.
                        If CompleteCompareDB = "" Then
                            CompleteCompareDB = itemData
                        Else
                            If CompleteBeforeFlag = True Then
                                CompleteCompareDB = CompleteCompareDB
                            Else
                                CompleteCompareDB = CompleteCompareDB & ", " & itemData
                            End If
                        End If
                        CompleteDbCnt += 1
                        ' Example: seven databases update the log after the 3rd, 6th and 7th.
                        If ((CompleteDbCnt Mod 3) = 0) Or (CompleteDbCnt = ListDB.Count) Then
                            Call BackuplogRegist(ListDB, BackupPath, PathGubun, BkStartTime, BkEndTime, False, resultBackupPath, errMessage, CompleteCompareDB, CompleteBeforeFlag)
                        End If
                        MyTable.Dispose()
                    Next
                    Bar.Value = 100
                End If
            ElseIf Trim(BackupCompress) = "1" Then
                If ListDB.Count > 0 Then
                    ''' DB 개별 테이블별로 Dump백업후 DB전체 압축
                    dumpExtension = "ddz"
                    Dim diDumpTemp As DirectoryInfo = New DirectoryInfo(Application.StartupPath & "\temp\temp_dump" & PathGubun)
                    Call tmpDumpFolderCheck(diDumpTemp)
                    For Each itemData In ListDB
                        Dim diDump As DirectoryInfo = New DirectoryInfo(resultBackupPath & "\Dump\" & itemData)
                        If diDump.Exists = False Then
                            diDump.Create()
                        End If
                        ' The archive path is "<today>\Dump\<db>\<db>.ddz".
                        Dim compressZipPath As String = resultBackupPath & "\Dump\" & itemData & "\" & itemData & "." & dumpExtension 'dte
                        If File.Exists(resultBackupPath & "\Dump\" & itemData & "\" & itemData & "." & dumpExtension) Then
                            Dim tmpDump1 As DirectoryInfo = New DirectoryInfo(diDumpTemp.FullName & "\" & itemData)
                            Call tmpDumpFolderCheck(tmpDump1)
                            StrSQL = " SELECT table_schema, table_name, engine, update_time FROM information_schema.TABLES "
                            StrSQL = StrSQL & " WHERE table_schema = '" & itemData & "' "
                            StrSQL = StrSQL & " AND table_type != 'VIEW' "
                            StrSQL = StrSQL & " ORDER BY table_name "
                            MyTable = My_SELECT(myCon, StrSQL, setR.DbDir)
                            If MyTable.Rows.Count > 0 Then
                                Dim cnt As Integer = 0
                                txtInfo.Text = itemData & "데이터베이스의 테이블들을 백업중입니다."
                                For Each rw As DataRow In MyTable.Rows
                                    Dim tableName As String = Trim(rw("table_name") & "")
                                    If tableName <> "" Then
                                        ''' 백업실패 안하게 하기위해 임시로 덤프를 받기 위한 백업경로
                                        Dim tmpDumpPath As String = diDumpTemp.FullName & "\" & itemData & "\" & tableName & ".sql"
                                        ''' 백업경로 dte파일
                                        Dim dumpFilePath As String = diDump.FullName & "\" & tableName & "." & dumpExtension
                                        Dim tblEngin As String = Trim(rw("engine") & "")
                                        Dim tableOption As String = GetTableEngineOption(tblEngin)
                                        ' For a Date, MinValue equals Nothing, so a NULL
                                        ' update_time is replaced by Now below and the table is
                                        ' compared using the current time.
                                        Dim tmpUpdateTime As Date = Date.MinValue
                                        ''' Information_scheme에서 마지막 업데이트 시간 가져온다.
                                        If Not IsDBNull(rw("update_time")) Then
                                            tmpUpdateTime = CDate(rw("update_time"))
                                        End If
                                        ''' dte로 압축되어 있는 텍스트 파일의 수정시간을 가져온다.
                                        Dim tmpUpdateTime2 As Date = Nothing
                                        If tmpUpdateTime = Nothing Then tmpUpdateTime = Date.Now 'datetime.Now 2019.08.22 dbbackup과의 비교(미리 덮어쓰기 하는 방법으로)
                                        ' The archive is opened read-only just to read this
                                        ' table's entry time. A table with no entry keeps
                                        ' tmpUpdateTime2 at Nothing and is dumped.
                                        Using ziptest As ZipArchive = ZipFile.OpenRead(compressZipPath)
                                            Dim zipEntry As ZipArchiveEntry = ziptest.GetEntry(tableName & ".sql")
                                            If zipEntry IsNot Nothing Then
                                                tmpUpdateTime2 = zipEntry.LastWriteTime.DateTime
                                            End If
                                            ziptest.Dispose()
                                        End Using
                                        cnt += 1
                                        lblTblName.Text = itemData & "_" & tableName
                                        lblFilePath.Text = resultBackupPath & "\Dump\" & tableName & "." & dumpExtension
                                        lblProgress.Text = "(" & cnt & "/" & MyTable.Rows.Count & ") "
                                        If (tmpUpdateTime <> tmpUpdateTime2) Then
                                            Dim dateDiff As TimeSpan = tmpUpdateTime - tmpUpdateTime2
                                            ' ZIP entry times are stored in the two-second DOS
                                            ' format, so an odd-second stamp reads back one second
                                            ' early: 10:00:05 returns as 10:00:04. A positive
                                            ' difference of at most one second is therefore
                                            ' treated as unchanged.
                                            If dateDiff.TotalSeconds <= 1 And dateDiff.TotalSeconds > 0 Then
                                                ' Pass
                                            Else
                                                ''' sql파일 생성후 압축
                                                Try
                                                    RunMysqlDump(BuildDumpArguments(maxAllowedPacket, BkPort, BkIP, itemData, tableName, tableOption), tmpDumpPath)
                                                    ' The temp file gets the table's update time, so
                                                    ' CreateEntryFromFile copies that time into the
                                                    ' entry, and the next run compares against it.
                                                    File.SetLastWriteTime(tmpDumpPath, tmpUpdateTime)
                                                Catch ex As Exception
                                                    If errMessage.Length < 255 Then
                                                        If errMessage = "" Then
                                                            errMessage = ex.Message
                                                        Else
                                                            errMessage = errMessage & vbLf & ex.Message
                                                        End If
                                                    End If
                                                End Try
                                                Using zipUpdate As ZipArchive = ZipFile.Open(compressZipPath, ZipArchiveMode.Update)
                                                    Dim zipEntry As ZipArchiveEntry = zipUpdate.GetEntry(tableName & ".sql")
                                                    If zipEntry IsNot Nothing Then
                                                        ' The old entry is deleted first because ZipArchive
                                                        ' accepts duplicate names and would otherwise keep
                                                        ' two entries for the table.
                                                        zipEntry.Delete()
                                                    End If
                                                    zipUpdate.CreateEntryFromFile(tmpDumpPath, tableName & ".sql", CompressionLevel.Fastest)
                                                End Using
                                                Call DoEvents(50)
                                            End If
                                        End If
                                    End If
                                Next
                                Try
                                    ' Called even when the archive was patched in place. A failure
                                    ' here replaces errMessage instead of appending to it.
                                    Call ZipArchiveComressDBFile(tmpDump1.FullName, itemData, diDump.FullName, dumpExtension)
                                Catch ex As Exception
                                    errMessage = ex.Message
                                End Try
                                CompleteCnt += 1
                                Bar.Value = Int(CompleteCnt / listDbCount * 100)
                                NotifyIcon.Text = "eClick 백업 (설정" & Arguments & "번 백업)이 진행중입니다. (" & Int(CompleteCnt / listDbCount * 100) & "% 진행중)"
                            End If
                        Else
                            ' No archive yet: tables are dumped to "temp_dump<setting>\<db>\", and
                            ' that folder is archived afterwards.
                            Dim tmpDump1 As DirectoryInfo = New DirectoryInfo(diDumpTemp.FullName & "\" & itemData)
                            Call tmpDumpFolderCheck(tmpDump1)
                            StrSQL = " SELECT table_schema, table_name, engine, update_time FROM information_schema.TABLES "
                            StrSQL = StrSQL & " WHERE table_schema = '" & itemData & "' "
                            StrSQL = StrSQL & " AND table_type != 'VIEW' "
                            StrSQL = StrSQL & " ORDER BY table_name "
                            MyTable = My_SELECT(myCon, StrSQL, setR.DbDir)
                            If MyTable.Rows.Count > 0 Then
                                Dim cnt As Integer = 0
                                txtInfo.Text = itemData & "데이터베이스의 테이블들을 백업중입니다."
                                For Each rw As DataRow In MyTable.Rows
                                    cnt += 1
                                    Dim tableName As String = rw("table_name")
                                    Dim tmpDumpPath As String = diDumpTemp.FullName & "\" & itemData & "\" & tableName & ".sql"
                                    Dim dumpFilePath As String = diDump.FullName & "\" & tableName & "." & dumpExtension

                                    Dim tblEngin As String = Trim(rw("engine"))
                                    Dim tableOption As String = GetTableEngineOption(tblEngin)
                                    Dim tmpUpdateTime As Date = Nothing
                                    If Not IsDBNull(rw("update_time")) Then tmpUpdateTime = CDate(rw("update_time"))
                                    lblTblName.Text = itemData & "_" & tableName
                                    lblFilePath.Text = resultBackupPath & "\Dump\" & tableName & "." & dumpExtension
                                    Dim dumpFileUpdateTime As Date
                                    ' The comparison point here is the write time of a per-table
                                    ' .ddz path in today's folder. With no such file it is the
                                    ' sentinel time, and the table is dumped.
                                    dumpFileUpdateTime = File.GetLastWriteTime(dumpFilePath)
                                    If tmpUpdateTime = Nothing AndAlso tblEngin.ToUpper = "INNODB" Then 'information_schema.tables에 반영안되는 경우가 있음.
                                        tmpUpdateTime = SetInnoDBUpdateTime(PathGubun, BkPort, itemData, tableName, dumpFileUpdateTime)
                                    End If
                                    If (tmpUpdateTime = Nothing) OrElse
                                            (tmpUpdateTime.ToString("yyyy-MM-dd HH:mm:ss") <> dumpFileUpdateTime.ToString("yyyy-MM-dd HH:mm:ss")) OrElse
                                            (Trim(BackupSet.BackupDateCheckPass) <> "") Then
                                        Try
                                            RunMysqlDump(BuildDumpArguments(maxAllowedPacket, BkPort, BkIP, itemData, tableName, tableOption), tmpDumpPath)
                                            ' Stamped on the temp .sql in tmpDump1, the folder
                                            ' passed to ZipArchiveComressDBFile next.
                                            File.SetLastWriteTime(tmpDumpPath, If(tmpUpdateTime = Nothing, Date.Now, tmpUpdateTime))
                                        Catch ex As Exception
                                            If errMessage.Length < 255 Then
                                                If errMessage = "" Then
                                                    errMessage = ex.Message
                                                Else
                                                    errMessage = errMessage & vbLf & ex.Message
                                                End If
                                            End If
                                        End Try
                                    End If
                                    lblProgress.Text = "(" & cnt & "/" & MyTable.Rows.Count & ") "
                                    Call DoEvents(50)
                                Next
                                Try
                                    Call ZipArchiveComressDBFile(tmpDump1.FullName, itemData, diDump.FullName, dumpExtension)
                                Catch ex As Exception
                                    If errMessage.Length < 255 Then
                                        If errMessage = "" Then
                                            errMessage = ex.Message
                                        Else
                                            errMessage = errMessage & vbLf & ex.Message
                                        End If
                                    End If
                                End Try
                                CompleteCnt += 1
                                Bar.Value = Int(CompleteCnt / listDbCount * 100)
                                NotifyIcon.Text = "eClick 백업 (설정" & Arguments & "번 백업)이 진행중입니다. (" & Int(CompleteCnt / listDbCount * 100) & "% 진행중)"
                            End If
                        End If
                        If CompleteCompareDB = "" Then
                            CompleteCompareDB = itemData
                        Else
                            CompleteCompareDB = CompleteCompareDB & ", " & itemData
                        End If
                        CompleteDbCnt += 1
                        If ((CompleteDbCnt Mod 3) = 0) Or (CompleteDbCnt = ListDB.Count) Then
                            Call BackuplogRegist(ListDB, BackupPath, PathGubun, BkStartTime, BkEndTime, False, resultBackupPath, errMessage, CompleteCompareDB)
                        End If
                    Next
                    Bar.Value = 100
                End If
            ElseIf Trim(BackupCompress) = "2" Then
                lblRate.Text = ""
                lblProgress.Text = ""
                If ListDB.Count > 0 Then
                    ''' DB 전체 Dump백업후 압축
                    dumpExtension = "dbz"
                    Dim diDumpTemp As DirectoryInfo = New DirectoryInfo(Application.StartupPath & "\temp\temp_dump" & PathGubun)
                    Call tmpDumpFolderCheck(diDumpTemp)
                    For Each itemData In ListDB
                        Dim tmpDump2 As DirectoryInfo = New DirectoryInfo(resultBackupPath & "\Dump\" & itemData)
                        Dim tmpDump1 As DirectoryInfo = New DirectoryInfo(resultBackupPath & "\Dump")
                        ' Only the Dump folder is created; the .dbz file sits next to the
                        ' per-database folders, not inside one.
                        If tmpDump1.Exists = False Then
                            tmpDump1.Create()
                        End If
                        StrSQL = " SELECT table_schema, table_name, engine FROM information_schema.TABLES "
                        StrSQL = StrSQL & " WHERE table_schema = '" & itemData & "' "
                        StrSQL = StrSQL & " AND table_type != 'VIEW' "
                        ' Only the engine of the most recently updated table is read, and its
                        ' flags are used for the whole database dump.
                        StrSQL = StrSQL & " ORDER BY update_time DESC LIMIT 1 "
                        MyTable = My_SELECT(myCon, StrSQL, setR.DbDir)
                        If MyTable.Rows.Count > 0 Then
                            txtInfo.Text = itemData & " 데이터베이스를 백업중입니다."
                            Dim rw As DataRow = MyTable.Rows(0)
                            Dim tmpDumpPath As String = diDumpTemp.FullName & "\" & itemData & ".sql"
                            Dim dumpFilePath As String = tmpDump2.FullName & "." & dumpExtension
                            Dim tblEngin As String = Trim(rw("engine"))
                            Dim tableOption As String = GetTableEngineOption(tblEngin)
                            Dim tmpUpdateTime As Date = Date.MinValue
                            ' Newest update_time across the database's tables. MySQL sorts NULLs
                            ' last in descending order, so a non-NULL time wins when one exists;
                            ' if there is none, Now is used below.
                            Call DBUpdateTimeRead(itemData, tmpUpdateTime)
                            If tmpUpdateTime = Nothing Then tmpUpdateTime = Date.Now

                            lblTblName.Text = itemData
                            lblFilePath.Text = resultBackupPath & "\Dump\" & itemData & "." & dumpExtension
                            Dim dumpFileUpdateTime As Date
                            dumpFileUpdateTime = File.GetLastWriteTime(dumpFilePath)
                            If (tmpUpdateTime = Nothing) OrElse
                               (tmpUpdateTime.ToString("yyyy-MM-dd HH:mm:ss") <> dumpFileUpdateTime.ToString("yyyy-MM-dd HH:mm:ss")) OrElse
                               (Trim(BackupSet.BackupDateCheckPass) <> "") Then
                                Try
                                    ' Nothing as the table name makes BuildDumpArguments end at
                                    ' the database name.
                                    RunMysqlDump(BuildDumpArguments(maxAllowedPacket, BkPort, BkIP, itemData, Nothing, tableOption), tmpDumpPath)
                                    Call ZipArchiveCompressFile(tmpDumpPath, itemData, dumpFilePath)
                                    If File.Exists(dumpFilePath) Then
                                        ' Stamping the archive with the newest table time lets the
                                        ' next run skip an unchanged database.
                                        File.SetLastWriteTime(dumpFilePath, tmpUpdateTime)
                                    End If
                                Catch ex As Exception
                                    If errMessage.Length < 255 Then
                                        If errMessage = "" Then
                                            errMessage = ex.Message
                                        Else
                                            errMessage = errMessage & vbLf & ex.Message
                                        End If
                                    End If
                                End Try
                                Try
                                    File.Delete(tmpDumpPath)
                                Catch exErr As Exception
                                    File.Move(tmpDumpPath, tmpDumpPath & DateTime.Now.ToString("yyyyMMddHHmmss"))
                                End Try
                            End If
                            CompleteCnt += 1
                            Bar.Value = Int(CompleteCnt / listDbCount * 100)
                            NotifyIcon.Text = "eClick 백업 (설정" & Arguments & "번 백업)이 진행중입니다. (" & Int(CompleteCnt / listDbCount * 100) & "% 진행중)"
                        End If
                        If CompleteCompareDB = "" Then
                            CompleteCompareDB = itemData
                        Else
                            CompleteCompareDB = CompleteCompareDB & ", " & itemData
                        End If
                        CompleteDbCnt += 1
                        If ((CompleteDbCnt Mod 3) = 0) Or (CompleteDbCnt = ListDB.Count) Then
                            Call BackuplogRegist(ListDB, BackupPath, PathGubun, BkStartTime, BkEndTime, False, resultBackupPath, errMessage, CompleteCompareDB)
                        End If
                    Next
                    Bar.Value = 100
                End If
            End If

            ' File copies run after any dump mode, each path into "<today>\Copy\<name>"; a pair
            ' with an empty path or name is skipped.
            If BackupSet.KijonDataPath Is Nothing = False Then
                For i As Integer = 0 To BackupSet.KijonDataPath.Length - 1
                    If (BackupSet.KijonDataPath(i) <> "") And (BackupSet.KijonBackupName(i) <> "") Then ' 에러발생 ("Bin" And "grid_states")
                        settingBackupPath = BackupSet.KijonDataPath(i) ' 히스팝업창에서 설정된 경로부터 설정된 백업경로로 복사
                        settingCopyPath = resultBackupPath & "\Copy\" & BackupSet.KijonBackupName(i)
                        Call DataCopyBackup(settingBackupPath, settingCopyPath)
                    End If
                Next
            End If
            ' Mode 0 only: when today's folder is not the fixed dump folder, xcopy /d brings newer
            ' dump files across. With a 5-day term, day folder "2일" is filled from "5일"; on a day
            ' that maps to "5일" the dumps are already in place. The copy time goes into the final
            ' log row.
            If (BackupCompress = Nothing OrElse Trim(BackupCompress) = "" Or Trim(BackupCompress) = "0") AndAlso (Not backupLogFolder = resultBackupPath) Then
                Call DataCopyBackup(backupLogFolder & "\Dump", resultBackupPath & "\Dump", elapsedTime)
            End If
            ' Written only when the Try gets this far; an exception skips it.
            Call FolderWriteTimeTextFile(resultBackupPath)
            txtInfo.Text = "백업이 완료되었습니다."
        Catch ex As Exception
            ' A closed connection sets ConnectState to False, and frmDumpBackup_Load then reconnects and
            ' runs the whole job once more. Other errors keep the list of finished databases in
            ' the message.
            If myCon.State = ConnectionState.Closed Then
                errMessage = "서버와의 연결이 끊겼습니다."
                ConnectState = False
            Else
                If CompleteCompareDB = "" Then
                    errMessage = ex.Message
                Else
                    errMessage = ex.Message & vbLf & "백업완료한 리스트 : " & CompleteCompareDB
                End If
            End If
        End Try

        ' Runs after errors too, so the log row gets an end time and a final status.
        BkEndTime = ServerDateNow()
        Call BackuplogRegist(ListDB, BackupPath, PathGubun, BkStartTime, BkEndTime, False, resultBackupPath, errMessage, CompleteCompareDB, CompleteBeforeFlag, elapsedTime)
        ' MyTable still holds the last query result here.
        If MyTable Is Nothing = False Then
            MyTable.Dispose()
            MyTable = Nothing
        End If
    End Sub

    ''' <summary>
    ''' mysqldump flags by engine: InnoDB gets a single-transaction snapshot, MyISAM skips table
    ''' locks, and any other engine gets none. The result holds several flags in one string.
    ''' </summary>
    Private Function GetTableEngineOption(ByVal engine As String) As String
        GetTableEngineOption = ""
        Select Case engine.ToUpper
            Case "INNODB"
                GetTableEngineOption = "--single-transaction --quick --order-by-primary" 'lock-tables=false
            Case "MYISAM"
                GetTableEngineOption = "--skip-lock-tables --quick --order-by-primary" 'single-transaction 은 사용불가
        End Select
    End Function
    ''' <summary>
    ''' Argument order is packet size, user, port, host, engine flags, database, then table. The
    ''' password is not among them: RunMysqlDump hands it over in MYSQL_PWD. A Nothing table dumps
    ''' the whole database; an empty one still adds "".
    ''' </summary>
    Private Function BuildDumpArguments(ByVal maxAllowedPacket As String, ByVal port As String, ByVal host As String, ByVal dbName As String, ByVal tableName As String, ByVal tableOption As String) As String
        Dim args As New List(Of String)
        If maxAllowedPacket <> "" Then args.Add(QuoteArgument(maxAllowedPacket))
        args.Add(QuoteArgument("-u" & My.MySettings.Default.HospUser))
        args.Add(QuoteArgument("-P" & port))
        args.Add(QuoteArgument("-h" & host))
        ' Added without QuoteArgument because it holds several space-separated flags, and quoting
        ' would fuse them into one argument. Example result: -uUSER -P3306 -hHOST
        ' --single-transaction --quick --order-by-primary db1 tbl1.
        If tableOption <> "" Then args.Add(tableOption)
        args.Add(QuoteArgument(dbName))
        If tableName IsNot Nothing Then args.Add(QuoteArgument(tableName))
        Return String.Join(" ", args)
    End Function
    ''' <summary>
    ''' Quotes one argument under the usual Windows command-line parsing rules: backslashes are
    ''' literal except before a quote, where they are doubled and the quote is escaped. Example: say
    ''' "hi" becomes "say \"hi\"", and C:\My Dir\ becomes "C:\My Dir\\" so the closing quote is not
    ''' escaped. Nothing and empty both give "".
    ''' </summary>
    Private Shared Function QuoteArgument(ByVal value As String) As String
        If value Is Nothing Then value = ""
        ' Values with no space, tab or quote pass through untouched, backslashes included, e.g.
        ' C:\x.
        If value <> "" AndAlso value.IndexOfAny(New Char() {" "c, ChrW(9), """"c}) < 0 Then Return value
        Dim sb As New System.Text.StringBuilder("""")
        Dim backslashes As Integer = 0
        For Each c As Char In value
            If c = "\"c Then
                backslashes += 1
            ElseIf c = """"c Then
                sb.Append("\"c, backslashes * 2 + 1)
                sb.Append(c)
                backslashes = 0
            Else
                sb.Append("\"c, backslashes)
                sb.Append(c)
                backslashes = 0
            End If
        Next
        ' Pending backslashes sit just before the closing quote, so each one is doubled.
        sb.Append("\"c, backslashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Output is copied as raw bytes, so the dump's text encoding is kept. Reading stdout before
    ''' WaitForExit keeps a full pipe from stalling mysqldump. A failed mysqldump throws with its
    ''' error output, so the caller records the error and leaves the dump unstamped.
    ''' </summary>
    Private Sub RunMysqlDump(ByVal arguments As String, ByVal outputPath As String)
        Using dumpProcess As New Process
            With dumpProcess.StartInfo
                .FileName = "mysqldump"
                .Arguments = arguments
                ' Environment variables can be set only with UseShellExecute False, which is set
                ' just below. This keeps the password out of the argument string.
                .EnvironmentVariables("MYSQL_PWD") = My.MySettings.Default.HospDumpPassword
                .WorkingDirectory = Application.StartupPath
                .CreateNoWindow = True
                .UseShellExecute = False
                .RedirectStandardOutput = True
                .RedirectStandardError = True
            End With
            ' Created before the process starts, so an unwritable path throws before mysqldump
            ' runs; an existing file is truncated.
            Using output As New FileStream(outputPath, FileMode.Create, FileAccess.Write)
                dumpProcess.Start()
                ' Standard error is drained in parallel, so mysqldump cannot block on a full error
                ' pipe while standard output is being copied.
                Dim errorOutput = dumpProcess.StandardError.ReadToEndAsync()
                dumpProcess.StandardOutput.BaseStream.CopyTo(output)
                dumpProcess.WaitForExit()
                ' The partial output file is left in place for the caller to delete.
                If dumpProcess.ExitCode <> 0 Then Throw New IOException("mysqldump " & dumpProcess.ExitCode & ": " & errorOutput.Result.Trim())
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Writes today's date as "MM월dd일" into TimeTextFile.txt in the day folder. OpenWrite does not
    ''' truncate, but the UTF-8 text is always ten bytes (four digits plus two three-byte
    ''' characters), so each write fully replaces what this method wrote before.
    ''' </summary>
    Private Sub FolderWriteTimeTextFile(ByVal BackupBaseFolder As String)
        Dim filename As String = "TimeTextFile.txt"
        Dim tmpFile As New FileInfo(BackupBaseFolder & "\" & filename)
        If tmpFile.Exists = False Then
            Dim tmpFileStream As FileStream = tmpFile.Create
            tmpFileStream.Dispose()
            tmpFileStream.Close()
        End If
        Dim tmpStream As FileStream = tmpFile.OpenWrite
        Dim sw As New StreamWriter(tmpStream)
        sw.Write(Date.Now.ToString("MM월dd일"))
        sw.Close()
        tmpStream.Close()
    End Sub
    ''' <summary>
    ''' Leaves UpdateTime unchanged when the table is not found or its update_time is NULL.
    ''' </summary>
    Private Sub TblUpdatetimeRead(ByVal DBName As String, ByVal TblName As String, ByRef UpdateTime As Date)
        Dim sqlStr As String = " SELECT table_schema, table_name, update_time FROM information_schema.TABLES WHERE table_schema = '" & DBName & "' AND "
        sqlStr = sqlStr & " table_name = '" & TblName & "' "
        Dim Tmp As DataTable = My_SELECT(myCon, sqlStr, setR.DbDir)
        If Tmp.Rows.Count > 0 Then
            If Not IsDBNull(Tmp.Rows(0)("update_time")) Then UpdateTime = CDate(Tmp.Rows(0)("update_time"))
        End If
        Tmp.Dispose()
        Tmp = Nothing
    End Sub

    ''' <summary>
    ''' Same contract, for the newest update_time in the database.
    ''' </summary>
    Private Sub DBUpdateTimeRead(ByVal DBName As String, ByRef UpdateTime As Date)
        Dim sqlStr As String = " SELECT table_schema, update_time FROM information_schema.TABLES WHERE table_schema = '" & DBName & "' ORDER BY update_time DESC LIMIT 1 "
        Dim Tmp As DataTable = My_SELECT(myCon, sqlStr, setR.DbDir)
        If Tmp.Rows.Count > 0 Then
            If Not IsDBNull(Tmp.Rows(0)("update_time")) Then UpdateTime = CDate(Tmp.Rows(0)("update_time"))
        End If
        Tmp.Dispose()
        Tmp = Nothing
    End Sub

    ''' <summary>
    ''' DayOfWeek numbers Sunday as 0, so Wednesday (3) gives "wed".
    ''' </summary>
    Public Function GetCurrentDayOfWeek() As String
        Return (New String() {"sun", "mon", "tue", "wed", "thu", "fri", "sat"})(DateTime.Now.DayOfWeek)
    End Function

    ''' <summary>
    ''' Writes the run's hosbackuplog row. StartGubun True inserts it; False updates the row matched
    ''' by company code, name, setting number, backup path and the start date and time split from
    ''' StartTime. The status is "-1" whenever ErrorLog has text, otherwise "0" with no end time and
    ''' "1" with one. BackupStop arrives as the text of a Boolean, so only "True" becomes "1"; calls
    ''' that omit it store "".
    ''' </summary>
    Private Sub BackuplogRegist(ByVal ListDB As List(Of String), ByVal BackupPath As String, ByVal PathGubun As String, ByVal StartTime As String, ByVal Endtime As String,
                                ByVal StartGubun As Boolean, ByVal BackupBaseFolder As String, Optional ByVal ErrorLog As String = "",
                                Optional ByVal CompleteDblist As String = "", Optional ByVal BackupStop As String = "", Optional ByVal xcopyTime As String = "")
        Dim StrSql As String
        Dim SqlVal As String = ""
        '' ListDB 배열 저장
        Dim tmpStr As String = ""
        Dim FileCopyPathStr As String = ""
        With BackupSet
            Dim i As Integer
            For i = 0 To ListDB.Count - 1
                If i = 0 Then
                    tmpStr = ListDB(i)
                Else
                    tmpStr = tmpStr & ", " & ListDB(i)
                End If
            Next
            '' 백업방식
            Dim BackupHowTo As String = ""
            ' Describes the method from what is configured: a database list, copy paths, or both.
            If (.Backuplist <> "") And (.KijonDataPath Is Nothing = False) Then
                BackupHowTo = "백업방식-Dump백업 및 파일복사"
            ElseIf (.Backuplist <> "") Then
                BackupHowTo = "백업방식-Dump백업"
            ElseIf (.KijonDataPath Is Nothing = False) Then
                BackupHowTo = "백업방식-파일복사"
            End If
            '' 파일복사경로
            If .KijonDataPath Is Nothing = False Then
                For i = 0 To .KijonDataPath.Length - 1
                    If i = 0 Then
                        FileCopyPathStr = .KijonDataPath(i)
                    Else
                        FileCopyPathStr = FileCopyPathStr & "," & .KijonDataPath(i)
                    End If
                Next
            End If
            '' 나머지 백업 설정값
            Dim Backup1 As String = "백업시간1-" & BackupSet.BackupTime
            Dim Backup2 As String = "백업주기-" & BackupSet.BackupTerm & "일간격"
            Dim Backup3 As String = "IP-" & setR.Server
            Dim Backup4 As String = "PORT-" & setR.Port
            Dim Backup5 As String
            ' "1" and "2" get their own labels; any other value, such as "0", gets the per-table
            ' label.
            Select Case BackupSet.BackupCompress
                Case 1
                    Backup5 = "압축옵션 - 테이블별 백업 및 DB단위 압축"
                Case 2
                    Backup5 = "압축옵션 - DB별 백업 및 압축"
                Case Else
                    Backup5 = "압축옵션 - 테이블별 백업 및 압축"
            End Select
            Dim Backup6 As String = "사용안함-" & BackupSet.BackupUse
            Dim Backup7 As String = "백업작동시간-" & BackupSet.BackupStopTime
            SqlVal = SqlStr(BackupHowTo & ", " & Backup1 & ", " & Backup2 & ", " & Backup3 & ", " & Backup4 & ", " & Backup5, 0)
            Dim Backup8 As String = ""
            If Trim(BackupSet.BackupDateCheckPass) <> "" Then Backup8 = "기타옵션 - 날짜비교없이진행"
            If Backup8 <> "" Then SqlVal = SqlVal & ", " & Backup8
            ' Backup6 and Backup7 always carry their prefix, so both are appended even when the
            ' setting behind them is empty.
            If Backup6 <> "" Then SqlVal = SqlVal & ", " & Backup6
            If Backup7 <> "" Then SqlVal = SqlVal & ", " & Backup7
        End With
        '' ListDB 배열 저장 End
        Dim CompName As String = setR.Sangho
        ''@ CompCode
        Dim ServerNumChar As String = Strings.Right(DoctorSaupSeek(Format(Date.Now, "yyyyMMdd")), 1)
        Dim CompCode As String = ServerSetupRead("0" & ServerNumChar, "001")
        ' StartTime is "yyyyMMddHHmmss", so the first 8 characters are the date and the last 6 the
        ' time; an empty StartTime gives empty parts.
        Dim BackupDate As String = Strings.Left(StartTime, 8)
        Dim BackupTime As String = Strings.Right(StartTime, 6)
        Dim EndDate As String
        Dim EndTimeVal As String
        If StartGubun = False Then
            EndDate = Strings.Left(Endtime, 8)
            EndTimeVal = Strings.Right(Endtime, 6)
        Else
            EndDate = ""
            EndTimeVal = ""
        End If
        If BackupStop = "True" Then
            BackupStop = "1"
        Else
            BackupStop = ""
        End If
        Dim backupGubun As String
        If ErrorLog = "" Then
            If (EndDate = "") And (EndTimeVal = "") Then
                backupGubun = "0" 'BackupStarted 
            Else
                backupGubun = "1" 'BackupFinish 
            End If
        Else
            backupGubun = "-1" 'BackupInterapted 
        End If
        If StartGubun = True Then
            ' hbl_etc2 receives the computer name and hbl_etc3 today's folder; hbl_etc4 and
            ' hbl_etc5 hold the stop flag and the copy time.
            StrSql = " INSERT INTO hosbackuplog (" &
                     " hbl_code, hbl_sendgubun, hbl_myung, hbl_pathgubun, hbl_backuppath, hbl_symd, hbl_stime, hbl_eymd, hbl_etime, hbl_gubun," &
                     " hbl_dblist, hbl_filecopypath, hbl_errormsg, hbl_settings, hbl_etc1, hbl_etc2, hbl_etc3, hbl_etc4, hbl_etc5 ) VALUES "
            StrSql = StrSql & " ( '" & CompCode & "', '0', '" & CompName & "', '" & PathGubun & "', '" & SqlStr(BackupPath, 0) & "', '" & BackupDate &
                     "', '" & BackupTime & "', '" & EndDate & "', '" & EndTimeVal & "', '" & backupGubun &
                     "', '" & tmpStr & "', '" & SqlStr(FileCopyPathStr, 0) & "', '" & SqlStr(ErrorLog, 0) & "', '" & SqlVal & "', '', '" & My.Computer.Name & "', '" & SqlStr(BackupBaseFolder, 0) & "', '" & BackupStop & "', '" & xcopyTime & "') "
            Call My_EXECUTE(myCon, StrSql, setR.DbDir)
        Else
            ' Matches only rows whose hbl_sendgubun is still '0'.
            StrSql = " UPDATE hosbackuplog SET hbl_sendgubun = '0', hbl_eymd = '" & EndDate & "', hbl_etime = '" & EndTimeVal & "', hbl_gubun = '" & backupGubun & "', hbl_errormsg = '" & SqlStr(ErrorLog, 0) & "', hbl_filecopypath = '" & SqlStr(FileCopyPathStr, 0) & "', hbl_completedblist = '" & SqlStr(CompleteDblist, 0) & "', hbl_etc4 = '" & BackupStop & "', hbl_etc5 = '" & xcopyTime & "' "
            StrSql = StrSql & " WHERE hbl_code = '" & CompCode & "' AND hbl_sendgubun = '0' AND hbl_myung = '" & CompName &
                              "' AND hbl_pathgubun = '" & PathGubun & "' AND hbl_backuppath = '" & SqlStr(BackupPath, 0) & "' AND hbl_symd = '" & BackupDate & "' AND hbl_stime = '" & BackupTime & "' "
            Call My_EXECUTE(myCon, StrSql, setR.DbDir)
        End If
    End Sub
    ''' <summary>
    ''' Server clock as "yyyyMMddHHmmss", or "" when no row comes back.
    ''' </summary>
    Private Function ServerDateNow() As String
        Dim StrSql As String
        StrSql = " SELECT DATE_FORMAT(NOW(),'%Y%m%d%H%i%s') AS DATENOW "
        Dim Dt As DataTable = My_SELECT(myCon, StrSql, setR.DbDir)
        If Dt.Rows.Count > 0 Then
            ServerDateNow = Dt.Rows(0)("DATENOW")
        Else
            ServerDateNow = ""
        End If
        Dt.Dispose()
        Dt = Nothing
    End Function
    ''' <summary>
    ''' Server clock as a Date, or Nothing when no row comes back.
    ''' </summary>
    Private Function GetServerDate() As Date
        Dim StrSql As String
        StrSql = " SELECT NOW() AS DATENOW "
        Dim Dt As DataTable = My_SELECT(myCon, StrSql, setR.DbDir)
        If Dt.Rows.Count > 0 Then
            GetServerDate = CDate(Dt.Rows(0)("DATENOW"))
        Else
            GetServerDate = Nothing
        End If
        Dt.Dispose()
        Dt = Nothing
    End Function

    ''' <summary>
    ''' Server hour and minute as "HHmm".
    ''' </summary>
    Private Function GetServerHHmm() As String
        Dim StrSql As String
        StrSql = " SELECT DATE_FORMAT(NOW(),'%H%i') AS DATENOW "
        Dim Dt As DataTable = My_SELECT(myCon, StrSql, setR.DbDir)
        If Dt.Rows.Count > 0 Then
            GetServerHHmm = CStr(Dt.Rows(0)("DATENOW"))
        Else
            GetServerHHmm = ""
        End If
        Dt.Dispose()
        Dt = Nothing
    End Function

    ''' <summary>
    ''' Day folder number for a 5- or 10-day term: the days since FirstBackupDate, mod the term,
    ''' plus one. Example: 12 days after the first backup, a 5-day term gives 12 mod 5 = 2, so
    ''' folder 3; a 10-day term also gives 2, folder 3. With no first date the result is 1; other
    ''' terms leave FolderDay unchanged.
    ''' </summary>
    Private Sub DaySunseoCalculate(ByVal DayTerm As String, ByRef FolderDay As Integer, ByVal BackupPath As String)
        If Myset.FirstBackupDate = Date.MinValue Then
            FolderDay = 1
            Exit Sub
        End If
        Dim result As TimeSpan
        result = Date.Today - Myset.FirstBackupDate
        Select Case DayTerm
            Case "5"
                Select Case result.Days Mod 5
                    Case 0
                        FolderDay = 1
                    Case 1
                        FolderDay = 2
                    Case 2
                        FolderDay = 3
                    Case 3
                        FolderDay = 4
                    Case 4
                        FolderDay = 5
                End Select
            Case "10"
                Select Case result.Days Mod 10
                    Case 0
                        FolderDay = 1
                    Case 1
                        FolderDay = 2
                    Case 2
                        FolderDay = 3
                    Case 3
                        FolderDay = 4
                    Case 4
                        FolderDay = 5
                    Case 5
                        FolderDay = 6
                    Case 6
                        FolderDay = 7
                    Case 7
                        FolderDay = 8
                    Case 8
                        FolderDay = 9
                    Case 9
                        FolderDay = 10
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Picks the lowest missing "N일" folder from 1 to 10. If the first missing one is 10,
    ''' FirstBackupDate moves back nine days so that a 10-day term maps today to folder 10 (9 mod 10
    ''' = 9, plus one). With all ten present, FolderDay is unchanged.
    ''' </summary>
    Private Sub EmptyDayFolderCheck(ByVal BackupPath As String, ByRef FolderDay As String)
        Dim i As Integer
        For i = 1 To 10
            Dim tmpPath As String = BackupPath & "\" & i & "일"
            Dim di As DirectoryInfo = New DirectoryInfo(tmpPath)
            If di.Exists = False Then
                FolderDay = i
                If i = 10 Then
                    Dim fDay As Date = Date.Today.AddDays(-9)
                    Myset.FirstBackupDate = fDay
                    Myset.Save()
                End If
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Splits the comma list without trimming, so " db2" is looked up with its space. Only names
    ''' with at least one table or view in information_schema are kept, and duplicates are kept too.
    ''' An empty list leaves ListDB empty.
    ''' </summary>
    Private Sub DBListRead(ByVal BackupStr As String, ByRef ListDB As List(Of String))
        Dim tmpDB() As String
        If BackupStr = "" Then Exit Sub
        tmpDB = Split(BackupStr, ",")
        Dim itemTemp As String
        For Each itemTemp In tmpDB
            If ExistTblCheck(itemTemp) Then
                ListDB.Add(itemTemp)
            End If
        Next
    End Sub
    ''' <summary>
    ''' EXISTS yields 1 or 0, so True means the schema has at least one row in
    ''' information_schema.tables.
    ''' </summary>
    Private Function ExistTblCheck(ByVal DbName As String) As Boolean
        Dim tmpVal As Boolean = False
        Dim sqlStr As String = String.Format(vbCrLf & "SELECT EXISTS ( " &
                                vbCrLf & "SELECT 1 " &
                                vbCrLf & "FROM information_schema.tables " &
                                vbCrLf & "WHERE table_schema = '{0}') " &
                                vbCrLf & "AS EXIST ", DbName)
        Dim dt As DataTable = My_SELECT(myCon, sqlStr, setR.DbDir)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)("EXIST") <> 0 Then
                tmpVal = True
            End If
        End If
        dt.Dispose()
        Return tmpVal
    End Function
    ''' <summary>
    ''' FLUSH TABLES on myCon; the load handler runs it once before dumping.
    ''' </summary>
    Private Sub FlushServer()
        Dim sqlStr As String = vbCrLf & "FLUSH TABLES "
        Call My_EXECUTE(myCon, sqlStr, setR.DbDir)
    End Sub
    ''' <summary>
    ''' Copies a folder tree with xcopy: /s includes subfolders, /d copies only files newer than the
    ''' target copy, /f lists names and /y skips prompts. The call waits for xcopy, and a failure to
    ''' start cmd is only logged. The elapsed time comes back as "HHmmss", e.g. 1 h 2 min 3 s gives
    ''' "010203"; whole days are not included.
    ''' </summary>
    Private Sub DataCopyBackup(ByVal SourceDir As String, ByVal BackupDir As String, Optional ByRef elapsedTime As String = "")
        NotifyIcon.Text = "eClick 백업이 기존방식(파일복사)으로 진행중입니다."
        Dim di As DirectoryInfo = New DirectoryInfo(BackupDir)
        If di.Exists = False Then
            di.Create()
        End If
        Dim p As New Process
        Call ErrLog2("DataBackup Start", False)
        Dim diffTime As Date = Date.Now
        Try
            p.StartInfo.FileName = "CMD.exe"
            p.StartInfo.CreateNoWindow = False
            p.StartInfo.UseShellExecute = False
            p.StartInfo.WorkingDirectory = "c:\"
            p.StartInfo.Arguments = "/c xcopy  /s/d/f/y  " & """" & SourceDir & """" & "   " & """" & BackupDir & """" & " "
            p.Start()
            p.WaitForExit()
        Catch ex As Exception
            Call ErrLog2("백업에 오류가 있습니다." & vbLf & ex.Message, False)
        End Try
        Dim diffTime2 As TimeSpan = Date.Now - diffTime
        elapsedTime = diffTime2.Hours.ToString("D2") & diffTime2.Minutes.ToString("D2") & diffTime2.Seconds.ToString("D2")
        Call ErrLog2("DataBackup End", False)
    End Sub
End Class

' Starts a backup tool and supplies the shared helpers its forms use. main reads the first
' command-line argument and picks a form: the scheduled dump backup, one of three dialogs, a
' one-shot backup run, or the restore window when no argument is given. Settings go from
' SuClient.ini into the shared setR record through SettingRead_SuClient, and HospConnection then
' opens myCon. SettingRead_ServerSetup, ServerSetupRead, DoctorSaupSeek and MysettingsChangeChk
' all query through myCon, so they must run after it is open. The other helpers handle zip
' packing, INI access, logging, message boxes and FarPoint Spread grids.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.IO
Module modbackup
    ''' <summary>
    ''' Set to True only on the "A" command-line path, before the scheduled dump form runs.
    ''' </summary>
    Public SchedulerRun As Boolean
    Public BasePath As String
    ''' <summary>
    ''' Holds connection and site values that the other routines here read through the module-level
    ''' setR.
    ''' </summary>
    Public Structure SetupRecord
        Public DbDir As String
        Public Server As String
        Public Port As String
        Public BackupPath As String
        Public YoyangNo As String
        Public Sangho As String
    End Structure

    ''' <summary>
    ''' Filled in two steps: SettingRead_SuClient sets DbDir, Server, Port and BackupPath from the
    ''' INI file. SettingRead_ServerSetup then sets YoyangNo and Sangho from the database.
    ''' </summary>
    Public setR As SetupRecord

    ''' <summary>
    ''' Client database connection. HospConnection replaces it with a new opened instance, and every
    ''' query helper here uses it by default.
    ''' </summary>
    Public myCon As New MySqlConnection             '사용자 서버 
    Public svCon As New MySqlConnection             '서버
    Public wXmlStr As String = ""
    Public kXmlStr As String = ""
    ''' <summary>
    ''' Reading one setting forces the user settings to load, so a corrupt settings file shows up
    ''' here before any form opens. The exception handler's result decides whether main quits.
    ''' </summary>
    Private Function ErrorOfMySetting() As Boolean
        Try
            ' The value is discarded; only whether the read throws matters.
            Dim A As String = My.MySettings.Default.BackupCapture
        Catch ex As Exception
            ErrorOfMySetting = CsException.ErrorOfMySetting(ex)
            Exit Function
        End Try
        ErrorOfMySetting = False
    End Function
    <STAThread>
    Sub main()
        If ErrorOfMySetting() Then Exit Sub
        Dim args() As String
        ' Element 0 is the executable path, so the first real argument is args(1).
        args = Environment.GetCommandLineArgs()
        If args Is Nothing Then Exit Sub
        ' Any argument starting with "A" is a scheduler run. Its digits are passed on separately,
        ' so "A12" gives Num = "12" while Argmts keeps "A12".
        If UBound(args) >= 1 AndAlso Left(args(1), 1) = "A" Then
            Dim Num As String = System.Text.RegularExpressions.Regex.Replace(args(1), "\D", "")
            Dim aFrmBackupDump As New frmDumpBackup

            SchedulerRun = True
            aFrmBackupDump.Arguments = Num
            aFrmBackupDump.Argmts = args(1)
            ' Application.Run gives the scheduled form its own message loop, and the process ends
            ' when that form closes.
            Application.Run(aFrmBackupDump)
        ElseIf UBound(args) >= 1 AndAlso args(1) = "B" Then
            Dim aFrm As New frmBackupSetting
            aFrm.ShowDialog()
        ElseIf UBound(args) >= 1 AndAlso args(1) = "C" Then
            Dim aFrm As New frmBackup
            aFrm.ShowDialog()
        ElseIf UBound(args) >= 1 AndAlso args(1) = "D" Then
            Dim aFrm As New frmDumpBackupSetting
            aFrm.ShowDialog()
        ElseIf args.Length > 1 Then
            Dim aFrm As New frmBackup
            If args(1) = "1" Then
                aFrm.BackupRun(args(1))
                Application.Exit()
            End If
        Else
            ' With no argument at all, the restore window runs as the main form.
            Application.Run(New frmDumpRestore)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Moves the older single-backup settings (BackupPath1, BackupTime1, BackupTerm) into one
    ''' SettingList entry. It acts only when SettingList is still Nothing and all three older values
    ''' are non-empty. Afterwards it clears those values and saves, so it runs at most once. The
    ''' database branch needs myCon to be open.
    ''' </summary>
    Sub MysettingsChangeChk(ByVal Myset As My.MySettings, ByVal setR As evleDor.SetupRecord, ByRef Args As Integer)
        With Myset
            If .SettingList Is Nothing Then
                If .BackupPath1 <> "" AndAlso .BackupTerm <> "" AndAlso .BackupTime1 <> "" Then
                    Dim Strlist As String
                    Dim DBNm As String = ""
                    Dim Str_sel As String
                    Dim My_dt As DataTable
                    Dim vL As String
                    ' BackupMethod True means a database backup, where every user database is
                    ' recorded. Otherwise it is a file backup of BackupDataPath.
                    If .BackupMethod Then
                        ' System schemas are excluded, so only user databases end up in the list.
                        Str_sel = " SHOW DATABASES WHERE `Database` NOT IN ('information_schema', 'mysql', 'test', 'performance_schema');"        'DB LIST
                        My_dt = My_SELECT(myCon, Str_sel, setR.DbDir)
                        ' If the server has no user databases, the routine exits before writing
                        ' anything. The old settings stay as they are and the check repeats next
                        ' time.
                        If my_dt.Rows.Count <> 0 Then
                            For i As Integer = 0 To my_dt.Rows.Count - 1
                                If i = 0 Then
                                    DBNm = my_dt.Rows(i)("Database")
                                Else
                                    ' Builds a comma-joined list, e.g. rows "a" and "b" give
                                    ' "a,b".
                                    DBNm = DBNm & "," & my_dt.Rows(i)("Database")
                                End If
                            Next
                        Else
                            my_dt.Dispose()
                            my_dt = Nothing
                            Exit Sub
                        End If
                        my_dt.Dispose()
                        my_dt = Nothing
                        ' The entry is label|value pairs joined by "||". Code that parses
                        ' SettingList depends on these exact labels.
                        Strlist = "백업경로|" & .BackupPath1 &
                         "||백업시간|" & .BackupTime1 &
                         "||백업주기|" & .BackupTerm &
                         "||백업리스트|" & DBNm
                    Else
                        ' DirectoryInfo.Name gives the last folder of the path, which becomes the
                        ' backup name.
                        vL = New DirectoryInfo(.BackupDataPath).Name
                        Strlist = "백업경로|" & .BackupPath1 &
                         "||백업시간|" & .BackupTime1 &
                         "||백업주기|" & .BackupTerm &
                         "||파일데이터경로|" & .BackupDataPath &
                         "||백업이름|" & vL
                    End If
                    .SettingList = New System.Collections.Specialized.StringCollection
                    .SettingList.Add(Strlist)
                    .BackupPath1 = ""
                    .BackupTerm = ""
                    .BackupTime1 = ""
                    .Save()
                    ' Resets the caller's counter through ByRef, only when a migration actually
                    ' happened.
                    Args = 0
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' CreateShortcut 바로가기 생성
    ''' </summary>
    Friend Sub CreateShortcut(ByVal TargetDicrectory As String, ByVal TargetFileName As String,
                              ByVal shortCutFileName As String,
                              Optional ByVal Folder As Environment.SpecialFolder = Environment.SpecialFolder.CommonDesktopDirectory,
                              Optional ByVal Arguments As String = Nothing)
        Try
            ' If the target file does not exist, the routine returns without doing anything. Any
            ' COM error below is caught and ignored, so the caller never sees a failure.
            Dim targetFullpath As String = TargetDicrectory & "\" & TargetFileName
            If File.Exists(targetFullpath) = False Then
                Exit Sub
            End If
            Dim createFolder As String
            createFolder = Environment.GetFolderPath(Folder) ' DesktopDirectory
            Dim shell As Object
            ' The shortcut is built through the late-bound WScript.Shell COM object, and saving
            ' writes the .lnk file into the chosen special folder.
            shell = CreateObject("WScript.Shell")
            Dim sc As Object
            sc = shell.CreateShortcut(createFolder & "\" & shortCutFileName)
            sc.Description = ""
            sc.Hotkey = ""
            sc.TargetPath = targetFullpath
            sc.WorkingDirectory = TargetDicrectory
            sc.Arguments = Arguments
            sc.Save()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Walks the whole control tree recursively. Each FpSpread gets arrow cursors on cells and
    ''' column headers, and Ctrl+C is mapped to copy the selection as text. On success it returns a
    ''' single space; on error it returns the exception message.
    ''' </summary>
    Public Function SpreadSetCursor(ByVal MyForm As Control) As String
        Dim aCtrl As Control
        Try
            For Each aCtrl In MyForm.Controls
                If TypeOf (aCtrl) Is FpSpread Then
                    Dim Spread As FpSpread = aCtrl
                    Spread.SetCursor(CursorType.Normal, Cursors.Arrow)
                    Spread.SetCursor(CursorType.ColumnHeader, Cursors.Arrow)
                    Spread.GetInputMap(InputMapMode.WhenFocused).Put(New Keystroke(Keys.C, Keys.Control), SpreadActions.ClipboardCopyAsString)
                End If
                If aCtrl.HasChildren Then SpreadSetCursor(aCtrl)
            Next
        Catch ex As Exception
            Return ex.Message
        End Try
        Return Space(1)
    End Function
    ''' <summary>
    ''' Finds a row whose Col value matches seekCode, then scrolls to and activates it. If nothing
    ''' matches, the grid is left unchanged.
    ''' </summary>
    Public Sub SpreadSeek(ByVal Spread As FarPoint.Win.Spread.FpSpread, ByVal Col As Integer, ByVal seekCode As String, Optional ByVal NotSort As Boolean = False, Optional ByVal NotFocus As Boolean = False)
        Dim i As Integer
        Dim ColValue As String
        Dim sv As FarPoint.Win.Spread.SheetView
        Dim ch As Boolean
        Dim isMatch = Function(ByVal Value As String)
                          If System.Text.RegularExpressions.Regex.IsMatch(Value, seekCode, RegexOptions.IgnoreCase) = True Then Return True
                          Return False
                      End Function
        '원하는 데이터를 찾는다( Like 검색 ) => Value의 앞에서부터
        'seekCode:찾는 문자, NotSort:섹트 정렬않함 옵션, NotFocus:포커스 이동않함 옵션 
        sv = Spread.ActiveSheet
        ch = False
        If NotSort = True Then
            ' Without sorting, the search is a regex match that starts below the active row and
            ' wraps to the top. seekCode is therefore a pattern, and characters such as "." or "("
            ' act as regex syntax.
            For i = sv.ActiveRowIndex + 1 To sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                ColValue = sv.Cells(i, Col).Value & ""
                ch = isMatch(ColValue)
                If ch = True Then Exit For
            Next
            If ch = False Then
                For i = 0 To sv.ActiveRowIndex
                    ColValue = sv.Cells(i, Col).Value & ""
                    ch = isMatch(ColValue)
                    If ch = True Then Exit For
                Next
            End If
        Else
            ' In sort mode the column is sorted ascending, and the first row whose value starts
            ' with seekCode wins, ignoring case. For seekCode "ab", "Abc" matches because InStr
            ' returns 1, while "xab" is skipped because InStr returns 3.
            sv.SortRows(Col, True, False)
            For i = 0 To sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                ColValue = sv.Cells(i, Col).Value & ""
                If InStr(1, ColValue, seekCode, CompareMethod.Text) <> 1 Then Continue For
                ch = True
                Exit For
            Next
        End If
        sv = Nothing
        If ch = False Then Exit Sub
        With Spread
            If NotFocus = False Then .Focus()
            ' i still holds the matched row, because both loops leave through Exit For when a
            ' match is found.
            .ActiveSheet.SetActiveCell(i, Col)
            .SetViewportTopRow(0, i)
        End With
    End Sub
    Public Sub SetActiveCell_RClick(ByVal Spread As FpSpread, ByVal e As FarPoint.Win.Spread.CellClickEventArgs)
        ' On a right-click outside the column header, the active cell moves to the clicked cell.
        ' This happens only when there is no selection or a single one-row selection, so a
        ' multi-row or multi-range block survives the right-click that opens a menu.
        If e.Button = MouseButtons.Right And Not e.ColumnHeader Then
            With Spread.ActiveSheet
                If .GetSelections.Count > 1 Then Exit Sub
                If .SelectionCount = 0 OrElse .GetSelection(0).RowCount = 1 Then .SetActiveCell(e.Row, e.Column)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the sheet has more than one selection range, or one range spanning several
    ''' rows. A single-row selection returns False.
    ''' </summary>
    Public Function IsBlockedSpread(ByVal Spread As FpSpread, Optional ByVal nSheet As Integer = 0) As Boolean
        Dim objsheet As FarPoint.Win.Spread.SheetView = Spread.Sheets(nSheet)
        If objsheet.SelectionCount > 0 AndAlso (objsheet.SelectionCount > 1 Or objsheet.GetSelection(0).RowCount > 1) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Places MyControl over the header of column ColumnIndex, with the same width. It acts only
    ''' when aSheet is the active sheet and the column is visible; otherwise the control is not
    ''' moved.
    ''' </summary>
    Public Sub SprHeader_Ctrl(ByVal Spread As FarPoint.Win.Spread.FpSpread,
                             ByVal ColumnIndex As Integer, ByVal MyControl As Object,
                             Optional ByVal aSheet As Integer = 0, Optional ByVal headerRow As Integer = -1)
        Dim tLeft As Integer
        Dim ClientLeft As Integer
        Dim CLeft As Integer
        If Spread.ActiveSheetIndex <> aSheet OrElse MyControl Is Nothing Then Exit Sub

        Dim sv As FarPoint.Win.Spread.SheetView = Spread.Sheets(aSheet)
        Dim TopC As Integer = Spread.Top
        ' With the default headerRow of -1 the control sits at the spread's top edge. Otherwise
        ' the heights of the header rows above headerRow are added.
        If headerRow >= 0 And Spread.ActiveSheet.ColumnHeaderVisible = True Then
            For i1 As Integer = 0 To headerRow - 1
                TopC += (sv.ColumnHeader.Rows(i1).Height)
            Next
        End If

        For Each sv_column As FarPoint.Win.Spread.Column In sv.Columns
            If sv_column.Visible = False Then Continue For
            If sv_column.Index = ColumnIndex Then
                If Spread.ActiveSheet.RowHeaderVisible = True Then
                    For Each rh_column As FarPoint.Win.Spread.Column In sv.RowHeader.Columns
                        CLeft += rh_column.Width
                    Next
                Else
                    CLeft = 0
                End If
                If Spread.GetViewportLeftColumn(0) > 0 Then
                    For i1 As Integer = 0 To Spread.GetViewportLeftColumn(0) - 1
                        If sv.Columns(i1).Visible = True Then ClientLeft += sv.Columns(i1).Width
                    Next
                End If
                MyControl.Width = sv_column.Width
                ' X is the spread's left edge, plus the visible columns before the target (tLeft),
                ' plus the row header (CLeft), minus the columns scrolled out of view
                ' (ClientLeft). For example, a row header of 40, columns 0-2 of widths 60, 80 and
                ' 100, target column 2 and viewport starting at column 1 give Left + 140 + 40 - 60
                ' + 1 = Left + 121.
                MyControl.Location = New Point(Spread.Left + tLeft + CLeft - ClientLeft + 1, TopC)
                Exit Sub
            Else
                tLeft += sv_column.Width
            End If
        Next
        sv = Nothing
    End Sub
    Public Sub IniFile_Write(ByVal iniFile As String, ByVal section As String,
                  ByVal key As String, ByVal value As String)
        ' Writes through the Win32 profile API, which creates the section and key if they are
        ' missing.
        Call WritePrivateProfileString(section, key, value, iniFile)
    End Sub
    Public Function IniFile_Read(ByVal iniFile As String, ByVal iniSec As String, ByVal iniCode As String) As String
        Dim retval As New System.Text.StringBuilder(255)
        Dim bufstr As String = ""
        ' Reads through a 255-character buffer, so longer values come back cut short. A missing
        ' key gives the empty default.
        Dim rtn As Integer = GetPrivateProfileString(iniSec, iniCode, bufstr, retval, 255, iniFile)
        Return retval.ToString()
    End Function
    ''' <summary>
    ''' Optionally shows Message, then appends a line to StartupPath\Log\yyyy\yyyyMMdd\&lt;assembly
    ''' name&gt;.txt. The line holds the timestamp, the calling Class.Method and the message,
    ''' separated by tabs. All errors are swallowed, so logging never throws to the caller.
    ''' </summary>
    Public Sub ErrLog2(ByVal Message As String, Optional ByVal PopupMsg As Boolean = True)
        Dim st As New System.Diagnostics.StackTrace()
        ' Frame 1 is the method that called ErrLog2, which is what gets written to the log.
        Dim sf As System.Diagnostics.StackFrame = st.GetFrame(1)
        Dim LogDir As String = Application.StartupPath & "\Log\" & Date.Now.ToString("yyyy") & "\" & Date.Now.ToString("yyyyMMdd")
        Dim LogFile As String = st.GetFrame(0).GetMethod().ReflectedType.Assembly.GetName().Name & ".txt"
        Dim FnNM As String = sf.GetMethod().ReflectedType.Name & "." & sf.GetMethod().Name
        Dim sr As StreamWriter
        Try
            If PopupMsg Then
                Msg(Message, MessageBoxButtons.OK, 1)
            End If
            If System.IO.Directory.Exists(LogDir) = False Then
                System.IO.Directory.CreateDirectory(LogDir)
            End If
            sr = New StreamWriter(LogDir & "\" & LogFile, True)
            sr.WriteLine(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & FnNM & vbTab & Message)
            sr.Close()
        Catch ex As Exception
        End Try
    End Sub
    Public Function myConnection(ByRef Con As MySqlConnection,
                            Server As String, ByVal Port As String, ByVal UID As String, ByVal Pwd As String) As Boolean
        Dim dbinfo As String
        Try
            dbinfo = "SERVER=" & Server & ";"
            dbinfo = dbinfo & "PORT=" & Port & ";"
            dbinfo = dbinfo & "UID=" & UID & ";"
            dbinfo = dbinfo & "PWD=" & Pwd & ";"
            dbinfo = dbinfo & "ALLOW USER VARIABLES=TRUE;"
            Con = New MySqlConnection()
            Con.ConnectionString = dbinfo : Con.Open()
        Catch ex As Exception
            MsgBox("서버연결에 실패하였습니다.")
            Return False
        End Try
        Return True
    End Function
    Public Function HospConnection() As Boolean
        ' On failure two message boxes appear, the generic one from myConnection and then this
        ' one. myCon is also set to Nothing.
        If Not myConnection(myCon, setR.Server, setR.Port, My.MySettings.Default.HospUser, My.MySettings.Default.HospPassword) Then
            ConClose(myCon)
            MsgBox("병원 서버 데이터베이스 연결에 실패하였습니다.")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns "Y" or "N" rather than a Boolean, and the fixed database is CPM. Finally runs on
    ''' both paths, so svCon is assigned either way. Callers should test the result before using it.
    ''' </summary>
    Public Function ServerConnectMariaDB(ByRef svCon As MySqlConnection) As String '업데이트용 서버 DB 연결
        Dim Con_Server As New MySqlConnection
        Dim svinfo As String
        Try
            svinfo = "SERVER=" & My.MySettings.Default.UpdateServer & ";"
            svinfo = svinfo & "PORT=" & My.MySettings.Default.UpdateServerPort & ";"
            svinfo = svinfo & "UID=" & My.MySettings.Default.UpdateServerUser & ";"
            svinfo = svinfo & "PWD=" & My.MySettings.Default.UpdateServerPassword & ";"
            svinfo = svinfo & "DATABASE=CPM;"
            svinfo = svinfo & "ALLOW USER VARIABLES=TRUE;"
            Con_Server.ConnectionString = svinfo
            Con_Server.Open()
        Catch ex As Exception
            If Not Con_Server Is Nothing Then
                Con_Server.Dispose()
            End If
            Return "N"
        Finally
            svCon = Con_Server
            Con_Server = Nothing
        End Try
        Return "Y"
    End Function
    ''' <summary>
    ''' Runs a query and returns the filled table, with a 30-minute command timeout. If DBNm differs
    ''' from the connection's current database (ignoring case), it calls ChangeDatabase first. That
    ''' switch persists on the shared connection for later calls.
    ''' </summary>
    Public Function My_SELECT(ByVal tCon As MySqlConnection, ByVal SQuery As String, Optional ByVal DBNm As String = "") As DataTable
        Dim mDa As New MySqlDataAdapter         'MySqlDataAdapter
        Dim CmD As New MySqlCommand With {.CommandTimeout = 1800}
        Dim Dt As New DataTable         'DataTable
        CmD.Connection = tCon
        If UCase(tCon.Database) <> UCase(DBNm) Then tCon.ChangeDatabase(DBNm)
        CmD.CommandText = SQuery
        mDa.SelectCommand = CmD : mDa.Fill(Dt)
        Return Dt
    End Function
    ''' <summary>
    ''' Same database switching as My_SELECT, but runs a non-query with a five-minute timeout.
    ''' </summary>
    Public Sub My_EXECUTE(ByVal tCon As MySqlConnection, ByVal SQuery As String, Optional ByVal DBNm As String = "")
        Dim CmD As New MySqlCommand With {.CommandTimeout = 300, .Connection = tCon}
        If UCase(tCon.Database) <> UCase(DBNm) Then tCon.ChangeDatabase(DBNm)
        CmD.CommandText = SQuery
        CmD.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' The parameter is untyped and late-bound, so any object with State, Close and Dispose works.
    ''' The caller's variable is set to Nothing afterwards.
    ''' </summary>
    Friend Sub ConClose(ByRef Con)
        If Not Con Is Nothing Then
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
            Con.Dispose()
        End If
        Con = Nothing
    End Sub
    Public Function DllReflection(ByVal Dll_NM As String, ByVal Cls_NM As String) As Object
        Return DllReflection(Dll_NM, Cls_NM, Nothing)
    End Function
    ''' <summary>
    ''' Loads a DLL from the startup folder and creates the first exported type whose name matches
    ''' Cls_NM, ignoring case. Each string in Agu becomes one constructor argument, and Nothing
    ''' selects the parameterless constructor. It returns Nothing if the file or the class is not
    ''' found.
    ''' </summary>
    Public Function DllReflection(ByVal Dll_NM As String, ByVal Cls_NM As String, ByVal Agu() As String) As Object
        Dim strDLL As String = ""
        Dim i As Integer = 0
        strDLL = Application.StartupPath & "\" & Dll_NM
        If Not IO.File.Exists(strDLL) Then Return Nothing
        Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFile(strDLL)
        If asm Is Nothing Then Return Nothing
        Dim tt() As Type = asm.GetExportedTypes()
        Dim aClassType As Type = Nothing
        For i = 0 To UBound(tt)
            If String.Compare(tt(i).Name, Cls_NM, True) = 0 Then
                aClassType = tt(i)
                Exit For
            End If
        Next
        If aClassType Is Nothing Then Return Nothing
        Return Activator.CreateInstance(aClassType, Agu)
    End Function
    Public Sub SettingRead_SuClient()
        With setR
            ' Defaults apply when the INI is blank: DbDir becomes "cs2002" and Port "3106". A
            ' blank or "localhost" server is replaced by this machine's IPv4 address.
            .DbDir = clientSetupRead("0002", "04") : If Trim(.DbDir) = "" Then .DbDir = "cs2002"
            .Server = clientSetupRead("0002", "02") : If Trim(.Server) = "" Or .Server.ToUpper = "LOCALHOST" Then .Server = ComputerIPSeek()
            .Port = clientSetupRead("0002", "106") : If Trim(.Port) = "" Then .Port = "3106"
            .BackupPath = clientSetupRead("0002", "03")
        End With
    End Sub
    Public Sub SettingRead_ServerSetup()
        ' Takes the last character of the first active business code for today, e.g. "01" gives
        ' "1". That selects setup section "01" for YoyangNo, while Sangho always comes from
        ' section "01".
        Dim iSaup As String = Right(DoctorSaupSeek(Format(Date.Now, "yyyyMMdd")), 1)
        With setR
            .YoyangNo = ServerSetupRead("0" & iSaup, "001")
            .Sangho = ServerSetupRead("01", "005")
        End With
    End Sub
    Public Function clientSetupRead(ByVal iniSec As String, ByVal iniCode As String) As String
        Dim IniFile As String = Application.StartupPath & "\SuClient.ini"
        Dim retval As New System.Text.StringBuilder(255)
        Dim bufstr As String = ""
        Dim rtn As Integer = GetPrivateProfileString(iniSec, iniCode, bufstr, retval, 255, IniFile)
        Return retval.ToString
    End Function
    ''' <summary>
    ''' Returns the trimmed su_value for one section and key, or an empty string when no row
    ''' matches. Both inputs pass through SqlStr before they are placed in the query text.
    ''' </summary>
    Public Function ServerSetupRead(ByVal Saup As String, ByVal SuNo As String) As String
        Dim Str As String
        Dim My_DT As DataTable

        Str = " SELECT su_no, su_value FROM setup "
        Str = Str & " WHERE su_kwamok = '" & SqlStr(Saup) & "' "
        Str = Str & " AND su_no = '" & SqlStr(SuNo) & "' "
        My_DT = My_SELECT(myCon, Str, setR.DbDir)

        If my_dt.Rows.Count = 0 Then
            ServerSetupRead = ""
        Else
            ServerSetupRead = Trim(my_dt.Rows(0)("su_value") & "")
        End If

        my_dt.Dispose() : my_dt = Nothing
    End Function
    Public Function ComputerIPSeek() As String
        Try
            Dim host As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName)
            ' Drops IPv6 entries so the first address is IPv4. If there is none, indexing throws
            ' and the function returns Nothing.
            If Not IsNothing(host) Then host.AddressList = Array.FindAll(host.AddressList, Function(ByVal ipa As System.Net.IPAddress) _
                    ipa.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork)
            ComputerIPSeek = host.AddressList(0).ToString
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Selects the business codes of doctors active on Ymd. A doctor is active with no stop date
    ''' and a start on or before Ymd, or with a stop date on or after Ymd. Because yyyyMMdd strings
    ''' compare in date order, the string comparisons work. The lowest code is returned, or "01"
    ''' when none match.
    ''' </summary>
    Public Function DoctorSaupSeek(ByVal Ymd As String) As String
        Dim Str As String
        Dim MyDT As DataTable

        Str = " SELECT DISTINCT doctor_saup FROM doctor "
        Str = Str & " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & SqlStr(Ymd) & "' ) "
        Str = Str & " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & SqlStr(Ymd) & "' AND doctor_jungji >= '" & SqlStr(Ymd) & "' )) "
        Str = Str & " ORDER BY doctor_saup ASC "

        MyDT = My_SELECT(myCon, Str, setR.DbDir)
        If MyDT.Rows.Count = 0 Then
            DoctorSaupSeek = "01"
        Else
            DoctorSaupSeek = Trim(MyDT.Rows(0)("doctor_saup") & "")
        End If
        MyDT = Nothing
    End Function
    Sub ZipArchiveCompressFile(ByVal sourceFile As String, ByVal TblName As String, ByVal destinationFile As String)
        ' An existing archive is deleted first. If sourceFile is missing, the routine ends with no
        ' archive at all.
        If Dir(destinationFile) <> "" Then Kill(destinationFile)
        '압축 로직:
        '1. FileStream으로 대상zip 파일을 열어야 한다.
        '2. ZipArchive로 방금 연 파일을 create모드로 연다.
        '3. 압축하고자 하는 파일을 ZipArchive.CreateEntryFromFile로 추가한다.
        '4. 마지막으로 ZipArchive를 Dispose한다.

        If File.Exists(sourceFile) Then
            ' The archive is disposed inside the stream's Using, so the zip directory is written
            ' before the file closes.
            Using Filestr = New FileStream(destinationFile, FileMode.Create)
                Using ZipArc As System.IO.Compression.ZipArchive = New System.IO.Compression.ZipArchive(Filestr, System.IO.Compression.ZipArchiveMode.Create)
                    ' The single entry is named after the table, e.g. TblName "orders" gives
                    ' "orders.sql".
                    ZipArc.CreateEntryFromFile(sourceFile, TblName & ".sql", System.IO.Compression.CompressionLevel.Fastest)
                End Using
            End Using
        End If
    End Sub
    Sub ZipArchiveComressDBFile(ByVal sourceFile As String, ByVal DbName As String, ByVal destinationFile As String, ByVal ZipStr As String)
        ' Packs the whole directory sourceFile into destinationFile\DbName.ZipStr. For example,
        ' DbName "shop" and ZipStr "zip" give "...\shop.zip". Any old archive at that path is
        ' replaced.
        Dim archive As String = destinationFile & "\" & DbName & "." & ZipStr
        If Dir(archive) <> "" Then Kill(archive)
        System.IO.Compression.ZipFile.CreateFromDirectory(sourceFile, archive)
    End Sub
    Dim t As Integer
    Public Sub DoEvents(ByVal EndLoopCount As Integer)
        ' Pending user input pumps messages at once; otherwise they are pumped every EndLoopCount
        ' calls. The counter t is shared by all callers, so a smaller count pumps once t reaches it.
        If GetInputState() Then
            Application.DoEvents()
            Exit Sub
        End If
        t = t + 1
        If t >= EndLoopCount Then
            Application.DoEvents()
            t = 0
        End If
    End Sub
    ''' <summary>
    ''' Escapes text for MySQL string literals: ' becomes \', \ becomes \\, and NUL characters are
    ''' dropped. So "O'Re\x" becomes "O\'Re\\x". A StrSize above zero limits the result to the first
    ''' StrSize characters.
    ''' </summary>
    Public Function SqlStr(ByVal Myung As String, Optional ByVal StrSize As Integer = 0) As String            '입력문자
        Dim i As Integer
        Dim aa() As String
        Dim ss As String
        If StrSize = 0 Then StrSize = Len(Myung)
        ReDim Preserve aa(StrSize)
        ss = ""
        For i = 1 To StrSize
            aa(i) = Mid(Myung, i, 1)
            If Asc(aa(i)) = 0 Then
                aa(i) = ""
            ElseIf aa(i) = "'" Then
                aa(i) = "\'"
            ElseIf aa(i) = "\" Then
                aa(i) = "\\"
            End If
            ss = ss & aa(i)
        Next
        SqlStr = ss
    End Function
    Public Function Msg(ByVal Text As String, Optional ByVal MsgBtn As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal Default_Selected_BtnIndex As Integer = 1, Optional ByVal MsgCaption As String = "") As DialogResult
        ' Sets the calling thread's culture to Korean on every call, and the change stays after
        ' the box closes.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("ko-KR")
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ko-KR")
        Dim Dft_Btn As MessageBoxDefaultButton
        Dim Msg_Icon As MessageBoxIcon
        If IsDBNull(Text) = True Then Text = ""

        ' Question-style button sets get a question icon, a plain OK gets the information icon,
        ' and anything else gets none.
        Select Case MsgBtn
            Case MessageBoxButtons.YesNo
                Msg_Icon = MessageBoxIcon.Question
            Case MessageBoxButtons.OKCancel
                Msg_Icon = MessageBoxIcon.Question
            Case MessageBoxButtons.YesNoCancel
                Msg_Icon = MessageBoxIcon.Question
            Case MessageBoxButtons.OK
                Msg_Icon = MessageBoxIcon.Asterisk
            Case Else
                Msg_Icon = MessageBoxIcon.None
        End Select
        ' Default_Selected_BtnIndex is 1-based: 2 and 3 select those buttons, and any other value
        ' selects the first.
        Select Case Default_Selected_BtnIndex
            Case 2
                Dft_Btn = MessageBoxDefaultButton.Button2
            Case 3
                Dft_Btn = MessageBoxDefaultButton.Button3
            Case Else
                Dft_Btn = MessageBoxDefaultButton.Button1
        End Select
        If MsgCaption = "" Then
            MsgCaption = "가 나 다 시 스 템 (주)"
        End If

        Msg = MessageBox.Show(Text, MsgCaption, MsgBtn, Msg_Icon, Dft_Btn)

    End Function
    ''' <summary>
    ''' Swaps the active row with its neighbour by inserting a blank row, copying the moving row
    ''' into it and removing the original. Moving up with r = 3 inserts at 2, which pushes the row
    ''' to 4, copies row 4 to 2 and removes 4. Nothing happens at the top or bottom edge.
    ''' </summary>
    Public Sub SpreadRow_UPandDown(ByVal Sv As SheetView, ByVal UP As Boolean)
        With Sv
            If .RowCount = 0 Then Exit Sub
            Dim r As Integer = .ActiveRowIndex
            If UP = True Then
                If r <> 0 Then
                    Dim Temp As Integer
                    Temp = r - 1
                    .AddRows(Temp, 1) : .CopyRange(r + 1, 0, Temp, 0, 1, .ColumnCount, False)
                    .RemoveRows(r + 1, 1) : .SetActiveCell(Temp, .ActiveColumnIndex)
                End If
            Else
                If r <> Sv.RowCount - 1 Then
                    Dim Temp As Integer
                    Temp = r
                    ' Moving down with r = 3 inserts at 3, so the old next row sits at 5. It is
                    ' copied up to 3 and row 5 is removed. The active row is now at 4, and the
                    ' active cell follows it there.
                    .AddRows(Temp, 1) : .CopyRange(r + 2, 0, Temp, 0, 1, .ColumnCount, False)
                    .RemoveRows(r + 2, 1) : .SetActiveCell(Temp + 1, .ActiveColumnIndex)
                End If
            End If
        End With
    End Sub
End Module

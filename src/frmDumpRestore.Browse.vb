' Browses saved backups and restores from them. On load, the settings lines are parsed into
' BackupSet, and one path button is shown per entry. For a chosen entry, the day folders under its
' backup path become day buttons. Clicking a day lists the database folders under its Dump
' subfolder and empties the table and restore grids. FormLoadChk stays False until setup succeeds,
' which keeps the click handlers idle. DumpBokwonExecute is separate from the form state: it
' extracts a zip into the temp folder and pipes the dump into the mysql client.
Imports FarPoint.Win.Spread.Model
Imports System.IO
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.AdvTree
Imports System.Text.RegularExpressions
Imports FarPoint.Win.Spread
Imports System.Runtime.Serialization.Formatters.Binary
Imports DevComponents.DotNetBar.Layout
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Media
Imports System.Data.Common
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.CompilerServices
Imports FarPoint.Win.Spread.CellType
Imports System.Security.Permissions
Imports System.Runtime.Remoting.Messaging
Imports Microsoft.Win32.TaskScheduler
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread.SheetView
Imports System.Net.Mail
Imports DevComponents.DotNetBar
Imports System.Management
Imports System.IO.Compression
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.WindowsAPICodePack
Imports GrapeCity.Spreadsheet.Data
Partial Public Class frmDumpRestore
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Sub frmDumpRestore_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Cleared first so that a failed database connection below leaves the form with every
        ' guarded handler doing nothing.
        FormLoadChk = False
        SettingRead_SuClient()


        If HospConnection() = False Then
            Exit Sub
        End If
        BackupSettingRead()
        ButtonVisible()

        FormLoadChk = True
        SpreadSetCursor(Me)

        ControlsLocation()
        ' The handlers below re-run ControlsLocation whenever one of the three grids is resized,
        ' not only once at load.
        ThreadCnt = 4
        ThreadProgressBarAdd()


        AddHandler SprDBList.Resize, Sub()
                                         ControlsLocation()
                                     End Sub
        AddHandler SprTableList.Resize, Sub()
                                            ControlsLocation()
                                        End Sub
        AddHandler SprBokwonList.Resize, Sub()
                                             ControlsLocation()
                                         End Sub
    End Sub


    ''' <summary>
    ''' Each setting line holds fields split by "||", and each field is a "key|value" pair. Only
    ''' 백업경로 and 백업주기 are read, into the BackupSet slot with the same index as the line.
    ''' </summary>
    Private Sub BackupSettingRead()
        With Myset
            If .SettingList Is Nothing = False Then
                For i = 0 To .SettingList.Count - 1
                    Dim ReadStr = .SettingList(i)
                    Dim SplitStr = Split(ReadStr, "||")

                    Dim chk1 = ReadStr.Contains("파일데이터경로")
                    Dim chk2 = ReadStr.Contains("백업이름")
                    Dim chk3 = ReadStr.Contains("백업리스트")

                    If Not (chk1 = True And chk2 = True And chk3 = False) Then
                        ReDim Preserve BackupSet(i)

                        For Each Strs As String In SplitStr
                            Dim ssplit = Split(Strs, "|")
                            If ssplit Is Nothing = False Then
                                ' Fields with no "|" or with more than one "|" are ignored.
                                If ssplit.Length = 2 Then
                                    Select Case ssplit(0)
                                        Case "백업경로"
                                            BackupSet(i).BackupPath = ssplit(1)
                                        Case "백업주기"
                                            BackupSet(i).BackupTerm = ssplit(1)
                                    End Select
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        End With
    End Sub
    Private Sub ButtonVisible()
        If BackupSet Is Nothing = False Then
            ' Buttons are revealed in order, one per BackupSet slot, so the button count tracks
            ' the highest kept setting index plus one.
            Dim RadiobuttonAry() As RadioButton = {OptDataPath1, OptDataPath2, OptDataPath3, OptDataPath4, OptDataPath5, OptDataPath6, OptDataPath7, OptDataPath8, OptDataPath9, OptDataPath10}
            For i = 0 To BackupSet.Length - 1
                RadiobuttonAry(i).Visible = True
            Next
        End If

    End Sub

    Private Sub ControlsLocation()
        SprHeader_Ctrl(SprDBList, 1, txtDBList, 0, -1)
        SprHeader_Ctrl(SprTableList, 2, txtTblList, 0, -1)
        SprHeader_Ctrl(SprBokwonList, 0, txtBokwonListDB, 0, -1)
        SprHeader_Ctrl(SprBokwonList, 1, TxtBokwonListTbl, 0, -1)
    End Sub


    ''' <summary>
    ''' Gubun is a 1-based number in text, so "3" picks BackupSet(2). The day buttons are hidden
    ''' before any check, so every early exit leaves none showing.
    ''' </summary>
    Private Sub BackupDayRead(ByVal Gubun As String)

        BackupDayReadClear()
        If BackupSet Is Nothing = False Then

            With Myset
                Dim Gnum As Integer = Val(Gubun) - 1
                Dim dir = BackupSet(Gnum).BackupPath

                ' An empty path exits without a message.
                If dir = "" Then
                    Exit Sub
                End If
                Dim Term = BackupSet(Gnum).BackupTerm

                ' The message only warns. Loading carries on with the empty term, which lists no days.
                If Term = "" Then Msg("백업주기가 지정되었는지 백업설정을 확인해주세요.", MessageBoxButtons.OK, 1, "")

                Dim di As New DirectoryInfo(dir)
                If di.Exists = False Then
                    Msg("해당경로로 백업폴더가 없습니다. 백업이 진행되었는지 확인하거나, 백업설정을 확인해주세요.", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If
                OptBackupdayCheck(dir, Val(Term))
            End With
        End If

    End Sub


    ''' <summary>
    ''' The default label is the folder's last write time, such as "03월15일". If the folder holds
    ''' TimeTextFile.txt, the whole text of that file replaces it as the label.
    ''' </summary>
    Private Function FolderDate(ByVal Path As String) As String


        FolderDate = IO.File.GetLastWriteTime(Path).ToString("MM월dd일")
        Dim TimeFile = Path & "\TimeTextFile.txt"
        Dim ck = New IO.FileInfo(TimeFile)
        If ck.Exists = True Then
            Dim f As IO.StreamReader = IO.File.OpenText(TimeFile)
            FolderDate = f.ReadToEnd
            f.Close()
        End If
    End Function
    Private Sub OptBackupdayCheck(ByVal Path As String, ByVal Gubun As Integer)
        Dim OptDate() As RadioButton = {OptBackupDay1, OptBackupDay2, OptBackupDay3, OptBackupDay4, OptBackupDay5, OptBackupDay6, OptBackupDay7, OptBackupDay8, OptBackupDay9, OptBackupDay10}
        Dim OptWeekDate() As String = {"월요일", "화요일", "수요일", "목요일", "금요일", "토요일", "일요일"}

        ' Only terms 5, 7 and 10 list anything. Terms 5 and 10 look for folders named "1일" up to
        ' "5일" or "10일". Term 7 looks for the seven weekday folders. Any other term leaves every
        ' day button hidden.
        Select Case Gubun
            Case = 5, 10
                For i = 0 To Gubun - 1
                    Dim jj As Integer = i + 1


                    Dim di As New DirectoryInfo(Path & "\" & jj & "일")
                    ' A missing folder leaves its button hidden, so the shown buttons can have
                    ' gaps. For example, with term 5 and only "2일" present, OptBackupDay2 alone
                    ' shows, as "2일차(…)".
                    If di.Exists = True Then
                        Dim RtnDate = "(" & FolderDate(di.FullName) & ")"
                        OptDate(i).Text = jj & "일차" & RtnDate
                        OptDate(i).Visible = True
                        ' The Tag holds the folder path that the day click handler reads.
                        OptDate(i).Tag = Path & "\" & jj & "일"
                    End If
                Next
            Case = 7

                For i = 0 To Gubun - 1


                    Dim di As New DirectoryInfo(Path & "\" & OptWeekDate(i))
                    If di.Exists = True Then
                        Dim RtnDate = "(" & FolderDate(di.FullName) & ")"
                        OptDate(i).Text = OptWeekDate(i) & RtnDate
                        OptDate(i).Visible = True
                        OptDate(i).Tag = Path & "\" & OptWeekDate(i)
                    End If
                Next
        End Select

    End Sub
    ''' <summary>
    ''' Tags are not reset here. Only Text, Visible and Checked are.
    ''' </summary>
    Private Sub BackupDayReadClear()
        Dim OptDate() As RadioButton = {OptBackupDay1, OptBackupDay2, OptBackupDay3, OptBackupDay4, OptBackupDay5, OptBackupDay6, OptBackupDay7, OptBackupDay8, OptBackupDay9, OptBackupDay10}
        For i = 0 To OptDate.Length - 1
            OptDate(i).Text = ""
            OptDate(i).Visible = False
            OptDate(i).Checked = False
        Next

    End Sub

    Private Sub DBListClear()
        SprDBList.Sheets(0).RowCount = 0
    End Sub
    Private Sub TblListClear()
        SprTableList.Sheets(0).RowCount = 0
    End Sub

    Private Sub BokwonListClear()
        SprBokwonList.Sheets(0).RowCount = 0
        ' _fileChecker is cleared together with the restore grid.
        _fileChecker.Clear()
    End Sub
    Private Sub OptBackupDay1_Click(sender As Object, e As EventArgs) Handles OptBackupDay10.Click, OptBackupDay9.Click, OptBackupDay8.Click, OptBackupDay7.Click, OptBackupDay6.Click, OptBackupDay5.Click, OptBackupDay4.Click, OptBackupDay3.Click, OptBackupDay2.Click, OptBackupDay1.Click
        ' The table and restore lists are cleared after the DB list is rebuilt. This drops any
        ' selection made under the previously chosen day.
        If FormLoadChk = False Then Exit Sub
        DBListClear()
        If sender.tag <> "" Then
            Dim ReadDir As String = sender.tag
            GetDirectory(ReadDir & "\Dump")
        End If
        TblListClear()
        BokwonListClear()
    End Sub

    ''' <summary>
    ''' The search is recursive, so nested folders are listed by name too. RowCount starts at the
    ''' total folder count and drops by one for each excluded name, while chk tracks the next row to
    ''' fill. For example, five folders including one "chart" give four rows, filled as 0 to 3.
    ''' </summary>
    Private Sub GetDirectory(ByVal path As String)
        Dim di As New DirectoryInfo(path)
        If di.Exists = True Then
            Dim dir() As DirectoryInfo = di.GetDirectories("*", SearchOption.AllDirectories)
            Dim chk = 0
            With SprDBList.Sheets(0)
                .ClearRange(0, 0, .RowCount, .ColumnCount, True)
                .RowCount = dir.Length
                For Each di In dir
                    If di.Name = "chart" Or di.Name = "capture" Or di.Name = "Dump" Or di.Name = "Copy" Then
                        .RowCount -= 1
                        Continue For
                    End If

                    .Cells(chk, .Columns("DB명칭").Index).Value = di.Name
                    .Cells(chk, .Columns("경로").Index).Value = di.FullName

                    chk += 1
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' CompressGubun "", "1" or "2" reads temp\&lt;TblName&gt;.sql. "3" reads the database's own
    ''' dump, with "_backup" removed from the name, so "hosp_backup" becomes temp\hosp.sql. Any
    ''' other value leaves DumpFile empty, and opening it fails. The result is True only when mysql
    ''' exits with code 0, and every failure puts its message in ErrorMsg.
    ''' </summary>
    Public Shared Function DumpBokwonExecute(ByVal BackupFile As String, ByVal DBName As String, ByVal TblName As String, ByVal CompressGubun As String, Optional ByRef ErrorMsg As String = "") As Boolean
        Dim pro As New Process
        Dim chkPort = setR.Port
        Dim tmpPath = Application.StartupPath & "\temp"
        DumpBokwonExecute = True
        Dim DumpFile As String
        DumpFile = ""
        Select Case CompressGubun
            Case "", "1", "2"
                DumpFile = Application.StartupPath & "\temp\" & TblName & ".sql"
            Case "3"
                DumpFile = Application.StartupPath & "\temp\" & Replace(DBName, "_backup", "") & ".sql"
        End Select

        Try
            Dim diTemp As New DirectoryInfo(Application.StartupPath & "\temp")
            If diTemp.Exists = False Then diTemp.Create()

            Using archive As ZipArchive = ZipFile.OpenRead(BackupFile)
                For Each entry As ZipArchiveEntry In archive.Entries
                    ' Modes "", "1" and "3" extract every entry, overwriting files of the same
                    ' name. Mode "2" extracts only the table's entry. Only DumpFile is deleted
                    ' afterwards, and only on success, so the other extracted files stay in temp.
                    Select Case CompressGubun
                        Case "", "1", "3"
                            entry.ExtractToFile(tmpPath & "\" & entry.Name, True)
                        Case "2"
                            If entry.Name = TblName & ".sql" Then
                                entry.ExtractToFile(tmpPath & "\" & entry.Name, True)
                            End If
                    End Select
                Next
            End Using
            With pro.StartInfo
                .FileName = "mysql"
                .WorkingDirectory = Application.StartupPath
                ' DBName is quoted because it goes onto a command line; the password is not, the
                ' client reads it from MYSQL_PWD. --binary-mode=1 lets the client read dump content
                ' holding NUL bytes and raw binary.
                .Arguments = QuoteArgument("-u" & My.MySettings.Default.HospUser) & " -P" & chkPort & " " & QuoteArgument(DBName) & " --binary-mode=1"
                .EnvironmentVariables("MYSQL_PWD") = My.MySettings.Default.HospDumpPassword
                .Verb = "runas"
                .CreateNoWindow = True
                .UseShellExecute = False
                .RedirectStandardInput = True
                .RedirectStandardError = True
            End With
            ' The dump is opened before the client starts, so a dump that cannot be opened leaves
            ' no client waiting on its input. It is copied as raw bytes to the client's stdin, so
            ' no text writer re-encodes it.
            Dim errorOutput As Threading.Tasks.Task(Of String)
            Using input As New FileStream(DumpFile, FileMode.Open, FileAccess.Read)
                pro.Start()
                ' Standard error is drained in the background while input is written. If the
                ' client filled its error pipe while this side was still writing, both processes
                ' would block.
                errorOutput = pro.StandardError.ReadToEndAsync()
                input.CopyTo(pro.StandardInput.BaseStream)
            End Using
            ' Closing stdin gives the client end of input. Without it, the client would keep
            ' waiting and WaitForExit would never return.
            pro.StandardInput.Close()
            pro.WaitForExit()
            ' A client that fails, on a refused login or SQL it cannot run, is an error with its output.
            If pro.ExitCode <> 0 Then Throw New IOException("mysql " & pro.ExitCode & ": " & errorOutput.Result.Trim())
            IO.File.Delete(DumpFile)

        Catch ex As Exception
            ErrorMsg = ex.Message
            pro.Dispose()
            Return False
        End Try

        pro.Dispose()
        pro = Nothing
    End Function

    ''' <summary>
    ''' Wraps a value in double quotes for a Windows command line. A run of backslashes stays
    ''' literal unless it comes before a quote or the closing quote, where it is doubled. An
    ''' embedded quote gets one more backslash. For example, a\"b becomes "a\\\"b", and C:\dir\
    ''' becomes "C:\dir\\".
    ''' </summary>
    Private Shared Function QuoteArgument(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder("""")
        Dim backslashes As Integer = 0
        For Each c As Char In value
            If c = "\"c Then
                backslashes += 1
            ElseIf c = """"c Then
                ' Doubling the pending backslashes keeps them literal, and the extra backslash
                ' escapes the quote itself.
                sb.Append("\"c, backslashes * 2 + 1)
                sb.Append(c)
                backslashes = 0
            Else
                sb.Append("\"c, backslashes)
                sb.Append(c)
                backslashes = 0
            End If
        Next
        ' Trailing backslashes are doubled so that the closing quote is not read as escaped.
        sb.Append("\"c, backslashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub cmdLog_Click(sender As Object, e As EventArgs) Handles cmdLog.Click
        ' LogGubunChk runs before the panels switch, so the newly shown panel reflects the current
        ' ChkGubun state.
        If FormLoadChk = False Then Exit Sub
        LogGubunChk()
        If PnlLog.Visible = False Then
            PnlLog.Visible = True
            PnlLoglist.Visible = False
        Else
            PnlLog.Visible = False
            PnlLoglist.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Unlike cmdLog, this handler is not gated by FormLoadChk.
    ''' </summary>
    Private Sub ChkGubun_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGubun.CheckedChanged
        LogGubunChk()
    End Sub


End Class

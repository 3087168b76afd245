''' <summary>
''' Edits backup settings in a grid backed by suclient.ini in the startup folder, and runs backups
''' through xcopy. On load, each grid row is filled from a numbered key of one INI section, and
''' saving writes the rows back under the same keys. BackupRun reads those keys directly, builds a
''' weekday subfolder under the chosen path, and starts one data copy plus optional capture and
''' chart copies.
''' </summary>
Public Class frmBackup

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        Dim S As String


        With sprSetup.Sheets(0)
            For K As Integer = 0 To .RowCount - 1
                ' Rows 3 and 5 are stored as their displayed text and the other rows as cell
                ' values. The key is the row index plus one, padded to two digits, so row 0 writes
                ' "01" and row 9 writes "10".
                If K = 3 Or K = 5 Then
                    S = .Cells(K, 1).Text
                Else
                    S = .Cells(K, 1).Value
                End If
                IniFile_Write(Application.StartupPath & "\suclient.ini", "백업설정", Format(K + 1, "00"), S)
            Next
        End With


    End Sub
    Private Sub BackupSetupLoad()

        Dim WSetText As String = ""

        With sprSetup.Sheets(0)
            For K As Integer = 0 To .RowCount - 1
                ' Uses the same row-to-key mapping as the save, so each row shows the value last
                ' written for it.
                WSetText = IniFile_Read(Application.StartupPath & "\suclient.ini", "백업설정", Format(K + 1, "00"))
                .Cells(K, 1).Value = WSetText
            Next

        End With


    End Sub


    Private Sub frmBackup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form ends the whole application, not just this window.
        Application.Exit()
    End Sub

    Private Sub frmBackup_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Row 10 maps to key "11". Hiding it does not take it out of RowCount, so it is still
        ' loaded and saved like the other rows.
        sprSetup.Sheets(0).Rows(10).Visible = False

        BackupSetupLoad()

    End Sub

    Public Sub BackupRun(BackPathGubun As String)

        Dim BackDrv As String = Trim(IniFile_Read(Application.StartupPath & "\suclient.ini", "백업설정", "01"))
        ' A Gubun of "1" picks the path under key "03", and any other value picks key "05". The
        ' backup button passes "1".
        Dim BackPath As String = IIf(BackPathGubun = "1", Trim(IniFile_Read(Application.StartupPath & "\suclient.ini", "백업설정", "03")), Trim(IniFile_Read(Application.StartupPath & "\suclient.ini", "백업설정", "05")))

        Dim CapCopy As String = Trim(IniFile_Read(Application.StartupPath & "\suclient.ini", "백업설정", "07"))
        Dim CapDrv As String = Trim(IniFile_Read(Application.StartupPath & "\suclient.ini", "백업설정", "08"))
        Dim ChartCopy As String = Trim(IniFile_Read(Application.StartupPath & "\suclient.ini", "백업설정", "09"))
        Dim ChartDrv As String = Trim(IniFile_Read(Application.StartupPath & "\suclient.ini", "백업설정", "10"))

        Dim DayNum As Integer
        Dim DayChar As String = ""

        ' No folder can be made from an unsaved backup path.
        If BackPath = "" Then
            Msg("지정되지 않은 설정값이 있습니다. 확인해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        If System.IO.Directory.Exists(BackPath) = False Then
            System.IO.Directory.CreateDirectory(BackPath)
        End If

        ' Weekday counts from Sunday as 1, so a Wednesday run gives 4 and copies into a "Wed"
        ' subfolder. The same folder is reused a week later.
        DayNum = Weekday(Date.Now)

        Select Case DayNum
            Case 1
                DayChar = "Sun"
            Case 2
                DayChar = "Mon"
            Case 3
                DayChar = "Tue"
            Case 4
                DayChar = "Wed"
            Case 5
                DayChar = "Thu"
            Case 6
                DayChar = "Fri"
            Case 7
                DayChar = "Sat"
        End Select

        BackPath = BackPath & "\" & DayChar
        If System.IO.Directory.Exists(BackPath) = False Then
            System.IO.Directory.CreateDirectory(BackPath)
        End If

        DataBackup("", BackDrv, BackPath) '###데이터 백업


        ' Only a setting starting with Y or y turns this copy on, and an empty setting leaves it
        ' off.
        If Strings.Left(CapCopy.ToUpper, 1) = "Y" Then
            If System.IO.Directory.Exists(BackPath & "\capture") = False Then  '###캡쳐
                System.IO.Directory.CreateDirectory(BackPath & "\capture")
            End If
            DataBackup("캡쳐자료", CapDrv, BackPath & "\capture")
        End If

        If Strings.Left(ChartCopy.ToUpper, 1) = "Y" Then
            If System.IO.Directory.Exists(BackPath & "\chart") = False Then    '####차트
                System.IO.Directory.CreateDirectory(BackPath & "\chart")
            End If
            DataBackup("차트자료", ChartDrv, BackPath & "\chart")
        End If


    End Sub

    Private Sub DataBackup(ByVal Gubun As String, ByVal SourceDir As String, ByVal BackupDir As String)

        Dim pProcess As System.Diagnostics.Process = New System.Diagnostics.Process()

        ErrLog2("DataBackup Start", False)

        Try

            pProcess.StartInfo.FileName = "xcopy.exe"
            pProcess.StartInfo.CreateNoWindow = False
            pProcess.StartInfo.WorkingDirectory = "c:\"
            ' Quotes are stripped from both paths before each is wrapped in quotes. /s copies
            ' subfolders, and /d copies only files newer than the ones already in the reused
            ' weekday folder. /y overwrites without asking, and /f lists full names.
            pProcess.StartInfo.Arguments = "/s/d/f/y  """ & Replace(SourceDir, """", "") & """   """ & Replace(BackupDir, """", "") & """ "
            ' Start does not wait for xcopy to finish. The data, capture and chart copies may
            ' therefore overlap, and BackupRun returns before they are done.
            pProcess.Start()

        Catch ex As Exception
            ErrLog2("백업에 오류가 있습니다 Catch", False)
        End Try
        ' xcopy runs on; only this program's handle to it is released.
        pProcess.Dispose()

        ErrLog2("DataBackup End", False)

    End Sub


    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click

        BackupRun("1")

    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub sprSetup_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSetup.CellClick

    End Sub
End Class

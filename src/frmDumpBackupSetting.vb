' Gives a settings screen for scheduled backups: it loads the stored backup options into the
' controls and writes them back when the user saves. Saving first checks that a .NET Framework of
' 4.5 or later is installed and that the required fields are filled, then persists the settings.
' It then creates or removes up to two daily Windows Task Scheduler tasks and records a marker row
' in the baselist table. The Myset instance is the shared state: BackupSettingsRead fills the
' controls from it, BackupSettingsSave fills it from the controls, and the save handler and the
' backup button read it afterwards.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports System.Environment
Imports Microsoft.Win32
Imports Microsoft.Win32.TaskScheduler
Imports System.Management

Public Class frmDumpBackupSetting
    ''' <summary>
    ''' Form-level settings object; every read, save and check on this form goes through this one
    ''' instance, so values saved here are what CmdBackup_Click sees.
    ''' </summary>
    Dim Myset As New My.MySettings
    Private Sub frmDumpBackupSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SpreadSetCursor(Me)
        Call SettingRead_SuClient()
        Call BackupSettingsRead()
        Call HospConnection()
    End Sub
    Private Sub BackupSettingsRead()
        With Myset
            ' The two option buttons are set as a pair so exactly one backup method shows as
            ' chosen.
            If .BackupMethod = True Then
                optDefault.Checked = True
                optFileCopy.Checked = False
            Else
                optDefault.Checked = False
                optFileCopy.Checked = True
            End If
            ' An empty first path falls back to setR.BackupPath, so a first-time setup still shows
            ' a path.
            If .BackupPath1 = "" Then
                TxtPath1.Text = setR.BackupPath
            Else
                TxtPath1.Text = .BackupPath1
            End If

            TxtPath2.Text = .BackupPath2
            ' An empty stored time clears the picker; otherwise the saved "HH:mm" string is put
            ' back through the control's Text.
            If .BackupTime1 = "" Then
                DtiPath1.Value = Nothing

            Else
                DtiPath1.Text = .BackupTime1
            End If

            If .BackupTime2 = "" Then
                DtiPath2.Value = Nothing
            Else
                DtiPath2.Text = .BackupTime2
            End If

            ' Retention days map to combo positions 5→0, 7→1, 10→2; any other stored value leaves
            ' the selection unchanged.
            Select Case .BackupTerm
                Case 5
                    CmbCycle.SelectedIndex = 0
                Case 7
                    CmbCycle.SelectedIndex = 1
                Case 10
                    CmbCycle.SelectedIndex = 2
            End Select

            ' Items 0 and 1 must begin with "Y" and "N", because BackupSettingsSave reads the
            ' first character of the combo text back; a stored value that is neither clears both
            ' the selection and the path.
            If .BackupCapture = "Y" Then
                CmbCapture.SelectedIndex = 0
                TxtCapturepath.Text = .BackupCapturePath
            ElseIf .BackupCapture = "N" Then
                CmbCapture.SelectedIndex = 1
                TxtCapturepath.Text = .BackupCapturePath
            Else
                CmbCapture.SelectedIndex = -1
                TxtCapturepath.Text = ""
            End If

            If .BackupChart = "Y" Then
                CmbChart.SelectedIndex = 0
                TxtChartpath.Text = .BackupChartPath
            ElseIf .BackupChart = "N" Then
                CmbChart.SelectedIndex = 1
                TxtChartpath.Text = .BackupChartPath
            Else
                CmbChart.SelectedIndex = -1
                TxtChartpath.Text = ""
            End If

            ' An empty stored data path leaves whatever the textbox already holds.
            If .BackupDataPath <> "" Then
                TxtFilecopy.Text = .BackupDataPath
            End If
        End With
        ' Syncs the visibility of the file-copy controls with the option just restored.
        Call OptFileCopyCheck()
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        ' Checked before anything is saved, so nothing is written on an old framework.
        If FrameworkCheck() = False Then
            Call Msg(".NET Framework 버전이 낮아 신규백업방식이 호환되지 않습니다. .NET Framework 버전을 4.5 버전 이상으로 업데이트 해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        If TxtPath1.Text = "" Or CmbCycle.SelectedIndex = -1 Then
            Call Msg("지정되지 않은 설정값이 있습니다. 확인해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        If optFileCopy.Checked = True Then
            If Trim(TxtFilecopy.Text) = "" Then
                Call Msg("기존백업 설정 시 '파일데이터경로'에 eClick데이터경로로 지정해야 합니다. 확인해주세요. ", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
        End If
        ' An empty stored first path means no backup task has been registered yet, so the prompt
        ' differs from the re-save case, where the task's security option is overwritten.
        If Myset.BackupPath1 = "" Then
            If Msg("백업설정 저장 시 작업스케줄러에 보안옵션을 '사용자의 로그온 여부에 관계없이 실행'으로 지정해야 합니다. 백업설정을 지정하고 보안옵션을 지정하시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = DialogResult.Cancel Then
                Exit Sub
            End If
        Else
            If Msg("백업설정 저장 시 작업스케줄러에 보안옵션이 초기화됩니다. 백업설정을 지정하고 보안옵션을 다시 지정하시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        ' Settings are saved first, because the scheduling below reads the times from Myset, not
        ' from the controls.
        Call BackupSettingsSave()
        If Myset.BackupPath1 <> "" Then
            Call TaskSchedulerRegi("eClick백업1", Myset.BackupTime1)
            ' The second task is registered only when both path and time exist; with no second
            ' path any existing second task is deleted.
            If Myset.BackupPath2 <> "" And Myset.BackupTime2 <> "" Then
                Call TaskSchedulerRegi("eClick백업2", Myset.BackupTime2)
            ElseIf Myset.BackupPath2 = "" Then
                Call TaskSchedulerDelete("eClick백업2")
            End If
            Call BaselistSetvalueSave()
        Else
            Msg("설정이 정상적으로 지정되지 않았습니다 확인해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        ' A call with e as Nothing, made from code rather than a click, saves silently without the
        ' message or opening the scheduler console.
        If e IsNot Nothing Then
            Msg("백업설정이 저장되었습니다.", MessageBoxButtons.OK, 1, "")
            Call Process.Start("taskschd.msc")
        End If

    End Sub
    ''' <summary>
    ''' Returns True when any installed version has a two-digit prefix of at least 45, e.g.
    ''' "4.5.51209" → "4551209" → "45" → True, while "4.0.30319" gives 40 and "3.5.30729" gives 35.
    ''' </summary>
    Private Function FrameworkCheck() As Boolean
        Dim list As List(Of String) = New List(Of String)
        Using ndpKey As RegistryKey = Registry.LocalMachine.OpenSubKey(
"SOFTWARE\Microsoft\NET Framework Setup\NDP\")
            Dim ndpVersionKey As String
            Dim sVersion As String = ""
            ' Only subkeys beginning with "v" are version entries.
            For Each versionKeyName As String In ndpKey.GetSubKeyNames()
                If versionKeyName.StartsWith("v") Then
                    Using versionKey As RegistryKey = ndpKey.OpenSubKey(versionKeyName)
                        ndpVersionKey = Convert.ToString(versionKey.GetValue("Version", ""))

                        ' When a version key has no Version value, the last of its subkeys to
                        ' carry one wins; sVersion otherwise keeps its previous value.
                        If String.IsNullOrEmpty(ndpVersionKey) Then

                            For Each subKeyName As String In versionKey.GetSubKeyNames()

                                Using subKey As RegistryKey = versionKey.OpenSubKey(subKeyName)

                                    sVersion = Convert.ToString(subKey.GetValue("Version", ""))

                                End Using
                            Next
                        Else
                            sVersion = ndpVersionKey
                        End If
                    End Using

                    list.Add(sVersion)
                End If
            Next

        End Using
        FrameworkCheck = False
        If list.Count > 0 Then
            For Each ver As String In list
                If ver <> "" Then
                    ' Only the first two digits are compared, so the major and minor version are
                    ' weighed together as a two-digit number.
                    If CInt(Strings.Left(Regex.Replace(ver, "[^0-9]", ""), 2)) >= 45 Then
                        FrameworkCheck = True
                    End If

                End If

            Next
        End If
    End Function
    Private Sub BaselistSetvalueSave()
        Dim Qstr As String
        Dim dt As DataTable
        ' The marker row is written once; the existence check keeps repeated saves from writing it
        ' again.
        Qstr = " SELECT bl_gubun FROM baselist WHERE bl_gubun = '16' AND bl_code = '1' AND bl_myung = '신규백업설정저장' "
        dt = My_SELECT(myCon, Qstr, setR.DbDir)
        If dt.Rows.Count = 0 Then
            Qstr = " REPLACE INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('16', '1', '신규백업설정저장') "
            Call My_EXECUTE(myCon, Qstr, setR.DbDir)
        End If
        dt.Dispose()
    End Sub
    Private Sub TaskSchedulerDelete(TaskName As String)

        ' Deletion is attempted only after ScheduledTaskCheck finds the name in the root folder.
        If ScheduledTaskCheck(TaskName) = True Then
            Using ts As TaskService = New TaskService()
                Call ts.RootFolder.DeleteTask(TaskName, True)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Scans the root folder's tasks by exact name; nested folders are not searched.
    ''' </summary>
    Private Function ScheduledTaskCheck(taskName As String) As Boolean
        Using ts As TaskService = New TaskService()
            Dim tasks As TaskCollection = ts.RootFolder.GetTasks()
            If tasks.Count > 0 Then
                For i As Integer = 0 To tasks.Count - 1
                    If tasks(i).Name = taskName Then
                        Return True
                    End If
                Next
            End If

        End Using
        Return False
    End Function
    Private Sub TaskSchedulerRegi(TaskName As String, BackupTime As String)
        Using ts As TaskService = New TaskService()
            Dim td As TaskDefinition = ts.NewTask()
            With td
                .RegistrationInfo.Description = TaskName

                Dim dailyTrigger As New DailyTrigger
                ' The start boundary is today at the saved time, e.g. "02:30" gives today
                ' 02:30:00; with DaysInterval 1 the task then repeats daily.
                dailyTrigger.StartBoundary = Date.Parse(Format(Date.Now, "yyyy-MM-dd") + " " + BackupTime + ":00")

                dailyTrigger.DaysInterval = 1
                ' An interactive-token logon only runs while the user is signed in, which is why
                ' the save prompts ask the user to change the security option in the scheduler
                ' afterwards.
                .Principal.LogonType = TaskLogonType.InteractiveToken
                .Principal.RunLevel = TaskRunLevel.Highest


                .Triggers.Add(dailyTrigger)
                ' The action runs an executable from the application's own startup folder with the
                ' argument "A".
                .Actions.Add(New ExecAction(Application.StartupPath + "\evleDor.exe", "A", vbNullString))
                ' Idle, battery and network conditions are all relaxed so the task is not held
                ' back by machine state.
                .Settings.RunOnlyIfIdle = False
                .Settings.IdleSettings.IdleDuration = TimeSpan.FromMinutes(10)
                .Settings.IdleSettings.WaitTimeout = TimeSpan.FromHours(1)
                .Settings.IdleSettings.StopOnIdleEnd = False
                .Settings.IdleSettings.RestartOnIdle = False
                .Settings.DisallowStartIfOnBatteries = False
                .Settings.RunOnlyIfNetworkAvailable = False

            End With
            ' The task is registered in the root folder under TaskName, the same name that
            ' ScheduledTaskCheck and TaskSchedulerDelete look for.
            ts.RootFolder.RegisterTaskDefinition(TaskName, td)
        End Using
    End Sub
    Private Sub BackupSettingsSave()
        With Myset
            If optDefault.Checked = True Then
                .BackupMethod = True
            Else
                .BackupMethod = False
            End If

            If TxtPath1.Text <> "" Then
                .BackupPath1 = TxtPath1.Text
                ' The time is stored as "HH:mm", the form TaskSchedulerRegi appends ":00" to and
                ' BackupSettingsRead puts back.
                .BackupTime1 = DtiPath1.Value.ToString("HH:mm")
            Else
                .BackupPath1 = ""
                .BackupTime1 = ""
            End If

            If TxtPath2.Text <> "" Then
                .BackupPath2 = TxtPath2.Text
                .BackupTime2 = DtiPath2.Value.ToString("HH:mm")
            Else
                .BackupPath2 = ""
                .BackupTime2 = ""
            End If

            ' The inverse of the read mapping; no selection stores "7", though the save handler
            ' already rejects an empty selection.
            Select Case CmbCycle.SelectedIndex
                Case 0
                    .BackupTerm = "5"
                Case 1
                    .BackupTerm = "7"
                Case 2
                    .BackupTerm = "10"
                Case Else
                    .BackupTerm = "7"
            End Select
            ' Only the first character of the combo text is compared, so "Y…" and "N…" items store
            ' "Y" and "N".
            If Strings.Left(CmbCapture.Text, 1) = "Y" Then
                .BackupCapture = "Y"
                .BackupCapturePath = TxtCapturepath.Text
            ElseIf Strings.Left(CmbCapture.Text, 1) = "N" Then
                .BackupCapture = "N"
                .BackupCapturePath = TxtCapturepath.Text
            Else
                .BackupCapture = ""
                .BackupCapturePath = ""
            End If

            If Strings.Left(CmbChart.Text, 1) = "Y" Then
                .BackupChart = "Y"
                .BackupChartPath = TxtChartpath.Text
            ElseIf Strings.Left(CmbChart.Text, 1) = "N" Then
                .BackupChart = "N"
                .BackupChartPath = TxtChartpath.Text
            Else
                .BackupChart = ""
                .BackupChartPath = ""
            End If

            ' An empty data-path box keeps the previously stored path instead of clearing it.
            If TxtFilecopy.Text <> "" Then
                .BackupDataPath = TxtFilecopy.Text
            End If
            ' Persists the values so they are there the next time the form loads.
            .Save()
        End With
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        ' Discards unsaved edits by reloading the controls from the stored settings.
        Call BackupSettingsRead()
    End Sub

    Private Sub CmdBackup_Click(sender As Object, e As EventArgs) Handles CmdBackup.Click
        ' OrElse connects only when there is no connection yet.
        If myCon IsNot Nothing OrElse HospConnection() = True Then
            ' Uses the saved first path, not the textbox, so a backup cannot start from settings
            ' that were never saved.
            If Myset.BackupPath1 = "" Or CmbCycle.SelectedIndex = -1 Then
                Call Msg("백업설정을 저장한 후에 백업실행을 할 수 있습니다. 백업설정을 저장해주세요.", MessageBoxButtons.OK, 1, "")
            Else
                Dim frm1 As New frmDumpBackup
                frm1.Show()
                If myCon Is Nothing Then Call HospConnection()
            End If
        End If
    End Sub

    Private Sub CmdScheduler_Click(sender As Object, e As EventArgs) Handles CmdScheduler.Click
        Call System.Diagnostics.Process.Start("taskschd.msc")
    End Sub
    ''' <summary>
    ''' Both option buttons share this handler so switching either way updates the file-copy
    ''' controls.
    ''' </summary>
    Private Sub optFileCopy_Click(sender As Object, e As EventArgs) Handles optFileCopy.Click, optDefault.Click
        Call OptFileCopyCheck()
    End Sub
    ''' <summary>
    ''' The file-copy path controls are shown only for the file-copy method, matching the save check
    ''' that requires that path only then.
    ''' </summary>
    Private Sub OptFileCopyCheck()
        If optFileCopy.Checked = True Then
            lblFilecopy.Visible = True
            TxtFilecopy.Visible = True
            BtnFilecopy.Visible = True
        Else
            lblFilecopy.Visible = False
            TxtFilecopy.Visible = False
            BtnFilecopy.Visible = False
        End If
    End Sub
    Private Sub DialogPathRead(ByVal TxtPath As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim fdlg = New FolderBrowserDialog()
        fdlg.RootFolder = SpecialFolder.MyComputer

        fdlg.ShowDialog()

        ' A cancelled dialog returns an empty path, which leaves the textbox as it was.
        If (fdlg.SelectedPath <> "") Then
            Dim sPath As String = fdlg.SelectedPath
            TxtPath.Text = sPath
        End If
    End Sub
    Private Sub BtnPath1_Click(sender As Object, e As EventArgs) Handles BtnPath1.Click
        Call DialogPathRead(TxtPath1)
    End Sub

    Private Sub BtnPath2_Click(sender As Object, e As EventArgs) Handles BtnPath2.Click
        Call DialogPathRead(TxtPath2)
    End Sub

    Private Sub BtnCapturepath_Click(sender As Object, e As EventArgs) Handles BtnCapturepath.Click
        Call DialogPathRead(TxtCapturepath)
    End Sub

    Private Sub BtnChartPath_Click(sender As Object, e As EventArgs) Handles BtnChartPath.Click
        Call DialogPathRead(TxtChartpath)
    End Sub

    Private Sub BtnFilecopy_Click(sender As Object, e As EventArgs) Handles BtnFilecopy.Click
        Call DialogPathRead(TxtFilecopy)
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmDumpBackupSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closes the connection that loading or the backup button opened for this form.
        Call ConClose(myCon)
    End Sub
End Class

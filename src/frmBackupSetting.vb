Imports Microsoft.Win32
Imports Microsoft.Win32.TaskScheduler

Public Class frmBackupSetting

    Dim Myset As My.MySettings
    Dim UserBackup() As UserBackupSetting   ' 유저컨트롤 배열로 선언
    Dim TabAddCnt As Integer                ' 생성된 유저컨트롤 개수 저장용 변수

    Private Sub frmBackupSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Myset = New My.MySettings

        SettingRead_SuClient()              ' 병원서버 연결정보(SuClient폴더 인식) 읽기

        ' Without a connection no controls are loaded and UserBackup stays Nothing.
        If HospConnection() Then            ' 병원서버 연결되어있으면

            ChogiLoad()                     ' 초기화

        End If
    End Sub

    Private Sub ChogiLoad()

        '-- 탭0개인 경우 첫번째 탭 추가
        If TabSetting.TabCount = 0 Then
            ' Tabs are all removed before a reload, so the first tab has to be created again here.
            TabSetting.TabPages.Add("설정1")
        End If

        TabAddCnt = 0                   ' 유저컨트롤 생성개수 카운트초기화

        UserControlAdd(True)

        With Myset

            '-- 지금까지 생성한 설정이 하나도 없으면 리스트만 셋팅해주고 종료
            If .SettingList Is Nothing Then
                Myset.SettingList = New System.Collections.Specialized.StringCollection
                Exit Sub
            ElseIf .SettingList.Count = 0 Then
                Exit Sub
            End If

            ' Indexes 1 to 4 match the item order 128M to 1024M after the first item. Any other
            ' stored value selects index 0.
            Select Case .MaxAllowedPacket
                Case "128M"
                    cmbPacket.SelectedIndex = 1
                Case "256M"
                    cmbPacket.SelectedIndex = 2
                Case "512M"
                    cmbPacket.SelectedIndex = 3
                Case "1024M"
                    cmbPacket.SelectedIndex = 4
                Case Else
                    cmbPacket.SelectedIndex = 0
            End Select

            ' The first control already exists, so N saved entries give N tabs.
            For I As Integer = 0 To .SettingList.Count - 1
                If I <> 0 Then
                    UserControlAdd(False)
                End If
            Next

        End With

        TabSetting.SelectedIndex = 0

    End Sub

    '-- 유저컨트롤 추가하는 모듈
    '-- 최초 로드시 또는 설정추가 버튼클릭시 사용됨
    Public Sub UserControlAdd(FirstUserControl As Boolean)

        Dim UserCon As New UserBackupSetting

        If FirstUserControl = False Then

            TabAddCnt += 1
            ' The tab number is one more than the count of added tabs, e.g. TabAddCnt 2 gives
            ' "설정3".
            TabSetting.TabPages.Add("설정" + (TabAddCnt + 1).ToString)

        End If

        ' This sizes the array to TabAddCnt + 1 slots. Because ChogiLoad resets TabAddCnt to 0, a
        ' reload cuts the array back to one slot.
        ReDim Preserve UserBackup(TabAddCnt)

        UserBackup(TabAddCnt) = UserCon

        With UserBackup(TabAddCnt)

            .ListLoad(TabAddCnt, Myset)

            ' 유저컨트롤 크기조절
            .Dock = DockStyle.Fill

            ' 선택된 탭에 유저컨트롤 추가
            Dim newt As Integer = TabSetting.TabCount - 1
            ' The new tab must be selected before the next line, because the control is added to
            ' whichever tab is selected.
            TabSetting.SelectedIndex = newt
            TabSetting.SelectedTab.Controls.Add(UserCon)

        End With

    End Sub

    Private Sub cmdSetAdd_Click(sender As Object, e As EventArgs) Handles cmdSetAdd.Click

        '-- 설정 최대개수 초과시
        If TabSetting.TabCount >= 10 Then
            Msg("설정은 최대 10개까지 지정할 수 있습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        UserControlAdd(False)

    End Sub

    Private Sub cmdSetDel_Click(sender As Object, e As EventArgs) Handles cmdSetDel.Click

        ' Deletion always targets the last tab, not the selected one. With four tabs this is
        ' "설정4", and the prompt names that tab.
        Dim LastName = "설정" + TabSetting.TabCount.ToString                                        ' 마지막 탭

        Dim SelectName As String                                                        ' 제거할 설정명

        Dim SelTabNum As Integer                                                        ' (제거전 페이지 기준) 선택된 탭 번호 'SelectName에서 숫자만 '-1' 한거  
        Dim SelectedTabIndex As Integer                                                 ' (제거 후페이지 기준) 선택된, 제거할 설정탭 번호
        Select Case Msg("'" + LastName + "' 설정을 삭제하시겠습니까? " & vbLf & "(선택한 탭의 설정값이 영구삭제되고, 해당 작업스케줄도 삭제됩니다.)", MessageBoxButtons.OKCancel, 1, "")

            Case DialogResult.Cancel
                Exit Sub
        End Select

        '-- 설정이 하나남았을 때 그 설정을 삭제하면 설정추가란 버튼으로 설정을 다시 만들어주기 위해
        '-- 기존에 있던 설정탭을 모두 클리어하고 처음과 같이 설정을 새로 만들어주기 위한 처리
        '-- 리스트를 비워준다.
        If TabSetting.TabCount = 1 Then
            With Myset
                If .SettingList Is Nothing Then
                    Myset.SettingList = New System.Collections.Specialized.StringCollection
                End If
                If .SettingList.Count = 1 Then
                    .SettingList.RemoveAt(0)
                    .Save()
                End If
            End With

            ' The upper bound is read once at loop start, so removing index 0 that many times
            ' empties the tab control.
            For i As Integer = 0 To TabSetting.TabCount - 1
                TabSetting.TabPages.RemoveAt(0)
            Next

            '-- 스케줄러 설정을 삭제하는데 다른 좋은방법이 생각안나서 e클릭백업1을 무조건 지운다 치고 이렇게 처리.
            TaskSchedulerDelete("eClick백업1")
            ' The list was emptied above, so the reload gives one fresh, empty tab.
            ChogiLoad()
            Exit Sub
        End If

        '-- 설정이 최소 2개 이상 존재할 때 설정삭제 버튼을 클릭하면,
        '-- 마지막 설정이름에서 숫자만 추출하여 해당 설정탭, 작업스케줄, 설정리스트 항목을 제거한다.

        SelectName = System.Text.RegularExpressions.Regex.Replace(LastName, "\D", "")   ' 제거할 설정명
        ' The digits of the last tab's name minus one give its page index, its UserBackup slot and
        ' its SettingList entry, e.g. "설정4" gives 3. This relies on tab names staying numbered in
        ' order.
        SelTabNum = CInt(Val(SelectName) - 1)                                           ' (제거전 페이지 기준) 선택된 탭 번호 'SelectName에서 숫자만 '-1' 한거  
        SelectedTabIndex = SelTabNum                                                    ' (제거 후페이지 기준) 선택된, 제거할 설정탭 번호

        TabSetting.TabPages.RemoveAt(SelTabNum)             ' 해당 설정탭 제거로직

        ' The slot is cleared but the array keeps its length, so later loops must skip slots that
        ' are Nothing.
        UserBackup(SelTabNum) = Nothing                     ' 배열에서 해당 설정 제거
        ' The next added tab takes the removed tab's number and slot again.
        TabAddCnt -= 1

        '-- 리스트에서도 설정 제거
        With Myset
            If .SettingList Is Nothing Then
                Myset.SettingList = New System.Collections.Specialized.StringCollection
                Exit Sub
            End If

            ' Task names carry the same number as the tab, e.g. "eClick백업4".
            TaskSchedulerDelete("eClick백업" + SelectName)           '-- 스케줄러 설정삭제

            '-- 설정파일에서 완전삭제처리한다.
            If .SettingList.Count > SelectedTabIndex Then
                .SettingList.RemoveAt(SelectedTabIndex)
                .Save()

            End If

        End With

    End Sub

    '-- scheduler 설정 삭제
    Private Sub TaskSchedulerDelete(ByVal TaskName As String)

        ' 스케줄이 존재하면 삭제한다.
        If ScheduledTaskCheck(TaskName) Then
            Using ts As New TaskService()
                ts.RootFolder.DeleteTask(TaskName, True)
            End Using
        End If

    End Sub

    '-- 스케줄 설정 여부 체크
    Private Function ScheduledTaskCheck(ByVal taskName As String) As Boolean

        ' Only the root folder is searched, by exact task name.
        Using ts As New TaskService()
            Dim tc As TaskCollection = ts.RootFolder.GetTasks()
            If (tc.Count > 0) Then
                For i As Integer = 0 To tc.Count - 1
                    If tc(i).Name = taskName Then
                        Return True
                    End If
                Next
            End If
        End Using
        Return False

    End Function


    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click

        If SaveValueCheck() = False Then
            Msg("지정되지 않은 설정값이 있습니다. 확인해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim StartupAble As Boolean = True
        Dim RadioDBExist As Boolean
        Dim SelectedPacket As String = If(cmbPacket.SelectedItem IsNot Nothing, Trim(cmbPacket.SelectedItem.ToString), "")

        If Myset.SettingList Is Nothing Then
            RadioDBExist = False
        End If

        '-- 설정 처음 만들거나 작업스케줄러 등록여부를 선택하는 라디오 옵션이 존재하지않아서
        '-- SettingList가 처음 생성될때 메세지 출력
        '-- 처음이 아닌데 처리적정성 토의때문에 작업스케줄러설정을 만들어놨다가 삭제한 후 폐기하면
        '-- 작업스케줄러에 남기때문에(프로그램은 실행안되나 예약이 남아있음) 저장버튼을 누를 때마다
        '-- 메세지를 출력한다.

        If RadioDBExist = False Then            '-- 처음 설정만들 때

            Select Case Msg("백업설정을 저장합니다. 작업스케줄러에 백업을 등록하시겠습니까? " + _
                "(기존에 등록되어 있을 경우에 '예'를 누르면 보안옵션을 재지정해야하고, " + _
                "'아니오'를 누르면 백업설정값만 저장되고 작업스케줄러값은 등록 및 변경이 되지 않습니다.)", MessageBoxButtons.YesNo, 1, "")

                Case DialogResult.No
                    StartupAble = False
            End Select
        End If

        ' The list is emptied first so that no entries from the previous save remain after the
        ' loop below.
        SettingListClear()

        ' 25-01-10 
        Myset.MaxAllowedPacket = SelectedPacket

        For I As Integer = 0 To TabSetting.TabCount - 1

            '-- 배치처럼 설정번호순으로 작업스케줄태스크 실행될거 같다. 그래서 선택된 설정탭에 관계없이 무조건 
            '-- 설정1,설정2 형태로저장되도록 처리한다.
            '-- tab설정1 -> array 0 저장, 설정2-> array 1 저장
            Dim GetIndex As Integer = CInt(Val(System.Text.RegularExpressions.Regex.Replace(TabSetting.TabPages(I).Text, "\D", "")) - 1)
            UserBackup(GetIndex).BackupSave(Myset, StartupAble)

            ' Saving after each tab means that if a later tab fails, the entries of earlier tabs
            ' are already stored.
            Myset.Save()

        Next

        BaselistSetvalueSave()

        Msg("설정이 정상적으로 저장되었습니다.", MessageBoxButtons.OK, 1, "")

        ' 작업스케줄러 설정창 별도로 열어야 작업스케줄러에서 설정추가폼 켰을때 폼Focus로 가능하다.
        If StartupAble = True Then
            System.Diagnostics.Process.Start("taskschd.msc")
        End If

    End Sub

    Private Function SaveValueCheck() As Boolean

        SaveValueCheck = False
        ' Without a server connection no tab was loaded, so nothing can be saved.
        If UserBackup Is Nothing Then Exit Function

        For I As Integer = 0 To UserBackup.Length - 1

            ' Slots cleared by a tab deletion are skipped. If every slot is Nothing, the result
            ' stays False.
            If UserBackup(I) Is Nothing = False Then

                '-- backup저장경로, cycle설정, DB리스트 체크
                With UserBackup(I)
                    If .TxtPath.Text <> "" And _
                        Not .cmbCycle.SelectedIndex = -1 And _
                        (.SprSettingNew.Sheets(0).RowCount > 0 Or .SprSettingPast.Sheets(0).RowCount > 0) Then

                        SaveValueCheck = True
                    Else
                        SaveValueCheck = False
                        Exit For
                    End If
                End With
            Else
                Continue For

            End If

        Next

    End Function

    Private Sub BaselistSetvalueSave()

        '-- 설정Setting을 다른가족이 저장할 경우에 조무사화면에는 라디오버튼옵션이 없이 SettingList값 유무로만
        '-- 판단해야한다. 조무사화면에 '저장된 설정값이 없습니다. 설정을 저장한 후에 실행해주세요'라는 메세지가 출력도하기때문에
        '-- SettingList.xml(설정값저장)파일뿐 아니라 baselist에 버튼을 통해서도 등록되어있어야 한다. 
        '-- baselist에 저장했다가 폐기했을 찌꺼기는 설정 클리어처리안하고 클릭할 때마다 insert.
        '-- baselist에 없는 상태로 조무사PC에 설정하나만 마지막에 저장한 후 선생pc에서 설정로드했을 때 보안상태를 판단해야한다.
        '-- 그래서 설정파일로 판단하기로 했다. bl_gubun, bl_code를 임의로 지정했다.
        If HospConnection() Then

            Dim SSQL As String
            Dim myDt As DataTable

            SSQL = " SELECT bl_gubun FROM baselist WHERE bl_gubun = '16' AND bl_code = '1' AND bl_myung = '신규백업설정저장' "
            myDt = My_SELECT(myCon, SSQL, setR.DbDir)

            ' The marker row is only written when none exists, so repeated saves add nothing.
            If myDt.Rows.Count = 0 Then
                SSQL = " REPLACE INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('16', '1', '신규백업설정저장') "
                My_EXECUTE(myCon, SSQL, setR.DbDir)
            End If

            myDt.Dispose()

        End If

    End Sub

    Private Sub SettingListClear()
        With Myset

            If .SettingList Is Nothing Then
                Myset.SettingList = New System.Collections.Specialized.StringCollection
            Else
                ' The count is read once, so removing index 0 that many times empties the list.
                For I As Integer = 0 To .SettingList.Count - 1
                    .SettingList.RemoveAt(0)
                Next
                .Save()
            End If
        End With
    End Sub

    Private Sub CmdScheduler_Click(sender As Object, e As EventArgs) Handles CmdScheduler.Click
        System.Diagnostics.Process.Start("taskschd.msc")
    End Sub

    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click

        For i As Integer = 0 To TabSetting.TabCount - 1
            TabSetting.TabPages.RemoveAt(0)
        Next

        '-- 취소버튼 누르면 설정 취소하고 최초 1개로 초기화시킨다.
        ChogiLoad()

    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub


    '-- 현재설정 메뉴
    Private Sub CmdBackup_Click(sender As Object, e As EventArgs) Handles CmdBackup.Click
        BackupRun(False)
    End Sub

    '-- 전체설정 메뉴
    Private Sub cmdBackupAll_Click(sender As Object, e As EventArgs) Handles cmdBackupAll.Click
        BackupRun(True)
    End Sub

    Private Sub BackupRun(ByVal AllBackup As Boolean)

        If Myset.SettingList Is Nothing Then
            Myset.SettingList = New System.Collections.Specialized.StringCollection
            Msg("저장된 설정값이 없습니다. 설정을 저장한 후에 실행해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        ElseIf Myset.SettingList.Count = 0 Then
            Msg("저장된 설정값이 없습니다. 설정을 저장한 후에 실행해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        '-- 백업시작
        If Not AllBackup Then

            Dim CurrName As String = TabSetting.TabPages(TabSetting.SelectedIndex).Text

            Select Case (Msg("'" + CurrName + "'의 백업을 실행하시겠습니까? ", MessageBoxButtons.OKCancel, 1, ""))

                Case DialogResult.Cancel
                    Exit Sub
            End Select

            CmdBackup.Enabled = False

            Dim CurrNum As String = System.Text.RegularExpressions.Regex.Replace(CurrName, "\D", "")   ' 실행할 설정번호

            Dim frmBackup As New frmDumpBackup          ' 백업모듈 폼명
            SchedulerRun = False
            frmBackup.Arguments = CurrNum               ' 설정옵션 파라미터에 설정번호 전달
            frmBackup.Argmts = "A" + CurrNum            ' 설정번호 전달
            ' The form is not modal, so the button is enabled again at once rather than after the
            ' backup ends.
            frmBackup.Show()

            CmdBackup.Enabled = True

        Else

            Select Case Msg("전체백업을 실행하시겠습니까? ", MessageBoxButtons.OKCancel, 1, "")

                Case DialogResult.Cancel
                    Exit Sub
            End Select

            CmdBackup.Enabled = False

            Dim BaseSeq As Integer

            ' Settings run one at a time in order 1 to Count, each waiting for the previous dialog
            ' to close. This assumes saved settings are numbered from 1 with no gaps.
            For I As Integer = 0 To Myset.SettingList.Count - 1

                Dim frmBackup As New frmDumpBackup   ' 백업모듈 폼명

                BaseSeq = I + 1

                SchedulerRun = False
                frmBackup.Arguments = CStr(BaseSeq)  ' 설정옵션 파라미터 전달
                frmBackup.Argmts = "A" & BaseSeq     ' 설정번호 전달
                frmBackup.ShowDialog()

            Next

            CmdBackup.Enabled = True

        End If


    End Sub

    Private Sub CmdIcon_Click(sender As Object, e As EventArgs) Handles CmdIcon.Click

        ' 바탕화면에 아이콘 없으면 생성
        If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\eClick백업.lnk") = False Then

            '바탕화면 링크생성
            Call CreateShortcut(Application.StartupPath, "evleDor.exe", "eClick백업.lnk", Environment.SpecialFolder.Desktop, "A1")

        End If
    End Sub

    Private Sub cmdBackupLog_Click(sender As Object, e As EventArgs) Handles cmdBackupLog.Click
        Dim frm As New frmBackupLog
        frm.Show()
    End Sub
End Class

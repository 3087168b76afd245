''' <summary>
''' Form that lists backup log records for a date range in a spread grid. Loading sets a default
''' 30-day range and queries at once, and the Search button runs the same query again with whatever
''' the pickers hold.
''' </summary>
Public Class frmBackupLog
    Public Sub New()
        InitializeComponent()
        SpreadSetCursor(Me)
    End Sub

    Private Sub frmBackupLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default range is the last 30 days up to today, so the first listing needs no user
        ' input.
        dtpSymd.Value = Date.Now.AddDays(-30)
        dtpEymd.Value = Date.Now

        BackupLogList()
    End Sub

    Private Sub BackupLogList()
        ' Fixed-width yyyyMMdd strings compare in the same order as the dates, and the time of day
        ' is dropped, so the whole end day is included.
        Dim pSymd As String = dtpSymd.Value.ToString("yyyyMMdd")
        Dim pEymd As String = dtpEymd.Value.ToString("yyyyMMdd")

        Dim strSQL As String
        Dim Data As DataTable
        Dim spdData As FarPoint.Win.Spread.SheetView

        ' If the connection check fails, the method exits before the grid is cleared, so the
        ' previous results stay on screen.
        If HospConnection() = False Then
            Exit Sub
        End If

        '출력한다.
        strSQL = String.Format(" {0}SELECT * FROM hosbackuplog{0}WHERE hbl_symd >= '{1}' AND hbl_symd <= '{2}'{0}ORDER BY hbl_symd DESC ", vbCrLf, pSymd, pEymd)
        Data = My_SELECT(myCon, strSQL, setR.DbDir)
        spdData = SprList.Sheets(0)

        ' Clearing to zero first empties the old cells, so a search with no rows shows none and
        ' error cells left blank below do not keep values from an earlier search.
        spdData.RowCount = 0
        ' The counter i advances in step with the For Each loop, giving each DataRow its grid row
        ' index.
        If Data.Rows.Count > 0 Then
            spdData.RowCount = Data.Rows.Count

            Dim i As Integer = 0
            For Each R As DataRow In Data.Rows
                ' Appending "" turns a DBNull field into an empty string before Trim. Cells are
                ' addressed by named column, so the order of the grid's columns does not matter
                ' here.
                spdData.Cells(i, spdData.Columns("설정구분").Index).Value = Trim(R("hbl_pathgubun") & "")
                spdData.Cells(i, spdData.Columns("백업경로").Index).Value = Trim(R("hbl_backuppath") & "")
                spdData.Cells(i, spdData.Columns("시작일").Index).Value = Trim(R("hbl_symd") & "")
                spdData.Cells(i, spdData.Columns("시작시간").Index).Value = Trim(R("hbl_stime") & "")
                spdData.Cells(i, spdData.Columns("종료일").Index).Value = Trim(R("hbl_eymd") & "")
                spdData.Cells(i, spdData.Columns("종료시간").Index).Value = Trim(R("hbl_etime") & "")

                If Trim(R("hbl_errormsg") & "") <> "" Then
                    ' A hbl_gubun of "0" is shown as an unfinished backup, and any other value as
                    ' an error.
                    spdData.Cells(i, spdData.Columns("에러구분").Index).Value = If(Trim(R("hbl_gubun") & "") = "0", "백업 미완료", "에러발생")
                    spdData.Cells(i, spdData.Columns("에러내용").Index).Value = Trim(R("hbl_errormsg") & "")
                End If
                spdData.Cells(i, spdData.Columns("백업리스트").Index).Value = Trim(R("hbl_dblist") & "")
                spdData.Cells(i, spdData.Columns("백업완료리스트").Index).Value = Trim(R("hbl_completedblist") & "")
                spdData.Cells(i, spdData.Columns("백업설정").Index).Value = Trim(R("hbl_settings") & "")
                spdData.Cells(i, spdData.Columns("백업PC").Index).Value = Trim(R("hbl_etc2") & "")
                ' Only the value "1" marks the row as interrupted, with "O".
                spdData.Cells(i, spdData.Columns("백업중단여부").Index).Value = If(Trim(R("hbl_etc4") & "") = "1", "O", "")

                ' 한줄자동높이
                spdData.Rows(i).Height = spdData.GetPreferredRowHeight(i)

                i = i + 1
            Next
        End If
        ' The table is released once its values have been copied into the cells.
        Data.Dispose()
        Data = Nothing
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        BackupLogList()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class

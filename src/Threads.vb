''' <summary>
''' Runs one background thread that restores a list of backed-up tables in order through
''' frmDumpRestore.DumpBokwonExecute, and reports through events raised on that thread. Start
''' launches RestoreTables. Each table yields a percentage and a log row, and IsThreadEnded carries
''' the constructor's index once the list is done.
''' </summary>
Public Class Threads

    Public ReadOnly index As Integer
    Private ReadOnly btsList As List(Of BackupThreadSetting)
    Private thread As Threading.Thread
    Public Event ThreadProgressing(ByVal text As String, ByVal per As Integer)
    Public Event ThreadProgressing2(ByVal Index As Integer, ByVal Per As Integer)
    Public Event ThreadProgressLog(ByVal DBName As String, ByVal TblName As String, ByVal State As String, ByVal Cheori As String, ByVal FileSize As String, ByVal ModifyDate As String, ByVal FilePath As String)

    Public Event IsThreadEnded(ByVal index As Integer)
    Public Sub New(ByVal index As Integer, ByVal btsList As List(Of BackupThreadSetting))
        Me.index = index
        Me.btsList = btsList
    End Sub
    Public Sub Start()
        thread = New Threading.Thread(AddressOf RestoreTables)
        thread.Start()
    End Sub

    ''' <summary>
    ''' Restores the assigned tables in list order. With an empty list, IsThreadEnded is raised at
    ''' once.
    ''' </summary>
    Private Sub RestoreTables()
        For i = 0 To btsList.Count - 1
            Dim bts = btsList(i)
            Dim strErr As String = ""
            Dim State As String = ""

            frmDumpRestore.DumpBokwonExecute(bts.BackupFile, bts.DBName, bts.TblName, bts.CompressGubun, strErr)

            ' An empty strErr after the call counts as success.
            If strErr = "" Then State = "OK" Else State = "오류"

            ' This is the truncated share of tables done: with 3 tables it gives 33, 66 and 100.
            Dim Per As Integer = Int((i + 1) / btsList.Count * 100)

            RaiseEvent ThreadProgressing2(index, Per)
            ' The error text goes in the State slot and the OK or failure label goes in Cheori.
            ' FileSize is left empty.
            RaiseEvent ThreadProgressLog(bts.DBName, bts.TblName, strErr, State, "", Format(Date.Now, "yyyy-MM-dd HH:mm:ss"), bts.BackupFile)
        Next

        RaiseEvent IsThreadEnded(index)

    End Sub

End Class

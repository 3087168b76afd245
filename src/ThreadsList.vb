''' <summary>
''' Groups Threads workers that restore their table lists in parallel and passes each worker's
''' progress, log and end events on to its own subscribers. It raises IsAllThreadEnded when the
''' ended count reaches the number of workers. Every forwarded event is raised on the worker's
''' thread, not the caller's.
''' </summary>
Public Class ThreadsList

    Private WithEvents thList As List(Of Threads) = New List(Of Threads)
    Public Event IsThreadEnded(ByVal index As Integer)
    Public Event ThreadProgressing2(ByVal Index As Integer, ByVal Per As Integer)
    Public Event ThreadProgressLog(ByVal DBName As String, ByVal TblName As String, ByVal State As String, ByVal Cheori As String, ByVal FileSize As String, ByVal ModifyDate As String, ByVal FilePath As String)

    Public Event IsAllThreadEnded()

    ''' <summary>
    ''' Counts the workers that have ended. Clear does not reset it, so it keeps its total when the
    ''' instance is reused unless a caller sets it back.
    ''' </summary>
    Public threadEndedCount As Integer


    Public Sub Clear()
        thList.Clear()
    End Sub
    Public Sub ItemAdd(ByVal index As Integer, ByVal btsList As List(Of BackupThreadSetting))
        Dim t = New Threads(index, btsList)

        ' IsAllThreadEnded fires once the ended count equals the number of workers added, so add
        ' every worker before calling ThreadStart. Workers end on their own threads, so the count
        ' is raised atomically and each worker compares the count it made.
        AddHandler t.IsThreadEnded, Sub(i As Integer)
                                        Dim ended = Threading.Interlocked.Increment(threadEndedCount)
                                        RaiseEvent IsThreadEnded(i)

                                        ' With three workers the ends yield 1, 2 and 3, so only
                                        ' the last one to finish raises IsAllThreadEnded.
                                        If thList.Count = ended Then
                                            RaiseEvent IsAllThreadEnded()
                                        End If
                                    End Sub

        AddHandler t.ThreadProgressing2, Sub(i As Integer, Per As Integer)
                                             ' Forwards the index given to ItemAdd, which is the
                                             ' same value the worker was built with.
                                             RaiseEvent ThreadProgressing2(index, Per)
                                         End Sub

        AddHandler t.ThreadProgressLog, Sub(DBName As String, TblName As String, State As String, Cheori As String, FileSize As String, ModifyDate As String, FilePath As String)
                                            RaiseEvent ThreadProgressLog(DBName, TblName, State, Cheori, FileSize, ModifyDate, FilePath)
                                        End Sub

        thList.Add(t)
    End Sub
    Public Sub ThreadStart()
        ' Starts the workers in list order without waiting for any of them.
        For Each t In thList
            t.Start()
        Next
    End Sub

End Class

Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Test helpers: every window runs on one UI thread, message boxes are answered (the next of
''' Answers, else Yes/OK) and their texts kept in Shown, and the grids are clicked with the mouse.
''' </summary>
Public Module Ui
    Public ReadOnly Answers As New ConcurrentQueue(Of DialogResult)
    Public ReadOnly Shown As New ConcurrentQueue(Of String)
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private Const Any As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>Runs the action on the UI thread and waits for it; its exception is the caller's.</summary>
    Public Sub Run(action As Action, Optional seconds As Integer = 120)
        SyncLock work
            If uiThread Is Nothing Then
                ' Mono reads application settings from the runner's own config, not the tests', so
                ' the update server is pointed at the local MariaDB here.
                Global.evleDor.My.MySettings.Default("UpdateServer") = "127.0.0.1"
                Global.evleDor.My.MySettings.Default("UpdateServerPort") = "3106"
                uiThread = New Thread(AddressOf Serve) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim err As Exception = Nothing, done As New ManualResetEventSlim
        work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         err = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(seconds * 1000) Then Throw New TimeoutException("the UI did not finish")
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Private Sub Serve()
        Dim answerer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler answerer.Tick, AddressOf Answer
        answerer.Start()
        For Each a In work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToArray()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Shown.Enqueue(CStr(Hidden(f, "msgbox_text")))
            Dim buttons = f.Controls.OfType(Of Button).ToList(), want As DialogResult = DialogResult.None
            If Not Answers.TryDequeue(want) Then want = DialogResult.Yes
            Dim b = If(buttons.FirstOrDefault(Function(x) x.Text = want.ToString()), buttons.First())
            b.PerformClick()
        Next
    End Sub

    ''' <summary>Pumps messages until the condition holds or the time runs out.</summary>
    Public Sub ForgetShown()
        Dim text As String = Nothing
        While Shown.TryDequeue(text)
        End While
    End Sub

    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 60) As Boolean
        Dim until = Date.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(20)
        Loop While Date.Now < until
        Return False
    End Function

    ''' <summary>Clicks (or double-clicks) a cell of the grid's first sheet; row -1 is the column header.</summary>
    Public Sub ClickCell(grid As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer,
                         Optional button As MouseButtons = MouseButtons.Left, Optional twice As Boolean = False)
        Dim sv = grid.Sheets(0)
        Dim x = If(sv.RowHeader.Visible, sv.RowHeader.Columns.Cast(Of FarPoint.Win.Spread.Column).Sum(Function(c) CInt(c.Width)), 0)
        For i = 0 To col - 1
            If sv.Columns(i).Visible Then x += CInt(sv.Columns(i).Width)
        Next
        x += CInt(sv.Columns(col).Width) \ 2
        Dim headerHeight = 0
        For i = 0 To If(sv.ColumnHeader.Visible, sv.ColumnHeader.Rows.Count, 0) - 1
            headerHeight += CInt(sv.ColumnHeader.Rows(i).Height)
        Next
        Dim y = headerHeight \ 2
        If row >= 0 Then
            y = headerHeight
            For i = 0 To row - 1
                If sv.Rows(i).Visible Then y += CInt(sv.Rows(i).Height)
            Next
            y += CInt(sv.Rows(row).Height) \ 2
        End If
        Dim e As New MouseEventArgs(button, If(twice, 2, 1), x, y, 0)
        CallHidden(grid, "OnMouseDown", e)
        CallHidden(grid, "OnMouseUp", e)
        If twice Then CallHidden(grid, "OnMouseDoubleClick", e)
    End Sub

    ''' <summary>Calls a method the program keeps to itself (a handler, a protected event raiser).</summary>
    Public Function CallHidden(target As Object, name As String, ParamArray args As Object()) As Object
        Dim t = target.GetType()
        Do
            Dim m = t.GetMethods(Any).FirstOrDefault(Function(x) x.Name = name AndAlso x.GetParameters().Length = args.Length)
            If m IsNot Nothing Then Return m.Invoke(target, args)
            t = t.BaseType
        Loop While t IsNot Nothing
        Throw New MissingMethodException(target.GetType().Name, name)
    End Function

    ''' <summary>Reads a field the program keeps to itself.</summary>
    Public Function Hidden(target As Object, name As String) As Object
        Return target.GetType().GetField(name, Any).GetValue(target)
    End Function

    ''' <summary>Sets a field the program keeps to itself.</summary>
    Public Sub SetHidden(target As Object, name As String, value As Object)
        target.GetType().GetField(name, Any).SetValue(target, value)
    End Sub
End Module

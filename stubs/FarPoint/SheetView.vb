' Stand-in for the sheet model of FarPoint Spread (FarPoint.Win.Spread.SheetView with its columns,
' rows, cells, headers and styles): holds the rows and cells a grid shows, the active cell and the
' selections, and does the row work (add, remove, copy, sort, clear).
Namespace FarPoint.Win.Spread

    Friend Class CellData
        Public Value As Object
        Public CellType As CT.BaseCellType
        Public Font As Font
        Public HAlign As CellHorizontalAlignment?
        Public VAlign As CellVerticalAlignment?
        Public Locked As Boolean?
        Public Function Clone() As CellData
            Return DirectCast(MemberwiseClone(), CellData)
        End Function
    End Class

    ''' <summary>
    ''' BackColor, ForeColor, Parent and VisualStyles are stored but never read by this stub's
    ''' drawing or lookups. Only HorizontalAlignment, VerticalAlignment and Locked take effect,
    ''' whereas Spread applies the colors and inherits settings from the named parent style.
    ''' </summary>
    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Locked As Boolean
        Public Property Parent As String
        Public Property VisualStyles As VisualStyles
    End Class

    Public Class Column
        Friend Sheet As SheetView
        Friend Owner As List(Of Column)
        ''' <summary>The column-header cell (its Value is the Label).</summary>
        Friend ReadOnly Header As New CellData
        Friend LockedValue As Boolean?
        Private _width As Single = 60, _visible As Boolean = True
        Public Property Tag As Object
        Public Property CellType As CT.BaseCellType
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        ''' <summary>
        ''' Resizable is stored only, since this stub's grid has no column resizing by dragging at
        ''' all.
        ''' </summary>
        Public Property Resizable As Boolean = True
        Public Property VisualStyles As VisualStyles
        ''' <summary>
        ''' An unset label reads as "", where Spread's header shows an automatic letter or number
        ''' for the column.
        ''' </summary>
        Public Property Label As String
            Get
                Return If(Header.Value Is Nothing, "", Header.Value.ToString())
            End Get
            Set(value As String)
                Header.Value = value : Sheet?.Changed()
            End Set
        End Property
        Public Property Width As Single
            Get
                Return _width
            End Get
            Set(value As Single)
                _width = value : Sheet?.Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Sheet?.Changed()
            End Set
        End Property
        ''' <summary>Unset, a column follows the sheet's DefaultStyle.Locked.</summary>
        Public Property Locked As Boolean
            Get
                Return If(LockedValue, Sheet IsNot Nothing AndAlso Sheet.DefaultStyle.Locked)
            End Get
            Set(value As Boolean)
                LockedValue = value
            End Set
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property
    End Class

    Public Class Row
        Friend Sheet As SheetView
        Friend Owner As List(Of Row)
        Friend ReadOnly Data As New Dictionary(Of Integer, CellData)
        Private _height As Single = 20, _visible As Boolean = True
        Public Property Tag As Object
        Public Property VisualStyles As VisualStyles
        Public Property Height As Single
            Get
                Return _height
            End Get
            Set(value As Single)
                _height = value : Sheet?.Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Sheet?.Changed()
            End Set
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property
    End Class

    Public Class ColumnCollection
        Implements IEnumerable(Of Column)
        Friend ReadOnly List As New List(Of Column)
        Public ReadOnly Property [Default] As New Column
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return List(index)
            End Get
        End Property
        ''' <summary>The first column whose Tag is this text, or Nothing.</summary>
        Default Public ReadOnly Property Item(tag As String) As Column
            Get
                Return List.FirstOrDefault(Function(c) c.Tag IsNot Nothing AndAlso c.Tag.ToString() = tag)
            End Get
        End Property
        Public Function [Get](index As Integer) As Column
            Return List(index)
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator(Of Column) Implements IEnumerable(Of Column).GetEnumerator
            Return List.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class RowCollection
        Friend ReadOnly List As New List(Of Row)
        Public ReadOnly Property [Default] As New Row
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return List(index)
            End Get
        End Property
        Public Function [Get](index As Integer) As Row
            Return List(index)
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    ''' <summary>Cells(row, column) of the data area, or of the column header (whose row 0 cells are the column labels).</summary>
    Public Class CellCollection
        Private ReadOnly sheet As SheetView, header As Boolean
        Friend Sub New(sheet As SheetView, header As Boolean)
            Me.sheet = sheet : Me.header = header
        End Sub
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(sheet, row, column, header)
            End Get
        End Property
        Public Function [Get](row As Integer, column As Integer) As Cell
            Return New Cell(sheet, row, column, header)
        End Function
    End Class

    Public Class Cell
        Private ReadOnly sheet As SheetView, r, c As Integer, header As Boolean
        Friend Sub New(sheet As SheetView, row As Integer, column As Integer, header As Boolean)
            Me.sheet = sheet : r = row : c = column : Me.header = header
        End Sub
        Private Function Data(create As Boolean) As CellData
            If header Then Return sheet.Columns(c).Header
            Return sheet.CellAt(r, c, create)
        End Function
        Public ReadOnly Property Row As Integer
            Get
                Return r
            End Get
        End Property
        Public ReadOnly Property Column As Integer
            Get
                Return c
            End Get
        End Property
        Public Property Value As Object
            Get
                Return Data(False)?.Value
            End Get
            Set(value As Object)
                Data(True).Value = value : sheet.Changed()
            End Set
        End Property
        ''' <summary>The value as shown (formatted by the cell type); setting it parses the text into the value.</summary>
        Public Property Text As String
            Get
                If header Then Return sheet.Columns(c).Label
                Return sheet.GetText(r, c)
            End Get
            Set(value As String)
                Dim ct = If(header, Nothing, sheet.GetCellType(r, c))
                Data(True).Value = If(ct Is Nothing, value, ct.ParseText(value)) : sheet.Changed()
            End Set
        End Property
        Public Property CellType As CT.BaseCellType
            Get
                Return Data(False)?.CellType
            End Get
            Set(value As CT.BaseCellType)
                Data(True).CellType = value : sheet.Changed()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return Data(False)?.Font
            End Get
            Set(value As Font)
                Data(True).Font = value : sheet.Changed()
            End Set
        End Property
        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return sheet.GetHAlign(r, c)
            End Get
            Set(value As CellHorizontalAlignment)
                Data(True).HAlign = value : sheet.Changed()
            End Set
        End Property
        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return sheet.GetVAlign(r, c)
            End Get
            Set(value As CellVerticalAlignment)
                Data(True).VAlign = value : sheet.Changed()
            End Set
        End Property
        Public Property Locked As Boolean
            Get
                Return sheet.IsLocked(r, c)
            End Get
            Set(value As Boolean)
                Data(True).Locked = value
            End Set
        End Property
    End Class

    ''' <summary>A header or footer area: its cells (column header only), columns, rows, style and visibility.</summary>
    Public Class SheetHeader
        Private ReadOnly sheet As SheetView
        Private _visible As Boolean
        Friend Sub New(sheet As SheetView, visible As Boolean, rows As Integer, columns As Integer, Optional cells As CellCollection = Nothing)
            Me.sheet = sheet : _visible = visible : Me.Cells = cells
            For i = 1 To rows
                Me.Rows.List.Add(New Row With {.Sheet = sheet, .Owner = Me.Rows.List})
            Next
            For i = 1 To columns
                Me.Columns.List.Add(New Column With {.Sheet = sheet, .Owner = Me.Columns.List, .Width = 35})
            Next
        End Sub
        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property Columns As New ColumnCollection
        Public ReadOnly Property Rows As New RowCollection
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : sheet.Changed()
            End Set
        End Property
    End Class

    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize

        Friend ReadOnly Selections As New List(Of Model.CellRange)
        Private _spread As FpSpread, _activeRow As Integer = -1, _activeCol As Integer = -1

        Public Sub New()
            Cells = New CellCollection(Me, False)
            ColumnHeader = New SheetHeader(Me, True, 1, 0, New CellCollection(Me, True))
            RowHeader = New SheetHeader(Me, True, 0, 1)
            ColumnFooter = New SheetHeader(Me, False, 0, 0)
            FilterBar = New SheetHeader(Me, False, 0, 0)
            Reset()
        End Sub

        Public ReadOnly Property Rows As New RowCollection
        Public ReadOnly Property Columns As New ColumnCollection
        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property ColumnHeader As SheetHeader
        Public ReadOnly Property RowHeader As SheetHeader
        Public ReadOnly Property ColumnFooter As SheetHeader
        Public ReadOnly Property FilterBar As SheetHeader
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo
        Public Property SheetName As String
        ''' <summary>
        ''' ReferenceStyle is stored but has no effect here, whereas in Spread it switches headers
        ''' and references between A1 and R1C1 style.
        ''' </summary>
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ActiveSkin As DefaultSkins
        Public Property OperationMode As OperationMode
        Public Property Protect As Boolean
        Public Property SelectionPolicy As Model.SelectionPolicy
        Public Property SelectionUnit As Model.SelectionUnit

        ''' <summary>The grid that shows this sheet (set when the sheet is added to its Sheets).</summary>
        Public Property FpSpread As FpSpread
            Get
                Return _spread
            End Get
            Friend Set(value As FpSpread)
                _spread = value
            End Set
        End Property

        ''' <summary>Back to an empty sheet (no rows, columns, selection or active cell) with default settings.</summary>
        Public Sub Reset()
            Rows.List.Clear() : Columns.List.Clear()
            SheetName = "Sheet1" : Protect = True : OperationMode = OperationMode.Normal
            SelectionPolicy = Model.SelectionPolicy.Range : SelectionUnit = Model.SelectionUnit.Cell
            Selections.Clear() : _activeRow = -1 : _activeCol = -1
            Changed()
        End Sub

        Friend Sub Changed()
            _spread?.SheetChanged(Me)
        End Sub

        ''' <summary>Adding rows to an empty sheet puts the active cell on (0, 0); removing rows keeps it inside the sheet.</summary>
        Public Property RowCount As Integer
            Get
                Return Rows.List.Count
            End Get
            Set(value As Integer)
                Dim was = Rows.List.Count
                If value < was Then Rows.List.RemoveRange(value, was - value) : Selections.Clear()
                If value > was Then AddRows(was, value - was) Else FixActive()
                Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Columns.List.Count
            End Get
            Set(value As Integer)
                Dim l = Columns.List
                If value < l.Count Then
                    l.RemoveRange(value, l.Count - value) : Selections.Clear()
                    For Each rw In Rows.List
                        For Each k In rw.Data.Keys.Where(Function(x) x >= value).ToList()
                            rw.Data.Remove(k)
                        Next
                    Next
                End If
                While l.Count < value
                    l.Add(New Column With {.Sheet = Me, .Owner = l})
                End While
                FixActive()
                Changed()
            End Set
        End Property

        Public Property ActiveRowIndex As Integer
            Get
                Return _activeRow
            End Get
            Set(value As Integer)
                _activeRow = value : Changed()
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return _activeCol
            End Get
            Set(value As Integer)
                _activeCol = value : Changed()
            End Set
        End Property

        Private Sub FixActive()
            If RowCount = 0 Then _activeRow = -1 Else _activeRow = Math.Min(Math.Max(_activeRow, 0), RowCount - 1)
            If ColumnCount = 0 Then _activeCol = -1 Else _activeCol = Math.Min(Math.Max(_activeCol, 0), ColumnCount - 1)
        End Sub

        Public Property ColumnHeaderVisible As Boolean
            Get
                Return ColumnHeader.Visible
            End Get
            Set(value As Boolean)
                ColumnHeader.Visible = value
            End Set
        End Property

        Public Property RowHeaderVisible As Boolean
            Get
                Return RowHeader.Visible
            End Get
            Set(value As Boolean)
                RowHeader.Visible = value
            End Set
        End Property

        ''' <summary>Moves the active cell and drops the selections.</summary>
        Public Sub SetActiveCell(row As Integer, column As Integer)
            Selections.Clear()
            _activeRow = row : _activeCol = column
            Changed()
        End Sub

        Public ReadOnly Property SelectionCount As Integer
            Get
                Return Selections.Count
            End Get
        End Property

        Public Function GetSelection(index As Integer) As Model.CellRange
            Return Selections(index)
        End Function

        Public Function GetSelections() As Model.CellRange()
            Return Selections.ToArray()
        End Function

        ''' <summary>Index of the last row holding a value (Nothing and "" count as empty); -1 when there is none.</summary>
        Public Function GetLastNonEmptyRow(flag As NonEmptyItemFlag) As Integer
            For r = RowCount - 1 To 0 Step -1
                If Rows.List(r).Data.Values.Any(Function(d) Not IsEmpty(d.Value)) Then Return r
            Next
            Return -1
        End Function

        Friend Shared Function IsEmpty(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull OrElse (TypeOf v Is String AndAlso CStr(v) = "")
        End Function

        Public Sub AddRows(row As Integer, count As Integer)
            For i = 1 To count
                Rows.List.Insert(row, New Row With {.Sheet = Me, .Owner = Rows.List})
            Next
            FixActive()
            Changed()
        End Sub

        Public Sub RemoveRows(row As Integer, count As Integer)
            If row < 0 OrElse row >= RowCount OrElse count <= 0 Then Return
            Rows.List.RemoveRange(row, Math.Min(count, RowCount - row))
            Selections.Clear()
            FixActive()
            Changed()
        End Sub

        Public Sub SetRowVisible(row As Integer, visible As Boolean)
            Rows(row).Visible = visible
        End Sub

        ''' <summary>Empties the cells of the block (dataOnly: values only, else also their cell settings).</summary>
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            For r = Math.Max(row, 0) To Math.Min(row + rowCount, Me.RowCount) - 1
                Dim d = Rows.List(r).Data
                For Each k In d.Keys.Where(Function(x) x >= column AndAlso x < column + columnCount).ToList()
                    If dataOnly Then d(k).Value = Nothing Else d.Remove(k)
                Next
            Next
            Changed()
        End Sub

        ''' <summary>Copies a block of cells (values only, or with their cell settings) onto another place of the sheet.</summary>
        Public Sub CopyRange(fromRow As Integer, fromColumn As Integer, toRow As Integer, toColumn As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            Dim buf(rowCount - 1, columnCount - 1) As CellData
            For r = 0 To rowCount - 1
                For c = 0 To columnCount - 1
                    buf(r, c) = CellAt(fromRow + r, fromColumn + c, False)?.Clone()
                Next
            Next
            For r = 0 To rowCount - 1
                For c = 0 To columnCount - 1
                    Dim src = buf(r, c), dst = CellAt(toRow + r, toColumn + c, src IsNot Nothing OrElse Not dataOnly)
                    If dataOnly Then
                        If dst IsNot Nothing Then dst.Value = src?.Value
                    Else
                        Rows.List(toRow + r).Data(toColumn + c) = If(src, New CellData)
                    End If
                Next
            Next
            Changed()
        End Sub

        ''' <summary>Reorders the rows by the values of a column (numbers and dates by value, else text); empty cells go last.</summary>
        Public Sub SortRows(column As Integer, ascending As Boolean, showIndicator As Boolean)
            ' showIndicator is ignored here, so no sort arrow appears in the column header the way
            ' Spread shows one.
            Dim key = Function(rw As Row) As Object
                          Dim d As CellData = Nothing
                          rw.Data.TryGetValue(column, d)
                          Return d?.Value
                      End Function
            Dim cmp = Comparer(Of Object).Create(AddressOf CompareValues)
            Dim full = Rows.List.Where(Function(rw) Not IsEmpty(key(rw)))
            Dim sorted = If(ascending, full.OrderBy(key, cmp), full.OrderByDescending(key, cmp)).
                Concat(Rows.List.Where(Function(rw) IsEmpty(key(rw)))).ToList()
            Rows.List.Clear() : Rows.List.AddRange(sorted)
            Selections.Clear()
            Changed()
        End Sub

        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            If TypeOf a Is Date AndAlso TypeOf b Is Date Then Return Date.Compare(CDate(a), CDate(b))
            If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDbl(a).CompareTo(CDbl(b))
            Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture)
        End Function

        ''' <summary>Height that shows every visible cell of the row whole (wrapped text of WordWrap cells included).</summary>
        Public Function GetPreferredRowHeight(row As Integer) As Single
            Dim h = 0
            For Each col In Columns.List.Where(Function(x) x.Visible)
                Dim c = col.Index, f = If(GetFont(row, c), If(_spread?.Font, Control.DefaultFont))
                Dim gt = TryCast(GetCellType(row, c), CT.GeneralCellType), t = GetText(row, c)
                Dim flags = TextFormatFlags.NoPrefix Or If(gt IsNot Nothing AndAlso gt.WordWrap, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine)
                h = Math.Max(h, TextRenderer.MeasureText(If(t = "", " ", t), f, New Size(Math.Max(1, CInt(col.Width) - 4), Integer.MaxValue), flags).Height)
            Next
            Return h + 6
        End Function

        ' --- cell lookups used by the grid and the Cell objects ---

        Friend Function CellAt(r As Integer, c As Integer, create As Boolean) As CellData
            If r < 0 OrElse r >= RowCount OrElse c < 0 OrElse c >= ColumnCount Then
                If create Then Throw New ArgumentOutOfRangeException("row/column", $"Cell ({r}, {c}) is outside the sheet ({RowCount} x {ColumnCount}).")
                Return Nothing
            End If
            Dim d As CellData = Nothing
            If Not Rows.List(r).Data.TryGetValue(c, d) AndAlso create Then
                d = New CellData : Rows.List(r).Data(c) = d
            End If
            Return d
        End Function

        Friend Function GetCellType(r As Integer, c As Integer) As CT.BaseCellType
            If c < 0 OrElse c >= ColumnCount Then Return Nothing
            Return If(CellAt(r, c, False)?.CellType, Columns.List(c).CellType)
        End Function

        Friend Function GetText(r As Integer, c As Integer) As String
            Dim v = CellAt(r, c, False)?.Value, ct = GetCellType(r, c)
            If ct IsNot Nothing Then Return ct.FormatValue(v)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            Return Convert.ToString(v)
        End Function

        Friend Function GetFont(r As Integer, c As Integer) As Font
            Return CellAt(r, c, False)?.Font
        End Function

        Friend Function GetHAlign(r As Integer, c As Integer) As CellHorizontalAlignment
            Dim a = CellAt(r, c, False)?.HAlign
            If a.HasValue Then Return a.Value
            If c >= 0 AndAlso c < ColumnCount AndAlso Columns.List(c).HorizontalAlignment <> CellHorizontalAlignment.General Then Return Columns.List(c).HorizontalAlignment
            Return DefaultStyle.HorizontalAlignment
        End Function

        Friend Function GetVAlign(r As Integer, c As Integer) As CellVerticalAlignment
            Dim a = CellAt(r, c, False)?.VAlign
            If a.HasValue Then Return a.Value
            If c >= 0 AndAlso c < ColumnCount AndAlso Columns.List(c).VerticalAlignment <> CellVerticalAlignment.General Then Return Columns.List(c).VerticalAlignment
            Return DefaultStyle.VerticalAlignment
        End Function

        ''' <summary>A cell is locked by its own setting, else its column's, else the sheet's DefaultStyle; a ReadOnly sheet locks all.</summary>
        Friend Function IsLocked(r As Integer, c As Integer) As Boolean
            ' Protect is never read here, so locked cells refuse editing even while Protect is
            ' False. In Spread a cell's Locked setting only takes effect while the sheet's Protect
            ' is True.
            If OperationMode = OperationMode.ReadOnly Then Return True
            Dim l = CellAt(r, c, False)?.Locked
            If l.HasValue Then Return l.Value
            If c >= 0 AndAlso c < ColumnCount Then Return Columns.List(c).Locked
            Return DefaultStyle.Locked
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The sheets of a grid; Sheets(0) is the one shown (ActiveSheetIndex 0).</summary>
    Public Class SheetViewCollection
        Private ReadOnly owner As FpSpread, list As New List(Of SheetView)
        Friend Sub New(owner As FpSpread)
            Me.owner = owner
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return list(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
        Public Sub Add(sheet As SheetView)
            sheet.FpSpread = owner : list.Add(sheet) : sheet.Changed()
        End Sub
        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub
    End Class
End Namespace

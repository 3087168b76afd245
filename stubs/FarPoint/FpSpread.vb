' Stand-in for FarPoint Spread's grid control (FarPoint.Win.Spread.FpSpread): a Windows Forms control
' that shows its active SheetView (column labels, row numbers, cell texts or images, the active cell
' and the selection), scrolls rows and columns that don't fit, lets the user select, tick check
' boxes, pick combo items and type into unlocked cells, and raises CellClick / CellDoubleClick.
Namespace FarPoint.Win.Spread

    Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const AreaNone = 0, AreaCell = 1, AreaColHeader = 2, AreaRowHeader = 3

        Private Structure Seg
            Public Index, Pos, Size As Integer
        End Structure

        Public Event CellClick As EventHandler(Of CellClickEventArgs)
        Public Event CellDoubleClick As EventHandler(Of CellClickEventArgs)

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property HorizontalScrollBar As New ScrollBarSettings
        Public ReadOnly Property VerticalScrollBar As New ScrollBarSettings
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        ''' <summary>
        ''' AllowDragDrop and AllowDragFill are only stored in this stub, so the grid never moves a
        ''' dragged selection or drag-fills cells. Spread does both when these are set.
        ''' </summary>
        Public Property AllowDragDrop As Boolean
        Public Property AllowDragFill As Boolean
        ''' <summary>
        ''' Skin is stored but never applied to the drawing here, unlike Spread, which restyles the
        ''' control from it.
        ''' </summary>
        Public Property Skin As DefaultSpreadSkins

        Private _activeIndex As Integer
        Private topRow, leftCol, lastTop, lastLeft As Integer
        Private dirty As Boolean = True, updating, vOn, hOn, held As Boolean
        Private ReadOnly vs As New VScrollBar, hs As New HScrollBar
        Private ReadOnly cursorMap As New Dictionary(Of CursorType, Cursor)
        Private ReadOnly keyMap As New InputMap
        Private editor As Control, editRow, editCol As Integer
        Private downArea, downRow, downCol As Integer

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            TabStop = True
            vs.Visible = False : hs.Visible = False
            Controls.Add(vs) : Controls.Add(hs)
            AddHandler vs.ValueChanged, Sub() Scrolled()
            AddHandler hs.ValueChanged, Sub() Scrolled()
        End Sub

        Public Property ActiveSheetIndex As Integer
            Get
                Return _activeIndex
            End Get
            Set(value As Integer)
                _activeIndex = value : SheetChanged(Nothing)
            End Set
        End Property

        Public ReadOnly Property ActiveSheet As SheetView
            Get
                Return If(_activeIndex >= 0 AndAlso _activeIndex < Sheets.Count, Sheets(_activeIndex), Nothing)
            End Get
        End Property

        Public Sub SetCursor(type As CursorType, cursor As Cursor)
            cursorMap(type) = cursor
        End Sub

        ''' <summary>
        ''' The mode argument is ignored and one map serves every mode in this stub, while Spread
        ''' keeps a separate input map for each InputMapMode.
        ''' </summary>
        Public Function GetInputMap(mode As InputMapMode) As InputMap
            Return keyMap
        End Function

        ''' <summary>Index of the first column shown (scrolled-off columns come before it).</summary>
        Public Function GetViewportLeftColumn(viewportIndex As Integer) As Integer
            ' viewportIndex is ignored because this stub has a single viewport, while Spread can
            ' be split into several viewports addressed by index.
            Return leftCol
        End Function

        ''' <summary>Scrolls so that this row is the first one shown (as far as the rows below allow).</summary>
        Public Sub SetViewportTopRow(viewportIndex As Integer, row As Integer)
            ' viewportIndex is ignored here as well, and the row only sets the one shared top row.
            topRow = Math.Max(0, row) : SheetChanged(Nothing)
        End Sub

        Friend Sub SheetChanged(sheet As SheetView)
            dirty = True : Invalidate()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' --- layout ---

        Private Shared Function RowHeaderWidth(sv As SheetView) As Integer
            Return If(sv.RowHeader.Visible, CInt(sv.RowHeader.Columns.List.Where(Function(c) c.Visible).Sum(Function(c) c.Width)), 0)
        End Function

        Private Shared Function HeaderHeight(sv As SheetView) As Integer
            Return If(sv.ColumnHeader.Visible, CInt(sv.ColumnHeader.Rows.List.Where(Function(r) r.Visible).Sum(Function(r) r.Height)), 0)
        End Function

        Private Function DataRight() As Integer
            Return ClientSize.Width - If(vOn, vs.Width, 0)
        End Function

        Private Function DataBottom() As Integer
            Return ClientSize.Height - If(hOn, hs.Height, 0)
        End Function

        ''' <summary>Positions of the shown columns (cols) or rows, from the first scrolled-in one to the edge.</summary>
        Private Function Segs(sv As SheetView, cols As Boolean) As List(Of Seg)
            Dim res As New List(Of Seg)
            Dim p = If(cols, RowHeaderWidth(sv), HeaderHeight(sv)), limit = If(cols, DataRight(), DataBottom())
            Dim sz = Sizes(sv, cols)
            For i = If(cols, leftCol, topRow) To sz.Count - 1
                If p >= limit Then Exit For
                If sz(i) <= 0 Then Continue For
                res.Add(New Seg With {.Index = i, .Pos = p, .Size = sz(i)})
                p += sz(i)
            Next
            Return res
        End Function

        Private Shared Function Sizes(sv As SheetView, cols As Boolean) As List(Of Integer)
            If cols Then Return sv.Columns.List.Select(Function(c) If(c.Visible, CInt(c.Width), 0)).ToList()
            Return sv.Rows.List.Select(Function(r) If(r.Visible, CInt(r.Height), 0)).ToList()
        End Function

        ''' <summary>First index from which all the rest fit in the space (how far scrolling may go).</summary>
        Private Shared Function LastStart(sizes As List(Of Integer), space As Integer) As Integer
            Dim total = 0
            For i = sizes.Count - 1 To 0 Step -1
                total += sizes(i)
                If total > space Then Return Math.Min(i + 1, sizes.Count - 1)
            Next
            Return 0
        End Function

        Private Sub UpdateScroll()
            dirty = False
            Dim sv = ActiveSheet
            vOn = False : hOn = False
            If sv IsNot Nothing Then
                Dim rw = Sizes(sv, False), cw = Sizes(sv, True)
                Dim w = ClientSize.Width - RowHeaderWidth(sv), h = ClientSize.Height - HeaderHeight(sv)
                Dim sw = SystemInformation.VerticalScrollBarWidth, sh = SystemInformation.HorizontalScrollBarHeight
                Dim needH = cw.Sum() > w, needV = rw.Sum() > h - If(needH, sh, 0)
                needH = cw.Sum() > w - If(needV, sw, 0)
                vOn = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse (VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso needV)
                hOn = HorizontalScrollBarPolicy = ScrollBarPolicy.Always OrElse (HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso needH)
                lastTop = LastStart(rw, h - If(hOn, sh, 0)) : lastLeft = LastStart(cw, w - If(vOn, sw, 0))
                vs.Bounds = New Rectangle(ClientSize.Width - sw, 0, sw, ClientSize.Height - If(hOn, sh, 0))
                hs.Bounds = New Rectangle(0, ClientSize.Height - sh, ClientSize.Width - If(vOn, sw, 0), sh)
            Else
                lastTop = 0 : lastLeft = 0
            End If
            topRow = Math.Max(0, Math.Min(topRow, lastTop)) : leftCol = Math.Max(0, Math.Min(leftCol, lastLeft))
            updating = True
            SetBar(vs, vOn, topRow, lastTop, Math.Max(1, vs.Height \ 20))
            SetBar(hs, hOn, leftCol, lastLeft, Math.Max(1, hs.Width \ 60))
            updating = False
        End Sub

        Private Shared Sub SetBar(bar As ScrollBar, show As Boolean, value As Integer, max As Integer, page As Integer)
            bar.Visible = show
            bar.Minimum = 0 : bar.SmallChange = 1 : bar.LargeChange = page
            bar.Maximum = max + page - 1 : bar.Value = value
        End Sub

        Private Sub Scrolled()
            If updating Then Return
            EndEdit(True)
            topRow = vs.Value : leftCol = hs.Value
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            EndEdit(True)
            UpdateScroll() : Invalidate()
        End Sub

        ''' <summary>Which area is under a point, and its row / column (0 for the header's own row or column).</summary>
        Private Function HitTest(x As Integer, y As Integer, ByRef r As Integer, ByRef c As Integer) As Integer
            r = -1 : c = -1
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse x >= DataRight() OrElse y >= DataBottom() Then Return AreaNone
            Dim rhW = RowHeaderWidth(sv), chH = HeaderHeight(sv)
            If x >= rhW Then c = Segs(sv, True).Where(Function(s) x < s.Pos + s.Size).Select(Function(s) s.Index).DefaultIfEmpty(-1).First()
            If y >= chH Then r = Segs(sv, False).Where(Function(s) y < s.Pos + s.Size).Select(Function(s) s.Index).DefaultIfEmpty(-1).First()
            If y < chH Then
                r = 0 : Return If(c >= 0, AreaColHeader, AreaNone)
            End If
            If x < rhW Then
                c = 0 : Return If(r >= 0, AreaRowHeader, AreaNone)
            End If
            Return If(r >= 0 AndAlso c >= 0, AreaCell, AreaNone)
        End Function

        Private Function CellRect(sv As SheetView, r As Integer, c As Integer) As Rectangle
            For Each rs In Segs(sv, False).Where(Function(s) s.Index = r)
                For Each cs In Segs(sv, True).Where(Function(s) s.Index = c)
                    Return New Rectangle(cs.Pos, rs.Pos, cs.Size, rs.Size)
                Next
            Next
            Return Rectangle.Empty
        End Function

        ' --- painting ---

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If dirty Then UpdateScroll()
            Dim g = e.Graphics, sv = ActiveSheet
            g.Clear(BackColor)
            If sv Is Nothing Then Return
            Dim cols = Segs(sv, True), rows = Segs(sv, False)
            Dim rhW = RowHeaderWidth(sv), chH = HeaderHeight(sv)
            Using grid As New Pen(Color.FromArgb(212, 212, 212)), headBack As New SolidBrush(Color.FromArgb(240, 240, 240)),
                  selBack As New SolidBrush(Color.FromArgb(204, 226, 250)), active As New Pen(SystemColors.Highlight, 2)
                For Each rs In rows
                    For Each cs In cols
                        Dim rect As New Rectangle(cs.Pos, rs.Pos, cs.Size, rs.Size)
                        Dim sel = IsSelected(sv, rs.Index, cs.Index) OrElse (sv.OperationMode = OperationMode.RowMode AndAlso rs.Index = sv.ActiveRowIndex)
                        ' Cells always get a white or selection background in this stub. Cell,
                        ' column and style BackColor are never applied, unlike Spread, which
                        ' paints each cell with its style colors.
                        g.FillRectangle(If(sel, selBack, Brushes.White), rect)
                        DrawCell(g, sv, rs.Index, cs.Index, rect)
                        g.DrawLine(grid, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
                        g.DrawLine(grid, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                    Next
                Next
                For Each cs In cols
                    Dim rect As New Rectangle(cs.Pos, 0, cs.Size, chH), col = sv.Columns(cs.Index)
                    ' A column with no Label gets a blank header here, where Spread shows
                    ' automatic letters (or numbers in R1C1 reference style).
                    HeaderBox(g, headBack, rect, col.Label, If(col.Header.Font, Font))
                Next
                For Each rs In rows
                    HeaderBox(g, headBack, New Rectangle(0, rs.Pos, rhW, rs.Size), (rs.Index + 1).ToString(), Font)
                Next
                HeaderBox(g, headBack, New Rectangle(0, 0, rhW, chH), "", Font)
                Dim ar = CellRect(sv, sv.ActiveRowIndex, sv.ActiveColumnIndex)
                If Not ar.IsEmpty Then g.DrawRectangle(active, ar.X + 1, ar.Y + 1, ar.Width - 3, ar.Height - 3)
            End Using
        End Sub

        Private Sub HeaderBox(g As Graphics, back As Brush, rect As Rectangle, text As String, f As Font)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            g.FillRectangle(back, rect)
            ControlPaint.DrawBorder(g, rect, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            TextRenderer.DrawText(g, text, f, rect, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or
                                  TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
        End Sub

        Private Shared Function IsSelected(sv As SheetView, r As Integer, c As Integer) As Boolean
            Return sv.Selections.Any(Function(s) r >= s.Row AndAlso r < s.Row + s.RowCount AndAlso
                                         (s.Column < 0 OrElse (c >= s.Column AndAlso c < s.Column + s.ColumnCount)))
        End Function

        Private Shared Function IsTrue(v As Object) As Boolean
            Dim b As Boolean
            Return If(TypeOf v Is Boolean, CBool(v), v IsNot Nothing AndAlso Boolean.TryParse(v.ToString(), b) AndAlso b)
        End Function

        Private Sub DrawCell(g As Graphics, sv As SheetView, r As Integer, c As Integer, rect As Rectangle)
            Dim ct = sv.GetCellType(r, c), v = sv.CellAt(r, c, False)?.Value, f = If(sv.GetFont(r, c), Font)
            Dim inner = Rectangle.Inflate(rect, -2, -1)
            If TypeOf v Is Image Then
                Dim img = DirectCast(v, Image), ic = TryCast(ct, CT.ImageCellType)
                If ic Is Nothing OrElse ic.Style = RenderStyle.Stretch Then
                    g.DrawImage(img, inner)
                Else
                    g.SetClip(inner) : g.DrawImage(img, inner.X, inner.Y, img.Width, img.Height) : g.ResetClip()
                End If
            ElseIf TypeOf ct Is CT.CheckBoxCellType Then
                Dim box As New Rectangle(inner.X + 2, inner.Y + (inner.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, box, ButtonState.Flat Or If(IsTrue(v), ButtonState.Checked, ButtonState.Normal))
                TextRenderer.DrawText(g, DirectCast(ct, CT.CheckBoxCellType).Caption, f, New Rectangle(box.Right + 3, inner.Y, inner.Right - box.Right - 3, inner.Height),
                                      ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
            ElseIf TypeOf ct Is CT.ButtonCellType Then
                ControlPaint.DrawButton(g, inner, ButtonState.Normal)
                TextRenderer.DrawText(g, DirectCast(ct, CT.ButtonCellType).Text, f, inner, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            Else
                If TypeOf ct Is CT.ComboBoxCellType AndAlso inner.Width > 20 Then
                    ControlPaint.DrawComboButton(g, inner.Right - 16, inner.Y, 16, inner.Height, ButtonState.Flat)
                    inner.Width -= 17
                End If
                Dim gt = TryCast(ct, CT.GeneralCellType)
                Dim flags = TextFormatFlags.NoPrefix Or If(gt IsNot Nothing AndAlso gt.WordWrap, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
                Select Case sv.GetHAlign(r, c)
                    Case CellHorizontalAlignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                    Case CellHorizontalAlignment.Right : flags = flags Or TextFormatFlags.Right
                    Case CellHorizontalAlignment.General : If IsNumeric(v) AndAlso Not TypeOf v Is String Then flags = flags Or TextFormatFlags.Right
                End Select
                Select Case sv.GetVAlign(r, c)
                    Case CellVerticalAlignment.Top : flags = flags Or TextFormatFlags.Top
                    Case CellVerticalAlignment.Bottom : flags = flags Or TextFormatFlags.Bottom
                    Case Else : flags = flags Or TextFormatFlags.VerticalCenter
                End Select
                TextRenderer.DrawText(g, sv.GetText(r, c), f, inner, ForeColor, flags)
            End If
        End Sub

        ' --- mouse ---

        ''' <summary>Rows (or cells) from the active cell to (r, c), as the sheet's SelectionUnit says.</summary>
        Private Shared Function Block(sv As SheetView, r As Integer, c As Integer, wholeRows As Boolean) As Model.CellRange
            Dim r0 = Math.Max(0, sv.ActiveRowIndex), c0 = Math.Max(0, sv.ActiveColumnIndex)
            If wholeRows OrElse sv.SelectionUnit = Model.SelectionUnit.Row OrElse sv.OperationMode = OperationMode.RowMode Then
                Return New Model.CellRange(Math.Min(r0, r), -1, Math.Abs(r - r0) + 1, -1)
            End If
            Return New Model.CellRange(Math.Min(r0, r), Math.Min(c0, c), Math.Abs(r - r0) + 1, Math.Abs(c - c0) + 1)
        End Function

        ''' <summary>Makes (r, c) the end of the current block, replacing the last selection.</summary>
        Private Shared Sub SelectTo(sv As SheetView, r As Integer, c As Integer, wholeRows As Boolean)
            If sv.Selections.Count > 0 Then sv.Selections.RemoveAt(sv.Selections.Count - 1)
            sv.Selections.Add(Block(sv, r, c, wholeRows))
            sv.Changed()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            EndEdit(True)
            If CanFocus Then Focus()
            MyBase.OnMouseDown(e)
            downArea = HitTest(e.X, e.Y, downRow, downCol)
            Dim sv = ActiveSheet
            If e.Button <> MouseButtons.Left OrElse (downArea <> AreaCell AndAlso downArea <> AreaRowHeader) Then Return
            Dim byRow = downArea = AreaRowHeader, c = If(byRow, Math.Max(0, sv.ActiveColumnIndex), downCol)
            Dim shift = (ModifierKeys And Keys.Shift) = Keys.Shift, ctrl = (ModifierKeys And Keys.Control) = Keys.Control
            If shift AndAlso sv.ActiveRowIndex >= 0 AndAlso sv.SelectionPolicy <> Model.SelectionPolicy.Single Then
                SelectTo(sv, downRow, c, byRow)
            Else
                If Not (ctrl AndAlso sv.SelectionPolicy = Model.SelectionPolicy.MultiRange) Then sv.Selections.Clear()
                sv.ActiveRowIndex = downRow : sv.ActiveColumnIndex = c
                If byRow OrElse ctrl OrElse sv.OperationMode <> OperationMode.Normal Then sv.Selections.Add(Block(sv, downRow, c, byRow))
                held = True
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim r, c As Integer, area = HitTest(e.X, e.Y, r, c), sv = ActiveSheet
            Dim cur As Cursor = Nothing
            ' Only the Normal and ColumnHeader cursors registered through SetCursor are ever shown
            ' by this stub. Spread also switches to its other cursor types, for example while
            ' resizing a column.
            If area <> AreaNone AndAlso cursorMap.TryGetValue(If(area = AreaColHeader, CursorType.ColumnHeader, CursorType.Normal), cur) Then Cursor = cur
            If held AndAlso e.Button = MouseButtons.Left AndAlso area = AreaCell AndAlso sv.SelectionPolicy <> Model.SelectionPolicy.Single AndAlso
               (r <> sv.ActiveRowIndex OrElse c <> sv.ActiveColumnIndex OrElse sv.Selections.Count > 0) Then SelectTo(sv, r, c, False)
        End Sub

        ''' <summary>Raises CellClick for the cell pressed, then ticks a check box or opens a combo list there.</summary>
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            held = False
            Dim r, c As Integer, area = HitTest(e.X, e.Y, r, c), down = downArea
            downArea = AreaNone
            If down = AreaNone Then Return
            RaiseEvent CellClick(Me, New CellClickEventArgs(downRow, downCol, e.Button, down = AreaColHeader, down = AreaRowHeader, e.X, e.Y))
            If e.Button = MouseButtons.Left AndAlso down = AreaCell AndAlso area = AreaCell AndAlso r = downRow AndAlso c = downCol Then
                Dim sv = ActiveSheet, ct = sv.GetCellType(r, c)
                If TypeOf ct Is CT.CheckBoxCellType Then Toggle(sv, r, c) Else If TypeOf ct Is CT.ComboBoxCellType Then StartEdit(r, c)
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim r, c As Integer, area = HitTest(e.X, e.Y, r, c)
            If area = AreaNone Then Return
            RaiseEvent CellDoubleClick(Me, New CellClickEventArgs(r, c, e.Button, area = AreaColHeader, area = AreaRowHeader, e.X, e.Y))
            If e.Button = MouseButtons.Left AndAlso area = AreaCell Then StartEdit(r, c)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            EndEdit(True)
            topRow = Math.Max(0, topRow - Math.Sign(e.Delta) * 3) : SheetChanged(Nothing)
        End Sub

        Private Shared Sub Toggle(sv As SheetView, r As Integer, c As Integer)
            If r >= 0 AndAlso r < sv.RowCount AndAlso Not sv.IsLocked(r, c) Then sv.Cells(r, c).Value = Not IsTrue(sv.Cells(r, c).Value)
        End Sub

        ' --- keyboard ---

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right : Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>Raises KeyDown, then runs a mapped action (Ctrl+C copy) or moves the active cell with the arrows.</summary>
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim sv = ActiveSheet
            If e.Handled OrElse sv Is Nothing Then Return
            If keyMap.Find(e.KeyData) Is SpreadActions.ClipboardCopyAsString Then
                CopyText(sv) : e.Handled = True : Return
            End If
            Select Case e.KeyCode
                Case Keys.Up : MoveActive(sv, -1, 0)
                Case Keys.Down : MoveActive(sv, 1, 0)
                Case Keys.Left : MoveActive(sv, 0, -1)
                Case Keys.Right : MoveActive(sv, 0, 1)
                Case Keys.F2 : StartEdit(sv.ActiveRowIndex, sv.ActiveColumnIndex)
                Case Keys.Space
                    If TypeOf sv.GetCellType(sv.ActiveRowIndex, sv.ActiveColumnIndex) Is CT.CheckBoxCellType Then Toggle(sv, sv.ActiveRowIndex, sv.ActiveColumnIndex)
            End Select
        End Sub

        ''' <summary>Typing a character into an unlocked text cell starts editing it with that character.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim sv = ActiveSheet
            If e.Handled OrElse sv Is Nothing OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = " "c Then Return
            StartEdit(sv.ActiveRowIndex, sv.ActiveColumnIndex, e.KeyChar.ToString())
        End Sub

        Private Sub MoveActive(sv As SheetView, dr As Integer, dc As Integer)
            Dim r = sv.ActiveRowIndex, c = sv.ActiveColumnIndex
            Do
                r += dr : c += dc
            Loop While r >= 0 AndAlso r < sv.RowCount AndAlso c >= 0 AndAlso c < sv.ColumnCount AndAlso
                       (Not sv.Rows(r).Visible OrElse Not sv.Columns(c).Visible)
            If r < 0 OrElse r >= sv.RowCount OrElse c < 0 OrElse c >= sv.ColumnCount Then Return
            sv.SetActiveCell(r, c)
            If sv.OperationMode <> OperationMode.Normal Then sv.Selections.Add(Block(sv, r, c, False))
            If r < topRow Then topRow = r
            If c < leftCol Then leftCol = c
            While topRow < r AndAlso Not Segs(sv, False).Any(Function(s) s.Index = r AndAlso s.Pos + s.Size <= DataBottom())
                topRow += 1
            End While
            SheetChanged(sv)
        End Sub

        ''' <summary>Puts the text of the selected block (tab between cells, a line per row) or of the active cell on the clipboard.</summary>
        Private Sub CopyText(sv As SheetView)
            Dim sb As New Text.StringBuilder
            If sv.Selections.Count > 1 OrElse sv.Selections.Any(Function(s) s.RowCount > 1 OrElse s.ColumnCount > 1) Then
                For Each s In sv.Selections
                    Dim cols = If(s.Column < 0, sv.Columns.List.Where(Function(x) x.Visible).Select(Function(x) x.Index),
                                  Enumerable.Range(s.Column, s.ColumnCount))
                    For r = s.Row To s.Row + s.RowCount - 1
                        Dim row = r
                        sb.AppendLine(String.Join(vbTab, cols.Select(Function(c) sv.GetText(row, c))))
                    Next
                Next
            Else
                sb.Append(sv.GetText(sv.ActiveRowIndex, sv.ActiveColumnIndex))
            End If
            If sb.Length > 0 Then Clipboard.SetText(sb.ToString())
        End Sub

        ' --- editing ---

        ''' <summary>Opens an editor over an unlocked cell: a drop-down list for combo cells, a text box for text, general and date cells.</summary>
        Private Sub StartEdit(r As Integer, c As Integer, Optional typed As String = Nothing)
            EndEdit(True)
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse r < 0 OrElse c < 0 OrElse r >= sv.RowCount OrElse c >= sv.ColumnCount OrElse sv.IsLocked(r, c) Then Return
            Dim ct = sv.GetCellType(r, c), rect = CellRect(sv, r, c), f = If(sv.GetFont(r, c), Font)
            If rect.IsEmpty Then Return
            Dim ed As Control
            If TypeOf ct Is CT.ComboBoxCellType Then
                Dim cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Bounds = rect, .Font = f}
                cb.Items.AddRange(DirectCast(ct, CT.ComboBoxCellType).Items)
                cb.SelectedItem = sv.GetText(r, c)
                AddHandler cb.SelectionChangeCommitted, Sub() EndEdit(True)
                AddHandler cb.DropDownClosed, Sub() BeginInvoke(New Action(Sub() EndEdit(True)))
                ed = cb
            ElseIf ct Is Nothing OrElse TypeOf ct Is CT.GeneralCellType OrElse TypeOf ct Is CT.DateTimeCellType Then
                Dim tb As New TextBox With {.Bounds = rect, .Font = f, .Text = If(typed, sv.GetText(r, c))}
                AddHandler tb.KeyDown, Sub(s, ke)
                                           If ke.KeyCode = Keys.Enter OrElse ke.KeyCode = Keys.Escape Then
                                               ke.Handled = True : ke.SuppressKeyPress = True
                                               EndEdit(ke.KeyCode = Keys.Enter) : Focus()
                                           End If
                                       End Sub
                ed = tb
            Else
                Return
            End If
            editor = ed : editRow = r : editCol = c
            AddHandler ed.LostFocus, Sub() EndEdit(True)
            Controls.Add(ed) : ed.Focus()
            If TypeOf ed Is TextBox Then
                DirectCast(ed, TextBox).SelectionStart = ed.Text.Length
            Else
                DirectCast(ed, ComboBox).DroppedDown = True
            End If
        End Sub

        ''' <summary>Closes the editor, storing its text (parsed by the cell type) or chosen item into the cell when commit is set.</summary>
        Private Sub EndEdit(commit As Boolean)
            Dim ed = editor
            If ed Is Nothing Then Return
            editor = Nothing
            Dim sv = ActiveSheet
            If commit AndAlso sv IsNot Nothing AndAlso editRow < sv.RowCount AndAlso editCol < sv.ColumnCount Then
                Dim cb = TryCast(ed, ComboBox)
                If cb Is Nothing Then
                    sv.Cells(editRow, editCol).Text = ed.Text
                ElseIf cb.SelectedIndex >= 0 Then
                    sv.Cells(editRow, editCol).Value = cb.SelectedItem.ToString()
                End If
            End If
            ed.Visible = False
            Controls.Remove(ed)
            BeginInvoke(New Action(AddressOf ed.Dispose))
        End Sub
    End Class
End Namespace

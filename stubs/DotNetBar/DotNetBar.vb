' Stand-in for DevComponents.DotNetBar's OfficeForm, ButtonX, BaseItem, ButtonItem, LabelX and PanelEx,
' built on the Windows Forms Form, Button, Label and Panel.
Namespace DevComponents.DotNetBar
    Public Class OfficeForm
        Inherits Form
        Public Property EnableGlass As Boolean
    End Class

    ''' <summary>An entry of ButtonX.SubItems; Click is raised when it is picked from the button's drop-down.</summary>
    Public Class BaseItem
        Public Property Name As String
        Public Property Text As String
        Public Property GlobalItem As Boolean
        Public Event Click As EventHandler

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
    End Class

    ''' <summary>
    ''' A Button. With SubItems, its right SubItemsExpandWidth pixels show an arrow; a click there opens a
    ''' drop-down of the items instead of raising the button's Click.
    ''' </summary>
    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property CustomColorName As String
        Public Property EnableMarkup As Boolean
        Public Property Style As eDotNetBarStyle
        ''' <summary>
        ''' Symbol, SymbolColor and SymbolSize are only held, so no glyph is drawn on the button,
        ''' unlike the library's ButtonX, which draws the symbol beside the text.
        ''' </summary>
        Public Property Symbol As String
        Public Property SymbolColor As Color
        Public Property SymbolSize As Single
        ''' <summary>
        ''' Tooltip is only held, so no tip appears on hover here, whereas the library's ButtonX
        ''' shows it.
        ''' </summary>
        Public Property Tooltip As String
        Public Property SubItemsExpandWidth As Integer
        Public ReadOnly Property SubItems As New List(Of BaseItem)
        Private ReadOnly menu As New ContextMenuStrip
        Private onArrow As Boolean

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Private Function ArrowWidth() As Integer
            Return If(SubItems.Count > 0, SubItemsExpandWidth, 0)
        End Function

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            onArrow = ArrowWidth() > 0 AndAlso e.X >= Width - ArrowWidth()
            MyBase.OnMouseUp(e)
            onArrow = False
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If Not onArrow Then
                MyBase.OnClick(e)
                Return
            End If
            menu.Items.Clear()
            For Each item In SubItems
                Dim it = item
                menu.Items.Add(it.Text, Nothing, Sub() it.RaiseClick())
            Next
            menu.Show(Me, 0, Height)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim w = ArrowWidth()
            If w = 0 Then Return
            Dim x = Width - w, cx = Width - w \ 2, cy = Height \ 2
            e.Graphics.DrawLine(SystemPens.ControlDark, x, 4, x, Height - 5)
            Using b As New SolidBrush(ForeColor)
                e.Graphics.FillPolygon(b, {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)})
            End Using
        End Sub
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New BoxStyle
        ''' <summary>
        ''' Symbol and SymbolSize are only held, so this label draws no glyph, unlike the library's
        ''' LabelX.
        ''' </summary>
        Public Property Symbol As String
        Public Property SymbolSize As Single
    End Class

    ''' <summary>A Panel that draws its Text with Style.Font, Style.ForeColor.Color and Style.Alignment.</summary>
    Public Class PanelEx
        Inherits Panel
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New PanelStyle

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If String.IsNullOrEmpty(Text) Then Return
            Dim c = If(Style.ForeColor.Color.IsEmpty, ForeColor, Style.ForeColor.Color)
            Using b As New SolidBrush(c), f As New StringFormat With {.Alignment = Style.Alignment, .LineAlignment = StringAlignment.Center}
                e.Graphics.DrawString(Text, If(Style.Font, Font), b, ClientRectangle, f)
            End Using
        End Sub
    End Class
End Namespace

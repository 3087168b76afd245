' Stand-in for DevComponents.DotNetBar.Controls' TextBoxX, ComboBoxEx, CheckBoxX, ProgressBarX,
' CircularProgress and GroupPanel, built on the Windows Forms TextBox, ComboBox, CheckBox, ProgressBar,
' Control and GroupBox.
Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New BoxStyle
        ''' <summary>
        ''' PreventEnterBeep is only held: this stub does not silence the beep on Enter as the
        ''' library's TextBoxX does.
        ''' </summary>
        Public Property PreventEnterBeep As Boolean
        ''' <summary>
        ''' WatermarkText is only held, so an empty box shows no hint here, unlike DotNetBar's
        ''' TextBoxX, which shows this text in grey while the box is empty.
        ''' </summary>
        Public Property WatermarkText As String
    End Class

    ''' <summary>A ComboBox; items (ComboItem) show their Text. DrawMode is held only, the list draws itself.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle
        Public Shadows Property DrawMode As DrawMode
    End Class

    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New BoxStyle
        Public Property Style As eDotNetBarStyle
    End Class

    ''' <summary>A ProgressBar that writes its Text over the bar when TextVisible.</summary>
    Public Class ProgressBarX
        Inherits ProgressBar
        Public ReadOnly Property BackgroundStyle As New BoxStyle
        Private _textVisible As Boolean

        Public Property TextVisible As Boolean
            Get
                Return _textVisible
            End Get
            Set(value As Boolean)
                _textVisible = value
                Invalidate()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            If m.Msg <> &HF OrElse Not _textVisible OrElse String.IsNullOrEmpty(Text) Then Return
            Using g = CreateGraphics(), f As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(Text, Font, SystemBrushes.ControlText, ClientRectangle, f)
            End Using
        End Sub
    End Class

    ''' <summary>A busy sign: while Visible, an arc turns around the control's centre.</summary>
    Public Class CircularProgress
        Inherits Control
        Public ReadOnly Property BackgroundStyle As New BoxStyle
        Public Property Style As eDotNetBarStyle
        Private ReadOnly spin As New Timer With {.Interval = 100}

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            AddHandler spin.Tick, Sub() Invalidate()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            spin.Enabled = Visible
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim s = Math.Min(Width, Height) * 2 \ 3
            Using p As New Pen(SystemColors.Highlight, Math.Max(2, s \ 10))
                e.Graphics.DrawArc(p, (Width - s) \ 2, (Height - s) \ 2, s, s, (Environment.TickCount \ 100 Mod 12) * 30, 270)
            End Using
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then spin.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A GroupBox: its Text is the title over the grouped controls.</summary>
    Public Class GroupPanel
        Inherits GroupBox
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public Property DrawTitleBox As Boolean
        Public ReadOnly Property Style As New BoxStyle
        Public ReadOnly Property StyleMouseDown As New BoxStyle
        Public ReadOnly Property StyleMouseOver As New BoxStyle
    End Class
End Namespace

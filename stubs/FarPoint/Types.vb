' Stand-in for the small types of FarPoint Spread that the program names: enumerations, cell types
' (FarPoint.Win.Spread.CellType), the cell range (FarPoint.Win.Spread.Model), click event data,
' key map and scroll-bar settings. Cosmetic members only hold a value.
Namespace FarPoint.Win
    Public Enum VisualStyles
        Auto
        [On]
        Off
    End Enum

    Public Enum ButtonAlign
        Left
        Right
    End Enum

    ''' <summary>How an image cell draws its picture: Stretch fills the cell.</summary>
    Public Enum RenderStyle
        Normal
        Stretch
    End Enum
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    ''' <summary>Normal: a click only moves the active cell; the others also select the clicked row or cell. ReadOnly: no editing.</summary>
    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
        SingleSelect
        MultiSelect
        ExtendedSelect
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum NonEmptyItemFlag
        Data
    End Enum

    Public Enum CursorType
        Normal
        ColumnHeader
    End Enum

    Public Enum InputMapMode
        WhenFocused
    End Enum

    Public Enum DefaultSpreadSkins
        [Default]
        Office2016White
    End Enum

    Public Enum DefaultSkins
        [Default]
    End Enum

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public Sub New(row As Integer, column As Integer, button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean, Optional x As Integer = 0, Optional y As Integer = 0)
            Me.Row = row : Me.Column = column : Me.Button = button
            Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader : Me.X = x : Me.Y = y
        End Sub
        ''' <summary>Sheet row; 0 (the header row) for a column-header click.</summary>
        Public ReadOnly Property Row As Integer
        ''' <summary>Sheet column; 0 (the header column) for a row-header click.</summary>
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
    End Class

    Public Class Keystroke
        Public Sub New(key As Keys, modifiers As Keys)
            KeyData = key Or modifiers
        End Sub
        Public ReadOnly Property KeyData As Keys
    End Class

    ''' <summary>Actions a key can be mapped to; only copying the selection as text is carried out.</summary>
    Public Class SpreadActions
        Public Shared ReadOnly ClipboardCopyAsString As New SpreadActions
    End Class

    Public Class InputMap
        Private ReadOnly map As New Dictionary(Of Keys, Object)
        Public Sub Put(keystroke As Keystroke, action As Object)
            map(keystroke.KeyData) = action
        End Sub
        Friend Function Find(keyData As Keys) As Object
            Dim a As Object = Nothing
            map.TryGetValue(keyData, a)
            Return a
        End Function
    End Class

    Public Class FlatScrollBarRenderer
        Public Property BackColor As Color
    End Class

    Public Class FpScrollBarButtonCollection
        Public Sub New(buttons As String)
            Me.Buttons = buttons
        End Sub
        Public ReadOnly Property Buttons As String
    End Class

    ''' <summary>Settings of one scroll bar of the grid (cosmetic).</summary>
    Public Class ScrollBarSettings
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As FlatScrollBarRenderer
    End Class
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Enum SelectionPolicy
        [Single]
        Range
        MultiRange
    End Enum

    Public Enum SelectionUnit
        Cell
        Row
    End Enum

    ''' <summary>A block of cells; Column and ColumnCount are -1 when whole rows are selected.</summary>
    Public Class CellRange
        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row : Me.Column = column : Me.RowCount = rowCount : Me.ColumnCount = columnCount
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
    End Class
End Namespace

Namespace FarPoint.Win.Spread.CellType
    ''' <summary>Base of the cell types: turns a value into the text shown and typed text back into a value.</summary>
    Public MustInherit Class BaseCellType
        Public Overridable Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return Convert.ToString(value)
        End Function
        Public Overridable Function ParseText(text As String) As Object
            Return text
        End Function
    End Class

    Public Class GeneralCellType
        Inherits BaseCellType
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean
    End Class

    Public Class TextCellType
        Inherits GeneralCellType
    End Class

    ''' <summary>The value is the chosen item's text.</summary>
    Public Class ComboBoxCellType
        Inherits BaseCellType
        Public Property Items As String() = {}
        Public Property ItemData As String()
        Public Property AllowEditorVerticalAlign As Boolean
        Public Property ButtonAlign As ButtonAlign
    End Class

    ''' <summary>The value is a Boolean; a click on an unlocked cell toggles it.</summary>
    Public Class CheckBoxCellType
        Inherits BaseCellType
        Public Property Caption As String = ""
        Public Overrides Function ParseText(text As String) As Object
            Dim b As Boolean
            If Boolean.TryParse(text, b) Then Return b
            Return text
        End Function
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String = ""
        Public Property ButtonColor2 As Color
    End Class

    Public Enum DateTimeFormat
        ShortDate
        UserDefined
    End Enum

    ''' <summary>Shows a date (or a text that reads as one) in UserDefinedFormat, e.g. "HH:00".</summary>
    Public Class DateTimeCellType
        Inherits BaseCellType
        Public Property Calendar As Globalization.Calendar
        Public Property CalendarSurroundingDaysColor As Color
        Public Property DateTimeFormat As DateTimeFormat
        Public Property MaximumTime As TimeSpan
        Public Property TimeDefault As Date
        Public Property UserDefinedFormat As String = ""
        Public Overrides Function FormatValue(value As Object) As String
            If Not TypeOf value Is Date AndAlso (value Is Nothing OrElse Not IsDate(value)) Then Return MyBase.FormatValue(value)
            Return CDate(value).ToString(If(DateTimeFormat = DateTimeFormat.UserDefined, UserDefinedFormat, "d"))
        End Function
        Public Overrides Function ParseText(text As String) As Object
            If IsDate(text) Then Return CDate(text)
            Return text
        End Function
    End Class

    ''' <summary>Draws a Bitmap value; no text.</summary>
    Public Class ImageCellType
        Inherits BaseCellType
        Public Property Style As RenderStyle
        Public Overrides Function FormatValue(value As Object) As String
            If TypeOf value Is Image Then Return ""
            Return MyBase.FormatValue(value)
        End Function
    End Class
End Namespace

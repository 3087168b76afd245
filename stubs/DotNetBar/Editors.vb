' Stand-in for DevComponents.Editors.ComboItem and DevComponents.Editors.DateTimeAdv.DateTimeInput.
' DateTimeInput wraps a Windows Forms DateTimePicker and keeps its own Value, so it can hold
' Date.MinValue (Nothing), which the picker cannot.
Namespace DevComponents.Editors
    ''' <summary>A combo box entry, shown (and ToString'd) by its Text.</summary>
    Public Class ComboItem
        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
End Namespace

Namespace DevComponents.Editors.DateTimeAdv
    ''' <summary>
    ''' A date/time editor. It shows Value with CustomFormat when one is set, else with the culture's
    ''' pattern for Format; Date.MinValue shows blank when AllowEmptyState, else as its time of day.
    ''' The Time format edits with up/down arrows, the others with a drop-down calendar.
    ''' </summary>
    Public Class DateTimeInput
        Inherits UserControl
        Implements ComponentModel.ISupportInitialize
        Private ReadOnly picker As New DateTimePicker With {.Dock = DockStyle.Fill, .Format = DateTimePickerFormat.Custom}
        Private _value As Date = Date.MinValue
        Private _format As eDateTimePickerFormat = eDateTimePickerFormat.Short
        Private _customFormat As String = ""
        Private _allowEmptyState As Boolean = True
        Private showing As Boolean

        Public Property AutoAdvance As Boolean
        Public Property InputHorizontalAlignment As eHorizontalAlignment
        Public Property IsPopupCalendarOpen As Boolean
        Public Property Style As DotNetBar.eDotNetBarStyle
        Public ReadOnly Property BackgroundStyle As New DotNetBar.BoxStyle
        Public ReadOnly Property ButtonDropDown As New DropDownButtonSettings
        Public ReadOnly Property MonthCalendar As New CalendarSettings

        Public Sub New()
            Controls.Add(picker)
            Height = picker.PreferredHeight
            AddHandler picker.ValueChanged, AddressOf PickerChanged
            ShowValue()
        End Sub

        Public Property Value As Date
            Get
                Return _value
            End Get
            Set(v As Date)
                _value = v
                ShowValue()
            End Set
        End Property

        Public Property Format As eDateTimePickerFormat
            Get
                Return _format
            End Get
            Set(v As eDateTimePickerFormat)
                _format = v
                ShowValue()
            End Set
        End Property

        Public Property CustomFormat As String
            Get
                Return _customFormat
            End Get
            Set(v As String)
                _customFormat = v
                ShowValue()
            End Set
        End Property

        Public Property AllowEmptyState As Boolean
            Get
                Return _allowEmptyState
            End Get
            Set(v As Boolean)
                _allowEmptyState = v
                ShowValue()
            End Set
        End Property

        ''' <summary>The shown text; setting it parses it into Value ("" gives Date.MinValue).</summary>
        Public Overrides Property Text As String
            Get
                Return If(IsEmpty(), "", _value.ToString(Pattern()))
            End Get
            Set(v As String)
                Value = If(String.IsNullOrEmpty(v), Date.MinValue, Date.Parse(v))
            End Set
        End Property

        Private Function IsEmpty() As Boolean
            Return _allowEmptyState AndAlso _value = Date.MinValue
        End Function

        Private Function Pattern() As String
            If _customFormat <> "" Then Return _customFormat
            Dim info = Globalization.DateTimeFormatInfo.CurrentInfo
            Select Case _format
                Case eDateTimePickerFormat.Long : Return info.LongDatePattern
                Case eDateTimePickerFormat.Time : Return info.LongTimePattern
                Case Else : Return info.ShortDatePattern
            End Select
        End Function

        ' Dates before the picker's range (Date.MinValue) are shown as the same time on its first day.
        Private Sub ShowValue()
            showing = True
            picker.CustomFormat = If(IsEmpty(), " ", Pattern())
            picker.ShowUpDown = (_format = eDateTimePickerFormat.Time)
            picker.Value = If(_value < DateTimePicker.MinimumDateTime, DateTimePicker.MinimumDateTime.Date + _value.TimeOfDay, _value)
            showing = False
        End Sub

        ' A user edit. A time edited on an out-of-range Value keeps that Value's date.
        Private Sub PickerChanged(sender As Object, e As EventArgs)
            If showing Then Return
            Dim first = DateTimePicker.MinimumDateTime
            _value = If(_value < first AndAlso picker.Value.Date = first.Date, _value.Date + picker.Value.TimeOfDay, picker.Value)
            ShowValue()
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

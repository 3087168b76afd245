' Stand-in for the DotNetBar look settings: the enums the designers name (DevComponents.DotNetBar.e*,
' DevComponents.Editors.e*) and the style objects behind BackgroundStyle, Border, Style, StyleMouseOver,
' ButtonDropDown and MonthCalendar. All cosmetic: plain values that are held and not drawn.
Namespace DevComponents.DotNetBar
    ''' <summary>
    ''' Only some of the library's styles are declared here, and the library's enum has more, so a
    ''' designer value not listed here will not compile against this stub.
    ''' </summary>
    Public Enum eDotNetBarStyle
        OfficeXP
        Office2007
        VS2005
        Office2010
        Windows7
        Metro
        StyleManagerControlled
    End Enum

    Public Enum eButtonColor
        Flat
        Office2007WithBackground
        OrangeWithBackground
    End Enum

    Public Enum eColorSchemePart
        None
        BarBackground
        BarBackground2
        BarDockedBorder
        ItemText
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eBorderType
        None
        SingleLine
        Etched
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
    End Enum

    Public Enum eShortcut
        None = 0
        AltDown = Keys.Alt Or Keys.Down
    End Enum

    ''' <summary>BackgroundStyle, Border, GroupPanel.Style and the calendar styles.</summary>
    Public Class BoxStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
    End Class

    ''' <summary>One colour of PanelEx.Style: a colour or a scheme part.</summary>
    Public Class StyleColor
        Public Property Color As Color = Color.Empty
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>PanelEx.Style. Font, ForeColor.Color and Alignment are used to draw the panel's Text.</summary>
    Public Class PanelStyle
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public ReadOnly Property BackColor1 As New StyleColor
        Public ReadOnly Property BackColor2 As New StyleColor
        Public ReadOnly Property BorderColor As New StyleColor
        Public ReadOnly Property ForeColor As New StyleColor
        Public Property Border As eBorderType
        Public Property Font As Font
        Public Property GradientAngle As Integer
    End Class
End Namespace

Namespace DevComponents.Editors
    Public Enum eDateTimePickerFormat
        [Short]
        [Long]
        Time
        Custom
    End Enum

    Public Enum eHorizontalAlignment
        Near
        Left
        Center
    End Enum

    ''' <summary>DateTimeInput.ButtonDropDown.</summary>
    Public Class DropDownButtonSettings
        Public Property Shortcut As DotNetBar.eShortcut
        Public Property Visible As Boolean
    End Class

    ''' <summary>DateTimeInput.MonthCalendar.</summary>
    Public Class CalendarSettings
        Public ReadOnly Property BackgroundStyle As New DotNetBar.BoxStyle
        Public ReadOnly Property CommandsBackgroundStyle As New DotNetBar.BoxStyle
        Public ReadOnly Property NavigationBackgroundStyle As New DotNetBar.BoxStyle
        Public Property CalendarDimensions As Size
        Public Property ClearButtonVisible As Boolean
        Public Property TodayButtonVisible As Boolean
        Public Property DisplayMonth As Date
    End Class
End Namespace

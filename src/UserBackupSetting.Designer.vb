<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserBackupSetting
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim FlatScrollBarRenderer5 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer6 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.PnlTitle = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.chkEndTime = New System.Windows.Forms.CheckBox()
        Me.dtiOperateTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.chkUse = New System.Windows.Forms.CheckBox()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCompress = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.BtnPath1 = New DevComponents.DotNetBar.ButtonX()
        Me.DtiPath = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.TxtPath = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCycle = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.PnlSettingNew = New System.Windows.Forms.Panel()
        Me.cmdDown = New DevComponents.DotNetBar.ButtonX()
        Me.cmdUp = New DevComponents.DotNetBar.ButtonX()
        Me.SprDBList = New FarPoint.Win.Spread.FpSpread()
        Me.SprDBList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SprSettingNew = New FarPoint.Win.Spread.FpSpread()
        Me.SprSettingNew_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ChkDateCheck = New System.Windows.Forms.CheckBox()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.lblTblName = New DevComponents.DotNetBar.LabelX()
        Me.PnlSettingKijon = New System.Windows.Forms.Panel()
        Me.SprSettingPast = New FarPoint.Win.Spread.FpSpread()
        Me.SprSettingPast_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CmdSetKijonAdd = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.CmsUpDown = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsmUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmAllDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmsMove = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsmAllMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmsKijon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsmKijonDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmKijonAllDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.PnlTitle.SuspendLayout()
        CType(Me.dtiOperateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtiPath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlSettingNew.SuspendLayout()
        CType(Me.SprDBList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDBList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprSettingNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprSettingNew_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PnlSettingKijon.SuspendLayout()
        CType(Me.SprSettingPast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprSettingPast_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.CmsUpDown.SuspendLayout()
        Me.CmsMove.SuspendLayout()
        Me.CmsKijon.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlTitle
        '
        Me.PnlTitle.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlTitle.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PnlTitle.Controls.Add(Me.LabelX7)
        Me.PnlTitle.Controls.Add(Me.chkEndTime)
        Me.PnlTitle.Controls.Add(Me.dtiOperateTime)
        Me.PnlTitle.Controls.Add(Me.LabelX6)
        Me.PnlTitle.Controls.Add(Me.chkUse)
        Me.PnlTitle.Controls.Add(Me.LabelX4)
        Me.PnlTitle.Controls.Add(Me.cmbCompress)
        Me.PnlTitle.Controls.Add(Me.BtnPath1)
        Me.PnlTitle.Controls.Add(Me.DtiPath)
        Me.PnlTitle.Controls.Add(Me.TxtPath)
        Me.PnlTitle.Controls.Add(Me.LabelX5)
        Me.PnlTitle.Controls.Add(Me.LabelX1)
        Me.PnlTitle.Controls.Add(Me.cmbCycle)
        Me.PnlTitle.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(514, 78)
        Me.PnlTitle.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PnlTitle.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlTitle.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlTitle.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PnlTitle.Style.Font = New System.Drawing.Font("맑은 고딕", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PnlTitle.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlTitle.Style.GradientAngle = 90
        Me.PnlTitle.TabIndex = 312
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(268, 53)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(240, 22)
        Me.LabelX7.TabIndex = 329
        Me.LabelX7.Text = "(지정한 시간(시,분)동안 작동하고 종료)"
        '
        'chkEndTime
        '
        Me.chkEndTime.AutoSize = True
        Me.chkEndTime.Location = New System.Drawing.Point(3, 54)
        Me.chkEndTime.Name = "chkEndTime"
        Me.chkEndTime.Size = New System.Drawing.Size(100, 16)
        Me.chkEndTime.TabIndex = 328
        Me.chkEndTime.Text = "작동시간 지정"
        Me.chkEndTime.UseVisualStyleBackColor = True
        '
        'dtiOperateTime
        '
        Me.dtiOperateTime.AllowEmptyState = False
        Me.dtiOperateTime.AutoAdvance = True
        '
        '
        '
        Me.dtiOperateTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiOperateTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiOperateTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiOperateTime.CustomFormat = "HH:mm"
        Me.dtiOperateTime.Format = DevComponents.Editors.eDateTimePickerFormat.Time
        Me.dtiOperateTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Near
        Me.dtiOperateTime.IsPopupCalendarOpen = False
        Me.dtiOperateTime.Location = New System.Drawing.Point(203, 54)
        '
        '
        '
        Me.dtiOperateTime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiOperateTime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiOperateTime.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtiOperateTime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiOperateTime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiOperateTime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiOperateTime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiOperateTime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiOperateTime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiOperateTime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiOperateTime.MonthCalendar.DisplayMonth = New Date(2019, 6, 1, 0, 0, 0, 0)
        Me.dtiOperateTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiOperateTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiOperateTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiOperateTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiOperateTime.MonthCalendar.TodayButtonVisible = True
        Me.dtiOperateTime.Name = "dtiOperateTime"
        Me.dtiOperateTime.Size = New System.Drawing.Size(64, 21)
        Me.dtiOperateTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.dtiOperateTime.TabIndex = 327
        Me.dtiOperateTime.Value = New Date(CType(0, Long))
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX6.Location = New System.Drawing.Point(109, 56)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(88, 19)
        Me.LabelX6.TabIndex = 326
        Me.LabelX6.Text = "백업작동시간"
        '
        'chkUse
        '
        Me.chkUse.AutoSize = True
        Me.chkUse.Location = New System.Drawing.Point(431, 30)
        Me.chkUse.Name = "chkUse"
        Me.chkUse.Size = New System.Drawing.Size(72, 16)
        Me.chkUse.TabIndex = 325
        Me.chkUse.Text = "사용안함"
        Me.chkUse.UseVisualStyleBackColor = True
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX4.Location = New System.Drawing.Point(170, 30)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(61, 19)
        Me.LabelX4.TabIndex = 322
        Me.LabelX4.Text = "압축옵션"
        '
        'cmbCompress
        '
        Me.cmbCompress.DisplayMember = "Text"
        Me.cmbCompress.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCompress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompress.ForeColor = System.Drawing.Color.Black
        Me.cmbCompress.FormattingEnabled = True
        Me.cmbCompress.ItemHeight = 16
        Me.cmbCompress.Items.AddRange(New Object() {Me.ComboItem4, Me.ComboItem5, Me.ComboItem6})
        Me.cmbCompress.Location = New System.Drawing.Point(240, 27)
        Me.cmbCompress.Name = "cmbCompress"
        Me.cmbCompress.Size = New System.Drawing.Size(185, 22)
        Me.cmbCompress.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbCompress.TabIndex = 323
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "테이블별 백업 및 압축"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "테이블별 백업 및 DB단위 압축"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "DB별 백업 및 압축"
        '
        'BtnPath1
        '
        Me.BtnPath1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPath1.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnPath1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnPath1.Location = New System.Drawing.Point(431, 3)
        Me.BtnPath1.Name = "BtnPath1"
        Me.BtnPath1.Size = New System.Drawing.Size(61, 21)
        Me.BtnPath1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.BtnPath1.TabIndex = 319
        Me.BtnPath1.Text = "경로찾기"
        Me.BtnPath1.TextColor = System.Drawing.Color.White
        '
        'DtiPath
        '
        Me.DtiPath.AllowEmptyState = False
        Me.DtiPath.AutoAdvance = True
        '
        '
        '
        Me.DtiPath.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DtiPath.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.DtiPath.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DtiPath.CustomFormat = "HH:mm"
        Me.DtiPath.Format = DevComponents.Editors.eDateTimePickerFormat.Time
        Me.DtiPath.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Near
        Me.DtiPath.IsPopupCalendarOpen = False
        Me.DtiPath.Location = New System.Drawing.Point(73, 3)
        '
        '
        '
        Me.DtiPath.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DtiPath.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.DtiPath.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DtiPath.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DtiPath.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DtiPath.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DtiPath.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DtiPath.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DtiPath.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath.MonthCalendar.DisplayMonth = New Date(2019, 6, 1, 0, 0, 0, 0)
        Me.DtiPath.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DtiPath.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DtiPath.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DtiPath.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath.MonthCalendar.TodayButtonVisible = True
        Me.DtiPath.Name = "DtiPath"
        Me.DtiPath.Size = New System.Drawing.Size(90, 21)
        Me.DtiPath.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.DtiPath.TabIndex = 318
        Me.DtiPath.Value = New Date(CType(0, Long))
        '
        'TxtPath
        '
        '
        '
        '
        Me.TxtPath.Border.Class = "TextBoxBorder"
        Me.TxtPath.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtPath.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtPath.Location = New System.Drawing.Point(169, 3)
        Me.TxtPath.Name = "TxtPath"
        Me.TxtPath.PreventEnterBeep = True
        Me.TxtPath.Size = New System.Drawing.Size(256, 21)
        Me.TxtPath.TabIndex = 311
        Me.TxtPath.WatermarkText = "데이터를 백업할 경로를 입력해주세요."
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX5.Location = New System.Drawing.Point(6, 5)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(61, 19)
        Me.LabelX5.TabIndex = 316
        Me.LabelX5.Text = "백업경로"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX1.Location = New System.Drawing.Point(6, 31)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(61, 19)
        Me.LabelX1.TabIndex = 313
        Me.LabelX1.Text = "백업주기"
        '
        'cmbCycle
        '
        Me.cmbCycle.DisplayMember = "Text"
        Me.cmbCycle.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCycle.ForeColor = System.Drawing.Color.Black
        Me.cmbCycle.FormattingEnabled = True
        Me.cmbCycle.ItemHeight = 16
        Me.cmbCycle.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3})
        Me.cmbCycle.Location = New System.Drawing.Point(73, 28)
        Me.cmbCycle.Name = "cmbCycle"
        Me.cmbCycle.Size = New System.Drawing.Size(90, 22)
        Me.cmbCycle.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbCycle.TabIndex = 314
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "5일간격"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "7일간격"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "10일간격"
        '
        'PnlSettingNew
        '
        Me.PnlSettingNew.Controls.Add(Me.cmdDown)
        Me.PnlSettingNew.Controls.Add(Me.cmdUp)
        Me.PnlSettingNew.Controls.Add(Me.SprDBList)
        Me.PnlSettingNew.Controls.Add(Me.SprSettingNew)
        Me.PnlSettingNew.Controls.Add(Me.Panel2)
        Me.PnlSettingNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlSettingNew.Location = New System.Drawing.Point(0, 78)
        Me.PnlSettingNew.Name = "PnlSettingNew"
        Me.PnlSettingNew.Size = New System.Drawing.Size(514, 296)
        Me.PnlSettingNew.TabIndex = 333
        '
        'cmdDown
        '
        Me.cmdDown.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDown.BackColor = System.Drawing.Color.Transparent
        Me.cmdDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdDown.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdDown.CustomColorName = "MyColors1"
        Me.cmdDown.EnableMarkup = False
        Me.cmdDown.Location = New System.Drawing.Point(255, 71)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(34, 34)
        Me.cmdDown.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cmdDown.SubItemsExpandWidth = 0
        Me.cmdDown.Symbol = ChrW(61539)
        Me.cmdDown.SymbolColor = System.Drawing.Color.Blue
        Me.cmdDown.SymbolSize = 15.0!
        Me.cmdDown.TabIndex = 346
        Me.cmdDown.Tag = "0"
        '
        'cmdUp
        '
        Me.cmdUp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUp.BackColor = System.Drawing.Color.Transparent
        Me.cmdUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdUp.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdUp.CustomColorName = "MyColors1"
        Me.cmdUp.EnableMarkup = False
        Me.cmdUp.Location = New System.Drawing.Point(255, 31)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(34, 34)
        Me.cmdUp.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cmdUp.SubItemsExpandWidth = 0
        Me.cmdUp.Symbol = ChrW(61538)
        Me.cmdUp.SymbolColor = System.Drawing.Color.Blue
        Me.cmdUp.SymbolSize = 15.0!
        Me.cmdUp.TabIndex = 345
        Me.cmdUp.Tag = "0"
        '
        'SprDBList
        '
        Me.SprDBList.AccessibleDescription = "SprSettingNew, Sheet1, Row 0, Column 0, "
        Me.SprDBList.Dock = System.Windows.Forms.DockStyle.Left
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDBList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprDBList.HorizontalScrollBar.Name = ""
        Me.SprDBList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.SprDBList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDBList.Location = New System.Drawing.Point(0, 25)
        Me.SprDBList.Name = "SprDBList"
        Me.SprDBList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDBList_Sheet1})
        Me.SprDBList.Size = New System.Drawing.Size(214, 271)
        Me.SprDBList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprDBList.TabIndex = 344
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDBList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprDBList.VerticalScrollBar.Name = ""
        Me.SprDBList.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.SprDBList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SprDBList_Sheet1
        '
        Me.SprDBList_Sheet1.Reset()
        Me.SprDBList_Sheet1.SheetName = "Sheet1"
        Me.SprDBList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprDBList_Sheet1.ColumnCount = 13
        Me.SprDBList_Sheet1.RowCount = 0
        Me.SprDBList_Sheet1.ActiveColumnIndex = -1
        Me.SprDBList_Sheet1.ActiveRowIndex = -1
        Me.SprDBList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SprDBList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprDBList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprDBList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprDBList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprDBList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "서버 DB리스트"
        Me.SprDBList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.SprDBList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.Columns.Get(0).Label = "서버 DB리스트"
        Me.SprDBList_Sheet1.Columns.Get(0).Locked = True
        Me.SprDBList_Sheet1.Columns.Get(0).Tag = "DB리스트"
        Me.SprDBList_Sheet1.Columns.Get(0).Width = 150.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "불러오기"
        Me.SprDBList_Sheet1.Columns.Get(1).CellType = ButtonCellType1
        Me.SprDBList_Sheet1.Columns.Get(1).Label = " "
        Me.SprDBList_Sheet1.Columns.Get(1).Tag = "DB선택"
        Me.SprDBList_Sheet1.Columns.Get(1).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(2).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(3).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(4).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(5).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(6).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(7).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(8).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(9).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(10).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(11).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(12).Visible = False
        Me.SprDBList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.DefaultStyle.Locked = False
        Me.SprDBList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprDBList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprDBList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SprDBList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprDBList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprDBList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprDBList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprDBList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprDBList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.SheetCornerStyle.Locked = False
        Me.SprDBList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprDBList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SprSettingNew
        '
        Me.SprSettingNew.AccessibleDescription = "SprSettingNew, Sheet1, Row 0, Column 0, "
        Me.SprSettingNew.Dock = System.Windows.Forms.DockStyle.Right
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprSettingNew.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprSettingNew.HorizontalScrollBar.Name = ""
        Me.SprSettingNew.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.SprSettingNew.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprSettingNew.Location = New System.Drawing.Point(295, 25)
        Me.SprSettingNew.Name = "SprSettingNew"
        Me.SprSettingNew.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprSettingNew_Sheet1})
        Me.SprSettingNew.Size = New System.Drawing.Size(219, 271)
        Me.SprSettingNew.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprSettingNew.TabIndex = 343
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprSettingNew.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprSettingNew.VerticalScrollBar.Name = ""
        Me.SprSettingNew.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        Me.SprSettingNew.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SprSettingNew_Sheet1
        '
        Me.SprSettingNew_Sheet1.Reset()
        Me.SprSettingNew_Sheet1.SheetName = "Sheet1"
        Me.SprSettingNew_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprSettingNew_Sheet1.ColumnCount = 13
        Me.SprSettingNew_Sheet1.RowCount = 0
        Me.SprSettingNew_Sheet1.ActiveColumnIndex = -1
        Me.SprSettingNew_Sheet1.ActiveRowIndex = -1
        Me.SprSettingNew_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SprSettingNew_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingNew_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprSettingNew_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprSettingNew_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingNew_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingNew_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprSettingNew_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprSettingNew_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingNew_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "백업할 DB 리스트"
        Me.SprSettingNew_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.SprSettingNew_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingNew_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprSettingNew_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprSettingNew_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingNew_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.Columns.Get(0).Label = "백업할 DB 리스트"
        Me.SprSettingNew_Sheet1.Columns.Get(0).Locked = True
        Me.SprSettingNew_Sheet1.Columns.Get(0).Tag = "DB리스트"
        Me.SprSettingNew_Sheet1.Columns.Get(0).Width = 150.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "불러오기"
        Me.SprSettingNew_Sheet1.Columns.Get(1).CellType = ButtonCellType2
        Me.SprSettingNew_Sheet1.Columns.Get(1).Label = " "
        Me.SprSettingNew_Sheet1.Columns.Get(1).Tag = "DB선택"
        Me.SprSettingNew_Sheet1.Columns.Get(1).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(2).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(3).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(4).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(5).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(6).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(7).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(8).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(9).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(10).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(11).Visible = False
        Me.SprSettingNew_Sheet1.Columns.Get(12).Visible = False
        Me.SprSettingNew_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.DefaultStyle.Locked = False
        Me.SprSettingNew_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprSettingNew_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingNew_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprSettingNew_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SprSettingNew_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingNew_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingNew_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprSettingNew_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprSettingNew_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingNew_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprSettingNew_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingNew_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprSettingNew_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprSettingNew_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingNew_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingNew_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingNew_Sheet1.SheetCornerStyle.Locked = False
        Me.SprSettingNew_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprSettingNew_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingNew_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingNew_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ChkDateCheck)
        Me.Panel2.Controls.Add(Me.LabelX3)
        Me.Panel2.Controls.Add(Me.lblTblName)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(514, 25)
        Me.Panel2.TabIndex = 342
        '
        'ChkDateCheck
        '
        Me.ChkDateCheck.AutoSize = True
        Me.ChkDateCheck.Location = New System.Drawing.Point(384, 3)
        Me.ChkDateCheck.Name = "ChkDateCheck"
        Me.ChkDateCheck.Size = New System.Drawing.Size(120, 16)
        Me.ChkDateCheck.TabIndex = 324
        Me.ChkDateCheck.Text = "날짜비교없이진행"
        Me.ChkDateCheck.UseVisualStyleBackColor = True
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelX3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(140, 0)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(238, 25)
        Me.LabelX3.TabIndex = 28
        Me.LabelX3.Text = "(백업할 DB를 우측 리스트로 나열하세요)"
        '
        'lblTblName
        '
        Me.lblTblName.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTblName.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTblName.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTblName.ForeColor = System.Drawing.Color.Black
        Me.lblTblName.Location = New System.Drawing.Point(0, 0)
        Me.lblTblName.Name = "lblTblName"
        Me.lblTblName.Size = New System.Drawing.Size(140, 25)
        Me.lblTblName.TabIndex = 27
        Me.lblTblName.Text = "신규 방식 백업 설정 "
        '
        'PnlSettingKijon
        '
        Me.PnlSettingKijon.Controls.Add(Me.SprSettingPast)
        Me.PnlSettingKijon.Controls.Add(Me.Panel3)
        Me.PnlSettingKijon.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlSettingKijon.Location = New System.Drawing.Point(0, 374)
        Me.PnlSettingKijon.Name = "PnlSettingKijon"
        Me.PnlSettingKijon.Size = New System.Drawing.Size(514, 148)
        Me.PnlSettingKijon.TabIndex = 343
        '
        'SprSettingPast
        '
        Me.SprSettingPast.AccessibleDescription = "SprSettingPast, Sheet1, Row 0, Column 0, "
        Me.SprSettingPast.Dock = System.Windows.Forms.DockStyle.Fill
        FlatScrollBarRenderer5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprSettingPast.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprSettingPast.HorizontalScrollBar.Name = ""
        Me.SprSettingPast.HorizontalScrollBar.Renderer = FlatScrollBarRenderer5
        Me.SprSettingPast.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprSettingPast.Location = New System.Drawing.Point(0, 25)
        Me.SprSettingPast.Name = "SprSettingPast"
        Me.SprSettingPast.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprSettingPast_Sheet1})
        Me.SprSettingPast.Size = New System.Drawing.Size(514, 123)
        Me.SprSettingPast.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprSettingPast.TabIndex = 343
        FlatScrollBarRenderer6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprSettingPast.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprSettingPast.VerticalScrollBar.Name = ""
        Me.SprSettingPast.VerticalScrollBar.Renderer = FlatScrollBarRenderer6
        Me.SprSettingPast.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SprSettingPast_Sheet1
        '
        Me.SprSettingPast_Sheet1.Reset()
        Me.SprSettingPast_Sheet1.SheetName = "Sheet1"
        Me.SprSettingPast_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprSettingPast_Sheet1.ColumnCount = 13
        Me.SprSettingPast_Sheet1.RowCount = 0
        Me.SprSettingPast_Sheet1.ActiveColumnIndex = -1
        Me.SprSettingPast_Sheet1.ActiveRowIndex = -1
        Me.SprSettingPast_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SprSettingPast_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingPast_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprSettingPast_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprSettingPast_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingPast_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingPast_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprSettingPast_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprSettingPast_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingPast_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "파일데이터 경로"
        Me.SprSettingPast_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "백업이름"
        Me.SprSettingPast_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingPast_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprSettingPast_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprSettingPast_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingPast_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.Columns.Get(0).Label = "파일데이터 경로"
        Me.SprSettingPast_Sheet1.Columns.Get(0).Tag = "파일데이터경로"
        Me.SprSettingPast_Sheet1.Columns.Get(0).Width = 330.0!
        Me.SprSettingPast_Sheet1.Columns.Get(1).Label = "백업이름"
        Me.SprSettingPast_Sheet1.Columns.Get(1).Tag = "백업이름"
        Me.SprSettingPast_Sheet1.Columns.Get(1).Width = 120.0!
        Me.SprSettingPast_Sheet1.Columns.Get(2).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(3).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(4).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(5).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(6).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(7).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(8).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(9).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(10).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(11).Visible = False
        Me.SprSettingPast_Sheet1.Columns.Get(12).Visible = False
        Me.SprSettingPast_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.DefaultStyle.Locked = False
        Me.SprSettingPast_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprSettingPast_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingPast_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprSettingPast_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SprSettingPast_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingPast_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingPast_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprSettingPast_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprSettingPast_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingPast_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprSettingPast_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingPast_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprSettingPast_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprSettingPast_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingPast_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprSettingPast_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprSettingPast_Sheet1.SheetCornerStyle.Locked = False
        Me.SprSettingPast_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprSettingPast_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprSettingPast_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprSettingPast_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CmdSetKijonAdd)
        Me.Panel3.Controls.Add(Me.LabelX2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(514, 25)
        Me.Panel3.TabIndex = 342
        '
        'CmdSetKijonAdd
        '
        Me.CmdSetKijonAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSetKijonAdd.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.CmdSetKijonAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.CmdSetKijonAdd.Location = New System.Drawing.Point(146, 1)
        Me.CmdSetKijonAdd.Name = "CmdSetKijonAdd"
        Me.CmdSetKijonAdd.Size = New System.Drawing.Size(61, 21)
        Me.CmdSetKijonAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.CmdSetKijonAdd.TabIndex = 337
        Me.CmdSetKijonAdd.Text = "설정 추가"
        Me.CmdSetKijonAdd.TextColor = System.Drawing.Color.White
        Me.CmdSetKijonAdd.Tooltip = "eClick 데이터 경로찾기"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelX2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(0, 0)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(140, 25)
        Me.LabelX2.TabIndex = 27
        Me.LabelX2.Text = "기존 방식 백업 설정"
        '
        'CmsUpDown
        '
        Me.CmsUpDown.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmUp, Me.TsmDown, Me.TsmDelete, Me.TsmAllDelete})
        Me.CmsUpDown.Name = "CmsUpDown"
        Me.CmsUpDown.Size = New System.Drawing.Size(174, 92)
        '
        'TsmUp
        '
        Me.TsmUp.Name = "TsmUp"
        Me.TsmUp.Size = New System.Drawing.Size(173, 22)
        Me.TsmUp.Text = "↑우선순위 위로"
        '
        'TsmDown
        '
        Me.TsmDown.Name = "TsmDown"
        Me.TsmDown.Size = New System.Drawing.Size(173, 22)
        Me.TsmDown.Text = "↓우선순위 아래로"
        '
        'TsmDelete
        '
        Me.TsmDelete.Name = "TsmDelete"
        Me.TsmDelete.Size = New System.Drawing.Size(173, 22)
        Me.TsmDelete.Text = "선택삭제"
        '
        'TsmAllDelete
        '
        Me.TsmAllDelete.Name = "TsmAllDelete"
        Me.TsmAllDelete.Size = New System.Drawing.Size(173, 22)
        Me.TsmAllDelete.Text = "전체삭제"
        '
        'CmsMove
        '
        Me.CmsMove.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmAllMove, Me.TsmMove})
        Me.CmsMove.Name = "CmsMove"
        Me.CmsMove.Size = New System.Drawing.Size(123, 48)
        '
        'TsmAllMove
        '
        Me.TsmAllMove.Name = "TsmAllMove"
        Me.TsmAllMove.Size = New System.Drawing.Size(122, 22)
        Me.TsmAllMove.Text = "전체이동"
        '
        'TsmMove
        '
        Me.TsmMove.Name = "TsmMove"
        Me.TsmMove.Size = New System.Drawing.Size(122, 22)
        Me.TsmMove.Text = "선택이동"
        '
        'CmsKijon
        '
        Me.CmsKijon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmKijonDel, Me.TsmKijonAllDel})
        Me.CmsKijon.Name = "CmsUpDown"
        Me.CmsKijon.Size = New System.Drawing.Size(123, 48)
        '
        'TsmKijonDel
        '
        Me.TsmKijonDel.Name = "TsmKijonDel"
        Me.TsmKijonDel.Size = New System.Drawing.Size(122, 22)
        Me.TsmKijonDel.Text = "선택삭제"
        '
        'TsmKijonAllDel
        '
        Me.TsmKijonAllDel.Name = "TsmKijonAllDel"
        Me.TsmKijonAllDel.Size = New System.Drawing.Size(122, 22)
        Me.TsmKijonAllDel.Text = "전체삭제"
        '
        'UserBackupSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Controls.Add(Me.PnlSettingNew)
        Me.Controls.Add(Me.PnlSettingKijon)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "UserBackupSetting"
        Me.Size = New System.Drawing.Size(514, 522)
        Me.PnlTitle.ResumeLayout(False)
        Me.PnlTitle.PerformLayout()
        CType(Me.dtiOperateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtiPath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlSettingNew.ResumeLayout(False)
        CType(Me.SprDBList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDBList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprSettingNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprSettingNew_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PnlSettingKijon.ResumeLayout(False)
        CType(Me.SprSettingPast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprSettingPast_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.CmsUpDown.ResumeLayout(False)
        Me.CmsMove.ResumeLayout(False)
        Me.CmsKijon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PnlSettingNew As Panel
    Friend WithEvents SprSettingNew As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprSettingNew_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblTblName As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnPath1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DtiPath As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents TxtPath As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbCycle As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents PnlSettingKijon As Panel
    Friend WithEvents SprSettingPast As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprSettingPast_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel3 As Panel
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmdSetKijonAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents SprDBList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprDBList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmdDown As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdUp As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmsUpDown As ContextMenuStrip
    Friend WithEvents TsmUp As ToolStripMenuItem
    Friend WithEvents TsmDown As ToolStripMenuItem
    Friend WithEvents CmsMove As ContextMenuStrip
    Friend WithEvents TsmAllMove As ToolStripMenuItem
    Friend WithEvents TsmMove As ToolStripMenuItem
    Friend WithEvents TsmDelete As ToolStripMenuItem
    Friend WithEvents TsmAllDelete As ToolStripMenuItem
    Friend WithEvents CmsKijon As ContextMenuStrip
    Friend WithEvents TsmKijonDel As ToolStripMenuItem
    Friend WithEvents TsmKijonAllDel As ToolStripMenuItem
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbCompress As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ChkDateCheck As CheckBox
    Friend WithEvents chkUse As CheckBox
    Friend WithEvents chkEndTime As CheckBox
    Friend WithEvents dtiOperateTime As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
End Class

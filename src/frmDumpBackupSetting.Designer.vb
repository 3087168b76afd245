<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDumpBackupSetting
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDumpBackupSetting))
        Me.GrpPath = New System.Windows.Forms.GroupBox()
        Me.optDefault = New System.Windows.Forms.RadioButton()
        Me.optFileCopy = New System.Windows.Forms.RadioButton()
        Me.CmsUpDown = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.BtnFilecopy = New DevComponents.DotNetBar.ButtonX()
        Me.TxtFilecopy = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFilecopy = New DevComponents.DotNetBar.LabelX()
        Me.BtnChartPath = New DevComponents.DotNetBar.ButtonX()
        Me.TxtChartpath = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmbChart = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.BtnCapturepath = New DevComponents.DotNetBar.ButtonX()
        Me.TxtCapturepath = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmbCapture = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.BtnPath2 = New DevComponents.DotNetBar.ButtonX()
        Me.BtnPath1 = New DevComponents.DotNetBar.ButtonX()
        Me.CmbCycle = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.DtiPath2 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.TxtPath2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DtiPath1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.TxtPath1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.PnlTitle = New DevComponents.DotNetBar.PanelEx()
        Me.CmdBackup = New DevComponents.DotNetBar.ButtonX()
        Me.CmdScheduler = New DevComponents.DotNetBar.ButtonX()
        Me.CmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.CmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.CmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.GrpPath.SuspendLayout()
        Me.CmsUpDown.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DtiPath2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtiPath1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpPath
        '
        Me.GrpPath.Controls.Add(Me.optDefault)
        Me.GrpPath.Controls.Add(Me.optFileCopy)
        Me.GrpPath.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GrpPath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.GrpPath.Location = New System.Drawing.Point(128, 3)
        Me.GrpPath.Name = "GrpPath"
        Me.GrpPath.Size = New System.Drawing.Size(290, 36)
        Me.GrpPath.TabIndex = 299
        Me.GrpPath.TabStop = False
        '
        'optDefault
        '
        Me.optDefault.AutoSize = True
        Me.optDefault.Checked = True
        Me.optDefault.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.optDefault.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.optDefault.Location = New System.Drawing.Point(6, 11)
        Me.optDefault.Name = "optDefault"
        Me.optDefault.Size = New System.Drawing.Size(114, 17)
        Me.optDefault.TabIndex = 1
        Me.optDefault.TabStop = True
        Me.optDefault.Text = "신규 백업방식"
        Me.optDefault.UseVisualStyleBackColor = True
        '
        'optFileCopy
        '
        Me.optFileCopy.AutoSize = True
        Me.optFileCopy.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.optFileCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.optFileCopy.Location = New System.Drawing.Point(126, 11)
        Me.optFileCopy.Name = "optFileCopy"
        Me.optFileCopy.Size = New System.Drawing.Size(114, 17)
        Me.optFileCopy.TabIndex = 2
        Me.optFileCopy.Text = "기존 백업방식"
        Me.optFileCopy.UseVisualStyleBackColor = True
        '
        'CmsUpDown
        '
        Me.CmsUpDown.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.CmsUpDown.Name = "CmsUpDown"
        Me.CmsUpDown.Size = New System.Drawing.Size(174, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem1.Text = "↑우선순위 위로"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem2.Text = "↓우선순위 아래로"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BtnFilecopy)
        Me.Panel4.Controls.Add(Me.TxtFilecopy)
        Me.Panel4.Controls.Add(Me.lblFilecopy)
        Me.Panel4.Controls.Add(Me.BtnChartPath)
        Me.Panel4.Controls.Add(Me.TxtChartpath)
        Me.Panel4.Controls.Add(Me.CmbChart)
        Me.Panel4.Controls.Add(Me.LabelX1)
        Me.Panel4.Controls.Add(Me.BtnCapturepath)
        Me.Panel4.Controls.Add(Me.TxtCapturepath)
        Me.Panel4.Controls.Add(Me.CmbCapture)
        Me.Panel4.Controls.Add(Me.LabelX6)
        Me.Panel4.Controls.Add(Me.BtnPath2)
        Me.Panel4.Controls.Add(Me.BtnPath1)
        Me.Panel4.Controls.Add(Me.CmbCycle)
        Me.Panel4.Controls.Add(Me.LabelX4)
        Me.Panel4.Controls.Add(Me.DtiPath2)
        Me.Panel4.Controls.Add(Me.TxtPath2)
        Me.Panel4.Controls.Add(Me.DtiPath1)
        Me.Panel4.Controls.Add(Me.TxtPath1)
        Me.Panel4.Controls.Add(Me.LabelX3)
        Me.Panel4.Controls.Add(Me.LabelX2)
        Me.Panel4.Controls.Add(Me.GrpPath)
        Me.Panel4.Controls.Add(Me.LabelX5)
        Me.Panel4.Location = New System.Drawing.Point(0, 40)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(661, 243)
        Me.Panel4.TabIndex = 300
        '
        'BtnFilecopy
        '
        Me.BtnFilecopy.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnFilecopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFilecopy.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnFilecopy.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnFilecopy.Location = New System.Drawing.Point(585, 178)
        Me.BtnFilecopy.Name = "BtnFilecopy"
        Me.BtnFilecopy.Size = New System.Drawing.Size(61, 21)
        Me.BtnFilecopy.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnFilecopy.TabIndex = 331
        Me.BtnFilecopy.Text = "경로찾기"
        Me.BtnFilecopy.TextColor = System.Drawing.Color.White
        Me.BtnFilecopy.Visible = False
        '
        'TxtFilecopy
        '
        '
        '
        '
        Me.TxtFilecopy.Border.Class = "TextBoxBorder"
        Me.TxtFilecopy.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtFilecopy.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtFilecopy.Location = New System.Drawing.Point(128, 177)
        Me.TxtFilecopy.Name = "TxtFilecopy"
        Me.TxtFilecopy.PreventEnterBeep = True
        Me.TxtFilecopy.Size = New System.Drawing.Size(451, 21)
        Me.TxtFilecopy.TabIndex = 330
        Me.TxtFilecopy.Visible = False
        Me.TxtFilecopy.WatermarkText = "기존 백업방식으로 설정 시 복사할 데이터경로를 이곳에 입력해주세요."
        '
        'lblFilecopy
        '
        Me.lblFilecopy.AutoSize = True
        '
        '
        '
        Me.lblFilecopy.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFilecopy.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblFilecopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilecopy.Location = New System.Drawing.Point(16, 180)
        Me.lblFilecopy.Name = "lblFilecopy"
        Me.lblFilecopy.Size = New System.Drawing.Size(106, 19)
        Me.lblFilecopy.TabIndex = 329
        Me.lblFilecopy.Text = "파일데이터 경로"
        Me.lblFilecopy.Visible = False
        '
        'BtnChartPath
        '
        Me.BtnChartPath.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnChartPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnChartPath.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnChartPath.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnChartPath.Location = New System.Drawing.Point(585, 150)
        Me.BtnChartPath.Name = "BtnChartPath"
        Me.BtnChartPath.Size = New System.Drawing.Size(61, 21)
        Me.BtnChartPath.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnChartPath.TabIndex = 328
        Me.BtnChartPath.Text = "경로찾기"
        Me.BtnChartPath.TextColor = System.Drawing.Color.White
        '
        'TxtChartpath
        '
        '
        '
        '
        Me.TxtChartpath.Border.Class = "TextBoxBorder"
        Me.TxtChartpath.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtChartpath.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtChartpath.Location = New System.Drawing.Point(254, 150)
        Me.TxtChartpath.Name = "TxtChartpath"
        Me.TxtChartpath.PreventEnterBeep = True
        Me.TxtChartpath.Size = New System.Drawing.Size(325, 21)
        Me.TxtChartpath.TabIndex = 327
        '
        'CmbChart
        '
        Me.CmbChart.DisplayMember = "Text"
        Me.CmbChart.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CmbChart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbChart.ForeColor = System.Drawing.Color.Black
        Me.CmbChart.FormattingEnabled = True
        Me.CmbChart.ItemHeight = 16
        Me.CmbChart.Items.AddRange(New Object() {Me.ComboItem6, Me.ComboItem7})
        Me.CmbChart.Location = New System.Drawing.Point(128, 150)
        Me.CmbChart.Name = "CmbChart"
        Me.CmbChart.Size = New System.Drawing.Size(120, 22)
        Me.CmbChart.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.CmbChart.TabIndex = 326
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "Y 차트자료 백업"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "N 차트백업 안함"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX1.Location = New System.Drawing.Point(30, 152)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(92, 19)
        Me.LabelX1.TabIndex = 325
        Me.LabelX1.Text = "차트자료 백업"
        '
        'BtnCapturepath
        '
        Me.BtnCapturepath.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCapturepath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCapturepath.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnCapturepath.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnCapturepath.Location = New System.Drawing.Point(585, 125)
        Me.BtnCapturepath.Name = "BtnCapturepath"
        Me.BtnCapturepath.Size = New System.Drawing.Size(61, 21)
        Me.BtnCapturepath.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnCapturepath.TabIndex = 324
        Me.BtnCapturepath.Text = "경로찾기"
        Me.BtnCapturepath.TextColor = System.Drawing.Color.White
        '
        'TxtCapturepath
        '
        '
        '
        '
        Me.TxtCapturepath.Border.Class = "TextBoxBorder"
        Me.TxtCapturepath.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCapturepath.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtCapturepath.Location = New System.Drawing.Point(254, 125)
        Me.TxtCapturepath.Name = "TxtCapturepath"
        Me.TxtCapturepath.PreventEnterBeep = True
        Me.TxtCapturepath.Size = New System.Drawing.Size(325, 21)
        Me.TxtCapturepath.TabIndex = 323
        '
        'CmbCapture
        '
        Me.CmbCapture.DisplayMember = "Text"
        Me.CmbCapture.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CmbCapture.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCapture.ForeColor = System.Drawing.Color.Black
        Me.CmbCapture.FormattingEnabled = True
        Me.CmbCapture.ItemHeight = 16
        Me.CmbCapture.Items.AddRange(New Object() {Me.ComboItem4, Me.ComboItem5})
        Me.CmbCapture.Location = New System.Drawing.Point(128, 125)
        Me.CmbCapture.Name = "CmbCapture"
        Me.CmbCapture.Size = New System.Drawing.Size(120, 22)
        Me.CmbCapture.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.CmbCapture.TabIndex = 322
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "Y 캡쳐자료 백업"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "N 캡쳐백업 안함"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX6.Location = New System.Drawing.Point(30, 127)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(92, 19)
        Me.LabelX6.TabIndex = 317
        Me.LabelX6.Text = "캡쳐자료 백업"
        '
        'BtnPath2
        '
        Me.BtnPath2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPath2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPath2.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnPath2.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnPath2.Location = New System.Drawing.Point(585, 72)
        Me.BtnPath2.Name = "BtnPath2"
        Me.BtnPath2.Size = New System.Drawing.Size(61, 21)
        Me.BtnPath2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnPath2.TabIndex = 316
        Me.BtnPath2.Text = "경로찾기"
        Me.BtnPath2.TextColor = System.Drawing.Color.White
        '
        'BtnPath1
        '
        Me.BtnPath1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPath1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPath1.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnPath1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnPath1.Location = New System.Drawing.Point(585, 45)
        Me.BtnPath1.Name = "BtnPath1"
        Me.BtnPath1.Size = New System.Drawing.Size(61, 21)
        Me.BtnPath1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnPath1.TabIndex = 315
        Me.BtnPath1.Text = "경로찾기"
        Me.BtnPath1.TextColor = System.Drawing.Color.White
        '
        'CmbCycle
        '
        Me.CmbCycle.DisplayMember = "Text"
        Me.CmbCycle.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CmbCycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCycle.ForeColor = System.Drawing.Color.Black
        Me.CmbCycle.FormattingEnabled = True
        Me.CmbCycle.ItemHeight = 16
        Me.CmbCycle.Items.AddRange(New Object() {Me.ComboItem8, Me.ComboItem9, Me.ComboItem10})
        Me.CmbCycle.Location = New System.Drawing.Point(128, 100)
        Me.CmbCycle.Name = "CmbCycle"
        Me.CmbCycle.Size = New System.Drawing.Size(120, 22)
        Me.CmbCycle.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.CmbCycle.TabIndex = 314
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "5일간격"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "7일간격"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "10일간격"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX4.Location = New System.Drawing.Point(61, 102)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(61, 19)
        Me.LabelX4.TabIndex = 313
        Me.LabelX4.Text = "백업주기"
        '
        'DtiPath2
        '
        Me.DtiPath2.AllowEmptyState = False
        Me.DtiPath2.AutoAdvance = True
        '
        '
        '
        Me.DtiPath2.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DtiPath2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath2.ButtonDropDown.Shortcut = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), DevComponents.DotNetBar.eShortcut)
        Me.DtiPath2.CustomFormat = "HH:mm"
        Me.DtiPath2.Format = DevComponents.Editors.eDateTimePickerFormat.Time
        Me.DtiPath2.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.DtiPath2.IsPopupCalendarOpen = False
        Me.DtiPath2.Location = New System.Drawing.Point(128, 72)
        '
        '
        '
        Me.DtiPath2.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath2.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DtiPath2.MonthCalendar.ClearButtonVisible = True
        Me.DtiPath2.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DtiPath2.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DtiPath2.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DtiPath2.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DtiPath2.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DtiPath2.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DtiPath2.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath2.MonthCalendar.DisplayMonth = New Date(2019, 6, 1, 0, 0, 0, 0)
        Me.DtiPath2.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DtiPath2.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DtiPath2.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DtiPath2.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath2.MonthCalendar.TodayButtonVisible = True
        Me.DtiPath2.Name = "DtiPath2"
        Me.DtiPath2.Size = New System.Drawing.Size(120, 21)
        Me.DtiPath2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.DtiPath2.TabIndex = 312
        Me.DtiPath2.Value = New Date(CType(0, Long))
        '
        'TxtPath2
        '
        '
        '
        '
        Me.TxtPath2.Border.Class = "TextBoxBorder"
        Me.TxtPath2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtPath2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtPath2.Location = New System.Drawing.Point(254, 72)
        Me.TxtPath2.Name = "TxtPath2"
        Me.TxtPath2.PreventEnterBeep = True
        Me.TxtPath2.Size = New System.Drawing.Size(325, 21)
        Me.TxtPath2.TabIndex = 311
        '
        'DtiPath1
        '
        Me.DtiPath1.AllowEmptyState = False
        Me.DtiPath1.AutoAdvance = True
        '
        '
        '
        Me.DtiPath1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DtiPath1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath1.ButtonDropDown.Shortcut = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), DevComponents.DotNetBar.eShortcut)
        Me.DtiPath1.CustomFormat = "HH:mm"
        Me.DtiPath1.Format = DevComponents.Editors.eDateTimePickerFormat.Time
        Me.DtiPath1.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.DtiPath1.IsPopupCalendarOpen = False
        Me.DtiPath1.Location = New System.Drawing.Point(128, 45)
        '
        '
        '
        Me.DtiPath1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath1.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DtiPath1.MonthCalendar.ClearButtonVisible = True
        Me.DtiPath1.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DtiPath1.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DtiPath1.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DtiPath1.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DtiPath1.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DtiPath1.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DtiPath1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath1.MonthCalendar.DisplayMonth = New Date(2019, 6, 1, 0, 0, 0, 0)
        Me.DtiPath1.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DtiPath1.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DtiPath1.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DtiPath1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DtiPath1.MonthCalendar.TodayButtonVisible = True
        Me.DtiPath1.Name = "DtiPath1"
        Me.DtiPath1.Size = New System.Drawing.Size(120, 21)
        Me.DtiPath1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.DtiPath1.TabIndex = 310
        Me.DtiPath1.Value = New Date(CType(0, Long))
        '
        'TxtPath1
        '
        '
        '
        '
        Me.TxtPath1.Border.Class = "TextBoxBorder"
        Me.TxtPath1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtPath1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtPath1.Location = New System.Drawing.Point(254, 45)
        Me.TxtPath1.Name = "TxtPath1"
        Me.TxtPath1.PreventEnterBeep = True
        Me.TxtPath1.Size = New System.Drawing.Size(325, 21)
        Me.TxtPath1.TabIndex = 309
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX3.Location = New System.Drawing.Point(53, 74)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(69, 19)
        Me.LabelX3.TabIndex = 308
        Me.LabelX3.Text = "백업경로2"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX2.Location = New System.Drawing.Point(25, 17)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(97, 19)
        Me.LabelX2.TabIndex = 303
        Me.LabelX2.Text = "백업 방식 설정"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX5.Location = New System.Drawing.Point(53, 47)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(69, 19)
        Me.LabelX5.TabIndex = 301
        Me.LabelX5.Text = "백업경로1"
        '
        'PnlTitle
        '
        Me.PnlTitle.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlTitle.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PnlTitle.Controls.Add(Me.CmdBackup)
        Me.PnlTitle.Controls.Add(Me.CmdScheduler)
        Me.PnlTitle.Controls.Add(Me.CmdSave)
        Me.PnlTitle.Controls.Add(Me.CmdCancel)
        Me.PnlTitle.Controls.Add(Me.CmdExit)
        Me.PnlTitle.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(667, 40)
        Me.PnlTitle.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PnlTitle.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlTitle.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlTitle.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PnlTitle.Style.Font = New System.Drawing.Font("맑은 고딕", 15.0!, System.Drawing.FontStyle.Bold)
        Me.PnlTitle.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlTitle.Style.GradientAngle = 90
        Me.PnlTitle.TabIndex = 304
        Me.PnlTitle.Text = "데이터 백업 설정"
        '
        'CmdBackup
        '
        Me.CmdBackup.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdBackup.BackColor = System.Drawing.Color.Transparent
        Me.CmdBackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdBackup.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdBackup.CustomColorName = "MyColors1"
        Me.CmdBackup.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdBackup.EnableMarkup = False
        Me.CmdBackup.Location = New System.Drawing.Point(261, 0)
        Me.CmdBackup.Name = "CmdBackup"
        Me.CmdBackup.Size = New System.Drawing.Size(84, 40)
        Me.CmdBackup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdBackup.SubItemsExpandWidth = 0
        Me.CmdBackup.Symbol = ChrW(&HF019)
        Me.CmdBackup.SymbolColor = System.Drawing.Color.Blue
        Me.CmdBackup.SymbolSize = 13.0!
        Me.CmdBackup.TabIndex = 307
        Me.CmdBackup.Tag = "0"
        Me.CmdBackup.Text = "백업실행"
        '
        'CmdScheduler
        '
        Me.CmdScheduler.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdScheduler.BackColor = System.Drawing.Color.Transparent
        Me.CmdScheduler.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdScheduler.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdScheduler.CustomColorName = "MyColors1"
        Me.CmdScheduler.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdScheduler.EnableMarkup = False
        Me.CmdScheduler.Location = New System.Drawing.Point(345, 0)
        Me.CmdScheduler.Name = "CmdScheduler"
        Me.CmdScheduler.Size = New System.Drawing.Size(112, 40)
        Me.CmdScheduler.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdScheduler.SubItemsExpandWidth = 0
        Me.CmdScheduler.Symbol = ChrW(&HF073)
        Me.CmdScheduler.SymbolColor = System.Drawing.Color.DarkGoldenrod
        Me.CmdScheduler.SymbolSize = 13.0!
        Me.CmdScheduler.TabIndex = 308
        Me.CmdScheduler.Tag = "0"
        Me.CmdScheduler.Text = "작업스케줄러"
        '
        'CmdSave
        '
        Me.CmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSave.BackColor = System.Drawing.Color.Transparent
        Me.CmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdSave.CustomColorName = "MyColors1"
        Me.CmdSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdSave.EnableMarkup = False
        Me.CmdSave.Location = New System.Drawing.Point(457, 0)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(70, 40)
        Me.CmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdSave.SubItemsExpandWidth = 0
        Me.CmdSave.Symbol = ChrW(&HF0C7)
        Me.CmdSave.SymbolColor = System.Drawing.Color.Blue
        Me.CmdSave.SymbolSize = 13.0!
        Me.CmdSave.TabIndex = 306
        Me.CmdSave.Tag = "0"
        Me.CmdSave.Text = "저장"
        '
        'CmdCancel
        '
        Me.CmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.CmdCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdCancel.CustomColorName = "MyColors1"
        Me.CmdCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdCancel.EnableMarkup = False
        Me.CmdCancel.Location = New System.Drawing.Point(527, 0)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(70, 40)
        Me.CmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdCancel.SubItemsExpandWidth = 0
        Me.CmdCancel.Symbol = ChrW(&HF01E)
        Me.CmdCancel.SymbolSize = 13.0!
        Me.CmdCancel.TabIndex = 309
        Me.CmdCancel.Text = "취소"
        '
        'CmdExit
        '
        Me.CmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdExit.BackColor = System.Drawing.Color.Transparent
        Me.CmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdExit.CustomColorName = "MyColors1"
        Me.CmdExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdExit.EnableMarkup = False
        Me.CmdExit.Location = New System.Drawing.Point(597, 0)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(70, 40)
        Me.CmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdExit.SubItemsExpandWidth = 0
        Me.CmdExit.Symbol = ChrW(&HF011)
        Me.CmdExit.SymbolColor = System.Drawing.Color.Red
        Me.CmdExit.SymbolSize = 13.0!
        Me.CmdExit.TabIndex = 305
        Me.CmdExit.Text = "종료"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "10일간격"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "7일간격"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "5일간격"
        '
        'frmDumpBackupSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(667, 286)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PnlTitle)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDumpBackupSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "백업 설정"
        Me.GrpPath.ResumeLayout(False)
        Me.GrpPath.PerformLayout()
        Me.CmsUpDown.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DtiPath2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtiPath1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmsUpDown As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrpPath As System.Windows.Forms.GroupBox
    Friend WithEvents optDefault As System.Windows.Forms.RadioButton
    Friend WithEvents optFileCopy As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnChartPath As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtChartpath As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CmbChart As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnCapturepath As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtCapturepath As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CmbCapture As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnPath2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnPath1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DtiPath2 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents TxtPath2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DtiPath1 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents TxtPath1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PnlTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CmdBackup As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdScheduler As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnFilecopy As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtFilecopy As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFilecopy As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents CmbCycle As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupLog
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form에서 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackupLog))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.dtpEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SprList = New FarPoint.Win.Spread.FpSpread()
        Me.SprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.SprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.dtpEymd)
        Me.PanelEx1.Controls.Add(Me.dtpSymd)
        Me.PanelEx1.Controls.Add(Me.btnSearch)
        Me.PanelEx1.Controls.Add(Me.btnExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1394, 34)
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("맑은 고딕", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 316
        '
        'dtpEymd
        '
        Me.dtpEymd.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.dtpEymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEymd.ButtonDropDown.Visible = True
        Me.dtpEymd.ForeColor = System.Drawing.Color.Black
        Me.dtpEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        '
        '
        '
        Me.dtpEymd.IsPopupCalendarOpen = False
        Me.dtpEymd.Location = New System.Drawing.Point(611, 6)
        '
        '
        '
        Me.dtpEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.DisplayMonth = New Date(2020, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(109, 21)
        Me.dtpEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpEymd.TabIndex = 310
        '
        'dtpSymd
        '
        Me.dtpSymd.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.dtpSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSymd.ButtonDropDown.Visible = True
        Me.dtpSymd.ForeColor = System.Drawing.Color.Black
        Me.dtpSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        '
        '
        '
        Me.dtpSymd.IsPopupCalendarOpen = False
        Me.dtpSymd.Location = New System.Drawing.Point(496, 6)
        '
        '
        '
        Me.dtpSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.DisplayMonth = New Date(2020, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(109, 21)
        Me.dtpSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpSymd.TabIndex = 309
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSearch.CustomColorName = "MyColors1"
        Me.btnSearch.EnableMarkup = False
        Me.btnSearch.Location = New System.Drawing.Point(726, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 31)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnSearch.SubItemsExpandWidth = 0
        Me.btnSearch.Symbol = ChrW(&HF002)
        Me.btnSearch.SymbolColor = System.Drawing.Color.Blue
        Me.btnSearch.SymbolSize = 13.0!
        Me.btnSearch.TabIndex = 308
        Me.btnSearch.Tag = "0"
        Me.btnSearch.Text = "조회"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.CustomColorName = "MyColors1"
        Me.btnExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnExit.EnableMarkup = False
        Me.btnExit.Location = New System.Drawing.Point(1325, 0)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(69, 34)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnExit.SubItemsExpandWidth = 0
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 13.0!
        Me.btnExit.TabIndex = 307
        Me.btnExit.Text = "종료"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SprList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1394, 416)
        Me.Panel1.TabIndex = 317
        '
        'SprList
        '
        Me.SprList.AccessibleDescription = "SprList, Sheet1, Row 0, Column 0"
        Me.SprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprList.Location = New System.Drawing.Point(0, 0)
        Me.SprList.Name = "SprList"
        Me.SprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprList_Sheet1})
        Me.SprList.Size = New System.Drawing.Size(1394, 416)
        Me.SprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprList.TabIndex = 344
        Me.SprList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SprList_Sheet1
        '
        Me.SprList_Sheet1.Reset()
        Me.SprList_Sheet1.SheetName = "Sheet1"
        Me.SprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprList_Sheet1.ColumnCount = 13
        Me.SprList_Sheet1.RowCount = 1
        Me.SprList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SprList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "순번"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "백업경로"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "시작일"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "시작시간"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "종료일"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "종료시간"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "에러구분"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "에러내용"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "백업리스트"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "백업완료리스트"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "백업설정"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "백업PC"
        Me.SprList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "백업중단여부"
        Me.SprList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(0).Label = "순번"
        Me.SprList_Sheet1.Columns.Get(0).Locked = True
        Me.SprList_Sheet1.Columns.Get(0).Tag = "설정구분"
        Me.SprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(0).Width = 40.0!
        Me.SprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(1).Label = "백업경로"
        Me.SprList_Sheet1.Columns.Get(1).Locked = True
        Me.SprList_Sheet1.Columns.Get(1).Tag = "백업경로"
        Me.SprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(1).Width = 100.0!
        Me.SprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(2).Label = "시작일"
        Me.SprList_Sheet1.Columns.Get(2).Locked = True
        Me.SprList_Sheet1.Columns.Get(2).Tag = "시작일"
        Me.SprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(2).Width = 80.0!
        Me.SprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(3).Label = "시작시간"
        Me.SprList_Sheet1.Columns.Get(3).Locked = True
        Me.SprList_Sheet1.Columns.Get(3).Tag = "시작시간"
        Me.SprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(3).Width = 80.0!
        Me.SprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(4).Label = "종료일"
        Me.SprList_Sheet1.Columns.Get(4).Locked = True
        Me.SprList_Sheet1.Columns.Get(4).Tag = "종료일"
        Me.SprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(4).Width = 80.0!
        Me.SprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(5).Label = "종료시간"
        Me.SprList_Sheet1.Columns.Get(5).Locked = True
        Me.SprList_Sheet1.Columns.Get(5).Tag = "종료시간"
        Me.SprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(5).Width = 80.0!
        Me.SprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(6).Label = "에러구분"
        Me.SprList_Sheet1.Columns.Get(6).Locked = True
        Me.SprList_Sheet1.Columns.Get(6).Tag = "에러구분"
        Me.SprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(6).Width = 80.0!
        GeneralCellType1.Multiline = True
        GeneralCellType1.WordWrap = True
        Me.SprList_Sheet1.Columns.Get(7).CellType = GeneralCellType1
        Me.SprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(7).Label = "에러내용"
        Me.SprList_Sheet1.Columns.Get(7).Locked = True
        Me.SprList_Sheet1.Columns.Get(7).Tag = "에러내용"
        Me.SprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(7).Width = 300.0!
        GeneralCellType2.Multiline = True
        GeneralCellType2.WordWrap = True
        Me.SprList_Sheet1.Columns.Get(8).CellType = GeneralCellType2
        Me.SprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(8).Label = "백업리스트"
        Me.SprList_Sheet1.Columns.Get(8).Locked = True
        Me.SprList_Sheet1.Columns.Get(8).Tag = "백업리스트"
        Me.SprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(8).Width = 250.0!
        Me.SprList_Sheet1.Columns.Get(9).CellType = GeneralCellType2
        Me.SprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(9).Label = "백업완료리스트"
        Me.SprList_Sheet1.Columns.Get(9).Locked = True
        Me.SprList_Sheet1.Columns.Get(9).Tag = "백업완료리스트"
        Me.SprList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(9).Width = 250.0!
        Me.SprList_Sheet1.Columns.Get(10).CellType = GeneralCellType2
        Me.SprList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(10).Label = "백업설정"
        Me.SprList_Sheet1.Columns.Get(10).Locked = True
        Me.SprList_Sheet1.Columns.Get(10).Tag = "백업설정"
        Me.SprList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(10).Width = 350.0!
        Me.SprList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(11).Label = "백업PC"
        Me.SprList_Sheet1.Columns.Get(11).Locked = True
        Me.SprList_Sheet1.Columns.Get(11).Tag = "백업PC"
        Me.SprList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(11).Width = 100.0!
        Me.SprList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(12).Label = "백업중단여부"
        Me.SprList_Sheet1.Columns.Get(12).Locked = True
        Me.SprList_Sheet1.Columns.Get(12).Tag = "백업중단여부"
        Me.SprList_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprList_Sheet1.Columns.Get(12).Width = 80.0!
        Me.SprList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.DefaultStyle.Locked = False
        Me.SprList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SprList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.Protect = True
        Me.SprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprList_Sheet1.SheetCornerStyle.Locked = False
        Me.SprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmBackupLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1394, 450)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBackupLog"
        Me.Text = "백업로그"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.SprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtpEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtpSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Panel1 As Panel
    Friend WithEvents SprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprList_Sheet1 As FarPoint.Win.Spread.SheetView
End Class

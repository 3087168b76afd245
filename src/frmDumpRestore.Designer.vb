Partial Class frmDumpRestore
    Inherits DevComponents.DotNetBar.OfficeForm

    '디자이너에 필요합니다.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDumpRestore))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.chknotName = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkLogException = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdRestore = New DevComponents.DotNetBar.ButtonX()
        Me.cmdLog = New DevComponents.DotNetBar.ButtonX()
        Me.백업폴더찾기2 = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.SprTableList = New FarPoint.Win.Spread.FpSpread()
        Me.SprTableList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.BarTotal = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.PnlLog = New DevComponents.DotNetBar.PanelEx()
        Me.SprLoglist = New FarPoint.Win.Spread.FpSpread()
        Me.SprLoglist_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.cmdLogExit = New DevComponents.DotNetBar.ButtonX()
        Me.ChkGubun = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.CmsTbl = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.전체Tbl이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택Tbl이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.OptDataPath1 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath2 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath3 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath4 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath5 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath6 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath7 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath8 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath9 = New System.Windows.Forms.RadioButton()
        Me.OptDataPath10 = New System.Windows.Forms.RadioButton()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.lblBackupPath = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.OptBackupDay1 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay2 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay3 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay4 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay5 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay6 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay7 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay8 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay9 = New System.Windows.Forms.RadioButton()
        Me.OptBackupDay10 = New System.Windows.Forms.RadioButton()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.txtDBList = New System.Windows.Forms.TextBox()
        Me.SprDBList = New FarPoint.Win.Spread.FpSpread()
        Me.SprDBList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.txtTblList = New System.Windows.Forms.TextBox()
        Me.CircularBarTbl = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.CircularBarBokwon = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.TxtBokwonListTbl = New System.Windows.Forms.TextBox()
        Me.txtBokwonListDB = New System.Windows.Forms.TextBox()
        Me.SprBokwonList = New FarPoint.Win.Spread.FpSpread()
        Me.SprBokwonList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PnlLoglist = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.CmsDB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.선택DB이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.전체DB이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmsBokwon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.선택한줄삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.전체삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx1.SuspendLayout()
        CType(Me.SprTableList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprTableList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLog.SuspendLayout()
        CType(Me.SprLoglist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprLoglist_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        Me.CmsTbl.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.SprDBList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDBList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx6.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        CType(Me.SprBokwonList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprBokwonList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLoglist.SuspendLayout()
        Me.CmsDB.SuspendLayout()
        Me.CmsBokwon.SuspendLayout()
        Me.SuspendLayout()
        'PanelEx1
        Me.PanelEx1.AllowDrop = True
        Me.PanelEx1.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.chknotName)
        Me.PanelEx1.Controls.Add(Me.ChkLogException)
        Me.PanelEx1.Controls.Add(Me.cmdRestore)
        Me.PanelEx1.Controls.Add(Me.cmdLog)
        Me.PanelEx1.Controls.Add(Me.백업폴더찾기2)
        Me.PanelEx1.Controls.Add(Me.cmdCancel)
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1177, 40)
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("맑은 고딕", 15.0!, System.Drawing.FontStyle.Bold)
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 8
        Me.PanelEx1.Text = "백업데이터 복원"
        'chknotName
        Me.chknotName.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chknotName.Dock = System.Windows.Forms.DockStyle.Right
        Me.chknotName.Location = New System.Drawing.Point(490, 0)
        Me.chknotName.Name = "chknotName"
        Me.chknotName.Size = New System.Drawing.Size(131, 40)
        Me.chknotName.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chknotName.TabIndex = 316
        Me.chknotName.Text = "원본이름으로 복원"
        'ChkLogException
        Me.ChkLogException.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ChkLogException.Dock = System.Windows.Forms.DockStyle.Right
        Me.ChkLogException.Location = New System.Drawing.Point(621, 0)
        Me.ChkLogException.Name = "ChkLogException"
        Me.ChkLogException.Size = New System.Drawing.Size(165, 40)
        Me.ChkLogException.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ChkLogException.TabIndex = 315
        Me.ChkLogException.Text = "복원 시 로그테이블 제외"
        'cmdRestore
        Me.cmdRestore.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdRestore.BackColor = System.Drawing.Color.Transparent
        Me.cmdRestore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdRestore.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdRestore.CustomColorName = "MyColors1"
        Me.cmdRestore.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdRestore.EnableMarkup = False
        Me.cmdRestore.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmdRestore.Location = New System.Drawing.Point(786, 0)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(76, 40)
        Me.cmdRestore.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdRestore.SubItemsExpandWidth = 0
        Me.cmdRestore.Symbol = ChrW(61914)
        Me.cmdRestore.SymbolColor = System.Drawing.Color.Blue
        Me.cmdRestore.SymbolSize = 13.0!
        Me.cmdRestore.TabIndex = 314
        Me.cmdRestore.Text = "복원"
        'cmdLog
        Me.cmdLog.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdLog.BackColor = System.Drawing.Color.Transparent
        Me.cmdLog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdLog.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdLog.CustomColorName = "MyColors1"
        Me.cmdLog.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdLog.EnableMarkup = False
        Me.cmdLog.Location = New System.Drawing.Point(862, 0)
        Me.cmdLog.Name = "cmdLog"
        Me.cmdLog.Size = New System.Drawing.Size(93, 40)
        Me.cmdLog.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdLog.SubItemsExpandWidth = 0
        Me.cmdLog.Symbol = ChrW(61643)
        Me.cmdLog.SymbolSize = 13.0!
        Me.cmdLog.TabIndex = 313
        Me.cmdLog.Text = "기록보기"
        '백업폴더찾기2
        Me.백업폴더찾기2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.백업폴더찾기2.BackColor = System.Drawing.Color.Transparent
        Me.백업폴더찾기2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.백업폴더찾기2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.백업폴더찾기2.CustomColorName = "MyColors1"
        Me.백업폴더찾기2.Dock = System.Windows.Forms.DockStyle.Right
        Me.백업폴더찾기2.EnableMarkup = False
        Me.백업폴더찾기2.Location = New System.Drawing.Point(955, 0)
        Me.백업폴더찾기2.Name = "백업폴더찾기2"
        Me.백업폴더찾기2.Size = New System.Drawing.Size(82, 40)
        Me.백업폴더찾기2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.백업폴더찾기2.SubItemsExpandWidth = 0
        Me.백업폴더찾기2.Symbol = ChrW(61442)
        Me.백업폴더찾기2.SymbolSize = 13.0!
        Me.백업폴더찾기2.TabIndex = 312
        Me.백업폴더찾기2.Text = "폴더찾기"
        'cmdCancel
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.CustomColorName = "MyColors1"
        Me.cmdCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdCancel.EnableMarkup = False
        Me.cmdCancel.Location = New System.Drawing.Point(1037, 0)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(70, 40)
        Me.cmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdCancel.SubItemsExpandWidth = 0
        Me.cmdCancel.Symbol = ChrW(61470)
        Me.cmdCancel.SymbolColor = System.Drawing.Color.Black
        Me.cmdCancel.SymbolSize = 13.0!
        Me.cmdCancel.TabIndex = 310
        Me.cmdCancel.Text = "취소"
        'cmdExit
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.BackColor = System.Drawing.Color.Transparent
        Me.cmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.CustomColorName = "MyColors1"
        Me.cmdExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdExit.EnableMarkup = False
        Me.cmdExit.Location = New System.Drawing.Point(1107, 0)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(70, 40)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdExit.SubItemsExpandWidth = 0
        Me.cmdExit.Symbol = ChrW(61457)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 13.0!
        Me.cmdExit.TabIndex = 306
        Me.cmdExit.Text = "종료"
        'SprTableList
        Me.SprTableList.AccessibleDescription = "SprList, Sheet1, Row 0, Column 0, "
        Me.SprTableList.AllowDragDrop = True
        Me.SprTableList.AllowDragFill = True
        Me.SprTableList.AllowDrop = True
        Me.SprTableList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprTableList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprTableList.Location = New System.Drawing.Point(0, 31)
        Me.SprTableList.Name = "SprTableList"
        Me.SprTableList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprTableList_Sheet1})
        Me.SprTableList.Size = New System.Drawing.Size(141, 645)
        Me.SprTableList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprTableList.TabIndex = 4
        Me.SprTableList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        'SprTableList_Sheet1
        Me.SprTableList_Sheet1.Reset()
        Me.SprTableList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprTableList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprTableList_Sheet1.ColumnCount = 11
        Me.SprTableList_Sheet1.RowCount = 0
        Me.SprTableList_Sheet1.ActiveColumnIndex = -1
        Me.SprTableList_Sheet1.ActiveRowIndex = -1
        Me.SprTableList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SprTableList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprTableList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprTableList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprTableList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprTableList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprTableList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprTableList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprTableList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprTableList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.SprTableList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "DB 명칭"
        Me.SprTableList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "테이블 명칭"
        Me.SprTableList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "경로"
        Me.SprTableList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "파일 크기"
        Me.SprTableList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "수정한 날짜"
        Me.SprTableList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "파일경로2"
        Me.SprTableList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "확장"
        Me.SprTableList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprTableList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprTableList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprTableList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprTableList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprTableList_Sheet1.Columns.Get(0).Label = "C"
        Me.SprTableList_Sheet1.Columns.Get(0).Locked = True
        Me.SprTableList_Sheet1.Columns.Get(0).Tag = "Check"
        Me.SprTableList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprTableList_Sheet1.Columns.Get(0).Width = 20.0!
        Me.SprTableList_Sheet1.Columns.Get(1).Label = "DB 명칭"
        Me.SprTableList_Sheet1.Columns.Get(1).Locked = True
        Me.SprTableList_Sheet1.Columns.Get(1).Tag = "DB명칭"
        Me.SprTableList_Sheet1.Columns.Get(1).Visible = False
        Me.SprTableList_Sheet1.Columns.Get(1).Width = 150.0!
        Me.SprTableList_Sheet1.Columns.Get(2).Label = "테이블 명칭"
        Me.SprTableList_Sheet1.Columns.Get(2).Locked = True
        Me.SprTableList_Sheet1.Columns.Get(2).Tag = "테이블명칭"
        Me.SprTableList_Sheet1.Columns.Get(2).Width = 110.0!
        Me.SprTableList_Sheet1.Columns.Get(3).Label = "경로"
        Me.SprTableList_Sheet1.Columns.Get(3).Locked = True
        Me.SprTableList_Sheet1.Columns.Get(3).Tag = "경로"
        Me.SprTableList_Sheet1.Columns.Get(3).Visible = False
        Me.SprTableList_Sheet1.Columns.Get(3).Width = 320.0!
        Me.SprTableList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprTableList_Sheet1.Columns.Get(4).Label = "파일 크기"
        Me.SprTableList_Sheet1.Columns.Get(4).Locked = True
        Me.SprTableList_Sheet1.Columns.Get(4).Tag = "파일크기"
        Me.SprTableList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprTableList_Sheet1.Columns.Get(4).Visible = False
        Me.SprTableList_Sheet1.Columns.Get(4).Width = 80.0!
        Me.SprTableList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprTableList_Sheet1.Columns.Get(5).Label = "수정한 날짜"
        Me.SprTableList_Sheet1.Columns.Get(5).Locked = True
        Me.SprTableList_Sheet1.Columns.Get(5).Tag = "수정한날짜"
        Me.SprTableList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprTableList_Sheet1.Columns.Get(5).Visible = False
        Me.SprTableList_Sheet1.Columns.Get(5).Width = 160.0!
        Me.SprTableList_Sheet1.Columns.Get(6).Label = "파일경로2"
        Me.SprTableList_Sheet1.Columns.Get(6).Tag = "파일경로2"
        Me.SprTableList_Sheet1.Columns.Get(6).Visible = False
        Me.SprTableList_Sheet1.Columns.Get(7).Visible = False
        Me.SprTableList_Sheet1.Columns.Get(8).Visible = False
        Me.SprTableList_Sheet1.Columns.Get(9).Visible = False
        Me.SprTableList_Sheet1.Columns.Get(10).Label = "확장"
        Me.SprTableList_Sheet1.Columns.Get(10).Tag = "확장자"
        Me.SprTableList_Sheet1.Columns.Get(10).Visible = False
        Me.SprTableList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.DefaultStyle.Locked = False
        Me.SprTableList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprTableList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprTableList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprTableList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SprTableList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprTableList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprTableList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprTableList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprTableList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprTableList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.SprTableList_Sheet1.Protect = True
        Me.SprTableList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprTableList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprTableList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprTableList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprTableList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprTableList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.RowHeader.Visible = False
        Me.SprTableList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.SprTableList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SprTableList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprTableList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprTableList_Sheet1.SheetCornerStyle.Locked = False
        Me.SprTableList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprTableList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprTableList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprTableList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'BarTotal
        Me.BarTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarTotal.Location = New System.Drawing.Point(0, 716)
        Me.BarTotal.Name = "BarTotal"
        Me.BarTotal.Size = New System.Drawing.Size(1177, 25)
        Me.BarTotal.TabIndex = 161
        Me.BarTotal.Text = "ProgressBarX1"
        Me.BarTotal.Visible = False
        'PnlLog
        Me.PnlLog.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlLog.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PnlLog.Controls.Add(Me.SprLoglist)
        Me.PnlLog.Controls.Add(Me.PanelEx3)
        Me.PnlLog.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnlLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLog.Location = New System.Drawing.Point(0, 31)
        Me.PnlLog.Name = "PnlLog"
        Me.PnlLog.Size = New System.Drawing.Size(733, 645)
        Me.PnlLog.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlLog.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PnlLog.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PnlLog.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlLog.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PnlLog.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlLog.Style.GradientAngle = 90
        Me.PnlLog.TabIndex = 166
        Me.PnlLog.Visible = False
        'SprLoglist
        Me.SprLoglist.AccessibleDescription = "SprLoglist, Sheet1"
        Me.SprLoglist.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SprLoglist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprLoglist.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprLoglist.Location = New System.Drawing.Point(0, 33)
        Me.SprLoglist.Name = "SprLoglist"
        Me.SprLoglist.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprLoglist_Sheet1})
        Me.SprLoglist.Size = New System.Drawing.Size(733, 612)
        Me.SprLoglist.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprLoglist.TabIndex = 5
        Me.SprLoglist.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        'SprLoglist_Sheet1
        Me.SprLoglist_Sheet1.Reset()
        Me.SprLoglist_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprLoglist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprLoglist_Sheet1.ColumnCount = 9
        Me.SprLoglist_Sheet1.RowCount = 0
        Me.SprLoglist_Sheet1.ActiveColumnIndex = -1
        Me.SprLoglist_Sheet1.ActiveRowIndex = -1
        Me.SprLoglist_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SprLoglist_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprLoglist_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprLoglist_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprLoglist_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprLoglist_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprLoglist_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprLoglist_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprLoglist_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprLoglist_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "DB 명칭"
        Me.SprLoglist_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "테이블 명칭"
        Me.SprLoglist_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "상태"
        Me.SprLoglist_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "처리사항"
        Me.SprLoglist_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "복원시간"
        Me.SprLoglist_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "파일크기"
        Me.SprLoglist_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "수정한날짜"
        Me.SprLoglist_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "경로"
        Me.SprLoglist_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprLoglist_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprLoglist_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprLoglist_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprLoglist_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.Columns.Get(0).Label = "DB 명칭"
        Me.SprLoglist_Sheet1.Columns.Get(0).Tag = "DB명칭"
        Me.SprLoglist_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(0).Width = 110.0!
        Me.SprLoglist_Sheet1.Columns.Get(1).Label = "테이블 명칭"
        Me.SprLoglist_Sheet1.Columns.Get(1).Tag = "테이블명칭"
        Me.SprLoglist_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(1).Width = 120.0!
        Me.SprLoglist_Sheet1.Columns.Get(2).Label = "상태"
        Me.SprLoglist_Sheet1.Columns.Get(2).Tag = "상태"
        Me.SprLoglist_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(2).Width = 270.0!
        Me.SprLoglist_Sheet1.Columns.Get(3).Label = "처리사항"
        Me.SprLoglist_Sheet1.Columns.Get(3).Tag = "처리사항"
        Me.SprLoglist_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(4).Label = "복원시간"
        Me.SprLoglist_Sheet1.Columns.Get(4).Tag = "복원시간"
        Me.SprLoglist_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(4).Width = 140.0!
        Me.SprLoglist_Sheet1.Columns.Get(5).Label = "파일크기"
        Me.SprLoglist_Sheet1.Columns.Get(5).Tag = "파일크기"
        Me.SprLoglist_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(5).Width = 80.0!
        Me.SprLoglist_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(6).Label = "수정한날짜"
        Me.SprLoglist_Sheet1.Columns.Get(6).Tag = "수정한날짜"
        Me.SprLoglist_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(6).Width = 140.0!
        Me.SprLoglist_Sheet1.Columns.Get(7).Label = "경로"
        Me.SprLoglist_Sheet1.Columns.Get(7).Tag = "경로"
        Me.SprLoglist_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprLoglist_Sheet1.Columns.Get(7).Width = 280.0!
        Me.SprLoglist_Sheet1.Columns.Get(8).Visible = False
        Me.SprLoglist_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprLoglist_Sheet1.DefaultStyle.Locked = True
        Me.SprLoglist_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprLoglist_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprLoglist_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprLoglist_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprLoglist_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SprLoglist_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprLoglist_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprLoglist_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprLoglist_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprLoglist_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprLoglist_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.SprLoglist_Sheet1.Protect = True
        Me.SprLoglist_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprLoglist_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprLoglist_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprLoglist_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprLoglist_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprLoglist_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SprLoglist_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprLoglist_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprLoglist_Sheet1.SheetCornerStyle.Locked = False
        Me.SprLoglist_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprLoglist_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprLoglist_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprLoglist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'PanelEx3
        Me.PanelEx3.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.cmdLogExit)
        Me.PanelEx3.Controls.Add(Me.ChkGubun)
        Me.PanelEx3.Controls.Add(Me.LabelX2)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(733, 33)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 4
        'cmdLogExit
        Me.cmdLogExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdLogExit.BackColor = System.Drawing.Color.Transparent
        Me.cmdLogExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdLogExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdLogExit.CustomColorName = "MyColors1"
        Me.cmdLogExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdLogExit.EnableMarkup = False
        Me.cmdLogExit.Location = New System.Drawing.Point(659, 0)
        Me.cmdLogExit.Name = "cmdLogExit"
        Me.cmdLogExit.Size = New System.Drawing.Size(74, 33)
        Me.cmdLogExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdLogExit.SubItemsExpandWidth = 0
        Me.cmdLogExit.SymbolSize = 13.0!
        Me.cmdLogExit.TabIndex = 307
        Me.cmdLogExit.Text = "닫기"
        'ChkGubun
        Me.ChkGubun.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ChkGubun.Dock = System.Windows.Forms.DockStyle.Left
        Me.ChkGubun.Location = New System.Drawing.Point(157, 0)
        Me.ChkGubun.Name = "ChkGubun"
        Me.ChkGubun.Size = New System.Drawing.Size(113, 33)
        Me.ChkGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ChkGubun.TabIndex = 2
        Me.ChkGubun.Text = "오류내역보기"
        'LabelX2
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelX2.Location = New System.Drawing.Point(0, 0)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(157, 33)
        Me.LabelX2.Symbol = ChrW(61451)
        Me.LabelX2.SymbolSize = 14.0!
        Me.LabelX2.TabIndex = 1
        Me.LabelX2.Text = "복원 기록"
        'CmsTbl
        Me.CmsTbl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.전체Tbl이동, Me.선택Tbl이동})
        Me.CmsTbl.Name = "CmsData"
        Me.CmsTbl.Size = New System.Drawing.Size(127, 48)
        '전체Tbl이동
        Me.전체Tbl이동.Name = "전체Tbl이동"
        Me.전체Tbl이동.Size = New System.Drawing.Size(126, 22)
        Me.전체Tbl이동.Text = "전체 이동"
        '선택Tbl이동
        Me.선택Tbl이동.Name = "선택Tbl이동"
        Me.선택Tbl이동.Size = New System.Drawing.Size(126, 22)
        Me.선택Tbl이동.Text = "선택 이동"
        'SplitContainer1
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 40)
        Me.SplitContainer1.Name = "SplitContainer1"
        'SplitContainer1.Panel1
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        'SplitContainer1.Panel2
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Size = New System.Drawing.Size(1177, 676)
        Me.SplitContainer1.SplitterDistance = 139
        Me.SplitContainer1.TabIndex = 176
        'SplitContainer2
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        'SplitContainer2.Panel1
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SplitContainer2.Panel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.PanelEx4)
        'SplitContainer2.Panel2
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PanelEx5)
        Me.SplitContainer2.Size = New System.Drawing.Size(139, 676)
        Me.SplitContainer2.SplitterDistance = 316
        Me.SplitContainer2.TabIndex = 177
        'FlowLayoutPanel2
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath1)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath2)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath3)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath4)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath5)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath6)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath7)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath8)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath9)
        Me.FlowLayoutPanel2.Controls.Add(Me.OptDataPath10)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 31)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(139, 285)
        Me.FlowLayoutPanel2.TabIndex = 308
        'OptDataPath1
        Me.OptDataPath1.AutoSize = True
        Me.OptDataPath1.Checked = True
        Me.OptDataPath1.Location = New System.Drawing.Point(3, 3)
        Me.OptDataPath1.Name = "OptDataPath1"
        Me.OptDataPath1.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath1.TabIndex = 0
        Me.OptDataPath1.TabStop = True
        Me.OptDataPath1.Tag = "1"
        Me.OptDataPath1.Text = "백업경로 1"
        Me.OptDataPath1.UseVisualStyleBackColor = True
        'OptDataPath2
        Me.OptDataPath2.AutoSize = True
        Me.OptDataPath2.Location = New System.Drawing.Point(3, 25)
        Me.OptDataPath2.Name = "OptDataPath2"
        Me.OptDataPath2.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath2.TabIndex = 1
        Me.OptDataPath2.Tag = "2"
        Me.OptDataPath2.Text = "백업경로 2"
        Me.OptDataPath2.UseVisualStyleBackColor = True
        Me.OptDataPath2.Visible = False
        'OptDataPath3
        Me.OptDataPath3.AutoSize = True
        Me.OptDataPath3.Location = New System.Drawing.Point(3, 47)
        Me.OptDataPath3.Name = "OptDataPath3"
        Me.OptDataPath3.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath3.TabIndex = 2
        Me.OptDataPath3.Tag = "3"
        Me.OptDataPath3.Text = "백업경로 3"
        Me.OptDataPath3.UseVisualStyleBackColor = True
        Me.OptDataPath3.Visible = False
        'OptDataPath4
        Me.OptDataPath4.AutoSize = True
        Me.OptDataPath4.Location = New System.Drawing.Point(3, 69)
        Me.OptDataPath4.Name = "OptDataPath4"
        Me.OptDataPath4.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath4.TabIndex = 3
        Me.OptDataPath4.Tag = "4"
        Me.OptDataPath4.Text = "백업경로 4"
        Me.OptDataPath4.UseVisualStyleBackColor = True
        Me.OptDataPath4.Visible = False
        'OptDataPath5
        Me.OptDataPath5.AutoSize = True
        Me.OptDataPath5.Location = New System.Drawing.Point(3, 91)
        Me.OptDataPath5.Name = "OptDataPath5"
        Me.OptDataPath5.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath5.TabIndex = 4
        Me.OptDataPath5.Tag = "5"
        Me.OptDataPath5.Text = "백업경로 5"
        Me.OptDataPath5.UseVisualStyleBackColor = True
        Me.OptDataPath5.Visible = False
        'OptDataPath6
        Me.OptDataPath6.AutoSize = True
        Me.OptDataPath6.Location = New System.Drawing.Point(3, 113)
        Me.OptDataPath6.Name = "OptDataPath6"
        Me.OptDataPath6.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath6.TabIndex = 5
        Me.OptDataPath6.Tag = "6"
        Me.OptDataPath6.Text = "백업경로 6"
        Me.OptDataPath6.UseVisualStyleBackColor = True
        Me.OptDataPath6.Visible = False
        'OptDataPath7
        Me.OptDataPath7.AutoSize = True
        Me.OptDataPath7.Location = New System.Drawing.Point(3, 135)
        Me.OptDataPath7.Name = "OptDataPath7"
        Me.OptDataPath7.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath7.TabIndex = 6
        Me.OptDataPath7.Tag = "7"
        Me.OptDataPath7.Text = "백업경로 7"
        Me.OptDataPath7.UseVisualStyleBackColor = True
        Me.OptDataPath7.Visible = False
        'OptDataPath8
        Me.OptDataPath8.AutoSize = True
        Me.OptDataPath8.Location = New System.Drawing.Point(3, 157)
        Me.OptDataPath8.Name = "OptDataPath8"
        Me.OptDataPath8.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath8.TabIndex = 7
        Me.OptDataPath8.Tag = "8"
        Me.OptDataPath8.Text = "백업경로 8"
        Me.OptDataPath8.UseVisualStyleBackColor = True
        Me.OptDataPath8.Visible = False
        'OptDataPath9
        Me.OptDataPath9.AutoSize = True
        Me.OptDataPath9.Location = New System.Drawing.Point(3, 179)
        Me.OptDataPath9.Name = "OptDataPath9"
        Me.OptDataPath9.Size = New System.Drawing.Size(81, 16)
        Me.OptDataPath9.TabIndex = 8
        Me.OptDataPath9.Tag = "9"
        Me.OptDataPath9.Text = "백업경로 9"
        Me.OptDataPath9.UseVisualStyleBackColor = True
        Me.OptDataPath9.Visible = False
        'OptDataPath10
        Me.OptDataPath10.AutoSize = True
        Me.OptDataPath10.Location = New System.Drawing.Point(3, 201)
        Me.OptDataPath10.Name = "OptDataPath10"
        Me.OptDataPath10.Size = New System.Drawing.Size(87, 16)
        Me.OptDataPath10.TabIndex = 9
        Me.OptDataPath10.Tag = "10"
        Me.OptDataPath10.Text = "백업경로 10"
        Me.OptDataPath10.UseVisualStyleBackColor = True
        Me.OptDataPath10.Visible = False
        'PanelEx4
        Me.PanelEx4.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.lblBackupPath)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx4.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(139, 31)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 0
        'lblBackupPath
        Me.lblBackupPath.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBackupPath.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblBackupPath.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblBackupPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBackupPath.Location = New System.Drawing.Point(0, 0)
        Me.lblBackupPath.Name = "lblBackupPath"
        Me.lblBackupPath.Size = New System.Drawing.Size(121, 31)
        Me.lblBackupPath.Symbol = ChrW(61563)
        Me.lblBackupPath.SymbolSize = 14.0!
        Me.lblBackupPath.TabIndex = 194
        Me.lblBackupPath.Text = "백업 경로 선택"
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 31)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(139, 325)
        Me.GroupBox3.TabIndex = 305
        Me.GroupBox3.TabStop = False
        'FlowLayoutPanel1
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay1)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay2)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay3)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay4)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay5)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay6)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay7)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay8)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay9)
        Me.FlowLayoutPanel1.Controls.Add(Me.OptBackupDay10)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 17)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(133, 305)
        Me.FlowLayoutPanel1.TabIndex = 10
        'OptBackupDay1
        Me.OptBackupDay1.AutoSize = True
        Me.OptBackupDay1.Location = New System.Drawing.Point(3, 3)
        Me.OptBackupDay1.Name = "OptBackupDay1"
        Me.OptBackupDay1.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay1.TabIndex = 0
        Me.OptBackupDay1.Text = "0월0일"
        Me.OptBackupDay1.UseVisualStyleBackColor = True
        Me.OptBackupDay1.Visible = False
        'OptBackupDay2
        Me.OptBackupDay2.AutoSize = True
        Me.OptBackupDay2.Location = New System.Drawing.Point(3, 25)
        Me.OptBackupDay2.Name = "OptBackupDay2"
        Me.OptBackupDay2.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay2.TabIndex = 1
        Me.OptBackupDay2.TabStop = True
        Me.OptBackupDay2.Text = "0월0일"
        Me.OptBackupDay2.UseVisualStyleBackColor = True
        Me.OptBackupDay2.Visible = False
        'OptBackupDay3
        Me.OptBackupDay3.AutoSize = True
        Me.OptBackupDay3.Location = New System.Drawing.Point(3, 47)
        Me.OptBackupDay3.Name = "OptBackupDay3"
        Me.OptBackupDay3.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay3.TabIndex = 2
        Me.OptBackupDay3.TabStop = True
        Me.OptBackupDay3.Text = "0월0일"
        Me.OptBackupDay3.UseVisualStyleBackColor = True
        Me.OptBackupDay3.Visible = False
        'OptBackupDay4
        Me.OptBackupDay4.AutoSize = True
        Me.OptBackupDay4.Location = New System.Drawing.Point(3, 69)
        Me.OptBackupDay4.Name = "OptBackupDay4"
        Me.OptBackupDay4.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay4.TabIndex = 3
        Me.OptBackupDay4.TabStop = True
        Me.OptBackupDay4.Text = "0월0일"
        Me.OptBackupDay4.UseVisualStyleBackColor = True
        Me.OptBackupDay4.Visible = False
        'OptBackupDay5
        Me.OptBackupDay5.AutoSize = True
        Me.OptBackupDay5.Location = New System.Drawing.Point(3, 91)
        Me.OptBackupDay5.Name = "OptBackupDay5"
        Me.OptBackupDay5.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay5.TabIndex = 4
        Me.OptBackupDay5.TabStop = True
        Me.OptBackupDay5.Text = "0월0일"
        Me.OptBackupDay5.UseVisualStyleBackColor = True
        Me.OptBackupDay5.Visible = False
        'OptBackupDay6
        Me.OptBackupDay6.AutoSize = True
        Me.OptBackupDay6.Location = New System.Drawing.Point(3, 113)
        Me.OptBackupDay6.Name = "OptBackupDay6"
        Me.OptBackupDay6.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay6.TabIndex = 5
        Me.OptBackupDay6.TabStop = True
        Me.OptBackupDay6.Text = "0월0일"
        Me.OptBackupDay6.UseVisualStyleBackColor = True
        Me.OptBackupDay6.Visible = False
        'OptBackupDay7
        Me.OptBackupDay7.AutoSize = True
        Me.OptBackupDay7.Location = New System.Drawing.Point(3, 135)
        Me.OptBackupDay7.Name = "OptBackupDay7"
        Me.OptBackupDay7.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay7.TabIndex = 6
        Me.OptBackupDay7.TabStop = True
        Me.OptBackupDay7.Text = "0월0일"
        Me.OptBackupDay7.UseVisualStyleBackColor = True
        Me.OptBackupDay7.Visible = False
        'OptBackupDay8
        Me.OptBackupDay8.AutoSize = True
        Me.OptBackupDay8.Location = New System.Drawing.Point(3, 157)
        Me.OptBackupDay8.Name = "OptBackupDay8"
        Me.OptBackupDay8.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay8.TabIndex = 7
        Me.OptBackupDay8.TabStop = True
        Me.OptBackupDay8.Text = "0월0일"
        Me.OptBackupDay8.UseVisualStyleBackColor = True
        Me.OptBackupDay8.Visible = False
        'OptBackupDay9
        Me.OptBackupDay9.AutoSize = True
        Me.OptBackupDay9.Location = New System.Drawing.Point(3, 179)
        Me.OptBackupDay9.Name = "OptBackupDay9"
        Me.OptBackupDay9.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay9.TabIndex = 8
        Me.OptBackupDay9.TabStop = True
        Me.OptBackupDay9.Text = "0월0일"
        Me.OptBackupDay9.UseVisualStyleBackColor = True
        Me.OptBackupDay9.Visible = False
        'OptBackupDay10
        Me.OptBackupDay10.AutoSize = True
        Me.OptBackupDay10.Location = New System.Drawing.Point(3, 201)
        Me.OptBackupDay10.Name = "OptBackupDay10"
        Me.OptBackupDay10.Size = New System.Drawing.Size(59, 16)
        Me.OptBackupDay10.TabIndex = 9
        Me.OptBackupDay10.TabStop = True
        Me.OptBackupDay10.Text = "0월0일"
        Me.OptBackupDay10.UseVisualStyleBackColor = True
        Me.OptBackupDay10.Visible = False
        'PanelEx5
        Me.PanelEx5.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx5.Controls.Add(Me.LabelX4)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx5.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(139, 31)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 4
        'LabelX4
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelX4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX4.Location = New System.Drawing.Point(0, 0)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(124, 31)
        Me.LabelX4.Symbol = ChrW(61563)
        Me.LabelX4.SymbolSize = 14.0!
        Me.LabelX4.TabIndex = 195
        Me.LabelX4.Text = "백업 일자 선택"
        'SplitContainer3
        Me.SplitContainer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        'SplitContainer3.Panel1
        Me.SplitContainer3.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtDBList)
        Me.SplitContainer3.Panel1.Controls.Add(Me.SprDBList)
        Me.SplitContainer3.Panel1.Controls.Add(Me.PanelEx6)
        'SplitContainer3.Panel2
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer3.Size = New System.Drawing.Size(1034, 676)
        Me.SplitContainer3.SplitterDistance = 152
        Me.SplitContainer3.TabIndex = 178
        'txtDBList
        Me.txtDBList.Location = New System.Drawing.Point(20, 51)
        Me.txtDBList.Name = "txtDBList"
        Me.txtDBList.Size = New System.Drawing.Size(100, 21)
        Me.txtDBList.TabIndex = 304
        Me.txtDBList.Visible = False
        'SprDBList
        Me.SprDBList.AccessibleDescription = "SprDBList, Sheet1, Row 0, Column 0, "
        Me.SprDBList.AllowDragDrop = True
        Me.SprDBList.AllowDragFill = True
        Me.SprDBList.AllowDrop = True
        Me.SprDBList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprDBList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprDBList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDBList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.SprDBList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDBList.Location = New System.Drawing.Point(0, 31)
        Me.SprDBList.Name = "SprDBList"
        Me.SprDBList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDBList_Sheet1})
        Me.SprDBList.Size = New System.Drawing.Size(152, 645)
        Me.SprDBList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprDBList.TabIndex = 5
        Me.SprDBList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprDBList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDBList.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.SprDBList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        'SprDBList_Sheet1
        Me.SprDBList_Sheet1.Reset()
        Me.SprDBList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprDBList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprDBList_Sheet1.ColumnCount = 9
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
        Me.SprDBList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.SprDBList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "DB 명칭"
        Me.SprDBList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "경로"
        Me.SprDBList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "파일 크기"
        Me.SprDBList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "수정한 날짜"
        Me.SprDBList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "파일경로2"
        Me.SprDBList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprDBList_Sheet1.Columns.Get(0).Label = "C"
        Me.SprDBList_Sheet1.Columns.Get(0).Locked = True
        Me.SprDBList_Sheet1.Columns.Get(0).Tag = "Check"
        Me.SprDBList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDBList_Sheet1.Columns.Get(0).Width = 20.0!
        Me.SprDBList_Sheet1.Columns.Get(1).Label = "DB 명칭"
        Me.SprDBList_Sheet1.Columns.Get(1).Locked = True
        Me.SprDBList_Sheet1.Columns.Get(1).Tag = "DB명칭"
        Me.SprDBList_Sheet1.Columns.Get(1).Width = 110.0!
        Me.SprDBList_Sheet1.Columns.Get(2).Label = "경로"
        Me.SprDBList_Sheet1.Columns.Get(2).Locked = True
        Me.SprDBList_Sheet1.Columns.Get(2).Tag = "경로"
        Me.SprDBList_Sheet1.Columns.Get(2).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(2).Width = 320.0!
        Me.SprDBList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprDBList_Sheet1.Columns.Get(3).Label = "파일 크기"
        Me.SprDBList_Sheet1.Columns.Get(3).Locked = True
        Me.SprDBList_Sheet1.Columns.Get(3).Tag = "파일크기"
        Me.SprDBList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDBList_Sheet1.Columns.Get(3).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(3).Width = 80.0!
        Me.SprDBList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprDBList_Sheet1.Columns.Get(4).Label = "수정한 날짜"
        Me.SprDBList_Sheet1.Columns.Get(4).Locked = True
        Me.SprDBList_Sheet1.Columns.Get(4).Tag = "수정한날짜"
        Me.SprDBList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDBList_Sheet1.Columns.Get(4).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(4).Width = 160.0!
        Me.SprDBList_Sheet1.Columns.Get(5).Label = "파일경로2"
        Me.SprDBList_Sheet1.Columns.Get(5).Tag = "파일경로2"
        Me.SprDBList_Sheet1.Columns.Get(5).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(6).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(7).Visible = False
        Me.SprDBList_Sheet1.Columns.Get(8).Visible = False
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
        Me.SprDBList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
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
        Me.SprDBList_Sheet1.RowHeader.Visible = False
        Me.SprDBList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.SprDBList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SprDBList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprDBList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDBList_Sheet1.SheetCornerStyle.Locked = False
        Me.SprDBList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprDBList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprDBList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDBList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'PanelEx6
        Me.PanelEx6.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx6.Controls.Add(Me.LabelX5)
        Me.PanelEx6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx6.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(152, 31)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 9
        'LabelX5
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelX5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX5.Location = New System.Drawing.Point(0, 0)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(140, 31)
        Me.LabelX5.Symbol = ChrW(61451)
        Me.LabelX5.SymbolSize = 14.0!
        Me.LabelX5.TabIndex = 195
        Me.LabelX5.Text = "데이터베이스 선택"
        'SplitContainer4
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        'SplitContainer4.Panel1
        Me.SplitContainer4.Panel1.Controls.Add(Me.txtTblList)
        Me.SplitContainer4.Panel1.Controls.Add(Me.CircularBarTbl)
        Me.SplitContainer4.Panel1.Controls.Add(Me.SprTableList)
        Me.SplitContainer4.Panel1.Controls.Add(Me.PanelEx7)
        'SplitContainer4.Panel2
        Me.SplitContainer4.Panel2.Controls.Add(Me.PnlLog)
        Me.SplitContainer4.Panel2.Controls.Add(Me.CircularBarBokwon)
        Me.SplitContainer4.Panel2.Controls.Add(Me.TxtBokwonListTbl)
        Me.SplitContainer4.Panel2.Controls.Add(Me.txtBokwonListDB)
        Me.SplitContainer4.Panel2.Controls.Add(Me.SprBokwonList)
        Me.SplitContainer4.Panel2.Controls.Add(Me.PnlLoglist)
        Me.SplitContainer4.Size = New System.Drawing.Size(878, 676)
        Me.SplitContainer4.SplitterDistance = 141
        Me.SplitContainer4.TabIndex = 12
        'txtTblList
        Me.txtTblList.Location = New System.Drawing.Point(17, 51)
        Me.txtTblList.Name = "txtTblList"
        Me.txtTblList.Size = New System.Drawing.Size(100, 21)
        Me.txtTblList.TabIndex = 305
        Me.txtTblList.Visible = False
        'CircularBarTbl
        Me.CircularBarTbl.BackColor = System.Drawing.SystemColors.Control
        Me.CircularBarTbl.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CircularBarTbl.Location = New System.Drawing.Point(3, 205)
        Me.CircularBarTbl.Name = "CircularBarTbl"
        Me.CircularBarTbl.Size = New System.Drawing.Size(138, 146)
        Me.CircularBarTbl.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.CircularBarTbl.TabIndex = 13
        Me.CircularBarTbl.Visible = False
        'PanelEx7
        Me.PanelEx7.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx7.Controls.Add(Me.LabelX6)
        Me.PanelEx7.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx7.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Size = New System.Drawing.Size(141, 31)
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 8
        'LabelX6
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelX6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX6.Location = New System.Drawing.Point(0, 0)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(140, 31)
        Me.LabelX6.Symbol = ChrW(61451)
        Me.LabelX6.SymbolSize = 14.0!
        Me.LabelX6.TabIndex = 195
        Me.LabelX6.Text = "테이블 선택"
        'CircularBarBokwon
        Me.CircularBarBokwon.BackColor = System.Drawing.SystemColors.Control
        Me.CircularBarBokwon.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CircularBarBokwon.Location = New System.Drawing.Point(333, 205)
        Me.CircularBarBokwon.Name = "CircularBarBokwon"
        Me.CircularBarBokwon.Size = New System.Drawing.Size(138, 146)
        Me.CircularBarBokwon.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.CircularBarBokwon.TabIndex = 311
        Me.CircularBarBokwon.Visible = False
        'TxtBokwonListTbl
        Me.TxtBokwonListTbl.Location = New System.Drawing.Point(201, 51)
        Me.TxtBokwonListTbl.Name = "TxtBokwonListTbl"
        Me.TxtBokwonListTbl.Size = New System.Drawing.Size(100, 21)
        Me.TxtBokwonListTbl.TabIndex = 307
        Me.TxtBokwonListTbl.Visible = False
        'txtBokwonListDB
        Me.txtBokwonListDB.Location = New System.Drawing.Point(93, 51)
        Me.txtBokwonListDB.Name = "txtBokwonListDB"
        Me.txtBokwonListDB.Size = New System.Drawing.Size(100, 21)
        Me.txtBokwonListDB.TabIndex = 306
        Me.txtBokwonListDB.Visible = False
        'SprBokwonList
        Me.SprBokwonList.AccessibleDescription = "SprList, Sheet1, Row 0, Column 0, "
        Me.SprBokwonList.AllowDragDrop = True
        Me.SprBokwonList.AllowDragFill = True
        Me.SprBokwonList.AllowDrop = True
        Me.SprBokwonList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprBokwonList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprBokwonList.Location = New System.Drawing.Point(0, 31)
        Me.SprBokwonList.Name = "SprBokwonList"
        Me.SprBokwonList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprBokwonList_Sheet1})
        Me.SprBokwonList.Size = New System.Drawing.Size(733, 645)
        Me.SprBokwonList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprBokwonList.TabIndex = 13
        Me.SprBokwonList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        'SprBokwonList_Sheet1
        Me.SprBokwonList_Sheet1.Reset()
        Me.SprBokwonList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprBokwonList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprBokwonList_Sheet1.ColumnCount = 10
        Me.SprBokwonList_Sheet1.RowCount = 0
        Me.SprBokwonList_Sheet1.ActiveColumnIndex = -1
        Me.SprBokwonList_Sheet1.ActiveRowIndex = -1
        Me.SprBokwonList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SprBokwonList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBokwonList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprBokwonList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprBokwonList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBokwonList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBokwonList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprBokwonList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprBokwonList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBokwonList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "DB 명칭"
        Me.SprBokwonList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "테이블 명칭"
        Me.SprBokwonList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "상태"
        Me.SprBokwonList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "처리사항"
        Me.SprBokwonList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "파일 크기"
        Me.SprBokwonList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "수정한 날짜"
        Me.SprBokwonList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "경로"
        Me.SprBokwonList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBokwonList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprBokwonList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprBokwonList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBokwonList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.Columns.Get(0).Label = "DB 명칭"
        Me.SprBokwonList_Sheet1.Columns.Get(0).Locked = True
        Me.SprBokwonList_Sheet1.Columns.Get(0).Tag = "DB명칭"
        Me.SprBokwonList_Sheet1.Columns.Get(0).Width = 110.0!
        Me.SprBokwonList_Sheet1.Columns.Get(1).Label = "테이블 명칭"
        Me.SprBokwonList_Sheet1.Columns.Get(1).Locked = True
        Me.SprBokwonList_Sheet1.Columns.Get(1).Tag = "테이블명칭"
        Me.SprBokwonList_Sheet1.Columns.Get(1).Width = 120.0!
        Me.SprBokwonList_Sheet1.Columns.Get(2).Label = "상태"
        Me.SprBokwonList_Sheet1.Columns.Get(2).Locked = True
        Me.SprBokwonList_Sheet1.Columns.Get(2).Tag = "상태"
        Me.SprBokwonList_Sheet1.Columns.Get(2).Width = 270.0!
        Me.SprBokwonList_Sheet1.Columns.Get(3).Label = "처리사항"
        Me.SprBokwonList_Sheet1.Columns.Get(3).Locked = True
        Me.SprBokwonList_Sheet1.Columns.Get(3).Tag = "처리사항"
        Me.SprBokwonList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprBokwonList_Sheet1.Columns.Get(4).Label = "파일 크기"
        Me.SprBokwonList_Sheet1.Columns.Get(4).Locked = True
        Me.SprBokwonList_Sheet1.Columns.Get(4).Tag = "파일크기"
        Me.SprBokwonList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprBokwonList_Sheet1.Columns.Get(4).Width = 80.0!
        Me.SprBokwonList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprBokwonList_Sheet1.Columns.Get(5).Label = "수정한 날짜"
        Me.SprBokwonList_Sheet1.Columns.Get(5).Locked = True
        Me.SprBokwonList_Sheet1.Columns.Get(5).Tag = "수정한날짜"
        Me.SprBokwonList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprBokwonList_Sheet1.Columns.Get(5).Width = 160.0!
        Me.SprBokwonList_Sheet1.Columns.Get(6).Label = "경로"
        Me.SprBokwonList_Sheet1.Columns.Get(6).Tag = "경로"
        Me.SprBokwonList_Sheet1.Columns.Get(6).Width = 300.0!
        Me.SprBokwonList_Sheet1.Columns.Get(7).Visible = False
        Me.SprBokwonList_Sheet1.Columns.Get(8).Visible = False
        Me.SprBokwonList_Sheet1.Columns.Get(9).Visible = False
        Me.SprBokwonList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.DefaultStyle.Locked = False
        Me.SprBokwonList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprBokwonList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBokwonList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprBokwonList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SprBokwonList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBokwonList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBokwonList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprBokwonList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprBokwonList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBokwonList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.SprBokwonList_Sheet1.Protect = True
        Me.SprBokwonList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprBokwonList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBokwonList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprBokwonList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprBokwonList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBokwonList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.SprBokwonList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SprBokwonList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBokwonList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBokwonList_Sheet1.SheetCornerStyle.Locked = False
        Me.SprBokwonList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprBokwonList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBokwonList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprBokwonList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'PnlLoglist
        Me.PnlLoglist.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PnlLoglist.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PnlLoglist.Controls.Add(Me.LabelX7)
        Me.PnlLoglist.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnlLoglist.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlLoglist.Location = New System.Drawing.Point(0, 0)
        Me.PnlLoglist.Name = "PnlLoglist"
        Me.PnlLoglist.Size = New System.Drawing.Size(733, 31)
        Me.PnlLoglist.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlLoglist.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PnlLoglist.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlLoglist.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlLoglist.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PnlLoglist.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlLoglist.Style.GradientAngle = 90
        Me.PnlLoglist.TabIndex = 12
        'LabelX7
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelX7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX7.Location = New System.Drawing.Point(0, 0)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(624, 31)
        Me.LabelX7.Symbol = ChrW(61451)
        Me.LabelX7.SymbolSize = 14.0!
        Me.LabelX7.TabIndex = 195
        Me.LabelX7.Text = "복원할 테이블 리스트"
        'CmsDB
        Me.CmsDB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.선택DB이동, Me.전체DB이동})
        Me.CmsDB.Name = "CmsDB"
        Me.CmsDB.Size = New System.Drawing.Size(127, 48)
        '선택DB이동
        Me.선택DB이동.Name = "선택DB이동"
        Me.선택DB이동.Size = New System.Drawing.Size(126, 22)
        Me.선택DB이동.Text = "선택 이동"
        '전체DB이동
        Me.전체DB이동.Name = "전체DB이동"
        Me.전체DB이동.Size = New System.Drawing.Size(126, 22)
        Me.전체DB이동.Text = "전체 이동"
        'CmsBokwon
        Me.CmsBokwon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.선택한줄삭제, Me.전체삭제})
        Me.CmsBokwon.Name = "CmsBokwon"
        Me.CmsBokwon.Size = New System.Drawing.Size(151, 48)
        '선택한줄삭제
        Me.선택한줄삭제.Name = "선택한줄삭제"
        Me.선택한줄삭제.Size = New System.Drawing.Size(150, 22)
        Me.선택한줄삭제.Text = "선택한 줄삭제"
        '전체삭제
        Me.전체삭제.Name = "전체삭제"
        Me.전체삭제.Size = New System.Drawing.Size(150, 22)
        Me.전체삭제.Text = "전체삭제"
        'frmDumpRestore
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1177, 741)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.BarTotal)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDumpRestore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "백업데이터 복원"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.SprTableList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprTableList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLog.ResumeLayout(False)
        CType(Me.SprLoglist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprLoglist_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.CmsTbl.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.PanelEx4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.PanelEx5.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.SprDBList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDBList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx6.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.PerformLayout()
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.Panel2.PerformLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.PanelEx7.ResumeLayout(False)
        CType(Me.SprBokwonList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprBokwonList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLoglist.ResumeLayout(False)
        Me.CmsDB.ResumeLayout(False)
        Me.CmsBokwon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

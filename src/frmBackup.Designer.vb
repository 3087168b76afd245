<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
    Inherits System.Windows.Forms.Form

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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.sprSetup = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetup_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.BtnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnEnd = New DevComponents.DotNetBar.ButtonX()
        Me.btnBackup = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.sprSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSetup_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(404, 42)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        Me.PanelEx1.Text = "데이터 백업 설정"
        '
        'sprSetup
        '
        Me.sprSetup.AccessibleDescription = "sprSetup, Sheet1, Row 0, Column 0, 데이터경로"
        Me.sprSetup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSetup.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSetup.Location = New System.Drawing.Point(0, 42)
        Me.sprSetup.Name = "sprSetup"
        Me.sprSetup.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetup_Sheet1})
        Me.sprSetup.Size = New System.Drawing.Size(404, 313)
        Me.sprSetup.TabIndex = 4
        Me.sprSetup.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprSetup_Sheet1
        '
        Me.sprSetup_Sheet1.Reset()
        Me.sprSetup_Sheet1.SheetName = "Sheet1"
        '데이터를 지정하기 위한 스프레드의 차원을 초기화합니다.
        Me.sprSetup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSetup_Sheet1.ColumnCount = 2
        Me.sprSetup_Sheet1.RowCount = 11
        Me.sprSetup_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(0, 0).Value = "데이터경로"
        Me.sprSetup_Sheet1.Cells.Get(0, 1).CellType = TextCellType1
        Me.sprSetup_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(1, 0).Value = "백업주기"
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.ItemData = New String() {"1", "2"}
        ComboBoxCellType1.Items = New String() {"1 일단위 백업", "2 주단위 백업"}
        Me.sprSetup_Sheet1.Cells.Get(1, 1).CellType = ComboBoxCellType1
        Me.sprSetup_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(2, 0).Value = "백업경로1"
        Me.sprSetup_Sheet1.Cells.Get(2, 1).CellType = TextCellType2
        Me.sprSetup_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(3, 0).Value = "백업시간1"
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2020, 8, 4, 8, 46, 13, 0)
        DateTimeCellType1.UserDefinedFormat = "HH:00"
        Me.sprSetup_Sheet1.Cells.Get(3, 1).CellType = DateTimeCellType1
        Me.sprSetup_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(4, 0).Value = "백업경로2"
        Me.sprSetup_Sheet1.Cells.Get(4, 1).CellType = TextCellType3
        Me.sprSetup_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(5, 0).Value = "백업시간2"
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2020, 8, 4, 14, 51, 17, 0)
        DateTimeCellType2.UserDefinedFormat = "HH:00"
        Me.sprSetup_Sheet1.Cells.Get(5, 1).CellType = DateTimeCellType2
        Me.sprSetup_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(6, 0).Value = "캡쳐자료 백업 여부"
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.ItemData = New String() {"Y", "N"}
        ComboBoxCellType2.Items = New String() {"Y 캡쳐자료 백업", "N 백업 안함"}
        Me.sprSetup_Sheet1.Cells.Get(6, 1).CellType = ComboBoxCellType2
        Me.sprSetup_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(7, 0).Value = "캡쳐자료 경로"
        Me.sprSetup_Sheet1.Cells.Get(7, 1).CellType = TextCellType4
        Me.sprSetup_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(8, 0).Value = "차트자료 백업 여부"
        ComboBoxCellType3.AllowEditorVerticalAlign = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.ItemData = New String() {"Y", "N"}
        ComboBoxCellType3.Items = New String() {"Y 차트자료 백업", "N 백업 안함"}
        Me.sprSetup_Sheet1.Cells.Get(8, 1).CellType = ComboBoxCellType3
        Me.sprSetup_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(9, 0).Value = "차트자료 경로"
        Me.sprSetup_Sheet1.Cells.Get(9, 1).CellType = TextCellType5
        Me.sprSetup_Sheet1.Cells.Get(9, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(10, 0).Value = "백업파일 압축"
        CheckBoxCellType1.Caption = "압축파일로 보관"
        Me.sprSetup_Sheet1.Cells.Get(10, 1).CellType = CheckBoxCellType1
        Me.sprSetup_Sheet1.Cells.Get(10, 1).Font = New System.Drawing.Font("굴림", 10.0!)
        Me.sprSetup_Sheet1.Cells.Get(10, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSetup_Sheet1.Cells.Get(10, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSetup_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprSetup_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항   목"
        Me.sprSetup_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprSetup_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "설정값"
        Me.sprSetup_Sheet1.ColumnHeader.Rows.Get(0).Height = 24.0!
        Me.sprSetup_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSetup_Sheet1.Columns.Get(0).Label = "항   목"
        Me.sprSetup_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSetup_Sheet1.Columns.Get(0).Width = 134.0!
        Me.sprSetup_Sheet1.Columns.Get(1).Label = "설정값"
        Me.sprSetup_Sheet1.Columns.Get(1).Width = 229.0!
        Me.sprSetup_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSetup_Sheet1.Rows.Get(0).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(1).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(2).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(3).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(4).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(5).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(6).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(7).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(8).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(9).Height = 26.0!
        Me.sprSetup_Sheet1.Rows.Get(10).Height = 26.0!
        Me.sprSetup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'BtnSave
        '
        Me.BtnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSave.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.BtnSave.Location = New System.Drawing.Point(226, 6)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(83, 25)
        Me.BtnSave.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "설정저장"
        '
        'btnEnd
        '
        Me.btnEnd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEnd.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnEnd.Location = New System.Drawing.Point(315, 6)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(86, 25)
        Me.btnEnd.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnEnd.TabIndex = 5
        Me.btnEnd.Text = "종료"
        '
        'btnBackup
        '
        Me.btnBackup.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBackup.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnBackup.Location = New System.Drawing.Point(12, 6)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(72, 25)
        Me.btnBackup.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnBackup.TabIndex = 9
        Me.btnBackup.Text = "백업"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnSave)
        Me.Panel1.Controls.Add(Me.btnBackup)
        Me.Panel1.Controls.Add(Me.btnEnd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 355)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(404, 38)
        Me.Panel1.TabIndex = 13
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 393)
        Me.Controls.Add(Me.sprSetup)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBackup"
        Me.Text = "백업설정"
        CType(Me.sprSetup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSetup_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprSetup As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetup_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents BtnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnEnd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnBackup As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As Panel
End Class

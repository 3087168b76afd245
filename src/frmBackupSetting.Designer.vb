<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackupSetting))
        Me.PnlTitle = New DevComponents.DotNetBar.PanelEx()
        Me.CmdIcon = New DevComponents.DotNetBar.ButtonX()
        Me.CmdBackup = New DevComponents.DotNetBar.ButtonX()
        Me.cmdBackupAll = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdBackupLog = New DevComponents.DotNetBar.ButtonItem()
        Me.CmdScheduler = New DevComponents.DotNetBar.ButtonX()
        Me.CmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.CmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.CmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TabSetting = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmdSetAdd = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSetDel = New DevComponents.DotNetBar.ButtonX()
        Me.CmsUpDown = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cmbPacket = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.PnlTitle.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabSetting.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.CmsUpDown.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlTitle
        '
        Me.PnlTitle.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlTitle.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PnlTitle.Controls.Add(Me.CmdIcon)
        Me.PnlTitle.Controls.Add(Me.CmdBackup)
        Me.PnlTitle.Controls.Add(Me.CmdScheduler)
        Me.PnlTitle.Controls.Add(Me.CmdSave)
        Me.PnlTitle.Controls.Add(Me.CmdCancel)
        Me.PnlTitle.Controls.Add(Me.CmdExit)
        Me.PnlTitle.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(508, 40)
        Me.PnlTitle.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PnlTitle.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlTitle.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PnlTitle.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PnlTitle.Style.Font = New System.Drawing.Font("맑은 고딕", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PnlTitle.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlTitle.Style.GradientAngle = 90
        Me.PnlTitle.TabIndex = 308
        '
        'CmdIcon
        '
        Me.CmdIcon.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdIcon.BackColor = System.Drawing.Color.Transparent
        Me.CmdIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdIcon.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmdIcon.CustomColorName = "MyColors1"
        Me.CmdIcon.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdIcon.EnableMarkup = False
        Me.CmdIcon.Location = New System.Drawing.Point(26, 0)
        Me.CmdIcon.Name = "CmdIcon"
        Me.CmdIcon.Size = New System.Drawing.Size(107, 40)
        Me.CmdIcon.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmdIcon.SubItemsExpandWidth = 0
        Me.CmdIcon.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF055)
        Me.CmdIcon.SymbolColor = System.Drawing.Color.Blue
        Me.CmdIcon.SymbolSize = 13.0!
        Me.CmdIcon.TabIndex = 310
        Me.CmdIcon.Tag = "0"
        Me.CmdIcon.Text = "바탕화면" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "바로가기생성"
        '
        'CmdBackup
        '
        Me.CmdBackup.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdBackup.BackColor = System.Drawing.Color.Transparent
        Me.CmdBackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdBackup.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmdBackup.CustomColorName = "MyColors1"
        Me.CmdBackup.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdBackup.EnableMarkup = False
        Me.CmdBackup.Location = New System.Drawing.Point(133, 0)
        Me.CmdBackup.Name = "CmdBackup"
        Me.CmdBackup.Size = New System.Drawing.Size(95, 40)
        Me.CmdBackup.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmdBackup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.cmdBackupAll, Me.cmdBackupLog})
        Me.CmdBackup.SubItemsExpandWidth = 15
        Me.CmdBackup.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF019)
        Me.CmdBackup.SymbolColor = System.Drawing.Color.Blue
        Me.CmdBackup.SymbolSize = 13.0!
        Me.CmdBackup.TabIndex = 307
        Me.CmdBackup.Tag = "0"
        Me.CmdBackup.Text = "백업실행"
        '
        'cmdBackupAll
        '
        Me.cmdBackupAll.GlobalItem = False
        Me.cmdBackupAll.Name = "cmdBackupAll"
        Me.cmdBackupAll.Text = "전체백업"
        '
        'cmdBackupLog
        '
        Me.cmdBackupLog.GlobalItem = False
        Me.cmdBackupLog.Name = "cmdBackupLog"
        Me.cmdBackupLog.Text = "백업로그조회"
        '
        'CmdScheduler
        '
        Me.CmdScheduler.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdScheduler.BackColor = System.Drawing.Color.Transparent
        Me.CmdScheduler.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdScheduler.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmdScheduler.CustomColorName = "MyColors1"
        Me.CmdScheduler.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdScheduler.EnableMarkup = False
        Me.CmdScheduler.Location = New System.Drawing.Point(228, 0)
        Me.CmdScheduler.Name = "CmdScheduler"
        Me.CmdScheduler.Size = New System.Drawing.Size(106, 40)
        Me.CmdScheduler.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmdScheduler.SubItemsExpandWidth = 0
        Me.CmdScheduler.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF073)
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
        Me.CmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmdSave.CustomColorName = "MyColors1"
        Me.CmdSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdSave.EnableMarkup = False
        Me.CmdSave.Location = New System.Drawing.Point(334, 0)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(58, 40)
        Me.CmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmdSave.SubItemsExpandWidth = 0
        Me.CmdSave.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0C7)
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
        Me.CmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmdCancel.CustomColorName = "MyColors1"
        Me.CmdCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdCancel.EnableMarkup = False
        Me.CmdCancel.Location = New System.Drawing.Point(392, 0)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(58, 40)
        Me.CmdCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmdCancel.SubItemsExpandWidth = 0
        Me.CmdCancel.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF01E)
        Me.CmdCancel.SymbolSize = 13.0!
        Me.CmdCancel.TabIndex = 309
        Me.CmdCancel.Text = "취소"
        '
        'CmdExit
        '
        Me.CmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdExit.BackColor = System.Drawing.Color.Transparent
        Me.CmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmdExit.CustomColorName = "MyColors1"
        Me.CmdExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdExit.EnableMarkup = False
        Me.CmdExit.Location = New System.Drawing.Point(450, 0)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(58, 40)
        Me.CmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmdExit.SubItemsExpandWidth = 0
        Me.CmdExit.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF011)
        Me.CmdExit.SymbolColor = System.Drawing.Color.Red
        Me.CmdExit.SymbolSize = 13.0!
        Me.CmdExit.TabIndex = 305
        Me.CmdExit.Text = "종료"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TabSetting)
        Me.Panel5.Controls.Add(Me.PanelEx1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 40)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(508, 591)
        Me.Panel5.TabIndex = 344
        '
        'TabSetting
        '
        Me.TabSetting.Controls.Add(Me.TabPage1)
        Me.TabSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabSetting.ItemSize = New System.Drawing.Size(60, 30)
        Me.TabSetting.Location = New System.Drawing.Point(0, 34)
        Me.TabSetting.Margin = New System.Windows.Forms.Padding(0)
        Me.TabSetting.Name = "TabSetting"
        Me.TabSetting.Padding = New System.Drawing.Point(0, 0)
        Me.TabSetting.SelectedIndex = 0
        Me.TabSetting.Size = New System.Drawing.Size(508, 557)
        Me.TabSetting.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabSetting.TabIndex = 313
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(500, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "설정1"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.cmbPacket)
        Me.PanelEx1.Controls.Add(Me.cmdSetAdd)
        Me.PanelEx1.Controls.Add(Me.cmdSetDel)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(508, 34)
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("맑은 고딕", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 312
        '
        'cmdSetAdd
        '
        Me.cmdSetAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSetAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdSetAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdSetAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdSetAdd.CustomColorName = "MyColors1"
        Me.cmdSetAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdSetAdd.EnableMarkup = False
        Me.cmdSetAdd.Location = New System.Drawing.Point(326, 0)
        Me.cmdSetAdd.Name = "cmdSetAdd"
        Me.cmdSetAdd.Size = New System.Drawing.Size(91, 34)
        Me.cmdSetAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdSetAdd.SubItemsExpandWidth = 0
        Me.cmdSetAdd.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF067)
        Me.cmdSetAdd.SymbolColor = System.Drawing.Color.Blue
        Me.cmdSetAdd.SymbolSize = 15.0!
        Me.cmdSetAdd.TabIndex = 308
        Me.cmdSetAdd.Tag = "0"
        Me.cmdSetAdd.Text = "설정 추가"
        '
        'cmdSetDel
        '
        Me.cmdSetDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSetDel.BackColor = System.Drawing.Color.Transparent
        Me.cmdSetDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdSetDel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdSetDel.CustomColorName = "MyColors1"
        Me.cmdSetDel.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdSetDel.EnableMarkup = False
        Me.cmdSetDel.Location = New System.Drawing.Point(417, 0)
        Me.cmdSetDel.Name = "cmdSetDel"
        Me.cmdSetDel.Size = New System.Drawing.Size(91, 34)
        Me.cmdSetDel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdSetDel.SubItemsExpandWidth = 0
        Me.cmdSetDel.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF068)
        Me.cmdSetDel.SymbolColor = System.Drawing.Color.Blue
        Me.cmdSetDel.SymbolSize = 15.0!
        Me.cmdSetDel.TabIndex = 307
        Me.cmdSetDel.Tag = "0"
        Me.cmdSetDel.Text = "설정 제거"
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
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX1.Location = New System.Drawing.Point(4, 2)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(82, 34)
        Me.LabelX1.TabIndex = 315
        Me.LabelX1.Text = "MaxAllowed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Packet 지정"
        '
        'cmbPacket
        '
        Me.cmbPacket.DisplayMember = "Text"
        Me.cmbPacket.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbPacket.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPacket.ForeColor = System.Drawing.Color.Black
        Me.cmbPacket.FormattingEnabled = True
        Me.cmbPacket.ItemHeight = 16
        Me.cmbPacket.Items.AddRange(New Object() {Me.ComboItem5, Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4})
        Me.cmbPacket.Location = New System.Drawing.Point(92, 6)
        Me.cmbPacket.Name = "cmbPacket"
        Me.cmbPacket.Size = New System.Drawing.Size(90, 22)
        Me.cmbPacket.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbPacket.TabIndex = 316
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "128M"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "256M"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "512M"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "1024M"
        '
        'frmBackupSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(508, 631)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.PnlTitle)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBackupSetting"
        Me.Text = "백업 설정"
        Me.PnlTitle.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabSetting.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.CmsUpDown.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CmdBackup As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdScheduler As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel5 As Windows.Forms.Panel
    Friend WithEvents CmsUpDown As Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdSetAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSetDel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TabSetting As Windows.Forms.TabControl
    Friend WithEvents TabPage1 As Windows.Forms.TabPage
    Friend WithEvents cmdBackupAll As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CmdIcon As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdBackupLog As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbPacket As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
End Class

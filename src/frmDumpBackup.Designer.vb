<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDumpBackup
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
    '코드 편집기는 사용하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDumpBackup))
        Me.PnlBottom = New DevComponents.DotNetBar.PanelEx()
        Me.grpInfo = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.Bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.lblRate = New DevComponents.DotNetBar.LabelX()
        Me.lblTblName = New DevComponents.DotNetBar.LabelX()
        Me.lblFilePath = New DevComponents.DotNetBar.LabelX()
        Me.lblProgress = New DevComponents.DotNetBar.LabelX()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.PnlBottom.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBottom
        '
        Me.PnlBottom.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlBottom.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PnlBottom.Controls.Add(Me.grpInfo)
        Me.PnlBottom.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottom.Location = New System.Drawing.Point(0, 148)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(541, 52)
        Me.PnlBottom.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlBottom.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PnlBottom.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PnlBottom.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlBottom.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PnlBottom.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlBottom.Style.GradientAngle = 90
        Me.PnlBottom.TabIndex = 15
        '
        'grpInfo
        '
        Me.grpInfo.CanvasColor = System.Drawing.SystemColors.Control
        Me.grpInfo.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grpInfo.Controls.Add(Me.txtInfo)
        Me.grpInfo.DisabledBackColor = System.Drawing.Color.Empty
        Me.grpInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInfo.DrawTitleBox = False
        Me.grpInfo.Location = New System.Drawing.Point(0, 0)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(541, 52)
        '
        '
        '
        Me.grpInfo.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grpInfo.Style.BackColorGradientAngle = 90
        Me.grpInfo.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grpInfo.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpInfo.Style.BorderBottomWidth = 1
        Me.grpInfo.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grpInfo.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpInfo.Style.BorderLeftWidth = 1
        Me.grpInfo.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpInfo.Style.BorderRightWidth = 1
        Me.grpInfo.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpInfo.Style.BorderTopWidth = 1
        Me.grpInfo.Style.CornerDiameter = 4
        Me.grpInfo.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grpInfo.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grpInfo.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grpInfo.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.grpInfo.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grpInfo.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grpInfo.TabIndex = 1
        Me.grpInfo.Text = "진행사항"
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInfo.Location = New System.Drawing.Point(0, 0)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(535, 28)
        Me.txtInfo.TabIndex = 201
        Me.txtInfo.Text = "..DB의 백업이 진행중입니다."
        '
        'Bar
        '
        '
        '
        '
        Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar.Location = New System.Drawing.Point(0, 125)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(541, 23)
        Me.Bar.TabIndex = 16
        Me.Bar.Text = "ProgressBarX1"
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(12, 2)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(153, 26)
        Me.LabelX1.Symbol = ChrW(&HF0EE)
        Me.LabelX1.TabIndex = 21
        Me.LabelX1.Text = "백업 진행상태"
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(12, 34)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(180, 23)
        Me.LabelX3.TabIndex = 23
        Me.LabelX3.Text = "진행중인 백업파일             :"
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(12, 63)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(180, 23)
        Me.LabelX4.TabIndex = 24
        Me.LabelX4.Text = "백업위치                          :"
        '
        'lblRate
        '
        '
        '
        '
        Me.lblRate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRate.ForeColor = System.Drawing.Color.Black
        Me.lblRate.Location = New System.Drawing.Point(12, 92)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(180, 23)
        Me.lblRate.TabIndex = 25
        Me.lblRate.Text = "진행중인 테이블백업 진행률:"
        '
        'lblTblName
        '
        '
        '
        '
        Me.lblTblName.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTblName.ForeColor = System.Drawing.Color.Black
        Me.lblTblName.Location = New System.Drawing.Point(177, 34)
        Me.lblTblName.Name = "lblTblName"
        Me.lblTblName.Size = New System.Drawing.Size(352, 23)
        Me.lblTblName.TabIndex = 26
        Me.lblTblName.Text = "Table이름"
        '
        'lblFilePath
        '
        '
        '
        '
        Me.lblFilePath.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFilePath.ForeColor = System.Drawing.Color.Black
        Me.lblFilePath.Location = New System.Drawing.Point(177, 63)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(352, 23)
        Me.lblFilePath.TabIndex = 27
        Me.lblFilePath.Text = "E:\eBackup\월요일\br.sql"
        '
        'lblProgress
        '
        '
        '
        '
        Me.lblProgress.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblProgress.ForeColor = System.Drawing.Color.Black
        Me.lblProgress.Location = New System.Drawing.Point(177, 92)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(352, 23)
        Me.lblProgress.TabIndex = 28
        Me.lblProgress.Text = "(진행중인 테이블 / 전체테이블)"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "eClick 백업이 진행중입니다."
        Me.NotifyIcon.Visible = True
        '
        'frmDumpBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 200)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.lblFilePath)
        Me.Controls.Add(Me.lblTblName)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.Bar)
        Me.Controls.Add(Me.PnlBottom)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frmDumpBackup"
        Me.Text = "eClick백업"
        Me.PnlBottom.ResumeLayout(False)
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlBottom As DevComponents.DotNetBar.PanelEx
    Friend WithEvents grpInfo As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents Bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblRate As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTblName As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblFilePath As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblProgress As DevComponents.DotNetBar.LabelX
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
End Class

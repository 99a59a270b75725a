<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentBatchMHsmsList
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
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchMHsmsList))
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.cmbSnDay = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chkSendYN = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmbSnMonth = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.chkMonth = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkQR = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.chkDay = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnSend = New DevComponents.DotNetBar.ButtonX()
        Me.lblDay01 = New DevComponents.DotNetBar.LabelX()
        Me.pnlMain = New DevComponents.DotNetBar.PanelEx()
        Me.pnlMLeft = New DevComponents.DotNetBar.PanelEx()
        Me.sprSnB = New FarPoint.Win.Spread.FpSpread(CType(29, FarPoint.Win.Spread.LegacyBehaviors))
        Me.sprSnB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTop.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlMLeft.SuspendLayout()
        CType(Me.sprSnB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSnB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.pnlTop.Controls.Add(Me.cmbSnDay)
        Me.pnlTop.Controls.Add(Me.chkSendYN)
        Me.pnlTop.Controls.Add(Me.cmbSnMonth)
        Me.pnlTop.Controls.Add(Me.LabelX4)
        Me.pnlTop.Controls.Add(Me.LabelX3)
        Me.pnlTop.Controls.Add(Me.chkMonth)
        Me.pnlTop.Controls.Add(Me.chkQR)
        Me.pnlTop.Controls.Add(Me.LabelX2)
        Me.pnlTop.Controls.Add(Me.chkDay)
        Me.pnlTop.Controls.Add(Me.chkAll)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.Controls.Add(Me.btnSend)
        Me.pnlTop.Controls.Add(Me.lblDay01)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1074, 57)
        '
        '
        '
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.Color = System.Drawing.Color.White
        Me.pnlTop.Style.BackColor2.Color = System.Drawing.Color.White
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 0
        '
        'cmbSnDay
        '
        Me.cmbSnDay.DisplayMember = "Text"
        Me.cmbSnDay.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSnDay.FormattingEnabled = True
        Me.cmbSnDay.ItemHeight = 15
        Me.cmbSnDay.Location = New System.Drawing.Point(539, 18)
        Me.cmbSnDay.Name = "cmbSnDay"
        Me.cmbSnDay.Size = New System.Drawing.Size(53, 21)
        Me.cmbSnDay.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cmbSnDay.TabIndex = 294
        '
        'chkSendYN
        '
        Me.chkSendYN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkSendYN.Checked = True
        Me.chkSendYN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSendYN.CheckValue = "Y"
        Me.chkSendYN.Location = New System.Drawing.Point(741, 28)
        Me.chkSendYN.Name = "chkSendYN"
        Me.chkSendYN.Size = New System.Drawing.Size(113, 23)
        Me.chkSendYN.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkSendYN.TabIndex = 293
        Me.chkSendYN.Text = "미전송자만 노출"
        Me.chkSendYN.TextColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'cmbSnMonth
        '
        Me.cmbSnMonth.DisplayMember = "Text"
        Me.cmbSnMonth.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSnMonth.FormattingEnabled = True
        Me.cmbSnMonth.ItemHeight = 15
        Me.cmbSnMonth.Location = New System.Drawing.Point(253, 18)
        Me.cmbSnMonth.Name = "cmbSnMonth"
        Me.cmbSnMonth.Size = New System.Drawing.Size(53, 21)
        Me.cmbSnMonth.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cmbSnMonth.TabIndex = 292
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(312, 20)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(28, 20)
        Me.LabelX4.TabIndex = 291
        Me.LabelX4.Text = "월 )"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(188, 19)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(62, 23)
        Me.LabelX3.TabIndex = 290
        Me.LabelX3.Text = "( 수납월 :"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'chkMonth
        '
        Me.chkMonth.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkMonth.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkMonth.Checked = True
        Me.chkMonth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonth.CheckValue = "Y"
        Me.chkMonth.Location = New System.Drawing.Point(87, 16)
        Me.chkMonth.Name = "chkMonth"
        Me.chkMonth.Size = New System.Drawing.Size(102, 23)
        Me.chkMonth.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkMonth.TabIndex = 289
        Me.chkMonth.Text = "월별 미수환자"
        '
        'chkQR
        '
        Me.chkQR.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkQR.Location = New System.Drawing.Point(741, 7)
        Me.chkQR.Name = "chkQR"
        Me.chkQR.Size = New System.Drawing.Size(123, 23)
        Me.chkQR.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkQR.TabIndex = 288
        Me.chkQR.Text = "QR코드 전송여부"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(598, 18)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(27, 23)
        Me.LabelX2.TabIndex = 287
        Me.LabelX2.Text = "일 )"
        '
        'chkDay
        '
        Me.chkDay.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkDay.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkDay.Location = New System.Drawing.Point(346, 17)
        Me.chkDay.Name = "chkDay"
        Me.chkDay.Size = New System.Drawing.Size(114, 23)
        Me.chkDay.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkDay.TabIndex = 286
        Me.chkDay.Text = "수납일자별 환자"
        '
        'chkAll
        '
        Me.chkAll.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAll.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkAll.Location = New System.Drawing.Point(21, 16)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(47, 23)
        Me.chkAll.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkAll.TabIndex = 285
        Me.chkAll.Text = "전체"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnExit.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.btnExit.Location = New System.Drawing.Point(974, 8)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(88, 41)
        Me.btnExit.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnExit.Symbol = ChrW(&HF00D)
        Me.btnExit.SymbolSize = 13.0!
        Me.btnExit.TabIndex = 284
        Me.btnExit.Text = "종료(&X)"
        Me.btnExit.TextColor = System.Drawing.Color.White
        '
        'btnSend
        '
        Me.btnSend.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btnSend.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.btnSend.Location = New System.Drawing.Point(881, 8)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(88, 41)
        Me.btnSend.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnSend.Symbol = ChrW(&HF08E)
        Me.btnSend.SymbolSize = 13.0!
        Me.btnSend.TabIndex = 280
        Me.btnSend.Text = "전송(&S)"
        Me.btnSend.TextColor = System.Drawing.Color.White
        '
        'lblDay01
        '
        Me.lblDay01.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDay01.Location = New System.Drawing.Point(459, 19)
        Me.lblDay01.Name = "lblDay01"
        Me.lblDay01.Size = New System.Drawing.Size(74, 23)
        Me.lblDay01.TabIndex = 0
        Me.lblDay01.Text = "( 수납일자 :"
        Me.lblDay01.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'pnlMain
        '
        Me.pnlMain.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlMain.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.pnlMain.Controls.Add(Me.pnlMLeft)
        Me.pnlMain.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 57)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1074, 464)
        '
        '
        '
        Me.pnlMain.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlMain.Style.BackColor1.Color = System.Drawing.Color.White
        Me.pnlMain.Style.BackColor2.Color = System.Drawing.Color.White
        Me.pnlMain.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlMain.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlMain.Style.GradientAngle = 90
        Me.pnlMain.TabIndex = 7
        '
        'pnlMLeft
        '
        Me.pnlMLeft.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlMLeft.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.pnlMLeft.Controls.Add(Me.sprSnB)
        Me.pnlMLeft.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlMLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlMLeft.Name = "pnlMLeft"
        Me.pnlMLeft.Size = New System.Drawing.Size(1074, 464)
        '
        '
        '
        Me.pnlMLeft.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlMLeft.Style.BackColor1.Color = System.Drawing.Color.White
        Me.pnlMLeft.Style.BackColor2.Color = System.Drawing.Color.White
        Me.pnlMLeft.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlMLeft.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlMLeft.Style.GradientAngle = 90
        Me.pnlMLeft.TabIndex = 8
        '
        'sprSnB
        '
        Me.sprSnB.AccessibleDescription = "sprSnB, Sheet1, Row 0, Column 0"
        Me.sprSnB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSnB.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSnB.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprSnB.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprSnB.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSnB.Location = New System.Drawing.Point(0, 0)
        Me.sprSnB.Name = "sprSnB"
        Me.sprSnB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSnB_Sheet1})
        Me.sprSnB.Size = New System.Drawing.Size(1074, 464)
        Me.sprSnB.TabIndex = 0
        Me.sprSnB.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprSnB.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSnB.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprSnB.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprSnB_Sheet1
        '
        Me.sprSnB_Sheet1.Reset()
        Me.sprSnB_Sheet1.SheetName = "Sheet1"
        Me.sprSnB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSnB_Sheet1.ColumnCount = 15
        Me.sprSnB_Sheet1.RowCount = 1
        Me.sprSnB_Sheet1.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnFooter.Columns.Default.Width = 72.0!
        Me.sprSnB_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSnB_Sheet1.ColumnFooter.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnFooter.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnFooter.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnFooter.Rows.Get(0).Locked = False
        Me.sprSnB_Sheet1.ColumnFooter.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "핸드폰번호"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 4).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "성"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 5).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "나이"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 6).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "입원일자"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 7).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "병실"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "진료기간"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 9).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "미수기간"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "미수금"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "총미수금"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "보낸횟수"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "퇴원"
        Me.sprSnB_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "auto"
        Me.sprSnB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprSnB_Sheet1.ColumnHeader.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprSnB_Sheet1.ColumnHeader.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSnB_Sheet1.ColumnHeader.Rows.Get(0).Locked = False
        Me.sprSnB_Sheet1.ColumnHeader.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Default.Width = 72.0!
        Me.sprSnB_Sheet1.Columns.Get(0).CellType = CheckBoxCellType2
        Me.sprSnB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(0).Label = "C"
        Me.sprSnB_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprSnB_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(0).Width = 18.0!
        Me.sprSnB_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.sprSnB_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.sprSnB_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSnB_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.sprSnB_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.sprSnB_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(2).Width = 77.0!
        Me.sprSnB_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(3).Label = "핸드폰번호"
        Me.sprSnB_Sheet1.Columns.Get(3).Tag = "핸드폰번호"
        Me.sprSnB_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(3).Width = 101.0!
        Me.sprSnB_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(4).Label = "성"
        Me.sprSnB_Sheet1.Columns.Get(4).Tag = "성"
        Me.sprSnB_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(4).Width = 24.0!
        Me.sprSnB_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(5).Label = "나이"
        Me.sprSnB_Sheet1.Columns.Get(5).Tag = "나이"
        Me.sprSnB_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(5).Width = 42.0!
        Me.sprSnB_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(6).Label = "입원일자"
        Me.sprSnB_Sheet1.Columns.Get(6).Tag = "입원일자"
        Me.sprSnB_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(6).Width = 87.0!
        Me.sprSnB_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(7).Label = "병실"
        Me.sprSnB_Sheet1.Columns.Get(7).Tag = "병실"
        Me.sprSnB_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(7).Width = 117.0!
        Me.sprSnB_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(8).Label = "진료기간"
        Me.sprSnB_Sheet1.Columns.Get(8).Tag = "진료기간"
        Me.sprSnB_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(8).Width = 137.0!
        Me.sprSnB_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(9).Label = "미수기간"
        Me.sprSnB_Sheet1.Columns.Get(9).Tag = "미수기간"
        Me.sprSnB_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(9).Width = 85.0!
        Me.sprSnB_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSnB_Sheet1.Columns.Get(10).Label = "미수금"
        Me.sprSnB_Sheet1.Columns.Get(10).Tag = "미수금"
        Me.sprSnB_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(10).Width = 100.0!
        Me.sprSnB_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSnB_Sheet1.Columns.Get(11).Label = "총미수금"
        Me.sprSnB_Sheet1.Columns.Get(11).Tag = "총미수금"
        Me.sprSnB_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(11).Width = 100.0!
        Me.sprSnB_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(12).Label = "보낸횟수"
        Me.sprSnB_Sheet1.Columns.Get(12).Tag = "보낸횟수"
        Me.sprSnB_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.Columns.Get(12).Width = 58.0!
        Me.sprSnB_Sheet1.Columns.Get(13).Label = "퇴원"
        Me.sprSnB_Sheet1.Columns.Get(13).Tag = "퇴원"
        Me.sprSnB_Sheet1.Columns.Get(13).Width = 37.0!
        Me.sprSnB_Sheet1.Columns.Get(14).Label = "auto"
        Me.sprSnB_Sheet1.Columns.Get(14).Tag = "auto"
        Me.sprSnB_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.DefaultStyle.Locked = False
        Me.sprSnB_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprSnB_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprSnB_Sheet1.Protect = True
        Me.sprSnB_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSnB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprSnB_Sheet1.Rows.Default.Height = 19.0!
        Me.sprSnB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSnB_Sheet1.SheetCornerStyle.Locked = False
        Me.sprSnB_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSnB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmPaymentBatchMHsmsList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1074, 521)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchMHsmsList"
        Me.Text = "메디홈 중간수납자 SMS용 리스트"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMLeft.ResumeLayout(False)
        CType(Me.sprSnB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSnB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnlMain As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblDay01 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSend As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlMLeft As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprSnB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSnB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkDay As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkAll As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkQR As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmbSnMonth As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkMonth As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkSendYN As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmbSnDay As DevComponents.DotNetBar.Controls.ComboBoxEx
End Class

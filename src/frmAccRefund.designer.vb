<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccRefund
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccRefund))
        Me.TopPanel = New DevComponents.DotNetBar.PanelEx()
        Me.chkCardManual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdRefund = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.pnlMCenter = New DevComponents.DotNetBar.PanelEx()
        Me.grpCashYong = New System.Windows.Forms.GroupBox()
        Me.chkChange = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optCashGubun2_2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optCashGubun2_1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optCashGubun1_2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optCashGubun1_1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCheckNO = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.grpSunap = New System.Windows.Forms.GroupBox()
        Me.txtSnKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtCashKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtCashYongKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtCardKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cmbMagamgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.PaymentDatePicker = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.grpRefund = New System.Windows.Forms.GroupBox()
        Me.txtRefundKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.grpPrev = New System.Windows.Forms.GroupBox()
        Me.txtPrevKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TopPanel.SuspendLayout()
        Me.pnlMCenter.SuspendLayout()
        Me.grpCashYong.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.grpSunap.SuspendLayout()
        CType(Me.PaymentDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRefund.SuspendLayout()
        Me.grpPrev.SuspendLayout()
        Me.SuspendLayout()
        '
        'TopPanel
        '
        Me.TopPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.TopPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TopPanel.Controls.Add(Me.chkCardManual)
        Me.TopPanel.Controls.Add(Me.cmdRefund)
        Me.TopPanel.Controls.Add(Me.cmdExit)
        Me.TopPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(580, 35)
        Me.TopPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.TopPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.TopPanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.TopPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TopPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.TopPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.TopPanel.Style.GradientAngle = 90
        Me.TopPanel.TabIndex = 240
        '
        'chkCardManual
        '
        Me.chkCardManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chkCardManual.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkCardManual.Location = New System.Drawing.Point(293, 10)
        Me.chkCardManual.Name = "chkCardManual"
        Me.chkCardManual.Size = New System.Drawing.Size(103, 13)
        Me.chkCardManual.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCardManual.TabIndex = 476
        Me.chkCardManual.Text = "카드수기전표"
        Me.chkCardManual.TextColor = System.Drawing.Color.Blue
        Me.chkCardManual.Visible = False
        '
        'cmdRefund
        '
        Me.cmdRefund.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdRefund.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdRefund.Location = New System.Drawing.Point(438, 4)
        Me.cmdRefund.Name = "cmdRefund"
        Me.cmdRefund.Size = New System.Drawing.Size(68, 25)
        Me.cmdRefund.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdRefund.Symbol = ChrW(&HF00C)
        Me.cmdRefund.SymbolColor = System.Drawing.Color.DarkCyan
        Me.cmdRefund.SymbolSize = 12!
        Me.cmdRefund.TabIndex = 6
        Me.cmdRefund.Text = "환불&R"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.Location = New System.Drawing.Point(508, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(68, 25)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 12!
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "종료&X"
        '
        'pnlMCenter
        '
        Me.pnlMCenter.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlMCenter.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlMCenter.Controls.Add(Me.grpCashYong)
        Me.pnlMCenter.Controls.Add(Me.grpSunap)
        Me.pnlMCenter.Controls.Add(Me.grpRefund)
        Me.pnlMCenter.Controls.Add(Me.grpPrev)
        Me.pnlMCenter.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlMCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMCenter.Location = New System.Drawing.Point(0, 35)
        Me.pnlMCenter.Name = "pnlMCenter"
        Me.pnlMCenter.Size = New System.Drawing.Size(580, 209)
        Me.pnlMCenter.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlMCenter.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlMCenter.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlMCenter.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlMCenter.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlMCenter.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlMCenter.Style.GradientAngle = 90
        Me.pnlMCenter.TabIndex = 252
        '
        'grpCashYong
        '
        Me.grpCashYong.Controls.Add(Me.chkChange)
        Me.grpCashYong.Controls.Add(Me.GroupPanel3)
        Me.grpCashYong.Controls.Add(Me.GroupPanel2)
        Me.grpCashYong.Controls.Add(Me.txtCheckNO)
        Me.grpCashYong.Controls.Add(Me.LabelX23)
        Me.grpCashYong.Controls.Add(Me.LabelX21)
        Me.grpCashYong.Location = New System.Drawing.Point(6, 110)
        Me.grpCashYong.Name = "grpCashYong"
        Me.grpCashYong.Size = New System.Drawing.Size(281, 93)
        Me.grpCashYong.TabIndex = 18
        Me.grpCashYong.TabStop = False
        Me.grpCashYong.Text = "현금영수증"
        '
        'chkChange
        '
        Me.chkChange.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkChange.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkChange.Location = New System.Drawing.Point(228, 62)
        Me.chkChange.Name = "chkChange"
        Me.chkChange.Size = New System.Drawing.Size(47, 23)
        Me.chkChange.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkChange.TabIndex = 405
        Me.chkChange.Text = "변경"
        '
        'GroupPanel3
        '
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.optCashGubun2_2)
        Me.GroupPanel3.Controls.Add(Me.optCashGubun2_1)
        Me.GroupPanel3.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel3.Location = New System.Drawing.Point(208, 19)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(65, 39)
        '
        '
        '
        Me.GroupPanel3.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel3.Style.BackColorGradientAngle = 90
        Me.GroupPanel3.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderBottomWidth = 1
        Me.GroupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderLeftWidth = 1
        Me.GroupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderRightWidth = 1
        Me.GroupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderTopWidth = 1
        Me.GroupPanel3.Style.CornerDiameter = 4
        Me.GroupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel3.TabIndex = 404
        '
        'optCashGubun2_2
        '
        Me.optCashGubun2_2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.optCashGubun2_2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCashGubun2_2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun2_2.Location = New System.Drawing.Point(7, 15)
        Me.optCashGubun2_2.Name = "optCashGubun2_2"
        Me.optCashGubun2_2.Size = New System.Drawing.Size(51, 17)
        Me.optCashGubun2_2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCashGubun2_2.TabIndex = 1
        Me.optCashGubun2_2.Text = "카드"
        '
        'optCashGubun2_1
        '
        Me.optCashGubun2_1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.optCashGubun2_1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCashGubun2_1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun2_1.Checked = True
        Me.optCashGubun2_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optCashGubun2_1.CheckValue = "Y"
        Me.optCashGubun2_1.Location = New System.Drawing.Point(7, -1)
        Me.optCashGubun2_1.Name = "optCashGubun2_1"
        Me.optCashGubun2_1.Size = New System.Drawing.Size(52, 18)
        Me.optCashGubun2_1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCashGubun2_1.TabIndex = 0
        Me.optCashGubun2_1.Text = "일반"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.optCashGubun1_2)
        Me.GroupPanel2.Controls.Add(Me.optCashGubun1_1)
        Me.GroupPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel2.Location = New System.Drawing.Point(79, 19)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(124, 40)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.TabIndex = 403
        '
        'optCashGubun1_2
        '
        Me.optCashGubun1_2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.optCashGubun1_2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCashGubun1_2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun1_2.Location = New System.Drawing.Point(6, 15)
        Me.optCashGubun1_2.Name = "optCashGubun1_2"
        Me.optCashGubun1_2.Size = New System.Drawing.Size(113, 18)
        Me.optCashGubun1_2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCashGubun1_2.TabIndex = 0
        Me.optCashGubun1_2.Text = "사업자 지출증빙"
        '
        'optCashGubun1_1
        '
        Me.optCashGubun1_1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.optCashGubun1_1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCashGubun1_1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun1_1.Checked = True
        Me.optCashGubun1_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optCashGubun1_1.CheckValue = "Y"
        Me.optCashGubun1_1.Location = New System.Drawing.Point(6, -1)
        Me.optCashGubun1_1.Name = "optCashGubun1_1"
        Me.optCashGubun1_1.Size = New System.Drawing.Size(110, 18)
        Me.optCashGubun1_1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCashGubun1_1.TabIndex = 0
        Me.optCashGubun1_1.Text = "개인소득공제"
        '
        'txtCheckNO
        '
        '
        '
        '
        Me.txtCheckNO.Border.Class = "TextBoxBorder"
        Me.txtCheckNO.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCheckNO.DisabledBackColor = System.Drawing.Color.White
        Me.txtCheckNO.Location = New System.Drawing.Point(78, 64)
        Me.txtCheckNO.Name = "txtCheckNO"
        Me.txtCheckNO.PreventEnterBeep = True
        Me.txtCheckNO.ReadOnly = True
        Me.txtCheckNO.Size = New System.Drawing.Size(147, 21)
        Me.txtCheckNO.TabIndex = 402
        '
        'LabelX23
        '
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Location = New System.Drawing.Point(-7, 64)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(92, 18)
        Me.LabelX23.TabIndex = 401
        Me.LabelX23.Text = "신분확인번호"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX21
        '
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Location = New System.Drawing.Point(23, 19)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(56, 18)
        Me.LabelX21.TabIndex = 400
        Me.LabelX21.Text = "승인구분"
        '
        'grpSunap
        '
        Me.grpSunap.Controls.Add(Me.txtSnKumak)
        Me.grpSunap.Controls.Add(Me.LabelX5)
        Me.grpSunap.Controls.Add(Me.txtCashKumak)
        Me.grpSunap.Controls.Add(Me.LabelX4)
        Me.grpSunap.Controls.Add(Me.txtCashYongKumak)
        Me.grpSunap.Controls.Add(Me.LabelX3)
        Me.grpSunap.Controls.Add(Me.txtCardKumak)
        Me.grpSunap.Controls.Add(Me.LabelX2)
        Me.grpSunap.Controls.Add(Me.cmbMagamgu)
        Me.grpSunap.Controls.Add(Me.LabelX15)
        Me.grpSunap.Controls.Add(Me.PaymentDatePicker)
        Me.grpSunap.Controls.Add(Me.LabelX8)
        Me.grpSunap.Location = New System.Drawing.Point(293, 6)
        Me.grpSunap.Name = "grpSunap"
        Me.grpSunap.Size = New System.Drawing.Size(281, 198)
        Me.grpSunap.TabIndex = 17
        Me.grpSunap.TabStop = False
        Me.grpSunap.Text = "재수납금액"
        '
        'txtSnKumak
        '
        Me.txtSnKumak.AutoSelectAll = True
        '
        '
        '
        Me.txtSnKumak.Border.Class = "TextBoxBorder"
        Me.txtSnKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSnKumak.Enabled = False
        Me.txtSnKumak.ForeColor = System.Drawing.Color.Black
        Me.txtSnKumak.Location = New System.Drawing.Point(122, 162)
        Me.txtSnKumak.Name = "txtSnKumak"
        Me.txtSnKumak.PreventEnterBeep = True
        Me.txtSnKumak.Size = New System.Drawing.Size(108, 21)
        Me.txtSnKumak.TabIndex = 424
        Me.txtSnKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(34, 162)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(86, 18)
        Me.LabelX5.TabIndex = 425
        Me.LabelX5.Text = "수납금액"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCashKumak
        '
        Me.txtCashKumak.AutoSelectAll = True
        '
        '
        '
        Me.txtCashKumak.Border.Class = "TextBoxBorder"
        Me.txtCashKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCashKumak.ForeColor = System.Drawing.Color.Blue
        Me.txtCashKumak.Location = New System.Drawing.Point(122, 135)
        Me.txtCashKumak.Name = "txtCashKumak"
        Me.txtCashKumak.PreventEnterBeep = True
        Me.txtCashKumak.Size = New System.Drawing.Size(108, 21)
        Me.txtCashKumak.TabIndex = 5
        Me.txtCashKumak.Tag = "3"
        Me.txtCashKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(34, 135)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(86, 18)
        Me.LabelX4.TabIndex = 423
        Me.LabelX4.Text = "현금수납"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCashYongKumak
        '
        Me.txtCashYongKumak.AutoSelectAll = True
        '
        '
        '
        Me.txtCashYongKumak.Border.Class = "TextBoxBorder"
        Me.txtCashYongKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCashYongKumak.ForeColor = System.Drawing.Color.Blue
        Me.txtCashYongKumak.Location = New System.Drawing.Point(122, 108)
        Me.txtCashYongKumak.Name = "txtCashYongKumak"
        Me.txtCashYongKumak.PreventEnterBeep = True
        Me.txtCashYongKumak.Size = New System.Drawing.Size(108, 21)
        Me.txtCashYongKumak.TabIndex = 4
        Me.txtCashYongKumak.Tag = "2"
        Me.txtCashYongKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(34, 108)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(86, 18)
        Me.LabelX3.TabIndex = 421
        Me.LabelX3.Text = "현금영수증"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCardKumak
        '
        Me.txtCardKumak.AutoSelectAll = True
        '
        '
        '
        Me.txtCardKumak.Border.Class = "TextBoxBorder"
        Me.txtCardKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCardKumak.ForeColor = System.Drawing.Color.Blue
        Me.txtCardKumak.Location = New System.Drawing.Point(122, 81)
        Me.txtCardKumak.Name = "txtCardKumak"
        Me.txtCardKumak.PreventEnterBeep = True
        Me.txtCardKumak.Size = New System.Drawing.Size(108, 21)
        Me.txtCardKumak.TabIndex = 3
        Me.txtCardKumak.Tag = "1"
        Me.txtCardKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(34, 81)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(86, 18)
        Me.LabelX2.TabIndex = 419
        Me.LabelX2.Text = "카드수납"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmbMagamgu
        '
        Me.cmbMagamgu.DisplayMember = "Text"
        Me.cmbMagamgu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMagamgu.FormattingEnabled = True
        Me.cmbMagamgu.ItemHeight = 15
        Me.cmbMagamgu.Location = New System.Drawing.Point(122, 54)
        Me.cmbMagamgu.Name = "cmbMagamgu"
        Me.cmbMagamgu.Size = New System.Drawing.Size(80, 21)
        Me.cmbMagamgu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbMagamgu.TabIndex = 2
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(34, 57)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(86, 18)
        Me.LabelX15.TabIndex = 416
        Me.LabelX15.Text = "마감구분"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'PaymentDatePicker
        '
        '
        '
        '
        Me.PaymentDatePicker.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.PaymentDatePicker.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PaymentDatePicker.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.PaymentDatePicker.ButtonDropDown.Visible = True
        Me.PaymentDatePicker.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        '
        '
        '
        Me.PaymentDatePicker.IsPopupCalendarOpen = False
        Me.PaymentDatePicker.Location = New System.Drawing.Point(122, 27)
        '
        '
        '
        '
        '
        '
        Me.PaymentDatePicker.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PaymentDatePicker.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.PaymentDatePicker.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.PaymentDatePicker.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PaymentDatePicker.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.PaymentDatePicker.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PaymentDatePicker.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.PaymentDatePicker.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PaymentDatePicker.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.PaymentDatePicker.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PaymentDatePicker.MonthCalendar.DisplayMonth = New Date(2017, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.PaymentDatePicker.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PaymentDatePicker.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.PaymentDatePicker.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PaymentDatePicker.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PaymentDatePicker.MonthCalendar.TodayButtonVisible = True
        Me.PaymentDatePicker.Name = "PaymentDatePicker"
        Me.PaymentDatePicker.Size = New System.Drawing.Size(110, 21)
        Me.PaymentDatePicker.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PaymentDatePicker.TabIndex = 1
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(34, 27)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(86, 18)
        Me.LabelX8.TabIndex = 414
        Me.LabelX8.Text = "수납일자"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'grpRefund
        '
        Me.grpRefund.Controls.Add(Me.txtRefundKumak)
        Me.grpRefund.Controls.Add(Me.LabelX1)
        Me.grpRefund.Location = New System.Drawing.Point(6, 57)
        Me.grpRefund.Name = "grpRefund"
        Me.grpRefund.Size = New System.Drawing.Size(281, 46)
        Me.grpRefund.TabIndex = 15
        Me.grpRefund.TabStop = False
        Me.grpRefund.Text = "환불금액"
        '
        'txtRefundKumak
        '
        Me.txtRefundKumak.AutoSelectAll = True
        '
        '
        '
        Me.txtRefundKumak.Border.Class = "TextBoxBorder"
        Me.txtRefundKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefundKumak.ForeColor = System.Drawing.Color.Red
        Me.txtRefundKumak.Location = New System.Drawing.Point(122, 19)
        Me.txtRefundKumak.Name = "txtRefundKumak"
        Me.txtRefundKumak.PreventEnterBeep = True
        Me.txtRefundKumak.Size = New System.Drawing.Size(108, 21)
        Me.txtRefundKumak.TabIndex = 0
        Me.txtRefundKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(34, 19)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(86, 18)
        Me.LabelX1.TabIndex = 405
        Me.LabelX1.Text = "카드환불금액"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'grpPrev
        '
        Me.grpPrev.Controls.Add(Me.txtPrevKumak)
        Me.grpPrev.Controls.Add(Me.LabelX10)
        Me.grpPrev.Location = New System.Drawing.Point(6, 6)
        Me.grpPrev.Name = "grpPrev"
        Me.grpPrev.Size = New System.Drawing.Size(281, 44)
        Me.grpPrev.TabIndex = 14
        Me.grpPrev.TabStop = False
        Me.grpPrev.Text = "수납금액"
        '
        'txtPrevKumak
        '
        Me.txtPrevKumak.AutoSelectAll = True
        '
        '
        '
        Me.txtPrevKumak.Border.Class = "TextBoxBorder"
        Me.txtPrevKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPrevKumak.Enabled = False
        Me.txtPrevKumak.ForeColor = System.Drawing.Color.Black
        Me.txtPrevKumak.Location = New System.Drawing.Point(122, 18)
        Me.txtPrevKumak.Name = "txtPrevKumak"
        Me.txtPrevKumak.PreventEnterBeep = True
        Me.txtPrevKumak.Size = New System.Drawing.Size(108, 21)
        Me.txtPrevKumak.TabIndex = 9
        Me.txtPrevKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(34, 19)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(86, 18)
        Me.LabelX10.TabIndex = 8
        Me.LabelX10.Text = "카드수납금액"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TabItem3
        '
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "기간별조회"
        '
        'frmAccRefund
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 244)
        Me.Controls.Add(Me.pnlMCenter)
        Me.Controls.Add(Me.TopPanel)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccRefund"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "카드환불"
        Me.TopPanel.ResumeLayout(False)
        Me.pnlMCenter.ResumeLayout(False)
        Me.grpCashYong.ResumeLayout(False)
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.grpSunap.ResumeLayout(False)
        CType(Me.PaymentDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRefund.ResumeLayout(False)
        Me.grpPrev.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TopPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlMCenter As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdRefund As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents grpPrev As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents grpSunap As System.Windows.Forms.GroupBox
    Friend WithEvents txtCashKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCashYongKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCardKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbMagamgu As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PaymentDatePicker As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents grpRefund As System.Windows.Forms.GroupBox
    Friend WithEvents txtRefundKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPrevKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents grpCashYong As System.Windows.Forms.GroupBox
    Friend WithEvents chkChange As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents optCashGubun2_2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents optCashGubun2_1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents optCashGubun1_2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents optCashGubun1_1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtCheckNO As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSnKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkCardManual As DevComponents.DotNetBar.Controls.CheckBoxX
End Class

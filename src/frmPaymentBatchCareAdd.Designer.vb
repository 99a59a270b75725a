<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentBatchCareAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchCareAdd))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnAdd = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRest2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.txtCash2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCard2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtHal2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX42 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtRest1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.txtCash1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCard1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtHal1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtRest0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.txtCash0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCard0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtHal0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.txtoRest0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtoRest1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtoRest2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnCancel)
        Me.PanelEx1.Controls.Add(Me.btnAdd)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(618, 34)
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.Style.MarginLeft = 10
        Me.PanelEx1.TabIndex = 4
        Me.PanelEx1.Text = "수납추가"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.SkyBlue
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnCancel.Location = New System.Drawing.Point(540, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 27)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF011)
        Me.btnCancel.SymbolColor = System.Drawing.Color.Red
        Me.btnCancel.SymbolSize = 13.0!
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "취소"
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.SkyBlue
        Me.btnAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnAdd.Location = New System.Drawing.Point(462, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 27)
        Me.btnAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAdd.Symbol = ChrW(&HF0C7)
        Me.btnAdd.SymbolColor = System.Drawing.Color.Blue
        Me.btnAdd.SymbolSize = 13.0!
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "추가"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.txtoRest2)
        Me.GroupBox3.Controls.Add(Me.LabelX3)
        Me.GroupBox3.Controls.Add(Me.txtRest2)
        Me.GroupBox3.Controls.Add(Me.LabelX39)
        Me.GroupBox3.Controls.Add(Me.txtCash2)
        Me.GroupBox3.Controls.Add(Me.txtCard2)
        Me.GroupBox3.Controls.Add(Me.txtHal2)
        Me.GroupBox3.Controls.Add(Me.LabelX40)
        Me.GroupBox3.Controls.Add(Me.LabelX41)
        Me.GroupBox3.Controls.Add(Me.LabelX42)
        Me.GroupBox3.Location = New System.Drawing.Point(412, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(198, 155)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "기타 수납"
        '
        'txtRest2
        '
        '
        '
        '
        Me.txtRest2.Border.Class = "TextBoxBorder"
        Me.txtRest2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRest2.Location = New System.Drawing.Point(78, 125)
        Me.txtRest2.Name = "txtRest2"
        Me.txtRest2.PreventEnterBeep = True
        Me.txtRest2.ReadOnly = True
        Me.txtRest2.Size = New System.Drawing.Size(110, 21)
        Me.txtRest2.TabIndex = 13
        Me.txtRest2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX39
        '
        Me.LabelX39.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX39.Location = New System.Drawing.Point(6, 128)
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.Size = New System.Drawing.Size(68, 18)
        Me.LabelX39.TabIndex = 12
        Me.LabelX39.Text = "수납차액"
        Me.LabelX39.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCash2
        '
        '
        '
        '
        Me.txtCash2.Border.Class = "TextBoxBorder"
        Me.txtCash2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCash2.Location = New System.Drawing.Point(78, 44)
        Me.txtCash2.Name = "txtCash2"
        Me.txtCash2.PreventEnterBeep = True
        Me.txtCash2.Size = New System.Drawing.Size(110, 21)
        Me.txtCash2.TabIndex = 1
        Me.txtCash2.Tag = "기타"
        Me.txtCash2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCard2
        '
        '
        '
        '
        Me.txtCard2.Border.Class = "TextBoxBorder"
        Me.txtCard2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCard2.Location = New System.Drawing.Point(78, 71)
        Me.txtCard2.Name = "txtCard2"
        Me.txtCard2.PreventEnterBeep = True
        Me.txtCard2.Size = New System.Drawing.Size(110, 21)
        Me.txtCard2.TabIndex = 2
        Me.txtCard2.Tag = "기타"
        Me.txtCard2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHal2
        '
        '
        '
        '
        Me.txtHal2.Border.Class = "TextBoxBorder"
        Me.txtHal2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHal2.Location = New System.Drawing.Point(78, 98)
        Me.txtHal2.Name = "txtHal2"
        Me.txtHal2.PreventEnterBeep = True
        Me.txtHal2.Size = New System.Drawing.Size(110, 21)
        Me.txtHal2.TabIndex = 3
        Me.txtHal2.Tag = "기타"
        Me.txtHal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX40
        '
        Me.LabelX40.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX40.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX40.Location = New System.Drawing.Point(6, 101)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(68, 18)
        Me.LabelX40.TabIndex = 10
        Me.LabelX40.Text = "할인금액"
        Me.LabelX40.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX41
        '
        Me.LabelX41.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX41.Location = New System.Drawing.Point(6, 74)
        Me.LabelX41.Name = "LabelX41"
        Me.LabelX41.Size = New System.Drawing.Size(68, 18)
        Me.LabelX41.TabIndex = 8
        Me.LabelX41.Text = "카드금액"
        Me.LabelX41.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX42
        '
        Me.LabelX42.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX42.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX42.Location = New System.Drawing.Point(6, 47)
        Me.LabelX42.Name = "LabelX42"
        Me.LabelX42.Size = New System.Drawing.Size(68, 18)
        Me.LabelX42.TabIndex = 6
        Me.LabelX42.Text = "현금금액"
        Me.LabelX42.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtoRest1)
        Me.GroupBox2.Controls.Add(Me.LabelX2)
        Me.GroupBox2.Controls.Add(Me.txtRest1)
        Me.GroupBox2.Controls.Add(Me.LabelX35)
        Me.GroupBox2.Controls.Add(Me.txtCash1)
        Me.GroupBox2.Controls.Add(Me.txtCard1)
        Me.GroupBox2.Controls.Add(Me.txtHal1)
        Me.GroupBox2.Controls.Add(Me.LabelX36)
        Me.GroupBox2.Controls.Add(Me.LabelX37)
        Me.GroupBox2.Controls.Add(Me.LabelX38)
        Me.GroupBox2.Location = New System.Drawing.Point(207, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(198, 155)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "기저귀 수납"
        '
        'txtRest1
        '
        '
        '
        '
        Me.txtRest1.Border.Class = "TextBoxBorder"
        Me.txtRest1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRest1.Location = New System.Drawing.Point(78, 125)
        Me.txtRest1.Name = "txtRest1"
        Me.txtRest1.PreventEnterBeep = True
        Me.txtRest1.ReadOnly = True
        Me.txtRest1.Size = New System.Drawing.Size(110, 21)
        Me.txtRest1.TabIndex = 13
        Me.txtRest1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX35
        '
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.Location = New System.Drawing.Point(6, 128)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(68, 18)
        Me.LabelX35.TabIndex = 12
        Me.LabelX35.Text = "수납차액"
        Me.LabelX35.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCash1
        '
        '
        '
        '
        Me.txtCash1.Border.Class = "TextBoxBorder"
        Me.txtCash1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCash1.Location = New System.Drawing.Point(78, 44)
        Me.txtCash1.Name = "txtCash1"
        Me.txtCash1.PreventEnterBeep = True
        Me.txtCash1.Size = New System.Drawing.Size(110, 21)
        Me.txtCash1.TabIndex = 1
        Me.txtCash1.Tag = "기저귀"
        Me.txtCash1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCard1
        '
        '
        '
        '
        Me.txtCard1.Border.Class = "TextBoxBorder"
        Me.txtCard1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCard1.Location = New System.Drawing.Point(78, 71)
        Me.txtCard1.Name = "txtCard1"
        Me.txtCard1.PreventEnterBeep = True
        Me.txtCard1.Size = New System.Drawing.Size(110, 21)
        Me.txtCard1.TabIndex = 2
        Me.txtCard1.Tag = "기저귀"
        Me.txtCard1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHal1
        '
        '
        '
        '
        Me.txtHal1.Border.Class = "TextBoxBorder"
        Me.txtHal1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHal1.Location = New System.Drawing.Point(78, 98)
        Me.txtHal1.Name = "txtHal1"
        Me.txtHal1.PreventEnterBeep = True
        Me.txtHal1.Size = New System.Drawing.Size(110, 21)
        Me.txtHal1.TabIndex = 3
        Me.txtHal1.Tag = "기저귀"
        Me.txtHal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX36
        '
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX36.Location = New System.Drawing.Point(6, 101)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(68, 18)
        Me.LabelX36.TabIndex = 10
        Me.LabelX36.Text = "할인금액"
        Me.LabelX36.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX37
        '
        Me.LabelX37.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX37.Location = New System.Drawing.Point(6, 74)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(68, 18)
        Me.LabelX37.TabIndex = 8
        Me.LabelX37.Text = "카드금액"
        Me.LabelX37.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX38
        '
        Me.LabelX38.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX38.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX38.Location = New System.Drawing.Point(6, 47)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(68, 18)
        Me.LabelX38.TabIndex = 6
        Me.LabelX38.Text = "현금금액"
        Me.LabelX38.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtoRest0)
        Me.GroupBox1.Controls.Add(Me.LabelX1)
        Me.GroupBox1.Controls.Add(Me.txtRest0)
        Me.GroupBox1.Controls.Add(Me.LabelX34)
        Me.GroupBox1.Controls.Add(Me.txtCash0)
        Me.GroupBox1.Controls.Add(Me.txtCard0)
        Me.GroupBox1.Controls.Add(Me.txtHal0)
        Me.GroupBox1.Controls.Add(Me.LabelX33)
        Me.GroupBox1.Controls.Add(Me.LabelX29)
        Me.GroupBox1.Controls.Add(Me.LabelX28)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(198, 155)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "간병비 수납"
        '
        'txtRest0
        '
        '
        '
        '
        Me.txtRest0.Border.Class = "TextBoxBorder"
        Me.txtRest0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRest0.Location = New System.Drawing.Point(78, 125)
        Me.txtRest0.Name = "txtRest0"
        Me.txtRest0.PreventEnterBeep = True
        Me.txtRest0.ReadOnly = True
        Me.txtRest0.Size = New System.Drawing.Size(110, 21)
        Me.txtRest0.TabIndex = 13
        Me.txtRest0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX34
        '
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX34.Location = New System.Drawing.Point(6, 128)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(68, 18)
        Me.LabelX34.TabIndex = 12
        Me.LabelX34.Text = "수납차액"
        Me.LabelX34.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCash0
        '
        '
        '
        '
        Me.txtCash0.Border.Class = "TextBoxBorder"
        Me.txtCash0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCash0.Location = New System.Drawing.Point(78, 44)
        Me.txtCash0.Name = "txtCash0"
        Me.txtCash0.PreventEnterBeep = True
        Me.txtCash0.Size = New System.Drawing.Size(110, 21)
        Me.txtCash0.TabIndex = 1
        Me.txtCash0.Tag = "간병비"
        Me.txtCash0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCard0
        '
        '
        '
        '
        Me.txtCard0.Border.Class = "TextBoxBorder"
        Me.txtCard0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCard0.Location = New System.Drawing.Point(78, 71)
        Me.txtCard0.Name = "txtCard0"
        Me.txtCard0.PreventEnterBeep = True
        Me.txtCard0.Size = New System.Drawing.Size(110, 21)
        Me.txtCard0.TabIndex = 2
        Me.txtCard0.Tag = "간병비"
        Me.txtCard0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHal0
        '
        '
        '
        '
        Me.txtHal0.Border.Class = "TextBoxBorder"
        Me.txtHal0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHal0.Location = New System.Drawing.Point(78, 98)
        Me.txtHal0.Name = "txtHal0"
        Me.txtHal0.PreventEnterBeep = True
        Me.txtHal0.Size = New System.Drawing.Size(110, 21)
        Me.txtHal0.TabIndex = 3
        Me.txtHal0.Tag = "간병비"
        Me.txtHal0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX33
        '
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.Location = New System.Drawing.Point(6, 101)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(68, 18)
        Me.LabelX33.TabIndex = 10
        Me.LabelX33.Text = "할인금액"
        Me.LabelX33.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX29
        '
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX29.Location = New System.Drawing.Point(6, 74)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(68, 18)
        Me.LabelX29.TabIndex = 8
        Me.LabelX29.Text = "카드금액"
        Me.LabelX29.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX28
        '
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Location = New System.Drawing.Point(6, 47)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(68, 18)
        Me.LabelX28.TabIndex = 6
        Me.LabelX28.Text = "현금금액"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtoRest0
        '
        '
        '
        '
        Me.txtoRest0.Border.Class = "TextBoxBorder"
        Me.txtoRest0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtoRest0.Location = New System.Drawing.Point(78, 17)
        Me.txtoRest0.Name = "txtoRest0"
        Me.txtoRest0.PreventEnterBeep = True
        Me.txtoRest0.ReadOnly = True
        Me.txtoRest0.Size = New System.Drawing.Size(110, 21)
        Me.txtoRest0.TabIndex = 15
        Me.txtoRest0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(6, 20)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(68, 18)
        Me.LabelX1.TabIndex = 14
        Me.LabelX1.Text = "미납금액"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtoRest1
        '
        '
        '
        '
        Me.txtoRest1.Border.Class = "TextBoxBorder"
        Me.txtoRest1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtoRest1.Location = New System.Drawing.Point(78, 17)
        Me.txtoRest1.Name = "txtoRest1"
        Me.txtoRest1.PreventEnterBeep = True
        Me.txtoRest1.ReadOnly = True
        Me.txtoRest1.Size = New System.Drawing.Size(110, 21)
        Me.txtoRest1.TabIndex = 17
        Me.txtoRest1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(6, 20)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(68, 18)
        Me.LabelX2.TabIndex = 16
        Me.LabelX2.Text = "미납금액"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtoRest2
        '
        '
        '
        '
        Me.txtoRest2.Border.Class = "TextBoxBorder"
        Me.txtoRest2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtoRest2.Location = New System.Drawing.Point(78, 17)
        Me.txtoRest2.Name = "txtoRest2"
        Me.txtoRest2.PreventEnterBeep = True
        Me.txtoRest2.ReadOnly = True
        Me.txtoRest2.Size = New System.Drawing.Size(110, 21)
        Me.txtoRest2.TabIndex = 17
        Me.txtoRest2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(6, 20)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(68, 18)
        Me.LabelX3.TabIndex = 16
        Me.LabelX3.Text = "미납금액"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'frmPaymentBatchCareAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(618, 203)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchCareAdd"
        Me.Text = "케어 수납추가"
        Me.PanelEx1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtoRest2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRest2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX39 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCash2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCard2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtHal2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX40 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX41 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX42 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtoRest1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRest1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCash1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCard1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtHal1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX36 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX37 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX38 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtoRest0 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRest0 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCash0 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCard0 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtHal0 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPaymentBatchAdd
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchAdd))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnAdd = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtORestKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCashKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtCashYongKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtCardKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtDcKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtRestKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtAdvanceKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.chkAdvanceMinus = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtAdvanceMinusKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx1.SuspendLayout()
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
        Me.PanelEx1.Size = New System.Drawing.Size(392, 34)
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.Style.MarginLeft = 10
        Me.PanelEx1.TabIndex = 0
        Me.PanelEx1.Text = "수납추가"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.SkyBlue
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnCancel.Location = New System.Drawing.Point(314, 3)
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
        Me.btnAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnAdd.Location = New System.Drawing.Point(236, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 27)
        Me.btnAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAdd.Symbol = ChrW(&HF0C7)
        Me.btnAdd.SymbolColor = System.Drawing.Color.Blue
        Me.btnAdd.SymbolSize = 13.0!
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "추가"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 40)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(71, 21)
        Me.LabelX1.TabIndex = 4
        Me.LabelX1.Text = "미납금액"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtORestKumak
        '
        '
        '
        '
        Me.txtORestKumak.Border.Class = "TextBoxBorder"
        Me.txtORestKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtORestKumak.Location = New System.Drawing.Point(86, 40)
        Me.txtORestKumak.Name = "txtORestKumak"
        Me.txtORestKumak.PreventEnterBeep = True
        Me.txtORestKumak.ReadOnly = True
        Me.txtORestKumak.Size = New System.Drawing.Size(90, 21)
        Me.txtORestKumak.TabIndex = 5
        Me.txtORestKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashKumak
        '
        '
        '
        '
        Me.txtCashKumak.Border.Class = "TextBoxBorder"
        Me.txtCashKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCashKumak.Location = New System.Drawing.Point(86, 67)
        Me.txtCashKumak.Name = "txtCashKumak"
        Me.txtCashKumak.PreventEnterBeep = True
        Me.txtCashKumak.Size = New System.Drawing.Size(90, 21)
        Me.txtCashKumak.TabIndex = 7
        Me.txtCashKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 67)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(71, 21)
        Me.LabelX2.TabIndex = 6
        Me.LabelX2.Text = "현금금액"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCashYongKumak
        '
        '
        '
        '
        Me.txtCashYongKumak.Border.Class = "TextBoxBorder"
        Me.txtCashYongKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCashYongKumak.Location = New System.Drawing.Point(86, 94)
        Me.txtCashYongKumak.Name = "txtCashYongKumak"
        Me.txtCashYongKumak.PreventEnterBeep = True
        Me.txtCashYongKumak.Size = New System.Drawing.Size(90, 21)
        Me.txtCashYongKumak.TabIndex = 9
        Me.txtCashYongKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(0, 94)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(83, 21)
        Me.LabelX3.TabIndex = 8
        Me.LabelX3.Text = "현금영수증"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCardKumak
        '
        '
        '
        '
        Me.txtCardKumak.Border.Class = "TextBoxBorder"
        Me.txtCardKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCardKumak.Location = New System.Drawing.Point(86, 121)
        Me.txtCardKumak.Name = "txtCardKumak"
        Me.txtCardKumak.PreventEnterBeep = True
        Me.txtCardKumak.Size = New System.Drawing.Size(90, 21)
        Me.txtCardKumak.TabIndex = 11
        Me.txtCardKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 121)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(71, 21)
        Me.LabelX4.TabIndex = 10
        Me.LabelX4.Text = "카드금액"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDcKumak
        '
        '
        '
        '
        Me.txtDcKumak.Border.Class = "TextBoxBorder"
        Me.txtDcKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDcKumak.Location = New System.Drawing.Point(86, 148)
        Me.txtDcKumak.Name = "txtDcKumak"
        Me.txtDcKumak.PreventEnterBeep = True
        Me.txtDcKumak.Size = New System.Drawing.Size(90, 21)
        Me.txtDcKumak.TabIndex = 13
        Me.txtDcKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(12, 148)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(71, 21)
        Me.LabelX5.TabIndex = 12
        Me.LabelX5.Text = "할인금액"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtRestKumak
        '
        '
        '
        '
        Me.txtRestKumak.Border.Class = "TextBoxBorder"
        Me.txtRestKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRestKumak.Location = New System.Drawing.Point(86, 175)
        Me.txtRestKumak.Name = "txtRestKumak"
        Me.txtRestKumak.PreventEnterBeep = True
        Me.txtRestKumak.ReadOnly = True
        Me.txtRestKumak.Size = New System.Drawing.Size(90, 21)
        Me.txtRestKumak.TabIndex = 15
        Me.txtRestKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(12, 175)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(71, 21)
        Me.LabelX6.TabIndex = 14
        Me.LabelX6.Text = "수납차액"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtAdvanceKumak
        '
        '
        '
        '
        Me.txtAdvanceKumak.Border.Class = "TextBoxBorder"
        Me.txtAdvanceKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAdvanceKumak.Location = New System.Drawing.Point(286, 40)
        Me.txtAdvanceKumak.Name = "txtAdvanceKumak"
        Me.txtAdvanceKumak.PreventEnterBeep = True
        Me.txtAdvanceKumak.ReadOnly = True
        Me.txtAdvanceKumak.Size = New System.Drawing.Size(90, 21)
        Me.txtAdvanceKumak.TabIndex = 17
        Me.txtAdvanceKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(182, 40)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(101, 21)
        Me.LabelX7.TabIndex = 16
        Me.LabelX7.Text = "선납금액"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'chkAdvanceMinus
        '
        Me.chkAdvanceMinus.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAdvanceMinus.Enabled = False
        Me.chkAdvanceMinus.Location = New System.Drawing.Point(286, 67)
        Me.chkAdvanceMinus.Name = "chkAdvanceMinus"
        Me.chkAdvanceMinus.Size = New System.Drawing.Size(100, 21)
        Me.chkAdvanceMinus.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAdvanceMinus.TabIndex = 18
        Me.chkAdvanceMinus.Text = "선납금액차감"
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(182, 175)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(101, 21)
        Me.LabelX8.TabIndex = 19
        Me.LabelX8.Text = "선납금 차감금액"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtAdvanceMinusKumak
        '
        '
        '
        '
        Me.txtAdvanceMinusKumak.Border.Class = "TextBoxBorder"
        Me.txtAdvanceMinusKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAdvanceMinusKumak.Location = New System.Drawing.Point(286, 175)
        Me.txtAdvanceMinusKumak.Name = "txtAdvanceMinusKumak"
        Me.txtAdvanceMinusKumak.PreventEnterBeep = True
        Me.txtAdvanceMinusKumak.ReadOnly = True
        Me.txtAdvanceMinusKumak.Size = New System.Drawing.Size(90, 21)
        Me.txtAdvanceMinusKumak.TabIndex = 20
        Me.txtAdvanceMinusKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmPaymentBatchAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(392, 209)
        Me.Controls.Add(Me.txtAdvanceMinusKumak)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.chkAdvanceMinus)
        Me.Controls.Add(Me.txtAdvanceKumak)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.txtRestKumak)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.txtDcKumak)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.txtCardKumak)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.txtCashYongKumak)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtCashKumak)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtORestKumak)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPaymentBatchAdd"
        Me.Text = "수납추가"
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtORestKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCashKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCashYongKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCardKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDcKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRestKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAdvanceKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkAdvanceMinus As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAdvanceMinusKumak As DevComponents.DotNetBar.Controls.TextBoxX
End Class

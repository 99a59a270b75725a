Partial Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.chkChange.Size = New System.Drawing.Size(53, 21)
        Me.chkChange.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkChange.TabIndex = 4
        Me.chkChange.Text = "변경"
        Me.chkChange.TextColor = System.Drawing.Color.Red
        'txtCheckNO
        Me.txtCheckNO.Border.Class = "TextBoxBorder"
        Me.txtCheckNO.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCheckNO.Enabled = False
        Me.txtCheckNO.Location = New System.Drawing.Point(80, 59)
        Me.txtCheckNO.Name = "txtCheckNO"
        Me.txtCheckNO.PreventEnterBeep = True
        Me.txtCheckNO.Size = New System.Drawing.Size(201, 21)
        Me.txtCheckNO.TabIndex = 3
        'pnlCardGu
        Me.pnlCardGu.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlCardGu.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlCardGu.Controls.Add(Me.optCardGubun1)
        Me.pnlCardGu.Controls.Add(Me.optCardGubun0)
        Me.pnlCardGu.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlCardGu.Enabled = False
        Me.pnlCardGu.Location = New System.Drawing.Point(215, 10)
        Me.pnlCardGu.Name = "pnlCardGu"
        Me.pnlCardGu.Size = New System.Drawing.Size(66, 43)
        Me.pnlCardGu.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlCardGu.Style.BackColor1.Color = System.Drawing.Color.White
        Me.pnlCardGu.Style.BackColor2.Color = System.Drawing.Color.White
        Me.pnlCardGu.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlCardGu.Style.BorderColor.Color = System.Drawing.Color.Gray
        Me.pnlCardGu.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlCardGu.Style.GradientAngle = 90
        Me.pnlCardGu.TabIndex = 2
        'optCardGubun1
        Me.optCardGubun1.AutoSize = True
        Me.optCardGubun1.Location = New System.Drawing.Point(12, 21)
        Me.optCardGubun1.Name = "optCardGubun1"
        Me.optCardGubun1.Size = New System.Drawing.Size(47, 16)
        Me.optCardGubun1.TabIndex = 2
        Me.optCardGubun1.Text = "카드"
        Me.optCardGubun1.UseVisualStyleBackColor = True
        'optCardGubun0
        Me.optCardGubun0.AutoSize = True
        Me.optCardGubun0.Checked = True
        Me.optCardGubun0.Location = New System.Drawing.Point(12, 4)
        Me.optCardGubun0.Name = "optCardGubun0"
        Me.optCardGubun0.Size = New System.Drawing.Size(47, 16)
        Me.optCardGubun0.TabIndex = 1
        Me.optCardGubun0.TabStop = True
        Me.optCardGubun0.Text = "일반"
        Me.optCardGubun0.UseVisualStyleBackColor = True
        'CashTypePanel
        Me.CashTypePanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.CashTypePanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CashTypePanel.Controls.Add(Me.optCashGubun1)
        Me.CashTypePanel.Controls.Add(Me.optCashGubun0)
        Me.CashTypePanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.CashTypePanel.Enabled = False
        Me.CashTypePanel.Location = New System.Drawing.Point(80, 10)
        Me.CashTypePanel.Name = "CashTypePanel"
        Me.CashTypePanel.Size = New System.Drawing.Size(129, 43)
        Me.CashTypePanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.CashTypePanel.Style.BackColor1.Color = System.Drawing.Color.White
        Me.CashTypePanel.Style.BackColor2.Color = System.Drawing.Color.White
        Me.CashTypePanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.CashTypePanel.Style.BorderColor.Color = System.Drawing.Color.Gray
        Me.CashTypePanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.CashTypePanel.Style.GradientAngle = 90
        Me.CashTypePanel.TabIndex = 1
        'optCashGubun1
        Me.optCashGubun1.AutoSize = True
        Me.optCashGubun1.Location = New System.Drawing.Point(12, 21)
        Me.optCashGubun1.Name = "optCashGubun1"
        Me.optCashGubun1.Size = New System.Drawing.Size(107, 16)
        Me.optCashGubun1.TabIndex = 2
        Me.optCashGubun1.Text = "사업자지출증빙"
        Me.optCashGubun1.UseVisualStyleBackColor = True
        'optCashGubun0
        Me.optCashGubun0.AutoSize = True
        Me.optCashGubun0.Checked = True
        Me.optCashGubun0.Location = New System.Drawing.Point(12, 4)
        Me.optCashGubun0.Name = "optCashGubun0"
        Me.optCashGubun0.Size = New System.Drawing.Size(95, 16)
        Me.optCashGubun0.TabIndex = 1
        Me.optCashGubun0.TabStop = True
        Me.optCashGubun0.Text = "개인소득공제"
        Me.optCashGubun0.UseVisualStyleBackColor = True
        'LabelX30
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        Me.LabelX30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX30.Location = New System.Drawing.Point(2, 53)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(72, 35)
        Me.LabelX30.TabIndex = 32
        Me.LabelX30.Text = "신분" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "확인번호"
        Me.LabelX30.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX31
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.Location = New System.Drawing.Point(2, 10)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(72, 20)
        Me.LabelX31.TabIndex = 30
        Me.LabelX31.Text = "승인구분"
        Me.LabelX31.TextAlignment = System.Drawing.StringAlignment.Far
        'pnlBank
        Me.pnlBank.BackColor = System.Drawing.Color.Transparent
        Me.pnlBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBank.Controls.Add(Me.txtBankKumak)
        Me.pnlBank.Controls.Add(Me.LabelX26)
        Me.pnlBank.Controls.Add(Me.txtPerson)
        Me.pnlBank.Controls.Add(Me.LabelX25)
        Me.pnlBank.Controls.Add(Me.dtiBankDate)
        Me.pnlBank.Controls.Add(Me.LabelX24)
        Me.pnlBank.Controls.Add(Me.cmbBank)
        Me.pnlBank.Controls.Add(Me.LabelX23)
        Me.pnlBank.Location = New System.Drawing.Point(208, 35)
        Me.pnlBank.Name = "pnlBank"
        Me.pnlBank.Size = New System.Drawing.Size(396, 88)
        Me.pnlBank.TabIndex = 13
        'txtBankKumak
        Me.txtBankKumak.Border.Class = "TextBoxBorder"
        Me.txtBankKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankKumak.Location = New System.Drawing.Point(80, 61)
        Me.txtBankKumak.Name = "txtBankKumak"
        Me.txtBankKumak.PreventEnterBeep = True
        Me.txtBankKumak.ReadOnly = True
        Me.txtBankKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtBankKumak.TabIndex = 4
        Me.txtBankKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX26
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Location = New System.Drawing.Point(3, 64)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(72, 18)
        Me.LabelX26.TabIndex = 37
        Me.LabelX26.Text = "입금금액"
        Me.LabelX26.TextAlignment = System.Drawing.StringAlignment.Far
        'txtPerson
        Me.txtPerson.Border.Class = "TextBoxBorder"
        Me.txtPerson.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPerson.Location = New System.Drawing.Point(261, 36)
        Me.txtPerson.Name = "txtPerson"
        Me.txtPerson.PreventEnterBeep = True
        Me.txtPerson.Size = New System.Drawing.Size(116, 21)
        Me.txtPerson.TabIndex = 3
        'LabelX25
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Location = New System.Drawing.Point(202, 39)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(53, 18)
        Me.LabelX25.TabIndex = 35
        Me.LabelX25.Text = "입금자"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Far
        'dtiBankDate
        Me.dtiBankDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiBankDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiBankDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiBankDate.ButtonDropDown.Visible = True
        Me.dtiBankDate.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.dtiBankDate.IsPopupCalendarOpen = False
        Me.dtiBankDate.Location = New System.Drawing.Point(80, 36)
        Me.dtiBankDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiBankDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiBankDate.MonthCalendar.ClearButtonVisible = True
        Me.dtiBankDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiBankDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiBankDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiBankDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiBankDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiBankDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiBankDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiBankDate.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        Me.dtiBankDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiBankDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiBankDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiBankDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiBankDate.MonthCalendar.TodayButtonVisible = True
        Me.dtiBankDate.Name = "dtiBankDate"
        Me.dtiBankDate.Size = New System.Drawing.Size(116, 21)
        Me.dtiBankDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiBankDate.TabIndex = 2
        'LabelX24
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Location = New System.Drawing.Point(2, 39)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(72, 18)
        Me.LabelX24.TabIndex = 32
        Me.LabelX24.Text = "입금일자"
        Me.LabelX24.TextAlignment = System.Drawing.StringAlignment.Far
        'cmbBank
        Me.cmbBank.DisplayMember = "Text"
        Me.cmbBank.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbBank.FormattingEnabled = True
        Me.cmbBank.ItemHeight = 16
        Me.cmbBank.Location = New System.Drawing.Point(80, 10)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.Size = New System.Drawing.Size(297, 22)
        Me.cmbBank.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbBank.TabIndex = 1
        'LabelX23
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Location = New System.Drawing.Point(2, 14)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(72, 18)
        Me.LabelX23.TabIndex = 30
        Me.LabelX23.Text = "통장선택"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Far
        'chkAdvanceMinus
        Me.chkAdvanceMinus.BackColor = System.Drawing.Color.Transparent
        Me.chkAdvanceMinus.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAdvanceMinus.Location = New System.Drawing.Point(435, 4)
        Me.chkAdvanceMinus.Name = "chkAdvanceMinus"
        Me.chkAdvanceMinus.Size = New System.Drawing.Size(100, 21)
        Me.chkAdvanceMinus.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAdvanceMinus.TabIndex = 28
        Me.chkAdvanceMinus.Text = "선납금액차감"
        Me.chkAdvanceMinus.TextColor = System.Drawing.Color.Red
        'txtAdvanceMinusKumak
        Me.txtAdvanceMinusKumak.Border.Class = "TextBoxBorder"
        Me.txtAdvanceMinusKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAdvanceMinusKumak.Location = New System.Drawing.Point(313, 4)
        Me.txtAdvanceMinusKumak.Name = "txtAdvanceMinusKumak"
        Me.txtAdvanceMinusKumak.PreventEnterBeep = True
        Me.txtAdvanceMinusKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtAdvanceMinusKumak.TabIndex = 27
        Me.txtAdvanceMinusKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX22
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.ForeColor = System.Drawing.Color.Blue
        Me.LabelX22.Location = New System.Drawing.Point(208, 7)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(99, 18)
        Me.LabelX22.TabIndex = 26
        Me.LabelX22.Text = "선납금 차감금액"
        Me.LabelX22.TextAlignment = System.Drawing.StringAlignment.Far
        'txtMemo
        Me.txtMemo.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtMemo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemo.Location = New System.Drawing.Point(75, 258)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fcha" &
    "rset129 \'b5\'b8\'bf\'f2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Msftedit 5.41.21.2510;}\viewkind4\uc1\pard\lang1042\f0\fs1" &
    "8\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtMemo.Size = New System.Drawing.Size(529, 32)
        Me.txtMemo.TabIndex = 11
        'LabelX21
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Location = New System.Drawing.Point(-3, 258)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(72, 18)
        Me.LabelX21.TabIndex = 24
        Me.LabelX21.Text = "비고"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX20
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Location = New System.Drawing.Point(-3, 235)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(72, 18)
        Me.LabelX20.TabIndex = 23
        Me.LabelX20.Text = "부가세"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX19
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Location = New System.Drawing.Point(-3, 210)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(72, 18)
        Me.LabelX19.TabIndex = 22
        Me.LabelX19.Text = "공급가"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX18
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Location = New System.Drawing.Point(-3, 185)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(72, 18)
        Me.LabelX18.TabIndex = 21
        Me.LabelX18.Text = "마감구분"
        Me.LabelX18.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX17
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Location = New System.Drawing.Point(-3, 159)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(72, 18)
        Me.LabelX17.TabIndex = 20
        Me.LabelX17.Text = "수납구분"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX16
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Location = New System.Drawing.Point(-3, 133)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(72, 18)
        Me.LabelX16.TabIndex = 19
        Me.LabelX16.Text = "할인사유"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX15
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.ForeColor = System.Drawing.Color.Blue
        Me.LabelX15.Location = New System.Drawing.Point(-3, 107)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(72, 18)
        Me.LabelX15.TabIndex = 18
        Me.LabelX15.Text = "선할인금액"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX14
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Location = New System.Drawing.Point(-3, 82)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(72, 18)
        Me.LabelX14.TabIndex = 17
        Me.LabelX14.Text = "할인금액"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX13
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(-3, 57)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(72, 18)
        Me.LabelX13.TabIndex = 16
        Me.LabelX13.Text = "카드금액"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX12
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(-3, 32)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(72, 18)
        Me.LabelX12.TabIndex = 15
        Me.LabelX12.Text = "현금영수증"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        'txtVAT
        Me.txtVAT.Border.Class = "TextBoxBorder"
        Me.txtVAT.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVAT.Location = New System.Drawing.Point(75, 232)
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.PreventEnterBeep = True
        Me.txtVAT.Size = New System.Drawing.Size(116, 21)
        Me.txtVAT.TabIndex = 10
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtSupplyKumak
        Me.txtSupplyKumak.Border.Class = "TextBoxBorder"
        Me.txtSupplyKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSupplyKumak.Location = New System.Drawing.Point(75, 207)
        Me.txtSupplyKumak.Name = "txtSupplyKumak"
        Me.txtSupplyKumak.PreventEnterBeep = True
        Me.txtSupplyKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtSupplyKumak.TabIndex = 9
        Me.txtSupplyKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'cmbMagamgu
        Me.cmbMagamgu.DisplayMember = "Text"
        Me.cmbMagamgu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMagamgu.FormattingEnabled = True
        Me.cmbMagamgu.ItemHeight = 16
        Me.cmbMagamgu.Location = New System.Drawing.Point(75, 181)
        Me.cmbMagamgu.Name = "cmbMagamgu"
        Me.cmbMagamgu.Size = New System.Drawing.Size(116, 22)
        Me.cmbMagamgu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbMagamgu.TabIndex = 8
        'cmbSunapgu
        Me.cmbSunapgu.DisplayMember = "Text"
        Me.cmbSunapgu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSunapgu.FormattingEnabled = True
        Me.cmbSunapgu.ItemHeight = 16
        Me.cmbSunapgu.Location = New System.Drawing.Point(75, 155)
        Me.cmbSunapgu.Name = "cmbSunapgu"
        Me.cmbSunapgu.Size = New System.Drawing.Size(116, 22)
        Me.cmbSunapgu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSunapgu.TabIndex = 7
        'DiscountReasonCombo
        Me.DiscountReasonCombo.DisplayMember = "Text"
        Me.DiscountReasonCombo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.DiscountReasonCombo.FormattingEnabled = True
        Me.DiscountReasonCombo.ItemHeight = 16
        Me.DiscountReasonCombo.Location = New System.Drawing.Point(75, 129)
        Me.DiscountReasonCombo.Name = "DiscountReasonCombo"
        Me.DiscountReasonCombo.Size = New System.Drawing.Size(209, 22)
        Me.DiscountReasonCombo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DiscountReasonCombo.TabIndex = 6
        'txtSDcKumak
        Me.txtSDcKumak.Border.Class = "TextBoxBorder"
        Me.txtSDcKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSDcKumak.Location = New System.Drawing.Point(75, 104)
        Me.txtSDcKumak.Name = "txtSDcKumak"
        Me.txtSDcKumak.PreventEnterBeep = True
        Me.txtSDcKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtSDcKumak.TabIndex = 5
        Me.txtSDcKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX11
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(3, 7)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(66, 18)
        Me.LabelX11.TabIndex = 4
        Me.LabelX11.Text = "현금금액"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        'SuperTabItem3
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "진료비수납"
        'SuperTabControlPanel4
        Me.SuperTabControlPanel4.Controls.Add(Me.GroupBox4)
        Me.SuperTabControlPanel4.Controls.Add(Me.txtCheckNoCare)
        Me.SuperTabControlPanel4.Controls.Add(Me.LabelX8)
        Me.SuperTabControlPanel4.Controls.Add(Me.GroupBox3)
        Me.SuperTabControlPanel4.Controls.Add(Me.GroupBox2)
        Me.SuperTabControlPanel4.Controls.Add(Me.GroupBox1)
        Me.SuperTabControlPanel4.Controls.Add(Me.chkAdvanceMinusCare)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 22)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(628, 296)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.stabiCare
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.txtBigo)
        Me.GroupBox4.Location = New System.Drawing.Point(421, 168)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(198, 122)
        Me.GroupBox4.TabIndex = 37
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "비고"
        'txtBigo
        Me.txtBigo.Border.Class = "TextBoxBorder"
        Me.txtBigo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBigo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBigo.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtBigo.Location = New System.Drawing.Point(3, 17)
        Me.txtBigo.Multiline = True
        Me.txtBigo.Name = "txtBigo"
        Me.txtBigo.PreventEnterBeep = True
        Me.txtBigo.Size = New System.Drawing.Size(192, 102)
        Me.txtBigo.TabIndex = 0
        'txtCheckNoCare
        Me.txtCheckNoCare.Border.Class = "TextBoxBorder"
        Me.txtCheckNoCare.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCheckNoCare.Enabled = False
        Me.txtCheckNoCare.Location = New System.Drawing.Point(99, 6)
        Me.txtCheckNoCare.Name = "txtCheckNoCare"
        Me.txtCheckNoCare.PreventEnterBeep = True
        Me.txtCheckNoCare.Size = New System.Drawing.Size(201, 21)
        Me.txtCheckNoCare.TabIndex = 33
        'LabelX8
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(12, 7)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(81, 18)
        Me.LabelX8.TabIndex = 34
        Me.LabelX8.Text = "신분" & Global.Microsoft.VisualBasic.ChrW(13) & "확인번호"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.txtEtcKumak3)
        Me.GroupBox3.Controls.Add(Me.LabelX39)
        Me.GroupBox3.Controls.Add(Me.txtEtcKumak0)
        Me.GroupBox3.Controls.Add(Me.txtEtcKumak1)
        Me.GroupBox3.Controls.Add(Me.txtEtcKumak2)
        Me.GroupBox3.Controls.Add(Me.LabelX40)
        Me.GroupBox3.Controls.Add(Me.LabelX41)
        Me.GroupBox3.Controls.Add(Me.LabelX42)
        Me.GroupBox3.Location = New System.Drawing.Point(421, 34)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(198, 128)
        Me.GroupBox3.TabIndex = 32
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "기타 수납"
        'txtEtcKumak3
        Me.txtEtcKumak3.Border.Class = "TextBoxBorder"
        Me.txtEtcKumak3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEtcKumak3.Location = New System.Drawing.Point(78, 98)
        Me.txtEtcKumak3.Name = "txtEtcKumak3"
        Me.txtEtcKumak3.PreventEnterBeep = True
        Me.txtEtcKumak3.ReadOnly = True
        Me.txtEtcKumak3.Size = New System.Drawing.Size(110, 21)
        Me.txtEtcKumak3.TabIndex = 13
        Me.txtEtcKumak3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX39
        Me.LabelX39.BackColor = System.Drawing.Color.Transparent
        Me.LabelX39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX39.Location = New System.Drawing.Point(6, 101)
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.Size = New System.Drawing.Size(68, 18)
        Me.LabelX39.TabIndex = 12
        Me.LabelX39.Text = "선할인금액"
        Me.LabelX39.TextAlignment = System.Drawing.StringAlignment.Far
        'txtEtcKumak0
        Me.txtEtcKumak0.Border.Class = "TextBoxBorder"
        Me.txtEtcKumak0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEtcKumak0.Location = New System.Drawing.Point(78, 17)
        Me.txtEtcKumak0.Name = "txtEtcKumak0"
        Me.txtEtcKumak0.PreventEnterBeep = True
        Me.txtEtcKumak0.Size = New System.Drawing.Size(110, 21)
        Me.txtEtcKumak0.TabIndex = 7
        Me.txtEtcKumak0.Tag = "기타"
        Me.txtEtcKumak0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtEtcKumak1
        Me.txtEtcKumak1.Border.Class = "TextBoxBorder"
        Me.txtEtcKumak1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEtcKumak1.Location = New System.Drawing.Point(78, 44)
        Me.txtEtcKumak1.Name = "txtEtcKumak1"
        Me.txtEtcKumak1.PreventEnterBeep = True
        Me.txtEtcKumak1.Size = New System.Drawing.Size(110, 21)
        Me.txtEtcKumak1.TabIndex = 9
        Me.txtEtcKumak1.Tag = "기타"
        Me.txtEtcKumak1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtEtcKumak2
        Me.txtEtcKumak2.Border.Class = "TextBoxBorder"
        Me.txtEtcKumak2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEtcKumak2.Location = New System.Drawing.Point(78, 71)
        Me.txtEtcKumak2.Name = "txtEtcKumak2"
        Me.txtEtcKumak2.PreventEnterBeep = True
        Me.txtEtcKumak2.Size = New System.Drawing.Size(110, 21)
        Me.txtEtcKumak2.TabIndex = 11
        Me.txtEtcKumak2.Tag = "기타"
        Me.txtEtcKumak2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX40
        Me.LabelX40.BackColor = System.Drawing.Color.Transparent
        Me.LabelX40.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX40.Location = New System.Drawing.Point(6, 74)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(68, 18)
        Me.LabelX40.TabIndex = 10
        Me.LabelX40.Text = "할인금액"
        Me.LabelX40.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX41
        Me.LabelX41.BackColor = System.Drawing.Color.Transparent
        Me.LabelX41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX41.Location = New System.Drawing.Point(6, 47)
        Me.LabelX41.Name = "LabelX41"
        Me.LabelX41.Size = New System.Drawing.Size(68, 18)
        Me.LabelX41.TabIndex = 8
        Me.LabelX41.Text = "카드금액"
        Me.LabelX41.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX42
        Me.LabelX42.BackColor = System.Drawing.Color.Transparent
        Me.LabelX42.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX42.Location = New System.Drawing.Point(6, 20)
        Me.LabelX42.Name = "LabelX42"
        Me.LabelX42.Size = New System.Drawing.Size(68, 18)
        Me.LabelX42.TabIndex = 6
        Me.LabelX42.Text = "현금금액"
        Me.LabelX42.TextAlignment = System.Drawing.StringAlignment.Far
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtDaiperKumak3)
        Me.GroupBox2.Controls.Add(Me.LabelX35)
        Me.GroupBox2.Controls.Add(Me.txtDaiperKumak0)
        Me.GroupBox2.Controls.Add(Me.txtDaiperKumak1)
        Me.GroupBox2.Controls.Add(Me.txtDaiperKumak2)
        Me.GroupBox2.Controls.Add(Me.LabelX36)
        Me.GroupBox2.Controls.Add(Me.LabelX37)
        Me.GroupBox2.Controls.Add(Me.LabelX38)
        Me.GroupBox2.Location = New System.Drawing.Point(216, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(198, 128)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "기저귀 수납"
        'txtDaiperKumak3
        Me.txtDaiperKumak3.Border.Class = "TextBoxBorder"
        Me.txtDaiperKumak3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDaiperKumak3.Location = New System.Drawing.Point(78, 98)
        Me.txtDaiperKumak3.Name = "txtDaiperKumak3"
        Me.txtDaiperKumak3.PreventEnterBeep = True
        Me.txtDaiperKumak3.ReadOnly = True
        Me.txtDaiperKumak3.Size = New System.Drawing.Size(110, 21)
        Me.txtDaiperKumak3.TabIndex = 13
        Me.txtDaiperKumak3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX35
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.Location = New System.Drawing.Point(6, 101)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(68, 18)
        Me.LabelX35.TabIndex = 12
        Me.LabelX35.Text = "선할인금액"
        Me.LabelX35.TextAlignment = System.Drawing.StringAlignment.Far
        'txtDaiperKumak0
        Me.txtDaiperKumak0.Border.Class = "TextBoxBorder"
        Me.txtDaiperKumak0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDaiperKumak0.Location = New System.Drawing.Point(78, 17)
        Me.txtDaiperKumak0.Name = "txtDaiperKumak0"
        Me.txtDaiperKumak0.PreventEnterBeep = True
        Me.txtDaiperKumak0.Size = New System.Drawing.Size(110, 21)
        Me.txtDaiperKumak0.TabIndex = 7
        Me.txtDaiperKumak0.Tag = "기저귀"
        Me.txtDaiperKumak0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtDaiperKumak1
        Me.txtDaiperKumak1.Border.Class = "TextBoxBorder"
        Me.txtDaiperKumak1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDaiperKumak1.Location = New System.Drawing.Point(78, 44)
        Me.txtDaiperKumak1.Name = "txtDaiperKumak1"
        Me.txtDaiperKumak1.PreventEnterBeep = True
        Me.txtDaiperKumak1.Size = New System.Drawing.Size(110, 21)
        Me.txtDaiperKumak1.TabIndex = 9
        Me.txtDaiperKumak1.Tag = "기저귀"
        Me.txtDaiperKumak1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtDaiperKumak2
        Me.txtDaiperKumak2.Border.Class = "TextBoxBorder"
        Me.txtDaiperKumak2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDaiperKumak2.Location = New System.Drawing.Point(78, 71)
        Me.txtDaiperKumak2.Name = "txtDaiperKumak2"
        Me.txtDaiperKumak2.PreventEnterBeep = True
        Me.txtDaiperKumak2.Size = New System.Drawing.Size(110, 21)
        Me.txtDaiperKumak2.TabIndex = 11
        Me.txtDaiperKumak2.Tag = "기저귀"
        Me.txtDaiperKumak2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX36
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX36.Location = New System.Drawing.Point(6, 74)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(68, 18)
        Me.LabelX36.TabIndex = 10
        Me.LabelX36.Text = "할인금액"
        Me.LabelX36.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX37
        Me.LabelX37.BackColor = System.Drawing.Color.Transparent
        Me.LabelX37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX37.Location = New System.Drawing.Point(6, 47)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(68, 18)
        Me.LabelX37.TabIndex = 8
        Me.LabelX37.Text = "카드금액"
        Me.LabelX37.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX38
        Me.LabelX38.BackColor = System.Drawing.Color.Transparent
        Me.LabelX38.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX38.Location = New System.Drawing.Point(6, 20)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(68, 18)
        Me.LabelX38.TabIndex = 6
        Me.LabelX38.Text = "현금금액"
        Me.LabelX38.TextAlignment = System.Drawing.StringAlignment.Far
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtCareKumak3)
        Me.GroupBox1.Controls.Add(Me.LabelX34)
        Me.GroupBox1.Controls.Add(Me.txtCareKumak0)
        Me.GroupBox1.Controls.Add(Me.txtCareKumak1)
        Me.GroupBox1.Controls.Add(Me.txtCareKumak2)
        Me.GroupBox1.Controls.Add(Me.LabelX33)
        Me.GroupBox1.Controls.Add(Me.LabelX29)
        Me.GroupBox1.Controls.Add(Me.LabelX28)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(198, 128)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "간병비 수납"
        'txtCareKumak3
        Me.txtCareKumak3.Border.Class = "TextBoxBorder"
        Me.txtCareKumak3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCareKumak3.Location = New System.Drawing.Point(78, 98)
        Me.txtCareKumak3.Name = "txtCareKumak3"
        Me.txtCareKumak3.PreventEnterBeep = True
        Me.txtCareKumak3.ReadOnly = True
        Me.txtCareKumak3.Size = New System.Drawing.Size(110, 21)
        Me.txtCareKumak3.TabIndex = 13
        Me.txtCareKumak3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX34
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        Me.LabelX34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX34.Location = New System.Drawing.Point(6, 101)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(68, 18)
        Me.LabelX34.TabIndex = 12
        Me.LabelX34.Text = "선할인금액"
        Me.LabelX34.TextAlignment = System.Drawing.StringAlignment.Far
        'txtCareKumak0
        Me.txtCareKumak0.Border.Class = "TextBoxBorder"
        Me.txtCareKumak0.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCareKumak0.Location = New System.Drawing.Point(78, 17)
        Me.txtCareKumak0.Name = "txtCareKumak0"
        Me.txtCareKumak0.PreventEnterBeep = True
        Me.txtCareKumak0.Size = New System.Drawing.Size(110, 21)
        Me.txtCareKumak0.TabIndex = 7
        Me.txtCareKumak0.Tag = "간병비"
        Me.txtCareKumak0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtCareKumak1
        Me.txtCareKumak1.Border.Class = "TextBoxBorder"
        Me.txtCareKumak1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCareKumak1.Location = New System.Drawing.Point(78, 44)
        Me.txtCareKumak1.Name = "txtCareKumak1"
        Me.txtCareKumak1.PreventEnterBeep = True
        Me.txtCareKumak1.Size = New System.Drawing.Size(110, 21)
        Me.txtCareKumak1.TabIndex = 9
        Me.txtCareKumak1.Tag = "간병비"
        Me.txtCareKumak1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtCareKumak2
        Me.txtCareKumak2.Border.Class = "TextBoxBorder"
        Me.txtCareKumak2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCareKumak2.Location = New System.Drawing.Point(78, 71)
        Me.txtCareKumak2.Name = "txtCareKumak2"
        Me.txtCareKumak2.PreventEnterBeep = True
        Me.txtCareKumak2.Size = New System.Drawing.Size(110, 21)
        Me.txtCareKumak2.TabIndex = 11
        Me.txtCareKumak2.Tag = "간병비"
        Me.txtCareKumak2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LabelX33
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.Location = New System.Drawing.Point(6, 74)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(68, 18)
        Me.LabelX33.TabIndex = 10
        Me.LabelX33.Text = "할인금액"
        Me.LabelX33.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX29
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX29.Location = New System.Drawing.Point(6, 47)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(68, 18)
        Me.LabelX29.TabIndex = 8
        Me.LabelX29.Text = "카드금액"
        Me.LabelX29.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX28
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Location = New System.Drawing.Point(6, 20)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(68, 18)
        Me.LabelX28.TabIndex = 6
        Me.LabelX28.Text = "현금금액"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Far
        'chkAdvanceMinusCare
        Me.chkAdvanceMinusCare.BackColor = System.Drawing.Color.Transparent
        Me.chkAdvanceMinusCare.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAdvanceMinusCare.Location = New System.Drawing.Point(516, 7)
        Me.chkAdvanceMinusCare.Name = "chkAdvanceMinusCare"
        Me.chkAdvanceMinusCare.Size = New System.Drawing.Size(100, 21)
        Me.chkAdvanceMinusCare.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAdvanceMinusCare.TabIndex = 29
        Me.chkAdvanceMinusCare.Text = "선납금액차감"
        Me.chkAdvanceMinusCare.TextColor = System.Drawing.Color.Red
        Me.chkAdvanceMinusCare.Visible = False
        'stabiCare
        Me.stabiCare.AttachedControl = Me.SuperTabControlPanel4
        Me.stabiCare.GlobalItem = False
        Me.stabiCare.Name = "stabiCare"
        Me.stabiCare.Text = "케어금액수납"
        'Panel5
        Me.Panel5.Controls.Add(Me.txtBaseChamgo)
        Me.Panel5.Controls.Add(Me.txtIbYmd)
        Me.Panel5.Controls.Add(Me.LabelX43)
        Me.Panel5.Controls.Add(Me.txtDepositKumak)
        Me.Panel5.Controls.Add(Me.txtCareRest)
        Me.Panel5.Controls.Add(Me.txtAdvanceKumak)
        Me.Panel5.Controls.Add(Me.txtRestKumak)
        Me.Panel5.Controls.Add(Me.txtBscode)

    End Sub

End Class

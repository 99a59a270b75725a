Partial Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim FlatScrollBarRenderer5 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer6 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Thin, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder9 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Thin, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder10 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Thin, System.Drawing.Color.Blue), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType60 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType61 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType62 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType63 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType64 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType65 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType66 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType67 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType68 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType69 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType70 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType71 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType72 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType73 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType74 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType75 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()


        Me.Panel5.Controls.Add(Me.txtSexNai)
        Me.Panel5.Controls.Add(Me.txtSuname)
        Me.Panel5.Controls.Add(Me.txtChart)
        Me.Panel5.Controls.Add(Me.txtItChamgo)
        Me.Panel5.Controls.Add(Me.LabelX27)
        Me.Panel5.Controls.Add(Me.LabelX2)
        Me.Panel5.Controls.Add(Me.btnSunapPrt)
        Me.Panel5.Controls.Add(Me.LabelX6)
        Me.Panel5.Controls.Add(Me.btnSunap)
        Me.Panel5.Controls.Add(Me.SettlementDateInput)
        Me.Panel5.Controls.Add(Me.LabelX7)
        Me.Panel5.Controls.Add(Me.LabelX10)
        Me.Panel5.Controls.Add(Me.lblCareRest)
        Me.Panel5.Controls.Add(Me.lblAdvance)
        Me.Panel5.Controls.Add(Me.LabelX5)
        Me.Panel5.Controls.Add(Me.LabelX3)
        Me.Panel5.Controls.Add(Me.LabelX4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(628, 165)
        Me.Panel5.TabIndex = 24
        '
        'txtBaseChamgo
        '
        Me.txtBaseChamgo.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtBaseChamgo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBaseChamgo.Location = New System.Drawing.Point(441, 83)
        Me.txtBaseChamgo.Name = "txtBaseChamgo"
        Me.txtBaseChamgo.ReadOnly = True
        Me.txtBaseChamgo.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fcharset1" &
    "29 \'b5\'b8\'bf\'f2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Msftedit 5.41.21.2510;}\viewkind4\uc1\pard\lang1042\f0\fs18\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtBaseChamgo.Size = New System.Drawing.Size(181, 76)
        Me.txtBaseChamgo.TabIndex = 35
        '
        'txtIbYmd
        '
        Me.txtIbYmd.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtIbYmd.Border.Class = "TextBoxBorder"
        Me.txtIbYmd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIbYmd.Location = New System.Drawing.Point(75, 81)
        Me.txtIbYmd.Name = "txtIbYmd"
        Me.txtIbYmd.PreventEnterBeep = True
        Me.txtIbYmd.ReadOnly = True
        Me.txtIbYmd.Size = New System.Drawing.Size(98, 21)
        Me.txtIbYmd.TabIndex = 34
        '
        'LabelX43
        '
        Me.LabelX43.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX43.Location = New System.Drawing.Point(14, 84)
        Me.LabelX43.Name = "LabelX43"
        Me.LabelX43.Size = New System.Drawing.Size(55, 18)
        Me.LabelX43.TabIndex = 33
        Me.LabelX43.Text = "입원일자"
        Me.LabelX43.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDepositKumak
        '
        '
        '
        '
        Me.txtDepositKumak.Border.Class = "TextBoxBorder"
        Me.txtDepositKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDepositKumak.ForeColor = System.Drawing.Color.Blue
        Me.txtDepositKumak.Location = New System.Drawing.Point(443, 31)
        Me.txtDepositKumak.Name = "txtDepositKumak"
        Me.txtDepositKumak.PreventEnterBeep = True
        Me.txtDepositKumak.ReadOnly = True
        Me.txtDepositKumak.Size = New System.Drawing.Size(102, 21)
        Me.txtDepositKumak.TabIndex = 32
        Me.txtDepositKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCareRest
        '
        '
        '
        '
        Me.txtCareRest.Border.Class = "TextBoxBorder"
        Me.txtCareRest.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCareRest.ForeColor = System.Drawing.Color.DeepPink
        Me.txtCareRest.Location = New System.Drawing.Point(257, 56)
        Me.txtCareRest.Name = "txtCareRest"
        Me.txtCareRest.PreventEnterBeep = True
        Me.txtCareRest.ReadOnly = True
        Me.txtCareRest.Size = New System.Drawing.Size(102, 21)
        Me.txtCareRest.TabIndex = 31
        Me.txtCareRest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdvanceKumak
        '
        Me.txtAdvanceKumak.BackColor = System.Drawing.Color.PeachPuff
        '
        '
        '
        Me.txtAdvanceKumak.Border.Class = "TextBoxBorder"
        Me.txtAdvanceKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAdvanceKumak.ForeColor = System.Drawing.Color.Blue
        Me.txtAdvanceKumak.Location = New System.Drawing.Point(443, 6)
        Me.txtAdvanceKumak.Name = "txtAdvanceKumak"
        Me.txtAdvanceKumak.PreventEnterBeep = True
        Me.txtAdvanceKumak.ReadOnly = True
        Me.txtAdvanceKumak.Size = New System.Drawing.Size(102, 21)
        Me.txtAdvanceKumak.TabIndex = 30
        Me.txtAdvanceKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRestKumak
        '
        '
        '
        '
        Me.txtRestKumak.Border.Class = "TextBoxBorder"
        Me.txtRestKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRestKumak.ForeColor = System.Drawing.Color.DeepPink
        Me.txtRestKumak.Location = New System.Drawing.Point(257, 31)
        Me.txtRestKumak.Name = "txtRestKumak"
        Me.txtRestKumak.PreventEnterBeep = True
        Me.txtRestKumak.ReadOnly = True
        Me.txtRestKumak.Size = New System.Drawing.Size(102, 21)
        Me.txtRestKumak.TabIndex = 29
        Me.txtRestKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBscode
        '
        Me.txtBscode.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtBscode.Border.Class = "TextBoxBorder"
        Me.txtBscode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBscode.Location = New System.Drawing.Point(75, 106)
        Me.txtBscode.Name = "txtBscode"
        Me.txtBscode.PreventEnterBeep = True
        Me.txtBscode.ReadOnly = True
        Me.txtBscode.Size = New System.Drawing.Size(98, 21)
        Me.txtBscode.TabIndex = 28
        '
        'txtSexNai
        '
        Me.txtSexNai.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtSexNai.Border.Class = "TextBoxBorder"
        Me.txtSexNai.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSexNai.Location = New System.Drawing.Point(75, 56)
        Me.txtSexNai.Name = "txtSexNai"
        Me.txtSexNai.PreventEnterBeep = True
        Me.txtSexNai.ReadOnly = True
        Me.txtSexNai.Size = New System.Drawing.Size(52, 21)
        Me.txtSexNai.TabIndex = 27
        '
        'txtSuname
        '
        Me.txtSuname.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtSuname.Border.Class = "TextBoxBorder"
        Me.txtSuname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSuname.Location = New System.Drawing.Point(75, 31)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.PreventEnterBeep = True
        Me.txtSuname.ReadOnly = True
        Me.txtSuname.Size = New System.Drawing.Size(98, 21)
        Me.txtSuname.TabIndex = 26
        '
        'txtChart
        '
        Me.txtChart.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.Location = New System.Drawing.Point(75, 6)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.ReadOnly = True
        Me.txtChart.Size = New System.Drawing.Size(98, 21)
        Me.txtChart.TabIndex = 25
        '
        'txtItChamgo
        '
        Me.txtItChamgo.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtItChamgo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItChamgo.Location = New System.Drawing.Point(257, 83)
        Me.txtItChamgo.Name = "txtItChamgo"
        Me.txtItChamgo.ReadOnly = True
        Me.txtItChamgo.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fcharset1" &
    "29 \'b5\'b8\'bf\'f2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Msftedit 5.41.21.2510;}\viewkind4\uc1\pard\lang1042\f0\fs18\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtItChamgo.Size = New System.Drawing.Size(181, 76)
        Me.txtItChamgo.TabIndex = 0
        '
        'LabelX27
        '
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.Location = New System.Drawing.Point(185, 84)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(66, 76)
        Me.LabelX27.TabIndex = 24
        Me.LabelX27.Text = "입퇴원" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "참고사항" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "기초" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "참고사항"
        Me.LabelX27.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(3, 7)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(66, 18)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "차트번호"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnSunapPrt
        '
        Me.btnSunapPrt.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSunapPrt.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSunapPrt.Location = New System.Drawing.Point(551, 44)
        Me.btnSunapPrt.Name = "btnSunapPrt"
        Me.btnSunapPrt.Size = New System.Drawing.Size(70, 35)
        Me.btnSunapPrt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSunapPrt.Symbol = Global.Microsoft.VisualBasic.ChrW(61487)
        Me.btnSunapPrt.SymbolSize = 10.0!
        Me.btnSunapPrt.TabIndex = 23
        Me.btnSunapPrt.Text = "출력"
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(179, 9)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(66, 18)
        Me.LabelX6.TabIndex = 11
        Me.LabelX6.Text = "수납일자"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnSunap
        '
        Me.btnSunap.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSunap.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSunap.Location = New System.Drawing.Point(551, 4)
        Me.btnSunap.Name = "btnSunap"
        Me.btnSunap.Size = New System.Drawing.Size(70, 35)
        Me.btnSunap.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSunap.Symbol = Global.Microsoft.VisualBasic.ChrW(61639)
        Me.btnSunap.SymbolSize = 10.0!
        Me.btnSunap.TabIndex = 22
        Me.btnSunap.Text = "수납"
        '
        'SettlementDateInput
        '
        '
        '
        '
        Me.SettlementDateInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.SettlementDateInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        '
        '
        '
        Me.SettlementDateInput.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.SettlementDateInput.ButtonDropDown.Visible = True
        Me.SettlementDateInput.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.SettlementDateInput.IsPopupCalendarOpen = False
        Me.SettlementDateInput.Location = New System.Drawing.Point(257, 6)
        '
        '
        '
        Me.SettlementDateInput.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SettlementDateInput.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.SettlementDateInput.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.SettlementDateInput.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.SettlementDateInput.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.SettlementDateInput.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.SettlementDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.SettlementDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.SettlementDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.SettlementDateInput.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SettlementDateInput.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.SettlementDateInput.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.SettlementDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.SettlementDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.SettlementDateInput.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SettlementDateInput.MonthCalendar.TodayButtonVisible = True
        Me.SettlementDateInput.Name = "SettlementDateInput"
        Me.SettlementDateInput.Size = New System.Drawing.Size(116, 21)
        Me.SettlementDateInput.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.SettlementDateInput.TabIndex = 12
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.Color.DeepPink
        Me.LabelX7.Location = New System.Drawing.Point(179, 34)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(72, 18)
        Me.LabelX7.TabIndex = 13
        Me.LabelX7.Text = "진료미납금"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX10
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.ForeColor = System.Drawing.Color.Blue
        Me.LabelX10.Location = New System.Drawing.Point(383, 34)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(54, 18)
        Me.LabelX10.TabIndex = 20
        Me.LabelX10.Text = "보증금"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblCareRest
        '
        Me.lblCareRest.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCareRest.ForeColor = System.Drawing.Color.DeepPink
        Me.lblCareRest.Location = New System.Drawing.Point(179, 59)
        Me.lblCareRest.Name = "lblCareRest"
        Me.lblCareRest.Size = New System.Drawing.Size(72, 18)
        Me.lblCareRest.TabIndex = 14
        Me.lblCareRest.Text = "케어미납금"
        Me.lblCareRest.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblAdvance
        '
        Me.lblAdvance.AutoSize = True
        Me.lblAdvance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblAdvance.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblAdvance.ForeColor = System.Drawing.Color.Blue
        Me.lblAdvance.Location = New System.Drawing.Point(379, 9)
        Me.lblAdvance.Name = "lblAdvance"
        Me.lblAdvance.Size = New System.Drawing.Size(56, 18)
        Me.lblAdvance.TabIndex = 18
        Me.lblAdvance.Text = "선납금액"
        Me.lblAdvance.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(28, 109)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(41, 18)
        Me.LabelX5.TabIndex = 9
        Me.LabelX5.Text = "병실"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(3, 34)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(66, 18)
        Me.LabelX3.TabIndex = 5
        Me.LabelX3.Text = "수진자명"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(15, 59)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(54, 18)
        Me.LabelX4.TabIndex = 7
        Me.LabelX4.Text = "성/나이"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 518)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1021, 3)
        Me.Splitter1.TabIndex = 5
        Me.Splitter1.TabStop = False
        '
        'tabBatchSpr
        '
        '
        '
        '
        Me.tabBatchSpr.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabBatchSpr.ControlBox.MenuBox.Name = ""
        Me.tabBatchSpr.ControlBox.Name = ""
        Me.tabBatchSpr.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabBatchSpr.ControlBox.MenuBox, Me.tabBatchSpr.ControlBox.CloseBox})
        Me.tabBatchSpr.ControlBox.Visible = False
        Me.tabBatchSpr.Controls.Add(Me.SuperTabControlPanel1)
        Me.tabBatchSpr.Controls.Add(Me.SuperTabControlPanel2)
        Me.tabBatchSpr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBatchSpr.Location = New System.Drawing.Point(0, 521)
        Me.tabBatchSpr.Name = "tabBatchSpr"
        Me.tabBatchSpr.ReorderTabsEnabled = True
        Me.tabBatchSpr.SelectedTabFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabBatchSpr.SelectedTabIndex = 0
        Me.tabBatchSpr.Size = New System.Drawing.Size(1021, 309)
        Me.tabBatchSpr.TabFont = New System.Drawing.Font("돋움", 9.0!)
        Me.tabBatchSpr.TabIndex = 6
        Me.tabBatchSpr.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.stabiSprCare})
        Me.tabBatchSpr.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.sprBatch0)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1021, 281)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'sprBatch0
        '
        Me.sprBatch0.AccessibleDescription = "sprBatch0, Sheet1, Row 0, Column 0, "
        Me.sprBatch0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBatch0.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBatch0.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBatch0.HorizontalScrollBar.Renderer = FlatScrollBarRenderer5
        Me.sprBatch0.Location = New System.Drawing.Point(0, 0)
        Me.sprBatch0.Name = "sprBatch0"
        Me.sprBatch0.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBatch0_Sheet1})
        Me.sprBatch0.Size = New System.Drawing.Size(1021, 281)
        Me.sprBatch0.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprBatch0.TabIndex = 2
        Me.sprBatch0.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBatch0.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBatch0.VerticalScrollBar.Renderer = FlatScrollBarRenderer6
        '
        'sprBatch0_Sheet1
        '
        Me.sprBatch0_Sheet1.Reset()
        Me.sprBatch0_Sheet1.SheetName = "Sheet1"
        Me.sprBatch0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBatch0_Sheet1.ColumnCount = 35
        Me.sprBatch0_Sheet1.RowCount = 1
        Me.sprBatch0_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprBatch0_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBatch0_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch0_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprBatch0_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprBatch0_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch0_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBatch0_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBatch0_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch0_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprBatch0_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprBatch0_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch0_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "미납금액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "현금"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "현금영수증"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "카드"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "할인금액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "수납차액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "선할인금액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "시작일자"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "종료일자"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "수납종류"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "약정금액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "수납예정일"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "수진자총액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "요양비용" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "청구액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "본인부담금"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "비급여금액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "장애인기금"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "지원금액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "산전지원금"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "산전지원" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "비급여"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "대불금"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "상한초과금"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "보험100/100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "보훈진료비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "보훈청구액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "보훈100/100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "보훈비급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = "약제상한" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "차액총액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 30).Value = "과세여부"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 31).Value = "snbAuto"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 32).Value = "입원일자"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 33).Value = "수납금액"
        Me.sprBatch0_Sheet1.ColumnHeader.Cells.Get(0, 34).Value = "snbIndex"
        Me.sprBatch0_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBatch0_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch0_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprBatch0_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprBatch0_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch0_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBatch0_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBatch0_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        Me.sprBatch0_Sheet1.Columns.Get(0).CellType = CheckBoxCellType3
        Me.sprBatch0_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(0).Label = " "
        Me.sprBatch0_Sheet1.Columns.Get(0).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprBatch0_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.sprBatch0_Sheet1.Columns.Get(1).Border = ComplexBorder8
        Me.sprBatch0_Sheet1.Columns.Get(1).CellType = TextCellType42
        Me.sprBatch0_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(1).Label = "미납금액"
        Me.sprBatch0_Sheet1.Columns.Get(1).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(1).Width = 75.0!
        Me.sprBatch0_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.sprBatch0_Sheet1.Columns.Get(2).CellType = TextCellType43
        Me.sprBatch0_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(2).Label = "현금"
        Me.sprBatch0_Sheet1.Columns.Get(2).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(2).Width = 75.0!
        Me.sprBatch0_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.sprBatch0_Sheet1.Columns.Get(3).CellType = TextCellType44
        Me.sprBatch0_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(3).Label = "현금영수증"
        Me.sprBatch0_Sheet1.Columns.Get(3).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(3).Width = 75.0!
        Me.sprBatch0_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.sprBatch0_Sheet1.Columns.Get(4).CellType = TextCellType45
        Me.sprBatch0_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(4).Label = "카드"
        Me.sprBatch0_Sheet1.Columns.Get(4).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(4).Width = 75.0!
        Me.sprBatch0_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.sprBatch0_Sheet1.Columns.Get(5).CellType = TextCellType46
        Me.sprBatch0_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(5).Label = "할인금액"
        Me.sprBatch0_Sheet1.Columns.Get(5).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(5).Width = 75.0!
        Me.sprBatch0_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.sprBatch0_Sheet1.Columns.Get(6).Border = ComplexBorder9
        Me.sprBatch0_Sheet1.Columns.Get(6).CellType = TextCellType47
        Me.sprBatch0_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(6).Label = "수납차액"
        Me.sprBatch0_Sheet1.Columns.Get(6).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(6).Width = 75.0!
        Me.sprBatch0_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.sprBatch0_Sheet1.Columns.Get(7).Border = ComplexBorder9
        Me.sprBatch0_Sheet1.Columns.Get(7).CellType = TextCellType48
        Me.sprBatch0_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(7).Label = "선할인금액"
        Me.sprBatch0_Sheet1.Columns.Get(7).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(7).Width = 75.0!
        Me.sprBatch0_Sheet1.Columns.Get(8).CellType = TextCellType49
        Me.sprBatch0_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(8).Label = "시작일자"
        Me.sprBatch0_Sheet1.Columns.Get(8).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(8).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(9).CellType = TextCellType50
        Me.sprBatch0_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(9).Label = "종료일자"
        Me.sprBatch0_Sheet1.Columns.Get(9).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(9).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(10).CellType = TextCellType51
        Me.sprBatch0_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(10).Label = "수납종류"
        Me.sprBatch0_Sheet1.Columns.Get(10).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(11).CellType = TextCellType52
        Me.sprBatch0_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(11).Label = "약정금액"
        Me.sprBatch0_Sheet1.Columns.Get(11).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(11).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(12).Border = ComplexBorder10
        Me.sprBatch0_Sheet1.Columns.Get(12).CellType = TextCellType53
        Me.sprBatch0_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(12).Label = "수납예정일"
        Me.sprBatch0_Sheet1.Columns.Get(12).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(12).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(13).CellType = TextCellType54
        Me.sprBatch0_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(13).Label = "수진자총액"
        Me.sprBatch0_Sheet1.Columns.Get(13).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(13).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(14).CellType = TextCellType55
        Me.sprBatch0_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(14).Label = "요양비용" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.Columns.Get(14).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(14).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(15).CellType = TextCellType56
        Me.sprBatch0_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(15).Label = "청구액"
        Me.sprBatch0_Sheet1.Columns.Get(15).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(15).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(16).CellType = TextCellType57
        Me.sprBatch0_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(16).Label = "본인부담금"
        Me.sprBatch0_Sheet1.Columns.Get(16).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(16).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(17).CellType = TextCellType58
        Me.sprBatch0_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(17).Label = "비급여금액"
        Me.sprBatch0_Sheet1.Columns.Get(17).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(17).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(18).CellType = TextCellType59
        Me.sprBatch0_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(18).Label = "장애인기금"
        Me.sprBatch0_Sheet1.Columns.Get(18).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(18).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(19).CellType = TextCellType60
        Me.sprBatch0_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(19).Label = "지원금액"
        Me.sprBatch0_Sheet1.Columns.Get(19).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(19).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(20).CellType = TextCellType61
        Me.sprBatch0_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(20).Label = "산전지원금"
        Me.sprBatch0_Sheet1.Columns.Get(20).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(20).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(21).CellType = TextCellType62
        Me.sprBatch0_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(21).Label = "산전지원" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "비급여"
        Me.sprBatch0_Sheet1.Columns.Get(21).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(21).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(22).CellType = TextCellType63
        Me.sprBatch0_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(22).Label = "대불금"
        Me.sprBatch0_Sheet1.Columns.Get(22).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(22).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(23).CellType = TextCellType64
        Me.sprBatch0_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(23).Label = "상한초과금"
        Me.sprBatch0_Sheet1.Columns.Get(23).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(23).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(24).CellType = TextCellType65
        Me.sprBatch0_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(24).Label = "보험100/100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.Columns.Get(24).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(24).Width = 73.0!
        Me.sprBatch0_Sheet1.Columns.Get(25).CellType = TextCellType66
        Me.sprBatch0_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(25).Label = "보훈진료비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.Columns.Get(25).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(25).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(26).CellType = TextCellType67
        Me.sprBatch0_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(26).Label = "보훈청구액"
        Me.sprBatch0_Sheet1.Columns.Get(26).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(26).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(27).CellType = TextCellType68
        Me.sprBatch0_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(27).Label = "보훈100/100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.Columns.Get(27).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(27).Width = 73.0!
        Me.sprBatch0_Sheet1.Columns.Get(28).CellType = TextCellType69
        Me.sprBatch0_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(28).Label = "보훈비급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprBatch0_Sheet1.Columns.Get(28).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(28).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(29).CellType = TextCellType70
        Me.sprBatch0_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(29).Label = "약제상한" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "차액총액"
        Me.sprBatch0_Sheet1.Columns.Get(29).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(29).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(30).CellType = TextCellType71
        Me.sprBatch0_Sheet1.Columns.Get(30).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(30).Label = "과세여부"
        Me.sprBatch0_Sheet1.Columns.Get(30).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(30).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(30).Width = 35.0!
        Me.sprBatch0_Sheet1.Columns.Get(31).CellType = TextCellType72
        Me.sprBatch0_Sheet1.Columns.Get(31).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(31).Label = "snbAuto"
        Me.sprBatch0_Sheet1.Columns.Get(31).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(31).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(32).CellType = TextCellType73
        Me.sprBatch0_Sheet1.Columns.Get(32).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(32).Label = "입원일자"
        Me.sprBatch0_Sheet1.Columns.Get(32).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(32).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(32).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(33).CellType = TextCellType74
        Me.sprBatch0_Sheet1.Columns.Get(33).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(33).Label = "수납금액"
        Me.sprBatch0_Sheet1.Columns.Get(33).Locked = True
        Me.sprBatch0_Sheet1.Columns.Get(33).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.Columns.Get(33).Width = 70.0!
        Me.sprBatch0_Sheet1.Columns.Get(34).CellType = TextCellType75
        Me.sprBatch0_Sheet1.Columns.Get(34).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch0_Sheet1.Columns.Get(34).Label = "snbIndex"
        Me.sprBatch0_Sheet1.Columns.Get(34).Locked = True

    End Sub

End Class

Partial Class frmPaymentBatchCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Blue), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Blue), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine, System.Drawing.Color.Blue), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Blue), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchCalculate))
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.chkYear = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btnCalculate = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.pnlTop2 = New System.Windows.Forms.Panel()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkInitial = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkReCalculate = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkTewon = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.진료비계산 = New System.Windows.Forms.ToolStripMenuItem()
        Me.계산내역수정Sep = New System.Windows.Forms.ToolStripSeparator()
        Me.계산내역수정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.환자별계산 = New System.Windows.Forms.ToolStripMenuItem()
        Me.진료비계산취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.환자별내역 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.전체체크 = New System.Windows.Forms.ToolStripMenuItem()
        Me.전체체크취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.선택체크 = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택체크취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlTop.SuspendLayout()
        Me.pnlTop2.SuspendLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctms.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTop.Controls.Add(Me.chkYear)
        Me.pnlTop.Controls.Add(Me.btnExcel)
        Me.pnlTop.Controls.Add(Me.btnCancel)
        Me.pnlTop.Controls.Add(Me.btnSearch)
        Me.pnlTop.Controls.Add(Me.btnCalculate)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1049, 35)
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.Style.MarginLeft = 10
        Me.pnlTop.TabIndex = 0
        Me.pnlTop.Text = "입원환자 일괄계산"
        '
        'chkYear
        '
        Me.chkYear.AutoSize = True
        '
        '
        '
        Me.chkYear.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkYear.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkYear.Location = New System.Drawing.Point(206, 9)
        Me.chkYear.Name = "chkYear"
        Me.chkYear.Size = New System.Drawing.Size(161, 18)
        Me.chkYear.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkYear.TabIndex = 0
        Me.chkYear.Text = "해당년전체(현재월까지)"
        Me.chkYear.TextColor = System.Drawing.Color.Blue
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExcel.Location = New System.Drawing.Point(835, 3)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(65, 29)
        Me.btnExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExcel.Symbol = ChrW(&HF1C3)
        Me.btnExcel.SymbolSize = 15.0!
        Me.btnExcel.TabIndex = 0
        Me.btnExcel.Text = "엑셀"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(903, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 29)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF0E2)
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "취소"
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSearch.Location = New System.Drawing.Point(668, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 29)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSearch.Symbol = ChrW(&HF01D)
        Me.btnSearch.SymbolSize = 15.0!
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "조회"
        '
        'btnCalculate
        '
        Me.btnCalculate.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCalculate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalculate.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCalculate.Location = New System.Drawing.Point(746, 3)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(86, 29)
        Me.btnCalculate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCalculate.Symbol = ChrW(&HF1C9)
        Me.btnCalculate.SymbolSize = 15.0!
        Me.btnCalculate.TabIndex = 0
        Me.btnCalculate.Text = "일괄계산"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(971, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "종료"
        '
        'bar
        '
        '
        '
        '
        Me.bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bar.Location = New System.Drawing.Point(0, 613)
        Me.bar.Name = "bar"
        Me.bar.Size = New System.Drawing.Size(1049, 23)
        Me.bar.TabIndex = 0
        Me.bar.TextVisible = True
        Me.bar.Visible = False
        '
        'pnlTop2
        '
        Me.pnlTop2.Controls.Add(Me.LabelX2)
        Me.pnlTop2.Controls.Add(Me.txtChart)
        Me.pnlTop2.Controls.Add(Me.chkInitial)
        Me.pnlTop2.Controls.Add(Me.chkReCalculate)
        Me.pnlTop2.Controls.Add(Me.chkTewon)
        Me.pnlTop2.Controls.Add(Me.chkAll)
        Me.pnlTop2.Controls.Add(Me.dtpYmd)
        Me.pnlTop2.Controls.Add(Me.LabelX1)
        Me.pnlTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop2.Location = New System.Drawing.Point(0, 35)
        Me.pnlTop2.Name = "pnlTop2"
        Me.pnlTop2.Size = New System.Drawing.Size(1049, 34)
        Me.pnlTop2.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(790, 6)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(64, 21)
        Me.LabelX2.TabIndex = 0
        Me.LabelX2.Text = "차트번호"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtChart
        '
        Me.txtChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.ButtonCustom.Text = "ALL"
        Me.txtChart.ButtonCustom.Visible = True
        Me.txtChart.ButtonCustom2.Symbol = ChrW(&HF002)
        Me.txtChart.ButtonCustom2.Visible = True
        Me.txtChart.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtChart.Location = New System.Drawing.Point(860, 6)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.Size = New System.Drawing.Size(177, 21)
        Me.txtChart.TabIndex = 6
        Me.txtChart.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive
        Me.txtChart.WatermarkText = "전체 조회"
        '
        'chkInitial
        '
        Me.chkInitial.AutoSize = True
        '
        '
        '
        Me.chkInitial.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkInitial.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkInitial.Location = New System.Drawing.Point(408, 7)
        Me.chkInitial.Name = "chkInitial"
        Me.chkInitial.Size = New System.Drawing.Size(126, 18)
        Me.chkInitial.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkInitial.TabIndex = 5
        Me.chkInitial.Text = "초기미납등록환자"
        Me.chkInitial.TextColor = System.Drawing.Color.Blue
        '
        'chkReCalculate
        '
        Me.chkReCalculate.AutoSize = True
        '
        '
        '
        Me.chkReCalculate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkReCalculate.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkReCalculate.Location = New System.Drawing.Point(540, 7)
        Me.chkReCalculate.Name = "chkReCalculate"
        Me.chkReCalculate.Size = New System.Drawing.Size(64, 18)
        Me.chkReCalculate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkReCalculate.TabIndex = 4
        Me.chkReCalculate.Text = "재계산"
        Me.chkReCalculate.TextColor = System.Drawing.Color.Red
        '
        'chkTewon
        '
        Me.chkTewon.AutoSize = True
        '
        '
        '
        Me.chkTewon.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkTewon.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkTewon.Location = New System.Drawing.Point(301, 7)
        Me.chkTewon.Name = "chkTewon"
        Me.chkTewon.Size = New System.Drawing.Size(101, 18)
        Me.chkTewon.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkTewon.TabIndex = 3
        Me.chkTewon.Text = "당일퇴원환자"
        Me.chkTewon.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        '
        '
        '
        Me.chkAll.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAll.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkAll.Location = New System.Drawing.Point(206, 7)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(89, 18)
        Me.chkAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAll.TabIndex = 2
        Me.chkAll.Text = "해당월전체"
        Me.chkAll.TextColor = System.Drawing.Color.Blue
        '
        'dtpYmd
        '
        Me.dtpYmd.AllowEmptyState = False
        '
        '
        '
        Me.dtpYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpYmd.ButtonDropDown.Visible = True
        Me.dtpYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpYmd.IsPopupCalendarOpen = False
        Me.dtpYmd.Location = New System.Drawing.Point(82, 6)
        '
        '
        '
        Me.dtpYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpYmd.MonthCalendar.ClearButtonVisible = True
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(118, 21)
        Me.dtpYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpYmd.TabIndex = 1
        Me.dtpYmd.Value = New Date(2018, 7, 23, 15, 11, 56, 188)
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(64, 21)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "마감일자"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "sprList, Sheet1, Row 0, Column 0"
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.Font = New System.Drawing.Font("돋움", 8.75!)
        Me.sprList.Location = New System.Drawing.Point(0, 69)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(1049, 544)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList.TabIndex = 0
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 75
        Me.sprList_Sheet1.ColumnHeader.RowCount = 3
        Me.sprList_Sheet1.RowCount = 1
        Me.sprList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "나이"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "입원일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "병실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "마감" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "시작일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "종료일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "수납" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "예정일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "수납" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "종류"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 12).ColumnSpan = 5
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "진료비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 17).ColumnSpan = 12
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "케어금액약정"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = " "
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = " "
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 29).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = "유형"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 30).ColumnSpan = 18
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 30).Value = "계산내역"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 48).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 48).Value = "참고사항"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 49).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 49).Value = "DRG코드"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 50).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 50).Value = "snbAuto"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 51).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 51).Value = "해당년월"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 52).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 52).Value = "주보호자" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "이름"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 53).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 53).Value = "주보호자" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "연락처"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 54).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 54).Value = "부보호자" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "이름"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 55).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 55).Value = "부보호자" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "연락처"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 56).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 56).Value = "월약정금액" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(기본)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 57).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 57).Value = "일약정금액" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(기본)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 58).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 58).Value = "월간병비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(기본)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 59).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 59).Value = "일간병비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(기본)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 60).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 60).Value = "케어" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "체크"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 61).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 61).Value = "월기저귀" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(기본)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 62).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 62).Value = "일기저귀" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(기본)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 63).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 63).Value = "월기타" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(기본)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 64).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 64).Value = "일기타" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(기본)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 65).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 65).Value = "전체비급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "추가금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 66).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 66).Value = "급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 67).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 67).Value = "비급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 68).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 68).Value = "간병비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 69).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 69).Value = "기저귀" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 70).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 70).Value = "기타" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 71).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 71).Value = "퇴원일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 72).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 72).Value = "퇴원시간"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 73).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 73).Value = "제외기간" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "본인부담합계"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 74).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 74).Value = "진료실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 12).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "수납예정" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 13).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "미납금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 14).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "약정금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 15).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "추가금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 16).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "선" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 17).ColumnSpan = 4
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 17).Value = "약정금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 21).ColumnSpan = 4
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 21).Value = "미납금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 25).ColumnSpan = 4
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 25).Value = "선할인금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 30).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 30).Value = "수진자총액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 31).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 31).Value = "요양비용총액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 32).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 32).Value = "청구액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 33).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 33).Value = "본인부담금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 34).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 34).Value = "비급여금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 35).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 35).Value = "장애인기금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 36).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 36).Value = "지원금액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 37).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 37).Value = "산전지원금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 38).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 38).Value = "산전지원비급여"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 39).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 39).Value = "대불금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 40).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 40).Value = "상한초과금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 41).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 41).Value = "보험 100/100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 42).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 42).Value = "보훈진료비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 43).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 43).Value = "보훈청구액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 44).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 44).Value = "보훈 100/100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 45).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 45).Value = "보훈비급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "총액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 46).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 46).Value = "약제상한" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "차액총액"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 47).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 47).Value = "과세" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "여부"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 17).Value = "간병비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 18).Value = "기저귀"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 19).Value = "기타"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 20).Value = "합계"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 21).Value = "간병비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 22).Value = "기저귀"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 23).Value = "기타"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 24).Value = "합계"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 25).Value = "간병비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 26).Value = "기저귀"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 27).Value = "기타"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(2, 28).Value = "합계"
        Me.sprList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.Columns.Get(0).CellType = CellType1
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).Tag = "성"
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).Tag = "나이"
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 32.0!
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).Tag = "입원일자"
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).Tag = "병실"
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Width = 90.0!
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Locked = True
        Me.sprList_Sheet1.Columns.Get(7).Tag = "마감일자"
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Width = 35.0!
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Locked = True
        Me.sprList_Sheet1.Columns.Get(8).Tag = "시작일자"
        Me.sprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Locked = True
        Me.sprList_Sheet1.Columns.Get(9).Tag = "종료일자"
        Me.sprList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(10).Locked = True
        Me.sprList_Sheet1.Columns.Get(10).Tag = "수납예정일자"
        Me.sprList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(10).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(11).Border = ComplexBorder1
        Me.sprList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(11).Locked = True
        Me.sprList_Sheet1.Columns.Get(11).Tag = "수납종류"
        Me.sprList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(11).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(12).Locked = True
        Me.sprList_Sheet1.Columns.Get(12).Tag = "수납예정금액(진료)"
        Me.sprList_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(12).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(13).Locked = True
        Me.sprList_Sheet1.Columns.Get(13).Tag = "미납금액(진료)"
        Me.sprList_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(13).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(14).Locked = True
        Me.sprList_Sheet1.Columns.Get(14).Tag = "약정금액(진료)"
        Me.sprList_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(14).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(15).Locked = True
        Me.sprList_Sheet1.Columns.Get(15).Tag = "추가금액(진료)"
        Me.sprList_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(15).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(16).BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(16).Border = ComplexBorder1
        Me.sprList_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(16).Locked = True
        Me.sprList_Sheet1.Columns.Get(16).Tag = "선할인금액(진료)"
        Me.sprList_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(16).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(17).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(17).Label = "간병비"
        Me.sprList_Sheet1.Columns.Get(17).Locked = True
        Me.sprList_Sheet1.Columns.Get(17).Tag = "간병비(약정)"
        Me.sprList_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(17).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(18).Label = "기저귀"
        Me.sprList_Sheet1.Columns.Get(18).Locked = True
        Me.sprList_Sheet1.Columns.Get(18).Tag = "기저귀(약정)"
        Me.sprList_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(18).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(19).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(19).Label = "기타"
        Me.sprList_Sheet1.Columns.Get(19).Locked = True
        Me.sprList_Sheet1.Columns.Get(19).Tag = "기타(약정)"
        Me.sprList_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(19).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(20).Label = "합계"
        Me.sprList_Sheet1.Columns.Get(20).Locked = True
        Me.sprList_Sheet1.Columns.Get(20).Tag = "합계(약정)"
        Me.sprList_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(20).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(21).BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(21).Label = "간병비"
        Me.sprList_Sheet1.Columns.Get(21).Locked = True
        Me.sprList_Sheet1.Columns.Get(21).Tag = "간병비(미납)"
        Me.sprList_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(21).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(22).Label = "기저귀"
        Me.sprList_Sheet1.Columns.Get(22).Locked = True
        Me.sprList_Sheet1.Columns.Get(22).Tag = "기저귀(미납)"
        Me.sprList_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(22).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(23).BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(23).Label = "기타"
        Me.sprList_Sheet1.Columns.Get(23).Locked = True
        Me.sprList_Sheet1.Columns.Get(23).Tag = "기타(미납)"
        Me.sprList_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(23).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(24).BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(24).Label = "합계"
        Me.sprList_Sheet1.Columns.Get(24).Locked = True
        Me.sprList_Sheet1.Columns.Get(24).Tag = "합계(미납)"
        Me.sprList_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(24).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(25).BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(25).Label = "간병비"
        Me.sprList_Sheet1.Columns.Get(25).Locked = True
        Me.sprList_Sheet1.Columns.Get(25).Tag = "간병비(선할인)"
        Me.sprList_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(25).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(26).BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(26).Label = "기저귀"
        Me.sprList_Sheet1.Columns.Get(26).Locked = True
        Me.sprList_Sheet1.Columns.Get(26).Tag = "기저귀(선할인)"
        Me.sprList_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(26).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(27).BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(27).Label = "기타"
        Me.sprList_Sheet1.Columns.Get(27).Locked = True
        Me.sprList_Sheet1.Columns.Get(27).Tag = "기타(선할인)"
        Me.sprList_Sheet1.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(27).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(28).BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(28).Border = ComplexBorder2
        Me.sprList_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(28).Label = "합계"
        Me.sprList_Sheet1.Columns.Get(28).Locked = True
        Me.sprList_Sheet1.Columns.Get(28).Tag = "합계(선할인)"
        Me.sprList_Sheet1.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(28).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(29).Locked = True
        Me.sprList_Sheet1.Columns.Get(29).Tag = "유형"
        Me.sprList_Sheet1.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(29).Width = 99.0!
        Me.sprList_Sheet1.Columns.Get(30).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(30).Locked = True
        Me.sprList_Sheet1.Columns.Get(30).Tag = "수진자총액"
        Me.sprList_Sheet1.Columns.Get(30).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(30).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(31).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(31).Locked = True
        Me.sprList_Sheet1.Columns.Get(31).Tag = "요양비용총액"
        Me.sprList_Sheet1.Columns.Get(31).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(31).Width = 80.0!
        Me.sprList_Sheet1.Columns.Get(32).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(32).Locked = True
        Me.sprList_Sheet1.Columns.Get(32).Tag = "청구액"
        Me.sprList_Sheet1.Columns.Get(32).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(32).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(33).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(33).Locked = True
        Me.sprList_Sheet1.Columns.Get(33).Tag = "본인부담금"
        Me.sprList_Sheet1.Columns.Get(33).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(33).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(34).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(34).Locked = True
        Me.sprList_Sheet1.Columns.Get(34).Tag = "비급여금액"
        Me.sprList_Sheet1.Columns.Get(34).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(34).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(35).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(35).Locked = True
        Me.sprList_Sheet1.Columns.Get(35).Tag = "장애인기금"
        Me.sprList_Sheet1.Columns.Get(35).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(35).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(36).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(36).Locked = True
        Me.sprList_Sheet1.Columns.Get(36).Tag = "지원금액"
        Me.sprList_Sheet1.Columns.Get(36).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(36).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(37).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(37).Locked = True
        Me.sprList_Sheet1.Columns.Get(37).Tag = "산전지원금"
        Me.sprList_Sheet1.Columns.Get(37).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(37).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(38).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(38).Locked = True
        Me.sprList_Sheet1.Columns.Get(38).Tag = "산전지원비급여"
        Me.sprList_Sheet1.Columns.Get(38).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(38).Width = 93.0!
        Me.sprList_Sheet1.Columns.Get(39).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(39).Locked = True
        Me.sprList_Sheet1.Columns.Get(39).Tag = "대불금"
        Me.sprList_Sheet1.Columns.Get(39).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(39).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(40).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(40).Locked = True
        Me.sprList_Sheet1.Columns.Get(40).Tag = "상한초과금"
        Me.sprList_Sheet1.Columns.Get(40).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(40).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(41).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(41).Locked = True
        Me.sprList_Sheet1.Columns.Get(41).Tag = "보험100/100총액"
        Me.sprList_Sheet1.Columns.Get(41).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(41).Width = 80.0!
        Me.sprList_Sheet1.Columns.Get(42).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(42).Locked = True
        Me.sprList_Sheet1.Columns.Get(42).Tag = "보훈진료비총액"
        Me.sprList_Sheet1.Columns.Get(42).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(42).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(43).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(43).Locked = True
        Me.sprList_Sheet1.Columns.Get(43).Tag = "보훈청구액"
        Me.sprList_Sheet1.Columns.Get(43).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(43).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(44).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(44).Locked = True
        Me.sprList_Sheet1.Columns.Get(44).Tag = "보훈100/100총액"
        Me.sprList_Sheet1.Columns.Get(44).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(44).Width = 80.0!
        Me.sprList_Sheet1.Columns.Get(45).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(45).Locked = True
        Me.sprList_Sheet1.Columns.Get(45).Tag = "보훈비급여총액"
        Me.sprList_Sheet1.Columns.Get(45).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(45).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(46).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(46).Locked = True
        Me.sprList_Sheet1.Columns.Get(46).Tag = "약제상한차액총액"
        Me.sprList_Sheet1.Columns.Get(46).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(46).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(47).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(47).Locked = True
        Me.sprList_Sheet1.Columns.Get(47).Tag = "과세여부"
        Me.sprList_Sheet1.Columns.Get(47).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(47).Width = 35.0!
        Me.sprList_Sheet1.Columns.Get(48).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(48).Locked = True
        Me.sprList_Sheet1.Columns.Get(48).Tag = "참고사항"
        Me.sprList_Sheet1.Columns.Get(48).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(48).Width = 124.0!
        Me.sprList_Sheet1.Columns.Get(49).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(49).Locked = True
        Me.sprList_Sheet1.Columns.Get(49).Tag = "DRG코드"
        Me.sprList_Sheet1.Columns.Get(49).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(49).Width = 62.0!
        Me.sprList_Sheet1.Columns.Get(50).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(50).Locked = True
        Me.sprList_Sheet1.Columns.Get(50).Tag = "snbAuto"
        Me.sprList_Sheet1.Columns.Get(50).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(50).Width = 53.0!
        Me.sprList_Sheet1.Columns.Get(51).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(51).Locked = True
        Me.sprList_Sheet1.Columns.Get(51).Tag = "해당년월"
        Me.sprList_Sheet1.Columns.Get(51).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(52).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(52).Locked = True
        Me.sprList_Sheet1.Columns.Get(52).Tag = "주보호자이름"
        Me.sprList_Sheet1.Columns.Get(52).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(53).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(53).Locked = True
        Me.sprList_Sheet1.Columns.Get(53).Tag = "주보호자연락처"
        Me.sprList_Sheet1.Columns.Get(53).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(54).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(54).Locked = True
        Me.sprList_Sheet1.Columns.Get(54).Tag = "부보호자이름"
        Me.sprList_Sheet1.Columns.Get(54).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(55).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(55).Locked = True
        Me.sprList_Sheet1.Columns.Get(55).Tag = "부보호자연락처"
        Me.sprList_Sheet1.Columns.Get(55).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(56).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(56).Locked = True
        Me.sprList_Sheet1.Columns.Get(56).Tag = "월약정금액(기본)"
        Me.sprList_Sheet1.Columns.Get(56).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(56).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(57).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(57).Locked = True
        Me.sprList_Sheet1.Columns.Get(57).Tag = "일약정금액(기본)"
        Me.sprList_Sheet1.Columns.Get(57).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(57).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(58).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(58).Locked = True
        Me.sprList_Sheet1.Columns.Get(58).Tag = "월간병비(기본)"
        Me.sprList_Sheet1.Columns.Get(58).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(58).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(59).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(59).Locked = True
        Me.sprList_Sheet1.Columns.Get(59).Tag = "일간병비(기본)"
        Me.sprList_Sheet1.Columns.Get(59).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(59).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(60).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(60).Locked = True
        Me.sprList_Sheet1.Columns.Get(60).Tag = "케어체크"
        Me.sprList_Sheet1.Columns.Get(60).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(60).Width = 31.0!
        Me.sprList_Sheet1.Columns.Get(61).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(61).Locked = True
        Me.sprList_Sheet1.Columns.Get(61).Tag = "월기저귀(기본)"
        Me.sprList_Sheet1.Columns.Get(61).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(61).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(62).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(62).Locked = True
        Me.sprList_Sheet1.Columns.Get(62).Tag = "일기저귀(기본)"
        Me.sprList_Sheet1.Columns.Get(62).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(62).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(63).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(63).Locked = True
        Me.sprList_Sheet1.Columns.Get(63).Tag = "월기타(기본)"
        Me.sprList_Sheet1.Columns.Get(63).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(63).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(64).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(64).Locked = True
        Me.sprList_Sheet1.Columns.Get(64).Tag = "일기타(기본)"
        Me.sprList_Sheet1.Columns.Get(64).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(64).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(65).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(65).Locked = True
        Me.sprList_Sheet1.Columns.Get(65).Tag = "전체비급여추가금액"
        Me.sprList_Sheet1.Columns.Get(65).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(65).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(66).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(66).Locked = True
        Me.sprList_Sheet1.Columns.Get(66).Tag = "급여할인율"
        Me.sprList_Sheet1.Columns.Get(66).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(67).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(67).Locked = True
        Me.sprList_Sheet1.Columns.Get(67).Tag = "비급여할인율"
        Me.sprList_Sheet1.Columns.Get(67).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(68).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(68).Locked = True
        Me.sprList_Sheet1.Columns.Get(68).Tag = "간병비할인율"
        Me.sprList_Sheet1.Columns.Get(68).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(69).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(69).Locked = True
        Me.sprList_Sheet1.Columns.Get(69).Tag = "기저귀할인율"
        Me.sprList_Sheet1.Columns.Get(69).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(70).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(70).Locked = True
        Me.sprList_Sheet1.Columns.Get(70).Tag = "기타할인율"
        Me.sprList_Sheet1.Columns.Get(70).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(71).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(71).Locked = True
        Me.sprList_Sheet1.Columns.Get(71).Tag = "퇴원일자"
        Me.sprList_Sheet1.Columns.Get(71).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(72).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(72).Locked = True
        Me.sprList_Sheet1.Columns.Get(72).Tag = "퇴원시간"
        Me.sprList_Sheet1.Columns.Get(72).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(73).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(73).Locked = True
        Me.sprList_Sheet1.Columns.Get(73).Tag = "제외기간본인부담합계"
        Me.sprList_Sheet1.Columns.Get(73).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(73).Width = 79.0!
        Me.sprList_Sheet1.Columns.Get(74).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(74).Locked = True
        Me.sprList_Sheet1.Columns.Get(74).Tag = "진료실"
        Me.sprList_Sheet1.Columns.Get(74).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(74).Width = 96.0!
        Me.sprList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.Locked = False
        Me.sprList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.Protect = True
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.Rows.Default.Height = 18.0!
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.진료비계산, Me.계산내역수정Sep, Me.계산내역수정, Me.환자별계산, Me.진료비계산취소, Me.환자별내역, Me.ToolStripSeparator2, Me.전체체크, Me.전체체크취소, Me.ToolStripSeparator1, Me.선택체크, Me.선택체크취소})
        Me.ctms.Name = "ctms"
        Me.ctms.Size = New System.Drawing.Size(159, 220)
        '
        '진료비계산
        '
        Me.진료비계산.Name = "진료비계산"
        Me.진료비계산.Size = New System.Drawing.Size(158, 22)
        Me.진료비계산.Text = "진료비계산"
        '
        '계산내역수정Sep
        '
        Me.계산내역수정Sep.Name = "계산내역수정Sep"
        Me.계산내역수정Sep.Size = New System.Drawing.Size(155, 6)
        '
        '계산내역수정
        '
        Me.계산내역수정.Name = "계산내역수정"
        Me.계산내역수정.Size = New System.Drawing.Size(158, 22)
        Me.계산내역수정.Text = "계산내역수정"
        '
        '환자별계산
        '
        Me.환자별계산.Name = "환자별계산"
        Me.환자별계산.Size = New System.Drawing.Size(158, 22)
        Me.환자별계산.Text = "환자별계산"
        '
        '진료비계산취소
        '
        Me.진료비계산취소.Name = "진료비계산취소"
        Me.진료비계산취소.Size = New System.Drawing.Size(158, 22)
        Me.진료비계산취소.Text = "진료비계산취소"
        '
        '환자별내역
        '
        Me.환자별내역.Name = "환자별내역"
        Me.환자별내역.Size = New System.Drawing.Size(158, 22)
        Me.환자별내역.Text = "환자별내역"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(155, 6)
        '
        '전체체크
        '
        Me.전체체크.Name = "전체체크"
        Me.전체체크.Size = New System.Drawing.Size(158, 22)
        Me.전체체크.Text = "전체체크"
        '
        '전체체크취소
        '
        Me.전체체크취소.Name = "전체체크취소"
        Me.전체체크취소.Size = New System.Drawing.Size(158, 22)
        Me.전체체크취소.Text = "전체체크취소"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(155, 6)
        '
        '선택체크
        '
        Me.선택체크.Name = "선택체크"
        Me.선택체크.Size = New System.Drawing.Size(158, 22)
        Me.선택체크.Text = "선택체크"
        '
        '선택체크취소
        '
        Me.선택체크취소.Name = "선택체크취소"
        Me.선택체크취소.Size = New System.Drawing.Size(158, 22)
        Me.선택체크취소.Text = "선택체크취소"
        '
        'frmPaymentBatchCalculate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1049, 636)
        Me.Controls.Add(Me.sprList)
        Me.Controls.Add(Me.pnlTop2)
        Me.Controls.Add(Me.bar)
        Me.Controls.Add(Me.pnlTop)
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchCalculate"
        Me.Text = "입원환자 일괄계산"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlTop2.ResumeLayout(False)
        Me.pnlTop2.PerformLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctms.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

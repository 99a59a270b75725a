<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReceipInjuk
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
        components = New System.ComponentModel.Container
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReceipInjuk))
        Me.pnlInjuk = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.chkTewon = New System.Windows.Forms.CheckBox()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.dtpYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdSeek = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.barYongsu = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.tabInjuk = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprIbwonList = New FarPoint.Win.Spread.FpSpread()
        Me.sprIbwonList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tabitemIb = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprWereList = New FarPoint.Win.Spread.FpSpread()
        Me.sprWereList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tabitemWe = New DevComponents.DotNetBar.SuperTabItem()
        Me.pnlInjuk.SuspendLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabInjuk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabInjuk.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.sprIbwonList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIbwonList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sprWereList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWereList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlInjuk
        '
        Me.pnlInjuk.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlInjuk.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlInjuk.Controls.Add(Me.LabelX2)
        Me.pnlInjuk.Controls.Add(Me.LabelX1)
        Me.pnlInjuk.Controls.Add(Me.LabelX12)
        Me.pnlInjuk.Controls.Add(Me.chkTewon)
        Me.pnlInjuk.Controls.Add(Me.cmbJinchal)
        Me.pnlInjuk.Controls.Add(Me.dtpYmd)
        Me.pnlInjuk.Controls.Add(Me.txtSearch)
        Me.pnlInjuk.Controls.Add(Me.cmdSeek)
        Me.pnlInjuk.Controls.Add(Me.cmdExit)
        Me.pnlInjuk.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlInjuk.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlInjuk.Location = New System.Drawing.Point(0, 0)
        Me.pnlInjuk.Name = "pnlInjuk"
        Me.pnlInjuk.Size = New System.Drawing.Size(839, 45)
        Me.pnlInjuk.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlInjuk.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlInjuk.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlInjuk.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlInjuk.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlInjuk.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlInjuk.Style.GradientAngle = 90
        Me.pnlInjuk.TabIndex = 244
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(5, 13)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(56, 18)
        Me.LabelX2.Symbol = ChrW(&HF002)
        Me.LabelX2.SymbolColor = System.Drawing.Color.Yellow
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 21
        Me.LabelX2.Text = "조회"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(397, 13)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(56, 18)
        Me.LabelX1.TabIndex = 20
        Me.LabelX1.Text = "진료실"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX12
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(193, 13)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(56, 18)
        Me.LabelX12.TabIndex = 19
        Me.LabelX12.Text = "조회일자"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'chkTewon
        '
        Me.chkTewon.AutoSize = True
        Me.chkTewon.ForeColor = System.Drawing.Color.Blue
        Me.chkTewon.Location = New System.Drawing.Point(585, 15)
        Me.chkTewon.Name = "chkTewon"
        Me.chkTewon.Size = New System.Drawing.Size(72, 16)
        Me.chkTewon.TabIndex = 6
        Me.chkTewon.Text = "퇴원환자"
        Me.chkTewon.UseVisualStyleBackColor = True
        '
        'cmbJinchal
        '
        Me.cmbJinchal.DisplayMember = "Text"
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.ItemHeight = 15
        Me.cmbJinchal.Location = New System.Drawing.Point(454, 12)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(121, 21)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbJinchal.TabIndex = 5
        Me.cmbJinchal.Text = "진료실선택"
        '
        'dtpYmd
        '
        '
        '
        '
        Me.dtpYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpYmd.ButtonDropDown.Visible = True
        Me.dtpYmd.IsPopupCalendarOpen = False
        Me.dtpYmd.Location = New System.Drawing.Point(252, 12)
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
        Me.dtpYmd.MonthCalendar.DisplayMonth = New Date(2017, 6, 1, 0, 0, 0, 0)
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(113, 21)
        Me.dtpYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpYmd.TabIndex = 4
        '
        'txtSearch
        '
        Me.txtSearch.Border.Class = "TextBoxBorder"
        Me.txtSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSearch.Location = New System.Drawing.Point(64, 12)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PreventEnterBeep = True
        Me.txtSearch.Size = New System.Drawing.Size(83, 21)
        Me.txtSearch.TabIndex = 2
        Me.txtSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSearch.WatermarkText = "환자조회"
        '
        'cmdSeek
        '
        Me.cmdSeek.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSeek.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSeek.Location = New System.Drawing.Point(683, 5)
        Me.cmdSeek.Name = "cmdSeek"
        Me.cmdSeek.Size = New System.Drawing.Size(76, 34)
        Me.cmdSeek.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdSeek.Symbol = ChrW(&HF002)
        Me.cmdSeek.SymbolColor = System.Drawing.Color.DodgerBlue
        Me.cmdSeek.TabIndex = 1
        Me.cmdSeek.Text = "조회"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.Location = New System.Drawing.Point(760, 5)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(76, 34)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "종료(&X)"
        '
        'barYongsu
        '
        Me.barYongsu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barYongsu.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barYongsu.Location = New System.Drawing.Point(0, 431)
        Me.barYongsu.Name = "barYongsu"
        Me.barYongsu.Size = New System.Drawing.Size(839, 20)
        Me.barYongsu.TabIndex = 340
        Me.barYongsu.Text = "ProgressBarX1"
        '
        'tabInjuk
        '
        '
        '
        '
        Me.tabInjuk.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabInjuk.ControlBox.MenuBox.Name = ""
        Me.tabInjuk.ControlBox.Name = ""
        Me.tabInjuk.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabInjuk.ControlBox.MenuBox, Me.tabInjuk.ControlBox.CloseBox})
        Me.tabInjuk.Controls.Add(Me.SuperTabControlPanel1)
        Me.tabInjuk.Controls.Add(Me.SuperTabControlPanel2)
        Me.tabInjuk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabInjuk.FixedTabSize = New System.Drawing.Size(0, 26)
        Me.tabInjuk.Location = New System.Drawing.Point(0, 45)
        Me.tabInjuk.Name = "tabInjuk"
        Me.tabInjuk.ReorderTabsEnabled = True
        Me.tabInjuk.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabInjuk.SelectedTabIndex = 0
        Me.tabInjuk.Size = New System.Drawing.Size(839, 386)
        Me.tabInjuk.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tabInjuk.TabIndex = 341
        Me.tabInjuk.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabitemIb, Me.tabitemWe})
        Me.tabInjuk.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.sprIbwonList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(839, 358)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tabitemIb
        '
        'sprIbwonList
        '
        Me.sprIbwonList.AccessibleDescription = "spr_ibwonList, Sheet1, Row 0, Column 0, "
        Me.sprIbwonList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIbwonList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprIbwonList.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprIbwonList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprIbwonList.HorizontalScrollBar.Name = ""
        Me.sprIbwonList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprIbwonList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIbwonList.Location = New System.Drawing.Point(0, 0)
        Me.sprIbwonList.Name = "sprIbwonList"
        Me.sprIbwonList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIbwonList_Sheet1})
        Me.sprIbwonList.Size = New System.Drawing.Size(839, 358)
        Me.sprIbwonList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprIbwonList.TabIndex = 1
        '
        'sprIbwonList_Sheet1
        '
        Me.sprIbwonList_Sheet1.Reset()
        Me.sprIbwonList_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprIbwonList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIbwonList_Sheet1.ColumnCount = 13
        Me.sprIbwonList_Sheet1.RowCount = 0
        Me.sprIbwonList_Sheet1.ActiveColumnIndex = -1
        Me.sprIbwonList_Sheet1.ActiveRowIndex = -1
        Me.sprIbwonList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprIbwonList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprIbwonList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprIbwonList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprIbwonList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprIbwonList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "유형"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "나이"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "주치의"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "사업"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "과목"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "최초입원일"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "입원일자"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "퇴원일자"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "구분"
        Me.sprIbwonList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "비고"
        Me.sprIbwonList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprIbwonList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprIbwonList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprIbwonList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.sprIbwonList_Sheet1.Columns.Get(0).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(0).Tag = "차트번호"
        Me.sprIbwonList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprIbwonList_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprIbwonList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(1).Label = "유형"
        Me.sprIbwonList_Sheet1.Columns.Get(1).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(1).Tag = "유형"
        Me.sprIbwonList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(1).Width = 31.0!
        Me.sprIbwonList_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprIbwonList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIbwonList_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.sprIbwonList_Sheet1.Columns.Get(2).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.sprIbwonList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(2).Width = 72.0!
        Me.sprIbwonList_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprIbwonList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(3).Label = "성"
        Me.sprIbwonList_Sheet1.Columns.Get(3).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(3).Tag = "성"
        Me.sprIbwonList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(3).Width = 25.0!
        Me.sprIbwonList_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprIbwonList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(4).Label = "나이"
        Me.sprIbwonList_Sheet1.Columns.Get(4).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(4).Tag = "나이"
        Me.sprIbwonList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(4).Width = 34.0!
        Me.sprIbwonList_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprIbwonList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIbwonList_Sheet1.Columns.Get(5).Label = "주치의"
        Me.sprIbwonList_Sheet1.Columns.Get(5).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(5).Tag = "주치의"
        Me.sprIbwonList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(5).Width = 79.0!
        Me.sprIbwonList_Sheet1.Columns.Get(6).CellType = TextCellType7
        Me.sprIbwonList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(6).Label = "사업"
        Me.sprIbwonList_Sheet1.Columns.Get(6).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(6).Tag = "사업"
        Me.sprIbwonList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(6).Width = 31.0!
        Me.sprIbwonList_Sheet1.Columns.Get(7).CellType = TextCellType8
        Me.sprIbwonList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(7).Label = "과목"
        Me.sprIbwonList_Sheet1.Columns.Get(7).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(7).Tag = "과목"
        Me.sprIbwonList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(7).Width = 31.0!
        Me.sprIbwonList_Sheet1.Columns.Get(8).CellType = TextCellType9
        Me.sprIbwonList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_Sheet1.Columns.Get(8).Label = "최초입원일"
        Me.sprIbwonList_Sheet1.Columns.Get(8).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(8).Tag = "최초입원일"
        Me.sprIbwonList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(8).Width = 109.0!
        Me.sprIbwonList_Sheet1.Columns.Get(9).CellType = TextCellType10
        Me.sprIbwonList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(9).Label = "입원일자"
        Me.sprIbwonList_Sheet1.Columns.Get(9).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(9).Tag = "입원일자"
        Me.sprIbwonList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(9).Width = 97.0!
        Me.sprIbwonList_Sheet1.Columns.Get(10).CellType = TextCellType11
        Me.sprIbwonList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(10).Label = "퇴원일자"
        Me.sprIbwonList_Sheet1.Columns.Get(10).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(10).Tag = "퇴원일자"
        Me.sprIbwonList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(10).Width = 95.0!
        Me.sprIbwonList_Sheet1.Columns.Get(11).CellType = TextCellType12
        Me.sprIbwonList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(11).Label = "구분"
        Me.sprIbwonList_Sheet1.Columns.Get(11).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(11).Tag = "구분"
        Me.sprIbwonList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(11).Width = 31.0!
        Me.sprIbwonList_Sheet1.Columns.Get(12).CellType = TextCellType13
        Me.sprIbwonList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIbwonList_Sheet1.Columns.Get(12).Label = "비고"
        Me.sprIbwonList_Sheet1.Columns.Get(12).Locked = True
        Me.sprIbwonList_Sheet1.Columns.Get(12).Tag = "비고"
        Me.sprIbwonList_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.Columns.Get(12).Width = 98.0!
        Me.sprIbwonList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_Sheet1.DefaultStyle.Locked = False
        Me.sprIbwonList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprIbwonList_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprIbwonList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprIbwonList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprIbwonList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprIbwonList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprIbwonList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprIbwonList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprIbwonList_Sheet1.Protect = True
        Me.sprIbwonList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprIbwonList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprIbwonList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprIbwonList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprIbwonList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprIbwonList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprIbwonList_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprIbwonList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprIbwonList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tabitemIb
        '
        Me.tabitemIb.AttachedControl = Me.SuperTabControlPanel1
        Me.tabitemIb.GlobalItem = False
        Me.tabitemIb.Name = "tabitemIb"
        Me.tabitemIb.Text = "입원"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sprWereList)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(839, 358)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabitemWe
        '
        'sprWereList
        '
        Me.sprWereList.AccessibleDescription = "sprWereList, Sheet1, Row 0, Column 0, "
        Me.sprWereList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprWereList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprWereList.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprWereList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprWereList.HorizontalScrollBar.Name = ""
        Me.sprWereList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.sprWereList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprWereList.Location = New System.Drawing.Point(0, 0)
        Me.sprWereList.Name = "sprWereList"
        Me.sprWereList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprWereList_Sheet1})
        Me.sprWereList.Size = New System.Drawing.Size(839, 358)
        Me.sprWereList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprWereList.TabIndex = 2
        '
        'sprWereList_Sheet1
        '
        Me.sprWereList_Sheet1.Reset()
        Me.sprWereList_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprWereList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprWereList_Sheet1.ColumnCount = 12
        Me.sprWereList_Sheet1.RowCount = 0
        Me.sprWereList_Sheet1.ActiveColumnIndex = -1
        Me.sprWereList_Sheet1.ActiveRowIndex = -1
        Me.sprWereList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprWereList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWereList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprWereList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprWereList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWereList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWereList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprWereList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprWereList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWereList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "유형"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "나이"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "주치의"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "사업"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "과목"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "종별"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "공상"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "보훈구분"
        Me.sprWereList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "보훈선택"
        Me.sprWereList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWereList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprWereList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprWereList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWereList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.Columns.Get(0).CellType = TextCellType14
        Me.sprWereList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.sprWereList_Sheet1.Columns.Get(0).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(0).Tag = "차트번호"
        Me.sprWereList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprWereList_Sheet1.Columns.Get(1).CellType = TextCellType15
        Me.sprWereList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(1).Label = "유형"
        Me.sprWereList_Sheet1.Columns.Get(1).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(1).Tag = "유형"
        Me.sprWereList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(1).Width = 31.0!
        Me.sprWereList_Sheet1.Columns.Get(2).CellType = TextCellType16
        Me.sprWereList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWereList_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.sprWereList_Sheet1.Columns.Get(2).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.sprWereList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(2).Width = 72.0!
        Me.sprWereList_Sheet1.Columns.Get(3).CellType = TextCellType17
        Me.sprWereList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(3).Label = "성"
        Me.sprWereList_Sheet1.Columns.Get(3).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(3).Tag = "성"
        Me.sprWereList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(3).Width = 25.0!
        Me.sprWereList_Sheet1.Columns.Get(4).CellType = TextCellType18
        Me.sprWereList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(4).Label = "나이"
        Me.sprWereList_Sheet1.Columns.Get(4).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(4).Tag = "나이"
        Me.sprWereList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(4).Width = 34.0!
        Me.sprWereList_Sheet1.Columns.Get(5).CellType = TextCellType19
        Me.sprWereList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWereList_Sheet1.Columns.Get(5).Label = "주치의"
        Me.sprWereList_Sheet1.Columns.Get(5).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(5).Tag = "주치의"
        Me.sprWereList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(5).Width = 79.0!
        Me.sprWereList_Sheet1.Columns.Get(6).CellType = TextCellType20
        Me.sprWereList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(6).Label = "사업"
        Me.sprWereList_Sheet1.Columns.Get(6).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(6).Tag = "사업"
        Me.sprWereList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(6).Width = 31.0!
        Me.sprWereList_Sheet1.Columns.Get(7).CellType = TextCellType21
        Me.sprWereList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(7).Label = "과목"
        Me.sprWereList_Sheet1.Columns.Get(7).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(7).Tag = "과목"
        Me.sprWereList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(7).Width = 31.0!
        Me.sprWereList_Sheet1.Columns.Get(8).CellType = TextCellType22
        Me.sprWereList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWereList_Sheet1.Columns.Get(8).Label = "종별"
        Me.sprWereList_Sheet1.Columns.Get(8).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(8).Tag = "종별"
        Me.sprWereList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(8).Width = 85.0!
        Me.sprWereList_Sheet1.Columns.Get(9).CellType = TextCellType23
        Me.sprWereList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWereList_Sheet1.Columns.Get(9).Label = "공상"
        Me.sprWereList_Sheet1.Columns.Get(9).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(9).Tag = "공상"
        Me.sprWereList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(9).Width = 139.0!
        Me.sprWereList_Sheet1.Columns.Get(10).CellType = TextCellType24
        Me.sprWereList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWereList_Sheet1.Columns.Get(10).Label = "보훈구분"
        Me.sprWereList_Sheet1.Columns.Get(10).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(10).Tag = "보훈구분"
        Me.sprWereList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(10).Width = 95.0!
        Me.sprWereList_Sheet1.Columns.Get(11).CellType = TextCellType25
        Me.sprWereList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprWereList_Sheet1.Columns.Get(11).Label = "보훈선택"
        Me.sprWereList_Sheet1.Columns.Get(11).Locked = True
        Me.sprWereList_Sheet1.Columns.Get(11).Tag = "보훈선택"
        Me.sprWereList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.Columns.Get(11).Width = 78.0!
        Me.sprWereList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWereList_Sheet1.DefaultStyle.Locked = False
        Me.sprWereList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprWereList_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWereList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWereList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprWereList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprWereList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWereList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprWereList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprWereList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWereList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprWereList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprWereList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWereList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprWereList_Sheet1.Protect = True
        Me.sprWereList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprWereList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWereList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprWereList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprWereList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWereList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprWereList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprWereList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprWereList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprWereList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprWereList_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprWereList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprWereList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprWereList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tabitemWe
        '
        Me.tabitemWe.AttachedControl = Me.SuperTabControlPanel2
        Me.tabitemWe.GlobalItem = False
        Me.tabitemWe.Name = "tabitemWe"
        Me.tabitemWe.Text = "외래"
        '
        'frmReceipInjuk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(839, 451)
        Me.Controls.Add(Me.tabInjuk)
        Me.Controls.Add(Me.barYongsu)
        Me.Controls.Add(Me.pnlInjuk)
        Me.EnableGlass = False
        Me.Icon = CType(ComponentResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReceipInjuk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "환자조회"
        Me.pnlInjuk.ResumeLayout(False)
        Me.pnlInjuk.PerformLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabInjuk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabInjuk.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.sprIbwonList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIbwonList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sprWereList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWereList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlInjuk As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdSeek As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents dtpYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txtSearch As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkTewon As CheckBox
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents barYongsu As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tabInjuk As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabitemIb As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabitemWe As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents sprIbwonList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIbwonList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprWereList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprWereList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
End Class

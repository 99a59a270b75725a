<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentBatchInitial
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
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CurrencyCellType11 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Dim CurrencyCellType12 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Dim CurrencyCellType13 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Dim CurrencyCellType14 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Dim DateTimeCellType11 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchInitial))
        Dim DateTimeCellType12 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.pnl = New System.Windows.Forms.Panel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.dtpYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.sprInitial = New FarPoint.Win.Spread.FpSpread()
        Me.sprInitial_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.환자추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx2.SuspendLayout()
        Me.pnl.SuspendLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInitial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInitial_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctms.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx2.Controls.Add(Me.pnl)
        Me.PanelEx2.Controls.Add(Me.btnExcel)
        Me.PanelEx2.Controls.Add(Me.btnSave)
        Me.PanelEx2.Controls.Add(Me.btnPrint)
        Me.PanelEx2.Controls.Add(Me.btnExit)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1084, 37)
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.Style.MarginLeft = 10
        Me.PanelEx2.TabIndex = 0
        Me.PanelEx2.Text = "초기 미납금액 등록"
        '
        'pnl
        '
        Me.pnl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl.Controls.Add(Me.LabelX1)
        Me.pnl.Controls.Add(Me.dtpYmd)
        Me.pnl.Location = New System.Drawing.Point(578, 4)
        Me.pnl.Name = "pnl"
        Me.pnl.Size = New System.Drawing.Size(188, 29)
        Me.pnl.TabIndex = 1
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(3, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(56, 18)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "등록일자"
        '
        'dtpYmd
        '
        Me.dtpYmd.AllowEmptyState = False
        '
        '
        '
        Me.dtpYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpYmd.ButtonDropDown.Visible = True
        Me.dtpYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Far
        Me.dtpYmd.IsPopupCalendarOpen = False
        Me.dtpYmd.Location = New System.Drawing.Point(65, 4)
        '
        '
        '
        Me.dtpYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(116, 21)
        Me.dtpYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpYmd.TabIndex = 1
        Me.dtpYmd.TabStop = False
        Me.dtpYmd.Value = New Date(2018, 7, 31, 17, 5, 14, 764)
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010WithBackground
        Me.btnExcel.Location = New System.Drawing.Point(928, 4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(75, 29)
        Me.btnExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnExcel.Symbol = ChrW(&HF1C3)
        Me.btnExcel.SymbolSize = 15.0!
        Me.btnExcel.TabIndex = 0
        Me.btnExcel.Text = "엑셀"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010WithBackground
        Me.btnSave.Location = New System.Drawing.Point(772, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 29)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.SymbolSize = 15.0!
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "저장"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010WithBackground
        Me.btnPrint.Location = New System.Drawing.Point(850, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 29)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnPrint.Symbol = "58709"
        Me.btnPrint.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnPrint.SymbolSize = 15.0!
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "출력"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010WithBackground
        Me.btnExit.Location = New System.Drawing.Point(1006, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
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
        Me.bar.Location = New System.Drawing.Point(0, 738)
        Me.bar.Name = "bar"
        Me.bar.Size = New System.Drawing.Size(1084, 23)
        Me.bar.TabIndex = 0
        Me.bar.TextVisible = True
        Me.bar.Visible = False
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Left
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprList.Location = New System.Drawing.Point(0, 37)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(314, 701)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList.TabIndex = 0
        Me.sprList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 8
        Me.sprList_Sheet1.RowCount = 1
        Me.sprList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수진자명"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "나이"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "입원일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "병실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "퇴원일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Auto"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.sprList_Sheet1.Columns.Get(0).Locked = True
        Me.sprList_Sheet1.Columns.Get(0).Tag = "차트번호"
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Width = 65.0!
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(1).Label = "수진자명"
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).Tag = "수진자명"
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 65.0!
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Label = "성"
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).Tag = "성"
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Label = "나이"
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).Tag = "나이"
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 35.0!
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Label = "입원일자"
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).Tag = "입원일자"
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Label = "병실"
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).Tag = "병실"
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Width = 85.0!
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Label = "퇴원일자"
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).Tag = "퇴원일자"
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Label = "Auto"
        Me.sprList_Sheet1.Columns.Get(7).Locked = True
        Me.sprList_Sheet1.Columns.Get(7).Tag = "Auto"
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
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
        Me.sprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(314, 37)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 701)
        Me.Splitter1.TabIndex = 19
        Me.Splitter1.TabStop = False
        '
        'sprInitial
        '
        Me.sprInitial.AccessibleDescription = "sprInitial, Sheet1, Row 0, Column 0"
        Me.sprInitial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInitial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprInitial.EditModeReplace = True
        Me.sprInitial.Location = New System.Drawing.Point(317, 37)
        Me.sprInitial.Name = "sprInitial"
        Me.sprInitial.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInitial_Sheet1})
        Me.sprInitial.Size = New System.Drawing.Size(767, 701)
        Me.sprInitial.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprInitial.TabIndex = 0
        '
        'sprInitial_Sheet1
        '
        Me.sprInitial_Sheet1.Reset()
        Me.sprInitial_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprInitial_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInitial_Sheet1.ColumnCount = 35
        Me.sprInitial_Sheet1.RowCount = 1
        Me.sprInitial_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprInitial_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInitial_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprInitial_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprInitial_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInitial_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInitial_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprInitial_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprInitial_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수진자명"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "나이"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "입원일자"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "등록일자"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "진료비"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "간병비"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "기저귀"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "기타금액"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "시작일자"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "종료일자"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "itAuto"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "사업"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "외/입"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "유형"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "진찰"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "마감" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일자"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "수납" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일자"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "병실"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "snbAuto"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "일수"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "체크"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "케어" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "체크"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "수납일자"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "진료비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "간병비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "기저귀" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "기타금액" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = "진료비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "미납금액"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 30).Value = "간병비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "미납금액"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 31).Value = "기저귀" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "미납금액"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 32).Value = "기타" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "미납금액"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 33).Value = "종별"
        Me.sprInitial_Sheet1.ColumnHeader.Cells.Get(0, 34).Value = "해당월"
        Me.sprInitial_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInitial_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprInitial_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprInitial_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInitial_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprInitial_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.sprInitial_Sheet1.Columns.Get(0).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(0).Tag = "차트번호"
        Me.sprInitial_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(0).Width = 65.0!
        Me.sprInitial_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInitial_Sheet1.Columns.Get(1).Label = "수진자명"
        Me.sprInitial_Sheet1.Columns.Get(1).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(1).Tag = "수진자명"
        Me.sprInitial_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(1).Width = 65.0!
        Me.sprInitial_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(2).Label = "성"
        Me.sprInitial_Sheet1.Columns.Get(2).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(2).Tag = "성"
        Me.sprInitial_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(2).Width = 25.0!
        Me.sprInitial_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(3).Label = "나이"
        Me.sprInitial_Sheet1.Columns.Get(3).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(3).Tag = "나이"
        Me.sprInitial_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(3).Width = 35.0!
        Me.sprInitial_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(4).Label = "입원일자"
        Me.sprInitial_Sheet1.Columns.Get(4).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(4).Tag = "입원일자"
        Me.sprInitial_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(5).Label = "등록일자"
        Me.sprInitial_Sheet1.Columns.Get(5).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(5).Tag = "등록일자"
        Me.sprInitial_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(5).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        CurrencyCellType11.MaximumValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        CurrencyCellType11.Separator = ","
        CurrencyCellType11.ShowCurrencySymbol = False
        CurrencyCellType11.ShowSeparator = True
        Me.sprInitial_Sheet1.Columns.Get(6).CellType = CurrencyCellType11
        Me.sprInitial_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(6).Label = "진료비"
        Me.sprInitial_Sheet1.Columns.Get(6).Locked = False
        Me.sprInitial_Sheet1.Columns.Get(6).Tag = "진료비"
        Me.sprInitial_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(6).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        CurrencyCellType12.MaximumValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        CurrencyCellType12.Separator = ","
        CurrencyCellType12.ShowCurrencySymbol = False
        CurrencyCellType12.ShowSeparator = True
        Me.sprInitial_Sheet1.Columns.Get(7).CellType = CurrencyCellType12
        Me.sprInitial_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(7).Label = "간병비"
        Me.sprInitial_Sheet1.Columns.Get(7).Locked = False
        Me.sprInitial_Sheet1.Columns.Get(7).Tag = "간병비"
        Me.sprInitial_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(7).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        CurrencyCellType13.MaximumValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        CurrencyCellType13.Separator = ","
        CurrencyCellType13.ShowCurrencySymbol = False
        CurrencyCellType13.ShowSeparator = True
        Me.sprInitial_Sheet1.Columns.Get(8).CellType = CurrencyCellType13
        Me.sprInitial_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(8).Label = "기저귀"
        Me.sprInitial_Sheet1.Columns.Get(8).Locked = False
        Me.sprInitial_Sheet1.Columns.Get(8).Tag = "기저귀"
        Me.sprInitial_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(8).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        CurrencyCellType14.DecimalPlaces = 0
        CurrencyCellType14.MaximumValue = New Decimal(New Integer() {1410065408, 2, 0, 0})
        CurrencyCellType14.MinimumValue = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        CurrencyCellType14.Separator = ","
        CurrencyCellType14.ShowCurrencySymbol = False
        CurrencyCellType14.ShowSeparator = True
        Me.sprInitial_Sheet1.Columns.Get(9).CellType = CurrencyCellType14
        Me.sprInitial_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(9).Label = "기타금액"
        Me.sprInitial_Sheet1.Columns.Get(9).Locked = False
        Me.sprInitial_Sheet1.Columns.Get(9).Tag = "기타금액"
        Me.sprInitial_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(9).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DateTimeCellType11.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType11.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType11.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType11.MinimumDate = New Date(2001, 1, 1, 0, 0, 0, 0)
        DateTimeCellType11.TimeDefault = New Date(2023, 7, 31, 11, 59, 12, 0)
        Me.sprInitial_Sheet1.Columns.Get(10).CellType = DateTimeCellType11
        Me.sprInitial_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(10).Label = "시작일자"
        Me.sprInitial_Sheet1.Columns.Get(10).Locked = False
        Me.sprInitial_Sheet1.Columns.Get(10).Tag = "시작일자"
        Me.sprInitial_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(10).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DateTimeCellType12.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType12.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType12.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType12.MinimumDate = New Date(2001, 1, 1, 0, 0, 0, 0)
        DateTimeCellType12.TimeDefault = New Date(2023, 7, 31, 11, 59, 12, 0)
        Me.sprInitial_Sheet1.Columns.Get(11).CellType = DateTimeCellType12
        Me.sprInitial_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(11).Label = "종료일자"
        Me.sprInitial_Sheet1.Columns.Get(11).Locked = False
        Me.sprInitial_Sheet1.Columns.Get(11).Tag = "종료일자"
        Me.sprInitial_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(11).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(12).Label = "itAuto"
        Me.sprInitial_Sheet1.Columns.Get(12).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(12).Tag = "itAuto"
        Me.sprInitial_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(12).Width = 41.0!
        Me.sprInitial_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(13).Label = "사업"
        Me.sprInitial_Sheet1.Columns.Get(13).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(13).Tag = "사업"
        Me.sprInitial_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(13).Width = 35.0!
        Me.sprInitial_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(14).Label = "외/입"
        Me.sprInitial_Sheet1.Columns.Get(14).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(14).Tag = "외/입"
        Me.sprInitial_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(14).Width = 40.0!
        Me.sprInitial_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(15).Label = "유형"
        Me.sprInitial_Sheet1.Columns.Get(15).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(15).Tag = "유형"
        Me.sprInitial_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(15).Width = 40.0!
        Me.sprInitial_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(16).Label = "진찰"
        Me.sprInitial_Sheet1.Columns.Get(16).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(16).Tag = "진찰"
        Me.sprInitial_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(16).Width = 40.0!
        Me.sprInitial_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(17).Label = "마감" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일자"
        Me.sprInitial_Sheet1.Columns.Get(17).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(17).Tag = "마감일자"
        Me.sprInitial_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(17).Width = 40.0!
        Me.sprInitial_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(18).Label = "수납" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일자"
        Me.sprInitial_Sheet1.Columns.Get(18).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(18).Tag = "수납일자"
        Me.sprInitial_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(18).Width = 40.0!
        Me.sprInitial_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(19).Label = "병실"
        Me.sprInitial_Sheet1.Columns.Get(19).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(19).Tag = "병실"
        Me.sprInitial_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(19).Width = 85.0!
        Me.sprInitial_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(20).Label = "snbAuto"
        Me.sprInitial_Sheet1.Columns.Get(20).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(20).Tag = "snbAuto"
        Me.sprInitial_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(20).Width = 55.0!
        Me.sprInitial_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(21).Label = "일수"
        Me.sprInitial_Sheet1.Columns.Get(21).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(21).Tag = "일수"
        Me.sprInitial_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(21).Width = 35.0!
        Me.sprInitial_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(22).Label = "체크"
        Me.sprInitial_Sheet1.Columns.Get(22).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(22).Tag = "체크"
        Me.sprInitial_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(22).Width = 35.0!
        Me.sprInitial_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(23).Label = "케어" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "체크"
        Me.sprInitial_Sheet1.Columns.Get(23).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(23).Tag = "케어체크"
        Me.sprInitial_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(23).Width = 35.0!
        Me.sprInitial_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(24).Label = "수납일자"
        Me.sprInitial_Sheet1.Columns.Get(24).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(24).Tag = "수납일자(등록)"
        Me.sprInitial_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(24).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(25).Label = "진료비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprInitial_Sheet1.Columns.Get(25).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(25).Tag = "진료비(등록)"
        Me.sprInitial_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(25).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(26).Label = "간병비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprInitial_Sheet1.Columns.Get(26).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(26).Tag = "간병비(등록)"
        Me.sprInitial_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(26).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(27).Label = "기저귀" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprInitial_Sheet1.Columns.Get(27).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(27).Tag = "기저귀(등록)"
        Me.sprInitial_Sheet1.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(27).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(28).Label = "기타금액" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprInitial_Sheet1.Columns.Get(28).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(28).Tag = "기타금액(등록)"
        Me.sprInitial_Sheet1.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(28).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(29).Label = "진료비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "미납금액"
        Me.sprInitial_Sheet1.Columns.Get(29).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(29).Tag = "진료비미납금액"
        Me.sprInitial_Sheet1.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(29).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(30).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(30).Label = "간병비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "미납금액"
        Me.sprInitial_Sheet1.Columns.Get(30).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(30).Tag = "간병비미납금액"
        Me.sprInitial_Sheet1.Columns.Get(30).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(30).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(31).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(31).Label = "기저귀" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "미납금액"
        Me.sprInitial_Sheet1.Columns.Get(31).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(31).Tag = "기저귀미납금액"
        Me.sprInitial_Sheet1.Columns.Get(31).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(31).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(32).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInitial_Sheet1.Columns.Get(32).Label = "기타" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "미납금액"
        Me.sprInitial_Sheet1.Columns.Get(32).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(32).Tag = "기타미납금액"
        Me.sprInitial_Sheet1.Columns.Get(32).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(32).Width = 70.0!
        Me.sprInitial_Sheet1.Columns.Get(33).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(33).Label = "종별"
        Me.sprInitial_Sheet1.Columns.Get(33).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(33).Tag = "종별"
        Me.sprInitial_Sheet1.Columns.Get(33).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(33).Width = 40.0!
        Me.sprInitial_Sheet1.Columns.Get(34).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInitial_Sheet1.Columns.Get(34).Label = "해당월"
        Me.sprInitial_Sheet1.Columns.Get(34).Locked = True
        Me.sprInitial_Sheet1.Columns.Get(34).Tag = "해당월"
        Me.sprInitial_Sheet1.Columns.Get(34).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInitial_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.DefaultStyle.Locked = False
        Me.sprInitial_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprInitial_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInitial_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprInitial_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprInitial_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInitial_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInitial_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprInitial_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprInitial_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInitial_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprInitial_Sheet1.Protect = True
        Me.sprInitial_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprInitial_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInitial_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprInitial_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprInitial_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInitial_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInitial_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInitial_Sheet1.SheetCornerStyle.Locked = False
        Me.sprInitial_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprInitial_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInitial_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.환자추가})
        Me.ctms.Name = "ctms"
        Me.ctms.Size = New System.Drawing.Size(123, 26)
        '
        '환자추가
        '
        Me.환자추가.Name = "환자추가"
        Me.환자추가.Size = New System.Drawing.Size(122, 22)
        Me.환자추가.Text = "환자추가"
        '
        'frmPaymentBatchInitial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1084, 761)
        Me.Controls.Add(Me.sprInitial)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.sprList)
        Me.Controls.Add(Me.bar)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchInitial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "초기 미납금액 등록"
        Me.PanelEx2.ResumeLayout(False)
        Me.pnl.ResumeLayout(False)
        Me.pnl.PerformLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInitial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInitial_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctms.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnl As System.Windows.Forms.Panel
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents sprInitial As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInitial_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctms As ContextMenuStrip
    Friend WithEvents 환자추가 As ToolStripMenuItem
End Class

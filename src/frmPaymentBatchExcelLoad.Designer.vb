<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentBatchExcelLoad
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
        Dim FlatFocusIndicatorRenderer3 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatFocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchExcelLoad))
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.iiRowH = New DevComponents.Editors.IntegerInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.optIndex1 = New System.Windows.Forms.RadioButton()
        Me.optIndex0 = New System.Windows.Forms.RadioButton()
        Me.dtpYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btnLoad = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.sprField = New FarPoint.Win.Spread.FpSpread()
        Me.sprField_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprExcel = New FarPoint.Win.Spread.FpSpread()
        Me.sprExcel_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTop.SuspendLayout()
        CType(Me.iiRowH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprField_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pnlTop.Controls.Add(Me.iiRowH)
        Me.pnlTop.Controls.Add(Me.LabelX2)
        Me.pnlTop.Controls.Add(Me.optIndex1)
        Me.pnlTop.Controls.Add(Me.optIndex0)
        Me.pnlTop.Controls.Add(Me.dtpYmd)
        Me.pnlTop.Controls.Add(Me.LabelX1)
        Me.pnlTop.Controls.Add(Me.btnLoad)
        Me.pnlTop.Controls.Add(Me.btnSave)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1084, 37)
        '
        '
        '
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.Style.MarginLeft = 10
        Me.pnlTop.TabIndex = 19
        Me.pnlTop.Text = "엑셀파일 일괄입력"
        '
        'iiRowH
        '
        Me.iiRowH.AllowEmptyState = False
        Me.iiRowH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.iiRowH.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiRowH.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.iiRowH.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiRowH.Location = New System.Drawing.Point(774, 8)
        Me.iiRowH.MaxValue = 9
        Me.iiRowH.MinValue = 0
        Me.iiRowH.Name = "iiRowH"
        Me.iiRowH.ShowUpDown = True
        Me.iiRowH.Size = New System.Drawing.Size(36, 21)
        Me.iiRowH.TabIndex = 25
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Blue
        Me.LabelX2.Location = New System.Drawing.Point(696, 8)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(78, 21)
        Me.LabelX2.TabIndex = 24
        Me.LabelX2.Text = "행 머리글 수"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'optIndex1
        '
        Me.optIndex1.AutoSize = True
        Me.optIndex1.Location = New System.Drawing.Point(553, 10)
        Me.optIndex1.Name = "optIndex1"
        Me.optIndex1.Size = New System.Drawing.Size(119, 16)
        Me.optIndex1.TabIndex = 23
        Me.optIndex1.Text = "환자별초기미납금"
        Me.optIndex1.UseVisualStyleBackColor = True
        '
        'optIndex0
        '
        Me.optIndex0.AutoSize = True
        Me.optIndex0.Checked = True
        Me.optIndex0.Location = New System.Drawing.Point(469, 10)
        Me.optIndex0.Name = "optIndex0"
        Me.optIndex0.Size = New System.Drawing.Size(83, 16)
        Me.optIndex0.TabIndex = 22
        Me.optIndex0.TabStop = True
        Me.optIndex0.Text = "환자별정보"
        Me.optIndex0.UseVisualStyleBackColor = True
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
        Me.dtpYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Far
        Me.dtpYmd.IsPopupCalendarOpen = False
        Me.dtpYmd.Location = New System.Drawing.Point(349, 8)
        '
        '
        '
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
        Me.dtpYmd.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(114, 21)
        Me.dtpYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpYmd.TabIndex = 21
        Me.dtpYmd.Value = New Date(2018, 7, 31, 16, 50, 2, 181)
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(295, 8)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(57, 21)
        Me.LabelX1.TabIndex = 20
        Me.LabelX1.Text = "등록일자"
        '
        'btnLoad
        '
        Me.btnLoad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoad.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnLoad.Location = New System.Drawing.Point(830, 4)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(95, 29)
        Me.btnLoad.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnLoad.Symbol = ChrW(&HF115)
        Me.btnLoad.SymbolSize = 15.0!
        Me.btnLoad.TabIndex = 19
        Me.btnLoad.Text = "불러오기"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnSave.Location = New System.Drawing.Point(928, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 29)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.SymbolSize = 15.0!
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btnExit.Location = New System.Drawing.Point(1006, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 10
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
        Me.bar.TabIndex = 27
        Me.bar.TextVisible = True
        Me.bar.Visible = False
        '
        'sprField
        '
        Me.sprField.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprField.Dock = System.Windows.Forms.DockStyle.Right
        Me.sprField.FocusRenderer = FlatFocusIndicatorRenderer3
        '
        '
        '
        Me.sprField.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprField.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprField.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprField.HorizontalScrollBar.TabIndex = 21
        Me.sprField.Location = New System.Drawing.Point(837, 37)
        Me.sprField.Name = "sprField"
        Me.sprField.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprField_Sheet1})
        Me.sprField.Size = New System.Drawing.Size(247, 701)
        Me.sprField.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprField.TabIndex = 28
        '
        '
        '
        Me.sprField.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprField.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprField.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprField.VerticalScrollBar.TabIndex = 22
        '
        'sprField_Sheet1
        '
        Me.sprField_Sheet1.Reset()
        Me.sprField_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprField_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprField_Sheet1.ColumnCount = 2
        Me.sprField_Sheet1.RowCount = 1
        Me.sprField_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprField_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprField_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprField_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprField_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprField_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprField_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprField_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprField_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.sprField_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "열"
        Me.sprField_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprField_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprField_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprField_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprField_Sheet1.Columns.Get(0).Label = "항목"
        Me.sprField_Sheet1.Columns.Get(0).Tag = "항목"
        Me.sprField_Sheet1.Columns.Get(0).Width = 150.0!
        Me.sprField_Sheet1.Columns.Get(1).Label = "열"
        Me.sprField_Sheet1.Columns.Get(1).Tag = "열"
        Me.sprField_Sheet1.Columns.Get(1).Width = 41.0!
        Me.sprField_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprField_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprField_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprField_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprField_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprField_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprField_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprField_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        CType(Me.sprField_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprField_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprField_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprField_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprField_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprField_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprField_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprField_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprField_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprField_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprExcel
        '
        Me.sprExcel.AccessibleDescription = ""
        Me.sprExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprExcel.FocusRenderer = FlatFocusIndicatorRenderer1
        '
        '
        '
        Me.sprExcel.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprExcel.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprExcel.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprExcel.HorizontalScrollBar.TabIndex = 18
        Me.sprExcel.Location = New System.Drawing.Point(0, 37)
        Me.sprExcel.Name = "sprExcel"
        Me.sprExcel.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprExcel_Sheet1})
        Me.sprExcel.Size = New System.Drawing.Size(837, 701)
        Me.sprExcel.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprExcel.TabIndex = 29
        Me.sprExcel.TabStripInsertTab = False
        Me.sprExcel.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        '
        '
        '
        Me.sprExcel.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprExcel.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprExcel.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        Me.sprExcel.VerticalScrollBar.TabIndex = 19
        '
        'sprExcel_Sheet1
        '
        Me.sprExcel_Sheet1.Reset()
        Me.sprExcel_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprExcel_Sheet1.RowCount = 1
        Me.sprExcel_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprExcel_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprExcel_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprExcel_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprExcel_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprExcel_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprExcel_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprExcel_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprExcel_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprExcel_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprExcel_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprExcel_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprExcel_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprExcel_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprExcel_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprExcel_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprExcel_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprExcel_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprExcel_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprExcel_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        CType(Me.sprExcel_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprExcel_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprExcel_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprExcel_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprExcel_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprExcel_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprExcel_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprExcel_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprExcel_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprExcel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmPaymentBatchExcelLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1084, 761)
        Me.Controls.Add(Me.sprExcel)
        Me.Controls.Add(Me.sprField)
        Me.Controls.Add(Me.bar)
        Me.Controls.Add(Me.pnlTop)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchExcelLoad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "엑셀일괄입력"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.iiRowH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprField_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprExcel_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents optIndex1 As System.Windows.Forms.RadioButton
    Friend WithEvents optIndex0 As System.Windows.Forms.RadioButton
    Friend WithEvents dtpYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnLoad As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents sprField As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprField_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprExcel As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExcel_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents iiRowH As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
End Class

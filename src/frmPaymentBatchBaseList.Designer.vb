<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentBatchBaseList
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
        Dim FlatFocusIndicatorRenderer2 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchBaseList))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnExcel = New DevComponents.DotNetBar.ButtonX()
        Me.pnlYmd = New System.Windows.Forms.Panel()
        Me.dtpEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx2.SuspendLayout()
        Me.pnlYmd.SuspendLayout()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.btnCancel)
        Me.PanelEx2.Controls.Add(Me.btnExcel)
        Me.PanelEx2.Controls.Add(Me.pnlYmd)
        Me.PanelEx2.Controls.Add(Me.btnSearch)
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
        Me.PanelEx2.Text = "환자별 기본정보 리스트"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(850, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 29)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF00D)
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "취소"
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExcel.Enabled = False
        Me.btnExcel.Location = New System.Drawing.Point(928, 4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(75, 29)
        Me.btnExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExcel.Symbol = ChrW(&HF1C3)
        Me.btnExcel.SymbolSize = 15.0!
        Me.btnExcel.TabIndex = 0
        Me.btnExcel.Text = "엑셀"
        '
        'pnlYmd
        '
        Me.pnlYmd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlYmd.Controls.Add(Me.dtpEymd)
        Me.pnlYmd.Controls.Add(Me.dtpSymd)
        Me.pnlYmd.Controls.Add(Me.LabelX1)
        Me.pnlYmd.Location = New System.Drawing.Point(447, 5)
        Me.pnlYmd.Name = "pnlYmd"
        Me.pnlYmd.Size = New System.Drawing.Size(319, 28)
        Me.pnlYmd.TabIndex = 1
        '
        'dtpEymd
        '
        Me.dtpEymd.AllowEmptyState = False
        '
        '
        '
        Me.dtpEymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEymd.ButtonDropDown.Visible = True
        Me.dtpEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.dtpEymd.IsPopupCalendarOpen = False
        Me.dtpEymd.Location = New System.Drawing.Point(196, 3)
        '
        '
        '
        Me.dtpEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(119, 21)
        Me.dtpEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpEymd.TabIndex = 2
        Me.dtpEymd.Value = New Date(2018, 7, 31, 16, 50, 7, 249)
        '
        'dtpSymd
        '
        Me.dtpSymd.AllowEmptyState = False
        '
        '
        '
        Me.dtpSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSymd.ButtonDropDown.Visible = True
        Me.dtpSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.dtpSymd.IsPopupCalendarOpen = False
        Me.dtpSymd.Location = New System.Drawing.Point(71, 3)
        '
        '
        '
        Me.dtpSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(119, 21)
        Me.dtpSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpSymd.TabIndex = 1
        Me.dtpSymd.Value = New Date(2018, 7, 31, 16, 50, 7, 249)
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(3, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(62, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "검색기간"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSearch.Location = New System.Drawing.Point(772, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 29)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSearch.Symbol = ChrW(&HF01D)
        Me.btnSearch.SymbolSize = 15.0!
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "조회"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(1006, 4)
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
        Me.sprList.AccessibleDescription = "sprList, Sheet1, Row 0, Column 0, "
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.FocusRenderer = FlatFocusIndicatorRenderer2
        Me.sprList.Font = New System.Drawing.Font("돋움", 8.75!)
        '
        '
        '
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprList.HorizontalScrollBar.TabIndex = 52
        Me.sprList.Location = New System.Drawing.Point(0, 37)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(1084, 701)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList.TabIndex = 0
        '
        '
        '
        Me.sprList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprList.VerticalScrollBar.TabIndex = 53
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 32
        Me.sprList_Sheet1.ColumnHeader.RowCount = 3
        Me.sprList_Sheet1.RowCount = 1
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수진자명"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "나이"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "입원일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "유형"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "종별"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "병실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "적용일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "종료일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "수납" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "종류"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 11).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "마감구분"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 12).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "마감" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 13).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "수납" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 14).ColumnSpan = 4
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "약정금액(월)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 18).ColumnSpan = 4
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "약정금액(일당)"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 22).ColumnSpan = 5
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "할인율"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 27).ColumnSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "주보호자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 29).ColumnSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 29).Value = "부보호자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 31).RowSpan = 3
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 31).Value = "참고사항"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 14).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "진료비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 15).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "간병비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 16).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "기저귀"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 17).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 17).Value = "기타"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 18).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 18).Value = "진료비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 19).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 19).Value = "간병비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 20).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 20).Value = "기저귀"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 21).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 21).Value = "기타"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 22).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 22).Value = "급여"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 23).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 23).Value = "비급여"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 24).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 24).Value = "간병비"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 25).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 25).Value = "기저귀"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 26).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 26).Value = "기타"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 27).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 27).Value = "이름"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 28).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 28).Value = "연락처"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 29).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 29).Value = "이름"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 30).RowSpan = 2
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 30).Value = "연락처"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Locked = True
        Me.sprList_Sheet1.Columns.Get(0).Tag = "차트번호"
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).Tag = "수진자명"
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).Tag = "성"
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(2).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).Tag = "나이"
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(3).Width = 32.0!
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).Tag = "입원일자"
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).Tag = "유형"
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(5).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).Tag = "종별"
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(6).Width = 55.0!
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Locked = True
        Me.sprList_Sheet1.Columns.Get(7).Tag = "병실"
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(7).Width = 80.0!
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Locked = True
        Me.sprList_Sheet1.Columns.Get(8).Tag = "적용일자"
        Me.sprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(8).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Locked = True
        Me.sprList_Sheet1.Columns.Get(9).Tag = "종료일자"
        Me.sprList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(9).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(10).Locked = True
        Me.sprList_Sheet1.Columns.Get(10).Tag = "수납종류"
        Me.sprList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(10).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(11).Locked = True
        Me.sprList_Sheet1.Columns.Get(11).Tag = "마감구분"
        Me.sprList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(11).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(12).Locked = True
        Me.sprList_Sheet1.Columns.Get(12).Tag = "마감일자"
        Me.sprList_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(12).Width = 32.0!
        Me.sprList_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(13).Locked = True
        Me.sprList_Sheet1.Columns.Get(13).Tag = "수납일자"
        Me.sprList_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(13).Width = 32.0!
        Me.sprList_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(14).Locked = True
        Me.sprList_Sheet1.Columns.Get(14).Tag = "진료비(월)"
        Me.sprList_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(15).Locked = True
        Me.sprList_Sheet1.Columns.Get(15).Tag = "간병비(월)"
        Me.sprList_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(16).BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(16).Locked = True
        Me.sprList_Sheet1.Columns.Get(16).Tag = "기저귀(월)"
        Me.sprList_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(17).BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(17).Locked = True
        Me.sprList_Sheet1.Columns.Get(17).Tag = "기타(월)"
        Me.sprList_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(18).Locked = True
        Me.sprList_Sheet1.Columns.Get(18).Tag = "진료비(일당)"
        Me.sprList_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(19).BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(19).Locked = True
        Me.sprList_Sheet1.Columns.Get(19).Tag = "간병비(일당)"
        Me.sprList_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(20).Locked = True
        Me.sprList_Sheet1.Columns.Get(20).Tag = "기저귀(일당)"
        Me.sprList_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(21).BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(21).Locked = True
        Me.sprList_Sheet1.Columns.Get(21).Tag = "기타(일당)"
        Me.sprList_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(22).Locked = True
        Me.sprList_Sheet1.Columns.Get(22).Tag = "급여(할인율)"
        Me.sprList_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(23).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(23).Locked = True
        Me.sprList_Sheet1.Columns.Get(23).Tag = "비급여(할인율)"
        Me.sprList_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(24).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(24).Locked = True
        Me.sprList_Sheet1.Columns.Get(24).Tag = "간병비(할인율)"
        Me.sprList_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(25).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(25).Locked = True
        Me.sprList_Sheet1.Columns.Get(25).Tag = "기저귀(할인율)"
        Me.sprList_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(26).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.sprList_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(26).Locked = True
        Me.sprList_Sheet1.Columns.Get(26).Tag = "기타(할인율)"
        Me.sprList_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(27).Locked = True
        Me.sprList_Sheet1.Columns.Get(27).Tag = "이름(주보호자)"
        Me.sprList_Sheet1.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(28).Locked = True
        Me.sprList_Sheet1.Columns.Get(28).Tag = "연락처(주보호자)"
        Me.sprList_Sheet1.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(28).Width = 85.0!
        Me.sprList_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(29).Locked = True
        Me.sprList_Sheet1.Columns.Get(29).Tag = "이름(부보호자)"
        Me.sprList_Sheet1.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(30).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(30).Locked = True
        Me.sprList_Sheet1.Columns.Get(30).Tag = "연락처(부보호자)"
        Me.sprList_Sheet1.Columns.Get(30).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(30).Width = 85.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprList_Sheet1.Columns.Get(31).CellType = TextCellType1
        Me.sprList_Sheet1.Columns.Get(31).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(31).Locked = True
        Me.sprList_Sheet1.Columns.Get(31).Tag = "참고사항"
        Me.sprList_Sheet1.Columns.Get(31).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(31).Width = 400.0!
        Me.sprList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmPaymentBatchBaseList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 761)
        Me.Controls.Add(Me.sprList)
        Me.Controls.Add(Me.bar)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchBaseList"
        Me.Text = "환자별기본정보리스트"
        Me.PanelEx2.ResumeLayout(False)
        Me.pnlYmd.ResumeLayout(False)
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlYmd As System.Windows.Forms.Panel
    Friend WithEvents dtpSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtpEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
End Class

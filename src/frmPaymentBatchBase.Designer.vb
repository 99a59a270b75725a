Partial Class frmPaymentBatchBase
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer13 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer14 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer15 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer16 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchBase))
        Dim FlatScrollBarRenderer17 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer18 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer19 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer20 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtpDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.sprBohoja = New FarPoint.Win.Spread.FpSpread()
        Me.sprBohoja_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkDay = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.grpCare2 = New System.Windows.Forms.GroupBox()
        Me.txtDcEtc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtEtcDayKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.txtEtcKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.grpCare1 = New System.Windows.Forms.GroupBox()
        Me.txtDcDaiper = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDaiperDayKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.txtDaiperKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.grpCare0 = New System.Windows.Forms.GroupBox()
        Me.txtDcCare = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCareDayKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.txtCareKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.grpKind = New System.Windows.Forms.GroupBox()
        Me.chkAddBigup = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkNotCalculate = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtEngageKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtEngageDayKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtChamgo = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txtLastYmd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbSnDay = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbCalDay = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbCalMethod = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.grpDC = New System.Windows.Forms.GroupBox()
        Me.txtDc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDcBigup = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.cmbKind = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.DateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.tabBase = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprInfo = New FarPoint.Win.Spread.FpSpread()
        Me.sprInfo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtSex = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtBsCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtIbYmd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprChart = New FarPoint.Win.Spread.FpSpread()
        Me.sprChart_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.이전입원수납 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dtpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.sprBohoja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBohoja_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCare2.SuspendLayout()
        Me.grpCare1.SuspendLayout()
        Me.grpCare0.SuspendLayout()
        Me.grpKind.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpDC.SuspendLayout()
        CType(Me.DateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBase.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.sprInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInfo_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sprChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChart_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.btnPrint)
        Me.PanelEx2.Controls.Add(Me.btnDelete)
        Me.PanelEx2.Controls.Add(Me.btnSave)
        Me.PanelEx2.Controls.Add(Me.btnCancel)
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
        Me.PanelEx2.Text = "환자별기본정보"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnPrint.Location = New System.Drawing.Point(928, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 29)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPrint.Symbol = "58709"
        Me.btnPrint.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnPrint.SymbolSize = 15.0!
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "출력"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnDelete.Location = New System.Drawing.Point(772, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 29)
        Me.btnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDelete.Symbol = Global.Microsoft.VisualBasic.ChrW(61460)
        Me.btnDelete.SymbolSize = 15.0!
        Me.btnDelete.TabIndex = 0
        Me.btnDelete.Text = "삭제"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSave.Location = New System.Drawing.Point(694, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 29)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = Global.Microsoft.VisualBasic.ChrW(61639)
        Me.btnSave.SymbolSize = 15.0!
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "저장"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(850, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 29)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = Global.Microsoft.VisualBasic.ChrW(61470)
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "취소"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnExit.Location = New System.Drawing.Point(1006, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = Global.Microsoft.VisualBasic.ChrW(61457)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "종료"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sprList)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(436, 674)
        Me.Panel1.TabIndex = 1
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = ""
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer13
        Me.sprList.Location = New System.Drawing.Point(0, 31)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(436, 643)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList.TabIndex = 0
        Me.sprList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.VerticalScrollBar.Renderer = FlatScrollBarRenderer14
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 7
        Me.sprList_Sheet1.RowCount = 1
        Me.sprList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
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
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수진자명"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "나이"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "입원일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "병실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Auto"
        Me.sprList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.sprList_Sheet1.Columns.Get(0).Locked = True
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(1).Label = "수진자명"
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 80.0!
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Label = "성"
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Label = "나이"
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 35.0!
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Label = "입원일자"
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Label = "병실"
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Label = "Auto"
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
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
        Me.sprList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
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
        Me.sprList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dtpDate)
        Me.Panel2.Controls.Add(Me.LabelX1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(436, 31)
        Me.Panel2.TabIndex = 0
        '
        'dtpDate
        '
        Me.dtpDate.AllowEmptyState = False
        '
        '
        '
        Me.dtpDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dtpDate.ButtonDropDown.Visible = True
        Me.dtpDate.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        '
        '
        '
        Me.dtpDate.IsPopupCalendarOpen = False
        Me.dtpDate.Location = New System.Drawing.Point(84, 5)
        '
        '
        '
        Me.dtpDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpDate.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDate.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDate.MonthCalendar.TodayButtonVisible = True
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(145, 21)
        Me.dtpDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpDate.TabIndex = 1
        Me.dtpDate.Value = New Date(2018, 7, 12, 20, 23, 52, 756)
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(3, 5)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 21)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "기준일자"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(436, 37)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 674)
        Me.Splitter1.TabIndex = 9
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.sprBohoja)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.chkDay)
        Me.Panel3.Controls.Add(Me.grpCare2)
        Me.Panel3.Controls.Add(Me.grpCare1)
        Me.Panel3.Controls.Add(Me.grpCare0)
        Me.Panel3.Controls.Add(Me.grpKind)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Controls.Add(Me.txtLastYmd)
        Me.Panel3.Controls.Add(Me.cmbSnDay)
        Me.Panel3.Controls.Add(Me.cmbCalDay)
        Me.Panel3.Controls.Add(Me.cmbCalMethod)
        Me.Panel3.Controls.Add(Me.grpDC)
        Me.Panel3.Controls.Add(Me.LabelX6)
        Me.Panel3.Controls.Add(Me.LabelX5)
        Me.Panel3.Controls.Add(Me.LabelX4)
        Me.Panel3.Controls.Add(Me.cmbKind)
        Me.Panel3.Controls.Add(Me.LabelX3)
        Me.Panel3.Controls.Add(Me.DateInput)
        Me.Panel3.Controls.Add(Me.LabelX2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(439, 37)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(645, 353)
        Me.Panel3.TabIndex = 2
        '
        'sprBohoja
        '
        Me.sprBohoja.AccessibleDescription = "sprBohoja, Sheet1, Row 0, Column 0, "
        Me.sprBohoja.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprBohoja.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBohoja.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBohoja.HorizontalScrollBar.Renderer = FlatScrollBarRenderer15
        Me.sprBohoja.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBohoja.Location = New System.Drawing.Point(6, 187)
        Me.sprBohoja.Name = "sprBohoja"
        Me.sprBohoja.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBohoja_Sheet1})
        Me.sprBohoja.Size = New System.Drawing.Size(282, 83)
        Me.sprBohoja.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprBohoja.TabIndex = 399
        Me.sprBohoja.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBohoja.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBohoja.VerticalScrollBar.Renderer = FlatScrollBarRenderer16
        '
        'sprBohoja_Sheet1
        '
        Me.sprBohoja_Sheet1.Reset()
        Me.sprBohoja_Sheet1.SheetName = "Sheet1"
        Me.sprBohoja_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBohoja_Sheet1.ColumnCount = 3
        Me.sprBohoja_Sheet1.RowCount = 10
        Me.sprBohoja_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprBohoja_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBohoja_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprBohoja_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprBohoja_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBohoja_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBohoja_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprBohoja_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprBohoja_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBohoja_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "이름"
        Me.sprBohoja_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "전화번호"
        Me.sprBohoja_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "관계"
        Me.sprBohoja_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBohoja_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprBohoja_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprBohoja_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBohoja_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprBohoja_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBohoja_Sheet1.Columns.Get(0).Label = "이름"
        Me.sprBohoja_Sheet1.Columns.Get(0).Tag = "이름"
        Me.sprBohoja_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBohoja_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprBohoja_Sheet1.Columns.Get(1).CellType = TextCellType5
        Me.sprBohoja_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBohoja_Sheet1.Columns.Get(1).Label = "전화번호"
        Me.sprBohoja_Sheet1.Columns.Get(1).Tag = "전화번호"
        Me.sprBohoja_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBohoja_Sheet1.Columns.Get(1).Width = 90.0!
        Me.sprBohoja_Sheet1.Columns.Get(2).CellType = TextCellType6
        Me.sprBohoja_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBohoja_Sheet1.Columns.Get(2).Label = "관계"
        Me.sprBohoja_Sheet1.Columns.Get(2).Tag = "관계"
        Me.sprBohoja_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBohoja_Sheet1.Columns.Get(2).Width = 55.0!
        Me.sprBohoja_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.DefaultStyle.Locked = False
        Me.sprBohoja_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprBohoja_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBohoja_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprBohoja_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprBohoja_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBohoja_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBohoja_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprBohoja_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprBohoja_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBohoja_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBohoja_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBohoja_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprBohoja_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprBohoja_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBohoja_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBohoja_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBohoja_Sheet1.SheetCornerStyle.Locked = False
        Me.sprBohoja_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprBohoja_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBohoja_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBohoja_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 400
        Me.Label1.Text = "보호자"
        '
        'chkDay
        '
        Me.chkDay.AutoSize = True
        '
        '
        '
        Me.chkDay.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkDay.Location = New System.Drawing.Point(488, 96)
        Me.chkDay.Name = "chkDay"
        Me.chkDay.Size = New System.Drawing.Size(148, 18)
        Me.chkDay.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkDay.TabIndex = 11
        Me.chkDay.Text = "일약정금액 단위 계산"
        Me.chkDay.TextColor = System.Drawing.Color.Green
        '
        'grpCare2
        '
        Me.grpCare2.Controls.Add(Me.txtDcEtc)
        Me.grpCare2.Controls.Add(Me.txtEtcDayKumak)
        Me.grpCare2.Controls.Add(Me.LabelX21)
        Me.grpCare2.Controls.Add(Me.txtEtcKumak)
        Me.grpCare2.Controls.Add(Me.LabelX22)
        Me.grpCare2.Controls.Add(Me.LabelX23)
        Me.grpCare2.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.grpCare2.Location = New System.Drawing.Point(296, 221)
        Me.grpCare2.Name = "grpCare2"
        Me.grpCare2.Size = New System.Drawing.Size(337, 48)
        Me.grpCare2.TabIndex = 14
        Me.grpCare2.TabStop = False
        Me.grpCare2.Text = "기타 약정금액"
        '
        'txtDcEtc
        '
        '
        '
        '
        Me.txtDcEtc.Border.Class = "TextBoxBorder"
        Me.txtDcEtc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDcEtc.Location = New System.Drawing.Point(297, 20)
        Me.txtDcEtc.Name = "txtDcEtc"
        Me.txtDcEtc.PreventEnterBeep = True
        Me.txtDcEtc.Size = New System.Drawing.Size(30, 21)
        Me.txtDcEtc.TabIndex = 3
        Me.txtDcEtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEtcDayKumak
        '
        '
        '
        '
        Me.txtEtcDayKumak.Border.Class = "TextBoxBorder"
        Me.txtEtcDayKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEtcDayKumak.Location = New System.Drawing.Point(192, 20)
        Me.txtEtcDayKumak.Name = "txtEtcDayKumak"
        Me.txtEtcDayKumak.PreventEnterBeep = True
        Me.txtEtcDayKumak.Size = New System.Drawing.Size(60, 21)
        Me.txtEtcDayKumak.TabIndex = 2
        Me.txtEtcDayKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX21
        '
        '
        '
        '
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelX21.Location = New System.Drawing.Point(249, 20)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(47, 21)
        Me.LabelX21.TabIndex = 0
        Me.LabelX21.Text = "할인율"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtEtcKumak
        '
        '
        '
        '
        Me.txtEtcKumak.Border.Class = "TextBoxBorder"
        Me.txtEtcKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEtcKumak.Location = New System.Drawing.Point(69, 21)
        Me.txtEtcKumak.Name = "txtEtcKumak"
        Me.txtEtcKumak.PreventEnterBeep = True
        Me.txtEtcKumak.Size = New System.Drawing.Size(79, 21)
        Me.txtEtcKumak.TabIndex = 1
        Me.txtEtcKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEtcKumak.WatermarkEnabled = False
        '
        'LabelX22
        '
        '
        '
        '
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.ForeColor = System.Drawing.Color.Black
        Me.LabelX22.Location = New System.Drawing.Point(123, 21)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(68, 21)
        Me.LabelX22.TabIndex = 0
        Me.LabelX22.Text = "일약정"
        Me.LabelX22.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX23
        '
        '
        '
        '
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.ForeColor = System.Drawing.Color.Black
        Me.LabelX23.Location = New System.Drawing.Point(19, 22)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(47, 21)
        Me.LabelX23.TabIndex = 0
        Me.LabelX23.Text = "월약정"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'grpCare1
        '
        Me.grpCare1.Controls.Add(Me.txtDcDaiper)
        Me.grpCare1.Controls.Add(Me.txtDaiperDayKumak)
        Me.grpCare1.Controls.Add(Me.LabelX18)
        Me.grpCare1.Controls.Add(Me.txtDaiperKumak)
        Me.grpCare1.Controls.Add(Me.LabelX19)
        Me.grpCare1.Controls.Add(Me.LabelX20)
        Me.grpCare1.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.grpCare1.Location = New System.Drawing.Point(296, 167)
        Me.grpCare1.Name = "grpCare1"
        Me.grpCare1.Size = New System.Drawing.Size(337, 48)
        Me.grpCare1.TabIndex = 13
        Me.grpCare1.TabStop = False
        Me.grpCare1.Text = "기저귀 약정금액"
        '
        'txtDcDaiper
        '
        '
        '
        '
        Me.txtDcDaiper.Border.Class = "TextBoxBorder"
        Me.txtDcDaiper.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDcDaiper.Location = New System.Drawing.Point(297, 20)
        Me.txtDcDaiper.Name = "txtDcDaiper"
        Me.txtDcDaiper.PreventEnterBeep = True
        Me.txtDcDaiper.Size = New System.Drawing.Size(30, 21)
        Me.txtDcDaiper.TabIndex = 3
        Me.txtDcDaiper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaiperDayKumak
        '
        '
        '
        '
        Me.txtDaiperDayKumak.Border.Class = "TextBoxBorder"
        Me.txtDaiperDayKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDaiperDayKumak.Location = New System.Drawing.Point(192, 20)
        Me.txtDaiperDayKumak.Name = "txtDaiperDayKumak"
        Me.txtDaiperDayKumak.PreventEnterBeep = True
        Me.txtDaiperDayKumak.Size = New System.Drawing.Size(60, 21)
        Me.txtDaiperDayKumak.TabIndex = 2
        Me.txtDaiperDayKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX18
        '
        '
        '
        '
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelX18.Location = New System.Drawing.Point(249, 20)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(47, 21)
        Me.LabelX18.TabIndex = 0
        Me.LabelX18.Text = "할인율"
        Me.LabelX18.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDaiperKumak
        '
        '
        '
        '
        Me.txtDaiperKumak.Border.Class = "TextBoxBorder"
        Me.txtDaiperKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDaiperKumak.Location = New System.Drawing.Point(69, 21)
        Me.txtDaiperKumak.Name = "txtDaiperKumak"
        Me.txtDaiperKumak.PreventEnterBeep = True
        Me.txtDaiperKumak.Size = New System.Drawing.Size(79, 21)
        Me.txtDaiperKumak.TabIndex = 1
        Me.txtDaiperKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaiperKumak.WatermarkEnabled = False
        '
        'LabelX19
        '
        '
        '
        '
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.ForeColor = System.Drawing.Color.Black
        Me.LabelX19.Location = New System.Drawing.Point(123, 21)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(68, 21)
        Me.LabelX19.TabIndex = 0
        Me.LabelX19.Text = "일약정"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX20
        '
        '
        '
        '
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.ForeColor = System.Drawing.Color.Black
        Me.LabelX20.Location = New System.Drawing.Point(19, 22)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(47, 21)
        Me.LabelX20.TabIndex = 0
        Me.LabelX20.Text = "월약정"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'grpCare0
        '
        Me.grpCare0.Controls.Add(Me.txtDcCare)
        Me.grpCare0.Controls.Add(Me.txtCareDayKumak)
        Me.grpCare0.Controls.Add(Me.LabelX17)
        Me.grpCare0.Controls.Add(Me.txtCareKumak)
        Me.grpCare0.Controls.Add(Me.LabelX15)
        Me.grpCare0.Controls.Add(Me.LabelX16)
        Me.grpCare0.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.grpCare0.Location = New System.Drawing.Point(296, 113)
        Me.grpCare0.Name = "grpCare0"
        Me.grpCare0.Size = New System.Drawing.Size(337, 48)
        Me.grpCare0.TabIndex = 12
        Me.grpCare0.TabStop = False
        Me.grpCare0.Text = "간병비 약정금액"
        '
        'txtDcCare
        '
        '
        '
        '
        Me.txtDcCare.Border.Class = "TextBoxBorder"
        Me.txtDcCare.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDcCare.Location = New System.Drawing.Point(297, 20)
        Me.txtDcCare.Name = "txtDcCare"
        Me.txtDcCare.PreventEnterBeep = True
        Me.txtDcCare.Size = New System.Drawing.Size(30, 21)
        Me.txtDcCare.TabIndex = 3
        Me.txtDcCare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCareDayKumak
        '
        '
        '
        '
        Me.txtCareDayKumak.Border.Class = "TextBoxBorder"
        Me.txtCareDayKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCareDayKumak.Location = New System.Drawing.Point(192, 20)
        Me.txtCareDayKumak.Name = "txtCareDayKumak"
        Me.txtCareDayKumak.PreventEnterBeep = True
        Me.txtCareDayKumak.Size = New System.Drawing.Size(60, 21)
        Me.txtCareDayKumak.TabIndex = 2
        Me.txtCareDayKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX17
        '
        '
        '
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelX17.Location = New System.Drawing.Point(249, 20)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(47, 21)
        Me.LabelX17.TabIndex = 0
        Me.LabelX17.Text = "할인율"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCareKumak
        '
        '
        '
        '
        Me.txtCareKumak.Border.Class = "TextBoxBorder"
        Me.txtCareKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCareKumak.Location = New System.Drawing.Point(69, 21)
        Me.txtCareKumak.Name = "txtCareKumak"
        Me.txtCareKumak.PreventEnterBeep = True
        Me.txtCareKumak.Size = New System.Drawing.Size(79, 21)
        Me.txtCareKumak.TabIndex = 1
        Me.txtCareKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCareKumak.WatermarkEnabled = False
        '
        'LabelX15
        '
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.ForeColor = System.Drawing.Color.Black
        Me.LabelX15.Location = New System.Drawing.Point(123, 21)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(68, 21)
        Me.LabelX15.TabIndex = 0
        Me.LabelX15.Text = "일약정"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX16
        '
        '
        '
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.ForeColor = System.Drawing.Color.Black
        Me.LabelX16.Location = New System.Drawing.Point(19, 22)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(47, 21)
        Me.LabelX16.TabIndex = 0
        Me.LabelX16.Text = "월약정"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'grpKind
        '
        Me.grpKind.Controls.Add(Me.chkAddBigup)
        Me.grpKind.Controls.Add(Me.chkNotCalculate)
        Me.grpKind.Controls.Add(Me.txtEngageKumak)
        Me.grpKind.Controls.Add(Me.txtEngageDayKumak)
        Me.grpKind.Controls.Add(Me.LabelX13)
        Me.grpKind.Controls.Add(Me.LabelX14)
        Me.grpKind.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.grpKind.Location = New System.Drawing.Point(296, 32)
        Me.grpKind.Name = "grpKind"
        Me.grpKind.Size = New System.Drawing.Size(337, 60)
        Me.grpKind.TabIndex = 10
        Me.grpKind.TabStop = False
        Me.grpKind.Text = "진료비 약정금액"
        '
        'chkAddBigup
        '
        Me.chkAddBigup.AutoSize = True
        '
        '
        '
        Me.chkAddBigup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAddBigup.Location = New System.Drawing.Point(192, 39)
        Me.chkAddBigup.Name = "chkAddBigup"
        Me.chkAddBigup.Size = New System.Drawing.Size(138, 18)
        Me.chkAddBigup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAddBigup.TabIndex = 4
        Me.chkAddBigup.Text = "비급여전체추가수납"
        Me.chkAddBigup.TextColor = System.Drawing.Color.Blue
        '
        'chkNotCalculate
        '
        Me.chkNotCalculate.AutoSize = True
        '
        '
        '
        Me.chkNotCalculate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotCalculate.Location = New System.Drawing.Point(69, 39)
        Me.chkNotCalculate.Name = "chkNotCalculate"
        Me.chkNotCalculate.Size = New System.Drawing.Size(117, 18)
        Me.chkNotCalculate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkNotCalculate.TabIndex = 3
        Me.chkNotCalculate.Text = "진료비 계산안함"
        Me.chkNotCalculate.TextColor = System.Drawing.Color.Blue
        '
        'txtEngageKumak
        '
        '
        '
        '
        Me.txtEngageKumak.Border.Class = "TextBoxBorder"
        Me.txtEngageKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEngageKumak.Location = New System.Drawing.Point(69, 17)
        Me.txtEngageKumak.Name = "txtEngageKumak"
        Me.txtEngageKumak.PreventEnterBeep = True
        Me.txtEngageKumak.Size = New System.Drawing.Size(79, 21)
        Me.txtEngageKumak.TabIndex = 1
        Me.txtEngageKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEngageKumak.WatermarkEnabled = False
        '
        'txtEngageDayKumak
        '
        '
        '
        '
        Me.txtEngageDayKumak.Border.Class = "TextBoxBorder"
        Me.txtEngageDayKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEngageDayKumak.Location = New System.Drawing.Point(192, 16)
        Me.txtEngageDayKumak.Name = "txtEngageDayKumak"
        Me.txtEngageDayKumak.PreventEnterBeep = True
        Me.txtEngageDayKumak.Size = New System.Drawing.Size(60, 21)
        Me.txtEngageDayKumak.TabIndex = 2
        Me.txtEngageDayKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX13
        '
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.ForeColor = System.Drawing.Color.Black
        Me.LabelX13.Location = New System.Drawing.Point(123, 17)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(68, 21)
        Me.LabelX13.TabIndex = 0
        Me.LabelX13.Text = "일약정"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX14
        '
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.ForeColor = System.Drawing.Color.Black
        Me.LabelX14.Location = New System.Drawing.Point(19, 18)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(47, 21)
        Me.LabelX14.TabIndex = 0
        Me.LabelX14.Text = "월약정"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtChamgo)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(6, 275)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(627, 71)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "참고사항"
        '
        'txtChamgo
        '
        Me.txtChamgo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtChamgo.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtChamgo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChamgo.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtChamgo.Location = New System.Drawing.Point(65, 16)
        Me.txtChamgo.Name = "txtChamgo"
        Me.txtChamgo.Rtf = resources.GetString("txtChamgo.Rtf")
        Me.txtChamgo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtChamgo.Size = New System.Drawing.Size(552, 47)
        Me.txtChamgo.TabIndex = 1
        '
        'txtLastYmd
        '
        '
        '
        '
        Me.txtLastYmd.Border.Class = "TextBoxBorder"
        Me.txtLastYmd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLastYmd.Location = New System.Drawing.Point(365, 5)
        Me.txtLastYmd.Name = "txtLastYmd"
        Me.txtLastYmd.PreventEnterBeep = True
        Me.txtLastYmd.ReadOnly = True
        Me.txtLastYmd.Size = New System.Drawing.Size(100, 21)
        Me.txtLastYmd.TabIndex = 0
        '
        'cmbSnDay
        '
        Me.cmbSnDay.DisplayMember = "Text"
        Me.cmbSnDay.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSnDay.FormattingEnabled = True
        Me.cmbSnDay.ItemHeight = 15
        Me.cmbSnDay.Location = New System.Drawing.Point(71, 86)
        Me.cmbSnDay.Name = "cmbSnDay"
        Me.cmbSnDay.Size = New System.Drawing.Size(89, 21)
        Me.cmbSnDay.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSnDay.TabIndex = 5
        '
        'cmbCalDay
        '
        Me.cmbCalDay.DisplayMember = "Text"
        Me.cmbCalDay.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCalDay.FormattingEnabled = True
        Me.cmbCalDay.ItemHeight = 15
        Me.cmbCalDay.Location = New System.Drawing.Point(162, 59)
        Me.cmbCalDay.Name = "cmbCalDay"
        Me.cmbCalDay.Size = New System.Drawing.Size(65, 21)
        Me.cmbCalDay.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbCalDay.TabIndex = 4
        '
        'cmbCalMethod
        '
        Me.cmbCalMethod.DisplayMember = "Text"
        Me.cmbCalMethod.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCalMethod.FormattingEnabled = True
        Me.cmbCalMethod.ItemHeight = 15
        Me.cmbCalMethod.Location = New System.Drawing.Point(71, 59)
        Me.cmbCalMethod.Name = "cmbCalMethod"
        Me.cmbCalMethod.Size = New System.Drawing.Size(89, 21)
        Me.cmbCalMethod.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbCalMethod.TabIndex = 3
        '
        'grpDC
        '
        Me.grpDC.Controls.Add(Me.txtDc)
        Me.grpDC.Controls.Add(Me.txtDcBigup)
        Me.grpDC.Controls.Add(Me.LabelX8)
        Me.grpDC.Controls.Add(Me.LabelX7)
        Me.grpDC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpDC.Location = New System.Drawing.Point(6, 113)
        Me.grpDC.Name = "grpDC"
        Me.grpDC.Size = New System.Drawing.Size(284, 48)
        Me.grpDC.TabIndex = 6
        Me.grpDC.TabStop = False
        Me.grpDC.Text = "할인율"
        '
        'txtDc
        '
        '
        '
        '
        Me.txtDc.Border.Class = "TextBoxBorder"
        Me.txtDc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDc.Location = New System.Drawing.Point(65, 20)
        Me.txtDc.Name = "txtDc"
        Me.txtDc.PreventEnterBeep = True
        Me.txtDc.Size = New System.Drawing.Size(30, 21)
        Me.txtDc.TabIndex = 1
        Me.txtDc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDcBigup
        '
        '
        '
        '
        Me.txtDcBigup.Border.Class = "TextBoxBorder"
        Me.txtDcBigup.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDcBigup.Location = New System.Drawing.Point(178, 20)
        Me.txtDcBigup.Name = "txtDcBigup"
        Me.txtDcBigup.PreventEnterBeep = True
        Me.txtDcBigup.Size = New System.Drawing.Size(30, 21)
        Me.txtDcBigup.TabIndex = 2
        Me.txtDcBigup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX8
        '
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(106, 21)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(68, 21)
        Me.LabelX8.TabIndex = 14
        Me.LabelX8.Text = "비급여"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX7
        '
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(20, 21)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(40, 21)
        Me.LabelX7.TabIndex = 7
        Me.LabelX7.Text = "급여"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(287, 5)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(75, 21)
        Me.LabelX6.TabIndex = 0
        Me.LabelX6.Text = "종료일자"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX5
        '
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(6, 86)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(60, 21)
        Me.LabelX5.TabIndex = 0
        Me.LabelX5.Text = "수납일자"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(6, 59)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(60, 21)
        Me.LabelX4.TabIndex = 0
        Me.LabelX4.Text = "마감일자"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmbKind
        '
        Me.cmbKind.DisplayMember = "Text"
        Me.cmbKind.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbKind.FormattingEnabled = True
        Me.cmbKind.ItemHeight = 15
        Me.cmbKind.Location = New System.Drawing.Point(71, 32)
        Me.cmbKind.Name = "cmbKind"
        Me.cmbKind.Size = New System.Drawing.Size(120, 21)
        Me.cmbKind.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbKind.TabIndex = 2
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(6, 32)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(60, 21)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "종류"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'DateInput
        '
        Me.DateInput.AllowEmptyState = False
        '
        '
        '
        Me.DateInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.DateInput.ButtonDropDown.Visible = True
        Me.DateInput.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        '
        '
        '
        Me.DateInput.IsPopupCalendarOpen = False
        Me.DateInput.Location = New System.Drawing.Point(71, 5)
        '
        '
        '
        Me.DateInput.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DateInput.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.DisplayMonth = New Date(2018, 7, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.TodayButtonVisible = True
        Me.DateInput.Name = "DateInput"
        Me.DateInput.Size = New System.Drawing.Size(120, 21)
        Me.DateInput.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DateInput.TabIndex = 1
        Me.DateInput.Value = New Date(2018, 7, 12, 20, 23, 52, 984)
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(6, 5)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(60, 21)
        Me.LabelX2.TabIndex = 0
        Me.LabelX2.Text = "적용일자"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(439, 390)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(645, 3)
        Me.Splitter2.TabIndex = 11
        Me.Splitter2.TabStop = False
        '
        'tabBase
        '
        '
        '
        '
        Me.tabBase.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabBase.ControlBox.MenuBox.Name = ""
        Me.tabBase.ControlBox.MenuBox.Visible = False
        Me.tabBase.ControlBox.Name = ""
        Me.tabBase.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabBase.ControlBox.MenuBox, Me.tabBase.ControlBox.CloseBox})
        Me.tabBase.Controls.Add(Me.SuperTabControlPanel1)
        Me.tabBase.Controls.Add(Me.SuperTabControlPanel2)
        Me.tabBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBase.Location = New System.Drawing.Point(439, 393)
        Me.tabBase.Name = "tabBase"
        Me.tabBase.ReorderTabsEnabled = False
        Me.tabBase.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabBase.SelectedTabIndex = 1
        Me.tabBase.Size = New System.Drawing.Size(645, 318)
        Me.tabBase.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tabBase.TabIndex = 3
        Me.tabBase.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.tabBase.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.sprInfo)
        Me.SuperTabControlPanel1.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(645, 290)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'sprInfo
        '
        Me.sprInfo.AccessibleDescription = "sprInfo, Sheet1, Row 0, Column 0, "
        Me.sprInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprInfo.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprInfo.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInfo.HorizontalScrollBar.Renderer = FlatScrollBarRenderer17
        Me.sprInfo.Location = New System.Drawing.Point(0, 58)
        Me.sprInfo.Name = "sprInfo"
        Me.sprInfo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInfo_Sheet1})
        Me.sprInfo.Size = New System.Drawing.Size(645, 232)
        Me.sprInfo.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprInfo.TabIndex = 0
        Me.sprInfo.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprInfo.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInfo.VerticalScrollBar.Renderer = FlatScrollBarRenderer18
        '
        'sprInfo_Sheet1
        '
        Me.sprInfo_Sheet1.Reset()
        Me.sprInfo_Sheet1.SheetName = "Sheet1"
        Me.sprInfo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInfo_Sheet1.ColumnCount = 26
        Me.sprInfo_Sheet1.ColumnHeader.RowCount = 2
        Me.sprInfo_Sheet1.RowCount = 2
        Me.sprInfo_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprInfo_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInfo_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprInfo_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprInfo_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInfo_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInfo_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprInfo_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprInfo_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInfo_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "적용일자"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수납종류"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "진료비 약정금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "마감일자"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "수납일자"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "종료일자"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "간병비 약정금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "기저귀 약정금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 11).ColumnSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "기타 약정금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 13).ColumnSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "주보호자"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 15).ColumnSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "부보호자"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 17).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "마감방법"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 18).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "진료비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "계산안함"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 19).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "전체비급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "추가금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 20).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 21).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "비급여" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 22).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "참고사항"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 23).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "간병비" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 24).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "기저귀" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 25).RowSpan = 2
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "기타" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "할인율"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "월금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "일당금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "월금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "일당금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "월금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "일당금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "월금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "일당금액"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "이름"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "연락처"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "이름"
        Me.sprInfo_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "연락처"
        Me.sprInfo_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInfo_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprInfo_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprInfo_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInfo_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(0).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(0).Tag = "적용일자"
        Me.sprInfo_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprInfo_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(1).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(1).Tag = "수납종류"
        Me.sprInfo_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(2).Label = "월금액"
        Me.sprInfo_Sheet1.Columns.Get(2).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(2).Tag = "월금액(진료비)"
        Me.sprInfo_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(2).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(3).Label = "일당금액"
        Me.sprInfo_Sheet1.Columns.Get(3).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(3).Tag = "일당금액(진료비)"
        Me.sprInfo_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(3).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(4).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(4).Tag = "마감일자"
        Me.sprInfo_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(4).Width = 35.0!
        Me.sprInfo_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(5).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(5).Tag = "수납일자"
        Me.sprInfo_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(5).Width = 35.0!
        Me.sprInfo_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(6).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(6).Tag = "종료일자"
        Me.sprInfo_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(6).Width = 70.0!
        Me.sprInfo_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(7).Label = "월금액"
        Me.sprInfo_Sheet1.Columns.Get(7).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(7).Tag = "월금액(간병비)"
        Me.sprInfo_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(7).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(8).Label = "일당금액"
        Me.sprInfo_Sheet1.Columns.Get(8).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(8).Tag = "일당금액(간병비)"
        Me.sprInfo_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(8).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(9).Label = "월금액"
        Me.sprInfo_Sheet1.Columns.Get(9).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(9).Tag = "월금액(기저귀)"
        Me.sprInfo_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(9).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(10).Label = "일당금액"
        Me.sprInfo_Sheet1.Columns.Get(10).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(10).Tag = "일당금액(기저귀)"
        Me.sprInfo_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(10).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(11).Label = "월금액"
        Me.sprInfo_Sheet1.Columns.Get(11).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(11).Tag = "월금액(기타)"
        Me.sprInfo_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(11).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(12).Label = "일당금액"
        Me.sprInfo_Sheet1.Columns.Get(12).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(12).Tag = "일당금액(기타)"
        Me.sprInfo_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(12).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInfo_Sheet1.Columns.Get(13).Label = "이름"
        Me.sprInfo_Sheet1.Columns.Get(13).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(13).Tag = "이름(주보호자)"
        Me.sprInfo_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(13).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInfo_Sheet1.Columns.Get(14).Label = "연락처"
        Me.sprInfo_Sheet1.Columns.Get(14).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(14).Tag = "연락처(주보호자)"
        Me.sprInfo_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(14).Width = 85.0!
        Me.sprInfo_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInfo_Sheet1.Columns.Get(15).Label = "이름"
        Me.sprInfo_Sheet1.Columns.Get(15).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(15).Tag = "이름(부보호자)"
        Me.sprInfo_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(15).Width = 73.0!
        Me.sprInfo_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInfo_Sheet1.Columns.Get(16).Label = "연락처"
        Me.sprInfo_Sheet1.Columns.Get(16).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(16).Tag = "연락처(부보호자)"
        Me.sprInfo_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(16).Width = 85.0!
        Me.sprInfo_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(17).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(17).Tag = "마감방법"
        Me.sprInfo_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(17).Width = 70.0!
        Me.sprInfo_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(18).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(18).Tag = "진료비계산안함"
        Me.sprInfo_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(18).Width = 70.0!
        Me.sprInfo_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprInfo_Sheet1.Columns.Get(19).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(19).Tag = "전체비급여추가금액"
        Me.sprInfo_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(19).Width = 70.0!
        Me.sprInfo_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(20).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(20).Tag = "급여할인율"
        Me.sprInfo_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(20).Width = 51.0!
        Me.sprInfo_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(21).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(21).Tag = "비급여할인율"
        Me.sprInfo_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(21).Width = 51.0!
        Me.sprInfo_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInfo_Sheet1.Columns.Get(22).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(22).Tag = "참고사항"
        Me.sprInfo_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(22).Width = 100.0!
        Me.sprInfo_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(23).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(23).Tag = "간병비할인율"
        Me.sprInfo_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(23).Width = 51.0!
        Me.sprInfo_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(24).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(24).Tag = "기저귀할인율"
        Me.sprInfo_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(24).Width = 51.0!
        Me.sprInfo_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(25).Locked = True
        Me.sprInfo_Sheet1.Columns.Get(25).Tag = "기타할인율"
        Me.sprInfo_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInfo_Sheet1.Columns.Get(25).Width = 51.0!
        Me.sprInfo_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.DefaultStyle.Locked = False
        Me.sprInfo_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprInfo_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInfo_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprInfo_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprInfo_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInfo_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInfo_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprInfo_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprInfo_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInfo_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprInfo_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprInfo_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInfo_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprInfo_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprInfo_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInfo_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInfo_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInfo_Sheet1.SheetCornerStyle.Locked = False
        Me.sprInfo_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprInfo_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInfo_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInfo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtSex)
        Me.Panel4.Controls.Add(Me.txtBsCode)
        Me.Panel4.Controls.Add(Me.txtSuname)
        Me.Panel4.Controls.Add(Me.txtIbYmd)
        Me.Panel4.Controls.Add(Me.txtChart)
        Me.Panel4.Controls.Add(Me.LabelX28)
        Me.Panel4.Controls.Add(Me.LabelX27)
        Me.Panel4.Controls.Add(Me.LabelX26)
        Me.Panel4.Controls.Add(Me.LabelX25)
        Me.Panel4.Controls.Add(Me.LabelX24)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(645, 58)
        Me.Panel4.TabIndex = 1
        '
        'txtSex
        '
        '
        '
        '
        Me.txtSex.Border.Class = "TextBoxBorder"
        Me.txtSex.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSex.Location = New System.Drawing.Point(365, 5)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.PreventEnterBeep = True
        Me.txtSex.ReadOnly = True
        Me.txtSex.Size = New System.Drawing.Size(50, 21)
        Me.txtSex.TabIndex = 0
        '
        'txtBsCode
        '
        '
        '
        '
        Me.txtBsCode.Border.Class = "TextBoxBorder"
        Me.txtBsCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBsCode.Location = New System.Drawing.Point(216, 32)
        Me.txtBsCode.Name = "txtBsCode"
        Me.txtBsCode.PreventEnterBeep = True
        Me.txtBsCode.ReadOnly = True
        Me.txtBsCode.Size = New System.Drawing.Size(114, 21)
        Me.txtBsCode.TabIndex = 0
        '
        'txtSuname
        '
        '
        '
        '
        Me.txtSuname.Border.Class = "TextBoxBorder"
        Me.txtSuname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSuname.Location = New System.Drawing.Point(216, 5)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.PreventEnterBeep = True
        Me.txtSuname.ReadOnly = True
        Me.txtSuname.Size = New System.Drawing.Size(85, 21)
        Me.txtSuname.TabIndex = 0
        '
        'txtIbYmd
        '
        '
        '
        '
        Me.txtIbYmd.Border.Class = "TextBoxBorder"
        Me.txtIbYmd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIbYmd.Location = New System.Drawing.Point(71, 32)
        Me.txtIbYmd.Name = "txtIbYmd"
        Me.txtIbYmd.PreventEnterBeep = True
        Me.txtIbYmd.ReadOnly = True
        Me.txtIbYmd.Size = New System.Drawing.Size(85, 21)
        Me.txtIbYmd.TabIndex = 0
        '
        'txtChart
        '
        '
        '
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.Location = New System.Drawing.Point(71, 5)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.ReadOnly = True
        Me.txtChart.Size = New System.Drawing.Size(85, 21)
        Me.txtChart.TabIndex = 0
        '
        'LabelX28
        '
        '
        '
        '
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Location = New System.Drawing.Point(302, 5)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(60, 21)
        Me.LabelX28.TabIndex = 0
        Me.LabelX28.Text = "성/나이"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX27
        '
        '
        '
        '
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.Location = New System.Drawing.Point(150, 32)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(60, 21)
        Me.LabelX27.TabIndex = 0
        Me.LabelX27.Text = "병실"
        Me.LabelX27.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX26
        '
        '
        '
        '
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Location = New System.Drawing.Point(150, 5)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(60, 21)
        Me.LabelX26.TabIndex = 0
        Me.LabelX26.Text = "수진자명"
        Me.LabelX26.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX25
        '
        '
        '
        '
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Location = New System.Drawing.Point(6, 32)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(60, 21)
        Me.LabelX25.TabIndex = 0
        Me.LabelX25.Text = "입원일자"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX24
        '
        '
        '
        '
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Location = New System.Drawing.Point(6, 5)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(60, 21)
        Me.LabelX24.TabIndex = 0
        Me.LabelX24.Text = "차트번호"
        Me.LabelX24.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "개인별정보"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sprChart)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(645, 290)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'sprChart
        '
        Me.sprChart.AccessibleDescription = ""
        Me.sprChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprChart.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprChart.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChart.HorizontalScrollBar.Renderer = FlatScrollBarRenderer19
        Me.sprChart.Location = New System.Drawing.Point(0, 0)
        Me.sprChart.Name = "sprChart"
        Me.sprChart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChart_Sheet1})
        Me.sprChart.Size = New System.Drawing.Size(645, 290)
        Me.sprChart.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprChart.TabIndex = 0
        Me.sprChart.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprChart.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprChart.VerticalScrollBar.Renderer = FlatScrollBarRenderer20
        '
        'sprChart_Sheet1
        '
        Me.sprChart_Sheet1.Reset()
        Me.sprChart_Sheet1.SheetName = "Sheet1"
        Me.sprChart_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChart_Sheet1.ColumnCount = 7
        Me.sprChart_Sheet1.RowCount = 1
        Me.sprChart_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprChart_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChart_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprChart_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprChart_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChart_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChart_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprChart_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprChart_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChart_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprChart_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수진자명"
        Me.sprChart_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성"
        Me.sprChart_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "나이"
        Me.sprChart_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "입원일자"
        Me.sprChart_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "병실"
        Me.sprChart_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Auto"
        Me.sprChart_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChart_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprChart_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprChart_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChart_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.sprChart_Sheet1.Columns.Get(0).Locked = True
        Me.sprChart_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprChart_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChart_Sheet1.Columns.Get(1).Label = "수진자명"
        Me.sprChart_Sheet1.Columns.Get(1).Locked = True
        Me.sprChart_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(1).Width = 80.0!
        Me.sprChart_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(2).Label = "성"
        Me.sprChart_Sheet1.Columns.Get(2).Locked = True
        Me.sprChart_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(2).Width = 25.0!
        Me.sprChart_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(3).Label = "나이"
        Me.sprChart_Sheet1.Columns.Get(3).Locked = True
        Me.sprChart_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(3).Width = 35.0!
        Me.sprChart_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(4).Label = "입원일자"
        Me.sprChart_Sheet1.Columns.Get(4).Locked = True
        Me.sprChart_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprChart_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(5).Label = "병실"
        Me.sprChart_Sheet1.Columns.Get(5).Locked = True
        Me.sprChart_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprChart_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChart_Sheet1.Columns.Get(6).Label = "Auto"
        Me.sprChart_Sheet1.Columns.Get(6).Locked = True
        Me.sprChart_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChart_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.DefaultStyle.Locked = False
        Me.sprChart_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprChart_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChart_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprChart_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprChart_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChart_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChart_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprChart_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprChart_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChart_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprChart_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprChart_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChart_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprChart_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprChart_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChart_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChart_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprChart_Sheet1.SheetCornerStyle.Locked = False
        Me.sprChart_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprChart_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprChart_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprChart_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "일괄등록"
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.삭제, Me.선택추가, Me.이전입원수납})
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(147, 70)
        '
        '삭제
        '
        Me.삭제.Name = "삭제"
        Me.삭제.Size = New System.Drawing.Size(146, 22)
        Me.삭제.Text = "삭제"
        '
        '선택추가
        '
        Me.선택추가.Name = "선택추가"
        Me.선택추가.Size = New System.Drawing.Size(146, 22)
        Me.선택추가.Text = "선택추가"
        '
        '이전입원수납
        '
        Me.이전입원수납.Name = "이전입원수납"
        Me.이전입원수납.Size = New System.Drawing.Size(146, 22)
        Me.이전입원수납.Text = "이전입원수납"
        '
        'frmPaymentBatchBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1084, 711)
        Me.Controls.Add(Me.tabBase)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "환자별기본정보"
        Me.PanelEx2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dtpDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.sprBohoja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBohoja_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCare2.ResumeLayout(False)
        Me.grpCare1.ResumeLayout(False)
        Me.grpCare0.ResumeLayout(False)
        Me.grpKind.ResumeLayout(False)
        Me.grpKind.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.grpDC.ResumeLayout(False)
        CType(Me.DateInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBase.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.sprInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInfo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sprChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChart_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

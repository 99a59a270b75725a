Partial Class frmSunapChange
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperTabColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable()
        Dim SuperTabLinearGradientColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable3 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable()
        Dim SuperTabLinearGradientColorTable4 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable3 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable3 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable5 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabColorTable3 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable()
        Dim SuperTabLinearGradientColorTable6 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable4 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable4 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable7 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabColorTable4 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable()
        Dim SuperTabLinearGradientColorTable8 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim EnhancedFocusIndicatorRenderer4 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSunapChange))
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim SuperTabColorTable5 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable()
        Dim SuperTabLinearGradientColorTable9 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable5 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable5 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable10 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabColorTable6 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable()
        Dim SuperTabLinearGradientColorTable11 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.chkPrint = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optWe = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optIb = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumber = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSaup = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSex = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtTerm = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtJinchal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtYuhyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.SuperTabControl7 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.chkChange = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optCashGubun2_2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optCashGubun2_1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optCashGubun1_2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optCashGubun1_1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCheckNO = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem8 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel9 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.grpAuthCash = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.txtAuthNum = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdCashCancel = New DevComponents.DotNetBar.ButtonX()
        Me.grpAuthCard = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtHalbu = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCardNm = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.txtCardAuth = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdCardCancel = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTabItem9 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControl5 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SunapDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.chkBank = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.grpBank = New System.Windows.Forms.GroupBox()
        Me.dtpBankDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.txtPerson = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.cmbBank = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbMagamgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbSunapgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.MainPanel = New DevComponents.DotNetBar.PanelEx()
        Me.NewPanel = New DevComponents.DotNetBar.PanelEx()
        Me.SuperTabControl4 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtChamgoA = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControl3 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprAfter = New FarPoint.Win.Spread.FpSpread()
        Me.sprAfter_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.chkCardManual = New DevComponents.DotNetBar.CheckBoxItem()
        Me.pnlPrev = New DevComponents.DotNetBar.PanelEx()
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtChamgoB = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprBefore = New FarPoint.Win.Spread.FpSpread()
        Me.sprBefore_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        CType(Me.SuperTabControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl7.SuspendLayout()
        Me.SuperTabControlPanel8.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.SuperTabControlPanel9.SuspendLayout()
        Me.grpAuthCash.SuspendLayout()
        Me.grpAuthCard.SuspendLayout()
        CType(Me.SuperTabControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl5.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.grpBank.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.NewPanel.SuspendLayout()
        CType(Me.SuperTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl4.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl3.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.sprAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAfter_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrev.SuspendLayout()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.sprBefore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBefore_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PanelEx1
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.chkPrint)
        Me.PanelEx1.Controls.Add(Me.cmdSave)
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(625, 35)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 240
        'chkPrint
        Me.chkPrint.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPrint.Location = New System.Drawing.Point(304, 10)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(100, 15)
        Me.chkPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkPrint.TabIndex = 4
        Me.chkPrint.Text = "영수증출력"
        'cmdSave
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdSave.Location = New System.Drawing.Point(468, 2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(76, 30)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdSave.Symbol = ChrW(&HF00C)
        Me.cmdSave.SymbolColor = System.Drawing.Color.DarkCyan
        Me.cmdSave.SymbolSize = 12.0!
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "저장(&S)"
        'cmdExit
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdExit.Location = New System.Drawing.Point(546, 2)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(76, 30)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.Red
        Me.cmdExit.SymbolSize = 12.0!
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "종료(&X)"
        'PanelEx2
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.GroupPanel1)
        Me.PanelEx2.Controls.Add(Me.LabelX7)
        Me.PanelEx2.Controls.Add(Me.LabelX6)
        Me.PanelEx2.Controls.Add(Me.LabelX5)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.Controls.Add(Me.txtNumber)
        Me.PanelEx2.Controls.Add(Me.txtSaup)
        Me.PanelEx2.Controls.Add(Me.txtSex)
        Me.PanelEx2.Controls.Add(Me.txtTerm)
        Me.PanelEx2.Controls.Add(Me.txtSuname)
        Me.PanelEx2.Controls.Add(Me.txtJinchal)
        Me.PanelEx2.Controls.Add(Me.txtYuhyung)
        Me.PanelEx2.Controls.Add(Me.txtChart)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 35)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(625, 57)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 252
        'GroupPanel1
        Me.GroupPanel1.AutoSize = True
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.optWe)
        Me.GroupPanel1.Controls.Add(Me.optIb)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(505, 3)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(99, 24)
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 5
        'optWe
        Me.optWe.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optWe.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optWe.Checked = True
        Me.optWe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optWe.CheckValue = "Y"
        Me.optWe.Dock = System.Windows.Forms.DockStyle.Left
        Me.optWe.Location = New System.Drawing.Point(47, 0)
        Me.optWe.Name = "optWe"
        Me.optWe.Size = New System.Drawing.Size(50, 18)
        Me.optWe.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optWe.TabIndex = 1
        Me.optWe.Text = "외래"
        'optIb
        Me.optIb.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optIb.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optIb.Dock = System.Windows.Forms.DockStyle.Left
        Me.optIb.Location = New System.Drawing.Point(0, 0)
        Me.optIb.Name = "optIb"
        Me.optIb.Size = New System.Drawing.Size(47, 18)
        Me.optIb.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optIb.TabIndex = 0
        Me.optIb.Text = "입원"
        'LabelX7
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(380, 33)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(56, 18)
        Me.LabelX7.TabIndex = 1
        Me.LabelX7.Text = "영수번호"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX6
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(391, 7)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(44, 18)
        Me.LabelX6.TabIndex = 1
        Me.LabelX6.Text = "사업자"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX5
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(276, 7)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(49, 18)
        Me.LabelX5.TabIndex = 1
        Me.LabelX5.Text = "성/나이"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX4
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(174, 33)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(31, 18)
        Me.LabelX4.TabIndex = 1
        Me.LabelX4.Text = "기간"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX3
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(152, 7)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(56, 18)
        Me.LabelX3.TabIndex = 1
        Me.LabelX3.Text = "수진자명"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX2
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(19, 30)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(44, 18)
        Me.LabelX2.TabIndex = 1
        Me.LabelX2.Text = "진료실"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(8, 7)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(56, 18)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "차트번호"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        'txtNumber
        Me.txtNumber.Border.Class = "TextBoxBorder"
        Me.txtNumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumber.Location = New System.Drawing.Point(437, 30)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.PreventEnterBeep = True
        Me.txtNumber.Size = New System.Drawing.Size(101, 21)
        Me.txtNumber.TabIndex = 0
        Me.txtNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtSaup
        Me.txtSaup.Border.Class = "TextBoxBorder"
        Me.txtSaup.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSaup.Location = New System.Drawing.Point(437, 5)
        Me.txtSaup.Name = "txtSaup"
        Me.txtSaup.PreventEnterBeep = True
        Me.txtSaup.Size = New System.Drawing.Size(66, 21)
        Me.txtSaup.TabIndex = 0
        Me.txtSaup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtSex
        Me.txtSex.Border.Class = "TextBoxBorder"
        Me.txtSex.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSex.Location = New System.Drawing.Point(325, 5)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.PreventEnterBeep = True
        Me.txtSex.Size = New System.Drawing.Size(45, 21)
        Me.txtSex.TabIndex = 0
        Me.txtSex.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtTerm
        Me.txtTerm.Border.Class = "TextBoxBorder"
        Me.txtTerm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTerm.Location = New System.Drawing.Point(208, 30)
        Me.txtTerm.Name = "txtTerm"
        Me.txtTerm.PreventEnterBeep = True
        Me.txtTerm.Size = New System.Drawing.Size(162, 21)
        Me.txtTerm.TabIndex = 0
        Me.txtTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtSuname
        Me.txtSuname.Border.Class = "TextBoxBorder"
        Me.txtSuname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSuname.Location = New System.Drawing.Point(208, 5)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.PreventEnterBeep = True
        Me.txtSuname.Size = New System.Drawing.Size(64, 21)
        Me.txtSuname.TabIndex = 0
        Me.txtSuname.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtJinchal
        Me.txtJinchal.Border.Class = "TextBoxBorder"
        Me.txtJinchal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtJinchal.Location = New System.Drawing.Point(65, 30)
        Me.txtJinchal.Name = "txtJinchal"
        Me.txtJinchal.PreventEnterBeep = True
        Me.txtJinchal.Size = New System.Drawing.Size(99, 21)
        Me.txtJinchal.TabIndex = 0
        Me.txtJinchal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtYuhyung
        Me.txtYuhyung.Border.Class = "TextBoxBorder"
        Me.txtYuhyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYuhyung.Location = New System.Drawing.Point(126, 5)
        Me.txtYuhyung.Name = "txtYuhyung"
        Me.txtYuhyung.PreventEnterBeep = True
        Me.txtYuhyung.Size = New System.Drawing.Size(21, 21)
        Me.txtYuhyung.TabIndex = 0
        Me.txtYuhyung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtChart
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.Location = New System.Drawing.Point(65, 5)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.Size = New System.Drawing.Size(60, 21)
        Me.txtChart.TabIndex = 0
        Me.txtChart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'PanelEx4
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.SuperTabControl7)
        Me.PanelEx4.Controls.Add(Me.SuperTabControl5)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx4.Location = New System.Drawing.Point(0, 632)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(625, 215)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 260
        'SuperTabControl7
        Me.SuperTabControl7.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl7.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl7.ControlBox.Name = ""
        Me.SuperTabControl7.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl7.ControlBox.MenuBox, Me.SuperTabControl7.ControlBox.CloseBox})
        Me.SuperTabControl7.Controls.Add(Me.SuperTabControlPanel8)
        Me.SuperTabControl7.Controls.Add(Me.SuperTabControlPanel9)
        Me.SuperTabControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.SuperTabControl7.Location = New System.Drawing.Point(303, 0)
        Me.SuperTabControl7.Name = "SuperTabControl7"
        Me.SuperTabControl7.ReorderTabsEnabled = True
        Me.SuperTabControl7.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl7.SelectedTabIndex = 0
        Me.SuperTabControl7.Size = New System.Drawing.Size(306, 215)
        Me.SuperTabControl7.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.SuperTabControl7.TabIndex = 334
        Me.SuperTabControl7.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem8, Me.SuperTabItem9})
        SuperTabLinearGradientColorTable1.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(252, Byte), Integer))}
        SuperTabColorTable1.Background = SuperTabLinearGradientColorTable1
        Me.SuperTabControl7.TabStripColor = SuperTabColorTable1
        Me.SuperTabControl7.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl7.Text = "SuperTabControl7"
        'SuperTabControlPanel8
        Me.SuperTabControlPanel8.Controls.Add(Me.chkChange)
        Me.SuperTabControlPanel8.Controls.Add(Me.GroupPanel3)
        Me.SuperTabControlPanel8.Controls.Add(Me.GroupPanel2)
        Me.SuperTabControlPanel8.Controls.Add(Me.txtCheckNO)
        Me.SuperTabControlPanel8.Controls.Add(Me.LabelX23)
        Me.SuperTabControlPanel8.Controls.Add(Me.LabelX21)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        SuperTabLinearGradientColorTable2.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(238, Byte), Integer))}
        SuperTabPanelItemColorTable1.Background = SuperTabLinearGradientColorTable2
        SuperTabPanelColorTable1.Default = SuperTabPanelItemColorTable1
        Me.SuperTabControlPanel8.PanelColor = SuperTabPanelColorTable1
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(306, 187)
        Me.SuperTabControlPanel8.TabIndex = 1
        Me.SuperTabControlPanel8.TabItem = Me.SuperTabItem8
        'chkChange
        Me.chkChange.BackColor = System.Drawing.Color.Transparent
        Me.chkChange.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkChange.Location = New System.Drawing.Point(245, 78)
        Me.chkChange.Name = "chkChange"
        Me.chkChange.Size = New System.Drawing.Size(48, 23)
        Me.chkChange.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkChange.TabIndex = 399
        Me.chkChange.Text = "변경"
        'GroupPanel3
        Me.GroupPanel3.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel3.Controls.Add(Me.optCashGubun2_2)
        Me.GroupPanel3.Controls.Add(Me.optCashGubun2_1)
        Me.GroupPanel3.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel3.Location = New System.Drawing.Point(221, 17)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(74, 53)
        Me.GroupPanel3.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel3.Style.BackColorGradientAngle = 90
        Me.GroupPanel3.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderBottomWidth = 1
        Me.GroupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderLeftWidth = 1
        Me.GroupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderRightWidth = 1
        Me.GroupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel3.Style.BorderTopWidth = 1
        Me.GroupPanel3.Style.CornerDiameter = 4
        Me.GroupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel3.TabIndex = 398
        'optCashGubun2_2
        Me.optCashGubun2_2.BackColor = System.Drawing.Color.Transparent
        Me.optCashGubun2_2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCashGubun2_2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun2_2.Location = New System.Drawing.Point(9, 23)
        Me.optCashGubun2_2.Name = "optCashGubun2_2"
        Me.optCashGubun2_2.Size = New System.Drawing.Size(56, 17)
        Me.optCashGubun2_2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCashGubun2_2.TabIndex = 1
        Me.optCashGubun2_2.Text = "카드"
        'optCashGubun2_1
        Me.optCashGubun2_1.BackColor = System.Drawing.Color.Transparent
        Me.optCashGubun2_1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCashGubun2_1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun2_1.Checked = True
        Me.optCashGubun2_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optCashGubun2_1.CheckValue = "Y"
        Me.optCashGubun2_1.Location = New System.Drawing.Point(9, 3)
        Me.optCashGubun2_1.Name = "optCashGubun2_1"
        Me.optCashGubun2_1.Size = New System.Drawing.Size(60, 18)
        Me.optCashGubun2_1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCashGubun2_1.TabIndex = 0
        Me.optCashGubun2_1.Text = "일반"
        'GroupPanel2
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.optCashGubun1_2)
        Me.GroupPanel2.Controls.Add(Me.optCashGubun1_1)
        Me.GroupPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel2.Location = New System.Drawing.Point(87, 17)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(124, 54)
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.TabIndex = 397
        'optCashGubun1_2
        Me.optCashGubun1_2.BackColor = System.Drawing.Color.Transparent
        Me.optCashGubun1_2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCashGubun1_2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun1_2.Location = New System.Drawing.Point(6, 23)
        Me.optCashGubun1_2.Name = "optCashGubun1_2"
        Me.optCashGubun1_2.Size = New System.Drawing.Size(113, 18)
        Me.optCashGubun1_2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCashGubun1_2.TabIndex = 0
        Me.optCashGubun1_2.Text = "사업자 지출증빙"
        'optCashGubun1_1
        Me.optCashGubun1_1.BackColor = System.Drawing.Color.Transparent
        Me.optCashGubun1_1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCashGubun1_1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun1_1.Checked = True
        Me.optCashGubun1_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optCashGubun1_1.CheckValue = "Y"
        Me.optCashGubun1_1.Location = New System.Drawing.Point(6, 3)
        Me.optCashGubun1_1.Name = "optCashGubun1_1"
        Me.optCashGubun1_1.Size = New System.Drawing.Size(110, 18)
        Me.optCashGubun1_1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCashGubun1_1.TabIndex = 0
        Me.optCashGubun1_1.Text = "개인소득공제"
        'txtCheckNO
        Me.txtCheckNO.Border.Class = "TextBoxBorder"
        Me.txtCheckNO.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCheckNO.DisabledBackColor = System.Drawing.Color.White
        Me.txtCheckNO.Location = New System.Drawing.Point(86, 80)
        Me.txtCheckNO.Name = "txtCheckNO"
        Me.txtCheckNO.PreventEnterBeep = True
        Me.txtCheckNO.ReadOnly = True
        Me.txtCheckNO.Size = New System.Drawing.Size(147, 21)
        Me.txtCheckNO.TabIndex = 396
        'LabelX23
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Location = New System.Drawing.Point(1, 80)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(92, 18)
        Me.LabelX23.TabIndex = 395
        Me.LabelX23.Text = "신분확인번호"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Center
        'LabelX21
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Location = New System.Drawing.Point(31, 20)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(56, 18)
        Me.LabelX21.TabIndex = 394
        Me.LabelX21.Text = "승인구분"
        'SuperTabItem8
        Me.SuperTabItem8.AttachedControl = Me.SuperTabControlPanel8
        Me.SuperTabItem8.FixedTabSize = New System.Drawing.Size(0, 26)
        Me.SuperTabItem8.GlobalItem = False
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Text = "현금/카드 승인"
        'SuperTabControlPanel9
        Me.SuperTabControlPanel9.Controls.Add(Me.grpAuthCash)
        Me.SuperTabControlPanel9.Controls.Add(Me.grpAuthCard)
        Me.SuperTabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel9.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel9.Name = "SuperTabControlPanel9"
        SuperTabLinearGradientColorTable3.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(238, Byte), Integer))}
        SuperTabPanelItemColorTable2.Background = SuperTabLinearGradientColorTable3
        SuperTabPanelColorTable2.Default = SuperTabPanelItemColorTable2
        Me.SuperTabControlPanel9.PanelColor = SuperTabPanelColorTable2
        Me.SuperTabControlPanel9.Size = New System.Drawing.Size(306, 187)
        Me.SuperTabControlPanel9.TabIndex = 0
        Me.SuperTabControlPanel9.TabItem = Me.SuperTabItem9
        'grpAuthCash
        Me.grpAuthCash.BackColor = System.Drawing.Color.Transparent
        Me.grpAuthCash.CanvasColor = System.Drawing.SystemColors.Control
        Me.grpAuthCash.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grpAuthCash.Controls.Add(Me.LabelX28)
        Me.grpAuthCash.Controls.Add(Me.txtAuthNum)
        Me.grpAuthCash.Controls.Add(Me.cmdCashCancel)
        Me.grpAuthCash.DisabledBackColor = System.Drawing.Color.Empty
        Me.grpAuthCash.Location = New System.Drawing.Point(6, 104)
        Me.grpAuthCash.Name = "grpAuthCash"
        Me.grpAuthCash.Size = New System.Drawing.Size(297, 66)
        Me.grpAuthCash.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grpAuthCash.Style.BackColorGradientAngle = 90
        Me.grpAuthCash.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grpAuthCash.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpAuthCash.Style.BorderBottomWidth = 1
        Me.grpAuthCash.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grpAuthCash.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpAuthCash.Style.BorderLeftWidth = 1
        Me.grpAuthCash.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpAuthCash.Style.BorderRightWidth = 1
        Me.grpAuthCash.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpAuthCash.Style.BorderTopWidth = 1
        Me.grpAuthCash.Style.CornerDiameter = 4
        Me.grpAuthCash.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grpAuthCash.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grpAuthCash.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.grpAuthCash.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grpAuthCash.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grpAuthCash.TabIndex = 21
        Me.grpAuthCash.Text = "현금영수증승인내역"
        'LabelX28
        Me.LabelX28.AutoSize = True
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Location = New System.Drawing.Point(8, 12)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(56, 18)
        Me.LabelX28.TabIndex = 1
        Me.LabelX28.Text = "승인번호"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Far
        'txtAuthNum
        Me.txtAuthNum.Border.Class = "TextBoxBorder"
        Me.txtAuthNum.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAuthNum.DisabledBackColor = System.Drawing.Color.White
        Me.txtAuthNum.Location = New System.Drawing.Point(69, 12)
        Me.txtAuthNum.Name = "txtAuthNum"
        Me.txtAuthNum.PreventEnterBeep = True
        Me.txtAuthNum.Size = New System.Drawing.Size(116, 21)
        Me.txtAuthNum.TabIndex = 6
        'cmdCashCancel
        Me.cmdCashCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCashCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdCashCancel.Location = New System.Drawing.Point(195, 12)
        Me.cmdCashCancel.Name = "cmdCashCancel"
        Me.cmdCashCancel.Size = New System.Drawing.Size(89, 23)
        Me.cmdCashCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCashCancel.Symbol = ChrW(&HF01E)
        Me.cmdCashCancel.SymbolColor = System.Drawing.Color.Brown
        Me.cmdCashCancel.SymbolSize = 13.0!
        Me.cmdCashCancel.TabIndex = 8
        Me.cmdCashCancel.Text = "승인취소"
        Me.cmdCashCancel.TextColor = System.Drawing.Color.Navy
        Me.cmdCashCancel.Visible = False
        'grpAuthCard
        Me.grpAuthCard.BackColor = System.Drawing.Color.Transparent
        Me.grpAuthCard.CanvasColor = System.Drawing.SystemColors.Control
        Me.grpAuthCard.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.grpAuthCard.Controls.Add(Me.txtHalbu)
        Me.grpAuthCard.Controls.Add(Me.txtCardNm)
        Me.grpAuthCard.Controls.Add(Me.LabelX25)
        Me.grpAuthCard.Controls.Add(Me.LabelX26)
        Me.grpAuthCard.Controls.Add(Me.LabelX24)
        Me.grpAuthCard.Controls.Add(Me.txtCardAuth)
        Me.grpAuthCard.Controls.Add(Me.cmdCardCancel)
        Me.grpAuthCard.DisabledBackColor = System.Drawing.Color.Empty
        Me.grpAuthCard.Location = New System.Drawing.Point(6, 4)
        Me.grpAuthCard.Name = "grpAuthCard"
        Me.grpAuthCard.Size = New System.Drawing.Size(296, 95)
        Me.grpAuthCard.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grpAuthCard.Style.BackColorGradientAngle = 90
        Me.grpAuthCard.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grpAuthCard.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpAuthCard.Style.BorderBottomWidth = 1
        Me.grpAuthCard.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grpAuthCard.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpAuthCard.Style.BorderLeftWidth = 1
        Me.grpAuthCard.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpAuthCard.Style.BorderRightWidth = 1
        Me.grpAuthCard.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpAuthCard.Style.BorderTopWidth = 1
        Me.grpAuthCard.Style.CornerDiameter = 4
        Me.grpAuthCard.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grpAuthCard.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grpAuthCard.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.grpAuthCard.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grpAuthCard.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grpAuthCard.TabIndex = 20
        Me.grpAuthCard.Text = "카드승인내역"
        'txtHalbu
        Me.txtHalbu.Border.Class = "TextBoxBorder"
        Me.txtHalbu.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHalbu.DisabledBackColor = System.Drawing.Color.White
        Me.txtHalbu.Location = New System.Drawing.Point(253, 9)
        Me.txtHalbu.Name = "txtHalbu"
        Me.txtHalbu.PreventEnterBeep = True
        Me.txtHalbu.Size = New System.Drawing.Size(30, 21)
        Me.txtHalbu.TabIndex = 16
        'txtCardNm
        Me.txtCardNm.Border.Class = "TextBoxBorder"
        Me.txtCardNm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCardNm.DisabledBackColor = System.Drawing.Color.White
        Me.txtCardNm.Location = New System.Drawing.Point(69, 9)
        Me.txtCardNm.Name = "txtCardNm"
        Me.txtCardNm.PreventEnterBeep = True
        Me.txtCardNm.Size = New System.Drawing.Size(116, 21)
        Me.txtCardNm.TabIndex = 13
        'LabelX25
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Location = New System.Drawing.Point(8, 37)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(56, 18)
        Me.LabelX25.TabIndex = 10
        Me.LabelX25.Text = "승인번호"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX26
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Location = New System.Drawing.Point(8, 9)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(56, 18)
        Me.LabelX26.TabIndex = 9
        Me.LabelX26.Text = "카드사명"
        Me.LabelX26.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX24
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Location = New System.Drawing.Point(195, 9)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(56, 18)
        Me.LabelX24.TabIndex = 11
        Me.LabelX24.Text = "할부기간"
        Me.LabelX24.TextAlignment = System.Drawing.StringAlignment.Center
        'txtCardAuth
        Me.txtCardAuth.Border.Class = "TextBoxBorder"
        Me.txtCardAuth.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCardAuth.DisabledBackColor = System.Drawing.Color.White
        Me.txtCardAuth.Location = New System.Drawing.Point(69, 37)
        Me.txtCardAuth.Name = "txtCardAuth"
        Me.txtCardAuth.PreventEnterBeep = True
        Me.txtCardAuth.Size = New System.Drawing.Size(116, 21)
        Me.txtCardAuth.TabIndex = 12
        'cmdCardCancel
        Me.cmdCardCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCardCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdCardCancel.Location = New System.Drawing.Point(194, 35)
        Me.cmdCardCancel.Name = "cmdCardCancel"
        Me.cmdCardCancel.Size = New System.Drawing.Size(89, 26)
        Me.cmdCardCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCardCancel.Symbol = ChrW(&HF01E)
        Me.cmdCardCancel.SymbolColor = System.Drawing.Color.Brown
        Me.cmdCardCancel.SymbolSize = 13.0!
        Me.cmdCardCancel.TabIndex = 15
        Me.cmdCardCancel.Text = "승인취소"
        Me.cmdCardCancel.TextColor = System.Drawing.Color.Black
        Me.cmdCardCancel.Visible = False
        'SuperTabItem9
        Me.SuperTabItem9.AttachedControl = Me.SuperTabControlPanel9
        Me.SuperTabItem9.FixedTabSize = New System.Drawing.Size(0, 26)
        Me.SuperTabItem9.GlobalItem = False
        Me.SuperTabItem9.Name = "SuperTabItem9"
        Me.SuperTabItem9.Text = "현금/카드 승인내역"
        'SuperTabControl5
        Me.SuperTabControl5.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl5.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl5.ControlBox.MenuBox.Visible = False
        Me.SuperTabControl5.ControlBox.Name = ""
        Me.SuperTabControl5.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl5.ControlBox.MenuBox, Me.SuperTabControl5.ControlBox.CloseBox})
        Me.SuperTabControl5.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.SuperTabControl5.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl5.Name = "SuperTabControl5"
        Me.SuperTabControl5.ReorderTabsEnabled = True
        Me.SuperTabControl5.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl5.SelectedTabIndex = 0
        Me.SuperTabControl5.Size = New System.Drawing.Size(303, 215)
        Me.SuperTabControl5.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.SuperTabControl5.TabIndex = 332
        Me.SuperTabControl5.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem5})
        SuperTabLinearGradientColorTable4.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(252, Byte), Integer))}
        SuperTabColorTable2.Background = SuperTabLinearGradientColorTable4
        Me.SuperTabControl5.TabStripColor = SuperTabColorTable2
        Me.SuperTabControl5.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl5.Text = "SuperTabControl5"
        'SuperTabControlPanel5
        Me.SuperTabControlPanel5.Controls.Add(Me.SunapDatePicker)
        Me.SuperTabControlPanel5.Controls.Add(Me.chkBank)
        Me.SuperTabControlPanel5.Controls.Add(Me.grpBank)
        Me.SuperTabControlPanel5.Controls.Add(Me.cmbMagamgu)
        Me.SuperTabControlPanel5.Controls.Add(Me.cmbSunapgu)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX11)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX15)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX14)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        SuperTabLinearGradientColorTable5.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(238, Byte), Integer))}
        SuperTabPanelItemColorTable3.Background = SuperTabLinearGradientColorTable5
        SuperTabPanelColorTable3.Default = SuperTabPanelItemColorTable3
        Me.SuperTabControlPanel5.PanelColor = SuperTabPanelColorTable3
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(303, 187)
        Me.SuperTabControlPanel5.TabIndex = 1
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        'SunapDatePicker
        Me.SunapDatePicker.Enabled = False
        Me.SunapDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.SunapDatePicker.Location = New System.Drawing.Point(71, 100)
        Me.SunapDatePicker.Name = "SunapDatePicker"
        Me.SunapDatePicker.Size = New System.Drawing.Size(91, 21)
        Me.SunapDatePicker.TabIndex = 402
        'chkBank
        Me.chkBank.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkBank.Location = New System.Drawing.Point(13, 6)
        Me.chkBank.Name = "chkBank"
        Me.chkBank.Size = New System.Drawing.Size(75, 18)
        Me.chkBank.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkBank.TabIndex = 6
        Me.chkBank.Text = "통장입금"
        'grpBank
        Me.grpBank.Controls.Add(Me.dtpBankDate)
        Me.grpBank.Controls.Add(Me.LabelX10)
        Me.grpBank.Controls.Add(Me.LabelX13)
        Me.grpBank.Controls.Add(Me.txtPerson)
        Me.grpBank.Controls.Add(Me.LabelX12)
        Me.grpBank.Controls.Add(Me.cmbBank)
        Me.grpBank.Enabled = False
        Me.grpBank.Location = New System.Drawing.Point(4, 7)
        Me.grpBank.Name = "grpBank"
        Me.grpBank.Size = New System.Drawing.Size(294, 80)
        Me.grpBank.TabIndex = 8
        Me.grpBank.TabStop = False
        'dtpBankDate
        Me.dtpBankDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBankDate.Location = New System.Drawing.Point(67, 53)
        Me.dtpBankDate.Name = "dtpBankDate"
        Me.dtpBankDate.Size = New System.Drawing.Size(91, 21)
        Me.dtpBankDate.TabIndex = 401
        'LabelX10
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(7, 26)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(56, 18)
        Me.LabelX10.TabIndex = 8
        Me.LabelX10.Text = "통장선택"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX13
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(173, 53)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(44, 18)
        Me.LabelX13.TabIndex = 9
        Me.LabelX13.Text = "입금자"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        'txtPerson
        Me.txtPerson.Border.Class = "TextBoxBorder"
        Me.txtPerson.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPerson.Location = New System.Drawing.Point(219, 51)
        Me.txtPerson.Name = "txtPerson"
        Me.txtPerson.PreventEnterBeep = True
        Me.txtPerson.Size = New System.Drawing.Size(66, 21)
        Me.txtPerson.TabIndex = 12
        'LabelX12
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(7, 50)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(56, 18)
        Me.LabelX12.TabIndex = 10
        Me.LabelX12.Text = "입금일자"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        'cmbBank
        Me.cmbBank.DisplayMember = "Text"
        Me.cmbBank.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBank.DropDownWidth = 250
        Me.cmbBank.EnablePopupResize = False
        Me.cmbBank.FormattingEnabled = True
        Me.cmbBank.ItemHeight = 16
        Me.cmbBank.Location = New System.Drawing.Point(67, 24)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.PopupCloseButtonVisible = False
        Me.cmbBank.Size = New System.Drawing.Size(189, 22)
        Me.cmbBank.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbBank.TabIndex = 11
        'cmbMagamgu
        Me.cmbMagamgu.DisplayMember = "Text"
        Me.cmbMagamgu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMagamgu.FormattingEnabled = True
        Me.cmbMagamgu.ItemHeight = 15
        Me.cmbMagamgu.Location = New System.Drawing.Point(72, 151)
        Me.cmbMagamgu.Name = "cmbMagamgu"
        Me.cmbMagamgu.Size = New System.Drawing.Size(80, 21)
        Me.cmbMagamgu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbMagamgu.TabIndex = 5
        'cmbSunapgu
        Me.cmbSunapgu.DisplayMember = "Text"
        Me.cmbSunapgu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSunapgu.FormattingEnabled = True
        Me.cmbSunapgu.ItemHeight = 15
        Me.cmbSunapgu.Location = New System.Drawing.Point(72, 125)
        Me.cmbSunapgu.Name = "cmbSunapgu"
        Me.cmbSunapgu.Size = New System.Drawing.Size(80, 21)
        Me.cmbSunapgu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSunapgu.TabIndex = 5
        'LabelX11
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(13, 100)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(56, 18)
        Me.LabelX11.TabIndex = 1
        Me.LabelX11.Text = "수납일자"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX15
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(13, 154)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(56, 18)
        Me.LabelX15.TabIndex = 1
        Me.LabelX15.Text = "마감구분"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX14
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Location = New System.Drawing.Point(13, 127)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(56, 18)
        Me.LabelX14.TabIndex = 1
        Me.LabelX14.Text = "수납구분"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        'SuperTabItem5
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.FixedTabSize = New System.Drawing.Size(0, 26)
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "수납내역"
        Me.SuperTabItem5.TextAlignment = New System.Nullable(Of DevComponents.DotNetBar.eItemAlignment)(DevComponents.DotNetBar.eItemAlignment.Near)
        'TabItem3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "기간별조회"
        'MainPanel
        Me.MainPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.MainPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MainPanel.Controls.Add(Me.NewPanel)
        Me.MainPanel.Controls.Add(Me.pnlPrev)
        Me.MainPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.MainPanel.Location = New System.Drawing.Point(0, 95)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(625, 536)
        Me.MainPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.MainPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.MainPanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.MainPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.MainPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.MainPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.MainPanel.Style.GradientAngle = 90
        Me.MainPanel.TabIndex = 267
        Me.MainPanel.Text = "PanelEx3"
        'NewPanel
        Me.NewPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.NewPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.NewPanel.Controls.Add(Me.SuperTabControl4)
        Me.NewPanel.Controls.Add(Me.SuperTabControl3)
        Me.NewPanel.DisabledBackColor = System.Drawing.Color.Empty
        Me.NewPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.NewPanel.Location = New System.Drawing.Point(303, 0)
        Me.NewPanel.Name = "NewPanel"
        Me.NewPanel.Size = New System.Drawing.Size(322, 536)
        Me.NewPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.NewPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.NewPanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.NewPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.NewPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.NewPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.NewPanel.Style.GradientAngle = 90
        Me.NewPanel.TabIndex = 22
        'SuperTabControl4
        Me.SuperTabControl4.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl4.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl4.ControlBox.MenuBox.Visible = False
        Me.SuperTabControl4.ControlBox.Name = ""
        Me.SuperTabControl4.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl4.ControlBox.MenuBox, Me.SuperTabControl4.ControlBox.CloseBox})
        Me.SuperTabControl4.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl4.Location = New System.Drawing.Point(0, 432)
        Me.SuperTabControl4.Name = "SuperTabControl4"
        Me.SuperTabControl4.ReorderTabsEnabled = True
        Me.SuperTabControl4.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl4.SelectedTabIndex = 0
        Me.SuperTabControl4.Size = New System.Drawing.Size(322, 104)
        Me.SuperTabControl4.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.SuperTabControl4.TabIndex = 3
        Me.SuperTabControl4.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4})
        SuperTabLinearGradientColorTable6.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(252, Byte), Integer))}
        SuperTabColorTable3.Background = SuperTabLinearGradientColorTable6
        Me.SuperTabControl4.TabStripColor = SuperTabColorTable3
        Me.SuperTabControl4.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl4.Text = "SuperTabControl4"
        'SuperTabControlPanel4
        Me.SuperTabControlPanel4.Controls.Add(Me.txtChamgoA)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        SuperTabLinearGradientColorTable7.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(238, Byte), Integer))}
        SuperTabPanelItemColorTable4.Background = SuperTabLinearGradientColorTable7
        SuperTabPanelColorTable4.Default = SuperTabPanelItemColorTable4
        Me.SuperTabControlPanel4.PanelColor = SuperTabPanelColorTable4
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(322, 76)
        Me.SuperTabControlPanel4.TabIndex = 1
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        'txtChamgoA
        Me.txtChamgoA.Border.Class = "TextBoxBorder"
        Me.txtChamgoA.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChamgoA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtChamgoA.Location = New System.Drawing.Point(0, 0)
        Me.txtChamgoA.Multiline = True
        Me.txtChamgoA.Name = "txtChamgoA"
        Me.txtChamgoA.PreventEnterBeep = True
        Me.txtChamgoA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChamgoA.Size = New System.Drawing.Size(322, 76)
        Me.txtChamgoA.TabIndex = 2
        'SuperTabItem4
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.FixedTabSize = New System.Drawing.Size(0, 26)
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "요양기관임의 활용"
        'SuperTabControl3
        Me.SuperTabControl3.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl3.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl3.ControlBox.MenuBox.Visible = False
        Me.SuperTabControl3.ControlBox.Name = ""
        Me.SuperTabControl3.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl3.ControlBox.MenuBox, Me.SuperTabControl3.ControlBox.CloseBox})
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl3.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl3.Name = "SuperTabControl3"
        Me.SuperTabControl3.ReorderTabsEnabled = True
        Me.SuperTabControl3.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl3.SelectedTabIndex = 1
        Me.SuperTabControl3.Size = New System.Drawing.Size(322, 432)
        Me.SuperTabControl3.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.SuperTabControl3.TabIndex = 2
        Me.SuperTabControl3.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.chkCardManual})
        SuperTabLinearGradientColorTable8.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(252, Byte), Integer))}
        SuperTabColorTable4.Background = SuperTabLinearGradientColorTable8
        Me.SuperTabControl3.TabStripColor = SuperTabColorTable4
        Me.SuperTabControl3.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl3.Text = "SuperTabControl3"
        'SuperTabControlPanel3
        Me.SuperTabControlPanel3.Controls.Add(Me.sprAfter)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(322, 404)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        'sprAfter
        Me.sprAfter.AccessibleDescription = "sprAfter, Sheet1, Row 0, Column 0"
        Me.sprAfter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprAfter.EditModeReplace = True
        Me.sprAfter.FocusRenderer = EnhancedFocusIndicatorRenderer4
        Me.sprAfter.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprAfter.HorizontalScrollBar.Name = ""
        Me.sprAfter.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.sprAfter.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprAfter.Location = New System.Drawing.Point(0, 0)
        Me.sprAfter.Name = "sprAfter"
        Me.sprAfter.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAfter_Sheet1})
        Me.sprAfter.Size = New System.Drawing.Size(322, 404)
        Me.sprAfter.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprAfter.TabIndex = 1
        Me.sprAfter.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        'sprAfter_Sheet1
        Me.sprAfter_Sheet1.Reset()
        Me.sprAfter_Sheet1.SheetName = "Sheet1"
        Me.sprAfter_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAfter_Sheet1.ColumnCount = 4
        Me.sprAfter_Sheet1.RowCount = 19
        Me.sprAfter_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprAfter_Sheet1.Cells.Get(0, 0).CellType = TextCellType1
        Me.sprAfter_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(0, 0).Value = "         진료총액             " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(①+②+③+④+⑤)"
        TextCellType2.Multiline = True
        Me.sprAfter_Sheet1.Cells.Get(0, 1).CellType = TextCellType2
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 1000000000.0R
        NumberCellType1.MinimumValue = -1000000000.0R
        NumberCellType1.ReadOnly = True
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(0, 3).CellType = NumberCellType1
        Me.sprAfter_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprAfter_Sheet1.Cells.Get(1, 0).CellType = TextCellType3
        Me.sprAfter_Sheet1.Cells.Get(1, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(1, 0).Value = "         환자부담            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(①-⑥)+③+④+⑤)"
        TextCellType4.Multiline = True
        Me.sprAfter_Sheet1.Cells.Get(1, 1).CellType = TextCellType4
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 1000000000.0R
        NumberCellType2.MinimumValue = -1000000000.0R
        NumberCellType2.ReadOnly = True
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(1, 3).CellType = NumberCellType2
        Me.sprAfter_Sheet1.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(2, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(2, 0).Value = "장애인/생활유지비"
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 1000000000.0R
        NumberCellType3.MinimumValue = -1000000000.0R
        NumberCellType3.ReadOnly = True
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(2, 3).CellType = NumberCellType3
        Me.sprAfter_Sheet1.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(2, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(3, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(3, 0).Value = "지원금"
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 1000000000.0R
        NumberCellType4.MinimumValue = -1000000000.0R
        NumberCellType4.ReadOnly = True
        NumberCellType4.Separator = ","
        NumberCellType4.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(3, 3).CellType = NumberCellType4
        Me.sprAfter_Sheet1.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType1.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.sprAfter_Sheet1.Cells.Get(4, 0).CellType = GeneralCellType1
        Me.sprAfter_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(4, 0).RowSpan = 4
        Me.sprAfter_Sheet1.Cells.Get(4, 0).Value = "수납금액"
        Me.sprAfter_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(4, 1).Value = "카드"
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Picture = CType(resources.GetObject("ButtonCellType1.Picture"), System.Drawing.Image)
        Me.sprAfter_Sheet1.Cells.Get(4, 2).CellType = ButtonCellType1
        Me.sprAfter_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.Beige
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 1000000000.0R
        NumberCellType5.MinimumValue = -1000000000.0R
        NumberCellType5.Separator = ","
        NumberCellType5.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(4, 3).CellType = NumberCellType5
        Me.sprAfter_Sheet1.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(4, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(5, 1).Value = "현금영수증"
        Me.sprAfter_Sheet1.Cells.Get(5, 2).CellType = ButtonCellType1
        Me.sprAfter_Sheet1.Cells.Get(5, 3).BackColor = System.Drawing.Color.Beige
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 1000000000.0R
        NumberCellType6.MinimumValue = -1000000000.0R
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(5, 3).CellType = NumberCellType6
        Me.sprAfter_Sheet1.Cells.Get(5, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(5, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(6, 1).Value = "현금"
        Me.sprAfter_Sheet1.Cells.Get(6, 2).CellType = ButtonCellType1
        Me.sprAfter_Sheet1.Cells.Get(6, 3).BackColor = System.Drawing.Color.Beige
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 1000000000.0R
        NumberCellType7.MinimumValue = -1000000000.0R
        NumberCellType7.Separator = ","
        NumberCellType7.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(6, 3).CellType = NumberCellType7
        Me.sprAfter_Sheet1.Cells.Get(6, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(6, 3).Value = ""
        Me.sprAfter_Sheet1.Cells.Get(6, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(7, 1).Value = "계"
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 1000000000.0R
        NumberCellType8.MinimumValue = -1000000000.0R
        NumberCellType8.ReadOnly = True
        NumberCellType8.Separator = ","
        NumberCellType8.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(7, 3).CellType = NumberCellType8
        Me.sprAfter_Sheet1.Cells.Get(7, 3).Formula = "SUM(R[-3]C:R[-1]C)"
        Me.sprAfter_Sheet1.Cells.Get(7, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(7, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(8, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(8, 0).Value = "할인금액"
        Me.sprAfter_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.Color.Beige
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 1000000000.0R
        NumberCellType9.MinimumValue = -1000000000.0R
        NumberCellType9.Separator = ","
        NumberCellType9.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(8, 3).CellType = NumberCellType9
        Me.sprAfter_Sheet1.Cells.Get(8, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(8, 3).Value = ""
        Me.sprAfter_Sheet1.Cells.Get(8, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.PaleTurquoise
        Me.sprAfter_Sheet1.Cells.Get(9, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(9, 0).Value = "할인사유"
        Me.sprAfter_Sheet1.Cells.Get(9, 3).BackColor = System.Drawing.Color.Beige
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        Me.sprAfter_Sheet1.Cells.Get(9, 3).CellType = ComboBoxCellType1
        Me.sprAfter_Sheet1.Cells.Get(9, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAfter_Sheet1.Cells.Get(9, 3).Tag = "할인사유"
        Me.sprAfter_Sheet1.Cells.Get(9, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(10, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(10, 0).Value = "미수금액"
        Me.sprAfter_Sheet1.Cells.Get(10, 3).BackColor = System.Drawing.Color.Beige
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 1000000000.0R
        NumberCellType10.MinimumValue = -1000000000.0R
        NumberCellType10.Separator = ","
        NumberCellType10.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(10, 3).CellType = NumberCellType10
        Me.sprAfter_Sheet1.Cells.Get(10, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(10, 3).Value = ""
        Me.sprAfter_Sheet1.Cells.Get(10, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.PaleTurquoise
        Me.sprAfter_Sheet1.Cells.Get(11, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(11, 0).Value = "미수사유"
        Me.sprAfter_Sheet1.Cells.Get(11, 3).BackColor = System.Drawing.Color.Beige
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        Me.sprAfter_Sheet1.Cells.Get(11, 3).CellType = ComboBoxCellType2
        Me.sprAfter_Sheet1.Cells.Get(11, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAfter_Sheet1.Cells.Get(11, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(12, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(12, 0).Value = "영수금액"
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 1000000000.0R
        NumberCellType11.MinimumValue = -1000000000.0R
        NumberCellType11.Separator = ","
        NumberCellType11.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(12, 3).CellType = NumberCellType11
        Me.sprAfter_Sheet1.Cells.Get(12, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAfter_Sheet1.Cells.Get(12, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(13, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(13, 0).Value = "수납확인"
        Me.sprAfter_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.Color.Beige
        Me.sprAfter_Sheet1.Cells.Get(13, 3).CellType = TextCellType5
        Me.sprAfter_Sheet1.Cells.Get(13, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAfter_Sheet1.Cells.Get(13, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(14, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(14, 0).Value = "공급가액"
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 1000000000.0R
        NumberCellType12.MinimumValue = -1000000000.0R
        NumberCellType12.ReadOnly = True
        NumberCellType12.Separator = ","
        NumberCellType12.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(14, 3).CellType = NumberCellType12
        Me.sprAfter_Sheet1.Cells.Get(14, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(14, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(15, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(15, 0).Value = "부가세액"
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 1000000000.0R
        NumberCellType13.MinimumValue = -1000000000.0R
        NumberCellType13.ReadOnly = True
        NumberCellType13.Separator = ","
        NumberCellType13.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(15, 3).CellType = NumberCellType13
        Me.sprAfter_Sheet1.Cells.Get(15, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(15, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(16, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(16, 0).Value = "수납금액"
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 1000000000.0R
        NumberCellType14.MinimumValue = -1000000000.0R
        NumberCellType14.ReadOnly = True
        NumberCellType14.Separator = ","
        NumberCellType14.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(16, 3).CellType = NumberCellType14
        Me.sprAfter_Sheet1.Cells.Get(16, 3).Formula = "R[-9]C"
        Me.sprAfter_Sheet1.Cells.Get(16, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(16, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(17, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(17, 0).Value = "기수납액"
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 1000000000.0R
        NumberCellType15.MinimumValue = -1000000000.0R
        NumberCellType15.ReadOnly = True
        NumberCellType15.Separator = ","
        NumberCellType15.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(17, 3).CellType = NumberCellType15
        Me.sprAfter_Sheet1.Cells.Get(17, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(17, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(18, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.Cells.Get(18, 0).Value = "남은금액"
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 1000000000.0R
        NumberCellType16.MinimumValue = -1000000000.0R
        NumberCellType16.ReadOnly = True
        NumberCellType16.Separator = ","
        NumberCellType16.ShowSeparator = True
        Me.sprAfter_Sheet1.Cells.Get(18, 3).CellType = NumberCellType16
        Me.sprAfter_Sheet1.Cells.Get(18, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.Cells.Get(18, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprAfter_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprAfter_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprAfter_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprAfter_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprAfter_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.sprAfter_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "금액"
        Me.sprAfter_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprAfter_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprAfter_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.Columns.Get(0).Label = "항목"
        Me.sprAfter_Sheet1.Columns.Get(0).Tag = "항목1"
        Me.sprAfter_Sheet1.Columns.Get(0).Width = 30.0!
        Me.sprAfter_Sheet1.Columns.Get(1).Tag = "항목2"
        Me.sprAfter_Sheet1.Columns.Get(1).Width = 125.0!
        Me.sprAfter_Sheet1.Columns.Get(2).Tag = "항목3"
        Me.sprAfter_Sheet1.Columns.Get(2).Width = 21.0!
        Me.sprAfter_Sheet1.Columns.Get(3).Label = "금액"
        Me.sprAfter_Sheet1.Columns.Get(3).Tag = "금액"
        Me.sprAfter_Sheet1.Columns.Get(3).Width = 140.0!
        Me.sprAfter_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.DefaultStyle.Locked = False
        Me.sprAfter_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprAfter_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.DisplayZero = False
        Me.sprAfter_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprAfter_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprAfter_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprAfter_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprAfter_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprAfter_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprAfter_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprAfter_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAfter_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAfter_Sheet1.Protect = True
        Me.sprAfter_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprAfter_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprAfter_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprAfter_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.RowHeader.Visible = False
        Me.sprAfter_Sheet1.Rows.Get(0).Height = 32.0!
        Me.sprAfter_Sheet1.Rows.Get(0).Tag = "진료총액"
        Me.sprAfter_Sheet1.Rows.Get(1).Height = 31.0!
        Me.sprAfter_Sheet1.Rows.Get(1).Tag = "환자부담"
        Me.sprAfter_Sheet1.Rows.Get(2).Tag = "장애인의료비"
        Me.sprAfter_Sheet1.Rows.Get(3).Tag = "지원금"
        Me.sprAfter_Sheet1.Rows.Get(4).Tag = "카드"
        Me.sprAfter_Sheet1.Rows.Get(5).Tag = "현금영수증"
        Me.sprAfter_Sheet1.Rows.Get(6).Tag = "현금"
        Me.sprAfter_Sheet1.Rows.Get(7).Tag = "계"
        Me.sprAfter_Sheet1.Rows.Get(8).Tag = "할인금액"
        Me.sprAfter_Sheet1.Rows.Get(9).Tag = "할인사유"
        Me.sprAfter_Sheet1.Rows.Get(10).Tag = "미수금액"
        Me.sprAfter_Sheet1.Rows.Get(11).Tag = "미수사유"
        Me.sprAfter_Sheet1.Rows.Get(12).Tag = "영수금액"
        Me.sprAfter_Sheet1.Rows.Get(13).Tag = "수납확인"
        Me.sprAfter_Sheet1.Rows.Get(14).Tag = "공급가액"
        Me.sprAfter_Sheet1.Rows.Get(15).Tag = "부가세액"
        Me.sprAfter_Sheet1.Rows.Get(16).Tag = "수납금액"
        Me.sprAfter_Sheet1.Rows.Get(17).Tag = "기수납액"
        Me.sprAfter_Sheet1.Rows.Get(18).Tag = "남은금액"
        Me.sprAfter_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprAfter_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprAfter_Sheet1.SheetCornerStyle.Locked = False
        Me.sprAfter_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprAfter_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprAfter_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprAfter_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'SuperTabItem3
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.FixedTabSize = New System.Drawing.Size(0, 26)
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "변경후"
        'chkCardManual
        Me.chkCardManual.Name = "chkCardManual"
        Me.chkCardManual.Text = "카드수기전표"
        Me.chkCardManual.TextColor = System.Drawing.Color.Blue
        Me.chkCardManual.Visible = False
        'pnlPrev
        Me.pnlPrev.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlPrev.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlPrev.Controls.Add(Me.SuperTabControl2)
        Me.pnlPrev.Controls.Add(Me.SuperTabControl1)
        Me.pnlPrev.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlPrev.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlPrev.Location = New System.Drawing.Point(0, 0)
        Me.pnlPrev.Name = "pnlPrev"
        Me.pnlPrev.Size = New System.Drawing.Size(303, 536)
        Me.pnlPrev.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlPrev.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlPrev.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlPrev.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlPrev.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlPrev.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlPrev.Style.GradientAngle = 90
        Me.pnlPrev.TabIndex = 18
        'SuperTabControl2
        Me.SuperTabControl2.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl2.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl2.ControlBox.MenuBox.Visible = False
        Me.SuperTabControl2.ControlBox.Name = ""
        Me.SuperTabControl2.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl2.ControlBox.MenuBox, Me.SuperTabControl2.ControlBox.CloseBox})
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl2.Location = New System.Drawing.Point(0, 432)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = True
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(303, 104)
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.SuperTabControl2.TabIndex = 1
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem2})
        SuperTabLinearGradientColorTable9.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(252, Byte), Integer))}
        SuperTabColorTable5.Background = SuperTabLinearGradientColorTable9
        Me.SuperTabControl2.TabStripColor = SuperTabColorTable5
        Me.SuperTabControl2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl2.Text = "SuperTabControl2"
        'SuperTabControlPanel2
        Me.SuperTabControlPanel2.CanvasColor = System.Drawing.Color.Transparent
        Me.SuperTabControlPanel2.Controls.Add(Me.txtChamgoB)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        SuperTabLinearGradientColorTable10.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(238, Byte), Integer))}
        SuperTabPanelItemColorTable5.Background = SuperTabLinearGradientColorTable10
        SuperTabPanelColorTable5.Default = SuperTabPanelItemColorTable5
        Me.SuperTabControlPanel2.PanelColor = SuperTabPanelColorTable5
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(303, 76)
        Me.SuperTabControlPanel2.TabIndex = 1
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        'txtChamgoB
        Me.txtChamgoB.Border.Class = "TextBoxBorder"
        Me.txtChamgoB.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChamgoB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtChamgoB.Location = New System.Drawing.Point(0, 0)
        Me.txtChamgoB.Multiline = True
        Me.txtChamgoB.Name = "txtChamgoB"
        Me.txtChamgoB.PreventEnterBeep = True
        Me.txtChamgoB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChamgoB.Size = New System.Drawing.Size(303, 76)
        Me.txtChamgoB.TabIndex = 2
        'SuperTabItem2
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.FixedTabSize = New System.Drawing.Size(0, 26)
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "요양기관임의활용"
        'SuperTabControl1
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Visible = False
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(303, 432)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1})
        SuperTabLinearGradientColorTable11.Colors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(252, Byte), Integer))}
        SuperTabColorTable6.Background = SuperTabLinearGradientColorTable11
        Me.SuperTabControl1.TabStripColor = SuperTabColorTable6
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl1.Text = "SuperTabControl1"
        'SuperTabControlPanel1
        Me.SuperTabControlPanel1.Controls.Add(Me.sprBefore)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(303, 404)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        'sprBefore
        Me.sprBefore.AccessibleDescription = "sprBefore, Sheet1, Row 0, Column 0"
        Me.sprBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBefore.FocusRenderer = EnhancedFocusIndicatorRenderer4
        Me.sprBefore.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBefore.HorizontalScrollBar.Name = ""
        Me.sprBefore.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprBefore.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBefore.Location = New System.Drawing.Point(0, 0)
        Me.sprBefore.Name = "sprBefore"
        Me.sprBefore.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBefore_Sheet1})
        Me.sprBefore.Size = New System.Drawing.Size(303, 404)
        Me.sprBefore.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprBefore.TabIndex = 0
        Me.sprBefore.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        'sprBefore_Sheet1
        Me.sprBefore_Sheet1.Reset()
        Me.sprBefore_Sheet1.SheetName = "Sheet1"
        Me.sprBefore_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBefore_Sheet1.ColumnCount = 4
        Me.sprBefore_Sheet1.RowCount = 19
        Me.sprBefore_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprBefore_Sheet1.Cells.Get(0, 0).CellType = TextCellType6
        Me.sprBefore_Sheet1.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(0, 0).Locked = False
        Me.sprBefore_Sheet1.Cells.Get(0, 0).Value = "         진료총액            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(①+②+③+④+⑤)"
        Me.sprBefore_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 1000000000.0R
        NumberCellType17.MinimumValue = -1000000000.0R
        NumberCellType17.Separator = ","
        NumberCellType17.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(0, 3).CellType = NumberCellType17
        Me.sprBefore_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprBefore_Sheet1.Cells.Get(1, 0).CellType = TextCellType7
        Me.sprBefore_Sheet1.Cells.Get(1, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(1, 0).Locked = False
        Me.sprBefore_Sheet1.Cells.Get(1, 0).Value = "          환자부담           " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(①-⑥)+③+④+⑤)"
        Me.sprBefore_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 1000000000.0R
        NumberCellType18.MinimumValue = -1000000000.0R
        NumberCellType18.Separator = ","
        NumberCellType18.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(1, 3).CellType = NumberCellType18
        Me.sprBefore_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(2, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(2, 0).Value = "장애인/생활유지비"
        Me.sprBefore_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 1000000000.0R
        NumberCellType19.MinimumValue = -1000000000.0R
        NumberCellType19.Separator = ","
        NumberCellType19.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(2, 3).CellType = NumberCellType19
        Me.sprBefore_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(2, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(3, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(3, 0).Value = "지원금"
        Me.sprBefore_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 1000000000.0R
        NumberCellType20.MinimumValue = -1000000000.0R
        NumberCellType20.Separator = ","
        NumberCellType20.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(3, 3).CellType = NumberCellType20
        Me.sprBefore_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType2.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.sprBefore_Sheet1.Cells.Get(4, 0).CellType = GeneralCellType2
        Me.sprBefore_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(4, 0).RowSpan = 4
        Me.sprBefore_Sheet1.Cells.Get(4, 0).Value = "수납금액"
        Me.sprBefore_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(4, 1).ColumnSpan = 2
        Me.sprBefore_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(4, 1).Value = "카드"
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 1000000000.0R
        NumberCellType21.MinimumValue = -1000000000.0R
        NumberCellType21.Separator = ","
        NumberCellType21.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(4, 3).CellType = NumberCellType21
        Me.sprBefore_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(4, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(5, 1).ColumnSpan = 2
        Me.sprBefore_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(5, 1).Value = "현금영수증"
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 1000000000.0R
        NumberCellType22.MinimumValue = -1000000000.0R
        NumberCellType22.Separator = ","
        NumberCellType22.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(5, 3).CellType = NumberCellType22
        Me.sprBefore_Sheet1.Cells.Get(5, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(5, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(5, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(6, 1).ColumnSpan = 2
        Me.sprBefore_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(6, 1).Value = "현금"
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 1000000000.0R
        NumberCellType23.MinimumValue = -1000000000.0R
        NumberCellType23.Separator = ","
        NumberCellType23.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(6, 3).CellType = NumberCellType23
        Me.sprBefore_Sheet1.Cells.Get(6, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(6, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(6, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(7, 1).ColumnSpan = 2
        Me.sprBefore_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(7, 1).Value = "계"
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 1000000000.0R
        NumberCellType24.MinimumValue = -1000000000.0R
        NumberCellType24.Separator = ","
        NumberCellType24.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(7, 3).CellType = NumberCellType24
        Me.sprBefore_Sheet1.Cells.Get(7, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(7, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(7, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(8, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(8, 0).Value = "할인금액"
        Me.sprBefore_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 1000000000.0R
        NumberCellType25.MinimumValue = -1000000000.0R
        NumberCellType25.Separator = ","
        NumberCellType25.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(8, 3).CellType = NumberCellType25
        Me.sprBefore_Sheet1.Cells.Get(8, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(8, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(9, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(9, 0).Value = "할인사유"
        Me.sprBefore_Sheet1.Cells.Get(9, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(9, 3).CellType = TextCellType8
        Me.sprBefore_Sheet1.Cells.Get(9, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(9, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBefore_Sheet1.Cells.Get(9, 3).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(9, 3).Value = ""
        Me.sprBefore_Sheet1.Cells.Get(9, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(10, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(10, 0).Value = "미수금액"
        Me.sprBefore_Sheet1.Cells.Get(10, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 1000000000.0R
        NumberCellType26.MinimumValue = -1000000000.0R
        NumberCellType26.Separator = ","
        NumberCellType26.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(10, 3).CellType = NumberCellType26
        Me.sprBefore_Sheet1.Cells.Get(10, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(10, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(11, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(11, 0).Value = "미수사유"
        Me.sprBefore_Sheet1.Cells.Get(11, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(11, 3).CellType = TextCellType9
        Me.sprBefore_Sheet1.Cells.Get(11, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(11, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBefore_Sheet1.Cells.Get(11, 3).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(11, 3).Value = ""
        Me.sprBefore_Sheet1.Cells.Get(11, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(12, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(12, 0).Value = "영수금액"
        Me.sprBefore_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 1000000000.0R
        NumberCellType27.MinimumValue = -1000000000.0R
        NumberCellType27.Separator = ","
        NumberCellType27.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(12, 3).CellType = NumberCellType27
        Me.sprBefore_Sheet1.Cells.Get(12, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(12, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(13, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(13, 0).Value = "수납확인"
        Me.sprBefore_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(13, 3).CellType = TextCellType10
        Me.sprBefore_Sheet1.Cells.Get(13, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(13, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprBefore_Sheet1.Cells.Get(13, 3).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(13, 3).Value = ""
        Me.sprBefore_Sheet1.Cells.Get(13, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(14, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(14, 0).Value = "공급가액"
        Me.sprBefore_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 1000000000.0R
        NumberCellType28.MinimumValue = -1000000000.0R
        NumberCellType28.Separator = ","
        NumberCellType28.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(14, 3).CellType = NumberCellType28
        Me.sprBefore_Sheet1.Cells.Get(14, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(14, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(15, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(15, 0).Value = "부가세액"
        Me.sprBefore_Sheet1.Cells.Get(15, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 1000000000.0R
        NumberCellType29.MinimumValue = -1000000000.0R
        NumberCellType29.Separator = ","
        NumberCellType29.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(15, 3).CellType = NumberCellType29
        Me.sprBefore_Sheet1.Cells.Get(15, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprBefore_Sheet1.Cells.Get(15, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(16, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(16, 0).Value = "수납금액"
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 1000000000.0R
        NumberCellType30.MinimumValue = -1000000000.0R
        NumberCellType30.Separator = ","
        NumberCellType30.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(16, 3).CellType = NumberCellType30
        Me.sprBefore_Sheet1.Cells.Get(16, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(17, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprBefore_Sheet1.Cells.Get(17, 0).Value = "기수납액"
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 1000000000.0R
        NumberCellType31.MinimumValue = -1000000000.0R
        NumberCellType31.Separator = ","
        NumberCellType31.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(17, 3).CellType = NumberCellType31
        Me.sprBefore_Sheet1.Cells.Get(17, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.Cells.Get(18, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.Cells.Get(18, 0).Value = "남은금액"
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 1000000000.0R
        NumberCellType32.MinimumValue = -1000000000.0R
        NumberCellType32.Separator = ","
        NumberCellType32.ShowSeparator = True
        Me.sprBefore_Sheet1.Cells.Get(18, 3).CellType = NumberCellType32
        Me.sprBefore_Sheet1.Cells.Get(18, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBefore_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBefore_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprBefore_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprBefore_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBefore_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBefore_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprBefore_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprBefore_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBefore_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprBefore_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.sprBefore_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "금액"
        Me.sprBefore_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBefore_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprBefore_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprBefore_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBefore_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.Columns.Get(0).Label = "항목"
        Me.sprBefore_Sheet1.Columns.Get(0).Tag = "항목1"
        Me.sprBefore_Sheet1.Columns.Get(0).Width = 30.0!
        Me.sprBefore_Sheet1.Columns.Get(1).Tag = "항목2"
        Me.sprBefore_Sheet1.Columns.Get(1).Width = 107.0!
        Me.sprBefore_Sheet1.Columns.Get(2).Tag = "항목3"
        Me.sprBefore_Sheet1.Columns.Get(2).Width = 20.0!
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 1000000000.0R
        NumberCellType33.MinimumValue = -1000000000.0R
        NumberCellType33.Separator = ","
        NumberCellType33.ShowSeparator = True
        Me.sprBefore_Sheet1.Columns.Get(3).CellType = NumberCellType33
        Me.sprBefore_Sheet1.Columns.Get(3).Label = "금액"
        Me.sprBefore_Sheet1.Columns.Get(3).Tag = "금액"
        Me.sprBefore_Sheet1.Columns.Get(3).Width = 140.0!
        Me.sprBefore_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBefore_Sheet1.DefaultStyle.Locked = False
        Me.sprBefore_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprBefore_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBefore_Sheet1.DisplayZero = False
        Me.sprBefore_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBefore_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprBefore_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprBefore_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBefore_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprBefore_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprBefore_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBefore_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprBefore_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = Nothing
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = Nothing
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        Me.sprBefore_Sheet1.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer1
        Me.sprBefore_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBefore_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprBefore_Sheet1.Protect = True
        Me.sprBefore_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBefore_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBefore_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprBefore_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprBefore_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBefore_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.RowHeader.Visible = False
        Me.sprBefore_Sheet1.Rows.Get(0).Height = 30.0!
        Me.sprBefore_Sheet1.Rows.Get(0).Tag = "진료총액"
        Me.sprBefore_Sheet1.Rows.Get(1).Height = 32.0!
        Me.sprBefore_Sheet1.Rows.Get(1).Tag = "환자부담"
        Me.sprBefore_Sheet1.Rows.Get(2).Tag = "장애인의료비"
        Me.sprBefore_Sheet1.Rows.Get(3).Tag = "지원금"
        Me.sprBefore_Sheet1.Rows.Get(4).Tag = "카드"
        Me.sprBefore_Sheet1.Rows.Get(5).Tag = "현금영수증"
        Me.sprBefore_Sheet1.Rows.Get(6).Tag = "현금"
        Me.sprBefore_Sheet1.Rows.Get(7).Tag = "계"
        Me.sprBefore_Sheet1.Rows.Get(8).Tag = "할인금액"
        Me.sprBefore_Sheet1.Rows.Get(9).Tag = "할인사유"
        Me.sprBefore_Sheet1.Rows.Get(10).Height = 19.0!
        Me.sprBefore_Sheet1.Rows.Get(10).Tag = "미수금액"
        Me.sprBefore_Sheet1.Rows.Get(11).Tag = "미수사유"
        Me.sprBefore_Sheet1.Rows.Get(12).Tag = "영수금액"
        Me.sprBefore_Sheet1.Rows.Get(13).Tag = "수납확인"
        Me.sprBefore_Sheet1.Rows.Get(14).Tag = "공급가액"
        Me.sprBefore_Sheet1.Rows.Get(15).Tag = "부가세액"
        Me.sprBefore_Sheet1.Rows.Get(16).Tag = "수납금액"
        Me.sprBefore_Sheet1.Rows.Get(17).Tag = "기수납액"
        Me.sprBefore_Sheet1.Rows.Get(18).Tag = "남은금액"
        Me.sprBefore_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBefore_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBefore_Sheet1.SheetCornerStyle.Locked = False
        Me.sprBefore_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprBefore_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBefore_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBefore_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'SuperTabItem1
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.FixedTabSize = New System.Drawing.Size(0, 26)
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "변경전"
        'frmSunapChange
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 847)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSunapChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "수납내역 변경"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.SuperTabControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl7.ResumeLayout(False)
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.GroupPanel3.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.SuperTabControlPanel9.ResumeLayout(False)
        Me.grpAuthCash.ResumeLayout(False)
        Me.grpAuthCash.PerformLayout()
        Me.grpAuthCard.ResumeLayout(False)
        Me.grpAuthCard.PerformLayout()
        CType(Me.SuperTabControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl5.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.SuperTabControlPanel5.PerformLayout()
        Me.grpBank.ResumeLayout(False)
        Me.grpBank.PerformLayout()
        Me.MainPanel.ResumeLayout(False)
        Me.NewPanel.ResumeLayout(False)
        CType(Me.SuperTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl4.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl3.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.sprAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAfter_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrev.ResumeLayout(False)
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.sprBefore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBefore_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

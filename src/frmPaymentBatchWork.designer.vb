Partial Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnSetting = New DevComponents.DotNetBar.ButtonX()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnBatch = New DevComponents.DotNetBar.ButtonX()
        Me.btnOneGaesan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExceptGaesan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBase = New DevComponents.DotNetBar.ButtonX()
        Me.btnPatientBase = New DevComponents.DotNetBar.ButtonItem()
        Me.btnInitial = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExcel = New DevComponents.DotNetBar.ButtonItem()
        Me.btnEtc = New DevComponents.DotNetBar.ButtonX()
        Me.btnBatchList = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBatchCareList = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCardList = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAdvanceKumakList = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMediHomeList = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmbSection = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.dtiYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tabBatch = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.chkEnd = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtDcKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCardKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCashYongKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCashKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.chkBank = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlCash = New System.Windows.Forms.Panel()
        Me.chkChange = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCheckNO = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlCardGu = New DevComponents.DotNetBar.PanelEx()
        Me.optCardGubun1 = New System.Windows.Forms.RadioButton()
        Me.optCardGubun0 = New System.Windows.Forms.RadioButton()
        Me.CashTypePanel = New DevComponents.DotNetBar.PanelEx()
        Me.optCashGubun1 = New System.Windows.Forms.RadioButton()
        Me.optCashGubun0 = New System.Windows.Forms.RadioButton()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.pnlBank = New System.Windows.Forms.Panel()
        Me.txtBankKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.txtPerson = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.dtiBankDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.cmbBank = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.chkAdvanceMinus = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtAdvanceMinusKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.txtMemo = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.txtVAT = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSupplyKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbMagamgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbSunapgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.DiscountReasonCombo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtSDcKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtBigo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCheckNoCare = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtEtcKumak3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.txtEtcKumak0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtEtcKumak1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtEtcKumak2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX42 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtDaiperKumak3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.txtDaiperKumak0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDaiperKumak1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDaiperKumak2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCareKumak3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.txtCareKumak0 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCareKumak1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCareKumak2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.chkAdvanceMinusCare = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.stabiCare = New DevComponents.DotNetBar.SuperTabItem()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtBaseChamgo = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txtIbYmd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX()
        Me.txtDepositKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCareRest = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtAdvanceKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRestKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtBscode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSexNai = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtItChamgo = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.btnSunapPrt = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.btnSunap = New DevComponents.DotNetBar.ButtonX()
        Me.SettlementDateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.lblCareRest = New DevComponents.DotNetBar.LabelX()
        Me.lblAdvance = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.tabBatchSpr = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprBatch0 = New FarPoint.Win.Spread.FpSpread()
        Me.sprBatch0_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprBatch1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprBatch1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.stabiSprCare = New DevComponents.DotNetBar.SuperTabItem()
        Me.RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.환자내역 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAccounting = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAccountDetail = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPayList = New DevComponents.DotNetBar.ButtonItem()
        Me.PanelEx1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.tabBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBatch.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.pnlCash.SuspendLayout()
        Me.pnlCardGu.SuspendLayout()
        Me.CashTypePanel.SuspendLayout()
        Me.pnlBank.SuspendLayout()
        CType(Me.dtiBankDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.SettlementDateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBatchSpr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBatchSpr.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.sprBatch0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBatch0_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sprBatch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBatch1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RightClickMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnSetting)
        Me.PanelEx1.Controls.Add(Me.btnSearch)
        Me.PanelEx1.Controls.Add(Me.btnCancel)
        Me.PanelEx1.Controls.Add(Me.btnBatch)
        Me.PanelEx1.Controls.Add(Me.btnBase)
        Me.PanelEx1.Controls.Add(Me.btnEtc)
        Me.PanelEx1.Controls.Add(Me.btnExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1021, 35)
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.Style.MarginLeft = 10
        Me.PanelEx1.TabIndex = 0
        Me.PanelEx1.Text = "입원환자 수납"
        '
        'btnSetting
        '
        Me.btnSetting.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetting.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSetting.Location = New System.Drawing.Point(865, 3)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(75, 29)
        Me.btnSetting.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSetting.Symbol = ChrW(&HF013)
        Me.btnSetting.SymbolSize = 15.0!
        Me.btnSetting.TabIndex = 10
        Me.btnSetting.Text = "설정"
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSearch.Location = New System.Drawing.Point(449, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 29)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSearch.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnAccounting, Me.btnAccountDetail, Me.btnPayList})
        Me.btnSearch.Symbol = ChrW(&HF01D)
        Me.btnSearch.SymbolSize = 15.0!
        Me.btnSearch.TabIndex = 9
        Me.btnSearch.Text = "조회"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(527, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 29)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "취소"
        '
        'btnBatch
        '
        Me.btnBatch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBatch.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnBatch.Location = New System.Drawing.Point(605, 3)
        Me.btnBatch.Name = "btnBatch"
        Me.btnBatch.Size = New System.Drawing.Size(97, 29)
        Me.btnBatch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBatch.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOneGaesan, Me.btnExceptGaesan})
        Me.btnBatch.SubItemsExpandWidth = 15
        Me.btnBatch.Symbol = ChrW(&HF1C9)
        Me.btnBatch.SymbolSize = 15.0!
        Me.btnBatch.TabIndex = 7
        Me.btnBatch.Text = "일괄계산"
        '
        'btnOneGaesan
        '
        Me.btnOneGaesan.GlobalItem = False
        Me.btnOneGaesan.Name = "btnOneGaesan"
        Me.btnOneGaesan.Text = "환자별 계산"
        '
        'btnExceptGaesan
        '
        Me.btnExceptGaesan.GlobalItem = False
        Me.btnExceptGaesan.Name = "btnExceptGaesan"
        Me.btnExceptGaesan.Text = "환자별 해당일 계산"
        '
        'btnBase
        '
        Me.btnBase.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBase.AutoExpandOnClick = True
        Me.btnBase.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnBase.Location = New System.Drawing.Point(705, 3)
        Me.btnBase.Name = "btnBase"
        Me.btnBase.Size = New System.Drawing.Size(79, 29)
        Me.btnBase.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBase.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnPatientBase, Me.btnInitial, Me.btnExcel})
        Me.btnBase.Symbol = ChrW(&HF1B3)
        Me.btnBase.SymbolSize = 15.0!
        Me.btnBase.TabIndex = 6
        Me.btnBase.Text = "기초"
        '
        'btnPatientBase
        '
        Me.btnPatientBase.GlobalItem = False
        Me.btnPatientBase.Name = "btnPatientBase"
        Me.btnPatientBase.Text = "환자별기본정보"
        '
        'btnInitial
        '
        Me.btnInitial.GlobalItem = False
        Me.btnInitial.Name = "btnInitial"
        Me.btnInitial.Text = "환자별초기미납금액등록"
        '
        'btnExcel
        '
        Me.btnExcel.GlobalItem = False
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Text = "엑셀일괄입력"
        '
        'btnEtc
        '
        Me.btnEtc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEtc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEtc.AutoExpandOnClick = True
        Me.btnEtc.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnEtc.Location = New System.Drawing.Point(787, 3)
        Me.btnEtc.Name = "btnEtc"
        Me.btnEtc.Size = New System.Drawing.Size(75, 29)
        Me.btnEtc.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnEtc.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnBatchList, Me.btnBatchCareList, Me.btnCardList, Me.btnAdvanceKumakList, Me.btnMediHomeList})
        Me.btnEtc.Symbol = ChrW(&HF0AE)
        Me.btnEtc.SymbolSize = 15.0!
        Me.btnEtc.TabIndex = 5
        Me.btnEtc.Text = "기타"
        '
        'btnBatchList
        '
        Me.btnBatchList.GlobalItem = False
        Me.btnBatchList.Name = "btnBatchList"
        Me.btnBatchList.Text = "환자별 수납현황"
        '
        'btnBatchCareList
        '
        Me.btnBatchCareList.GlobalItem = False
        Me.btnBatchCareList.Name = "btnBatchCareList"
        Me.btnBatchCareList.Text = "케어금액 수납리스트"
        '
        'btnCardList
        '
        Me.btnCardList.GlobalItem = False
        Me.btnCardList.Name = "btnCardList"
        Me.btnCardList.Text = "현금영수증/카드 승인리스트"
        '
        'btnAdvanceKumakList
        '
        Me.btnAdvanceKumakList.GlobalItem = False
        Me.btnAdvanceKumakList.Name = "btnAdvanceKumakList"
        Me.btnAdvanceKumakList.Text = "선납금액 리스트"
        '
        'btnMediHomeList
        '
        Me.btnMediHomeList.GlobalItem = False
        Me.btnMediHomeList.Name = "btnMediHomeList"
        Me.btnMediHomeList.Text = "메디홈 중간수납 SMS리스트"
        Me.btnMediHomeList.Visible = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnExit.Location = New System.Drawing.Point(943, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "종료"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Splitter2)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1021, 483)
        Me.Panel1.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.sprList)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(390, 483)
        Me.Panel3.TabIndex = 2
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "sprList, Sheet1, Row 0, Column 0, "
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprList.Location = New System.Drawing.Point(0, 35)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(390, 448)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList.TabIndex = 1
        Me.sprList.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.AsNeeded
        Me.sprList.TabStripInsertTab = False
        Me.sprList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 9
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
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수진자명"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "나이"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "입원일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "병실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "퇴원일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "진료미납금"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "케어미납금"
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
        Me.sprList_Sheet1.Columns.Get(0).Width = 65.0!
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(1).Label = "수진자명"
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Label = "성"
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 22.0!
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Label = "나이"
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 32.0!
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Label = "입원일자"
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 65.0!
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Label = "병실"
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Width = 80.0!
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Label = "퇴원일자"
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).Tag = "퇴원일자"
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Width = 65.0!
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(7).Label = "진료미납금"
        Me.sprList_Sheet1.Columns.Get(7).Locked = True
        Me.sprList_Sheet1.Columns.Get(7).Tag = "진료미납금"
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Width = 90.0!
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(8).Label = "케어미납금"
        Me.sprList_Sheet1.Columns.Get(8).Locked = True
        Me.sprList_Sheet1.Columns.Get(8).Tag = "케어미납금"
        Me.sprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Width = 90.0!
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
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmbSection)
        Me.Panel4.Controls.Add(Me.dtiYmd)
        Me.Panel4.Controls.Add(Me.LabelX1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(390, 35)
        Me.Panel4.TabIndex = 0
        '
        'cmbSection
        '
        Me.cmbSection.DisplayMember = "Text"
        Me.cmbSection.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSection.FormattingEnabled = True
        Me.cmbSection.ItemHeight = 16
        Me.cmbSection.Location = New System.Drawing.Point(242, 8)
        Me.cmbSection.Name = "cmbSection"
        Me.cmbSection.Size = New System.Drawing.Size(143, 22)
        Me.cmbSection.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSection.TabIndex = 4
        '
        'dtiYmd
        '
        Me.dtiYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dtiYmd.ButtonDropDown.Visible = True
        Me.dtiYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.dtiYmd.IsPopupCalendarOpen = False
        Me.dtiYmd.Location = New System.Drawing.Point(98, 8)
        Me.dtiYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiYmd.MonthCalendar.ClearButtonVisible = True
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtiYmd.Name = "dtiYmd"
        Me.dtiYmd.Size = New System.Drawing.Size(138, 21)
        Me.dtiYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiYmd.TabIndex = 3
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 10)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(80, 18)
        Me.LabelX1.TabIndex = 2
        Me.LabelX1.Text = "수납예정일자"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Location = New System.Drawing.Point(390, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 483)
        Me.Splitter2.TabIndex = 1
        Me.Splitter2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tabBatch)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(393, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(628, 483)
        Me.Panel2.TabIndex = 0
        '
        'tabBatch
        '
        Me.tabBatch.ControlBox.CloseBox.Name = ""
        Me.tabBatch.ControlBox.MenuBox.Name = ""
        Me.tabBatch.ControlBox.Name = ""
        Me.tabBatch.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabBatch.ControlBox.MenuBox, Me.tabBatch.ControlBox.CloseBox})
        Me.tabBatch.ControlBox.Visible = False
        Me.tabBatch.Controls.Add(Me.SuperTabControlPanel3)
        Me.tabBatch.Controls.Add(Me.SuperTabControlPanel4)
        Me.tabBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBatch.Location = New System.Drawing.Point(0, 165)
        Me.tabBatch.Name = "tabBatch"
        Me.tabBatch.ReorderTabsEnabled = True
        Me.tabBatch.SelectedTabFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabBatch.SelectedTabIndex = 0
        Me.tabBatch.Size = New System.Drawing.Size(628, 318)
        Me.tabBatch.TabFont = New System.Drawing.Font("돋움", 9.0!)
        Me.tabBatch.TabIndex = 25
        Me.tabBatch.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.stabiCare})
        Me.tabBatch.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.tabBatch.TabVerticalSpacing = 2
        Me.tabBatch.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.chkEnd)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtDcKumak)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtCardKumak)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtCashYongKumak)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtCashKumak)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX32)
        Me.SuperTabControlPanel3.Controls.Add(Me.chkBank)
        Me.SuperTabControlPanel3.Controls.Add(Me.pnlCash)
        Me.SuperTabControlPanel3.Controls.Add(Me.pnlBank)
        Me.SuperTabControlPanel3.Controls.Add(Me.chkAdvanceMinus)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtAdvanceMinusKumak)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX22)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtMemo)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX21)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX20)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX19)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX18)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX17)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX16)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX15)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX14)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX13)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX12)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtVAT)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtSupplyKumak)
        Me.SuperTabControlPanel3.Controls.Add(Me.cmbMagamgu)
        Me.SuperTabControlPanel3.Controls.Add(Me.cmbSunapgu)
        Me.SuperTabControlPanel3.Controls.Add(Me.DiscountReasonCombo)
        Me.SuperTabControlPanel3.Controls.Add(Me.txtSDcKumak)
        Me.SuperTabControlPanel3.Controls.Add(Me.LabelX11)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 22)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(628, 296)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'chkEnd
        '
        Me.chkEnd.BackColor = System.Drawing.Color.White
        Me.chkEnd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkEnd.Enabled = False
        Me.chkEnd.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkEnd.Location = New System.Drawing.Point(551, 7)
        Me.chkEnd.Name = "chkEnd"
        Me.chkEnd.Size = New System.Drawing.Size(57, 13)
        Me.chkEnd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkEnd.TabIndex = 476
        Me.chkEnd.Text = "완료"
        Me.chkEnd.TextColor = System.Drawing.Color.Red
        Me.chkEnd.Visible = False
        '
        'txtDcKumak
        '
        Me.txtDcKumak.Border.Class = "TextBoxBorder"
        Me.txtDcKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDcKumak.Location = New System.Drawing.Point(75, 79)
        Me.txtDcKumak.Name = "txtDcKumak"
        Me.txtDcKumak.PreventEnterBeep = True
        Me.txtDcKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtDcKumak.TabIndex = 4
        Me.txtDcKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCardKumak
        '
        Me.txtCardKumak.Border.Class = "TextBoxBorder"
        Me.txtCardKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCardKumak.Location = New System.Drawing.Point(75, 54)
        Me.txtCardKumak.Name = "txtCardKumak"
        Me.txtCardKumak.PreventEnterBeep = True
        Me.txtCardKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtCardKumak.TabIndex = 3
        Me.txtCardKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashYongKumak
        '
        Me.txtCashYongKumak.Border.Class = "TextBoxBorder"
        Me.txtCashYongKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCashYongKumak.Location = New System.Drawing.Point(75, 29)
        Me.txtCashYongKumak.Name = "txtCashYongKumak"
        Me.txtCashYongKumak.PreventEnterBeep = True
        Me.txtCashYongKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtCashYongKumak.TabIndex = 2
        Me.txtCashYongKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCashKumak
        '
        Me.txtCashKumak.Border.Class = "TextBoxBorder"
        Me.txtCashKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCashKumak.Location = New System.Drawing.Point(75, 4)
        Me.txtCashKumak.Name = "txtCashKumak"
        Me.txtCashKumak.PreventEnterBeep = True
        Me.txtCashKumak.Size = New System.Drawing.Size(116, 21)
        Me.txtCashKumak.TabIndex = 1
        Me.txtCashKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX32
        '
        Me.LabelX32.BackColor = System.Drawing.Color.Transparent
        Me.LabelX32.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelX32.Location = New System.Drawing.Point(208, 153)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(72, 18)
        Me.LabelX32.TabIndex = 39
        Me.LabelX32.Text = "현금영수증"
        Me.LabelX32.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'chkBank
        '
        Me.chkBank.AutoSize = True
        Me.chkBank.BackColor = System.Drawing.Color.Transparent
        Me.chkBank.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkBank.Location = New System.Drawing.Point(208, 27)
        Me.chkBank.Name = "chkBank"
        Me.chkBank.Size = New System.Drawing.Size(76, 18)
        Me.chkBank.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkBank.TabIndex = 12
        Me.chkBank.Text = "통장수납"
        Me.chkBank.TextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'pnlCash
        '
        Me.pnlCash.BackColor = System.Drawing.Color.Transparent
        Me.pnlCash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCash.Controls.Add(Me.chkChange)
        Me.pnlCash.Controls.Add(Me.txtCheckNO)
        Me.pnlCash.Controls.Add(Me.pnlCardGu)
        Me.pnlCash.Controls.Add(Me.CashTypePanel)
        Me.pnlCash.Controls.Add(Me.LabelX30)
        Me.pnlCash.Controls.Add(Me.LabelX31)
        Me.pnlCash.Location = New System.Drawing.Point(208, 161)
        Me.pnlCash.Name = "pnlCash"
        Me.pnlCash.Size = New System.Drawing.Size(396, 91)
        Me.pnlCash.TabIndex = 14
        '
        'chkChange
        '
        Me.chkChange.BackColor = System.Drawing.Color.Transparent
        Me.chkChange.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkChange.Location = New System.Drawing.Point(285, 59)
        Me.chkChange.Name = "chkChange"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class

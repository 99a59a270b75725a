Partial Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents comboItem1 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem2 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem3 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem4 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem5 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem6 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem7 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem8 As DevComponents.Editors.ComboItem
    Private WithEvents comboItem9 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem16 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem17 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem18 As DevComponents.Editors.ComboItem
    Friend WithEvents TabControl3 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents pnlTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnlInjuk As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmbSaup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents dtpEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents dtpSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txtBscode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtKwamok As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSex As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtYuhyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSuname As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblTitle As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents optWe As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents optIb As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlNaeyork As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtIbymd As DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
    Friend WithEvents chkSubmit As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkNapbu As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdPrint1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdPrint2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdSetting As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEtc As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEtclist As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdEtcTongjang As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmdCalculation As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents txtDrgCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX30 As DevComponents.DotNetBar.LabelX

    'Form overrides Dispose to clean up the component list.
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

    Public Sub New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        ButtonCellType1.Text = "할인사유"
        ButtonCellType2.Text = "미수사유"
        ButtonCellType3.Text = "전액"
        Me.pnlTitle = New DevComponents.DotNetBar.PanelEx()
        Me.lblTitle = New DevComponents.DotNetBar.LabelX()
        Me.btnTemp = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.pnlInjuk = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtSex = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.txtYuhyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtIbymd = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.txtBscode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtKwamok = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.txtDrgCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.cmbSaup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optIb = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optWe = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.dtpSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkGonghyu = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkNight = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCorona = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlNaeyork = New DevComponents.DotNetBar.PanelEx()
        Me.cmdCalculation = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.cmdPrint = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCashCardAuth = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.chkNapbu = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkSubmit = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdSetting = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEtc = New DevComponents.DotNetBar.ButtonX()
        Me.cmdPrint1 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExamPrint = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdPrint2 = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdSettingSub1 = New DevComponents.DotNetBar.ButtonItem()
        Me.chkSettingSub2 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.btnConversion = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdEtclist = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdEtcTongjang = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAccountDetail = New DevComponents.DotNetBar.ButtonItem()
        Me.chkLimit = New DevComponents.DotNetBar.CheckBoxItem()
        Me.pnlKumak = New DevComponents.DotNetBar.PanelEx()
        Me.tabKumak = New DevComponents.DotNetBar.SuperTabControl()
        Me.stcpnlKumak = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiKumak = New DevComponents.DotNetBar.SuperTabItem()
        Me.pnlMemo = New DevComponents.DotNetBar.PanelEx()
        Me.tabMemo = New DevComponents.DotNetBar.SuperTabControl()
        Me.stcpnlMemo = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiMemo = New DevComponents.DotNetBar.SuperTabItem()
        Me.txtChamgo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tabBank = New DevComponents.DotNetBar.SuperTabControl()
        Me.stcpnlBank = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiBank = New DevComponents.DotNetBar.SuperTabItem()
        Me.chkBank = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.cmbBank = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.dtpBankDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.txtPerson = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.txtBankKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlCash = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumber = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.dtpSnymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.snDatePicker = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.dtpPymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.paymentDatePicker = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtIlsu = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.cmbSunapgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.cmbMagamgu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtMisuKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.cmbIndex = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chkEnd = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCardManual = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.comboItem1 = New DevComponents.Editors.ComboItem()
        Me.comboItem2 = New DevComponents.Editors.ComboItem()
        Me.comboItem3 = New DevComponents.Editors.ComboItem()
        Me.comboItem4 = New DevComponents.Editors.ComboItem()
        Me.comboItem5 = New DevComponents.Editors.ComboItem()
        Me.comboItem6 = New DevComponents.Editors.ComboItem()
        Me.stabAuth = New DevComponents.DotNetBar.SuperTabControl()
        Me.stcpnlAuth2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiAuth = New DevComponents.DotNetBar.SuperTabItem()
        Me.grpCashAuth = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.txtCheckNO = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkChange = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optCashGubun1_1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optCashGubun1_2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel3 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.optCashGubun2_1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optCashGubun2_2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TextBoxX2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.stcpnlAuth1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiAuthHistory = New DevComponents.DotNetBar.SuperTabItem()
        Me.grpAuthCash = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.txtAuthNum = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdCashCancel = New DevComponents.DotNetBar.ButtonX()
        Me.grpAuthCard = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.txtCardNm = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.txtCardAuth = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.txtCardNO = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.txtHalbu = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.cmdCardCancel = New DevComponents.DotNetBar.ButtonX()
        Me.TextBoxX3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tabNaeyork = New DevComponents.DotNetBar.SuperTabControl()
        Me.stcpnlAll = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiAll = New DevComponents.DotNetBar.SuperTabItem()
        Me.stcpnlYangbang = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiYangbang = New DevComponents.DotNetBar.SuperTabItem()
        Me.stcpnlHanbang = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiHanbang = New DevComponents.DotNetBar.SuperTabItem()
        Me.pnlList = New DevComponents.DotNetBar.PanelEx()
        Me.tabList = New DevComponents.DotNetBar.SuperTabControl()
        Me.stcpnlList = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stabiList = New DevComponents.DotNetBar.SuperTabItem()
        Me.pnlTerm = New DevComponents.DotNetBar.PanelEx()
        Me.dtpFymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.firstDatePicker = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.dtpLymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.cmdList = New DevComponents.DotNetBar.ButtonX()
        Me.btnRePrint = New DevComponents.DotNetBar.ButtonX()
        Me.barYongsu = New DevComponents.DotNetBar.Bar()
        Me.pbarYongsu = New DevComponents.DotNetBar.ProgressBarItem()
        Me.mbarAccounting = New DevComponents.DotNetBar.ContextMenuBar()
        Me.mnuAccountingMenu = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAccountingRePrint = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAccountingDayPrint = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAccountingExchange = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRefund = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuEnd = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuEndCancel = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAccountingDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.TabControl3 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem()
        Me.comboItem7 = New DevComponents.Editors.ComboItem()
        Me.comboItem8 = New DevComponents.Editors.ComboItem()
        Me.comboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.sprKumak = New FarPoint.Win.Spread.FpSpread()
        Me.sprKumak_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAll = New FarPoint.Win.Spread.FpSpread()
        Me.sprAll_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprYangbang = New FarPoint.Win.Spread.FpSpread()
        Me.sprYangbang_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprHanBang = New FarPoint.Win.Spread.FpSpread()
        Me.sprHanBang_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprKumak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprYangbang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHanBang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKumak_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAll_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprYangbang_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHanBang_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'pnlTitle
        Me.pnlTitle.Controls.Add(Me.lblTitle)
        Me.pnlTitle.Controls.Add(Me.btnTemp)
        Me.pnlTitle.Controls.Add(Me.cmdExit)
        Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(1264, 40)
        Me.pnlTitle.TabIndex = 0
        'lblTitle
        Me.lblTitle.Font = New System.Drawing.Font("굴림", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(10, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(600, 30)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "진료비 계산서 · 영수증"
        'btnTemp
        Me.btnTemp.Visible = False
        Me.btnTemp.Location = New System.Drawing.Point(1080, 6)
        Me.btnTemp.Name = "btnTemp"
        Me.btnTemp.Size = New System.Drawing.Size(80, 28)
        Me.btnTemp.TabIndex = 1
        Me.btnTemp.Text = "재저장"
        'cmdExit
        Me.cmdExit.Location = New System.Drawing.Point(1170, 6)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(85, 28)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "닫기"
        'pnlInjuk
        Me.pnlInjuk.Controls.Add(Me.LabelX2)
        Me.pnlInjuk.Controls.Add(Me.txtChart)
        Me.pnlInjuk.Controls.Add(Me.LabelX12)
        Me.pnlInjuk.Controls.Add(Me.txtSuname)
        Me.pnlInjuk.Controls.Add(Me.LabelX4)
        Me.pnlInjuk.Controls.Add(Me.txtSex)
        Me.pnlInjuk.Controls.Add(Me.LabelX14)
        Me.pnlInjuk.Controls.Add(Me.txtYuhyung)
        Me.pnlInjuk.Controls.Add(Me.LabelX7)
        Me.pnlInjuk.Controls.Add(Me.txtIbymd)
        Me.pnlInjuk.Controls.Add(Me.LabelX27)
        Me.pnlInjuk.Controls.Add(Me.txtBscode)
        Me.pnlInjuk.Controls.Add(Me.LabelX5)
        Me.pnlInjuk.Controls.Add(Me.txtKwamok)
        Me.pnlInjuk.Controls.Add(Me.LabelX30)
        Me.pnlInjuk.Controls.Add(Me.txtDrgCode)
        Me.pnlInjuk.Controls.Add(Me.LabelX15)
        Me.pnlInjuk.Controls.Add(Me.cmbSaup)
        Me.pnlInjuk.Controls.Add(Me.GroupPanel1)
        Me.pnlInjuk.Controls.Add(Me.LabelX6)
        Me.pnlInjuk.Controls.Add(Me.cmbJinchal)
        Me.pnlInjuk.Controls.Add(Me.LabelX13)
        Me.pnlInjuk.Controls.Add(Me.dtpSymd)
        Me.pnlInjuk.Controls.Add(Me.dtpEymd)
        Me.pnlInjuk.Controls.Add(Me.chkGonghyu)
        Me.pnlInjuk.Controls.Add(Me.chkNight)
        Me.pnlInjuk.Controls.Add(Me.chkCorona)
        Me.pnlInjuk.Location = New System.Drawing.Point(0, 40)
        Me.pnlInjuk.Name = "pnlInjuk"
        Me.pnlInjuk.Size = New System.Drawing.Size(1264, 66)
        Me.pnlInjuk.TabIndex = 1
        'LabelX2
        Me.LabelX2.Location = New System.Drawing.Point(8, 8)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(60, 21)
        Me.LabelX2.TabIndex = 0
        Me.LabelX2.Text = "차트번호"
        'txtChart
        Me.txtChart.ReadOnly = True
        Me.txtChart.Location = New System.Drawing.Point(70, 8)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.Size = New System.Drawing.Size(80, 21)
        Me.txtChart.TabIndex = 1
        'LabelX12
        Me.LabelX12.Location = New System.Drawing.Point(158, 8)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(50, 21)
        Me.LabelX12.TabIndex = 2
        Me.LabelX12.Text = "수진자"
        'txtSuname
        Me.txtSuname.ReadOnly = True
        Me.txtSuname.ButtonCustom.Visible = True
        Me.txtSuname.Location = New System.Drawing.Point(210, 8)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.Size = New System.Drawing.Size(120, 21)
        Me.txtSuname.TabIndex = 3
        'LabelX4
        Me.LabelX4.Location = New System.Drawing.Point(338, 8)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(60, 21)
        Me.LabelX4.TabIndex = 4
        Me.LabelX4.Text = "성별/나이"
        'txtSex
        Me.txtSex.ReadOnly = True
        Me.txtSex.Location = New System.Drawing.Point(400, 8)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(70, 21)
        Me.txtSex.TabIndex = 5
        'LabelX14
        Me.LabelX14.Location = New System.Drawing.Point(478, 8)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(40, 21)
        Me.LabelX14.TabIndex = 6
        Me.LabelX14.Text = "유형"
        'txtYuhyung
        Me.txtYuhyung.ReadOnly = True
        Me.txtYuhyung.Location = New System.Drawing.Point(520, 8)
        Me.txtYuhyung.Name = "txtYuhyung"
        Me.txtYuhyung.Size = New System.Drawing.Size(110, 21)
        Me.txtYuhyung.TabIndex = 7
        'LabelX7
        Me.LabelX7.Location = New System.Drawing.Point(638, 8)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(60, 21)
        Me.LabelX7.TabIndex = 8
        Me.LabelX7.Text = "입원일자"
        'txtIbymd
        Me.txtIbymd.ReadOnly = True
        Me.txtIbymd.Location = New System.Drawing.Point(700, 8)
        Me.txtIbymd.Name = "txtIbymd"
        Me.txtIbymd.Size = New System.Drawing.Size(85, 21)
        Me.txtIbymd.TabIndex = 9
        'LabelX27
        Me.LabelX27.Location = New System.Drawing.Point(793, 8)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(40, 21)
        Me.LabelX27.TabIndex = 10
        Me.LabelX27.Text = "병실"
        'txtBscode
        Me.txtBscode.ReadOnly = True
        Me.txtBscode.Location = New System.Drawing.Point(835, 8)
        Me.txtBscode.Name = "txtBscode"
        Me.txtBscode.Size = New System.Drawing.Size(70, 21)
        Me.txtBscode.TabIndex = 11
        'LabelX5
        Me.LabelX5.Location = New System.Drawing.Point(913, 8)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(50, 21)
        Me.LabelX5.TabIndex = 12
        Me.LabelX5.Text = "진료과"
        'txtKwamok
        Me.txtKwamok.ReadOnly = True
        Me.txtKwamok.Location = New System.Drawing.Point(965, 8)
        Me.txtKwamok.Name = "txtKwamok"
        Me.txtKwamok.Size = New System.Drawing.Size(120, 21)
        Me.txtKwamok.TabIndex = 13
        'LabelX30
        Me.LabelX30.Location = New System.Drawing.Point(1093, 8)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(40, 21)
        Me.LabelX30.TabIndex = 14
        Me.LabelX30.Text = "DRG"
        'txtDrgCode
        Me.txtDrgCode.ReadOnly = True
        Me.txtDrgCode.Location = New System.Drawing.Point(1135, 8)
        Me.txtDrgCode.Name = "txtDrgCode"
        Me.txtDrgCode.Size = New System.Drawing.Size(100, 21)
        Me.txtDrgCode.TabIndex = 15
        'LabelX15
        Me.LabelX15.Location = New System.Drawing.Point(8, 36)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(60, 21)
        Me.LabelX15.TabIndex = 16
        Me.LabelX15.Text = "사업자"
        'cmbSaup
        Me.cmbSaup.Location = New System.Drawing.Point(70, 36)
        Me.cmbSaup.Name = "cmbSaup"
        Me.cmbSaup.Size = New System.Drawing.Size(130, 21)
        Me.cmbSaup.TabIndex = 17
        'GroupPanel1
        Me.GroupPanel1.Controls.Add(Me.optIb)
        Me.GroupPanel1.Controls.Add(Me.optWe)
        Me.GroupPanel1.Location = New System.Drawing.Point(208, 33)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(120, 27)
        Me.GroupPanel1.TabIndex = 18
        'optIb
        Me.optIb.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optIb.Location = New System.Drawing.Point(4, 3)
        Me.optIb.Name = "optIb"
        Me.optIb.Size = New System.Drawing.Size(52, 20)
        Me.optIb.TabIndex = 0
        Me.optIb.Text = "입원"
        'optWe
        Me.optWe.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optWe.Location = New System.Drawing.Point(60, 3)
        Me.optWe.Name = "optWe"
        Me.optWe.Size = New System.Drawing.Size(52, 20)
        Me.optWe.TabIndex = 1
        Me.optWe.Text = "외래"
        'LabelX6
        Me.LabelX6.Location = New System.Drawing.Point(336, 36)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(50, 21)
        Me.LabelX6.TabIndex = 19
        Me.LabelX6.Text = "진료실"
        'cmbJinchal
        Me.cmbJinchal.Location = New System.Drawing.Point(388, 36)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(160, 21)
        Me.cmbJinchal.TabIndex = 20
        'LabelX13
        Me.LabelX13.Location = New System.Drawing.Point(556, 36)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(60, 21)
        Me.LabelX13.TabIndex = 21
        Me.LabelX13.Text = "진료기간"
        'dtpSymd
        Me.dtpSymd.Location = New System.Drawing.Point(618, 36)
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(105, 21)
        Me.dtpSymd.TabIndex = 22
        'dtpEymd
        Me.dtpEymd.Location = New System.Drawing.Point(733, 36)
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(105, 21)
        Me.dtpEymd.TabIndex = 23
        'chkGonghyu
        Me.chkGonghyu.Location = New System.Drawing.Point(850, 36)
        Me.chkGonghyu.Name = "chkGonghyu"
        Me.chkGonghyu.Size = New System.Drawing.Size(55, 21)
        Me.chkGonghyu.TabIndex = 24
        Me.chkGonghyu.Text = "공휴"
        'chkNight
        Me.chkNight.Location = New System.Drawing.Point(910, 36)
        Me.chkNight.Name = "chkNight"
        Me.chkNight.Size = New System.Drawing.Size(55, 21)
        Me.chkNight.TabIndex = 25
        Me.chkNight.Text = "야간"
        'chkCorona
        Me.chkCorona.Location = New System.Drawing.Point(970, 36)
        Me.chkCorona.Name = "chkCorona"
        Me.chkCorona.Size = New System.Drawing.Size(70, 21)
        Me.chkCorona.TabIndex = 26
        Me.chkCorona.Text = "코로나"
        'pnlNaeyork
        Me.pnlNaeyork.Controls.Add(Me.cmdCalculation)
        Me.pnlNaeyork.Controls.Add(Me.cmdSave)
        Me.pnlNaeyork.Controls.Add(Me.cmdPrint)
        Me.pnlNaeyork.Controls.Add(Me.cmdCashCardAuth)
        Me.pnlNaeyork.Controls.Add(Me.cmdCancel)
        Me.pnlNaeyork.Controls.Add(Me.chkNapbu)
        Me.pnlNaeyork.Controls.Add(Me.chkSubmit)
        Me.pnlNaeyork.Controls.Add(Me.cmdSetting)
        Me.pnlNaeyork.Controls.Add(Me.cmdEtc)
        Me.pnlNaeyork.Location = New System.Drawing.Point(0, 106)
        Me.pnlNaeyork.Name = "pnlNaeyork"
        Me.pnlNaeyork.Size = New System.Drawing.Size(1264, 40)
        Me.pnlNaeyork.TabIndex = 2
        'cmdCalculation
        Me.cmdCalculation.Location = New System.Drawing.Point(8, 6)
        Me.cmdCalculation.Name = "cmdCalculation"
        Me.cmdCalculation.Size = New System.Drawing.Size(90, 28)
        Me.cmdCalculation.TabIndex = 0
        Me.cmdCalculation.Text = "계산"
        'cmdSave
        Me.cmdSave.Enabled = False
        Me.cmdSave.Location = New System.Drawing.Point(104, 6)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 28)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "저장"
        'cmdPrint
        Me.cmdPrint.Enabled = False
        Me.cmdPrint.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.cmdPrint1, Me.btnExamPrint, Me.cmdPrint2})
        Me.cmdPrint.Location = New System.Drawing.Point(200, 6)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(110, 28)
        Me.cmdPrint.TabIndex = 2
        Me.cmdPrint.Text = "저장+출력"
        'cmdCashCardAuth
        Me.cmdCashCardAuth.Enabled = False
        Me.cmdCashCardAuth.Location = New System.Drawing.Point(316, 6)
        Me.cmdCashCardAuth.Name = "cmdCashCardAuth"
        Me.cmdCashCardAuth.Size = New System.Drawing.Size(130, 28)
        Me.cmdCashCardAuth.TabIndex = 3
        Me.cmdCashCardAuth.Text = "승인+저장"
        'cmdCancel
        Me.cmdCancel.Location = New System.Drawing.Point(452, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(90, 28)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "취소"
        'chkNapbu
        Me.chkNapbu.Location = New System.Drawing.Point(556, 10)
        Me.chkNapbu.Name = "chkNapbu"
        Me.chkNapbu.Size = New System.Drawing.Size(130, 21)
        Me.chkNapbu.TabIndex = 5
        Me.chkNapbu.Text = "진료비납부확인서"
        'chkSubmit
        Me.chkSubmit.Location = New System.Drawing.Point(690, 10)
        Me.chkSubmit.Name = "chkSubmit"
        Me.chkSubmit.Size = New System.Drawing.Size(130, 21)
        Me.chkSubmit.TabIndex = 6
        Me.chkSubmit.Text = "제출용(소득공제)"
        'cmdSetting
        Me.cmdSetting.AutoExpandOnClick = True
        Me.cmdSetting.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.cmdSettingSub1, Me.chkSettingSub2, Me.btnConversion})
        Me.cmdSetting.Location = New System.Drawing.Point(830, 6)
        Me.cmdSetting.Name = "cmdSetting"
        Me.cmdSetting.Size = New System.Drawing.Size(90, 28)
        Me.cmdSetting.TabIndex = 7
        Me.cmdSetting.Text = "설정"
        'cmdEtc
        Me.cmdEtc.AutoExpandOnClick = True
        Me.cmdEtc.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.cmdEtclist, Me.cmdEtcTongjang, Me.btnAccountDetail, Me.chkLimit})
        Me.cmdEtc.Location = New System.Drawing.Point(926, 6)
        Me.cmdEtc.Name = "cmdEtc"
        Me.cmdEtc.Size = New System.Drawing.Size(90, 28)
        Me.cmdEtc.TabIndex = 8
        Me.cmdEtc.Text = "기타"
        'cmdPrint1
        Me.cmdPrint1.Name = "cmdPrint1"
        Me.cmdPrint1.Text = "프린터 선택"
        'btnExamPrint
        Me.btnExamPrint.Name = "btnExamPrint"
        Me.btnExamPrint.Text = "검사용 영수증 출력"
        'cmdPrint2
        Me.cmdPrint2.Name = "cmdPrint2"
        Me.cmdPrint2.Text = "출력2"
        Me.cmdPrint2.Visible = False
        'cmdSettingSub1
        Me.cmdSettingSub1.Name = "cmdSettingSub1"
        Me.cmdSettingSub1.Text = "영수증 용지 설정"
        'chkSettingSub2
        Me.chkSettingSub2.Name = "chkSettingSub2"
        Me.chkSettingSub2.Text = "수납일자를 종료일자로"
        'btnConversion
        Me.btnConversion.Name = "btnConversion"
        Me.btnConversion.Text = "수납자료 보정"
        'cmdEtclist
        Me.cmdEtclist.Name = "cmdEtclist"
        Me.cmdEtclist.Text = "기타 영수증 목록"
        'cmdEtcTongjang
        Me.cmdEtcTongjang.Name = "cmdEtcTongjang"
        Me.cmdEtcTongjang.Text = "통장 코드 등록"
        'btnAccountDetail
        Me.btnAccountDetail.Name = "btnAccountDetail"
        Me.btnAccountDetail.Text = "진료비 세부내역"
        'chkLimit
        Me.chkLimit.Name = "chkLimit"
        Me.chkLimit.Text = "상한제 분리"
        'pnlKumak
        Me.pnlKumak.Controls.Add(Me.tabKumak)
        Me.pnlKumak.Location = New System.Drawing.Point(0, 146)
        Me.pnlKumak.Name = "pnlKumak"
        Me.pnlKumak.Size = New System.Drawing.Size(480, 560)
        Me.pnlKumak.TabIndex = 3
        'tabKumak
        Me.tabKumak.Controls.Add(Me.stcpnlKumak)
        Me.tabKumak.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabKumak.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stabiKumak})
        Me.tabKumak.Location = New System.Drawing.Point(0, 0)
        Me.tabKumak.Name = "tabKumak"
        Me.tabKumak.Size = New System.Drawing.Size(480, 560)
        Me.tabKumak.TabIndex = 0
        'stcpnlKumak
        Me.stcpnlKumak.Controls.Add(Me.sprKumak)
        Me.stcpnlKumak.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlKumak.TabItem = Me.stabiKumak
        Me.stcpnlKumak.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlKumak.Name = "stcpnlKumak"
        Me.stcpnlKumak.Size = New System.Drawing.Size(480, 534)
        Me.stcpnlKumak.TabIndex = 0
        'stabiKumak
        Me.stabiKumak.Name = "stabiKumak"
        Me.stabiKumak.Text = "양+한방"
        Me.stabiKumak.AttachedControl = Me.stcpnlKumak
        'pnlMemo
        Me.pnlMemo.Controls.Add(Me.tabMemo)
        Me.pnlMemo.Controls.Add(Me.tabBank)
        Me.pnlMemo.Location = New System.Drawing.Point(0, 706)
        Me.pnlMemo.Name = "pnlMemo"
        Me.pnlMemo.Size = New System.Drawing.Size(480, 234)
        Me.pnlMemo.TabIndex = 4
        'tabMemo
        Me.tabMemo.Controls.Add(Me.stcpnlMemo)
        Me.tabMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMemo.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stabiMemo})
        Me.tabMemo.Location = New System.Drawing.Point(0, 120)
        Me.tabMemo.Name = "tabMemo"
        Me.tabMemo.Size = New System.Drawing.Size(480, 114)
        Me.tabMemo.TabIndex = 0
        'stcpnlMemo
        Me.stcpnlMemo.Controls.Add(Me.txtChamgo)
        Me.stcpnlMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlMemo.TabItem = Me.stabiMemo
        Me.stcpnlMemo.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlMemo.Name = "stcpnlMemo"
        Me.stcpnlMemo.Size = New System.Drawing.Size(480, 88)
        Me.stcpnlMemo.TabIndex = 0
        'stabiMemo
        Me.stabiMemo.Name = "stabiMemo"
        Me.stabiMemo.Text = "참고사항"
        Me.stabiMemo.AttachedControl = Me.stcpnlMemo
        'txtChamgo
        Me.txtChamgo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtChamgo.Multiline = True
        Me.txtChamgo.Location = New System.Drawing.Point(0, 0)
        Me.txtChamgo.Name = "txtChamgo"
        Me.txtChamgo.Size = New System.Drawing.Size(480, 88)
        Me.txtChamgo.TabIndex = 0
        'tabBank
        Me.tabBank.Controls.Add(Me.stcpnlBank)
        Me.tabBank.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabBank.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stabiBank})
        Me.tabBank.Location = New System.Drawing.Point(0, 0)
        Me.tabBank.Name = "tabBank"
        Me.tabBank.Size = New System.Drawing.Size(480, 120)
        Me.tabBank.TabIndex = 1
        'stcpnlBank
        Me.stcpnlBank.Controls.Add(Me.chkBank)
        Me.stcpnlBank.Controls.Add(Me.LabelX18)
        Me.stcpnlBank.Controls.Add(Me.cmbBank)
        Me.stcpnlBank.Controls.Add(Me.LabelX19)
        Me.stcpnlBank.Controls.Add(Me.dtpBankDate)
        Me.stcpnlBank.Controls.Add(Me.LabelX20)
        Me.stcpnlBank.Controls.Add(Me.txtPerson)
        Me.stcpnlBank.Controls.Add(Me.LabelX31)
        Me.stcpnlBank.Controls.Add(Me.txtBankKumak)
        Me.stcpnlBank.Controls.Add(Me.TextBoxX1)
        Me.stcpnlBank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlBank.TabItem = Me.stabiBank
        Me.stcpnlBank.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlBank.Name = "stcpnlBank"
        Me.stcpnlBank.Size = New System.Drawing.Size(480, 94)
        Me.stcpnlBank.TabIndex = 0
        'stabiBank
        Me.stabiBank.Name = "stabiBank"
        Me.stabiBank.Text = "통장입금"
        Me.stabiBank.AttachedControl = Me.stcpnlBank
        'chkBank
        Me.chkBank.Location = New System.Drawing.Point(8, 6)
        Me.chkBank.Name = "chkBank"
        Me.chkBank.Size = New System.Drawing.Size(90, 21)
        Me.chkBank.TabIndex = 0
        Me.chkBank.Text = "통장입금"
        'LabelX18
        Me.LabelX18.Location = New System.Drawing.Point(8, 32)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(60, 21)
        Me.LabelX18.TabIndex = 1
        Me.LabelX18.Text = "은행"
        'cmbBank
        Me.cmbBank.Enabled = False
        Me.cmbBank.Location = New System.Drawing.Point(70, 32)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.Size = New System.Drawing.Size(400, 21)
        Me.cmbBank.TabIndex = 2
        'LabelX19
        Me.LabelX19.Location = New System.Drawing.Point(8, 58)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(60, 21)
        Me.LabelX19.TabIndex = 3
        Me.LabelX19.Text = "입금일자"
        'dtpBankDate
        Me.dtpBankDate.Enabled = False
        Me.dtpBankDate.Location = New System.Drawing.Point(70, 58)
        Me.dtpBankDate.Name = "dtpBankDate"
        Me.dtpBankDate.Size = New System.Drawing.Size(105, 21)
        Me.dtpBankDate.TabIndex = 4
        'LabelX20
        Me.LabelX20.Location = New System.Drawing.Point(182, 58)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(50, 21)
        Me.LabelX20.TabIndex = 5
        Me.LabelX20.Text = "입금자"
        'txtPerson
        Me.txtPerson.Enabled = False
        Me.txtPerson.Location = New System.Drawing.Point(232, 58)
        Me.txtPerson.Name = "txtPerson"
        Me.txtPerson.Size = New System.Drawing.Size(100, 21)
        Me.txtPerson.TabIndex = 6
        'LabelX31
        Me.LabelX31.Location = New System.Drawing.Point(340, 58)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(50, 21)
        Me.LabelX31.TabIndex = 7
        Me.LabelX31.Text = "입금액"
        'txtBankKumak
        Me.txtBankKumak.ReadOnly = True
        Me.txtBankKumak.Location = New System.Drawing.Point(390, 58)
        Me.txtBankKumak.Name = "txtBankKumak"
        Me.txtBankKumak.Size = New System.Drawing.Size(80, 21)
        Me.txtBankKumak.TabIndex = 8
        'TextBoxX1
        Me.TextBoxX1.ReadOnly = True
        Me.TextBoxX1.Visible = False
        Me.TextBoxX1.Location = New System.Drawing.Point(110, 6)
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.Size = New System.Drawing.Size(60, 21)
        Me.TextBoxX1.TabIndex = 9
        'pnlCash
        Me.pnlCash.Controls.Add(Me.LabelX17)
        Me.pnlCash.Controls.Add(Me.txtNumber)
        Me.pnlCash.Controls.Add(Me.LabelX8)
        Me.pnlCash.Controls.Add(Me.dtpSnymd)
        Me.pnlCash.Controls.Add(Me.snDatePicker)
        Me.pnlCash.Controls.Add(Me.LabelX16)
        Me.pnlCash.Controls.Add(Me.dtpPymd)
        Me.pnlCash.Controls.Add(Me.paymentDatePicker)
        Me.pnlCash.Controls.Add(Me.LabelX3)
        Me.pnlCash.Controls.Add(Me.txtIlsu)
        Me.pnlCash.Controls.Add(Me.LabelX9)
        Me.pnlCash.Controls.Add(Me.cmbSunapgu)
        Me.pnlCash.Controls.Add(Me.LabelX10)
        Me.pnlCash.Controls.Add(Me.cmbMagamgu)
        Me.pnlCash.Controls.Add(Me.LabelX11)
        Me.pnlCash.Controls.Add(Me.txtMisuKumak)
        Me.pnlCash.Controls.Add(Me.LabelX33)
        Me.pnlCash.Controls.Add(Me.cmbIndex)
        Me.pnlCash.Controls.Add(Me.chkEnd)
        Me.pnlCash.Controls.Add(Me.chkCardManual)
        Me.pnlCash.Controls.Add(Me.stabAuth)
        Me.pnlCash.Location = New System.Drawing.Point(480, 146)
        Me.pnlCash.Name = "pnlCash"
        Me.pnlCash.Size = New System.Drawing.Size(784, 180)
        Me.pnlCash.TabIndex = 5
        'LabelX17
        Me.LabelX17.Location = New System.Drawing.Point(8, 8)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(60, 21)
        Me.LabelX17.TabIndex = 0
        Me.LabelX17.Text = "영수번호"
        'txtNumber
        Me.txtNumber.ReadOnly = True
        Me.txtNumber.Location = New System.Drawing.Point(70, 8)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(110, 21)
        Me.txtNumber.TabIndex = 1
        'LabelX8
        Me.LabelX8.Location = New System.Drawing.Point(190, 8)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(60, 21)
        Me.LabelX8.TabIndex = 2
        Me.LabelX8.Text = "수납일자"
        'dtpSnymd
        Me.dtpSnymd.Location = New System.Drawing.Point(252, 8)
        Me.dtpSnymd.Name = "dtpSnymd"
        Me.dtpSnymd.Size = New System.Drawing.Size(110, 21)
        Me.dtpSnymd.TabIndex = 3
        'snDatePicker
        Me.snDatePicker.Visible = False
        Me.snDatePicker.Location = New System.Drawing.Point(252, 8)
        Me.snDatePicker.Name = "snDatePicker"
        Me.snDatePicker.Size = New System.Drawing.Size(110, 21)
        Me.snDatePicker.TabIndex = 4
        'LabelX16
        Me.LabelX16.Location = New System.Drawing.Point(8, 35)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(60, 21)
        Me.LabelX16.TabIndex = 5
        Me.LabelX16.Text = "발행일자"
        'dtpPymd
        Me.dtpPymd.Location = New System.Drawing.Point(70, 35)
        Me.dtpPymd.Name = "dtpPymd"
        Me.dtpPymd.Size = New System.Drawing.Size(110, 21)
        Me.dtpPymd.TabIndex = 6
        'paymentDatePicker
        Me.paymentDatePicker.Visible = False
        Me.paymentDatePicker.Location = New System.Drawing.Point(70, 35)
        Me.paymentDatePicker.Name = "paymentDatePicker"
        Me.paymentDatePicker.Size = New System.Drawing.Size(110, 21)
        Me.paymentDatePicker.TabIndex = 7
        'LabelX3
        Me.LabelX3.Location = New System.Drawing.Point(190, 35)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(60, 21)
        Me.LabelX3.TabIndex = 8
        Me.LabelX3.Text = "진료일수"
        'txtIlsu
        Me.txtIlsu.ReadOnly = True
        Me.txtIlsu.Location = New System.Drawing.Point(252, 35)
        Me.txtIlsu.Name = "txtIlsu"
        Me.txtIlsu.Size = New System.Drawing.Size(110, 21)
        Me.txtIlsu.TabIndex = 9
        'LabelX9
        Me.LabelX9.Location = New System.Drawing.Point(8, 62)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(60, 21)
        Me.LabelX9.TabIndex = 10
        Me.LabelX9.Text = "수납구분"
        'cmbSunapgu
        Me.cmbSunapgu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSunapgu.Location = New System.Drawing.Point(70, 62)
        Me.cmbSunapgu.Name = "cmbSunapgu"
        Me.cmbSunapgu.Size = New System.Drawing.Size(110, 21)
        Me.cmbSunapgu.TabIndex = 11
        'LabelX10
        Me.LabelX10.Location = New System.Drawing.Point(190, 62)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(60, 21)
        Me.LabelX10.TabIndex = 12
        Me.LabelX10.Text = "마감구분"
        'cmbMagamgu
        Me.cmbMagamgu.Items.AddRange(New Object() {Me.comboItem1, Me.comboItem2, Me.comboItem3})
        Me.cmbMagamgu.Location = New System.Drawing.Point(252, 62)
        Me.cmbMagamgu.Name = "cmbMagamgu"
        Me.cmbMagamgu.Size = New System.Drawing.Size(110, 21)
        Me.cmbMagamgu.TabIndex = 13
        'LabelX11
        Me.LabelX11.Location = New System.Drawing.Point(8, 89)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(60, 21)
        Me.LabelX11.TabIndex = 14
        Me.LabelX11.Text = "미수금액"
        'txtMisuKumak
        Me.txtMisuKumak.ReadOnly = True
        Me.txtMisuKumak.Location = New System.Drawing.Point(70, 89)
        Me.txtMisuKumak.Name = "txtMisuKumak"
        Me.txtMisuKumak.Size = New System.Drawing.Size(110, 21)
        Me.txtMisuKumak.TabIndex = 15
        'LabelX33
        Me.LabelX33.Location = New System.Drawing.Point(190, 89)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(60, 21)
        Me.LabelX33.TabIndex = 16
        Me.LabelX33.Text = "위탁구분"
        'cmbIndex
        Me.cmbIndex.Items.AddRange(New Object() {Me.comboItem4, Me.comboItem5, Me.comboItem6})
        Me.cmbIndex.Location = New System.Drawing.Point(252, 89)
        Me.cmbIndex.Name = "cmbIndex"
        Me.cmbIndex.Size = New System.Drawing.Size(110, 21)
        Me.cmbIndex.TabIndex = 17
        'chkEnd
        Me.chkEnd.Enabled = False
        Me.chkEnd.Visible = False
        Me.chkEnd.Location = New System.Drawing.Point(8, 116)
        Me.chkEnd.Name = "chkEnd"
        Me.chkEnd.Size = New System.Drawing.Size(90, 21)
        Me.chkEnd.TabIndex = 18
        Me.chkEnd.Text = "수납마감"
        'chkCardManual
        Me.chkCardManual.Visible = False
        Me.chkCardManual.Location = New System.Drawing.Point(100, 116)
        Me.chkCardManual.Name = "chkCardManual"
        Me.chkCardManual.Size = New System.Drawing.Size(90, 21)
        Me.chkCardManual.TabIndex = 19
        Me.chkCardManual.Text = "카드수기"
        'comboItem1
        Me.comboItem1.Text = "1. 심야2"
        'comboItem2
        Me.comboItem2.Text = "2. 정상"
        'comboItem3
        Me.comboItem3.Text = "3. 심야1"
        'comboItem4
        Me.comboItem4.Text = "0 전체"
        'comboItem5
        Me.comboItem5.Text = "1 위탁진료"
        'comboItem6
        Me.comboItem6.Text = "2 위탁진료이외"
        'stabAuth
        Me.stabAuth.Controls.Add(Me.stcpnlAuth2)
        Me.stabAuth.Controls.Add(Me.stcpnlAuth1)
        Me.stabAuth.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stabiAuth, Me.stabiAuthHistory})
        Me.stabAuth.Location = New System.Drawing.Point(390, 4)
        Me.stabAuth.Name = "stabAuth"
        Me.stabAuth.Size = New System.Drawing.Size(388, 172)
        Me.stabAuth.TabIndex = 20
        'stcpnlAuth2
        Me.stcpnlAuth2.Controls.Add(Me.grpCashAuth)
        Me.stcpnlAuth2.Controls.Add(Me.TextBoxX2)
        Me.stcpnlAuth2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlAuth2.TabItem = Me.stabiAuth
        Me.stcpnlAuth2.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlAuth2.Name = "stcpnlAuth2"
        Me.stcpnlAuth2.Size = New System.Drawing.Size(388, 146)
        Me.stcpnlAuth2.TabIndex = 0
        'stabiAuth
        Me.stabiAuth.Name = "stabiAuth"
        Me.stabiAuth.Text = "현금영수증"
        Me.stabiAuth.AttachedControl = Me.stcpnlAuth2
        'grpCashAuth
        Me.grpCashAuth.Controls.Add(Me.LabelX23)
        Me.grpCashAuth.Controls.Add(Me.txtCheckNO)
        Me.grpCashAuth.Controls.Add(Me.chkChange)
        Me.grpCashAuth.Controls.Add(Me.GroupPanel2)
        Me.grpCashAuth.Controls.Add(Me.GroupPanel3)
        Me.grpCashAuth.Location = New System.Drawing.Point(4, 4)
        Me.grpCashAuth.Name = "grpCashAuth"
        Me.grpCashAuth.Size = New System.Drawing.Size(380, 136)
        Me.grpCashAuth.TabIndex = 0
        Me.grpCashAuth.Text = "현금영수증 발급"
        'LabelX23
        Me.LabelX23.Location = New System.Drawing.Point(8, 22)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(80, 21)
        Me.LabelX23.TabIndex = 0
        Me.LabelX23.Text = "신분확인번호"
        'txtCheckNO
        Me.txtCheckNO.Enabled = False
        Me.txtCheckNO.Location = New System.Drawing.Point(90, 22)
        Me.txtCheckNO.Name = "txtCheckNO"
        Me.txtCheckNO.Size = New System.Drawing.Size(150, 21)
        Me.txtCheckNO.TabIndex = 1
        'chkChange
        Me.chkChange.Location = New System.Drawing.Point(248, 22)
        Me.chkChange.Name = "chkChange"
        Me.chkChange.Size = New System.Drawing.Size(70, 21)
        Me.chkChange.TabIndex = 2
        Me.chkChange.Text = "변경"
        'GroupPanel2
        Me.GroupPanel2.Controls.Add(Me.optCashGubun1_1)
        Me.GroupPanel2.Controls.Add(Me.optCashGubun1_2)
        Me.GroupPanel2.Location = New System.Drawing.Point(8, 50)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(300, 28)
        Me.GroupPanel2.TabIndex = 3
        'optCashGubun1_1
        Me.optCashGubun1_1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun1_1.Checked = True
        Me.optCashGubun1_1.Location = New System.Drawing.Point(4, 3)
        Me.optCashGubun1_1.Name = "optCashGubun1_1"
        Me.optCashGubun1_1.Size = New System.Drawing.Size(90, 21)
        Me.optCashGubun1_1.TabIndex = 0
        Me.optCashGubun1_1.Text = "소득공제"
        'optCashGubun1_2
        Me.optCashGubun1_2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun1_2.Location = New System.Drawing.Point(100, 3)
        Me.optCashGubun1_2.Name = "optCashGubun1_2"
        Me.optCashGubun1_2.Size = New System.Drawing.Size(90, 21)
        Me.optCashGubun1_2.TabIndex = 1
        Me.optCashGubun1_2.Text = "지출증빙"
        'GroupPanel3
        Me.GroupPanel3.Controls.Add(Me.optCashGubun2_1)
        Me.GroupPanel3.Controls.Add(Me.optCashGubun2_2)
        Me.GroupPanel3.Location = New System.Drawing.Point(8, 82)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(300, 28)
        Me.GroupPanel3.TabIndex = 4
        'optCashGubun2_1
        Me.optCashGubun2_1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun2_1.Checked = True
        Me.optCashGubun2_1.Location = New System.Drawing.Point(4, 3)
        Me.optCashGubun2_1.Name = "optCashGubun2_1"
        Me.optCashGubun2_1.Size = New System.Drawing.Size(90, 21)
        Me.optCashGubun2_1.TabIndex = 0
        Me.optCashGubun2_1.Text = "자진발급"
        'optCashGubun2_2
        Me.optCashGubun2_2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCashGubun2_2.Location = New System.Drawing.Point(100, 3)
        Me.optCashGubun2_2.Name = "optCashGubun2_2"
        Me.optCashGubun2_2.Size = New System.Drawing.Size(90, 21)
        Me.optCashGubun2_2.TabIndex = 1
        Me.optCashGubun2_2.Text = "의무발급"
        'TextBoxX2
        Me.TextBoxX2.ReadOnly = True
        Me.TextBoxX2.Visible = False
        Me.TextBoxX2.Location = New System.Drawing.Point(4, 4)
        Me.TextBoxX2.Name = "TextBoxX2"
        Me.TextBoxX2.Size = New System.Drawing.Size(60, 21)
        Me.TextBoxX2.TabIndex = 1
        'stcpnlAuth1
        Me.stcpnlAuth1.Controls.Add(Me.grpAuthCash)
        Me.stcpnlAuth1.Controls.Add(Me.grpAuthCard)
        Me.stcpnlAuth1.Controls.Add(Me.TextBoxX3)
        Me.stcpnlAuth1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlAuth1.TabItem = Me.stabiAuthHistory
        Me.stcpnlAuth1.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlAuth1.Name = "stcpnlAuth1"
        Me.stcpnlAuth1.Size = New System.Drawing.Size(388, 146)
        Me.stcpnlAuth1.TabIndex = 1
        'stabiAuthHistory
        Me.stabiAuthHistory.Name = "stabiAuthHistory"
        Me.stabiAuthHistory.Text = "승인내역"
        Me.stabiAuthHistory.AttachedControl = Me.stcpnlAuth1
        'grpAuthCash
        Me.grpAuthCash.Controls.Add(Me.LabelX28)
        Me.grpAuthCash.Controls.Add(Me.txtAuthNum)
        Me.grpAuthCash.Controls.Add(Me.cmdCashCancel)
        Me.grpAuthCash.Location = New System.Drawing.Point(4, 4)
        Me.grpAuthCash.Name = "grpAuthCash"
        Me.grpAuthCash.Size = New System.Drawing.Size(380, 48)
        Me.grpAuthCash.TabIndex = 0
        Me.grpAuthCash.Text = "현금영수증 승인"
        'LabelX28
        Me.LabelX28.Location = New System.Drawing.Point(8, 20)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(70, 21)
        Me.LabelX28.TabIndex = 0
        Me.LabelX28.Text = "승인번호"
        'txtAuthNum
        Me.txtAuthNum.ReadOnly = True
        Me.txtAuthNum.Location = New System.Drawing.Point(80, 20)
        Me.txtAuthNum.Name = "txtAuthNum"
        Me.txtAuthNum.Size = New System.Drawing.Size(150, 21)
        Me.txtAuthNum.TabIndex = 1
        'cmdCashCancel
        Me.cmdCashCancel.Location = New System.Drawing.Point(290, 18)
        Me.cmdCashCancel.Name = "cmdCashCancel"
        Me.cmdCashCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCashCancel.TabIndex = 2
        Me.cmdCashCancel.Text = "승인취소"
        'grpAuthCard
        Me.grpAuthCard.Controls.Add(Me.LabelX24)
        Me.grpAuthCard.Controls.Add(Me.txtCardNm)
        Me.grpAuthCard.Controls.Add(Me.LabelX25)
        Me.grpAuthCard.Controls.Add(Me.txtCardAuth)
        Me.grpAuthCard.Controls.Add(Me.LabelX22)
        Me.grpAuthCard.Controls.Add(Me.txtCardNO)
        Me.grpAuthCard.Controls.Add(Me.LabelX21)
        Me.grpAuthCard.Controls.Add(Me.txtHalbu)
        Me.grpAuthCard.Controls.Add(Me.LabelX26)
        Me.grpAuthCard.Controls.Add(Me.cmdCardCancel)
        Me.grpAuthCard.Location = New System.Drawing.Point(4, 54)
        Me.grpAuthCard.Name = "grpAuthCard"
        Me.grpAuthCard.Size = New System.Drawing.Size(380, 90)
        Me.grpAuthCard.TabIndex = 1
        Me.grpAuthCard.Text = "카드 승인"
        'LabelX24
        Me.LabelX24.Location = New System.Drawing.Point(8, 18)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(70, 21)
        Me.LabelX24.TabIndex = 0
        Me.LabelX24.Text = "카드사"
        'txtCardNm
        Me.txtCardNm.ReadOnly = True
        Me.txtCardNm.Location = New System.Drawing.Point(80, 18)
        Me.txtCardNm.Name = "txtCardNm"
        Me.txtCardNm.Size = New System.Drawing.Size(120, 21)
        Me.txtCardNm.TabIndex = 1
        'LabelX25
        Me.LabelX25.Location = New System.Drawing.Point(205, 18)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(60, 21)
        Me.LabelX25.TabIndex = 2
        Me.LabelX25.Text = "승인번호"
        'txtCardAuth
        Me.txtCardAuth.ReadOnly = True
        Me.txtCardAuth.Location = New System.Drawing.Point(268, 18)
        Me.txtCardAuth.Name = "txtCardAuth"
        Me.txtCardAuth.Size = New System.Drawing.Size(100, 21)
        Me.txtCardAuth.TabIndex = 3
        'LabelX22
        Me.LabelX22.Location = New System.Drawing.Point(8, 42)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(70, 21)
        Me.LabelX22.TabIndex = 4
        Me.LabelX22.Text = "카드번호"
        'txtCardNO
        Me.txtCardNO.ReadOnly = True
        Me.txtCardNO.Location = New System.Drawing.Point(80, 42)
        Me.txtCardNO.Name = "txtCardNO"
        Me.txtCardNO.Size = New System.Drawing.Size(120, 21)
        Me.txtCardNO.TabIndex = 5
        'LabelX21
        Me.LabelX21.Location = New System.Drawing.Point(205, 42)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(40, 21)
        Me.LabelX21.TabIndex = 6
        Me.LabelX21.Text = "할부"
        'txtHalbu
        Me.txtHalbu.ReadOnly = True
        Me.txtHalbu.Location = New System.Drawing.Point(248, 42)
        Me.txtHalbu.Name = "txtHalbu"
        Me.txtHalbu.Size = New System.Drawing.Size(40, 21)
        Me.txtHalbu.TabIndex = 7
        'LabelX26
        Me.LabelX26.Location = New System.Drawing.Point(292, 42)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(40, 21)
        Me.LabelX26.TabIndex = 8
        Me.LabelX26.Text = "개월"
        'cmdCardCancel
        Me.cmdCardCancel.Location = New System.Drawing.Point(290, 64)
        Me.cmdCardCancel.Name = "cmdCardCancel"
        Me.cmdCardCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCardCancel.TabIndex = 9
        Me.cmdCardCancel.Text = "승인취소"
        'TextBoxX3
        Me.TextBoxX3.ReadOnly = True
        Me.TextBoxX3.Visible = False
        Me.TextBoxX3.Location = New System.Drawing.Point(4, 4)
        Me.TextBoxX3.Name = "TextBoxX3"
        Me.TextBoxX3.Size = New System.Drawing.Size(60, 21)
        Me.TextBoxX3.TabIndex = 2
        'tabNaeyork
        Me.tabNaeyork.Controls.Add(Me.stcpnlAll)
        Me.tabNaeyork.Controls.Add(Me.stcpnlYangbang)
        Me.tabNaeyork.Controls.Add(Me.stcpnlHanbang)
        Me.tabNaeyork.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stabiAll, Me.stabiYangbang, Me.stabiHanbang})
        Me.tabNaeyork.Location = New System.Drawing.Point(480, 326)
        Me.tabNaeyork.Name = "tabNaeyork"
        Me.tabNaeyork.Size = New System.Drawing.Size(784, 370)
        Me.tabNaeyork.TabIndex = 6
        'stcpnlAll
        Me.stcpnlAll.Controls.Add(Me.sprAll)
        Me.stcpnlAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlAll.TabItem = Me.stabiAll
        Me.stcpnlAll.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlAll.Name = "stcpnlAll"
        Me.stcpnlAll.Size = New System.Drawing.Size(784, 344)
        Me.stcpnlAll.TabIndex = 0
        'stabiAll
        Me.stabiAll.Name = "stabiAll"
        Me.stabiAll.Text = "전체"
        Me.stabiAll.AttachedControl = Me.stcpnlAll
        'stcpnlYangbang
        Me.stcpnlYangbang.Controls.Add(Me.sprYangbang)
        Me.stcpnlYangbang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlYangbang.TabItem = Me.stabiYangbang
        Me.stcpnlYangbang.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlYangbang.Name = "stcpnlYangbang"
        Me.stcpnlYangbang.Size = New System.Drawing.Size(784, 344)
        Me.stcpnlYangbang.TabIndex = 1
        'stabiYangbang
        Me.stabiYangbang.Name = "stabiYangbang"
        Me.stabiYangbang.Text = "양방"
        Me.stabiYangbang.AttachedControl = Me.stcpnlYangbang
        'stcpnlHanbang
        Me.stcpnlHanbang.Controls.Add(Me.sprHanBang)
        Me.stcpnlHanbang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlHanbang.TabItem = Me.stabiHanbang
        Me.stcpnlHanbang.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlHanbang.Name = "stcpnlHanbang"
        Me.stcpnlHanbang.Size = New System.Drawing.Size(784, 344)
        Me.stcpnlHanbang.TabIndex = 2
        'stabiHanbang
        Me.stabiHanbang.Name = "stabiHanbang"
        Me.stabiHanbang.Text = "한방"
        Me.stabiHanbang.AttachedControl = Me.stcpnlHanbang
        'pnlList
        Me.pnlList.Controls.Add(Me.tabList)
        Me.pnlList.Location = New System.Drawing.Point(480, 696)
        Me.pnlList.Name = "pnlList"
        Me.pnlList.Size = New System.Drawing.Size(784, 244)
        Me.pnlList.TabIndex = 7
        'tabList
        Me.tabList.Controls.Add(Me.stcpnlList)
        Me.tabList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stabiList})
        Me.tabList.Location = New System.Drawing.Point(0, 0)
        Me.tabList.Name = "tabList"
        Me.tabList.Size = New System.Drawing.Size(784, 244)
        Me.tabList.TabIndex = 0
        'stcpnlList
        Me.stcpnlList.Controls.Add(Me.sprList)
        Me.stcpnlList.Controls.Add(Me.pnlTerm)
        Me.stcpnlList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stcpnlList.TabItem = Me.stabiList
        Me.stcpnlList.Location = New System.Drawing.Point(0, 26)
        Me.stcpnlList.Name = "stcpnlList"
        Me.stcpnlList.Size = New System.Drawing.Size(784, 218)
        Me.stcpnlList.TabIndex = 0
        'stabiList
        Me.stabiList.Name = "stabiList"
        Me.stabiList.Text = "수납내역"
        Me.stabiList.AttachedControl = Me.stcpnlList
        'pnlTerm
        Me.pnlTerm.Controls.Add(Me.dtpFymd)
        Me.pnlTerm.Controls.Add(Me.firstDatePicker)
        Me.pnlTerm.Controls.Add(Me.LabelX1)
        Me.pnlTerm.Controls.Add(Me.dtpLymd)
        Me.pnlTerm.Controls.Add(Me.cmdList)
        Me.pnlTerm.Controls.Add(Me.btnRePrint)
        Me.pnlTerm.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTerm.Location = New System.Drawing.Point(0, 0)
        Me.pnlTerm.Name = "pnlTerm"
        Me.pnlTerm.Size = New System.Drawing.Size(784, 30)
        Me.pnlTerm.TabIndex = 0
        'dtpFymd
        Me.dtpFymd.Location = New System.Drawing.Point(8, 4)
        Me.dtpFymd.Name = "dtpFymd"
        Me.dtpFymd.Size = New System.Drawing.Size(110, 21)
        Me.dtpFymd.TabIndex = 0
        'firstDatePicker
        Me.firstDatePicker.Visible = False
        Me.firstDatePicker.Location = New System.Drawing.Point(8, 4)
        Me.firstDatePicker.Name = "firstDatePicker"
        Me.firstDatePicker.Size = New System.Drawing.Size(110, 21)
        Me.firstDatePicker.TabIndex = 1
        'LabelX1
        Me.LabelX1.Location = New System.Drawing.Point(122, 4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(16, 21)
        Me.LabelX1.TabIndex = 2
        Me.LabelX1.Text = "~"
        'dtpLymd
        Me.dtpLymd.Location = New System.Drawing.Point(140, 4)
        Me.dtpLymd.Name = "dtpLymd"
        Me.dtpLymd.Size = New System.Drawing.Size(110, 21)
        Me.dtpLymd.TabIndex = 3
        'cmdList
        Me.cmdList.Location = New System.Drawing.Point(258, 3)
        Me.cmdList.Name = "cmdList"
        Me.cmdList.Size = New System.Drawing.Size(70, 24)
        Me.cmdList.TabIndex = 4
        Me.cmdList.Text = "조회"
        'btnRePrint
        Me.btnRePrint.Location = New System.Drawing.Point(336, 3)
        Me.btnRePrint.Name = "btnRePrint"
        Me.btnRePrint.Size = New System.Drawing.Size(100, 24)
        Me.btnRePrint.TabIndex = 5
        Me.btnRePrint.Text = "선택 재발행"
        'barYongsu
        Me.barYongsu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.pbarYongsu})
        Me.barYongsu.Location = New System.Drawing.Point(0, 940)
        Me.barYongsu.Name = "barYongsu"
        Me.barYongsu.Size = New System.Drawing.Size(1264, 22)
        Me.barYongsu.TabIndex = 8
        'pbarYongsu
        Me.pbarYongsu.Name = "pbarYongsu"
        Me.pbarYongsu.Text = ""
        'mbarAccounting
        Me.mbarAccounting.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuAccountingMenu})
        Me.mbarAccounting.Name = "mbarAccounting"
        'mnuAccountingMenu
        Me.mnuAccountingMenu.Name = "mnuAccountingMenu"
        Me.mnuAccountingMenu.Text = "수납내역"
        Me.mnuAccountingMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuAccountingRePrint, Me.mnuAccountingDayPrint, Me.mnuAccountingExchange, Me.mnuRefund, Me.mnuEnd, Me.mnuEndCancel, Me.mnuAccountingDelete})
        'mnuAccountingRePrint
        Me.mnuAccountingRePrint.Name = "mnuAccountingRePrint"
        Me.mnuAccountingRePrint.Text = "영수증 재발행"
        'mnuAccountingDayPrint
        Me.mnuAccountingDayPrint.Name = "mnuAccountingDayPrint"
        Me.mnuAccountingDayPrint.Text = "통합 영수증 발행"
        'mnuAccountingExchange
        Me.mnuAccountingExchange.Name = "mnuAccountingExchange"
        Me.mnuAccountingExchange.Text = "수납 변경"
        'mnuRefund
        Me.mnuRefund.Name = "mnuRefund"
        Me.mnuRefund.Text = "카드 환불"
        'mnuEnd
        Me.mnuEnd.Name = "mnuEnd"
        Me.mnuEnd.Text = "완료"
        Me.mnuEnd.Visible = False
        'mnuEndCancel
        Me.mnuEndCancel.Name = "mnuEndCancel"
        Me.mnuEndCancel.Text = "완료취소"
        Me.mnuEndCancel.Visible = False
        'mnuAccountingDelete
        Me.mnuAccountingDelete.Name = "mnuAccountingDelete"
        Me.mnuAccountingDelete.Text = "수납 삭제"
        Me.mnuAccountingDelete.BeginGroup = True
        'PrintDialog1
        Me.PrintDialog1.UseEXDialog = True
        'sprKumak
        Me.sprKumak.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprKumak.Name = "sprKumak"
        Me.sprKumak.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKumak_Sheet1})
        Me.sprKumak.TabIndex = 0
        'sprKumak_Sheet1
        Me.sprKumak_Sheet1.Reset()
        Me.sprKumak_Sheet1.SheetName = "Sheet1"
        Me.sprKumak_Sheet1.ColumnCount = 6
        Me.sprKumak_Sheet1.RowCount = 27
        Me.sprKumak_Sheet1.ColumnHeader.RowCount = 2
        Me.sprKumak_Sheet1.RowHeader.Visible = False
        Me.sprKumak_Sheet1.DefaultStyle.Locked = True
        Me.sprKumak_Sheet1.Rows.Default.Height = 18.0!
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항 목"
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "금 액"
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 4
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "비고"
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "양방"
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(1, 1).ColumnSpan = 2
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "한방"
        Me.sprKumak_Sheet1.ColumnHeader.Cells.Get(1, 3).ColumnSpan = 2
        Me.sprKumak_Sheet1.Columns.Get(0).Tag = "적요"
        Me.sprKumak_Sheet1.Columns.Get(0).Width = 125.0!
        Me.sprKumak_Sheet1.Columns.Get(1).Tag = "양방"
        Me.sprKumak_Sheet1.Columns.Get(1).Width = 105.0!
        Me.sprKumak_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprKumak_Sheet1.Columns.Get(2).Tag = "양방2"
        Me.sprKumak_Sheet1.Columns.Get(2).Width = 45.0!
        Me.sprKumak_Sheet1.Columns.Get(3).Tag = "한방"
        Me.sprKumak_Sheet1.Columns.Get(3).Width = 105.0!
        Me.sprKumak_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprKumak_Sheet1.Columns.Get(4).Tag = "한방2"
        Me.sprKumak_Sheet1.Columns.Get(4).Width = 45.0!
        Me.sprKumak_Sheet1.Columns.Get(5).Tag = "적요2"
        Me.sprKumak_Sheet1.Columns.Get(5).Width = 40.0!
        Me.sprKumak_Sheet1.Columns.Get(5).Visible = False
        Me.sprKumak_Sheet1.Rows.Get(0).Tag = "진료총액"
        Me.sprKumak_Sheet1.Cells.Get(0, 0).Value = "진료비 총액"
        Me.sprKumak_Sheet1.Rows.Get(1).Tag = "진료비총액"
        Me.sprKumak_Sheet1.Cells.Get(1, 0).Value = "진료비 총액 합계"
        Me.sprKumak_Sheet1.Rows.Get(2).Tag = "환자부담"
        Me.sprKumak_Sheet1.Cells.Get(2, 0).Value = "환자부담 총액"
        Me.sprKumak_Sheet1.Rows.Get(3).Tag = "환자부담총액"
        Me.sprKumak_Sheet1.Cells.Get(3, 0).Value = "환자부담 합계"
        Me.sprKumak_Sheet1.Rows.Get(4).Tag = "장애인의료비"
        Me.sprKumak_Sheet1.Cells.Get(4, 0).Value = "장애인의료비"
        Me.sprKumak_Sheet1.Rows.Get(5).Tag = "지원금"
        Me.sprKumak_Sheet1.Cells.Get(5, 0).Value = "지원금"
        Me.sprKumak_Sheet1.Rows.Get(6).Tag = "기납_카드"
        Me.sprKumak_Sheet1.Cells.Get(6, 0).Value = "기납 카드"
        Me.sprKumak_Sheet1.Rows.Get(7).Tag = "기납_현금영수증"
        Me.sprKumak_Sheet1.Cells.Get(7, 0).Value = "기납 현금영수증"
        Me.sprKumak_Sheet1.Rows.Get(8).Tag = "기납_현금"
        Me.sprKumak_Sheet1.Cells.Get(8, 0).Value = "기납 현금"
        Me.sprKumak_Sheet1.Rows.Get(9).Tag = "기납_할인"
        Me.sprKumak_Sheet1.Cells.Get(9, 0).Value = "기납 할인"
        Me.sprKumak_Sheet1.Rows.Get(10).Tag = "기납_환불"
        Me.sprKumak_Sheet1.Cells.Get(10, 0).Value = "기납 환불"
        Me.sprKumak_Sheet1.Rows.Get(11).Tag = "기납_미수금"
        Me.sprKumak_Sheet1.Cells.Get(11, 0).Value = "기납 미수금"
        Me.sprKumak_Sheet1.Rows.Get(12).Tag = "기납금액"
        Me.sprKumak_Sheet1.Cells.Get(12, 0).Value = "이미 납부한 금액"
        Me.sprKumak_Sheet1.Rows.Get(13).Tag = "카드"
        Me.sprKumak_Sheet1.Cells.Get(13, 0).Value = "카드"
        Me.sprKumak_Sheet1.Rows.Get(14).Tag = "현금영수증"
        Me.sprKumak_Sheet1.Cells.Get(14, 0).Value = "현금영수증"
        Me.sprKumak_Sheet1.Rows.Get(15).Tag = "현금"
        Me.sprKumak_Sheet1.Cells.Get(15, 0).Value = "현금"
        Me.sprKumak_Sheet1.Rows.Get(16).Tag = "수납금액"
        Me.sprKumak_Sheet1.Cells.Get(16, 0).Value = "수납금액"
        Me.sprKumak_Sheet1.Rows.Get(17).Tag = "할인금액"
        Me.sprKumak_Sheet1.Cells.Get(17, 0).Value = "할인금액"
        Me.sprKumak_Sheet1.Rows.Get(18).Tag = "할인사유"
        Me.sprKumak_Sheet1.Rows.Get(19).Tag = "미수금액"
        Me.sprKumak_Sheet1.Cells.Get(19, 0).Value = "미수금액"
        Me.sprKumak_Sheet1.Rows.Get(20).Tag = "미수사유"
        Me.sprKumak_Sheet1.Rows.Get(21).Tag = "영수금액"
        Me.sprKumak_Sheet1.Cells.Get(21, 0).Value = "납부할 금액"
        Me.sprKumak_Sheet1.Rows.Get(22).Tag = "수납확인"
        Me.sprKumak_Sheet1.Cells.Get(22, 0).Value = "수납자"
        Me.sprKumak_Sheet1.Rows.Get(23).Tag = "공급가액"
        Me.sprKumak_Sheet1.Cells.Get(23, 0).Value = "공급가액"
        Me.sprKumak_Sheet1.Rows.Get(24).Tag = "부가세액"
        Me.sprKumak_Sheet1.Cells.Get(24, 0).Value = "부가세액"
        Me.sprKumak_Sheet1.Rows.Get(25).Tag = "남은금액"
        Me.sprKumak_Sheet1.Cells.Get(25, 0).Value = "남은금액"
        Me.sprKumak_Sheet1.Rows.Get(26).Tag = "소득공제제외금액"
        Me.sprKumak_Sheet1.Cells.Get(26, 0).Value = "소득공제 제외금액"
        Me.sprKumak_Sheet1.Cells.Get(13, 1).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(13, 3).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(14, 1).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(14, 3).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(15, 1).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(15, 3).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(17, 1).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(17, 3).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(18, 1).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(18, 3).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(19, 1).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(19, 3).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(20, 1).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(20, 3).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(18, 0).CellType = ButtonCellType1
        Me.sprKumak_Sheet1.Cells.Get(18, 0).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(20, 0).CellType = ButtonCellType2
        Me.sprKumak_Sheet1.Cells.Get(20, 0).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(13, 2).CellType = ButtonCellType3
        Me.sprKumak_Sheet1.Cells.Get(13, 2).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(13, 4).CellType = ButtonCellType3
        Me.sprKumak_Sheet1.Cells.Get(13, 4).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(14, 2).CellType = ButtonCellType3
        Me.sprKumak_Sheet1.Cells.Get(14, 2).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(14, 4).CellType = ButtonCellType3
        Me.sprKumak_Sheet1.Cells.Get(14, 4).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(15, 2).CellType = ButtonCellType3
        Me.sprKumak_Sheet1.Cells.Get(15, 2).Locked = False
        Me.sprKumak_Sheet1.Cells.Get(15, 4).CellType = ButtonCellType3
        Me.sprKumak_Sheet1.Cells.Get(15, 4).Locked = False
        'sprAll
        Me.sprAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprAll.Name = "sprAll"
        Me.sprAll.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAll_Sheet1})
        Me.sprAll.TabIndex = 0
        'sprAll_Sheet1
        Me.sprAll_Sheet1.Reset()
        Me.sprAll_Sheet1.SheetName = "Sheet1"
        Me.sprAll_Sheet1.ColumnCount = 7
        Me.sprAll_Sheet1.RowCount = 44
        Me.sprAll_Sheet1.ColumnHeader.RowCount = 2
        Me.sprAll_Sheet1.RowHeader.Visible = False
        Me.sprAll_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.sprAll_Sheet1.Rows.Default.Height = 18.0!
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항 목"
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "일부본인부담"
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "전액본인부담"
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "비급여"
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 2
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "본인부담금"
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "공단부담금"
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "선택진료료"
        Me.sprAll_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "선택진료료이외"
        Me.sprAll_Sheet1.Columns.Get(0).Width = 110.0!
        Me.sprAll_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprAll_Sheet1.Columns.Get(2).Tag = "본인부담"
        Me.sprAll_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAll_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprAll_Sheet1.Columns.Get(3).Tag = "공단부담"
        Me.sprAll_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAll_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprAll_Sheet1.Columns.Get(4).Tag = "전액본인부담"
        Me.sprAll_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAll_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprAll_Sheet1.Columns.Get(5).Tag = "선택진료료"
        Me.sprAll_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAll_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprAll_Sheet1.Columns.Get(6).Tag = "선택진료료이외"
        Me.sprAll_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAll_Sheet1.Columns.Get(6).Width = 100.0!
        Me.sprAll_Sheet1.Rows.Get(0).Tag = "진찰료"
        Me.sprAll_Sheet1.Cells.Get(0, 0).Value = "진찰료"
        Me.sprAll_Sheet1.AddSpanCell(0, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(1).Tag = "입원료1인실"
        Me.sprAll_Sheet1.Cells.Get(1, 0).Value = "입원료"
        Me.sprAll_Sheet1.Cells.Get(1, 1).Value = "1인실"
        Me.sprAll_Sheet1.Rows.Get(2).Tag = "입원료2,3인실"
        Me.sprAll_Sheet1.Cells.Get(2, 1).Value = "2·3인실"
        Me.sprAll_Sheet1.Rows.Get(3).Tag = "입원료4인실이상"
        Me.sprAll_Sheet1.Cells.Get(3, 1).Value = "4인실 이상"
        Me.sprAll_Sheet1.Rows.Get(4).Tag = "식대"
        Me.sprAll_Sheet1.Cells.Get(4, 0).Value = "식대"
        Me.sprAll_Sheet1.AddSpanCell(4, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(5).Tag = "투약행위료"
        Me.sprAll_Sheet1.Cells.Get(5, 0).Value = "투약 및 조제료"
        Me.sprAll_Sheet1.Cells.Get(5, 1).Value = "행위료"
        Me.sprAll_Sheet1.Rows.Get(6).Tag = "투약약품비"
        Me.sprAll_Sheet1.Cells.Get(6, 1).Value = "약품비"
        Me.sprAll_Sheet1.Rows.Get(7).Tag = "주사행위료"
        Me.sprAll_Sheet1.Cells.Get(7, 0).Value = "주사료"
        Me.sprAll_Sheet1.Cells.Get(7, 1).Value = "행위료"
        Me.sprAll_Sheet1.Rows.Get(8).Tag = "주사약품비"
        Me.sprAll_Sheet1.Cells.Get(8, 1).Value = "약품비"
        Me.sprAll_Sheet1.Rows.Get(9).Tag = "마취료"
        Me.sprAll_Sheet1.Cells.Get(9, 0).Value = "마취료"
        Me.sprAll_Sheet1.AddSpanCell(9, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(10).Tag = "처치및수술료"
        Me.sprAll_Sheet1.Cells.Get(10, 0).Value = "처치 및 수술료"
        Me.sprAll_Sheet1.AddSpanCell(10, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(11).Tag = "검사료"
        Me.sprAll_Sheet1.Cells.Get(11, 0).Value = "검사료"
        Me.sprAll_Sheet1.AddSpanCell(11, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(12).Tag = "영상진단료"
        Me.sprAll_Sheet1.Cells.Get(12, 0).Value = "영상진단료"
        Me.sprAll_Sheet1.AddSpanCell(12, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(13).Tag = "방사선치료료"
        Me.sprAll_Sheet1.Cells.Get(13, 0).Value = "방사선치료료"
        Me.sprAll_Sheet1.AddSpanCell(13, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(14).Tag = "치료재료대"
        Me.sprAll_Sheet1.Cells.Get(14, 0).Value = "치료재료대"
        Me.sprAll_Sheet1.AddSpanCell(14, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(15).Tag = "재활및물리치료료"
        Me.sprAll_Sheet1.Cells.Get(15, 0).Value = "재활 및 물리치료료"
        Me.sprAll_Sheet1.AddSpanCell(15, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(16).Tag = "정신요법료"
        Me.sprAll_Sheet1.Cells.Get(16, 0).Value = "정신요법료"
        Me.sprAll_Sheet1.AddSpanCell(16, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(17).Tag = "전혈및혈액성분제제"
        Me.sprAll_Sheet1.Cells.Get(17, 0).Value = "전혈 및 혈액성분제제"
        Me.sprAll_Sheet1.AddSpanCell(17, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(18).Tag = "CT진단료"
        Me.sprAll_Sheet1.Cells.Get(18, 0).Value = "CT 진단료"
        Me.sprAll_Sheet1.AddSpanCell(18, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(19).Tag = "MRI진단료"
        Me.sprAll_Sheet1.Cells.Get(19, 0).Value = "MRI 진단료"
        Me.sprAll_Sheet1.AddSpanCell(19, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(20).Tag = "PET진단료"
        Me.sprAll_Sheet1.Cells.Get(20, 0).Value = "PET 진단료"
        Me.sprAll_Sheet1.AddSpanCell(20, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(21).Tag = "초음파진단료"
        Me.sprAll_Sheet1.Cells.Get(21, 0).Value = "초음파 진단료"
        Me.sprAll_Sheet1.AddSpanCell(21, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(22).Tag = "보철교정료"
        Me.sprAll_Sheet1.Cells.Get(22, 0).Value = "보철·교정료"
        Me.sprAll_Sheet1.AddSpanCell(22, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(23).Tag = "제증명수수료"
        Me.sprAll_Sheet1.Cells.Get(23, 0).Value = "제증명수수료"
        Me.sprAll_Sheet1.AddSpanCell(23, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(24).Tag = "정액수가"
        Me.sprAll_Sheet1.AddSpanCell(24, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(25).Tag = "한방시술및처치료"
        Me.sprAll_Sheet1.AddSpanCell(25, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(26).Tag = "한방물리요법료"
        Me.sprAll_Sheet1.AddSpanCell(26, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(27).Tag = "한약(첩약)"
        Me.sprAll_Sheet1.AddSpanCell(27, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(28).Tag = "선별급여"
        Me.sprAll_Sheet1.Cells.Get(28, 0).Value = "선별급여"
        Me.sprAll_Sheet1.AddSpanCell(28, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(29).Tag = "기타"
        Me.sprAll_Sheet1.Cells.Get(29, 0).Value = "기타"
        Me.sprAll_Sheet1.AddSpanCell(29, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(30).Tag = "65세이상등정액"
        Me.sprAll_Sheet1.Cells.Get(30, 0).Value = "65세 이상 등 정액"
        Me.sprAll_Sheet1.AddSpanCell(30, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(31).Tag = "정액수가(요양)"
        Me.sprAll_Sheet1.Cells.Get(31, 0).Value = "정액수가(요양병원)"
        Me.sprAll_Sheet1.AddSpanCell(31, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(32).Tag = "정액수가(완화)"
        Me.sprAll_Sheet1.Cells.Get(32, 0).Value = "정액수가(완화의료)"
        Me.sprAll_Sheet1.AddSpanCell(32, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(33).Tag = "질병군포괄수가"
        Me.sprAll_Sheet1.Cells.Get(33, 0).Value = "질병군 포괄수가"
        Me.sprAll_Sheet1.AddSpanCell(33, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(34).Tag = "합계"
        Me.sprAll_Sheet1.Cells.Get(34, 0).Value = "합 계"
        Me.sprAll_Sheet1.AddSpanCell(34, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(35).Tag = "상한액초과금"
        Me.sprAll_Sheet1.Cells.Get(35, 0).Value = "상한액 초과금"
        Me.sprAll_Sheet1.AddSpanCell(35, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(36).Tag = "장애인의료비"
        Me.sprAll_Sheet1.Cells.Get(36, 0).Value = "장애인의료비"
        Me.sprAll_Sheet1.AddSpanCell(36, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(37).Tag = "산전지원금"
        Me.sprAll_Sheet1.Cells.Get(37, 0).Value = "산전지원금"
        Me.sprAll_Sheet1.AddSpanCell(37, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(38).Tag = "산전지원비급여"
        Me.sprAll_Sheet1.Cells.Get(38, 0).Value = "산전지원 비급여"
        Me.sprAll_Sheet1.AddSpanCell(38, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(39).Tag = "보훈감면액"
        Me.sprAll_Sheet1.Cells.Get(39, 0).Value = "보훈감면액"
        Me.sprAll_Sheet1.AddSpanCell(39, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(40).Tag = "사업자번호"
        Me.sprAll_Sheet1.Cells.Get(40, 0).Value = "사업자등록번호"
        Me.sprAll_Sheet1.AddSpanCell(40, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(41).Tag = "사업장소재지"
        Me.sprAll_Sheet1.Cells.Get(41, 0).Value = "사업장 소재지"
        Me.sprAll_Sheet1.AddSpanCell(41, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(42).Tag = "상호"
        Me.sprAll_Sheet1.Cells.Get(42, 0).Value = "상호"
        Me.sprAll_Sheet1.AddSpanCell(42, 0, 1, 2)
        Me.sprAll_Sheet1.Rows.Get(43).Tag = "대표자"
        Me.sprAll_Sheet1.Cells.Get(43, 0).Value = "대표자"
        Me.sprAll_Sheet1.AddSpanCell(43, 0, 1, 2)
        Me.sprAll_Sheet1.AddSpanCell(1, 0, 3, 1)
        Me.sprAll_Sheet1.AddSpanCell(5, 0, 2, 1)
        Me.sprAll_Sheet1.AddSpanCell(7, 0, 2, 1)
        Me.sprAll_Sheet1.AddSpanCell(40, 3, 1, 4)
        Me.sprAll_Sheet1.Cells.Get(40, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAll_Sheet1.AddSpanCell(41, 3, 1, 4)
        Me.sprAll_Sheet1.Cells.Get(41, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAll_Sheet1.AddSpanCell(42, 3, 1, 4)
        Me.sprAll_Sheet1.Cells.Get(42, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprAll_Sheet1.AddSpanCell(43, 3, 1, 4)
        Me.sprAll_Sheet1.Cells.Get(43, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        'sprYangbang
        Me.sprYangbang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprYangbang.Name = "sprYangbang"
        Me.sprYangbang.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprYangbang_Sheet1})
        Me.sprYangbang.TabIndex = 0
        'sprYangbang_Sheet1
        Me.sprYangbang_Sheet1.Reset()
        Me.sprYangbang_Sheet1.SheetName = "Sheet1"
        Me.sprYangbang_Sheet1.ColumnCount = 7
        Me.sprYangbang_Sheet1.RowCount = 44
        Me.sprYangbang_Sheet1.ColumnHeader.RowCount = 2
        Me.sprYangbang_Sheet1.RowHeader.Visible = False
        Me.sprYangbang_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.sprYangbang_Sheet1.Rows.Default.Height = 18.0!
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항 목"
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "일부본인부담"
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "전액본인부담"
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "비급여"
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 2
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "본인부담금"
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "공단부담금"
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "선택진료료"
        Me.sprYangbang_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "선택진료료이외"
        Me.sprYangbang_Sheet1.Columns.Get(0).Width = 110.0!
        Me.sprYangbang_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprYangbang_Sheet1.Columns.Get(2).Tag = "본인부담"
        Me.sprYangbang_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprYangbang_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprYangbang_Sheet1.Columns.Get(3).Tag = "공단부담"
        Me.sprYangbang_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprYangbang_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprYangbang_Sheet1.Columns.Get(4).Tag = "전액본인부담"
        Me.sprYangbang_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprYangbang_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprYangbang_Sheet1.Columns.Get(5).Tag = "선택진료료"
        Me.sprYangbang_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprYangbang_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprYangbang_Sheet1.Columns.Get(6).Tag = "선택진료료이외"
        Me.sprYangbang_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprYangbang_Sheet1.Columns.Get(6).Width = 100.0!
        Me.sprYangbang_Sheet1.Rows.Get(0).Tag = "진찰료"
        Me.sprYangbang_Sheet1.Cells.Get(0, 0).Value = "진찰료"
        Me.sprYangbang_Sheet1.AddSpanCell(0, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(1).Tag = "입원료1인실"
        Me.sprYangbang_Sheet1.Cells.Get(1, 0).Value = "입원료"
        Me.sprYangbang_Sheet1.Cells.Get(1, 1).Value = "1인실"
        Me.sprYangbang_Sheet1.Rows.Get(2).Tag = "입원료2,3인실"
        Me.sprYangbang_Sheet1.Cells.Get(2, 1).Value = "2·3인실"
        Me.sprYangbang_Sheet1.Rows.Get(3).Tag = "입원료4인실이상"
        Me.sprYangbang_Sheet1.Cells.Get(3, 1).Value = "4인실 이상"
        Me.sprYangbang_Sheet1.Rows.Get(4).Tag = "식대"
        Me.sprYangbang_Sheet1.Cells.Get(4, 0).Value = "식대"
        Me.sprYangbang_Sheet1.AddSpanCell(4, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(5).Tag = "투약행위료"
        Me.sprYangbang_Sheet1.Cells.Get(5, 0).Value = "투약 및 조제료"
        Me.sprYangbang_Sheet1.Cells.Get(5, 1).Value = "행위료"
        Me.sprYangbang_Sheet1.Rows.Get(6).Tag = "투약약품비"
        Me.sprYangbang_Sheet1.Cells.Get(6, 1).Value = "약품비"
        Me.sprYangbang_Sheet1.Rows.Get(7).Tag = "주사행위료"
        Me.sprYangbang_Sheet1.Cells.Get(7, 0).Value = "주사료"
        Me.sprYangbang_Sheet1.Cells.Get(7, 1).Value = "행위료"
        Me.sprYangbang_Sheet1.Rows.Get(8).Tag = "주사약품비"
        Me.sprYangbang_Sheet1.Cells.Get(8, 1).Value = "약품비"
        Me.sprYangbang_Sheet1.Rows.Get(9).Tag = "마취료"
        Me.sprYangbang_Sheet1.Cells.Get(9, 0).Value = "마취료"
        Me.sprYangbang_Sheet1.AddSpanCell(9, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(10).Tag = "처치및수술료"
        Me.sprYangbang_Sheet1.Cells.Get(10, 0).Value = "처치 및 수술료"
        Me.sprYangbang_Sheet1.AddSpanCell(10, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(11).Tag = "검사료"
        Me.sprYangbang_Sheet1.Cells.Get(11, 0).Value = "검사료"
        Me.sprYangbang_Sheet1.AddSpanCell(11, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(12).Tag = "영상진단료"
        Me.sprYangbang_Sheet1.Cells.Get(12, 0).Value = "영상진단료"
        Me.sprYangbang_Sheet1.AddSpanCell(12, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(13).Tag = "방사선치료료"
        Me.sprYangbang_Sheet1.Cells.Get(13, 0).Value = "방사선치료료"
        Me.sprYangbang_Sheet1.AddSpanCell(13, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(14).Tag = "치료재료대"
        Me.sprYangbang_Sheet1.Cells.Get(14, 0).Value = "치료재료대"
        Me.sprYangbang_Sheet1.AddSpanCell(14, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(15).Tag = "재활및물리치료료"
        Me.sprYangbang_Sheet1.Cells.Get(15, 0).Value = "재활 및 물리치료료"
        Me.sprYangbang_Sheet1.AddSpanCell(15, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(16).Tag = "정신요법료"
        Me.sprYangbang_Sheet1.Cells.Get(16, 0).Value = "정신요법료"
        Me.sprYangbang_Sheet1.AddSpanCell(16, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(17).Tag = "전혈및혈액성분제제"
        Me.sprYangbang_Sheet1.Cells.Get(17, 0).Value = "전혈 및 혈액성분제제"
        Me.sprYangbang_Sheet1.AddSpanCell(17, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(18).Tag = "CT진단료"
        Me.sprYangbang_Sheet1.Cells.Get(18, 0).Value = "CT 진단료"
        Me.sprYangbang_Sheet1.AddSpanCell(18, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(19).Tag = "MRI진단료"
        Me.sprYangbang_Sheet1.Cells.Get(19, 0).Value = "MRI 진단료"
        Me.sprYangbang_Sheet1.AddSpanCell(19, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(20).Tag = "PET진단료"
        Me.sprYangbang_Sheet1.Cells.Get(20, 0).Value = "PET 진단료"
        Me.sprYangbang_Sheet1.AddSpanCell(20, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(21).Tag = "초음파진단료"
        Me.sprYangbang_Sheet1.Cells.Get(21, 0).Value = "초음파 진단료"
        Me.sprYangbang_Sheet1.AddSpanCell(21, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(22).Tag = "보철교정료"
        Me.sprYangbang_Sheet1.Cells.Get(22, 0).Value = "보철·교정료"
        Me.sprYangbang_Sheet1.AddSpanCell(22, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(23).Tag = "제증명수수료"
        Me.sprYangbang_Sheet1.Cells.Get(23, 0).Value = "제증명수수료"
        Me.sprYangbang_Sheet1.AddSpanCell(23, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(24).Tag = "정액수가"
        Me.sprYangbang_Sheet1.AddSpanCell(24, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(25).Tag = "한방시술및처치료"
        Me.sprYangbang_Sheet1.AddSpanCell(25, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(26).Tag = "한방물리요법료"
        Me.sprYangbang_Sheet1.AddSpanCell(26, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(27).Tag = "한약(첩약)"
        Me.sprYangbang_Sheet1.AddSpanCell(27, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(28).Tag = "선별급여"
        Me.sprYangbang_Sheet1.Cells.Get(28, 0).Value = "선별급여"
        Me.sprYangbang_Sheet1.AddSpanCell(28, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(29).Tag = "기타"
        Me.sprYangbang_Sheet1.Cells.Get(29, 0).Value = "기타"
        Me.sprYangbang_Sheet1.AddSpanCell(29, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(30).Tag = "65세이상등정액"
        Me.sprYangbang_Sheet1.Cells.Get(30, 0).Value = "65세 이상 등 정액"
        Me.sprYangbang_Sheet1.AddSpanCell(30, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(31).Tag = "정액수가(요양)"
        Me.sprYangbang_Sheet1.Cells.Get(31, 0).Value = "정액수가(요양병원)"
        Me.sprYangbang_Sheet1.AddSpanCell(31, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(32).Tag = "정액수가(완화)"
        Me.sprYangbang_Sheet1.Cells.Get(32, 0).Value = "정액수가(완화의료)"
        Me.sprYangbang_Sheet1.AddSpanCell(32, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(33).Tag = "질병군포괄수가"
        Me.sprYangbang_Sheet1.Cells.Get(33, 0).Value = "질병군 포괄수가"
        Me.sprYangbang_Sheet1.AddSpanCell(33, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(34).Tag = "합계"
        Me.sprYangbang_Sheet1.Cells.Get(34, 0).Value = "합 계"
        Me.sprYangbang_Sheet1.AddSpanCell(34, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(35).Tag = "상한액초과금"
        Me.sprYangbang_Sheet1.Cells.Get(35, 0).Value = "상한액 초과금"
        Me.sprYangbang_Sheet1.AddSpanCell(35, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(36).Tag = "장애인의료비"
        Me.sprYangbang_Sheet1.Cells.Get(36, 0).Value = "장애인의료비"
        Me.sprYangbang_Sheet1.AddSpanCell(36, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(37).Tag = "산전지원금"
        Me.sprYangbang_Sheet1.Cells.Get(37, 0).Value = "산전지원금"
        Me.sprYangbang_Sheet1.AddSpanCell(37, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(38).Tag = "산전지원비급여"
        Me.sprYangbang_Sheet1.Cells.Get(38, 0).Value = "산전지원 비급여"
        Me.sprYangbang_Sheet1.AddSpanCell(38, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(39).Tag = "보훈감면액"
        Me.sprYangbang_Sheet1.Cells.Get(39, 0).Value = "보훈감면액"
        Me.sprYangbang_Sheet1.AddSpanCell(39, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(40).Tag = "사업자번호"
        Me.sprYangbang_Sheet1.Cells.Get(40, 0).Value = "사업자등록번호"
        Me.sprYangbang_Sheet1.AddSpanCell(40, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(41).Tag = "사업장소재지"
        Me.sprYangbang_Sheet1.Cells.Get(41, 0).Value = "사업장 소재지"
        Me.sprYangbang_Sheet1.AddSpanCell(41, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(42).Tag = "상호"
        Me.sprYangbang_Sheet1.Cells.Get(42, 0).Value = "상호"
        Me.sprYangbang_Sheet1.AddSpanCell(42, 0, 1, 2)
        Me.sprYangbang_Sheet1.Rows.Get(43).Tag = "대표자"
        Me.sprYangbang_Sheet1.Cells.Get(43, 0).Value = "대표자"
        Me.sprYangbang_Sheet1.AddSpanCell(43, 0, 1, 2)
        Me.sprYangbang_Sheet1.AddSpanCell(1, 0, 3, 1)
        Me.sprYangbang_Sheet1.AddSpanCell(5, 0, 2, 1)
        Me.sprYangbang_Sheet1.AddSpanCell(7, 0, 2, 1)
        Me.sprYangbang_Sheet1.AddSpanCell(40, 3, 1, 4)
        Me.sprYangbang_Sheet1.Cells.Get(40, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYangbang_Sheet1.AddSpanCell(41, 3, 1, 4)
        Me.sprYangbang_Sheet1.Cells.Get(41, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYangbang_Sheet1.AddSpanCell(42, 3, 1, 4)
        Me.sprYangbang_Sheet1.Cells.Get(42, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYangbang_Sheet1.AddSpanCell(43, 3, 1, 4)
        Me.sprYangbang_Sheet1.Cells.Get(43, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYangbang_Sheet1.Rows.Get(25).Visible = False
        Me.sprYangbang_Sheet1.Rows.Get(26).Visible = False
        Me.sprYangbang_Sheet1.Rows.Get(27).Visible = False
        'sprHanBang
        Me.sprHanBang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHanBang.Name = "sprHanBang"
        Me.sprHanBang.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHanBang_Sheet1})
        Me.sprHanBang.TabIndex = 0
        'sprHanBang_Sheet1
        Me.sprHanBang_Sheet1.Reset()
        Me.sprHanBang_Sheet1.SheetName = "Sheet1"
        Me.sprHanBang_Sheet1.ColumnCount = 7
        Me.sprHanBang_Sheet1.RowCount = 44
        Me.sprHanBang_Sheet1.ColumnHeader.RowCount = 2
        Me.sprHanBang_Sheet1.RowHeader.Visible = False
        Me.sprHanBang_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.sprHanBang_Sheet1.Rows.Default.Height = 18.0!
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항 목"
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "일부본인부담"
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "전액본인부담"
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "비급여"
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 2
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "본인부담금"
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "공단부담금"
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "선택진료료"
        Me.sprHanBang_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "선택진료료이외"
        Me.sprHanBang_Sheet1.Columns.Get(0).Width = 110.0!
        Me.sprHanBang_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprHanBang_Sheet1.Columns.Get(2).Tag = "본인부담"
        Me.sprHanBang_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHanBang_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprHanBang_Sheet1.Columns.Get(3).Tag = "공단부담"
        Me.sprHanBang_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHanBang_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprHanBang_Sheet1.Columns.Get(4).Tag = "전액본인부담"
        Me.sprHanBang_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHanBang_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprHanBang_Sheet1.Columns.Get(5).Tag = "선택진료료"
        Me.sprHanBang_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHanBang_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprHanBang_Sheet1.Columns.Get(6).Tag = "선택진료료이외"
        Me.sprHanBang_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHanBang_Sheet1.Columns.Get(6).Width = 100.0!
        Me.sprHanBang_Sheet1.Rows.Get(0).Tag = "진찰료"
        Me.sprHanBang_Sheet1.Cells.Get(0, 0).Value = "진찰료"
        Me.sprHanBang_Sheet1.AddSpanCell(0, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(1).Tag = "입원료1인실"
        Me.sprHanBang_Sheet1.Cells.Get(1, 0).Value = "입원료"
        Me.sprHanBang_Sheet1.Cells.Get(1, 1).Value = "1인실"
        Me.sprHanBang_Sheet1.Rows.Get(2).Tag = "입원료2,3인실"
        Me.sprHanBang_Sheet1.Cells.Get(2, 1).Value = "2·3인실"
        Me.sprHanBang_Sheet1.Rows.Get(3).Tag = "입원료4인실이상"
        Me.sprHanBang_Sheet1.Cells.Get(3, 1).Value = "4인실 이상"
        Me.sprHanBang_Sheet1.Rows.Get(4).Tag = "식대"
        Me.sprHanBang_Sheet1.Cells.Get(4, 0).Value = "식대"
        Me.sprHanBang_Sheet1.AddSpanCell(4, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(5).Tag = "투약행위료"
        Me.sprHanBang_Sheet1.Cells.Get(5, 0).Value = "투약 및 조제료"
        Me.sprHanBang_Sheet1.Cells.Get(5, 1).Value = "행위료"
        Me.sprHanBang_Sheet1.Rows.Get(6).Tag = "투약약품비"
        Me.sprHanBang_Sheet1.Cells.Get(6, 1).Value = "약품비"
        Me.sprHanBang_Sheet1.Rows.Get(7).Tag = "주사행위료"
        Me.sprHanBang_Sheet1.Cells.Get(7, 0).Value = "주사료"
        Me.sprHanBang_Sheet1.Cells.Get(7, 1).Value = "행위료"
        Me.sprHanBang_Sheet1.Rows.Get(8).Tag = "주사약품비"
        Me.sprHanBang_Sheet1.Cells.Get(8, 1).Value = "약품비"
        Me.sprHanBang_Sheet1.Rows.Get(9).Tag = "마취료"
        Me.sprHanBang_Sheet1.Cells.Get(9, 0).Value = "마취료"
        Me.sprHanBang_Sheet1.AddSpanCell(9, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(10).Tag = "시술및처치료"
        Me.sprHanBang_Sheet1.Cells.Get(10, 0).Value = "시술 및 처치료"
        Me.sprHanBang_Sheet1.AddSpanCell(10, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(11).Tag = "검사료"
        Me.sprHanBang_Sheet1.Cells.Get(11, 0).Value = "검사료"
        Me.sprHanBang_Sheet1.AddSpanCell(11, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(12).Tag = "영상진단료"
        Me.sprHanBang_Sheet1.Cells.Get(12, 0).Value = "영상진단료"
        Me.sprHanBang_Sheet1.AddSpanCell(12, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(13).Tag = "방사선치료료"
        Me.sprHanBang_Sheet1.Cells.Get(13, 0).Value = "방사선치료료"
        Me.sprHanBang_Sheet1.AddSpanCell(13, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(14).Tag = "치료재료대"
        Me.sprHanBang_Sheet1.Cells.Get(14, 0).Value = "치료재료대"
        Me.sprHanBang_Sheet1.AddSpanCell(14, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(15).Tag = "재활및물리치료료"
        Me.sprHanBang_Sheet1.Cells.Get(15, 0).Value = "재활 및 물리치료료"
        Me.sprHanBang_Sheet1.AddSpanCell(15, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(16).Tag = "정신요법료"
        Me.sprHanBang_Sheet1.Cells.Get(16, 0).Value = "정신요법료"
        Me.sprHanBang_Sheet1.AddSpanCell(16, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(17).Tag = "전혈및혈액성분제제"
        Me.sprHanBang_Sheet1.Cells.Get(17, 0).Value = "전혈 및 혈액성분제제"
        Me.sprHanBang_Sheet1.AddSpanCell(17, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(18).Tag = "CT진단료"
        Me.sprHanBang_Sheet1.Cells.Get(18, 0).Value = "CT 진단료"
        Me.sprHanBang_Sheet1.AddSpanCell(18, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(19).Tag = "MRI진단료"
        Me.sprHanBang_Sheet1.Cells.Get(19, 0).Value = "MRI 진단료"
        Me.sprHanBang_Sheet1.AddSpanCell(19, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(20).Tag = "PET진단료"
        Me.sprHanBang_Sheet1.Cells.Get(20, 0).Value = "PET 진단료"
        Me.sprHanBang_Sheet1.AddSpanCell(20, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(21).Tag = "초음파진단료"
        Me.sprHanBang_Sheet1.Cells.Get(21, 0).Value = "초음파 진단료"
        Me.sprHanBang_Sheet1.AddSpanCell(21, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(22).Tag = "보철교정료"
        Me.sprHanBang_Sheet1.Cells.Get(22, 0).Value = "보철·교정료"
        Me.sprHanBang_Sheet1.AddSpanCell(22, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(23).Tag = "제증명수수료"
        Me.sprHanBang_Sheet1.Cells.Get(23, 0).Value = "제증명수수료"
        Me.sprHanBang_Sheet1.AddSpanCell(23, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(24).Tag = "정액수가"
        Me.sprHanBang_Sheet1.AddSpanCell(24, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(25).Tag = "한방시술및처치료"
        Me.sprHanBang_Sheet1.AddSpanCell(25, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(26).Tag = "한방물리요법료"
        Me.sprHanBang_Sheet1.Cells.Get(26, 0).Value = "한방물리요법료"
        Me.sprHanBang_Sheet1.AddSpanCell(26, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(27).Tag = "한약(첩약)"
        Me.sprHanBang_Sheet1.Cells.Get(27, 0).Value = "한약(첩약)"
        Me.sprHanBang_Sheet1.AddSpanCell(27, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(28).Tag = "선별급여"
        Me.sprHanBang_Sheet1.Cells.Get(28, 0).Value = "선별급여"
        Me.sprHanBang_Sheet1.AddSpanCell(28, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(29).Tag = "기타"
        Me.sprHanBang_Sheet1.Cells.Get(29, 0).Value = "기타"
        Me.sprHanBang_Sheet1.AddSpanCell(29, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(30).Tag = "65세이상등정액"
        Me.sprHanBang_Sheet1.Cells.Get(30, 0).Value = "65세 이상 등 정액"
        Me.sprHanBang_Sheet1.AddSpanCell(30, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(31).Tag = "정액수가(요양)"
        Me.sprHanBang_Sheet1.Cells.Get(31, 0).Value = "정액수가(요양병원)"
        Me.sprHanBang_Sheet1.AddSpanCell(31, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(32).Tag = "정액수가(완화)"
        Me.sprHanBang_Sheet1.Cells.Get(32, 0).Value = "정액수가(완화의료)"
        Me.sprHanBang_Sheet1.AddSpanCell(32, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(33).Tag = "질병군포괄수가"
        Me.sprHanBang_Sheet1.Cells.Get(33, 0).Value = "질병군 포괄수가"
        Me.sprHanBang_Sheet1.AddSpanCell(33, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(34).Tag = "합계"
        Me.sprHanBang_Sheet1.Cells.Get(34, 0).Value = "합 계"
        Me.sprHanBang_Sheet1.AddSpanCell(34, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(35).Tag = "상한액초과금"
        Me.sprHanBang_Sheet1.Cells.Get(35, 0).Value = "상한액 초과금"
        Me.sprHanBang_Sheet1.AddSpanCell(35, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(36).Tag = "장애인의료비"
        Me.sprHanBang_Sheet1.Cells.Get(36, 0).Value = "장애인의료비"
        Me.sprHanBang_Sheet1.AddSpanCell(36, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(37).Tag = "산전지원금"
        Me.sprHanBang_Sheet1.Cells.Get(37, 0).Value = "산전지원금"
        Me.sprHanBang_Sheet1.AddSpanCell(37, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(38).Tag = "산전지원비급여"
        Me.sprHanBang_Sheet1.Cells.Get(38, 0).Value = "산전지원 비급여"
        Me.sprHanBang_Sheet1.AddSpanCell(38, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(39).Tag = "보훈감면액"
        Me.sprHanBang_Sheet1.Cells.Get(39, 0).Value = "보훈감면액"
        Me.sprHanBang_Sheet1.AddSpanCell(39, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(40).Tag = "사업자번호"
        Me.sprHanBang_Sheet1.Cells.Get(40, 0).Value = "사업자등록번호"
        Me.sprHanBang_Sheet1.AddSpanCell(40, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(41).Tag = "사업장소재지"
        Me.sprHanBang_Sheet1.Cells.Get(41, 0).Value = "사업장 소재지"
        Me.sprHanBang_Sheet1.AddSpanCell(41, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(42).Tag = "상호"
        Me.sprHanBang_Sheet1.Cells.Get(42, 0).Value = "상호"
        Me.sprHanBang_Sheet1.AddSpanCell(42, 0, 1, 2)
        Me.sprHanBang_Sheet1.Rows.Get(43).Tag = "대표자"
        Me.sprHanBang_Sheet1.Cells.Get(43, 0).Value = "대표자"
        Me.sprHanBang_Sheet1.AddSpanCell(43, 0, 1, 2)
        Me.sprHanBang_Sheet1.AddSpanCell(1, 0, 3, 1)
        Me.sprHanBang_Sheet1.AddSpanCell(5, 0, 2, 1)
        Me.sprHanBang_Sheet1.AddSpanCell(7, 0, 2, 1)
        Me.sprHanBang_Sheet1.AddSpanCell(40, 2, 1, 5)
        Me.sprHanBang_Sheet1.Cells.Get(40, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHanBang_Sheet1.AddSpanCell(41, 2, 1, 5)
        Me.sprHanBang_Sheet1.Cells.Get(41, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHanBang_Sheet1.AddSpanCell(42, 2, 1, 5)
        Me.sprHanBang_Sheet1.Cells.Get(42, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHanBang_Sheet1.AddSpanCell(43, 2, 1, 5)
        Me.sprHanBang_Sheet1.Cells.Get(43, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHanBang_Sheet1.Rows.Get(7).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(8).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(9).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(12).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(13).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(15).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(16).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(17).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(18).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(19).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(20).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(21).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(22).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(24).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(25).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(31).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(32).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(33).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(37).Visible = False
        Me.sprHanBang_Sheet1.Rows.Get(38).Visible = False
        'sprList
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.TabIndex = 1
        'sprList_Sheet1
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ColumnCount = 35
        Me.sprList_Sheet1.RowCount = 0
        Me.sprList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.sprList_Sheet1.Rows.Default.Height = 18.0!
        Me.sprList_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprList_Sheet1.Columns.Get(0).Label = "선택"
        Me.sprList_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprList_Sheet1.Columns.Get(0).Width = 28.0!
        Me.sprList_Sheet1.Columns.Get(1).Label = "수납일자"
        Me.sprList_Sheet1.Columns.Get(1).Tag = "수납일자"
        Me.sprList_Sheet1.Columns.Get(1).Width = 78.0!
        Me.sprList_Sheet1.Columns.Get(2).Label = "시작일자"
        Me.sprList_Sheet1.Columns.Get(2).Tag = "시작일자"
        Me.sprList_Sheet1.Columns.Get(2).Width = 78.0!
        Me.sprList_Sheet1.Columns.Get(3).Label = "종료일자"
        Me.sprList_Sheet1.Columns.Get(3).Tag = "종료일자"
        Me.sprList_Sheet1.Columns.Get(3).Width = 78.0!
        Me.sprList_Sheet1.Columns.Get(4).Label = "유형"
        Me.sprList_Sheet1.Columns.Get(4).Tag = "유형"
        Me.sprList_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(5).Label = "구분"
        Me.sprList_Sheet1.Columns.Get(5).Tag = "구분"
        Me.sprList_Sheet1.Columns.Get(5).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(6).Label = "마감"
        Me.sprList_Sheet1.Columns.Get(6).Tag = "마감"
        Me.sprList_Sheet1.Columns.Get(6).Width = 50.0!
        Me.sprList_Sheet1.Columns.Get(7).Label = "현금"
        Me.sprList_Sheet1.Columns.Get(7).Tag = "현금수납"
        Me.sprList_Sheet1.Columns.Get(7).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(8).Label = "현금영수증"
        Me.sprList_Sheet1.Columns.Get(8).Tag = "현금영수증"
        Me.sprList_Sheet1.Columns.Get(8).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(9).Label = "카드"
        Me.sprList_Sheet1.Columns.Get(9).Tag = "카드수납"
        Me.sprList_Sheet1.Columns.Get(9).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(10).Label = "할인"
        Me.sprList_Sheet1.Columns.Get(10).Tag = "할인금액"
        Me.sprList_Sheet1.Columns.Get(10).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(11).Label = "미수"
        Me.sprList_Sheet1.Columns.Get(11).Tag = "미수금액"
        Me.sprList_Sheet1.Columns.Get(11).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(12).Label = "총금액"
        Me.sprList_Sheet1.Columns.Get(12).Tag = "총금액"
        Me.sprList_Sheet1.Columns.Get(12).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(13).Label = "청구액"
        Me.sprList_Sheet1.Columns.Get(13).Tag = "청구액"
        Me.sprList_Sheet1.Columns.Get(13).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(14).Label = "본인부담"
        Me.sprList_Sheet1.Columns.Get(14).Tag = "본인부담"
        Me.sprList_Sheet1.Columns.Get(14).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(15).Label = "비급여"
        Me.sprList_Sheet1.Columns.Get(15).Tag = "비급여"
        Me.sprList_Sheet1.Columns.Get(15).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(16).Label = "영수번호"
        Me.sprList_Sheet1.Columns.Get(16).Tag = "영수번호"
        Me.sprList_Sheet1.Columns.Get(16).Width = 90.0!
        Me.sprList_Sheet1.Columns.Get(17).Label = "대불금"
        Me.sprList_Sheet1.Columns.Get(17).Tag = "대불금"
        Me.sprList_Sheet1.Columns.Get(17).Width = 55.0!
        Me.sprList_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(18).Label = "통장"
        Me.sprList_Sheet1.Columns.Get(18).Tag = "통장입금"
        Me.sprList_Sheet1.Columns.Get(18).Width = 50.0!
        Me.sprList_Sheet1.Columns.Get(19).Label = "사업자"
        Me.sprList_Sheet1.Columns.Get(19).Tag = "사업자"
        Me.sprList_Sheet1.Columns.Get(19).Width = 45.0!
        Me.sprList_Sheet1.Columns.Get(20).Label = "과세"
        Me.sprList_Sheet1.Columns.Get(20).Tag = "과세여부"
        Me.sprList_Sheet1.Columns.Get(20).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(21).Label = "공급가액"
        Me.sprList_Sheet1.Columns.Get(21).Tag = "공급가액"
        Me.sprList_Sheet1.Columns.Get(21).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(22).Label = "부가세액"
        Me.sprList_Sheet1.Columns.Get(22).Tag = "부가세액"
        Me.sprList_Sheet1.Columns.Get(22).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(23).Label = "snAuto"
        Me.sprList_Sheet1.Columns.Get(23).Tag = "snAuto"
        Me.sprList_Sheet1.Columns.Get(23).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(23).Visible = False
        Me.sprList_Sheet1.Columns.Get(24).Label = "기납현금"
        Me.sprList_Sheet1.Columns.Get(24).Tag = "현금수납."
        Me.sprList_Sheet1.Columns.Get(24).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(25).Label = "기납현금영수증"
        Me.sprList_Sheet1.Columns.Get(25).Tag = "현금영수증."
        Me.sprList_Sheet1.Columns.Get(25).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(26).Label = "기납카드"
        Me.sprList_Sheet1.Columns.Get(26).Tag = "카드수납."
        Me.sprList_Sheet1.Columns.Get(26).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(27).Label = "기납할인"
        Me.sprList_Sheet1.Columns.Get(27).Tag = "할인금액."
        Me.sprList_Sheet1.Columns.Get(27).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(28).Label = "기납환불"
        Me.sprList_Sheet1.Columns.Get(28).Tag = "환불금액."
        Me.sprList_Sheet1.Columns.Get(28).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(29).Label = "기납미수"
        Me.sprList_Sheet1.Columns.Get(29).Tag = "미수금액."
        Me.sprList_Sheet1.Columns.Get(29).Width = 60.0!
        Me.sprList_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(30).Label = "수납구분"
        Me.sprList_Sheet1.Columns.Get(30).Tag = "수납구분"
        Me.sprList_Sheet1.Columns.Get(30).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(30).Visible = False
        Me.sprList_Sheet1.Columns.Get(31).Label = "마감구분"
        Me.sprList_Sheet1.Columns.Get(31).Tag = "마감구분"
        Me.sprList_Sheet1.Columns.Get(31).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(31).Visible = False
        Me.sprList_Sheet1.Columns.Get(32).Label = "번호1"
        Me.sprList_Sheet1.Columns.Get(32).Tag = "번호1"
        Me.sprList_Sheet1.Columns.Get(32).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(32).Visible = False
        Me.sprList_Sheet1.Columns.Get(33).Label = "번호2"
        Me.sprList_Sheet1.Columns.Get(33).Tag = "번호2"
        Me.sprList_Sheet1.Columns.Get(33).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(33).Visible = False
        Me.sprList_Sheet1.Columns.Get(34).Label = "완료"
        Me.sprList_Sheet1.Columns.Get(34).Tag = "완료여부"
        Me.sprList_Sheet1.Columns.Get(34).Width = 40.0!
        '
        'frmYongsu
        '
        Me.ClientSize = New System.Drawing.Size(1264, 962)
        Me.Controls.Add(Me.pnlTitle)
        Me.Controls.Add(Me.pnlInjuk)
        Me.Controls.Add(Me.pnlNaeyork)
        Me.Controls.Add(Me.pnlKumak)
        Me.Controls.Add(Me.pnlMemo)
        Me.Controls.Add(Me.pnlCash)
        Me.Controls.Add(Me.tabNaeyork)
        Me.Controls.Add(Me.pnlList)
        Me.Controls.Add(Me.barYongsu)
        Me.Controls.Add(Me.mbarAccounting)
        Me.Name = "frmYongsu"
        Me.Text = "영수증"
        CType(Me.sprKumak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprYangbang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHanBang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKumak_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAll_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprYangbang_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHanBang_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class

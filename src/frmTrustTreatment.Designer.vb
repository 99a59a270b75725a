Partial Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedScrollBarRenderer5 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.txtSex = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtYuhyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtBscode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtIbymd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.btnAccountDetail = New DevComponents.DotNetBar.ButtonX()
        Me.btnAccounting = New DevComponents.DotNetBar.ButtonX()
        Me.btnChamgo = New DevComponents.DotNetBar.ButtonX()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.pnlTop2 = New System.Windows.Forms.Panel()
        Me.txtKumak = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.btnDpCode = New DevComponents.DotNetBar.ButtonX()
        Me.mnubTrust = New DevComponents.DotNetBar.ContextMenuBar()
        Me.mnuSkMenu = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuSkDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuSkAllDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuSkChange = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuYsMenu = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuYsDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuYsAllDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuYsChamgoAdd = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuYsOtherAdd = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuYsOtherCancel = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuYsChange = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuMedInfoYs = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuHistoryMenu = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuMediInfoHistory = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.cmbDpIndex = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblDpCode = New DevComponents.DotNetBar.LabelX()
        Me.cmbDpCode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.dtpYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.spltV1 = New System.Windows.Forms.Splitter()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.pnlLeftBottom = New System.Windows.Forms.Panel()
        Me.tabSeek = New DevComponents.DotNetBar.TabControl()
        Me.tabcp과거력 = New DevComponents.DotNetBar.TabControlPanel()
        Me.sprHistory = New FarPoint.Win.Spread.FpSpread()
        Me.sprHistory_진료내역 = New FarPoint.Win.Spread.SheetView()
        Me.tabi과거력 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tabcp약수가 = New DevComponents.DotNetBar.TabControlPanel()
        Me.uctlYsSeek = New pelnodexControls.UserYsSearch()
        Me.tabi약수가 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tabcp간호기록 = New DevComponents.DotNetBar.TabControlPanel()
        Me.tabi간호기록 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tabcp상병 = New DevComponents.DotNetBar.TabControlPanel()
        Me.uctlSkSeek = New pelnodexControls.UserSkSearch()
        Me.tabi상병 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.spltVL1 = New System.Windows.Forms.Splitter()
        Me.pnlLeftTop = New System.Windows.Forms.Panel()
        Me.tabList = New DevComponents.DotNetBar.TabControl()
        Me.tabcp입원리스트 = New DevComponents.DotNetBar.TabControlPanel()
        Me.sprIbwonList = New FarPoint.Win.Spread.FpSpread()
        Me.sprIbwonList_진료내역 = New FarPoint.Win.Spread.SheetView()
        Me.tabi입원리스트 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tabcp완료리스트 = New DevComponents.DotNetBar.TabControlPanel()
        Me.sprEndList = New FarPoint.Win.Spread.FpSpread()
        Me.sprEndList_진료내역 = New FarPoint.Win.Spread.SheetView()
        Me.tabi완료리스트 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.spltH1 = New System.Windows.Forms.Splitter()
        Me.pnlRightTop = New System.Windows.Forms.Panel()
        Me.sprDisease = New FarPoint.Win.Spread.FpSpread()
        Me.sprDisease_상병내역 = New FarPoint.Win.Spread.SheetView()
        Me.spltV2 = New System.Windows.Forms.Splitter()
        Me.pnlRightCenter = New System.Windows.Forms.Panel()
        Me.sprTreatment = New FarPoint.Win.Spread.FpSpread()
        Me.sprTreatment_진료내역 = New FarPoint.Win.Spread.SheetView()
        Me.spltV3 = New System.Windows.Forms.Splitter()
        Me.pnlRightBottom = New System.Windows.Forms.Panel()
        Me.sprMemo = New FarPoint.Win.Spread.FpSpread()
        Me.sprMemo_상병내역 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTop.SuspendLayout()
        Me.pnlTop2.SuspendLayout()
        CType(Me.mnubTrust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeft.SuspendLayout()
        Me.pnlLeftBottom.SuspendLayout()
        CType(Me.tabSeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSeek.SuspendLayout()
        Me.tabcp과거력.SuspendLayout()
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHistory_진료내역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabcp약수가.SuspendLayout()
        Me.tabcp상병.SuspendLayout()
        Me.pnlLeftTop.SuspendLayout()
        CType(Me.tabList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabList.SuspendLayout()
        Me.tabcp입원리스트.SuspendLayout()
        CType(Me.sprIbwonList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIbwonList_진료내역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabcp완료리스트.SuspendLayout()
        CType(Me.sprEndList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprEndList_진료내역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRightTop.SuspendLayout()
        CType(Me.sprDisease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDisease_상병내역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRightCenter.SuspendLayout()
        CType(Me.sprTreatment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTreatment_진료내역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRightBottom.SuspendLayout()
        CType(Me.sprMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprMemo_상병내역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.txtSex)
        Me.pnlTop.Controls.Add(Me.LabelX6)
        Me.pnlTop.Controls.Add(Me.txtYuhyung)
        Me.pnlTop.Controls.Add(Me.txtBscode)
        Me.pnlTop.Controls.Add(Me.LabelX5)
        Me.pnlTop.Controls.Add(Me.LabelX4)
        Me.pnlTop.Controls.Add(Me.txtSuname)
        Me.pnlTop.Controls.Add(Me.txtIbymd)
        Me.pnlTop.Controls.Add(Me.txtChart)
        Me.pnlTop.Controls.Add(Me.LabelX1)
        Me.pnlTop.Controls.Add(Me.LabelX2)
        Me.pnlTop.Controls.Add(Me.btnAccountDetail)
        Me.pnlTop.Controls.Add(Me.btnAccounting)
        Me.pnlTop.Controls.Add(Me.btnChamgo)
        Me.pnlTop.Controls.Add(Me.btnDelete)
        Me.pnlTop.Controls.Add(Me.btnCancel)
        Me.pnlTop.Controls.Add(Me.btnSave)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1347, 39)
        Me.pnlTop.TabIndex = 4
        '
        'txtSex
        '
        Me.txtSex.Border.Class = "TextBoxBorder"
        Me.txtSex.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSex.Location = New System.Drawing.Point(395, 9)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.PreventEnterBeep = True
        Me.txtSex.ReadOnly = True
        Me.txtSex.Size = New System.Drawing.Size(47, 21)
        Me.txtSex.TabIndex = 211
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.FontBold = True
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(328, 11)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(65, 18)
        Me.LabelX6.Symbol = ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 210
        Me.LabelX6.Text = "성/나이"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtYuhyung
        '
        Me.txtYuhyung.Border.Class = "TextBoxBorder"
        Me.txtYuhyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYuhyung.Location = New System.Drawing.Point(142, 9)
        Me.txtYuhyung.Name = "txtYuhyung"
        Me.txtYuhyung.PreventEnterBeep = True
        Me.txtYuhyung.ReadOnly = True
        Me.txtYuhyung.Size = New System.Drawing.Size(20, 21)
        Me.txtYuhyung.TabIndex = 209
        '
        'txtBscode
        '
        Me.txtBscode.Border.Class = "TextBoxBorder"
        Me.txtBscode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBscode.Location = New System.Drawing.Point(664, 9)
        Me.txtBscode.Name = "txtBscode"
        Me.txtBscode.PreventEnterBeep = True
        Me.txtBscode.ReadOnly = True
        Me.txtBscode.Size = New System.Drawing.Size(84, 21)
        Me.txtBscode.TabIndex = 208
        Me.txtBscode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.FontBold = True
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(617, 10)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(46, 18)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 207
        Me.LabelX5.Text = "병실"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(172, 11)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(70, 18)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 206
        Me.LabelX4.Text = "수진자명"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSuname
        '
        Me.txtSuname.Border.Class = "TextBoxBorder"
        Me.txtSuname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSuname.Location = New System.Drawing.Point(244, 9)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.PreventEnterBeep = True
        Me.txtSuname.ReadOnly = True
        Me.txtSuname.Size = New System.Drawing.Size(71, 21)
        Me.txtSuname.TabIndex = 203
        '
        'txtIbymd
        '
        Me.txtIbymd.Border.Class = "TextBoxBorder"
        Me.txtIbymd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIbymd.Location = New System.Drawing.Point(529, 9)
        Me.txtIbymd.Name = "txtIbymd"
        Me.txtIbymd.PreventEnterBeep = True
        Me.txtIbymd.ReadOnly = True
        Me.txtIbymd.Size = New System.Drawing.Size(76, 21)
        Me.txtIbymd.TabIndex = 204
        Me.txtIbymd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChart
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.Location = New System.Drawing.Point(79, 9)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.ReadOnly = True
        Me.txtChart.Size = New System.Drawing.Size(63, 21)
        Me.txtChart.TabIndex = 205
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(455, 10)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(70, 18)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 201
        Me.LabelX1.Text = "입원일자"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(8, 10)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(70, 18)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 202
        Me.LabelX2.Text = "차트번호"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnAccountDetail
        '
        Me.btnAccountDetail.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAccountDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccountDetail.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnAccountDetail.Location = New System.Drawing.Point(981, 5)
        Me.btnAccountDetail.Name = "btnAccountDetail"
        Me.btnAccountDetail.Size = New System.Drawing.Size(110, 29)
        Me.btnAccountDetail.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAccountDetail.Symbol = ChrW(&HF00B)
        Me.btnAccountDetail.SymbolColor = System.Drawing.Color.DarkGreen
        Me.btnAccountDetail.SymbolSize = 14.0!
        Me.btnAccountDetail.TabIndex = 200
        Me.btnAccountDetail.Text = "진료비내역서"
        '
        'btnAccounting
        '
        Me.btnAccounting.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAccounting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccounting.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnAccounting.Location = New System.Drawing.Point(901, 5)
        Me.btnAccounting.Name = "btnAccounting"
        Me.btnAccounting.Size = New System.Drawing.Size(79, 29)
        Me.btnAccounting.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAccounting.Symbol = ChrW(&HF159)
        Me.btnAccounting.SymbolColor = System.Drawing.Color.DarkGreen
        Me.btnAccounting.SymbolSize = 14.0!
        Me.btnAccounting.TabIndex = 199
        Me.btnAccounting.Text = "영수증"
        '
        'btnChamgo
        '
        Me.btnChamgo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnChamgo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChamgo.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnChamgo.Location = New System.Drawing.Point(786, 5)
        Me.btnChamgo.Name = "btnChamgo"
        Me.btnChamgo.Size = New System.Drawing.Size(110, 26)
        Me.btnChamgo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnChamgo.Symbol = ChrW(&HF02D)
        Me.btnChamgo.SymbolColor = System.Drawing.Color.RoyalBlue
        Me.btnChamgo.SymbolSize = 14.0!
        Me.btnChamgo.TabIndex = 198
        Me.btnChamgo.Text = "참고사항추가"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnDelete.Location = New System.Drawing.Point(1158, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(61, 29)
        Me.btnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDelete.Symbol = ChrW(&HF00D)
        Me.btnDelete.SymbolColor = System.Drawing.Color.Red
        Me.btnDelete.SymbolSize = 14.0!
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "삭제"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnCancel.Location = New System.Drawing.Point(1220, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(61, 29)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF0E2)
        Me.btnCancel.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.SymbolSize = 14.0!
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "취소"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnSave.Location = New System.Drawing.Point(1096, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(61, 29)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.SymbolSize = 14.0!
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnExit.Location = New System.Drawing.Point(1282, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(61, 29)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 14.0!
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "종료"
        '
        'pnlTop2
        '
        Me.pnlTop2.Controls.Add(Me.txtKumak)
        Me.pnlTop2.Controls.Add(Me.LabelX8)
        Me.pnlTop2.Controls.Add(Me.btnDpCode)
        Me.pnlTop2.Controls.Add(Me.mnubTrust)
        Me.pnlTop2.Controls.Add(Me.LabelX7)
        Me.pnlTop2.Controls.Add(Me.cmbDpIndex)
        Me.pnlTop2.Controls.Add(Me.lblDpCode)
        Me.pnlTop2.Controls.Add(Me.cmbDpCode)
        Me.pnlTop2.Controls.Add(Me.dtpYmd)
        Me.pnlTop2.Controls.Add(Me.LabelX3)
        Me.pnlTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop2.Location = New System.Drawing.Point(0, 39)
        Me.pnlTop2.Name = "pnlTop2"
        Me.pnlTop2.Size = New System.Drawing.Size(1347, 37)
        Me.pnlTop2.TabIndex = 6
        '
        'txtKumak
        '
        Me.txtKumak.Border.Class = "TextBoxBorder"
        Me.txtKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtKumak.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtKumak.Location = New System.Drawing.Point(1235, 8)
        Me.txtKumak.Name = "txtKumak"
        Me.txtKumak.PreventEnterBeep = True
        Me.txtKumak.ReadOnly = True
        Me.txtKumak.Size = New System.Drawing.Size(105, 21)
        Me.txtKumak.TabIndex = 210
        Me.txtKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.FontBold = True
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(1168, 9)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(62, 18)
        Me.LabelX8.Symbol = ChrW(&HF0DA)
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 209
        Me.LabelX8.Text = "총합계"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnDpCode
        '
        Me.btnDpCode.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDpCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDpCode.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnDpCode.Location = New System.Drawing.Point(916, 8)
        Me.btnDpCode.Name = "btnDpCode"
        Me.btnDpCode.Size = New System.Drawing.Size(27, 21)
        Me.btnDpCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDpCode.Symbol = ChrW(&HF002)
        Me.btnDpCode.SymbolColor = System.Drawing.Color.RoyalBlue
        Me.btnDpCode.SymbolSize = 12.0!
        Me.btnDpCode.TabIndex = 199
        '
        'mnubTrust
        '
        Me.mnubTrust.AntiAlias = True
        Me.mnubTrust.DockSide = DevComponents.DotNetBar.eDockSide.Top
        Me.mnubTrust.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.mnubTrust.IsMaximized = False
        Me.mnubTrust.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuSkMenu, Me.mnuYsMenu, Me.mnuHistoryMenu})
        Me.mnubTrust.Location = New System.Drawing.Point(8, 5)
        Me.mnubTrust.Name = "mnubTrust"
        Me.mnubTrust.Size = New System.Drawing.Size(261, 27)
        Me.mnubTrust.Stretch = True
        Me.mnubTrust.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.mnubTrust.TabIndex = 198
        Me.mnubTrust.TabStop = False
        Me.mnubTrust.Text = "ContextMenuBar1"
        '
        'mnuSkMenu
        '
        Me.mnuSkMenu.AutoExpandOnClick = True
        Me.mnuSkMenu.Name = "mnuSkMenu"
        Me.mnuSkMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuSkDelete, Me.mnuSkAllDelete, Me.mnuSkChange})
        Me.mnuSkMenu.Text = "상병"
        '
        'mnuSkDelete
        '
        Me.mnuSkDelete.Name = "mnuSkDelete"
        Me.mnuSkDelete.Tag = "0"
        Me.mnuSkDelete.Text = "줄지우기"
        '
        'mnuSkAllDelete
        '
        Me.mnuSkAllDelete.Name = "mnuSkAllDelete"
        Me.mnuSkAllDelete.Tag = "1"
        Me.mnuSkAllDelete.Text = "모두지우기"
        '
        'mnuSkChange
        '
        Me.mnuSkChange.BeginGroup = True
        Me.mnuSkChange.Name = "mnuSkChange"
        Me.mnuSkChange.Tag = "2"
        Me.mnuSkChange.Text = "면허번호변경"
        '
        'mnuYsMenu
        '
        Me.mnuYsMenu.AutoExpandOnClick = True
        Me.mnuYsMenu.Name = "mnuYsMenu"
        Me.mnuYsMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuYsDelete, Me.mnuYsAllDelete, Me.mnuYsChamgoAdd, Me.mnuYsOtherAdd, Me.mnuYsOtherCancel, Me.mnuYsChange, Me.mnuMedInfoYs})
        Me.mnuYsMenu.Text = "약수가메뉴"
        '
        'mnuYsDelete
        '
        Me.mnuYsDelete.Name = "mnuYsDelete"
        Me.mnuYsDelete.Tag = "0"
        Me.mnuYsDelete.Text = "줄지우기"
        Me.mnuYsDelete.Visible = False
        '
        'mnuYsAllDelete
        '
        Me.mnuYsAllDelete.Name = "mnuYsAllDelete"
        Me.mnuYsAllDelete.Tag = "1"
        Me.mnuYsAllDelete.Text = "모두지우기"
        '
        'mnuYsChamgoAdd
        '
        Me.mnuYsChamgoAdd.BeginGroup = True
        Me.mnuYsChamgoAdd.Name = "mnuYsChamgoAdd"
        Me.mnuYsChamgoAdd.Tag = "2"
        Me.mnuYsChamgoAdd.Text = "참고사항등록"
        '
        'mnuYsOtherAdd
        '
        Me.mnuYsOtherAdd.BeginGroup = True
        Me.mnuYsOtherAdd.Name = "mnuYsOtherAdd"
        Me.mnuYsOtherAdd.Tag = "3"
        Me.mnuYsOtherAdd.Text = "타상병진료등록"
        Me.mnuYsOtherAdd.Visible = False
        '
        'mnuYsOtherCancel
        '
        Me.mnuYsOtherCancel.Name = "mnuYsOtherCancel"
        Me.mnuYsOtherCancel.Tag = "4"
        Me.mnuYsOtherCancel.Text = "타상병진료취소"
        Me.mnuYsOtherCancel.Visible = False
        '
        'mnuYsChange
        '
        Me.mnuYsChange.BeginGroup = True
        Me.mnuYsChange.Name = "mnuYsChange"
        Me.mnuYsChange.Tag = "5"
        Me.mnuYsChange.Text = "면허번호변경"
        '
        'mnuMedInfoYs
        '
        Me.mnuMedInfoYs.BeginGroup = True
        Me.mnuMedInfoYs.Name = "mnuMedInfoYs"
        Me.mnuMedInfoYs.Text = "의약품정보조회"
        '
        'mnuHistoryMenu
        '
        Me.mnuHistoryMenu.AutoExpandOnClick = True
        Me.mnuHistoryMenu.Name = "mnuHistoryMenu"
        Me.mnuHistoryMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuMediInfoHistory})
        Me.mnuHistoryMenu.Text = "과거력메뉴"
        '
        'mnuMediInfoHistory
        '
        Me.mnuMediInfoHistory.Name = "mnuMediInfoHistory"
        Me.mnuMediInfoHistory.Text = "의약품정보조회"
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.FontBold = True
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(955, 9)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(69, 18)
        Me.LabelX7.Symbol = ChrW(&HF0DA)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 110
        Me.LabelX7.Text = "위탁종류"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmbDpIndex
        '
        Me.cmbDpIndex.DisplayMember = "Text"
        Me.cmbDpIndex.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbDpIndex.DropDownWidth = 120
        Me.cmbDpIndex.FormattingEnabled = True
        Me.cmbDpIndex.ItemHeight = 15
        Me.cmbDpIndex.Location = New System.Drawing.Point(1025, 8)
        Me.cmbDpIndex.Name = "cmbDpIndex"
        Me.cmbDpIndex.Size = New System.Drawing.Size(134, 21)
        Me.cmbDpIndex.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbDpIndex.TabIndex = 109
        '
        'lblDpCode
        '
        Me.lblDpCode.BackColor = System.Drawing.Color.Salmon
        Me.lblDpCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDpCode.FontBold = True
        Me.lblDpCode.ForeColor = System.Drawing.Color.Black
        Me.lblDpCode.Location = New System.Drawing.Point(653, 9)
        Me.lblDpCode.Name = "lblDpCode"
        Me.lblDpCode.Size = New System.Drawing.Size(70, 18)
        Me.lblDpCode.Symbol = ChrW(&HF0DA)
        Me.lblDpCode.SymbolSize = 10.0!
        Me.lblDpCode.TabIndex = 108
        Me.lblDpCode.Text = "위탁기관"
        Me.lblDpCode.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmbDpCode
        '
        Me.cmbDpCode.DisplayMember = "Text"
        Me.cmbDpCode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbDpCode.DropDownWidth = 200
        Me.cmbDpCode.FormattingEnabled = True
        Me.cmbDpCode.ItemHeight = 15
        Me.cmbDpCode.Location = New System.Drawing.Point(725, 8)
        Me.cmbDpCode.Name = "cmbDpCode"
        Me.cmbDpCode.Size = New System.Drawing.Size(189, 21)
        Me.cmbDpCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbDpCode.TabIndex = 107
        '
        'dtpYmd
        '
        '
        '
        '
        Me.dtpYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dtpYmd.ButtonDropDown.Visible = True
        Me.dtpYmd.IsPopupCalendarOpen = False
        Me.dtpYmd.Location = New System.Drawing.Point(529, 8)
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
        Me.dtpYmd.MonthCalendar.DisplayMonth = New Date(2020, 3, 1, 0, 0, 0, 0)
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(113, 21)
        Me.dtpYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpYmd.TabIndex = 102
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(455, 9)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(70, 18)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 94
        Me.LabelX3.Text = "진료일자"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'spltV1
        '
        Me.spltV1.Dock = System.Windows.Forms.DockStyle.Top
        Me.spltV1.Location = New System.Drawing.Point(0, 76)
        Me.spltV1.Name = "spltV1"
        Me.spltV1.Size = New System.Drawing.Size(1347, 2)
        Me.spltV1.TabIndex = 7
        Me.spltV1.TabStop = False
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.pnlLeftBottom)
        Me.pnlLeft.Controls.Add(Me.spltVL1)
        Me.pnlLeft.Controls.Add(Me.pnlLeftTop)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 78)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(509, 737)
        Me.pnlLeft.TabIndex = 8
        '
        'pnlLeftBottom
        '
        Me.pnlLeftBottom.Controls.Add(Me.tabSeek)
        Me.pnlLeftBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLeftBottom.Location = New System.Drawing.Point(0, 260)
        Me.pnlLeftBottom.Name = "pnlLeftBottom"
        Me.pnlLeftBottom.Size = New System.Drawing.Size(509, 477)
        Me.pnlLeftBottom.TabIndex = 3
        '
        'tabSeek
        '
        Me.tabSeek.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.tabSeek.CanReorderTabs = True
        Me.tabSeek.Controls.Add(Me.tabcp과거력)
        Me.tabSeek.Controls.Add(Me.tabcp약수가)
        Me.tabSeek.Controls.Add(Me.tabcp간호기록)
        Me.tabSeek.Controls.Add(Me.tabcp상병)
        Me.tabSeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSeek.Location = New System.Drawing.Point(0, 0)
        Me.tabSeek.Name = "tabSeek"
        Me.tabSeek.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabSeek.SelectedTabIndex = 0
        Me.tabSeek.Size = New System.Drawing.Size(509, 477)
        Me.tabSeek.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Document
        Me.tabSeek.TabIndex = 2
        Me.tabSeek.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.tabSeek.Tabs.Add(Me.tabi과거력)
        Me.tabSeek.Tabs.Add(Me.tabi약수가)
        Me.tabSeek.Tabs.Add(Me.tabi상병)
        Me.tabSeek.Tabs.Add(Me.tabi간호기록)
        Me.tabSeek.Text = "TabControl1"
        '
        'tabcp과거력
        '
        Me.tabcp과거력.Controls.Add(Me.sprHistory)
        Me.tabcp과거력.DisabledBackColor = System.Drawing.Color.Empty
        Me.tabcp과거력.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcp과거력.Location = New System.Drawing.Point(0, 25)
        Me.tabcp과거력.Name = "tabcp과거력"
        Me.tabcp과거력.Padding = New System.Windows.Forms.Padding(1)
        Me.tabcp과거력.Size = New System.Drawing.Size(509, 452)
        Me.tabcp과거력.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabcp과거력.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tabcp과거력.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabcp과거력.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabcp과거력.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabcp과거력.Style.GradientAngle = 90
        Me.tabcp과거력.TabIndex = 1
        Me.tabcp과거력.TabItem = Me.tabi과거력
        '
        'sprHistory
        '
        Me.sprHistory.AccessibleDescription = "sprHistory, 진료내역, Row 0, Column 0, "
        Me.sprHistory.AllowDragDrop = True
        Me.sprHistory.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHistory.EditModeReplace = True
        Me.sprHistory.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        Me.sprHistory.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHistory.HorizontalScrollBar.Name = ""
        Me.sprHistory.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer5
        Me.sprHistory.Location = New System.Drawing.Point(1, 1)
        Me.sprHistory.Name = "sprHistory"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class

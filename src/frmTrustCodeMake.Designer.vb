Partial Class frmTrustCodeMake
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType14 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer18 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer17 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType17 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin17 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer19 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer20 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer18 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType18 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType15 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer18 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedInterfaceRenderer17 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle30 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer19 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin17 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer21 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType16 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle33 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer22 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle34 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer20 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle35 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer19 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle36 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType19 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin18 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle37 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer23 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle38 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer24 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle39 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer20 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle40 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType20 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle41 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType17 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle42 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer21 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedInterfaceRenderer18 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle43 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer22 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer4 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin18 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrustCodeMake))
        Dim EnhancedScrollBarRenderer5 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType2 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer6 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin1 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.sprJaeryo = New FarPoint.Win.Spread.FpSpread()
        Me.sprJaeryo_진료내역 = New FarPoint.Win.Spread.SheetView()
        Me.sprYakga = New FarPoint.Win.Spread.FpSpread()
        Me.sprYakga_진료내역 = New FarPoint.Win.Spread.SheetView()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.sprSuga = New FarPoint.Win.Spread.FpSpread()
        Me.sprSuga_진료내역 = New FarPoint.Win.Spread.SheetView()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.txtSpCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.chkGIndex = New DevExpress.XtraEditors.CheckEdit()
        Me.chkJaboNot = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNP = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDRG = New DevExpress.XtraEditors.CheckEdit()
        Me.chkWDRG = New DevExpress.XtraEditors.CheckEdit()
        Me.chkLDRG = New DevExpress.XtraEditors.CheckEdit()
        Me.chkQuality = New DevExpress.XtraEditors.CheckEdit()
        Me.chkER = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNeuro = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSunghyung = New DevExpress.XtraEditors.CheckEdit()
        Me.chkHyungbu = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIlban = New DevExpress.XtraEditors.CheckEdit()
        Me.chkXray = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNoin = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNai = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSimya = New DevExpress.XtraEditors.CheckEdit()
        Me.chkGonghyu = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbBuCode = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpYmd = New System.Windows.Forms.DateTimePicker()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.chkMultiple = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbGu = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtYewe = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSungbun = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTejang = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.chkNotJumsu = New DevExpress.XtraEditors.CheckEdit()
        Me.txtDanga = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbGasan = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtYCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbMCode = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbHCode = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbYakgu = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtEngMyung = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtKorMyung = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtYscode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.pnlLeft.SuspendLayout()
        CType(Me.sprJaeryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJaeryo_진료내역, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprYakga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprYakga_진료내역, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSuga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSuga_진료내역, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        CType(Me.txtSpCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGIndex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkJaboNot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDRG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWDRG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLDRG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkQuality.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkER.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNeuro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSunghyung.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHyungbu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIlban.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkXray.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSimya.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGonghyu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBuCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMultiple.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYewe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSungbun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTejang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNotJumsu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDanga.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGasan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYakgu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngMyung.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKorMyung.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYscode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.sprJaeryo)
        Me.pnlLeft.Controls.Add(Me.sprYakga)
        Me.pnlLeft.Controls.Add(Me.LabelControl3)
        Me.pnlLeft.Controls.Add(Me.LabelControl2)
        Me.pnlLeft.Controls.Add(Me.LabelControl1)
        Me.pnlLeft.Controls.Add(Me.sprSuga)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(1061, 505)
        Me.pnlLeft.TabIndex = 0
        '
        'sprJaeryo
        '
        Me.sprJaeryo.AccessibleDescription = "sprJaeryo, 진료내역, Row 0, Column 0"
        Me.sprJaeryo.AllowDragDrop = True
        Me.sprJaeryo.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprJaeryo.EditModeReplace = True
        Me.sprJaeryo.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        CType(Me.sprJaeryo.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprJaeryo.HorizontalScrollBar.Name = ""
        CType(Me.sprJaeryo.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = EnhancedScrollBarRenderer1
        Me.sprJaeryo.Location = New System.Drawing.Point(5, 356)
        Me.sprJaeryo.Name = "sprJaeryo"
        NamedStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle18.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer17.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer17.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer17.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer17.Font = Nothing
        EnhancedColumnHeaderRenderer17.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer17.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer17.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer17.Name = Nothing
        EnhancedColumnHeaderRenderer17.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer17.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle18.Renderer = EnhancedColumnHeaderRenderer17
        NamedStyle18.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType14.FormatString = ""
        NamedStyle19.CellType = FilterBarCellType14
        NamedStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle19.Renderer = FilterBarCellType14
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle20.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer18.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer18.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer18.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer18.Font = Nothing
        EnhancedColumnHeaderRenderer18.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer18.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer18.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer18.Name = Nothing
        EnhancedColumnHeaderRenderer18.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer18.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle20.Renderer = EnhancedColumnHeaderRenderer18
        NamedStyle20.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer17.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer17.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer17.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer17.Font = Nothing
        EnhancedRowHeaderRenderer17.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer17.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer17.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer17.Name = Nothing
        EnhancedRowHeaderRenderer17.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer17.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle21.Renderer = EnhancedRowHeaderRenderer17
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle22.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle22.Renderer = EnhancedCornerRenderer17
        NamedStyle22.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle23.BackColor = System.Drawing.SystemColors.Window
        NamedStyle23.CellType = GeneralCellType17
        NamedStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle23.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle23.Renderer = GeneralCellType17
        NamedStyle23.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJaeryo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJaeryo_진료내역})
        Me.sprJaeryo.Size = New System.Drawing.Size(527, 133)
        NamedStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle24.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer19.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer19.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer19.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer19.Font = Nothing
        EnhancedColumnHeaderRenderer19.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer19.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer19.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer19.Name = Nothing
        EnhancedColumnHeaderRenderer19.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer19.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle24.Renderer = EnhancedColumnHeaderRenderer19
        NamedStyle24.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle24.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin17.ColumnFooterDefaultStyle = NamedStyle24
        NamedStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer20.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer20.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer20.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer20.Font = Nothing
        EnhancedColumnHeaderRenderer20.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer20.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer20.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer20.Name = Nothing
        EnhancedColumnHeaderRenderer20.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer20.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle25.Renderer = EnhancedColumnHeaderRenderer20
        NamedStyle25.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle25.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin17.ColumnHeaderDefaultStyle = NamedStyle25
        NamedStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle26.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle26.Renderer = EnhancedCornerRenderer18
        NamedStyle26.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle26.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin17.CornerDefaultStyle = NamedStyle26
        NamedStyle27.BackColor = System.Drawing.SystemColors.Window
        NamedStyle27.CellType = GeneralCellType18
        NamedStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle27.Renderer = GeneralCellType18
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle27.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin17.DefaultStyle = NamedStyle27
        NamedStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType15.FormatString = ""
        NamedStyle28.CellType = FilterBarCellType15
        NamedStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle28.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle28.Renderer = FilterBarCellType15
        NamedStyle28.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle28.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin17.FilterBarDefaultStyle = NamedStyle28
        NamedStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle29.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer18.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer18.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer18.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer18.Font = Nothing
        EnhancedRowHeaderRenderer18.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer18.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer18.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer18.Name = Nothing
        EnhancedRowHeaderRenderer18.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer18.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle29.Renderer = EnhancedRowHeaderRenderer18
        NamedStyle29.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin17.FilterBarHeaderDefaultStyle = NamedStyle29
        SpreadSkin17.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        EnhancedInterfaceRenderer17.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer17.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer17.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer17.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer17.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer17.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin17.InterfaceRenderer = EnhancedInterfaceRenderer17
        SpreadSkin17.Name = "CustomSkin2"
        NamedStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle30.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer19.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer19.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer19.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer19.Font = Nothing
        EnhancedRowHeaderRenderer19.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer19.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer19.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer19.Name = Nothing
        EnhancedRowHeaderRenderer19.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer19.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle30.Renderer = EnhancedRowHeaderRenderer19
        NamedStyle30.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin17.RowHeaderDefaultStyle = NamedStyle30
        SpreadSkin17.ScrollBarRenderer = EnhancedScrollBarRenderer2
        SpreadSkin17.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin17.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin17.ForeColor = System.Drawing.Color.Black
        StatusBarSkin17.Name = "Office2007"
        StatusBarSkin17.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin17.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin17.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin17.ZoomSliderTrackColor = System.Drawing.Color.Black
        SpreadSkin17.StatusBarSkin = StatusBarSkin17
        Me.sprJaeryo.Skin = SpreadSkin17
        Me.sprJaeryo.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle18, NamedStyle19, NamedStyle20, NamedStyle21, NamedStyle22, NamedStyle23})
        Me.sprJaeryo.TabIndex = 21
        Me.sprJaeryo.TabStripInsertTab = False
        Me.sprJaeryo.TabStripRatio = 0.74345076784101201R
        Me.sprJaeryo.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprJaeryo_진료내역
        '
        Me.sprJaeryo_진료내역.Reset()
        Me.sprJaeryo_진료내역.SheetName = "진료내역"
        Me.sprJaeryo_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprJaeryo_진료내역.ColumnCount = 16
        Me.sprJaeryo_진료내역.RowCount = 1
        Me.sprJaeryo_진료내역.RowHeader.ColumnCount = 0
        Me.sprJaeryo_진료내역.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprJaeryo_진료내역.Cells.Get(0, 0).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 2).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 3).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 4).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 5).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 6).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 7).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 8).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 9).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 10).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 11).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 12).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 13).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 14).Value = ""
        Me.sprJaeryo_진료내역.Cells.Get(0, 15).Value = ""
        Me.sprJaeryo_진료내역.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJaeryo_진료내역.ColumnFooter.DefaultStyle.Locked = False
        Me.sprJaeryo_진료내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprJaeryo_진료내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJaeryo_진료내역.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 1).Value = "적용일자"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 3).Value = "단가"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 4).Value = "전산코드"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 5).Value = "영문명칭"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 6).Value = "코드구분"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 7).Value = "항코드"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 8).Value = "목코드"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 9).Value = "가산구분"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 10).Value = "수술구분"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 11).Value = "퇴장방지의약품"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 12).Value = "성분코드"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 13).Value = "점수당단가적용안함"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 14).Value = "급여구분"
        Me.sprJaeryo_진료내역.ColumnHeader.Cells.Get(0, 15).Value = "중복산정여부"
        Me.sprJaeryo_진료내역.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJaeryo_진료내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprJaeryo_진료내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprJaeryo_진료내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJaeryo_진료내역.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.Columns.Get(0).CellType = TextCellType1
        Me.sprJaeryo_진료내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJaeryo_진료내역.Columns.Get(0).Label = "코드"
        Me.sprJaeryo_진료내역.Columns.Get(0).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(0).Tag = "코드"
        Me.sprJaeryo_진료내역.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(0).Width = 78.0!
        Me.sprJaeryo_진료내역.Columns.Get(1).CellType = TextCellType2
        Me.sprJaeryo_진료내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(1).Label = "적용일자"
        Me.sprJaeryo_진료내역.Columns.Get(1).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(1).Tag = "적용일자"
        Me.sprJaeryo_진료내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(1).Width = 79.0!
        Me.sprJaeryo_진료내역.Columns.Get(2).CellType = TextCellType3
        Me.sprJaeryo_진료내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJaeryo_진료내역.Columns.Get(2).Label = "명칭"
        Me.sprJaeryo_진료내역.Columns.Get(2).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(2).Tag = "명칭"
        Me.sprJaeryo_진료내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(2).Width = 278.0!
        Me.sprJaeryo_진료내역.Columns.Get(3).CellType = TextCellType4
        Me.sprJaeryo_진료내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprJaeryo_진료내역.Columns.Get(3).Label = "단가"
        Me.sprJaeryo_진료내역.Columns.Get(3).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(3).Tag = "단가"
        Me.sprJaeryo_진료내역.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(3).Width = 70.0!
        Me.sprJaeryo_진료내역.Columns.Get(4).CellType = TextCellType5
        Me.sprJaeryo_진료내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJaeryo_진료내역.Columns.Get(4).Label = "전산코드"
        Me.sprJaeryo_진료내역.Columns.Get(4).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(4).Tag = "전산코드"
        Me.sprJaeryo_진료내역.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(4).Width = 86.0!
        Me.sprJaeryo_진료내역.Columns.Get(5).CellType = TextCellType6
        Me.sprJaeryo_진료내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJaeryo_진료내역.Columns.Get(5).Label = "영문명칭"
        Me.sprJaeryo_진료내역.Columns.Get(5).Tag = "영문명칭"
        Me.sprJaeryo_진료내역.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(5).Width = 278.0!
        Me.sprJaeryo_진료내역.Columns.Get(6).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(6).Label = "코드구분"
        Me.sprJaeryo_진료내역.Columns.Get(6).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(6).Tag = "코드구분"
        Me.sprJaeryo_진료내역.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(6).Width = 34.0!
        Me.sprJaeryo_진료내역.Columns.Get(7).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(7).Label = "항코드"
        Me.sprJaeryo_진료내역.Columns.Get(7).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(7).Tag = "항코드"
        Me.sprJaeryo_진료내역.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(7).Width = 46.0!
        Me.sprJaeryo_진료내역.Columns.Get(8).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(8).Label = "목코드"
        Me.sprJaeryo_진료내역.Columns.Get(8).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(8).Tag = "목코드"
        Me.sprJaeryo_진료내역.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(8).Width = 46.0!
        Me.sprJaeryo_진료내역.Columns.Get(9).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(9).Label = "가산구분"
        Me.sprJaeryo_진료내역.Columns.Get(9).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(9).Tag = "가산구분"
        Me.sprJaeryo_진료내역.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(9).Width = 33.0!
        Me.sprJaeryo_진료내역.Columns.Get(10).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(10).Label = "수술구분"
        Me.sprJaeryo_진료내역.Columns.Get(10).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(10).Tag = "수술구분"
        Me.sprJaeryo_진료내역.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(10).Width = 33.0!
        Me.sprJaeryo_진료내역.Columns.Get(11).CellType = TextCellType8
        Me.sprJaeryo_진료내역.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprJaeryo_진료내역.Columns.Get(11).Label = "퇴장방지의약품"
        Me.sprJaeryo_진료내역.Columns.Get(11).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(11).Tag = "퇴장방지의약품"
        Me.sprJaeryo_진료내역.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(11).Width = 68.0!
        Me.sprJaeryo_진료내역.Columns.Get(12).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(12).Label = "성분코드"
        Me.sprJaeryo_진료내역.Columns.Get(12).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(12).Tag = "성분코드"
        Me.sprJaeryo_진료내역.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(12).Width = 85.0!
        Me.sprJaeryo_진료내역.Columns.Get(13).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(13).Label = "점수당단가적용안함"
        Me.sprJaeryo_진료내역.Columns.Get(13).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(13).Tag = "점수당단가적용안함"
        Me.sprJaeryo_진료내역.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(13).Width = 34.0!
        Me.sprJaeryo_진료내역.Columns.Get(14).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(14).Label = "급여구분"
        Me.sprJaeryo_진료내역.Columns.Get(14).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(14).Tag = "급여구분"
        Me.sprJaeryo_진료내역.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(14).Width = 33.0!
        Me.sprJaeryo_진료내역.Columns.Get(15).CellType = TextCellType7
        Me.sprJaeryo_진료내역.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(15).Label = "중복산정여부"
        Me.sprJaeryo_진료내역.Columns.Get(15).Locked = True
        Me.sprJaeryo_진료내역.Columns.Get(15).Tag = "중복산정여부"
        Me.sprJaeryo_진료내역.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJaeryo_진료내역.Columns.Get(15).Width = 33.0!
        Me.sprJaeryo_진료내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.DefaultStyle.Locked = False
        Me.sprJaeryo_진료내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprJaeryo_진료내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJaeryo_진료내역.FilterBar.DefaultStyle.Locked = False
        Me.sprJaeryo_진료내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprJaeryo_진료내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJaeryo_진료내역.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJaeryo_진료내역.FilterBarHeaderStyle.Locked = False
        Me.sprJaeryo_진료내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprJaeryo_진료내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJaeryo_진료내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprJaeryo_진료내역.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprJaeryo_진료내역.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprJaeryo_진료내역.Protect = True
        Me.sprJaeryo_진료내역.RowHeader.Columns.Default.Resizable = False
        Me.sprJaeryo_진료내역.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJaeryo_진료내역.RowHeader.DefaultStyle.Locked = False
        Me.sprJaeryo_진료내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprJaeryo_진료내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJaeryo_진료내역.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.Rows.Default.Height = 21.0!
        Me.sprJaeryo_진료내역.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprJaeryo_진료내역.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprJaeryo_진료내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJaeryo_진료내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJaeryo_진료내역.SheetCornerStyle.Locked = False
        Me.sprJaeryo_진료내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprJaeryo_진료내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJaeryo_진료내역.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJaeryo_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprYakga
        '
        Me.sprYakga.AccessibleDescription = "sprYakga, 진료내역, Row 0, Column 0"
        Me.sprYakga.AllowDragDrop = True
        Me.sprYakga.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprYakga.EditModeReplace = True
        Me.sprYakga.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        CType(Me.sprYakga.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprYakga.HorizontalScrollBar.Name = ""
        CType(Me.sprYakga.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = EnhancedScrollBarRenderer3
        Me.sprYakga.Location = New System.Drawing.Point(5, 189)
        Me.sprYakga.Name = "sprYakga"
        NamedStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle31.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer21.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer21.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer21.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer21.Font = Nothing
        EnhancedColumnHeaderRenderer21.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer21.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer21.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer21.Name = Nothing
        EnhancedColumnHeaderRenderer21.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer21.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle31.Renderer = EnhancedColumnHeaderRenderer21
        NamedStyle31.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType16.FormatString = ""
        NamedStyle32.CellType = FilterBarCellType16
        NamedStyle32.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle32.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle32.Renderer = FilterBarCellType16
        NamedStyle32.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle33.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer22.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer22.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer22.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer22.Font = Nothing
        EnhancedColumnHeaderRenderer22.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer22.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer22.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer22.Name = Nothing
        EnhancedColumnHeaderRenderer22.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer22.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle33.Renderer = EnhancedColumnHeaderRenderer22
        NamedStyle33.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle34.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer20.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer20.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer20.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer20.Font = Nothing
        EnhancedRowHeaderRenderer20.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer20.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer20.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer20.Name = Nothing
        EnhancedRowHeaderRenderer20.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer20.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle34.Renderer = EnhancedRowHeaderRenderer20
        NamedStyle34.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle35.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle35.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle35.Renderer = EnhancedCornerRenderer19
        NamedStyle35.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle36.BackColor = System.Drawing.SystemColors.Window
        NamedStyle36.CellType = GeneralCellType19
        NamedStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle36.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle36.Renderer = GeneralCellType19
        NamedStyle36.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprYakga_진료내역})
        Me.sprYakga.Size = New System.Drawing.Size(527, 133)
        NamedStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle37.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle37.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer23.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer23.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer23.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer23.Font = Nothing
        EnhancedColumnHeaderRenderer23.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer23.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer23.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer23.Name = Nothing
        EnhancedColumnHeaderRenderer23.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer23.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle37.Renderer = EnhancedColumnHeaderRenderer23
        NamedStyle37.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle37.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin18.ColumnFooterDefaultStyle = NamedStyle37
        NamedStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle38.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle38.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer24.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer24.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer24.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer24.Font = Nothing
        EnhancedColumnHeaderRenderer24.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer24.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer24.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer24.Name = Nothing
        EnhancedColumnHeaderRenderer24.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer24.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle38.Renderer = EnhancedColumnHeaderRenderer24
        NamedStyle38.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle38.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin18.ColumnHeaderDefaultStyle = NamedStyle38
        NamedStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle39.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle39.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle39.Renderer = EnhancedCornerRenderer20
        NamedStyle39.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle39.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin18.CornerDefaultStyle = NamedStyle39
        NamedStyle40.BackColor = System.Drawing.SystemColors.Window
        NamedStyle40.CellType = GeneralCellType20
        NamedStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle40.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle40.Renderer = GeneralCellType20
        NamedStyle40.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle40.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin18.DefaultStyle = NamedStyle40
        NamedStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType17.FormatString = ""
        NamedStyle41.CellType = FilterBarCellType17
        NamedStyle41.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle41.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle41.Renderer = FilterBarCellType17
        NamedStyle41.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle41.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin18.FilterBarDefaultStyle = NamedStyle41
        NamedStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle42.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle42.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer21.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer21.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer21.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer21.Font = Nothing
        EnhancedRowHeaderRenderer21.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer21.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer21.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer21.Name = Nothing
        EnhancedRowHeaderRenderer21.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer21.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle42.Renderer = EnhancedRowHeaderRenderer21
        NamedStyle42.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin18.FilterBarHeaderDefaultStyle = NamedStyle42
        SpreadSkin18.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        EnhancedInterfaceRenderer18.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer18.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer18.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer18.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer18.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer18.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin18.InterfaceRenderer = EnhancedInterfaceRenderer18
        SpreadSkin18.Name = "CustomSkin2"
        NamedStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle43.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle43.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer22.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer22.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer22.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer22.Font = Nothing
        EnhancedRowHeaderRenderer22.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer22.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer22.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer22.Name = Nothing
        EnhancedRowHeaderRenderer22.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer22.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle43.Renderer = EnhancedRowHeaderRenderer22
        NamedStyle43.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin18.RowHeaderDefaultStyle = NamedStyle43
        SpreadSkin18.ScrollBarRenderer = EnhancedScrollBarRenderer4
        SpreadSkin18.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin18.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin18.ForeColor = System.Drawing.Color.Black
        StatusBarSkin18.Name = "Office2007"
        StatusBarSkin18.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin18.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin18.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin18.ZoomSliderTrackColor = System.Drawing.Color.Black
        SpreadSkin18.StatusBarSkin = StatusBarSkin18
        Me.sprYakga.Skin = SpreadSkin18
        Me.sprYakga.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle31, NamedStyle32, NamedStyle33, NamedStyle34, NamedStyle35, NamedStyle36})
        Me.sprYakga.TabIndex = 20
        Me.sprYakga.TabStripInsertTab = False
        Me.sprYakga.TabStripRatio = 0.74345076784101201R
        Me.sprYakga.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprYakga_진료내역
        '
        Me.sprYakga_진료내역.Reset()
        Me.sprYakga_진료내역.SheetName = "진료내역"
        Me.sprYakga_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprYakga_진료내역.ColumnCount = 16
        Me.sprYakga_진료내역.RowCount = 1
        Me.sprYakga_진료내역.RowHeader.ColumnCount = 0
        Me.sprYakga_진료내역.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprYakga_진료내역.Cells.Get(0, 0).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 2).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 3).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 4).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 5).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 6).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 7).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 8).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 9).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 10).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 11).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 12).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 13).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 14).Value = ""
        Me.sprYakga_진료내역.Cells.Get(0, 15).Value = ""
        Me.sprYakga_진료내역.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_진료내역.ColumnFooter.DefaultStyle.Locked = False
        Me.sprYakga_진료내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprYakga_진료내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_진료내역.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 1).Value = "적용일자"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 3).Value = "단가"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 4).Value = "전산코드"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 5).Value = "영문명칭"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 6).Value = "코드구분"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 7).Value = "항코드"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 8).Value = "목코드"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 9).Value = "가산구분"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 10).Value = "수술구분"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 11).Value = "퇴장방지의약품"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 12).Value = "성분코드"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 13).Value = "점수당단가적용안함"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 14).Value = "급여구분"
        Me.sprYakga_진료내역.ColumnHeader.Cells.Get(0, 15).Value = "중복산정여부"
        Me.sprYakga_진료내역.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_진료내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprYakga_진료내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprYakga_진료내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_진료내역.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.Columns.Get(0).CellType = TextCellType9
        Me.sprYakga_진료내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYakga_진료내역.Columns.Get(0).Label = "코드"
        Me.sprYakga_진료내역.Columns.Get(0).Locked = True
        Me.sprYakga_진료내역.Columns.Get(0).Tag = "코드"
        Me.sprYakga_진료내역.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(0).Width = 78.0!
        Me.sprYakga_진료내역.Columns.Get(1).CellType = TextCellType10
        Me.sprYakga_진료내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(1).Label = "적용일자"
        Me.sprYakga_진료내역.Columns.Get(1).Locked = True
        Me.sprYakga_진료내역.Columns.Get(1).Tag = "적용일자"
        Me.sprYakga_진료내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(1).Width = 79.0!
        Me.sprYakga_진료내역.Columns.Get(2).CellType = TextCellType11
        Me.sprYakga_진료내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYakga_진료내역.Columns.Get(2).Label = "명칭"
        Me.sprYakga_진료내역.Columns.Get(2).Locked = True
        Me.sprYakga_진료내역.Columns.Get(2).Tag = "명칭"
        Me.sprYakga_진료내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(2).Width = 278.0!
        Me.sprYakga_진료내역.Columns.Get(3).CellType = TextCellType12
        Me.sprYakga_진료내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprYakga_진료내역.Columns.Get(3).Label = "단가"
        Me.sprYakga_진료내역.Columns.Get(3).Locked = True
        Me.sprYakga_진료내역.Columns.Get(3).Tag = "단가"
        Me.sprYakga_진료내역.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(3).Width = 70.0!
        Me.sprYakga_진료내역.Columns.Get(4).CellType = TextCellType13
        Me.sprYakga_진료내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYakga_진료내역.Columns.Get(4).Label = "전산코드"
        Me.sprYakga_진료내역.Columns.Get(4).Locked = True
        Me.sprYakga_진료내역.Columns.Get(4).Tag = "전산코드"
        Me.sprYakga_진료내역.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(4).Width = 86.0!
        Me.sprYakga_진료내역.Columns.Get(5).CellType = TextCellType14
        Me.sprYakga_진료내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYakga_진료내역.Columns.Get(5).Label = "영문명칭"
        Me.sprYakga_진료내역.Columns.Get(5).Tag = "영문명칭"
        Me.sprYakga_진료내역.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(5).Width = 278.0!
        Me.sprYakga_진료내역.Columns.Get(6).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(6).Label = "코드구분"
        Me.sprYakga_진료내역.Columns.Get(6).Locked = True
        Me.sprYakga_진료내역.Columns.Get(6).Tag = "코드구분"
        Me.sprYakga_진료내역.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(6).Width = 34.0!
        Me.sprYakga_진료내역.Columns.Get(7).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(7).Label = "항코드"
        Me.sprYakga_진료내역.Columns.Get(7).Locked = True
        Me.sprYakga_진료내역.Columns.Get(7).Tag = "항코드"
        Me.sprYakga_진료내역.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(7).Width = 46.0!
        Me.sprYakga_진료내역.Columns.Get(8).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(8).Label = "목코드"
        Me.sprYakga_진료내역.Columns.Get(8).Locked = True
        Me.sprYakga_진료내역.Columns.Get(8).Tag = "목코드"
        Me.sprYakga_진료내역.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(8).Width = 46.0!
        Me.sprYakga_진료내역.Columns.Get(9).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(9).Label = "가산구분"
        Me.sprYakga_진료내역.Columns.Get(9).Locked = True
        Me.sprYakga_진료내역.Columns.Get(9).Tag = "가산구분"
        Me.sprYakga_진료내역.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(9).Width = 33.0!
        Me.sprYakga_진료내역.Columns.Get(10).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(10).Label = "수술구분"
        Me.sprYakga_진료내역.Columns.Get(10).Locked = True
        Me.sprYakga_진료내역.Columns.Get(10).Tag = "수술구분"
        Me.sprYakga_진료내역.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(10).Width = 33.0!
        Me.sprYakga_진료내역.Columns.Get(11).CellType = TextCellType16
        Me.sprYakga_진료내역.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprYakga_진료내역.Columns.Get(11).Label = "퇴장방지의약품"
        Me.sprYakga_진료내역.Columns.Get(11).Locked = True
        Me.sprYakga_진료내역.Columns.Get(11).Tag = "퇴장방지의약품"
        Me.sprYakga_진료내역.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(11).Width = 68.0!
        Me.sprYakga_진료내역.Columns.Get(12).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(12).Label = "성분코드"
        Me.sprYakga_진료내역.Columns.Get(12).Locked = True
        Me.sprYakga_진료내역.Columns.Get(12).Tag = "성분코드"
        Me.sprYakga_진료내역.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(12).Width = 85.0!
        Me.sprYakga_진료내역.Columns.Get(13).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(13).Label = "점수당단가적용안함"
        Me.sprYakga_진료내역.Columns.Get(13).Locked = True
        Me.sprYakga_진료내역.Columns.Get(13).Tag = "점수당단가적용안함"
        Me.sprYakga_진료내역.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(13).Width = 34.0!
        Me.sprYakga_진료내역.Columns.Get(14).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(14).Label = "급여구분"
        Me.sprYakga_진료내역.Columns.Get(14).Locked = True
        Me.sprYakga_진료내역.Columns.Get(14).Tag = "급여구분"
        Me.sprYakga_진료내역.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(14).Width = 33.0!
        Me.sprYakga_진료내역.Columns.Get(15).CellType = TextCellType15
        Me.sprYakga_진료내역.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(15).Label = "중복산정여부"
        Me.sprYakga_진료내역.Columns.Get(15).Locked = True
        Me.sprYakga_진료내역.Columns.Get(15).Tag = "중복산정여부"
        Me.sprYakga_진료내역.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_진료내역.Columns.Get(15).Width = 33.0!
        Me.sprYakga_진료내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.DefaultStyle.Locked = False
        Me.sprYakga_진료내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprYakga_진료내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_진료내역.FilterBar.DefaultStyle.Locked = False
        Me.sprYakga_진료내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprYakga_진료내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_진료내역.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_진료내역.FilterBarHeaderStyle.Locked = False
        Me.sprYakga_진료내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprYakga_진료내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_진료내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprYakga_진료내역.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprYakga_진료내역.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprYakga_진료내역.Protect = True
        Me.sprYakga_진료내역.RowHeader.Columns.Default.Resizable = False
        Me.sprYakga_진료내역.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_진료내역.RowHeader.DefaultStyle.Locked = False
        Me.sprYakga_진료내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprYakga_진료내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_진료내역.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.Rows.Default.Height = 21.0!
        Me.sprYakga_진료내역.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprYakga_진료내역.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprYakga_진료내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_진료내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_진료내역.SheetCornerStyle.Locked = False
        Me.sprYakga_진료내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprYakga_진료내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_진료내역.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl3.ImageOptions.Image = CType(resources.GetObject("LabelControl3.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl3.Location = New System.Drawing.Point(5, 331)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(47, 20)
        Me.LabelControl3.TabIndex = 19
        Me.LabelControl3.Text = "재료"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl2.ImageOptions.Image = CType(resources.GetObject("LabelControl2.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl2.Location = New System.Drawing.Point(6, 170)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(47, 20)
        Me.LabelControl2.TabIndex = 17
        Me.LabelControl2.Text = "약가"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl1.ImageOptions.Image = CType(resources.GetObject("LabelControl1.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl1.Location = New System.Drawing.Point(6, 5)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(47, 20)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "수가"
        '
        'sprSuga
        '
        Me.sprSuga.AccessibleDescription = "sprSuga, 진료내역, Row 0, Column 0"
        Me.sprSuga.AllowDragDrop = True
        Me.sprSuga.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprSuga.EditModeReplace = True
        Me.sprSuga.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        CType(Me.sprSuga.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSuga.HorizontalScrollBar.Name = ""
        CType(Me.sprSuga.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = EnhancedScrollBarRenderer5
        Me.sprSuga.Location = New System.Drawing.Point(3, 29)
        Me.sprSuga.Name = "sprSuga"
        NamedStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Font = Nothing
        EnhancedColumnHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Name = Nothing
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle1.Renderer = EnhancedColumnHeaderRenderer1
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType1.FormatString = ""
        NamedStyle2.CellType = FilterBarCellType1
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.Renderer = FilterBarCellType1
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Font = Nothing
        EnhancedColumnHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Name = Nothing
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle3.Renderer = EnhancedColumnHeaderRenderer2
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = Nothing
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = Nothing
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle4.Renderer = EnhancedRowHeaderRenderer1
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.Renderer = EnhancedCornerRenderer1
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.SystemColors.Window
        NamedStyle6.CellType = GeneralCellType1
        NamedStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle6.Renderer = GeneralCellType1
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSuga.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSuga_진료내역})
        Me.sprSuga.Size = New System.Drawing.Size(527, 133)
        NamedStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer3.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.Font = Nothing
        EnhancedColumnHeaderRenderer3.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.Name = Nothing
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer3.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle7.Renderer = EnhancedColumnHeaderRenderer3
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle7
        NamedStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer4.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.Font = Nothing
        EnhancedColumnHeaderRenderer4.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer4.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.Name = Nothing
        EnhancedColumnHeaderRenderer4.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer4.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle8.Renderer = EnhancedColumnHeaderRenderer4
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle8
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.Renderer = EnhancedCornerRenderer2
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle9.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.CornerDefaultStyle = NamedStyle9
        NamedStyle10.BackColor = System.Drawing.SystemColors.Window
        NamedStyle10.CellType = GeneralCellType2
        NamedStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle10.Renderer = GeneralCellType2
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle10.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.DefaultStyle = NamedStyle10
        NamedStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType2.FormatString = ""
        NamedStyle11.CellType = FilterBarCellType2
        NamedStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle11.Renderer = FilterBarCellType2
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle11.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.FilterBarDefaultStyle = NamedStyle11
        NamedStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Font = Nothing
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Name = Nothing
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle12.Renderer = EnhancedRowHeaderRenderer2
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.FilterBarHeaderDefaultStyle = NamedStyle12
        SpreadSkin1.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        SpreadSkin1.Name = "CustomSkin2"
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer3.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Font = Nothing
        EnhancedRowHeaderRenderer3.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Name = Nothing
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer3.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle13.Renderer = EnhancedRowHeaderRenderer3
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle13
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer6
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin1.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin1.ForeColor = System.Drawing.Color.Black
        StatusBarSkin1.Name = "Office2007"
        StatusBarSkin1.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin1.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin1.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin1.ZoomSliderTrackColor = System.Drawing.Color.Black
        SpreadSkin1.StatusBarSkin = StatusBarSkin1
        Me.sprSuga.Skin = SpreadSkin1
        Me.sprSuga.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6})
        Me.sprSuga.TabIndex = 14
        Me.sprSuga.TabStripInsertTab = False
        Me.sprSuga.TabStripRatio = 0.74345076784101201R
        Me.sprSuga.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprSuga_진료내역
        '
        Me.sprSuga_진료내역.Reset()
        Me.sprSuga_진료내역.SheetName = "진료내역"
        Me.sprSuga_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSuga_진료내역.ColumnCount = 16
        Me.sprSuga_진료내역.RowCount = 1
        Me.sprSuga_진료내역.RowHeader.ColumnCount = 0
        Me.sprSuga_진료내역.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSuga_진료내역.Cells.Get(0, 0).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 2).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 3).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 4).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 5).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 6).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 7).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 8).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 9).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 10).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 11).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 12).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 13).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 14).Value = ""
        Me.sprSuga_진료내역.Cells.Get(0, 15).Value = ""
        Me.sprSuga_진료내역.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSuga_진료내역.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSuga_진료내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprSuga_진료내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSuga_진료내역.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 1).Value = "적용일자"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 3).Value = "단가"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 4).Value = "전산코드"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 5).Value = "영문명칭"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 6).Value = "코드구분"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 7).Value = "항코드"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 8).Value = "목코드"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 9).Value = "가산구분"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 10).Value = "수술구분"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 11).Value = "퇴장방지의약품"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 12).Value = "성분코드"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 13).Value = "점수당단가적용안함"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 14).Value = "급여구분"
        Me.sprSuga_진료내역.ColumnHeader.Cells.Get(0, 15).Value = "중복산정여부"
        Me.sprSuga_진료내역.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSuga_진료내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSuga_진료내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSuga_진료내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSuga_진료내역.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.Columns.Get(0).CellType = TextCellType17
        Me.sprSuga_진료내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSuga_진료내역.Columns.Get(0).Label = "코드"
        Me.sprSuga_진료내역.Columns.Get(0).Locked = True
        Me.sprSuga_진료내역.Columns.Get(0).Tag = "코드"
        Me.sprSuga_진료내역.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(0).Width = 78.0!
        Me.sprSuga_진료내역.Columns.Get(1).CellType = TextCellType18
        Me.sprSuga_진료내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(1).Label = "적용일자"
        Me.sprSuga_진료내역.Columns.Get(1).Locked = True
        Me.sprSuga_진료내역.Columns.Get(1).Tag = "적용일자"
        Me.sprSuga_진료내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(1).Width = 79.0!
        Me.sprSuga_진료내역.Columns.Get(2).CellType = TextCellType19
        Me.sprSuga_진료내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSuga_진료내역.Columns.Get(2).Label = "명칭"
        Me.sprSuga_진료내역.Columns.Get(2).Locked = True
        Me.sprSuga_진료내역.Columns.Get(2).Tag = "명칭"
        Me.sprSuga_진료내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(2).Width = 278.0!
        Me.sprSuga_진료내역.Columns.Get(3).CellType = TextCellType20
        Me.sprSuga_진료내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSuga_진료내역.Columns.Get(3).Label = "단가"
        Me.sprSuga_진료내역.Columns.Get(3).Locked = True
        Me.sprSuga_진료내역.Columns.Get(3).Tag = "단가"
        Me.sprSuga_진료내역.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(3).Width = 70.0!
        Me.sprSuga_진료내역.Columns.Get(4).CellType = TextCellType21
        Me.sprSuga_진료내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSuga_진료내역.Columns.Get(4).Label = "전산코드"
        Me.sprSuga_진료내역.Columns.Get(4).Locked = True
        Me.sprSuga_진료내역.Columns.Get(4).Tag = "전산코드"
        Me.sprSuga_진료내역.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(4).Width = 86.0!
        Me.sprSuga_진료내역.Columns.Get(5).CellType = TextCellType22
        Me.sprSuga_진료내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSuga_진료내역.Columns.Get(5).Label = "영문명칭"
        Me.sprSuga_진료내역.Columns.Get(5).Tag = "영문명칭"
        Me.sprSuga_진료내역.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(5).Width = 278.0!
        Me.sprSuga_진료내역.Columns.Get(6).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(6).Label = "코드구분"
        Me.sprSuga_진료내역.Columns.Get(6).Locked = True
        Me.sprSuga_진료내역.Columns.Get(6).Tag = "코드구분"
        Me.sprSuga_진료내역.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(6).Width = 34.0!
        Me.sprSuga_진료내역.Columns.Get(7).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(7).Label = "항코드"
        Me.sprSuga_진료내역.Columns.Get(7).Locked = True
        Me.sprSuga_진료내역.Columns.Get(7).Tag = "항코드"
        Me.sprSuga_진료내역.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(7).Width = 46.0!
        Me.sprSuga_진료내역.Columns.Get(8).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(8).Label = "목코드"
        Me.sprSuga_진료내역.Columns.Get(8).Locked = True
        Me.sprSuga_진료내역.Columns.Get(8).Tag = "목코드"
        Me.sprSuga_진료내역.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(8).Width = 46.0!
        Me.sprSuga_진료내역.Columns.Get(9).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(9).Label = "가산구분"
        Me.sprSuga_진료내역.Columns.Get(9).Locked = True
        Me.sprSuga_진료내역.Columns.Get(9).Tag = "가산구분"
        Me.sprSuga_진료내역.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(9).Width = 33.0!
        Me.sprSuga_진료내역.Columns.Get(10).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(10).Label = "수술구분"
        Me.sprSuga_진료내역.Columns.Get(10).Locked = True
        Me.sprSuga_진료내역.Columns.Get(10).Tag = "수술구분"
        Me.sprSuga_진료내역.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(10).Width = 33.0!
        Me.sprSuga_진료내역.Columns.Get(11).CellType = TextCellType24
        Me.sprSuga_진료내역.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSuga_진료내역.Columns.Get(11).Label = "퇴장방지의약품"
        Me.sprSuga_진료내역.Columns.Get(11).Locked = True
        Me.sprSuga_진료내역.Columns.Get(11).Tag = "퇴장방지의약품"
        Me.sprSuga_진료내역.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(11).Width = 68.0!
        Me.sprSuga_진료내역.Columns.Get(12).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(12).Label = "성분코드"
        Me.sprSuga_진료내역.Columns.Get(12).Locked = True
        Me.sprSuga_진료내역.Columns.Get(12).Tag = "성분코드"
        Me.sprSuga_진료내역.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(12).Width = 85.0!
        Me.sprSuga_진료내역.Columns.Get(13).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(13).Label = "점수당단가적용안함"
        Me.sprSuga_진료내역.Columns.Get(13).Locked = True
        Me.sprSuga_진료내역.Columns.Get(13).Tag = "점수당단가적용안함"
        Me.sprSuga_진료내역.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(13).Width = 34.0!
        Me.sprSuga_진료내역.Columns.Get(14).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(14).Label = "급여구분"
        Me.sprSuga_진료내역.Columns.Get(14).Locked = True
        Me.sprSuga_진료내역.Columns.Get(14).Tag = "급여구분"
        Me.sprSuga_진료내역.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(14).Width = 33.0!
        Me.sprSuga_진료내역.Columns.Get(15).CellType = TextCellType23
        Me.sprSuga_진료내역.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(15).Label = "중복산정여부"
        Me.sprSuga_진료내역.Columns.Get(15).Locked = True
        Me.sprSuga_진료내역.Columns.Get(15).Tag = "중복산정여부"
        Me.sprSuga_진료내역.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSuga_진료내역.Columns.Get(15).Width = 33.0!
        Me.sprSuga_진료내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.DefaultStyle.Locked = False
        Me.sprSuga_진료내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSuga_진료내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSuga_진료내역.FilterBar.DefaultStyle.Locked = False
        Me.sprSuga_진료내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprSuga_진료내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSuga_진료내역.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSuga_진료내역.FilterBarHeaderStyle.Locked = False
        Me.sprSuga_진료내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprSuga_진료내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSuga_진료내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSuga_진료내역.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprSuga_진료내역.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSuga_진료내역.Protect = True
        Me.sprSuga_진료내역.RowHeader.Columns.Default.Resizable = False
        Me.sprSuga_진료내역.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSuga_진료내역.RowHeader.DefaultStyle.Locked = False
        Me.sprSuga_진료내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprSuga_진료내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSuga_진료내역.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.Rows.Default.Height = 21.0!
        Me.sprSuga_진료내역.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprSuga_진료내역.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprSuga_진료내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSuga_진료내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSuga_진료내역.SheetCornerStyle.Locked = False
        Me.sprSuga_진료내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSuga_진료내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSuga_진료내역.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSuga_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.txtSpCode)
        Me.pnlRight.Controls.Add(Me.LabelControl19)
        Me.pnlRight.Controls.Add(Me.chkGIndex)
        Me.pnlRight.Controls.Add(Me.chkJaboNot)
        Me.pnlRight.Controls.Add(Me.chkNP)
        Me.pnlRight.Controls.Add(Me.chkDRG)
        Me.pnlRight.Controls.Add(Me.chkWDRG)
        Me.pnlRight.Controls.Add(Me.chkLDRG)
        Me.pnlRight.Controls.Add(Me.chkQuality)
        Me.pnlRight.Controls.Add(Me.chkER)
        Me.pnlRight.Controls.Add(Me.chkNeuro)
        Me.pnlRight.Controls.Add(Me.chkSunghyung)
        Me.pnlRight.Controls.Add(Me.chkHyungbu)
        Me.pnlRight.Controls.Add(Me.chkIlban)
        Me.pnlRight.Controls.Add(Me.chkXray)
        Me.pnlRight.Controls.Add(Me.chkNoin)
        Me.pnlRight.Controls.Add(Me.chkNai)
        Me.pnlRight.Controls.Add(Me.chkSimya)
        Me.pnlRight.Controls.Add(Me.chkGonghyu)
        Me.pnlRight.Controls.Add(Me.cmbBuCode)
        Me.pnlRight.Controls.Add(Me.LabelControl18)
        Me.pnlRight.Controls.Add(Me.dtpYmd)
        Me.pnlRight.Controls.Add(Me.LabelControl17)
        Me.pnlRight.Controls.Add(Me.chkMultiple)
        Me.pnlRight.Controls.Add(Me.cmbGu)
        Me.pnlRight.Controls.Add(Me.LabelControl16)
        Me.pnlRight.Controls.Add(Me.txtYewe)
        Me.pnlRight.Controls.Add(Me.LabelControl15)
        Me.pnlRight.Controls.Add(Me.txtSungbun)
        Me.pnlRight.Controls.Add(Me.LabelControl14)
        Me.pnlRight.Controls.Add(Me.txtTejang)
        Me.pnlRight.Controls.Add(Me.LabelControl13)
        Me.pnlRight.Controls.Add(Me.chkNotJumsu)
        Me.pnlRight.Controls.Add(Me.txtDanga)
        Me.pnlRight.Controls.Add(Me.LabelControl12)
        Me.pnlRight.Controls.Add(Me.cmbGasan)
        Me.pnlRight.Controls.Add(Me.LabelControl11)
        Me.pnlRight.Controls.Add(Me.txtYCode)
        Me.pnlRight.Controls.Add(Me.LabelControl10)
        Me.pnlRight.Controls.Add(Me.cmbMCode)
        Me.pnlRight.Controls.Add(Me.LabelControl9)
        Me.pnlRight.Controls.Add(Me.cmbHCode)
        Me.pnlRight.Controls.Add(Me.LabelControl8)
        Me.pnlRight.Controls.Add(Me.cmbYakgu)
        Me.pnlRight.Controls.Add(Me.txtEngMyung)
        Me.pnlRight.Controls.Add(Me.LabelControl7)
        Me.pnlRight.Controls.Add(Me.LabelControl6)
        Me.pnlRight.Controls.Add(Me.txtKorMyung)
        Me.pnlRight.Controls.Add(Me.LabelControl5)
        Me.pnlRight.Controls.Add(Me.txtYscode)
        Me.pnlRight.Controls.Add(Me.LabelControl4)
        Me.pnlRight.Controls.Add(Me.btnSave)
        Me.pnlRight.Controls.Add(Me.btnExit)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(536, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(525, 505)
        Me.pnlRight.TabIndex = 1
        '
        'txtSpCode
        '
        Me.txtSpCode.EditValue = ""
        Me.txtSpCode.Location = New System.Drawing.Point(424, 321)
        Me.txtSpCode.Name = "txtSpCode"
        Me.txtSpCode.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtSpCode.Properties.Appearance.Options.UseFont = True
        Me.txtSpCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSpCode.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtSpCode.Properties.AutoHeight = False
        Me.txtSpCode.Properties.Tag = 0
        Me.txtSpCode.Size = New System.Drawing.Size(89, 22)
        Me.txtSpCode.TabIndex = 34
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl19.ImageOptions.Image = CType(resources.GetObject("LabelControl19.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl19.Location = New System.Drawing.Point(349, 321)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl19.TabIndex = 63
        Me.LabelControl19.Text = "참고분류"
        '
        'chkGIndex
        '
        Me.chkGIndex.Location = New System.Drawing.Point(134, 477)
        Me.chkGIndex.Name = "chkGIndex"
        Me.chkGIndex.Properties.Caption = "공상수가"
        Me.chkGIndex.Size = New System.Drawing.Size(102, 20)
        Me.chkGIndex.TabIndex = 33
        '
        'chkJaboNot
        '
        Me.chkJaboNot.Location = New System.Drawing.Point(11, 477)
        Me.chkJaboNot.Name = "chkJaboNot"
        Me.chkJaboNot.Properties.Caption = "자보미사용"
        Me.chkJaboNot.Size = New System.Drawing.Size(102, 20)
        Me.chkJaboNot.TabIndex = 32
        '
        'chkNP
        '
        Me.chkNP.Location = New System.Drawing.Point(389, 458)
        Me.chkNP.Name = "chkNP"
        Me.chkNP.Properties.Caption = "정신과정액특정항목"
        Me.chkNP.Size = New System.Drawing.Size(130, 20)
        Me.chkNP.TabIndex = 31
        '
        'chkDRG
        '
        Me.chkDRG.Location = New System.Drawing.Point(269, 458)
        Me.chkDRG.Name = "chkDRG"
        Me.chkDRG.Properties.Caption = "DRG특정항목"
        Me.chkDRG.Size = New System.Drawing.Size(125, 20)
        Me.chkDRG.TabIndex = 30
        '
        'chkWDRG
        '
        Me.chkWDRG.Location = New System.Drawing.Point(134, 458)
        Me.chkWDRG.Name = "chkWDRG"
        Me.chkWDRG.Properties.Caption = "호스피스특정항목"
        Me.chkWDRG.Size = New System.Drawing.Size(124, 20)
        Me.chkWDRG.TabIndex = 29
        '
        'chkLDRG
        '
        Me.chkLDRG.Location = New System.Drawing.Point(11, 458)
        Me.chkLDRG.Name = "chkLDRG"
        Me.chkLDRG.Properties.Caption = "장기요양특정항목"
        Me.chkLDRG.Size = New System.Drawing.Size(125, 20)
        Me.chkLDRG.TabIndex = 28
        '
        'chkQuality
        '
        Me.chkQuality.Location = New System.Drawing.Point(269, 439)
        Me.chkQuality.Name = "chkQuality"
        Me.chkQuality.Properties.Caption = "검사질가산"
        Me.chkQuality.Size = New System.Drawing.Size(102, 20)
        Me.chkQuality.TabIndex = 27
        '
        'chkER
        '
        Me.chkER.Location = New System.Drawing.Point(134, 439)
        Me.chkER.Name = "chkER"
        Me.chkER.Properties.Caption = "응급가산수가"
        Me.chkER.Size = New System.Drawing.Size(102, 20)
        Me.chkER.TabIndex = 26
        '
        'chkNeuro
        '
        Me.chkNeuro.Location = New System.Drawing.Point(11, 439)
        Me.chkNeuro.Name = "chkNeuro"
        Me.chkNeuro.Properties.Caption = "신경외과가산"
        Me.chkNeuro.Size = New System.Drawing.Size(102, 20)
        Me.chkNeuro.TabIndex = 25
        '
        'chkSunghyung
        '
        Me.chkSunghyung.Location = New System.Drawing.Point(389, 420)
        Me.chkSunghyung.Name = "chkSunghyung"
        Me.chkSunghyung.Properties.Caption = "성형외과가산"
        Me.chkSunghyung.Size = New System.Drawing.Size(99, 20)
        Me.chkSunghyung.TabIndex = 24
        '
        'chkHyungbu
        '
        Me.chkHyungbu.Location = New System.Drawing.Point(269, 420)
        Me.chkHyungbu.Name = "chkHyungbu"
        Me.chkHyungbu.Properties.Caption = "흉부외과가산"
        Me.chkHyungbu.Size = New System.Drawing.Size(99, 20)
        Me.chkHyungbu.TabIndex = 23
        '
        'chkIlban
        '
        Me.chkIlban.Location = New System.Drawing.Point(134, 420)
        Me.chkIlban.Name = "chkIlban"
        Me.chkIlban.Properties.Caption = "일반외과가산"
        Me.chkIlban.Size = New System.Drawing.Size(99, 20)
        Me.chkIlban.TabIndex = 22
        '
        'chkXray
        '
        Me.chkXray.Location = New System.Drawing.Point(11, 420)
        Me.chkXray.Name = "chkXray"
        Me.chkXray.Properties.Caption = "방사선전문의가산"
        Me.chkXray.Size = New System.Drawing.Size(123, 20)
        Me.chkXray.TabIndex = 21
        '
        'chkNoin
        '
        Me.chkNoin.Location = New System.Drawing.Point(389, 401)
        Me.chkNoin.Name = "chkNoin"
        Me.chkNoin.Properties.Caption = "노인가산"
        Me.chkNoin.Size = New System.Drawing.Size(81, 20)
        Me.chkNoin.TabIndex = 20
        '
        'chkNai
        '
        Me.chkNai.Location = New System.Drawing.Point(269, 401)
        Me.chkNai.Name = "chkNai"
        Me.chkNai.Properties.Caption = "소아가산"
        Me.chkNai.Size = New System.Drawing.Size(78, 20)
        Me.chkNai.TabIndex = 19
        '
        'chkSimya
        '
        Me.chkSimya.Location = New System.Drawing.Point(134, 401)
        Me.chkSimya.Name = "chkSimya"
        Me.chkSimya.Properties.Caption = "야간가산"
        Me.chkSimya.Size = New System.Drawing.Size(80, 20)
        Me.chkSimya.TabIndex = 18
        '
        'chkGonghyu
        '
        Me.chkGonghyu.Location = New System.Drawing.Point(11, 401)
        Me.chkGonghyu.Name = "chkGonghyu"
        Me.chkGonghyu.Properties.Caption = "공휴일가산"
        Me.chkGonghyu.Size = New System.Drawing.Size(90, 20)
        Me.chkGonghyu.TabIndex = 17
        '
        'cmbBuCode
        '
        Me.cmbBuCode.Location = New System.Drawing.Point(83, 247)
        Me.cmbBuCode.Name = "cmbBuCode"
        Me.cmbBuCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBuCode.Size = New System.Drawing.Size(139, 18)
        Me.cmbBuCode.TabIndex = 8
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl18.Appearance.Options.UseForeColor = True
        Me.LabelControl18.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl18.ImageOptions.Image = CType(resources.GetObject("LabelControl18.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl18.Location = New System.Drawing.Point(5, 246)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl18.TabIndex = 44
        Me.LabelControl18.Text = "부서코드"
        '
        'dtpYmd
        '
        Me.dtpYmd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpYmd.Location = New System.Drawing.Point(83, 61)
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(92, 21)
        Me.dtpYmd.TabIndex = 1
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl17.Appearance.Options.UseForeColor = True
        Me.LabelControl17.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl17.ImageOptions.Image = CType(resources.GetObject("LabelControl17.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl17.Location = New System.Drawing.Point(5, 61)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl17.TabIndex = 42
        Me.LabelControl17.Text = "적용일자"
        '
        'chkMultiple
        '
        Me.chkMultiple.Location = New System.Drawing.Point(184, 297)
        Me.chkMultiple.Name = "chkMultiple"
        Me.chkMultiple.Properties.Caption = "중복산정여부"
        Me.chkMultiple.Size = New System.Drawing.Size(102, 20)
        Me.chkMultiple.TabIndex = 11
        '
        'cmbGu
        '
        Me.cmbGu.Location = New System.Drawing.Point(83, 297)
        Me.cmbGu.Name = "cmbGu"
        Me.cmbGu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGu.Size = New System.Drawing.Size(97, 18)
        Me.cmbGu.TabIndex = 10
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl16.Appearance.Options.UseForeColor = True
        Me.LabelControl16.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl16.ImageOptions.Image = CType(resources.GetObject("LabelControl16.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl16.Location = New System.Drawing.Point(5, 296)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl16.TabIndex = 41
        Me.LabelControl16.Text = "급여구분"
        '
        'txtYewe
        '
        Me.txtYewe.EditValue = ""
        Me.txtYewe.Location = New System.Drawing.Point(83, 321)
        Me.txtYewe.Name = "txtYewe"
        Me.txtYewe.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtYewe.Properties.Appearance.Options.UseFont = True
        Me.txtYewe.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYewe.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtYewe.Properties.AutoHeight = False
        Me.txtYewe.Properties.Tag = 0
        Me.txtYewe.Size = New System.Drawing.Size(35, 22)
        Me.txtYewe.TabIndex = 12
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl15.Appearance.Options.UseForeColor = True
        Me.LabelControl15.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl15.ImageOptions.Image = CType(resources.GetObject("LabelControl15.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl15.Location = New System.Drawing.Point(5, 321)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl15.TabIndex = 39
        Me.LabelControl15.Text = "예외코드"
        '
        'txtSungbun
        '
        Me.txtSungbun.EditValue = ""
        Me.txtSungbun.Location = New System.Drawing.Point(231, 321)
        Me.txtSungbun.Name = "txtSungbun"
        Me.txtSungbun.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtSungbun.Properties.Appearance.Options.UseFont = True
        Me.txtSungbun.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSungbun.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtSungbun.Properties.AutoHeight = False
        Me.txtSungbun.Properties.Tag = 0
        Me.txtSungbun.Size = New System.Drawing.Size(89, 22)
        Me.txtSungbun.TabIndex = 13
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl14.Appearance.Options.UseForeColor = True
        Me.LabelControl14.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl14.ImageOptions.Image = CType(resources.GetObject("LabelControl14.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl14.Location = New System.Drawing.Point(153, 321)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl14.TabIndex = 37
        Me.LabelControl14.Text = "성분코드"
        '
        'txtTejang
        '
        Me.txtTejang.EditValue = ""
        Me.txtTejang.Location = New System.Drawing.Point(83, 373)
        Me.txtTejang.Name = "txtTejang"
        Me.txtTejang.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtTejang.Properties.Appearance.Options.UseFont = True
        Me.txtTejang.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTejang.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTejang.Properties.AutoHeight = False
        Me.txtTejang.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTejang.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTejang.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtTejang.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtTejang.Properties.MaskSettings.Set("mask", "n")
        Me.txtTejang.Properties.Tag = 0
        Me.txtTejang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTejang.Size = New System.Drawing.Size(89, 22)
        Me.txtTejang.TabIndex = 16
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl13.Appearance.Options.UseForeColor = True
        Me.LabelControl13.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl13.ImageOptions.Image = CType(resources.GetObject("LabelControl13.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl13.Location = New System.Drawing.Point(5, 373)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl13.TabIndex = 35
        Me.LabelControl13.Text = "퇴장단가"
        '
        'chkNotJumsu
        '
        Me.chkNotJumsu.Location = New System.Drawing.Point(177, 348)
        Me.chkNotJumsu.Name = "chkNotJumsu"
        Me.chkNotJumsu.Properties.Caption = "점수당단가적용안함"
        Me.chkNotJumsu.Size = New System.Drawing.Size(136, 20)
        Me.chkNotJumsu.TabIndex = 15
        '
        'txtDanga
        '
        Me.txtDanga.EditValue = ""
        Me.txtDanga.Location = New System.Drawing.Point(83, 347)
        Me.txtDanga.Name = "txtDanga"
        Me.txtDanga.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtDanga.Properties.Appearance.Options.UseFont = True
        Me.txtDanga.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDanga.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtDanga.Properties.AutoHeight = False
        Me.txtDanga.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDanga.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDanga.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDanga.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtDanga.Properties.MaskSettings.Set("mask", "n")
        Me.txtDanga.Properties.Tag = 0
        Me.txtDanga.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDanga.Size = New System.Drawing.Size(89, 22)
        Me.txtDanga.TabIndex = 14
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl12.ImageOptions.Image = CType(resources.GetObject("LabelControl12.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl12.Location = New System.Drawing.Point(5, 347)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(45, 20)
        Me.LabelControl12.TabIndex = 32
        Me.LabelControl12.Text = "단가"
        '
        'cmbGasan
        '
        Me.cmbGasan.Location = New System.Drawing.Point(83, 272)
        Me.cmbGasan.Name = "cmbGasan"
        Me.cmbGasan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGasan.Size = New System.Drawing.Size(96, 18)
        Me.cmbGasan.TabIndex = 9
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl11.ImageOptions.Image = CType(resources.GetObject("LabelControl11.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl11.Location = New System.Drawing.Point(5, 271)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl11.TabIndex = 30
        Me.LabelControl11.Text = "가산구분"
        '
        'txtYCode
        '
        Me.txtYCode.EditValue = ""
        Me.txtYCode.Location = New System.Drawing.Point(83, 88)
        Me.txtYCode.Name = "txtYCode"
        Me.txtYCode.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtYCode.Properties.Appearance.Options.UseFont = True
        Me.txtYCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYCode.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtYCode.Properties.AutoHeight = False
        Me.txtYCode.Properties.ReadOnly = True
        Me.txtYCode.Properties.Tag = 0
        Me.txtYCode.Size = New System.Drawing.Size(92, 22)
        Me.txtYCode.TabIndex = 2
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl10.ImageOptions.Image = CType(resources.GetObject("LabelControl10.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl10.Location = New System.Drawing.Point(5, 88)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl10.TabIndex = 28
        Me.LabelControl10.Text = "전산코드"
        '
        'cmbMCode
        '
        Me.cmbMCode.Location = New System.Drawing.Point(83, 222)
        Me.cmbMCode.Name = "cmbMCode"
        Me.cmbMCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMCode.Size = New System.Drawing.Size(139, 18)
        Me.cmbMCode.TabIndex = 7
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl9.ImageOptions.Image = CType(resources.GetObject("LabelControl9.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl9.Location = New System.Drawing.Point(5, 221)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(57, 20)
        Me.LabelControl9.TabIndex = 26
        Me.LabelControl9.Text = "목코드"
        '
        'cmbHCode
        '
        Me.cmbHCode.Location = New System.Drawing.Point(83, 197)
        Me.cmbHCode.Name = "cmbHCode"
        Me.cmbHCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHCode.Size = New System.Drawing.Size(139, 18)
        Me.cmbHCode.TabIndex = 6
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl8.ImageOptions.Image = CType(resources.GetObject("LabelControl8.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl8.Location = New System.Drawing.Point(5, 196)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(57, 20)
        Me.LabelControl8.TabIndex = 24
        Me.LabelControl8.Text = "항코드"
        '
        'cmbYakgu
        '
        Me.cmbYakgu.Location = New System.Drawing.Point(83, 172)
        Me.cmbYakgu.Name = "cmbYakgu"
        Me.cmbYakgu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYakgu.Size = New System.Drawing.Size(96, 18)
        Me.cmbYakgu.TabIndex = 5
        '
        'txtEngMyung
        '
        Me.txtEngMyung.EditValue = ""
        Me.txtEngMyung.Location = New System.Drawing.Point(83, 144)
        Me.txtEngMyung.Name = "txtEngMyung"
        Me.txtEngMyung.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtEngMyung.Properties.Appearance.Options.UseFont = True
        Me.txtEngMyung.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEngMyung.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtEngMyung.Properties.AutoHeight = False
        Me.txtEngMyung.Properties.Tag = 0
        Me.txtEngMyung.Size = New System.Drawing.Size(438, 22)
        Me.txtEngMyung.TabIndex = 4
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl7.ImageOptions.Image = CType(resources.GetObject("LabelControl7.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl7.Location = New System.Drawing.Point(5, 144)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl7.TabIndex = 21
        Me.LabelControl7.Text = "영문명칭"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl6.ImageOptions.Image = CType(resources.GetObject("LabelControl6.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl6.Location = New System.Drawing.Point(5, 171)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl6.TabIndex = 20
        Me.LabelControl6.Text = "코드구분"
        '
        'txtKorMyung
        '
        Me.txtKorMyung.EditValue = ""
        Me.txtKorMyung.Location = New System.Drawing.Point(83, 116)
        Me.txtKorMyung.Name = "txtKorMyung"
        Me.txtKorMyung.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtKorMyung.Properties.Appearance.Options.UseFont = True
        Me.txtKorMyung.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtKorMyung.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtKorMyung.Properties.AutoHeight = False
        Me.txtKorMyung.Properties.Tag = 0
        Me.txtKorMyung.Size = New System.Drawing.Size(438, 22)
        Me.txtKorMyung.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl5.ImageOptions.Image = CType(resources.GetObject("LabelControl5.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl5.Location = New System.Drawing.Point(5, 116)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl5.TabIndex = 18
        Me.LabelControl5.Text = "한글명칭"
        '
        'txtYscode
        '
        Me.txtYscode.EditValue = ""
        Me.txtYscode.Location = New System.Drawing.Point(83, 34)
        Me.txtYscode.Name = "txtYscode"
        Me.txtYscode.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.txtYscode.Properties.Appearance.Options.UseFont = True
        Me.txtYscode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYscode.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtYscode.Properties.AutoHeight = False
        Me.txtYscode.Properties.Tag = 0
        Me.txtYscode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYscode.Size = New System.Drawing.Size(139, 22)
        Me.txtYscode.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl4.ImageOptions.Image = CType(resources.GetObject("LabelControl4.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl4.Location = New System.Drawing.Point(5, 34)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(45, 20)
        Me.LabelControl4.TabIndex = 16
        Me.LabelControl4.Text = "코드"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Location = New System.Drawing.Point(399, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(61, 26)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61639)
        Me.btnSave.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.SymbolSize = 14.0!
        Me.btnSave.TabIndex = 35
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(461, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(61, 26)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61457)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 14.0!
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "종료"
        '
        'frmTrustCodeMake
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1061, 505)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTrustCodeMake"
        Me.Text = "진료위탁 코드추가"
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlLeft.PerformLayout()
        CType(Me.sprJaeryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJaeryo_진료내역, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprYakga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprYakga_진료내역, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSuga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSuga_진료내역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRight.PerformLayout()
        CType(Me.txtSpCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGIndex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkJaboNot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDRG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWDRG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLDRG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkQuality.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkER.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNeuro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunghyung.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHyungbu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIlban.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXray.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSimya.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGonghyu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBuCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMultiple.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYewe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSungbun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTejang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNotJumsu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDanga.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGasan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYakgu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngMyung.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKorMyung.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYscode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고:  다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '디자인러를 사용하여 수정하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim NamedStyle110 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer110 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle111 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle109 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer109 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle112 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer55 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle113 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer47 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin7 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle114 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle115 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle116 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim NamedStyle117 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim NamedStyle118 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim EnhancedInterfaceRenderer9 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer9 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin7 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer10 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle119 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle120 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim NamedStyle121 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle122 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim NamedStyle123 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim SpreadSkin8 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim EnhancedInterfaceRenderer10 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer11 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin8 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType60 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType61 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType62 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType63 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType64 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType65 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType66 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType67 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType68 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer12 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle124 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle125 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim NamedStyle126 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle127 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim NamedStyle128 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim SpreadSkin9 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim EnhancedInterfaceRenderer11 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer13 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin9 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        NamedStyle110.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle110.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle110.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer110.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer110.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer110.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer110.Font = Nothing
        EnhancedColumnHeaderRenderer110.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer110.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer110.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer110.Name = "EnhancedColumnHeaderRenderer110"
        EnhancedColumnHeaderRenderer110.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer110.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle110.Renderer = EnhancedColumnHeaderRenderer110
        NamedStyle110.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle111.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType1.FormatString = ""
        NamedStyle111.CellType = FilterBarCellType1
        NamedStyle111.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle111.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle111.Renderer = FilterBarCellType1
        NamedStyle111.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle109.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle109.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle109.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer109.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer109.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer109.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer109.Font = Nothing
        EnhancedColumnHeaderRenderer109.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer109.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer109.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer109.Name = "EnhancedColumnHeaderRenderer109"
        EnhancedColumnHeaderRenderer109.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer109.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle109.Renderer = EnhancedColumnHeaderRenderer109
        NamedStyle109.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle112.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle112.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle112.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer55.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer55.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer55.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer55.Font = Nothing
        EnhancedRowHeaderRenderer55.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer55.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer55.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer55.Name = "EnhancedRowHeaderRenderer55"
        EnhancedRowHeaderRenderer55.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer55.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle112.Renderer = EnhancedRowHeaderRenderer55
        NamedStyle112.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle113.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle113.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle113.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle113.Renderer = EnhancedCornerRenderer47
        NamedStyle113.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.SystemColors.Window
        NamedStyle2.CellType = GeneralCellType3
        NamedStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle2.Renderer = GeneralCellType3
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHistory_진료내역})
        Me.sprHistory.Size = New System.Drawing.Size(507, 450)
        NamedStyle114.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle114.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle114.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle114.Renderer = EnhancedColumnHeaderRenderer109
        NamedStyle114.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle114.VisualStyles = FarPoint.Win.VisualStyles.Off
        SpreadSkin7.ColumnFooterDefaultStyle = NamedStyle114
        NamedStyle115.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle115.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle115.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle115.Renderer = EnhancedColumnHeaderRenderer110
        NamedStyle115.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle115.VisualStyles = FarPoint.Win.VisualStyles.Off
        SpreadSkin7.ColumnHeaderDefaultStyle = NamedStyle115
        NamedStyle116.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle116.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle116.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle116.Renderer = EnhancedCornerRenderer47
        NamedStyle116.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle116.VisualStyles = FarPoint.Win.VisualStyles.Off
        SpreadSkin7.CornerDefaultStyle = NamedStyle116
        NamedStyle117.BackColor = System.Drawing.SystemColors.Window
        NamedStyle117.CellType = GeneralCellType3
        NamedStyle117.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle117.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle117.Renderer = GeneralCellType3
        NamedStyle117.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle117.VisualStyles = FarPoint.Win.VisualStyles.Off
        SpreadSkin7.DefaultStyle = NamedStyle117
        NamedStyle118.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle118.CellType = FilterBarCellType1
        NamedStyle118.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle118.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle118.Renderer = FilterBarCellType1
        NamedStyle118.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle118.VisualStyles = FarPoint.Win.VisualStyles.Off
        SpreadSkin7.FilterBarDefaultStyle = NamedStyle118
        SpreadSkin7.FilterBarHeaderDefaultStyle = NamedStyle112
        SpreadSkin7.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        EnhancedInterfaceRenderer9.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer9.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer9.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer9.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer9.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer9.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin7.InterfaceRenderer = EnhancedInterfaceRenderer9
        SpreadSkin7.Name = "CustomSkin2"
        SpreadSkin7.RowHeaderDefaultStyle = NamedStyle112
        SpreadSkin7.ScrollBarRenderer = EnhancedScrollBarRenderer9
        SpreadSkin7.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin7.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin7.ForeColor = System.Drawing.Color.Black
        StatusBarSkin7.Name = "Office2007"
        StatusBarSkin7.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin7.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin7.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin7.ZoomSliderTrackColor = System.Drawing.Color.Black
        SpreadSkin7.StatusBarSkin = StatusBarSkin7
        Me.sprHistory.Skin = SpreadSkin7
        Me.sprHistory.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle110, NamedStyle111, NamedStyle109, NamedStyle112, NamedStyle113, NamedStyle2})
        Me.sprHistory.TabIndex = 13
        Me.sprHistory.TabStripInsertTab = False
        Me.sprHistory.TabStripRatio = 0.74345076784101196R
        Me.sprHistory.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprHistory_진료내역
        '
        Me.sprHistory_진료내역.Reset()
        Me.sprHistory_진료내역.SheetName = "진료내역"
        Me.sprHistory_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprHistory_진료내역.ColumnCount = 8
        Me.sprHistory_진료내역.RowCount = 1
        Me.sprHistory_진료내역.RowHeader.ColumnCount = 0
        Me.sprHistory_진료내역.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHistory_진료내역.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_진료내역.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHistory_진료내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprHistory_진료내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_진료내역.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.SystemColors.Control
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 2).Value = "G"
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 3).Value = "일투"
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 4).Value = "D"
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 5).Value = "총"
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 6).Value = "일자"
        Me.sprHistory_진료내역.ColumnHeader.Cells.Get(0, 7).Value = "구분"
        Me.sprHistory_진료내역.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_진료내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHistory_진료내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprHistory_진료내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_진료내역.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.Columns.Get(0).CellType = TextCellType49
        Me.sprHistory_진료내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_진료내역.Columns.Get(0).Label = "코드"
        Me.sprHistory_진료내역.Columns.Get(0).Tag = "코드"
        Me.sprHistory_진료내역.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(0).Width = 73.0!
        Me.sprHistory_진료내역.Columns.Get(1).CellType = TextCellType50
        Me.sprHistory_진료내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_진료내역.Columns.Get(1).Label = "명칭"
        Me.sprHistory_진료내역.Columns.Get(1).Tag = "명칭"
        Me.sprHistory_진료내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(1).Width = 297.0!
        Me.sprHistory_진료내역.Columns.Get(2).CellType = TextCellType51
        Me.sprHistory_진료내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_진료내역.Columns.Get(2).Label = "G"
        Me.sprHistory_진료내역.Columns.Get(2).Tag = "G"
        Me.sprHistory_진료내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(2).Width = 24.0!
        NumberCellType27.DecimalPlaces = 4
        NumberCellType27.MaximumValue = 99999.0R
        NumberCellType27.MinimumValue = 0R
        Me.sprHistory_진료내역.Columns.Get(3).CellType = NumberCellType27
        Me.sprHistory_진료내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_진료내역.Columns.Get(3).Label = "일투"
        Me.sprHistory_진료내역.Columns.Get(3).Tag = "일투"
        Me.sprHistory_진료내역.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(3).Width = 50.0!
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 999.0R
        NumberCellType28.MinimumValue = 1.0R
        Me.sprHistory_진료내역.Columns.Get(4).CellType = NumberCellType28
        Me.sprHistory_진료내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_진료내역.Columns.Get(4).Label = "D"
        Me.sprHistory_진료내역.Columns.Get(4).Tag = "D"
        Me.sprHistory_진료내역.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(4).Width = 18.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 999.0R
        NumberCellType29.MinimumValue = -999.0R
        Me.sprHistory_진료내역.Columns.Get(5).CellType = NumberCellType29
        Me.sprHistory_진료내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_진료내역.Columns.Get(5).Label = "총"
        Me.sprHistory_진료내역.Columns.Get(5).Tag = "총"
        Me.sprHistory_진료내역.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(5).Width = 22.0!
        Me.sprHistory_진료내역.Columns.Get(6).CellType = TextCellType52
        Me.sprHistory_진료내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(6).Label = "일자"
        Me.sprHistory_진료내역.Columns.Get(6).Locked = True
        Me.sprHistory_진료내역.Columns.Get(6).Tag = "일자"
        Me.sprHistory_진료내역.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(6).Width = 91.0!
        Me.sprHistory_진료내역.Columns.Get(7).CellType = TextCellType53
        Me.sprHistory_진료내역.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(7).Label = "구분"
        Me.sprHistory_진료내역.Columns.Get(7).Tag = "구분"
        Me.sprHistory_진료내역.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_진료내역.Columns.Get(7).Width = 31.0!
        Me.sprHistory_진료내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.DefaultStyle.Locked = False
        Me.sprHistory_진료내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHistory_진료내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_진료내역.FilterBar.DefaultStyle.Locked = False
        Me.sprHistory_진료내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprHistory_진료내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_진료내역.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_진료내역.FilterBarHeaderStyle.Locked = False
        Me.sprHistory_진료내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprHistory_진료내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_진료내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprHistory_진료내역.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprHistory_진료내역.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprHistory_진료내역.RowHeader.Columns.Default.Resizable = False
        Me.sprHistory_진료내역.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_진료내역.RowHeader.DefaultStyle.Locked = False
        Me.sprHistory_진료내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprHistory_진료내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_진료내역.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.Rows.Default.Height = 21.0!
        Me.sprHistory_진료내역.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprHistory_진료내역.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprHistory_진료내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_진료내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_진료내역.SheetCornerStyle.Locked = False
        Me.sprHistory_진료내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprHistory_진료내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_진료내역.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprHistory_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.Default
        '
        'tabi과거력
        '
        Me.tabi과거력.AttachedControl = Me.tabcp과거력
        Me.tabi과거력.Name = "tabi과거력"
        Me.tabi과거력.Text = "과거력"
        '
        'tabcp약수가
        '
        Me.tabcp약수가.Controls.Add(Me.uctlYsSeek)
        Me.tabcp약수가.DisabledBackColor = System.Drawing.Color.Empty
        Me.tabcp약수가.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcp약수가.Location = New System.Drawing.Point(0, 25)
        Me.tabcp약수가.Name = "tabcp약수가"
        Me.tabcp약수가.Padding = New System.Windows.Forms.Padding(1)
        Me.tabcp약수가.Size = New System.Drawing.Size(509, 452)
        Me.tabcp약수가.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabcp약수가.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tabcp약수가.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabcp약수가.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabcp약수가.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabcp약수가.Style.GradientAngle = 90
        Me.tabcp약수가.TabIndex = 5
        Me.tabcp약수가.TabItem = Me.tabi약수가
        '
        'uctlYsSeek
        '
        Me.uctlYsSeek.BackColor = System.Drawing.Color.White
        Me.uctlYsSeek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uctlYsSeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uctlYsSeek.Location = New System.Drawing.Point(1, 1)
        Me.uctlYsSeek.Name = "uctlYsSeek"
        Me.uctlYsSeek.Size = New System.Drawing.Size(507, 450)
        Me.uctlYsSeek.TabIndex = 0
        Me.uctlYsSeek.비급여 = False
        Me.uctlYsSeek.원내 = False
        '
        'tabi약수가
        '
        Me.tabi약수가.AttachedControl = Me.tabcp약수가
        Me.tabi약수가.Name = "tabi약수가"
        Me.tabi약수가.Text = "약수가"
        '
        'tabcp간호기록
        '
        Me.tabcp간호기록.DisabledBackColor = System.Drawing.Color.Empty
        Me.tabcp간호기록.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcp간호기록.Location = New System.Drawing.Point(0, 25)
        Me.tabcp간호기록.Name = "tabcp간호기록"
        Me.tabcp간호기록.Padding = New System.Windows.Forms.Padding(1)
        Me.tabcp간호기록.Size = New System.Drawing.Size(509, 452)
        Me.tabcp간호기록.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabcp간호기록.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tabcp간호기록.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabcp간호기록.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabcp간호기록.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabcp간호기록.Style.GradientAngle = 90
        Me.tabcp간호기록.TabIndex = 16
        Me.tabcp간호기록.TabItem = Me.tabi간호기록
        '
        'tabi간호기록
        '
        Me.tabi간호기록.AttachedControl = Me.tabcp간호기록
        Me.tabi간호기록.Name = "tabi간호기록"
        Me.tabi간호기록.Text = "간호기록"
        '
        'tabcp상병
        '
        Me.tabcp상병.Controls.Add(Me.uctlSkSeek)
        Me.tabcp상병.DisabledBackColor = System.Drawing.Color.Empty
        Me.tabcp상병.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcp상병.Location = New System.Drawing.Point(0, 25)
        Me.tabcp상병.Name = "tabcp상병"
        Me.tabcp상병.Padding = New System.Windows.Forms.Padding(1)
        Me.tabcp상병.Size = New System.Drawing.Size(509, 452)
        Me.tabcp상병.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabcp상병.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tabcp상병.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabcp상병.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabcp상병.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabcp상병.Style.GradientAngle = 90
        Me.tabcp상병.TabIndex = 9
        Me.tabcp상병.TabItem = Me.tabi상병
        '
        'uctlSkSeek
        '
        Me.uctlSkSeek.BackColor = System.Drawing.Color.White
        Me.uctlSkSeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uctlSkSeek.Location = New System.Drawing.Point(1, 1)
        Me.uctlSkSeek.Name = "uctlSkSeek"
        Me.uctlSkSeek.Size = New System.Drawing.Size(507, 450)
        Me.uctlSkSeek.TabIndex = 0
        '
        'tabi상병
        '
        Me.tabi상병.AttachedControl = Me.tabcp상병
        Me.tabi상병.Name = "tabi상병"
        Me.tabi상병.Text = "상병"
        '
        'spltVL1
        '
        Me.spltVL1.Dock = System.Windows.Forms.DockStyle.Top
        Me.spltVL1.Location = New System.Drawing.Point(0, 257)
        Me.spltVL1.Name = "spltVL1"
        Me.spltVL1.Size = New System.Drawing.Size(509, 3)
        Me.spltVL1.TabIndex = 2
        Me.spltVL1.TabStop = False
        '
        'pnlLeftTop
        '
        Me.pnlLeftTop.Controls.Add(Me.tabList)
        Me.pnlLeftTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLeftTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeftTop.Name = "pnlLeftTop"
        Me.pnlLeftTop.Size = New System.Drawing.Size(509, 257)
        Me.pnlLeftTop.TabIndex = 1
        '
        'tabList
        '
        Me.tabList.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.tabList.CanReorderTabs = True
        Me.tabList.Controls.Add(Me.tabcp입원리스트)
        Me.tabList.Controls.Add(Me.tabcp완료리스트)
        Me.tabList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabList.Location = New System.Drawing.Point(0, 0)
        Me.tabList.Name = "tabList"
        Me.tabList.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabList.SelectedTabIndex = 1
        Me.tabList.Size = New System.Drawing.Size(509, 257)
        Me.tabList.Style = DevComponents.DotNetBar.eTabStripStyle.OneNote
        Me.tabList.TabIndex = 0
        Me.tabList.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.tabList.Tabs.Add(Me.tabi입원리스트)
        Me.tabList.Tabs.Add(Me.tabi완료리스트)
        Me.tabList.Text = "TabControl1"
        '
        'tabcp입원리스트
        '
        Me.tabcp입원리스트.Controls.Add(Me.sprIbwonList)
        Me.tabcp입원리스트.DisabledBackColor = System.Drawing.Color.Empty
        Me.tabcp입원리스트.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcp입원리스트.Location = New System.Drawing.Point(0, 25)
        Me.tabcp입원리스트.Name = "tabcp입원리스트"
        Me.tabcp입원리스트.Padding = New System.Windows.Forms.Padding(1)
        Me.tabcp입원리스트.Size = New System.Drawing.Size(509, 232)
        Me.tabcp입원리스트.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabcp입원리스트.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tabcp입원리스트.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabcp입원리스트.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabcp입원리스트.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabcp입원리스트.Style.GradientAngle = 90
        Me.tabcp입원리스트.TabIndex = 1
        Me.tabcp입원리스트.TabItem = Me.tabi입원리스트
        '
        'sprIbwonList
        '
        Me.sprIbwonList.AccessibleDescription = "sprIbwonList, 진료내역, Row 0, Column 0, "
        Me.sprIbwonList.AllowDragDrop = True
        Me.sprIbwonList.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprIbwonList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprIbwonList.EditModeReplace = True
        Me.sprIbwonList.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        Me.sprIbwonList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprIbwonList.HorizontalScrollBar.Name = ""
        Me.sprIbwonList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer10
        Me.sprIbwonList.Location = New System.Drawing.Point(1, 1)
        Me.sprIbwonList.Name = "sprIbwonList"
        NamedStyle119.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle119.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle119.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle119.Renderer = EnhancedColumnHeaderRenderer110
        NamedStyle119.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle120.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle120.CellType = FilterBarCellType1
        NamedStyle120.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle120.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle120.Renderer = FilterBarCellType1
        NamedStyle120.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle121.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle121.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle121.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle121.Renderer = EnhancedColumnHeaderRenderer109
        NamedStyle121.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle122.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle122.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle122.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle122.Renderer = EnhancedCornerRenderer47
        NamedStyle122.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle123.BackColor = System.Drawing.SystemColors.Window
        NamedStyle123.CellType = GeneralCellType3
        NamedStyle123.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle123.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle123.Renderer = GeneralCellType3
        NamedStyle123.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIbwonList_진료내역})
        Me.sprIbwonList.Size = New System.Drawing.Size(507, 230)
        SpreadSkin8.ColumnFooterDefaultStyle = NamedStyle114
        SpreadSkin8.ColumnHeaderDefaultStyle = NamedStyle115
        SpreadSkin8.CornerDefaultStyle = NamedStyle116
        SpreadSkin8.DefaultStyle = NamedStyle117
        SpreadSkin8.FilterBarDefaultStyle = NamedStyle118
        SpreadSkin8.FilterBarHeaderDefaultStyle = NamedStyle112
        SpreadSkin8.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        EnhancedInterfaceRenderer10.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer10.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer10.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer10.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer10.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer10.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin8.InterfaceRenderer = EnhancedInterfaceRenderer10
        SpreadSkin8.Name = "CustomSkin2"
        SpreadSkin8.RowHeaderDefaultStyle = NamedStyle112
        SpreadSkin8.ScrollBarRenderer = EnhancedScrollBarRenderer11
        SpreadSkin8.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin8.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin8.ForeColor = System.Drawing.Color.Black
        StatusBarSkin8.Name = "Office2007"
        StatusBarSkin8.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin8.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin8.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin8.ZoomSliderTrackColor = System.Drawing.Color.Black
        SpreadSkin8.StatusBarSkin = StatusBarSkin8
        Me.sprIbwonList.Skin = SpreadSkin8
        Me.sprIbwonList.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle119, NamedStyle120, NamedStyle121, NamedStyle112, NamedStyle122, NamedStyle123})
        Me.sprIbwonList.TabIndex = 14
        Me.sprIbwonList.TabStripInsertTab = False
        Me.sprIbwonList.TabStripRatio = 0.74345076784101196R
        Me.sprIbwonList.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprIbwonList_진료내역
        '
        Me.sprIbwonList_진료내역.Reset()
        Me.sprIbwonList_진료내역.SheetName = "진료내역"
        Me.sprIbwonList_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprIbwonList_진료내역.ColumnCount = 15
        Me.sprIbwonList_진료내역.RowCount = 1
        Me.sprIbwonList_진료내역.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprIbwonList_진료내역.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_진료내역.ColumnFooter.DefaultStyle.Locked = False
        Me.sprIbwonList_진료내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprIbwonList_진료내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_진료내역.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.SystemColors.Control
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 1).Value = "유형"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 3).Value = "성"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 4).Value = "나이"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 5).Value = "입원일자"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 6).Value = "병실"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 7).Value = "위탁코드"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 8).Value = "위탁기관"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 9).Value = "위탁기관명칭"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 10).Value = "면허종류"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 11).Value = "면허번호"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 12).Value = "사업"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 13).Value = "진찰"
        Me.sprIbwonList_진료내역.ColumnHeader.Cells.Get(0, 14).Value = "Auto"
        Me.sprIbwonList_진료내역.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_진료내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprIbwonList_진료내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprIbwonList_진료내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_진료내역.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.Columns.Get(0).CellType = TextCellType54
        Me.sprIbwonList_진료내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(0).Label = "차트번호"
        Me.sprIbwonList_진료내역.Columns.Get(0).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(0).Tag = "차트번호"
        Me.sprIbwonList_진료내역.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(0).Width = 64.0!
        Me.sprIbwonList_진료내역.Columns.Get(1).CellType = TextCellType55
        Me.sprIbwonList_진료내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(1).Label = "유형"
        Me.sprIbwonList_진료내역.Columns.Get(1).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(1).Tag = "유형"
        Me.sprIbwonList_진료내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(1).Width = 31.0!
        Me.sprIbwonList_진료내역.Columns.Get(2).CellType = TextCellType56
        Me.sprIbwonList_진료내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIbwonList_진료내역.Columns.Get(2).Label = "수진자명"
        Me.sprIbwonList_진료내역.Columns.Get(2).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(2).Tag = "수진자명"
        Me.sprIbwonList_진료내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(2).Width = 66.0!
        Me.sprIbwonList_진료내역.Columns.Get(3).CellType = TextCellType57
        Me.sprIbwonList_진료내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(3).Label = "성"
        Me.sprIbwonList_진료내역.Columns.Get(3).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(3).Tag = "성"
        Me.sprIbwonList_진료내역.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(3).Width = 21.0!
        Me.sprIbwonList_진료내역.Columns.Get(4).CellType = TextCellType58
        Me.sprIbwonList_진료내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(4).Label = "나이"
        Me.sprIbwonList_진료내역.Columns.Get(4).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(4).Tag = "나이"
        Me.sprIbwonList_진료내역.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(4).Width = 30.0!
        Me.sprIbwonList_진료내역.Columns.Get(5).CellType = TextCellType59
        Me.sprIbwonList_진료내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(5).Label = "입원일자"
        Me.sprIbwonList_진료내역.Columns.Get(5).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(5).Tag = "입원일자"
        Me.sprIbwonList_진료내역.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(5).Width = 74.0!
        Me.sprIbwonList_진료내역.Columns.Get(6).CellType = TextCellType60
        Me.sprIbwonList_진료내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(6).Label = "병실"
        Me.sprIbwonList_진료내역.Columns.Get(6).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(6).Tag = "병실"
        Me.sprIbwonList_진료내역.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(6).Width = 82.0!
        Me.sprIbwonList_진료내역.Columns.Get(7).CellType = TextCellType61
        Me.sprIbwonList_진료내역.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(7).Label = "위탁코드"
        Me.sprIbwonList_진료내역.Columns.Get(7).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(7).Tag = "위탁코드"
        Me.sprIbwonList_진료내역.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(7).Width = 57.0!
        Me.sprIbwonList_진료내역.Columns.Get(8).CellType = TextCellType62
        Me.sprIbwonList_진료내역.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(8).Label = "위탁기관"
        Me.sprIbwonList_진료내역.Columns.Get(8).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(8).Tag = "위탁기관"
        Me.sprIbwonList_진료내역.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(8).Width = 64.0!
        Me.sprIbwonList_진료내역.Columns.Get(9).CellType = TextCellType63
        Me.sprIbwonList_진료내역.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIbwonList_진료내역.Columns.Get(9).Label = "위탁기관명칭"
        Me.sprIbwonList_진료내역.Columns.Get(9).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(9).Tag = "위탁기관명칭"
        Me.sprIbwonList_진료내역.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(9).Width = 120.0!
        Me.sprIbwonList_진료내역.Columns.Get(10).CellType = TextCellType64
        Me.sprIbwonList_진료내역.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(10).Label = "면허종류"
        Me.sprIbwonList_진료내역.Columns.Get(10).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(10).Tag = "면허종류"
        Me.sprIbwonList_진료내역.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(11).CellType = TextCellType65
        Me.sprIbwonList_진료내역.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(11).Label = "면허번호"
        Me.sprIbwonList_진료내역.Columns.Get(11).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(11).Tag = "면허번호"
        Me.sprIbwonList_진료내역.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(12).CellType = TextCellType66
        Me.sprIbwonList_진료내역.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(12).Label = "사업"
        Me.sprIbwonList_진료내역.Columns.Get(12).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(12).Tag = "사업"
        Me.sprIbwonList_진료내역.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(12).Width = 35.0!
        Me.sprIbwonList_진료내역.Columns.Get(13).CellType = TextCellType67
        Me.sprIbwonList_진료내역.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(13).Label = "진찰"
        Me.sprIbwonList_진료내역.Columns.Get(13).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(13).Tag = "진찰"
        Me.sprIbwonList_진료내역.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(13).Width = 35.0!
        Me.sprIbwonList_진료내역.Columns.Get(14).CellType = TextCellType68
        Me.sprIbwonList_진료내역.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprIbwonList_진료내역.Columns.Get(14).Label = "Auto"
        Me.sprIbwonList_진료내역.Columns.Get(14).Locked = True
        Me.sprIbwonList_진료내역.Columns.Get(14).Tag = "Auto"
        Me.sprIbwonList_진료내역.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIbwonList_진료내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.DefaultStyle.Locked = False
        Me.sprIbwonList_진료내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprIbwonList_진료내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_진료내역.FilterBar.DefaultStyle.Locked = False
        Me.sprIbwonList_진료내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprIbwonList_진료내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_진료내역.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_진료내역.FilterBarHeaderStyle.Locked = False
        Me.sprIbwonList_진료내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprIbwonList_진료내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_진료내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprIbwonList_진료내역.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprIbwonList_진료내역.RowHeader.Columns.Default.Resizable = False
        Me.sprIbwonList_진료내역.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_진료내역.RowHeader.DefaultStyle.Locked = False
        Me.sprIbwonList_진료내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprIbwonList_진료내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_진료내역.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.Rows.Default.Height = 21.0!
        Me.sprIbwonList_진료내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprIbwonList_진료내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprIbwonList_진료내역.SheetCornerStyle.Locked = False
        Me.sprIbwonList_진료내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprIbwonList_진료내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprIbwonList_진료내역.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprIbwonList_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.Default
        '
        'tabi입원리스트
        '
        Me.tabi입원리스트.AttachedControl = Me.tabcp입원리스트
        Me.tabi입원리스트.Name = "tabi입원리스트"
        Me.tabi입원리스트.Text = "입원리스트"
        '
        'tabcp완료리스트
        '
        Me.tabcp완료리스트.Controls.Add(Me.sprEndList)
        Me.tabcp완료리스트.DisabledBackColor = System.Drawing.Color.Empty
        Me.tabcp완료리스트.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcp완료리스트.Location = New System.Drawing.Point(0, 25)
        Me.tabcp완료리스트.Name = "tabcp완료리스트"
        Me.tabcp완료리스트.Padding = New System.Windows.Forms.Padding(1)
        Me.tabcp완료리스트.Size = New System.Drawing.Size(509, 232)
        Me.tabcp완료리스트.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabcp완료리스트.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tabcp완료리스트.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.tabcp완료리스트.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tabcp완료리스트.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.tabcp완료리스트.Style.GradientAngle = 90
        Me.tabcp완료리스트.TabIndex = 5
        Me.tabcp완료리스트.TabItem = Me.tabi완료리스트
        '
        'sprEndList
        '
        Me.sprEndList.AccessibleDescription = "sprEndList, 진료내역, Row 0, Column 0, "
        Me.sprEndList.AllowDragDrop = True
        Me.sprEndList.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprEndList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprEndList.EditModeReplace = True
        Me.sprEndList.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        Me.sprEndList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprEndList.HorizontalScrollBar.Name = ""
        Me.sprEndList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer12
        Me.sprEndList.Location = New System.Drawing.Point(1, 1)
        Me.sprEndList.Name = "sprEndList"
        NamedStyle124.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle124.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle124.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle124.Renderer = EnhancedColumnHeaderRenderer110
        NamedStyle124.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle125.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle125.CellType = FilterBarCellType1
        NamedStyle125.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle125.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle125.Renderer = FilterBarCellType1
        NamedStyle125.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle126.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle126.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle126.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle126.Renderer = EnhancedColumnHeaderRenderer109
        NamedStyle126.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle127.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle127.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle127.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle127.Renderer = EnhancedCornerRenderer47
        NamedStyle127.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle128.BackColor = System.Drawing.SystemColors.Window
        NamedStyle128.CellType = GeneralCellType3
        NamedStyle128.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle128.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle128.Renderer = GeneralCellType3
        NamedStyle128.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprEndList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEndList_진료내역})
        Me.sprEndList.Size = New System.Drawing.Size(507, 230)
        SpreadSkin9.ColumnFooterDefaultStyle = NamedStyle114
        SpreadSkin9.ColumnHeaderDefaultStyle = NamedStyle115
        SpreadSkin9.CornerDefaultStyle = NamedStyle116
        SpreadSkin9.DefaultStyle = NamedStyle117
        SpreadSkin9.FilterBarDefaultStyle = NamedStyle118
        SpreadSkin9.FilterBarHeaderDefaultStyle = NamedStyle112
        SpreadSkin9.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        EnhancedInterfaceRenderer11.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer11.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer11.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer11.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer11.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer11.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin9.InterfaceRenderer = EnhancedInterfaceRenderer11
        SpreadSkin9.Name = "CustomSkin2"
        SpreadSkin9.RowHeaderDefaultStyle = NamedStyle112
        SpreadSkin9.ScrollBarRenderer = EnhancedScrollBarRenderer13
        SpreadSkin9.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin9.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin9.ForeColor = System.Drawing.Color.Black
        StatusBarSkin9.Name = "Office2007"
        StatusBarSkin9.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin9.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin9.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin9.ZoomSliderTrackColor = System.Drawing.Color.Black
        SpreadSkin9.StatusBarSkin = StatusBarSkin9
        Me.sprEndList.Skin = SpreadSkin9
        Me.sprEndList.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle124, NamedStyle125, NamedStyle126, NamedStyle112, NamedStyle127, NamedStyle128})
    End Sub

End Class

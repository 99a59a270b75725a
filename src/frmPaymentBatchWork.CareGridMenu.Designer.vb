Partial Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim ScrollBar3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer
        Dim ScrollBar4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.SolidThickLight, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.Red), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchWork))
        Me.sprBatch0_Sheet1.Columns.Get(34).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch0_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.DefaultStyle.Locked = False
        Me.sprBatch0_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprBatch0_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch0_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprBatch0_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprBatch0_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch0_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch0_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch0_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprBatch0_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprBatch0_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch0_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch0_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBatch0_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch0_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch0_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprBatch0_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprBatch0_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch0_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch0_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch0_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch0_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch0_Sheet1.SheetCornerStyle.Locked = False
        Me.sprBatch0_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprBatch0_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch0_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "진료비수납"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sprBatch1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1021, 281)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.stabiSprCare
        '
        'sprBatch1
        '
        Me.sprBatch1.AccessibleDescription = "sprBatch1, Sheet1, Row 0, Column 0, "
        Me.sprBatch1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBatch1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBatch1.HorizontalScrollBar.Name = ""
        ScrollBar3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBatch1.HorizontalScrollBar.Renderer = ScrollBar3
        Me.sprBatch1.Location = New System.Drawing.Point(0, 0)
        Me.sprBatch1.Name = "sprBatch1"
        Me.sprBatch1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBatch1_Sheet1})
        Me.sprBatch1.Size = New System.Drawing.Size(1021, 281)
        Me.sprBatch1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprBatch1.TabIndex = 2
        Me.sprBatch1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprBatch1.VerticalScrollBar.Name = ""
        ScrollBar4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBatch1.VerticalScrollBar.Renderer = ScrollBar4
        '
        'sprBatch1_Sheet1
        '
        Me.sprBatch1_Sheet1.Reset()
        Me.sprBatch1_Sheet1.SheetName = "Sheet1"
        Me.sprBatch1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBatch1_Sheet1.ColumnCount = 29
        Me.sprBatch1_Sheet1.ColumnHeader.RowCount = 2
        Me.sprBatch1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprBatch1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprBatch1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprBatch1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch1_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprBatch1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprBatch1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch1_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 6
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "간병비"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 6
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "기저귀"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 13).ColumnSpan = 6
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "기타금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 19).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "시작일자"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 20).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "종료일자"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 21).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "수납종류"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 22).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "수납" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "예정일자"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 23).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "사업"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 24).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "외/입"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 25).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "유형"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 26).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "진찰"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 27).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "snbAuto"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 28).RowSpan = 2
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(0, 28).Value = "입원일자"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "미납금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "현금금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "카드금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "할인금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "선할인금"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "수납차액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "미납금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "현금금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "카드금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "할인금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "선할인금"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "수납차액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "미납금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "현금금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "카드금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "할인금액"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 17).Value = "선할인금"
        Me.sprBatch1_Sheet1.ColumnHeader.Cells.Get(1, 18).Value = "수납차액"
        Me.sprBatch1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprBatch1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprBatch1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.ColumnHeader.Rows.Get(0).Height = 15.0!
        Me.sprBatch1_Sheet1.ColumnHeader.Rows.Get(1).Height = 15.0!
        Me.sprBatch1_Sheet1.Columns.Get(0).CellType = CheckBoxCellType2
        Me.sprBatch1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(0).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprBatch1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(1).Label = "미납금액"
        Me.sprBatch1_Sheet1.Columns.Get(1).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(1).Tag = "미납(간병비)"
        Me.sprBatch1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(2).Label = "현금금액"
        Me.sprBatch1_Sheet1.Columns.Get(2).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(2).Tag = "현금(간병비)"
        Me.sprBatch1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(3).Label = "카드금액"
        Me.sprBatch1_Sheet1.Columns.Get(3).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(3).Tag = "카드(간병비)"
        Me.sprBatch1_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(4).Label = "할인금액"
        Me.sprBatch1_Sheet1.Columns.Get(4).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(4).Tag = "할인(간병비)"
        Me.sprBatch1_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(5).Label = "선할인금"
        Me.sprBatch1_Sheet1.Columns.Get(5).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(5).Tag = "선할인(간병비)"
        Me.sprBatch1_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(6).Border = ComplexBorder2
        Me.sprBatch1_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(6).Label = "수납차액"
        Me.sprBatch1_Sheet1.Columns.Get(6).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(6).Tag = "수납차액(간병비)"
        Me.sprBatch1_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(7).Label = "미납금액"
        Me.sprBatch1_Sheet1.Columns.Get(7).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(7).Tag = "미납(기저귀)"
        Me.sprBatch1_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(8).Label = "현금금액"
        Me.sprBatch1_Sheet1.Columns.Get(8).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(8).Tag = "현금(기저귀)"
        Me.sprBatch1_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(9).Label = "카드금액"
        Me.sprBatch1_Sheet1.Columns.Get(9).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(9).Tag = "카드(기저귀)"
        Me.sprBatch1_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(10).Label = "할인금액"
        Me.sprBatch1_Sheet1.Columns.Get(10).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(10).Tag = "할인(기저귀)"
        Me.sprBatch1_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(11).Label = "선할인금"
        Me.sprBatch1_Sheet1.Columns.Get(11).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(11).Tag = "선할인(기저귀)"
        Me.sprBatch1_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(12).Border = ComplexBorder2
        Me.sprBatch1_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(12).Label = "수납차액"
        Me.sprBatch1_Sheet1.Columns.Get(12).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(12).Tag = "수납차액(기저귀)"
        Me.sprBatch1_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(13).Label = "미납금액"
        Me.sprBatch1_Sheet1.Columns.Get(13).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(13).Tag = "미납(기타)"
        Me.sprBatch1_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(14).Label = "현금금액"
        Me.sprBatch1_Sheet1.Columns.Get(14).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(14).Tag = "현금(기타)"
        Me.sprBatch1_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(15).Label = "카드금액"
        Me.sprBatch1_Sheet1.Columns.Get(15).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(15).Tag = "카드(기타)"
        Me.sprBatch1_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(16).Label = "할인금액"
        Me.sprBatch1_Sheet1.Columns.Get(16).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(16).Tag = "할인(기타)"
        Me.sprBatch1_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(17).Label = "선할인금"
        Me.sprBatch1_Sheet1.Columns.Get(17).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(17).Tag = "선할인(기타)"
        Me.sprBatch1_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(18).Border = ComplexBorder2
        Me.sprBatch1_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprBatch1_Sheet1.Columns.Get(18).Label = "수납차액"
        Me.sprBatch1_Sheet1.Columns.Get(18).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(18).Tag = "수납차액(기타)"
        Me.sprBatch1_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(19).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(19).Tag = "시작일자"
        Me.sprBatch1_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(20).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(20).Tag = "종료일자"
        Me.sprBatch1_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(21).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(21).Tag = "수납종류"
        Me.sprBatch1_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(22).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(22).Tag = "수납예정일자"
        Me.sprBatch1_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(23).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(23).Tag = "사업"
        Me.sprBatch1_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(23).Width = 50.0!
        Me.sprBatch1_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(24).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(24).Tag = "외/입"
        Me.sprBatch1_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(24).Width = 50.0!
        Me.sprBatch1_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(25).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(25).Tag = "유형"
        Me.sprBatch1_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(25).Width = 50.0!
        Me.sprBatch1_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(26).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(26).Tag = "진찰"
        Me.sprBatch1_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(26).Width = 50.0!
        Me.sprBatch1_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(27).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(27).Tag = "snbAuto"
        Me.sprBatch1_Sheet1.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(27).Width = 55.0!
        Me.sprBatch1_Sheet1.Columns.Get(28).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(28).Locked = True
        Me.sprBatch1_Sheet1.Columns.Get(28).Tag = "입원일자"
        Me.sprBatch1_Sheet1.Columns.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBatch1_Sheet1.Columns.Get(28).Width = 70.0!
        Me.sprBatch1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.DefaultStyle.Locked = False
        Me.sprBatch1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprBatch1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprBatch1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprBatch1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch1_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprBatch1_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprBatch1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch1_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBatch1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprBatch1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprBatch1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch1_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprBatch1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBatch1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprBatch1_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprBatch1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBatch1_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprBatch1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'stabiSprCare
        '
        Me.stabiSprCare.AttachedControl = Me.SuperTabControlPanel2
        Me.stabiSprCare.GlobalItem = False
        Me.stabiSprCare.Name = "stabiSprCare"
        Me.stabiSprCare.Text = "케어금액수납"
        '
        'RightClickMenu
        '
        Me.RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.환자내역})
        Me.RightClickMenu.Name = "ContextMenuStrip1"
        Me.RightClickMenu.Size = New System.Drawing.Size(123, 26)
        '
        '환자내역
        '
        Me.환자내역.Name = "환자내역"
        Me.환자내역.Size = New System.Drawing.Size(122, 22)
        Me.환자내역.Text = "환자내역"
        '
        'btnAccounting
        '
        Me.btnAccounting.GlobalItem = False
        Me.btnAccounting.Name = "btnAccounting"
        Me.btnAccounting.Text = "영수증"
        '
        'btnAccountDetail
        '
        Me.btnAccountDetail.GlobalItem = False
        Me.btnAccountDetail.Name = "btnAccountDetail"
        Me.btnAccountDetail.Text = "진료비세부내역서"
        '
        'btnPayList
        '
        Me.btnPayList.GlobalItem = False
        Me.btnPayList.Name = "btnPayList"
        Me.btnPayList.Text = "진료비납입확인서"
        '
        'frmPaymentBatchWork
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1021, 830)
        Me.Controls.Add(Me.tabBatchSpr)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchWork"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "입원환자수납"
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.tabBatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBatch.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.SuperTabControlPanel3.PerformLayout()
        Me.pnlCash.ResumeLayout(False)
        Me.pnlCardGu.ResumeLayout(False)
        Me.pnlCardGu.PerformLayout()
        Me.CashTypePanel.ResumeLayout(False)
        Me.CashTypePanel.PerformLayout()
        Me.pnlBank.ResumeLayout(False)
        CType(Me.dtiBankDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.SuperTabControlPanel4.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.SettlementDateInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBatchSpr,System.ComponentModel.ISupportInitialize).EndInit
        Me.tabBatchSpr.ResumeLayout(false)
        Me.SuperTabControlPanel1.ResumeLayout(false)
        CType(Me.sprBatch0,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.sprBatch0_Sheet1,System.ComponentModel.ISupportInitialize).EndInit
        Me.SuperTabControlPanel2.ResumeLayout(false)
        CType(Me.sprBatch1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.sprBatch1_Sheet1,System.ComponentModel.ISupportInitialize).EndInit
        Me.RightClickMenu.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents sprBatch0 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBatch0_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBatch1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBatch1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents stabiSprCare As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabBatchSpr As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents tabBatch As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 환자내역 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAccounting As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAccountDetail As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPayList As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents pnlCash As System.Windows.Forms.Panel
    Friend WithEvents pnlBank As System.Windows.Forms.Panel
    Friend WithEvents pnlCardGu As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CashTypePanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents dtiYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiBankDate As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents SettlementDateInput As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

End Class

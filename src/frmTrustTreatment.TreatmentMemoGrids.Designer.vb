Partial Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrustTreatment))
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 12).Value = "면허번호"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 13).Value = "User"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 14).Value = "항"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 15).Value = "목"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 16).Value = "코드구분"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 17).Value = "가산구분"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 18).Value = "notJumsu"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 19).Value = "기본일투"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 20).Value = "타상병"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 21).Value = "Dc"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 22).Value = "Dup"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 23).Value = "tlAuto"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 24).Value = "Auto"
        Me.sprTreatment_진료내역.ColumnHeader.Cells.Get(0, 25).Value = "Seq"
        Me.sprTreatment_진료내역.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTreatment_진료내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprTreatment_진료내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprTreatment_진료내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprTreatment_진료내역.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.sprTreatment_진료내역.Columns.Get(0).BackColor = System.Drawing.Color.LightCyan
        Me.sprTreatment_진료내역.Columns.Get(0).CellType = TextCellType13
        Me.sprTreatment_진료내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTreatment_진료내역.Columns.Get(0).Label = "코드"
        Me.sprTreatment_진료내역.Columns.Get(0).Tag = "코드"
        Me.sprTreatment_진료내역.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(0).Width = 73.0!
        Me.sprTreatment_진료내역.Columns.Get(1).BackColor = System.Drawing.Color.LightCyan
        TextCellType14.MaxLength = 500
        Me.sprTreatment_진료내역.Columns.Get(1).CellType = TextCellType14
        Me.sprTreatment_진료내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTreatment_진료내역.Columns.Get(1).Label = "명칭"
        Me.sprTreatment_진료내역.Columns.Get(1).Tag = "명칭"
        Me.sprTreatment_진료내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(1).Width = 236.0!
        Me.sprTreatment_진료내역.Columns.Get(2).BackColor = System.Drawing.Color.LightCyan
        ComboBoxCellType13.AllowEditorVerticalAlign = True
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.Editable = True
        Me.sprTreatment_진료내역.Columns.Get(2).CellType = ComboBoxCellType13
        Me.sprTreatment_진료내역.Columns.Get(2).Label = "G"
        Me.sprTreatment_진료내역.Columns.Get(2).Tag = "G"
        Me.sprTreatment_진료내역.Columns.Get(2).Width = 26.0!
        Me.sprTreatment_진료내역.Columns.Get(3).BackColor = System.Drawing.Color.LightCyan
        NumberCellType30.DecimalPlaces = 4
        NumberCellType30.MaximumValue = 99999.0R
        NumberCellType30.MinimumValue = 0R
        Me.sprTreatment_진료내역.Columns.Get(3).CellType = NumberCellType30
        Me.sprTreatment_진료내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTreatment_진료내역.Columns.Get(3).Label = "일투"
        Me.sprTreatment_진료내역.Columns.Get(3).Tag = "일투"
        Me.sprTreatment_진료내역.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(3).Width = 54.0!
        Me.sprTreatment_진료내역.Columns.Get(4).BackColor = System.Drawing.Color.LightCyan
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 999.0R
        NumberCellType31.MinimumValue = 1.0R
        Me.sprTreatment_진료내역.Columns.Get(4).CellType = NumberCellType31
        Me.sprTreatment_진료내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTreatment_진료내역.Columns.Get(4).Label = "D"
        Me.sprTreatment_진료내역.Columns.Get(4).Tag = "D"
        Me.sprTreatment_진료내역.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(4).Width = 21.0!
        Me.sprTreatment_진료내역.Columns.Get(5).BackColor = System.Drawing.Color.LightCyan
        NumberCellType32.DecimalPlaces = 4
        NumberCellType32.MaximumValue = 99999.0R
        NumberCellType32.MinimumValue = 0R
        Me.sprTreatment_진료내역.Columns.Get(5).CellType = NumberCellType32
        Me.sprTreatment_진료내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTreatment_진료내역.Columns.Get(5).Label = "일회투약"
        Me.sprTreatment_진료내역.Columns.Get(5).Tag = "일회투약"
        Me.sprTreatment_진료내역.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(5).Width = 54.0!
        Me.sprTreatment_진료내역.Columns.Get(6).BackColor = System.Drawing.Color.LightCyan
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 999.0R
        NumberCellType33.MinimumValue = -999.0R
        Me.sprTreatment_진료내역.Columns.Get(6).CellType = NumberCellType33
        Me.sprTreatment_진료내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTreatment_진료내역.Columns.Get(6).Label = "총"
        Me.sprTreatment_진료내역.Columns.Get(6).Tag = "총"
        Me.sprTreatment_진료내역.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(6).Width = 22.0!
        Me.sprTreatment_진료내역.Columns.Get(7).BackColor = System.Drawing.Color.LightCyan
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 10000000.0R
        NumberCellType34.MinimumValue = 0R
        Me.sprTreatment_진료내역.Columns.Get(7).CellType = NumberCellType34
        Me.sprTreatment_진료내역.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTreatment_진료내역.Columns.Get(7).Label = "단가"
        Me.sprTreatment_진료내역.Columns.Get(7).Tag = "단가"
        Me.sprTreatment_진료내역.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(7).Width = 65.0!
        TextCellType15.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(8).CellType = TextCellType15
        Me.sprTreatment_진료내역.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTreatment_진료내역.Columns.Get(8).Label = "금액"
        Me.sprTreatment_진료내역.Columns.Get(8).Locked = True
        Me.sprTreatment_진료내역.Columns.Get(8).Tag = "금액"
        Me.sprTreatment_진료내역.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(8).Width = 70.0!
        Me.sprTreatment_진료내역.Columns.Get(9).BackColor = System.Drawing.Color.LightCyan
        TextCellType16.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(9).CellType = TextCellType16
        Me.sprTreatment_진료내역.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(9).Label = "위탁코드"
        Me.sprTreatment_진료내역.Columns.Get(9).Locked = True
        Me.sprTreatment_진료내역.Columns.Get(9).Tag = "위탁코드"
        Me.sprTreatment_진료내역.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(9).Width = 31.0!
        TextCellType17.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(10).CellType = TextCellType17
        Me.sprTreatment_진료내역.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(10).Label = "위탁기관"
        Me.sprTreatment_진료내역.Columns.Get(10).Locked = True
        Me.sprTreatment_진료내역.Columns.Get(10).Tag = "위탁기관"
        Me.sprTreatment_진료내역.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(10).Width = 32.0!
        Me.sprTreatment_진료내역.Columns.Get(11).BackColor = System.Drawing.Color.LightCyan
        TextCellType18.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(11).CellType = TextCellType18
        Me.sprTreatment_진료내역.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(11).Label = "면허종류"
        Me.sprTreatment_진료내역.Columns.Get(11).Tag = "면허종류"
        Me.sprTreatment_진료내역.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(11).Width = 32.0!
        Me.sprTreatment_진료내역.Columns.Get(12).BackColor = System.Drawing.Color.LightCyan
        TextCellType19.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(12).CellType = TextCellType19
        Me.sprTreatment_진료내역.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(12).Label = "면허번호"
        Me.sprTreatment_진료내역.Columns.Get(12).Tag = "면허번호"
        Me.sprTreatment_진료내역.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType20.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(13).CellType = TextCellType20
        Me.sprTreatment_진료내역.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTreatment_진료내역.Columns.Get(13).Label = "User"
        Me.sprTreatment_진료내역.Columns.Get(13).Tag = "User"
        Me.sprTreatment_진료내역.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType21.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(14).CellType = TextCellType21
        Me.sprTreatment_진료내역.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(14).Label = "항"
        Me.sprTreatment_진료내역.Columns.Get(14).Locked = True
        Me.sprTreatment_진료내역.Columns.Get(14).Tag = "항"
        Me.sprTreatment_진료내역.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(14).Width = 30.0!
        TextCellType22.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(15).CellType = TextCellType22
        Me.sprTreatment_진료내역.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(15).Label = "목"
        Me.sprTreatment_진료내역.Columns.Get(15).Locked = True
        Me.sprTreatment_진료내역.Columns.Get(15).Tag = "목"
        Me.sprTreatment_진료내역.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(15).Width = 30.0!
        TextCellType23.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(16).CellType = TextCellType23
        Me.sprTreatment_진료내역.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(16).Label = "코드구분"
        Me.sprTreatment_진료내역.Columns.Get(16).Locked = True
        Me.sprTreatment_진료내역.Columns.Get(16).Tag = "코드구분"
        Me.sprTreatment_진료내역.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(16).Width = 32.0!
        TextCellType24.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(17).CellType = TextCellType24
        Me.sprTreatment_진료내역.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(17).Label = "가산구분"
        Me.sprTreatment_진료내역.Columns.Get(17).Tag = "가산구분"
        Me.sprTreatment_진료내역.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(17).Width = 32.0!
        TextCellType25.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(18).CellType = TextCellType25
        Me.sprTreatment_진료내역.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(18).Label = "notJumsu"
        Me.sprTreatment_진료내역.Columns.Get(18).Tag = "notJumsu"
        Me.sprTreatment_진료내역.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(18).Width = 32.0!
        TextCellType26.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(19).CellType = TextCellType26
        Me.sprTreatment_진료내역.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprTreatment_진료내역.Columns.Get(19).Label = "기본일투"
        Me.sprTreatment_진료내역.Columns.Get(19).Tag = "기본일투"
        Me.sprTreatment_진료내역.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(19).Width = 68.0!
        TextCellType27.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(20).CellType = TextCellType27
        Me.sprTreatment_진료내역.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(20).Label = "타상병"
        Me.sprTreatment_진료내역.Columns.Get(20).Locked = True
        Me.sprTreatment_진료내역.Columns.Get(20).Tag = "타상병"
        Me.sprTreatment_진료내역.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(20).Width = 50.0!
        TextCellType28.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(21).CellType = TextCellType28
        Me.sprTreatment_진료내역.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(21).Label = "Dc"
        Me.sprTreatment_진료내역.Columns.Get(21).Tag = "Dc"
        Me.sprTreatment_진료내역.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(21).Width = 26.0!
        TextCellType29.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(22).CellType = TextCellType29
        Me.sprTreatment_진료내역.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(22).Label = "Dup"
        Me.sprTreatment_진료내역.Columns.Get(22).Tag = "Dup"
        Me.sprTreatment_진료내역.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(22).Width = 42.0!
        TextCellType30.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(23).CellType = TextCellType30
        Me.sprTreatment_진료내역.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(23).Label = "tlAuto"
        Me.sprTreatment_진료내역.Columns.Get(23).Tag = "tlAuto"
        Me.sprTreatment_진료내역.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(23).Width = 42.0!
        TextCellType31.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(24).CellType = TextCellType31
        Me.sprTreatment_진료내역.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(24).Label = "Auto"
        Me.sprTreatment_진료내역.Columns.Get(24).Tag = "Auto"
        Me.sprTreatment_진료내역.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(24).Width = 44.0!
        TextCellType32.ReadOnly = True
        Me.sprTreatment_진료내역.Columns.Get(25).CellType = TextCellType32
        Me.sprTreatment_진료내역.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(25).Label = "Seq"
        Me.sprTreatment_진료내역.Columns.Get(25).Tag = "Seq"
        Me.sprTreatment_진료내역.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTreatment_진료내역.Columns.Get(25).Width = 42.0!
        Me.sprTreatment_진료내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.DefaultStyle.Locked = False
        Me.sprTreatment_진료내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprTreatment_진료내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTreatment_진료내역.FilterBar.DefaultStyle.Locked = False
        Me.sprTreatment_진료내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprTreatment_진료내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprTreatment_진료내역.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTreatment_진료내역.FilterBarHeaderStyle.Locked = False
        Me.sprTreatment_진료내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprTreatment_진료내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprTreatment_진료내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprTreatment_진료내역.RowHeader.Columns.Default.Resizable = False
        Me.sprTreatment_진료내역.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTreatment_진료내역.RowHeader.DefaultStyle.Locked = False
        Me.sprTreatment_진료내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprTreatment_진료내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprTreatment_진료내역.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.Rows.Default.Height = 21.0!
        Me.sprTreatment_진료내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTreatment_진료내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTreatment_진료내역.SheetCornerStyle.Locked = False
        Me.sprTreatment_진료내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprTreatment_진료내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprTreatment_진료내역.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprTreatment_진료내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spltV3
        '
        Me.spltV3.Dock = System.Windows.Forms.DockStyle.Top
        Me.spltV3.Location = New System.Drawing.Point(512, 667)
        Me.spltV3.Name = "spltV3"
        Me.spltV3.Size = New System.Drawing.Size(835, 3)
        Me.spltV3.TabIndex = 13
        Me.spltV3.TabStop = False
        '
        'pnlRightBottom
        '
        Me.pnlRightBottom.Controls.Add(Me.sprMemo)
        Me.pnlRightBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRightBottom.Location = New System.Drawing.Point(512, 670)
        Me.pnlRightBottom.Name = "pnlRightBottom"
        Me.pnlRightBottom.Size = New System.Drawing.Size(835, 145)
        Me.pnlRightBottom.TabIndex = 14
        '
        'sprMemo
        '
        Me.sprMemo.AccessibleDescription = "sprMemo, 상병내역, Row 0, Column 0, "
        Me.sprMemo.AllowDragDrop = True
        Me.sprMemo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprMemo.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprMemo.EditModeReplace = True
        Me.sprMemo.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprMemo.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprMemo.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprMemo.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprMemo.Location = New System.Drawing.Point(0, 0)
        Me.sprMemo.Name = "sprMemo"
        Me.sprMemo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMemo_상병내역})
        Me.sprMemo.Size = New System.Drawing.Size(835, 145)
        Me.sprMemo.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprMemo.TabIndex = 4
        Me.sprMemo.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.ShowFirstLastAndActiveButtons
        Me.sprMemo.TabStripInsertTab = False
        Me.sprMemo.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprMemo.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprMemo.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprMemo.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprMemo.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        '
        'sprMemo_상병내역
        '
        Me.sprMemo_상병내역.Reset()
        Me.sprMemo_상병내역.SheetName = "상병내역"
        Me.sprMemo_상병내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprMemo_상병내역.ColumnCount = 9
        Me.sprMemo_상병내역.RowCount = 1
        Me.sprMemo_상병내역.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprMemo_상병내역.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprMemo_상병내역.ColumnFooter.DefaultStyle.Locked = False
        Me.sprMemo_상병내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprMemo_상병내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprMemo_상병내역.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprMemo_상병내역.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprMemo_상병내역.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprMemo_상병내역.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprMemo_상병내역.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 0).Value = "구분"
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 2).Value = "참고사항"
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 3).Value = "약수가코드"
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 4).Value = "약수가명칭"
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 5).Value = "순번"
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 6).Value = "User"
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 7).Value = "tlAuto"
        Me.sprMemo_상병내역.ColumnHeader.Cells.Get(0, 8).Value = "Auto"
        Me.sprMemo_상병내역.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprMemo_상병내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprMemo_상병내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprMemo_상병내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprMemo_상병내역.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.ColumnHeader.Rows.Get(0).Height = 21.0!
        Me.sprMemo_상병내역.Columns.Get(0).CellType = TextCellType33
        Me.sprMemo_상병내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(0).ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.sprMemo_상병내역.Columns.Get(0).Label = "구분"
        Me.sprMemo_상병내역.Columns.Get(0).Locked = True
        Me.sprMemo_상병내역.Columns.Get(0).Tag = "구분"
        Me.sprMemo_상병내역.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(0).Width = 71.0!
        Me.sprMemo_상병내역.Columns.Get(1).CellType = TextCellType34
        Me.sprMemo_상병내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprMemo_상병내역.Columns.Get(1).ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.sprMemo_상병내역.Columns.Get(1).Label = "코드"
        Me.sprMemo_상병내역.Columns.Get(1).Locked = True
        Me.sprMemo_상병내역.Columns.Get(1).Tag = "코드"
        Me.sprMemo_상병내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(1).Width = 55.0!
        Me.sprMemo_상병내역.Columns.Get(2).CellType = TextCellType35
        Me.sprMemo_상병내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprMemo_상병내역.Columns.Get(2).ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.sprMemo_상병내역.Columns.Get(2).Label = "참고사항"
        Me.sprMemo_상병내역.Columns.Get(2).Locked = True
        Me.sprMemo_상병내역.Columns.Get(2).Tag = "참고사항"
        Me.sprMemo_상병내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(2).Width = 403.0!
        Me.sprMemo_상병내역.Columns.Get(3).CellType = TextCellType36
        Me.sprMemo_상병내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(3).ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.sprMemo_상병내역.Columns.Get(3).Label = "약수가코드"
        Me.sprMemo_상병내역.Columns.Get(3).Locked = True
        Me.sprMemo_상병내역.Columns.Get(3).Tag = "약수가코드"
        Me.sprMemo_상병내역.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(3).Width = 84.0!
        Me.sprMemo_상병내역.Columns.Get(4).CellType = TextCellType37
        Me.sprMemo_상병내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprMemo_상병내역.Columns.Get(4).ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.sprMemo_상병내역.Columns.Get(4).Label = "약수가명칭"
        Me.sprMemo_상병내역.Columns.Get(4).Tag = "약수가명칭"
        Me.sprMemo_상병내역.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(4).Width = 193.0!
        Me.sprMemo_상병내역.Columns.Get(5).CellType = TextCellType38
        Me.sprMemo_상병내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(5).ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.sprMemo_상병내역.Columns.Get(5).Label = "순번"
        Me.sprMemo_상병내역.Columns.Get(5).Locked = True
        Me.sprMemo_상병내역.Columns.Get(5).Tag = "순번"
        Me.sprMemo_상병내역.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(5).Width = 36.0!
        Me.sprMemo_상병내역.Columns.Get(6).CellType = TextCellType39
        Me.sprMemo_상병내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprMemo_상병내역.Columns.Get(6).ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.sprMemo_상병내역.Columns.Get(6).Label = "User"
        Me.sprMemo_상병내역.Columns.Get(6).Tag = "User"
        Me.sprMemo_상병내역.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(6).Width = 78.0!
        Me.sprMemo_상병내역.Columns.Get(7).CellType = TextCellType40
        Me.sprMemo_상병내역.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(7).Label = "tlAuto"
        Me.sprMemo_상병내역.Columns.Get(7).Locked = True
        Me.sprMemo_상병내역.Columns.Get(7).Tag = "tlAuto"
        Me.sprMemo_상병내역.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(7).Width = 54.0!
        Me.sprMemo_상병내역.Columns.Get(8).CellType = TextCellType41
        Me.sprMemo_상병내역.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(8).Label = "Auto"
        Me.sprMemo_상병내역.Columns.Get(8).Locked = True
        Me.sprMemo_상병내역.Columns.Get(8).Tag = "Auto"
        Me.sprMemo_상병내역.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprMemo_상병내역.Columns.Get(8).Width = 54.0!
        Me.sprMemo_상병내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.DefaultStyle.Locked = False
        Me.sprMemo_상병내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprMemo_상병내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprMemo_상병내역.FilterBar.DefaultStyle.Locked = False
        Me.sprMemo_상병내역.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprMemo_상병내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprMemo_상병내역.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprMemo_상병내역.FilterBarHeaderStyle.Locked = False
        Me.sprMemo_상병내역.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprMemo_상병내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprMemo_상병내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.RowHeader.Columns.Default.Resizable = False
        Me.sprMemo_상병내역.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.RowHeader.Columns.Get(0).Width = 25.0!
        Me.sprMemo_상병내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprMemo_상병내역.RowHeader.DefaultStyle.Locked = False
        Me.sprMemo_상병내역.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprMemo_상병내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprMemo_상병내역.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprMemo_상병내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprMemo_상병내역.SheetCornerStyle.Locked = False
        Me.sprMemo_상병내역.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprMemo_상병내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprMemo_상병내역.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprMemo_상병내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmTrustTreatment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 815)
        Me.Controls.Add(Me.pnlRightBottom)
        Me.Controls.Add(Me.spltV3)
        Me.Controls.Add(Me.pnlRightCenter)
        Me.Controls.Add(Me.spltV2)
        Me.Controls.Add(Me.pnlRightTop)
        Me.Controls.Add(Me.spltH1)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.spltV1)
        Me.Controls.Add(Me.pnlTop2)
        Me.Controls.Add(Me.pnlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTrustTreatment"
        Me.Text = "위탁진료 관리"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop2.ResumeLayout(False)
        CType(Me.mnubTrust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlLeftBottom.ResumeLayout(False)
        CType(Me.tabSeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSeek.ResumeLayout(False)
        Me.tabcp과거력.ResumeLayout(False)
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHistory_진료내역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabcp약수가.ResumeLayout(False)
        Me.tabcp상병.ResumeLayout(False)
        Me.pnlLeftTop.ResumeLayout(False)
        CType(Me.tabList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabList.ResumeLayout(False)
        Me.tabcp입원리스트.ResumeLayout(False)
        CType(Me.sprIbwonList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIbwonList_진료내역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabcp완료리스트.ResumeLayout(False)
        CType(Me.sprEndList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprEndList_진료내역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRightTop.ResumeLayout(False)
        CType(Me.sprDisease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDisease_상병내역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRightCenter.ResumeLayout(False)
        CType(Me.sprTreatment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTreatment_진료내역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRightBottom.ResumeLayout(False)
        CType(Me.sprMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprMemo_상병내역, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

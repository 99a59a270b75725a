<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentBatchReset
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
    '수정하려면 Windows form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentBatchReset))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.btnExit = New DevComponents.DotNetBar.ButtonX
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtSex = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.txtLymd = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBscode = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtFymd = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtIbYmd = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.dtpSnYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.gbJinryo = New System.Windows.Forms.GroupBox
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.txtAddKumak = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtEngageKumak = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtDaiperKumak = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.txtEtcKumak = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCareKumak = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtChamgo = New DevComponents.DotNetBar.Controls.RichTextBoxEx
        Me.pnl1 = New DevComponents.DotNetBar.PanelEx
        Me.pnl2 = New DevComponents.DotNetBar.PanelEx
        Me.pnlBon = New DevComponents.DotNetBar.PanelEx
        Me.pnl4 = New DevComponents.DotNetBar.PanelEx
        Me.pnl3 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtpSnYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbJinryo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.pnlBon.SuspendLayout()
        Me.pnl4.SuspendLayout()
        Me.pnl3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.btnSave)
        Me.PanelEx2.Controls.Add(Me.btnExit)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(517, 37)
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.Style.MarginLeft = 10
        Me.PanelEx2.TabIndex = 0
        Me.PanelEx2.Text = "계산내역 수정"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnSave.Location = New System.Drawing.Point(361, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 29)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0C7)
        Me.btnSave.SymbolColor = System.Drawing.Color.Blue
        Me.btnSave.SymbolSize = 15.0!
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "수정"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnExit.Location = New System.Drawing.Point(439, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 29)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "종료"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSex)
        Me.GroupBox1.Controls.Add(Me.LabelX7)
        Me.GroupBox1.Controls.Add(Me.LabelX6)
        Me.GroupBox1.Controls.Add(Me.LabelX5)
        Me.GroupBox1.Controls.Add(Me.LabelX4)
        Me.GroupBox1.Controls.Add(Me.LabelX3)
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Controls.Add(Me.txtLymd)
        Me.GroupBox1.Controls.Add(Me.txtBscode)
        Me.GroupBox1.Controls.Add(Me.txtSuname)
        Me.GroupBox1.Controls.Add(Me.txtFymd)
        Me.GroupBox1.Controls.Add(Me.txtIbYmd)
        Me.GroupBox1.Controls.Add(Me.txtChart)
        Me.GroupBox1.Controls.Add(Me.LabelX1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(504, 104)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "환자정보"
        '
        'txtSex
        '
        Me.txtSex.Border.Class = "TextBoxBorder"
        Me.txtSex.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSex.Location = New System.Drawing.Point(437, 20)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.PreventEnterBeep = True
        Me.txtSex.ReadOnly = True
        Me.txtSex.Size = New System.Drawing.Size(58, 21)
        Me.txtSex.TabIndex = 0
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(376, 20)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(55, 21)
        Me.LabelX7.TabIndex = 0
        Me.LabelX7.Text = "성/나이"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(196, 74)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(68, 21)
        Me.LabelX6.TabIndex = 0
        Me.LabelX6.Text = "종료일자"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(196, 47)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(68, 21)
        Me.LabelX5.TabIndex = 0
        Me.LabelX5.Text = "병실"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(196, 20)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(68, 21)
        Me.LabelX4.TabIndex = 0
        Me.LabelX4.Text = "수진자명"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(16, 74)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(68, 21)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "시작일자"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(16, 47)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(68, 21)
        Me.LabelX2.TabIndex = 0
        Me.LabelX2.Text = "입원일자"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtLymd
        '
        Me.txtLymd.Border.Class = "TextBoxBorder"
        Me.txtLymd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLymd.Location = New System.Drawing.Point(270, 74)
        Me.txtLymd.Name = "txtLymd"
        Me.txtLymd.PreventEnterBeep = True
        Me.txtLymd.ReadOnly = True
        Me.txtLymd.Size = New System.Drawing.Size(100, 21)
        Me.txtLymd.TabIndex = 0
        '
        'txtBscode
        '
        Me.txtBscode.Border.Class = "TextBoxBorder"
        Me.txtBscode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBscode.Location = New System.Drawing.Point(270, 47)
        Me.txtBscode.Name = "txtBscode"
        Me.txtBscode.PreventEnterBeep = True
        Me.txtBscode.ReadOnly = True
        Me.txtBscode.Size = New System.Drawing.Size(100, 21)
        Me.txtBscode.TabIndex = 0
        '
        'txtSuname
        '
        Me.txtSuname.Border.Class = "TextBoxBorder"
        Me.txtSuname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSuname.Location = New System.Drawing.Point(270, 20)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.PreventEnterBeep = True
        Me.txtSuname.ReadOnly = True
        Me.txtSuname.Size = New System.Drawing.Size(100, 21)
        Me.txtSuname.TabIndex = 0
        '
        'txtFymd
        '
        Me.txtFymd.Border.Class = "TextBoxBorder"
        Me.txtFymd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFymd.Location = New System.Drawing.Point(90, 74)
        Me.txtFymd.Name = "txtFymd"
        Me.txtFymd.PreventEnterBeep = True
        Me.txtFymd.ReadOnly = True
        Me.txtFymd.Size = New System.Drawing.Size(100, 21)
        Me.txtFymd.TabIndex = 0
        '
        'txtIbYmd
        '
        Me.txtIbYmd.Border.Class = "TextBoxBorder"
        Me.txtIbYmd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIbYmd.Location = New System.Drawing.Point(90, 47)
        Me.txtIbYmd.Name = "txtIbYmd"
        Me.txtIbYmd.PreventEnterBeep = True
        Me.txtIbYmd.ReadOnly = True
        Me.txtIbYmd.Size = New System.Drawing.Size(100, 21)
        Me.txtIbYmd.TabIndex = 0
        '
        'txtChart
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.Location = New System.Drawing.Point(90, 20)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.ReadOnly = True
        Me.txtChart.Size = New System.Drawing.Size(100, 21)
        Me.txtChart.TabIndex = 0
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(16, 20)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(68, 21)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "차트번호"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(3, 5)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(84, 21)
        Me.LabelX8.TabIndex = 0
        Me.LabelX8.Text = "수납예정일자"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dtpSnYmd
        '
        Me.dtpSnYmd.AllowEmptyState = False
        '
        '
        '
        Me.dtpSnYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSnYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpSnYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSnYmd.ButtonDropDown.Visible = True
        Me.dtpSnYmd.InputHorizontalAlignment = CType(1, DevComponents.Editors.eHorizontalAlignment)
        Me.dtpSnYmd.IsPopupCalendarOpen = False
        Me.dtpSnYmd.Location = New System.Drawing.Point(93, 5)
        '
        '
        '
        '
        '
        '
        Me.dtpSnYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSnYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSnYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpSnYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSnYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSnYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSnYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSnYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpSnYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSnYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSnYmd.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpSnYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSnYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSnYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSnYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSnYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpSnYmd.Name = "dtpSnYmd"
        Me.dtpSnYmd.Size = New System.Drawing.Size(116, 21)
        Me.dtpSnYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpSnYmd.TabIndex = 1
        Me.dtpSnYmd.TabStop = False
        '
        'gbJinryo
        '
        Me.gbJinryo.Controls.Add(Me.LabelX12)
        Me.gbJinryo.Controls.Add(Me.txtAddKumak)
        Me.gbJinryo.Controls.Add(Me.txtEngageKumak)
        Me.gbJinryo.Controls.Add(Me.LabelX15)
        Me.gbJinryo.Location = New System.Drawing.Point(6, 32)
        Me.gbJinryo.Name = "gbJinryo"
        Me.gbJinryo.Size = New System.Drawing.Size(504, 52)
        Me.gbJinryo.TabIndex = 2
        Me.gbJinryo.TabStop = False
        Me.gbJinryo.Text = "진료비"
        '
        'LabelX12
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(196, 20)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(68, 21)
        Me.LabelX12.TabIndex = 0
        Me.LabelX12.Text = "추가금액"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtAddKumak
        '
        Me.txtAddKumak.Border.Class = "TextBoxBorder"
        Me.txtAddKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAddKumak.Location = New System.Drawing.Point(270, 20)
        Me.txtAddKumak.Name = "txtAddKumak"
        Me.txtAddKumak.PreventEnterBeep = True
        Me.txtAddKumak.Size = New System.Drawing.Size(100, 21)
        Me.txtAddKumak.TabIndex = 2
        Me.txtAddKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEngageKumak
        '
        Me.txtEngageKumak.Border.Class = "TextBoxBorder"
        Me.txtEngageKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEngageKumak.Location = New System.Drawing.Point(90, 20)
        Me.txtEngageKumak.Name = "txtEngageKumak"
        Me.txtEngageKumak.PreventEnterBeep = True
        Me.txtEngageKumak.Size = New System.Drawing.Size(100, 21)
        Me.txtEngageKumak.TabIndex = 1
        Me.txtEngageKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX15
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(16, 20)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(68, 21)
        Me.LabelX15.TabIndex = 0
        Me.LabelX15.Text = "약정금액"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDaiperKumak)
        Me.GroupBox3.Controls.Add(Me.LabelX11)
        Me.GroupBox3.Controls.Add(Me.LabelX9)
        Me.GroupBox3.Controls.Add(Me.txtEtcKumak)
        Me.GroupBox3.Controls.Add(Me.txtCareKumak)
        Me.GroupBox3.Controls.Add(Me.LabelX10)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(504, 77)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "케어금액"
        '
        'txtDaiperKumak
        '
        Me.txtDaiperKumak.Border.Class = "TextBoxBorder"
        Me.txtDaiperKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDaiperKumak.Location = New System.Drawing.Point(90, 47)
        Me.txtDaiperKumak.Name = "txtDaiperKumak"
        Me.txtDaiperKumak.PreventEnterBeep = True
        Me.txtDaiperKumak.Size = New System.Drawing.Size(100, 21)
        Me.txtDaiperKumak.TabIndex = 2
        Me.txtDaiperKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(16, 47)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(68, 21)
        Me.LabelX11.TabIndex = 0
        Me.LabelX11.Text = "기저귀"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(196, 47)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(68, 21)
        Me.LabelX9.TabIndex = 0
        Me.LabelX9.Text = "기타"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtEtcKumak
        '
        Me.txtEtcKumak.Border.Class = "TextBoxBorder"
        Me.txtEtcKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEtcKumak.Location = New System.Drawing.Point(270, 47)
        Me.txtEtcKumak.Name = "txtEtcKumak"
        Me.txtEtcKumak.PreventEnterBeep = True
        Me.txtEtcKumak.Size = New System.Drawing.Size(100, 21)
        Me.txtEtcKumak.TabIndex = 3
        Me.txtEtcKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCareKumak
        '
        Me.txtCareKumak.Border.Class = "TextBoxBorder"
        Me.txtCareKumak.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCareKumak.Location = New System.Drawing.Point(90, 20)
        Me.txtCareKumak.Name = "txtCareKumak"
        Me.txtCareKumak.PreventEnterBeep = True
        Me.txtCareKumak.Size = New System.Drawing.Size(100, 21)
        Me.txtCareKumak.TabIndex = 1
        Me.txtCareKumak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX10
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(16, 20)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(68, 21)
        Me.LabelX10.TabIndex = 0
        Me.LabelX10.Text = "간병비"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtChamgo)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(504, 124)
        Me.GroupBox4.TabIndex = 1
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
        Me.txtChamgo.Location = New System.Drawing.Point(3, 17)
        Me.txtChamgo.Name = "txtChamgo"
        Me.txtChamgo.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" & _
            "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.19041}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtChamgo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtChamgo.Size = New System.Drawing.Size(498, 104)
        Me.txtChamgo.TabIndex = 1
        '
        'pnl1
        '
        Me.pnl1.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl1.Controls.Add(Me.GroupBox1)
        Me.pnl1.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl1.Location = New System.Drawing.Point(0, 0)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(517, 112)
        Me.pnl1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl1.Style.GradientAngle = 90
        Me.pnl1.TabIndex = 1
        '
        'pnl2
        '
        Me.pnl2.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl2.Controls.Add(Me.LabelX8)
        Me.pnl2.Controls.Add(Me.dtpSnYmd)
        Me.pnl2.Controls.Add(Me.gbJinryo)
        Me.pnl2.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl2.Location = New System.Drawing.Point(0, 112)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(517, 89)
        Me.pnl2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl2.Style.GradientAngle = 90
        Me.pnl2.TabIndex = 2
        '
        'pnlBon
        '
        Me.pnlBon.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlBon.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlBon.Controls.Add(Me.pnl4)
        Me.pnlBon.Controls.Add(Me.pnl3)
        Me.pnlBon.Controls.Add(Me.pnl2)
        Me.pnlBon.Controls.Add(Me.pnl1)
        Me.pnlBon.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlBon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBon.Location = New System.Drawing.Point(0, 37)
        Me.pnlBon.Name = "pnlBon"
        Me.pnlBon.Size = New System.Drawing.Size(517, 422)
        Me.pnlBon.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlBon.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlBon.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlBon.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlBon.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlBon.Style.GradientAngle = 90
        Me.pnlBon.TabIndex = 1
        Me.pnlBon.Text = "PanelEx1"
        '
        'pnl4
        '
        Me.pnl4.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl4.Controls.Add(Me.GroupBox4)
        Me.pnl4.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl4.Location = New System.Drawing.Point(0, 289)
        Me.pnl4.Name = "pnl4"
        Me.pnl4.Size = New System.Drawing.Size(517, 133)
        Me.pnl4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl4.Style.GradientAngle = 90
        Me.pnl4.TabIndex = 4
        '
        'pnl3
        '
        Me.pnl3.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl3.Controls.Add(Me.GroupBox3)
        Me.pnl3.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl3.Location = New System.Drawing.Point(0, 201)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(517, 88)
        Me.pnl3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl3.Style.GradientAngle = 90
        Me.pnl3.TabIndex = 3
        '
        'frmPaymentBatchReset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(517, 459)
        Me.Controls.Add(Me.pnlBon)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPaymentBatchReset"
        Me.Text = "계산내역 수정"
        Me.PanelEx2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dtpSnYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbJinryo.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.pnl1.ResumeLayout(False)
        Me.pnl2.ResumeLayout(False)
        Me.pnlBon.ResumeLayout(False)
        Me.pnl4.ResumeLayout(False)
        Me.pnl3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSex As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtLymd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtBscode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSuname As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtFymd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtIbYmd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpSnYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents gbJinryo As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAddKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtEngageKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDaiperKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtEtcKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCareKumak As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChamgo As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents pnl1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnlBon As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl3 As DevComponents.DotNetBar.PanelEx
End Class

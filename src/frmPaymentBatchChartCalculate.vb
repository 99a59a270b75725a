' Shows one inpatient's payment batch records so a batch can be checked against the patient's
' admission details. The constructor keeps the parent form and empties both grids, and
' firstSetting must be called next. firstSetting fills the shared sinfoR from the given batch
' record, sets the date pickers and calls listLoad. listLoad queries the snbatch table twice for
' the picked month: sprList gets every record up to that month, and sprListM gets only that
' month's records. When admission info cannot be read, a message is shown and nothing is loaded.
Option Strict Off
Option Explicit On

Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread
Imports priveVik.modPaymentBatchWork

Partial Public Class frmPaymentBatchChartCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Stores the caller in frmPaymentBatchCalc and clears both grids, so the form shows no rows
    ''' until firstSetting loads them.
    ''' </summary>
    Public Sub New(myParentForm As Form)
        MyBase.New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        '--------------------------------------------------------------
        frmPaymentBatchCalc = myParentForm

        ' The combo box has two choices, and index 0 is selected by default.
        cmbIndex.Items.AddRange(New Object() {"1 분할기간", "2 제외일자"})
        cmbIndex.SelectedIndex = 0

        sprList.Sheets(0).RowCount = 0
        sprListM.Sheets(0).RowCount = 0
        CheckCare()
        modComSpread.SpreadSetCursor(Me)

    End Sub

    Private Sub frmPaymentBatchChartCalculate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


    ''' <summary>
    ''' Returns False after showing a message when baseInfoReadFromChart fails; the pickers and
    ''' grids are then left as they were. On success tDate sets the batch month, both grids are
    ''' reloaded and nCaculated is set to False.
    ''' </summary>
    Friend Function firstSetting(snbR As snbRecord, tDate As Date) As Boolean

        Dim vYm As String

        vYm = Microsoft.VisualBasic.Left(snbR.Fymd, 6)

        txtChart.Text = snbR.Chart
        txtSuname.Text = snbR.Suname
        txtSex.Text = snbR.Sex & "/" & snbR.Age
        txtIbYmd.Text = Format(Val(snbR.Ibymd), "0000-00-00")

        ' sinfoR must be filled here before the With block below, because that block overwrites
        ' its period fields with the batch record's own dates.
        If baseInfoReadFromChart(snbR.itAuto, snbR.Chart, snbR.Ibymd, snbR.Fymd, sinfoR) = False Then
            Msg("입원환자 정보가 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        ' Symd is assigned before Age because Age is computed from Symd and Jumin. Ym comes from
        ' the end date, so an Eymd of "20240315" gives "202403".
        With sinfoR
            .Teymd = teymdSeek(sinfoR.Chart, .Ibymd, sinfoR.Suname, sinfoR.bsCode, sinfoR.Jumin, .teTime)
            .Sex = sexSeek(.Jumin)
            .Symd = snbR.Fymd  ' 수납의 시작일
            .Eymd = snbR.Lymd  ' 수납 종료일
            .Snymd = snbR.Ymd  ' 수납 등록일
            .Age = Val(NaiGaesan(.Symd, .Jumin))
            .Ym = Microsoft.VisualBasic.Left(.Eymd, 6)
        End With

        ' ibwonYuhyungSeek runs on the fully prepared sinfoR, after all the period fields above
        ' are set.
        ibwonYuhyungSeek(sinfoR)

        ' Val turns "20240301" into a number, and the mask then gives "2024-03-01".
        txtSymd.Text = Format(Val(sinfoR.Symd), "0000-00-00")
        txtEymd.Text = Format(Val(sinfoR.Eymd), "0000-00-00")

        BatchMonthPicker.Value = tDate
        ' The pickers are given formatted strings, which Option Strict Off converts to dates.
        StartDatePicker.Value = Format(Val(sinfoR.Symd), "0000-00-00")
        EndDatePicker.Value = Format(Val(sinfoR.Eymd), "0000-00-00")

        ' This must run after BatchMonthPicker is set, because listLoad reads its month.
        Call listLoad()
        nCaculated = False

        Return True

    End Function

    ''' <summary>
    ''' The month in the picker becomes the yyyyMM key for both queries; March 2024 becomes
    ''' "202403".
    ''' </summary>
    Private Sub listLoad()
        Dim vYm As String
        vYm = Format(BatchMonthPicker.Value, "yyyyMM")
        Call chartList(sinfoR.Chart, vYm, sinfoR.itAuto)
        Call chartMonthList(sinfoR.Chart, vYm, sinfoR.itAuto)
    End Sub

    ''' <summary>
    ''' Fills sprList with one row per batch record of the chart and admission, in months up to and
    ''' including Ym. Rows are ordered by newest admission, then newest month, then earliest start
    ''' date. The counter i starts at 0 and follows the DataRow loop.
    ''' </summary>
    Private Sub chartList(Chart As String, Ym As String, itAuto As Double)
        Dim i As Integer
        Dim sqlstr As String
        Dim rs As DataTable

        Dim mySS As FarPoint.Win.Spread.SheetView
        sprList.Sheets(0).RowCount = 0

        sqlstr = " SELECT * FROM snbatch "
        ' Single quotes in the text values are doubled before they go into the SQL. itAuto is
        ' numeric and is added without quotes.
        sqlstr = sqlstr & " WHERE snb_chart = '" & Replace(Chart, "'", "''") & "' "
        sqlstr = sqlstr & " AND snb_itauto = " & itAuto & " "
        sqlstr = sqlstr & " AND snb_initial <> '1' " '계산 또는 계산시 생성되는 까꿍, 계산에 사용된 기초자료등은 차군 계산은 제외
        sqlstr = sqlstr & " AND snb_ym <= '" & Replace(Ym, "'", "''") & "' "
        sqlstr = sqlstr & " AND snb_dc <> '1' "
        sqlstr = sqlstr & " ORDER BY snb_ibymd DESC, snb_ym DESC, snb_fymd ASC "

        rs = My_SELECT(myCon, sqlstr, WSREC.DBDir)
        ' With no matching records the grid keeps the zero row count set above.
        If rs.Rows.Count = 0 Then
            rs = Nothing
            Exit Sub
        End If


        mySS = sprList.Sheets(0)
        With mySS
            ' The row count is set first, so every cell addressed by i already exists.
            .RowCount = rs.Rows.Count
            For Each r As DataRow In rs.Rows

                Dim snbR As snbRecord = snbReadFromRs(r)

                '수납일
                .Cells(i, .Columns("해당월").Index).Value = Format(Val(snbR.Ym), "0000-00")
                '입원일자
                .Cells(i, .Columns("입원일자").Index).Value = Format(Val(snbR.Ibymd), "0000-00-00")
                '시작일자
                .Cells(i, .Columns("시작일자").Index).Value = Format(Val(snbR.Fymd), "0000-00-00")
                '종료일자
                .Cells(i, .Columns("종료일자").Index).Value = Format(Val(snbR.Lymd), "0000-00-00")
                '수납구분
                .Cells(i, .Columns("수납종류").Index).Value = baseKindNameSeek(snbR.Kind)

                ' The kind column is always blue. The Check value below can then recolour the
                ' whole row, including this column.
                .Cells(i, .Columns("수납종류").Index).ForeColor = Color.Blue
                '미납금액
                .Cells(i, .Columns("미납금액(진료)").Index).Value = Format(snbR.restKumak, "#,###")
                '진료금액
                .Cells(i, .Columns("진료금액(진료)").Index).Value = Format(snbR.snKumak, "#,###")
                '미납금액(케어)
                .Cells(i, .Columns("미납금액(케어)").Index).Value = Format(snbR.careRest + snbR.daiperRest + snbR.etcRest, "#,###")
                '간병비
                .Cells(i, .Columns("간병비(케어)").Index).Value = Format(snbR.careKumak, "#,###")
                '기저귀
                .Cells(i, .Columns("기저귀(케어)").Index).Value = Format(snbR.daiperKumak, "#,###")
                '기타
                .Cells(i, .Columns("기타(케어)").Index).Value = Format(snbR.etcKumak, "#,###")
                '요양비용총액
                .Cells(i, .Columns("요양비용총액").Index).Value = Format(snbR.chongKumak, "#,##0")
                '청구액
                .Cells(i, .Columns("청구액").Index).Value = Format(snbR.chungKumak, "#,##0")
                '본인부담금
                .Cells(i, .Columns("본인부담금").Index).Value = Format(snbR.bonKumak, "#,##0")
                '비급여금액
                .Cells(i, .Columns("비급여금액").Index).Value = Format(snbR.bigupKumak, "#,##0")
                '장애인기금
                .Cells(i, .Columns("장애인기금").Index).Value = Format(snbR.jangKumak, "#,##0")
                '지원금액
                .Cells(i, .Columns("지원금액").Index).Value = Format(snbR.jiwonKumak, "#,##0")
                '산전지원금액
                .Cells(i, .Columns("산전지원금").Index).Value = Format(snbR.pregKumak, "#,##0")
                '산전지원비급여금액
                .Cells(i, .Columns("산전지원비급여").Index).Value = Format(snbR.pregBigup, "#,##0")
                '대불금
                .Cells(i, .Columns("대불금").Index).Value = Format(snbR.daebulKumak, "#,##0")
                '지원상한초과액
                .Cells(i, .Columns("상한초과금").Index).Value = Format(snbR.sangKumak, "#,##0")
                '보험전액총액
                .Cells(i, .Columns("보험100/100총액").Index).Value = Format(snbR.all100, "#,##0")
                '보훈요양비용총액
                .Cells(i, .Columns("보훈진료비총액").Index).Value = Format(snbR.Chong, "#,##0")
                '보훈청구액
                .Cells(i, .Columns("보훈청구액").Index).Value = Format(snbR.bChung, "#,##0")
                '보훈보험전액총액
                .Cells(i, .Columns("보훈100/100총액").Index).Value = Format(snbR.aChong, "#,##0")
                '보훈비급여총액
                .Cells(i, .Columns("보훈비급여총액").Index).Value = Format(snbR.bChong, "#,##0")
                '약제상한차액총액
                .Cells(i, .Columns("약제상한차액총액").Index).Value = Format(snbR.drugMargin, "#,##0")
                '수납에적용된 과세여부
                .Cells(i, .Columns("과세여부").Index).Value = Trim(snbR.Duty)
                '수납에 적용된 cnt
                .Cells(i, .Columns("snbAuto").Index).Value = snbR.Auto
                ' A Check of "2" makes the row red and "1" makes it blue. Any other value leaves
                ' the colours as they are.
                Select Case Trim(snbR.Check)
                    Case "2"
                        .Cells(i, 0, i, .ColumnCount - 1).ForeColor = Color.Red
                    Case "1"
                        .Cells(i, 0, i, .ColumnCount - 1).ForeColor = Color.Blue
                End Select

                i = i + 1

            Next

        End With

        mySS = Nothing
        rs = Nothing

    End Sub

    ''' <summary>
    ''' Uses the same filters as chartList except that the month must equal Ym. Rows are not written
    ''' here but added one by one through frmPaymentBatchCalculate.snbSpreadAdd.
    ''' </summary>
    Private Sub chartMonthList(Chart As String, Ym As String, itAuto As Double)
        Dim sqlstr As String
        Dim rs As DataTable

        sprListM.Sheets(0).RowCount = 0

        sqlstr = " SELECT * FROM snbatch "
        sqlstr = sqlstr & " WHERE snb_chart = '" & Replace(Chart, "'", "''") & "' "
        sqlstr = sqlstr & " AND snb_itauto = " & itAuto & " "
        sqlstr = sqlstr & " AND snb_initial <> '1' "
        sqlstr = sqlstr & " AND snb_ym = '" & Replace(Ym, "'", "''") & "' "
        sqlstr = sqlstr & " AND snb_dc <> '1' "
        sqlstr = sqlstr & " ORDER BY snb_ibymd DESC, snb_ym DESC, snb_fymd ASC "

        rs = My_SELECT(myCon, sqlstr, WSREC.DBDir)
        If rs.Rows.Count = 0 Then
            rs = Nothing
            Exit Sub
        End If


        Dim mySS As FarPoint.Win.Spread.SheetView

        mySS = sprListM.Sheets(0)

        For Each r As DataRow In rs.Rows
            Dim snbR As snbRecord = snbReadFromRs(r)

            ' Teymd is looked up per record before the row is added, using only the chart,
            ' admission date and time; the name, code and resident-number arguments are passed
            ' empty.
            snbR.Teymd = teymdSeek(snbR.Chart, snbR.Ibymd, "", "", "", snbR.teTime)
            Call frmPaymentBatchCalculate.snbSpreadAdd(sprListM.Sheets(0), snbR, False)
        Next

        mySS = Nothing
        rs = Nothing

        With sprListM.Sheets(0)
            ' GetLastNonEmptyRow returns a zero-based index, so one is added to turn it into a row
            ' count. This trims rows left empty after the last data row. With no data the index is
            ' -1 and the count becomes 0.
            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        End With

    End Sub

End Class

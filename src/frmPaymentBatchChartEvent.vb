' Shows a patient chart's batch calculation records and deposit/prepayment records in the two
' sheets of sprList, and handles clicks and context-menu cancellations on them. chartList fills
' sheet 0 from snbatch and chartMoneyList fills sheet 1 from snbatchmoney joined to it. Each row
' keeps its parsed record in the Tag of column 0, and sprList_CellClick and both cancel handlers
' read it back from there. A left click loads the related receipt details, and a right click
' chooses which cancel menu items are visible. Cancelling sets the dc flag to '1' with the user
' and a timestamp instead of deleting the main row, then listLoad refreshes the screen.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.CsLog
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmPaymentBatchChart
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' 계산내역을 조회한다.
    ''' </summary>
    ''' <param name="Chart"></param>
    Private Sub chartList(Chart As String)
        ' Row cursor for the sheet. It starts at 0 and is advanced once per DataRow, so sheet rows
        ' follow the query's ORDER BY.
        Dim i As Integer
        Dim dt As DataTable = Nothing
        Dim strSql As String

        ' Clearing the sheet first means an empty result leaves it blank instead of still showing
        ' the previous chart's rows.
        sprList.Sheets(0).RowCount = 0

        strSql = " SELECT * FROM snbatch "
        strSql = strSql + " WHERE snb_chart = '" & EscapeSqlText(Chart) & "' "
        ' gaesanCancel marks cancelled calculations with snb_dc = '1', so they drop out of the
        ' list.
        strSql = strSql + " AND snb_dc <> '1' "
        ' With Setup251 set to "Y", only rows that have snb_check '0' and snb_carecheck '2'
        ' together are hidden. Either condition on its own still shows the row.
        If WSREC.Setup251 = "Y" Then
            strSql = strSql + " AND NOT ( snb_check = '0' AND snb_carecheck = '2' ) "
        End If
        ' The newest admission comes first, then the newest month within it, then the earliest
        ' date within that month.
        strSql = strSql + " ORDER BY snb_ibymd DESC, snb_ym DESC, snb_ymd ASC, snb_initial DESC "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        With sprList.Sheets(0)

            .RowCount = dt.Rows.Count
            For Each dr As DataRow In dt.Rows
                Dim snbR As snbRecord = snbReadFromRs(dr)

                ' The record is kept on the cell so the click and cancel handlers can get its Auto
                ' key without querying again.
                .Cells(i, 0).Tag = snbR
                ' Val turns the stored digit string into a number and the mask inserts the dash,
                ' so 123456 shows as "1234-56". A blank value gives Val 0 and shows "0000-00".
                .Cells(i, .Columns("해당월").Index).Value = Strings.Format(Val(snbR.Ym), "0000-00")
                .Cells(i, .Columns("입원일자").Index).Value = Strings.Format(Val(snbR.Ibymd), "0000-00-00")
                .Cells(i, .Columns("시작일자").Index).Value = Strings.Format(Val(snbR.Fymd), "0000-00-00")
                .Cells(i, .Columns("종료일자").Index).Value = Strings.Format(Val(snbR.Lymd), "0000-00-00")
                .Cells(i, .Columns("수납종류").Index).Value = baseKindNameSeek(snbR.Kind)
                .Cells(i, .Columns("수납종류").Index).ForeColor = Color.Blue

                ' With the "#,###" mask a zero amount shows as an empty cell, while the "#,##0"
                ' columns further down show a visible 0.
                .Cells(i, .Columns("미납금액(진료)").Index).Value = Strings.Format(snbR.restKumak, "#,###")
                .Cells(i, .Columns("진료금액").Index).Value = Strings.Format(snbR.snKumak, "#,###")
                ' The care unpaid column is the sum of the care, diaper and other remaining
                ' amounts.
                .Cells(i, .Columns("미납금액(케어)").Index).Value = Strings.Format(snbR.careRest + snbR.daiperRest + snbR.etcRest, "#,###")
                .Cells(i, .Columns("간병비").Index).Value = Strings.Format(snbR.careKumak, "#,###")
                .Cells(i, .Columns("기저귀").Index).Value = Strings.Format(snbR.daiperKumak, "#,###")
                .Cells(i, .Columns("기타").Index).Value = Strings.Format(snbR.etcKumak, "#,###")

                .Cells(i, .Columns("요양비용총액").Index).Value = Strings.Format(snbR.chongKumak, "#,##0")
                .Cells(i, .Columns("청구액").Index).Value = Strings.Format(snbR.chungKumak, "#,##0")
                .Cells(i, .Columns("본인부담금").Index).Value = Strings.Format(snbR.bonKumak, "#,##0")
                .Cells(i, .Columns("비급여금액").Index).Value = Strings.Format(snbR.bigupKumak, "#,##0")
                .Cells(i, .Columns("장애인기금").Index).Value = Strings.Format(snbR.jangKumak, "#,##0")
                .Cells(i, .Columns("지원금액").Index).Value = Strings.Format(snbR.jiwonKumak, "#,##0")
                .Cells(i, .Columns("산전지원금").Index).Value = Strings.Format(snbR.pregKumak, "#,##0")
                .Cells(i, .Columns("산전지원비급여").Index).Value = Strings.Format(snbR.pregBigup, "#,##0")
                .Cells(i, .Columns("대불금").Index).Value = Strings.Format(snbR.daebulKumak, "#,##0")
                .Cells(i, .Columns("상한초과금").Index).Value = Strings.Format(snbR.sangKumak, "#,##0")
                .Cells(i, .Columns("보험100/100총액").Index).Value = Strings.Format(snbR.all100, "#,##0")
                .Cells(i, .Columns("보훈진료비총액").Index).Value = Strings.Format(snbR.Chong, "#,##0")
                .Cells(i, .Columns("보훈청구액").Index).Value = Strings.Format(snbR.bChung, "#,##0")
                .Cells(i, .Columns("보훈100/100총액").Index).Value = Strings.Format(snbR.aChong, "#,##0")
                .Cells(i, .Columns("보훈비급여총액").Index).Value = Strings.Format(snbR.bChong, "#,##0")
                .Cells(i, .Columns("약제상한차액총액").Index).Value = Strings.Format(snbR.drugMargin, "#,##0")
                .Cells(i, .Columns("과세여부").Index).Value = Strings.Trim(snbR.Duty)

                ' Check "2" colours the first four columns red and "1" colours them blue. Any
                ' other value keeps the default colour.
                Select Case Strings.Trim(snbR.Check)
                    Case "2"
                        .Cells(i, 0, i, 3).ForeColor = Color.Red

                    Case "1"
                        .Cells(i, 0, i, 3).ForeColor = Color.Blue

                End Select

                ' Records flagged Initial = "1" get a light purple background on the same four
                ' columns.
                If Strings.Trim(snbR.Initial) = "1" Then
                    .Cells(i, 0, i, 3).BackColor = Color.FromArgb(232, 217, 253)
                End If

                i = i + 1

            Next
        End With

        dt = Nothing

    End Sub


    ''' <summary>
    ''' 보증금/선납금 내역을 조회한다.
    ''' </summary>
    ''' <param name="Chart"></param>
    Private Sub chartMoneyList(Chart As String)
        Dim i As Integer
        Dim dt As DataTable = Nothing
        Dim strSql As String

        ' Maps the snbm_kind code to its label: "0" gives 보증 and "1" gives 선납. Any other code
        ' gives an empty string.
        Dim snbmKind1 As Func(Of String, String) = Function(snbmKind As String)
                                                       Select Case Strings.Trim(snbmKind)
                                                           Case "0"
                                                               Return "보증"

                                                           Case "1"
                                                               Return "선납"

                                                           Case Else
                                                               Return ""
                                                       End Select
                                                   End Function

        sprList.Sheets(1).RowCount = 0

        ' The join to it through snbm_itauto = it_auto is only used to fetch the admission date
        ' it_ibymd.
        strSql = " SELECT snbatchmoney.*, it_ibymd FROM snbatchmoney, it "
        strSql = strSql + " WHERE snbm_itauto = it_auto "
        strSql = strSql + " AND snbm_chart = '" & EscapeSqlText(Chart) & "' "
        ' Only section '0' rows are listed. Section '1' rows are what snbmSunapSeek treats as
        ' deductions made against one of these rows.
        strSql = strSql + " AND snbm_section = '0' "
        ' Kind '3' rows and cancelled rows (snbm_dc = '1') are excluded.
        strSql = strSql + " AND snbm_kind <> '3' "
        strSql = strSql + " AND snbm_dc <> '1' "
        strSql = strSql + " ORDER BY snbm_ymd DESC, it_ibymd DESC "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        With sprList.Sheets(1)
            .RowCount = dt.Rows.Count
            For Each dr As DataRow In dt.Rows
                Dim snbmR As snbmRecord = snbmReadFromRs(dr)

                ' Appending "" turns a DBNull admission date into an empty string before trimming,
                ' and Val of that empty string then shows as "0000-00-00".
                Dim ibymd As String = Strings.Trim(dr("it_ibymd") & "")

                .Cells(i, 0).Tag = snbmR
                .Cells(i, .Columns("수납일자").Index).Value = Strings.Format(Val(snbmR.Ymd), "0000-00-00")
                .Cells(i, .Columns("입원일자").Index).Value = Strings.Format(Val(ibymd), "0000-00-00")
                .Cells(i, .Columns("구분").Index).Value = snbmKind1(snbmR.Kind)
                ' Prepayments (kind "1") get a blue label, and deposits keep the default colour.
                If Strings.Trim(snbmR.Kind) = "1" Then
                    .Cells(i, .Columns("구분").Index).ForeColor = Color.Blue
                End If

                ' Zero amounts show as empty cells here too, because of the "#,###" mask.
                .Cells(i, .Columns("발생금액").Index).Value = Strings.Format(snbmR.depositKumak, "#,###")
                .Cells(i, .Columns("남은금액").Index).Value = Strings.Format(snbmR.depositRest, "#,###")

                Select Case Strings.Trim(snbmR.Check)
                    Case "2"
                        .Cells(i, 0, i, 3).ForeColor = Color.Red

                    Case "1"
                        .Cells(i, 0, i, 3).ForeColor = Color.Blue

                End Select

                i = i + 1

            Next
        End With

        dt = Nothing

    End Sub

    ''' <summary>
    ''' 계산내역/수납내역/보증금/선납금
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub sprList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellClick
        Dim sheet As SheetView

        Dim Chart As String = Strings.Trim(txtChart.Text)

        ' Nothing happens until a chart number has been entered.
        If Strings.Trim(Chart) = "" Then Exit Sub

        sheet = sprList.ActiveSheet
        If sheet.RowCount = 0 Then Exit Sub

        If e.Button = MouseButtons.Right Then ' 마우스 우측버튼 클릭이벤트
            ' The cancel handlers act on sheet.ActiveRowIndex, so this call comes before the menu
            ' is shown.
            SetActiveCell_RClick(sender, e)

            ' 탭에 따라 컨텍스트 메뉴 설정을 다르게 해준다.
            Select Case sprList.ActiveSheetIndex
                Case 0
                    계산내역삭제.Visible = True
                    보증선납금삭제.Visible = False
                    수납내역삭제.Visible = False
                    mnuEnd.Visible = False
                    mnuEndCancel.Visible = False
                    영수증.Visible = False
                    진료비세부내역서.Visible = False

                Case 1
                    계산내역삭제.Visible = False
                    보증선납금삭제.Visible = True
                    수납내역삭제.Visible = False
                    mnuEnd.Visible = False
                    mnuEndCancel.Visible = False
                    영수증.Visible = False
                    진료비세부내역서.Visible = False

            End Select

            ' The menu opens at the screen cursor position, not at a point relative to the grid.
            Dim pos As Point
            pos = Cursor.Position
            ctms.Show(pos)

        Else
            ' The first detail tab is selected before new details are loaded into it.
            tabYongsu.SelectedTabIndex = 0

            Select Case sprList.ActiveSheetIndex
                Case 0 ' 계산내역
                    ' The Tag was set by chartList. An Auto of 0 means there is no usable record,
                    ' so no details are loaded.
                    Dim snbR As snbRecord = sheet.Cells(e.Row, 0).Tag
                    If snbR.Auto = 0 Then Exit Sub

                    ' First the receipts tied to this calculation are listed, then the st and sl
                    ' detail loaders get the same record.
                    chartSunapList(Chart, snbR.Auto)

                    chartStLoad(snbR)
                    chartSlLoad(snbR)

                Case 1 ' 임시수납발생내역
                    ' On sheet 1 the Tag holds the deposit/prepayment record set by
                    ' chartMoneyList, and its Auto selects the receipts listed.
                    Dim snbmR As snbmRecord = sheet.Cells(e.Row, 0).Tag
                    If snbmR.Auto = 0 Then Exit Sub

                    chartSunapMoneyList(Chart, snbmR.Auto)

            End Select

            sheet = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cancels the calculation on sheet 0's active row. It is refused while any non-cancelled
    ''' snbatchlist receipt still references it.
    ''' </summary>
    Private Sub 계산내역삭제_Click(sender As Object, e As EventArgs) Handles 계산내역삭제.Click
        Dim sheet As SheetView = sprList.Sheets(0)
        Dim snbR As snbRecord

        If TypeOf sheet.Cells(sheet.ActiveRowIndex, 0).Tag Is snbRecord Then
            snbR = CType(sheet.Cells(sheet.ActiveRowIndex, 0).Tag, snbRecord)
        End If

        ' If the Tag held no snbRecord, Auto is 0 and the handler stops here.
        If snbR.Auto = 0 Then Exit Sub


        ' 수납내역이 존재하는지 확인한다.
        If snblExistSeek(snbR.Auto) = True Then
            Msg(" 계산내역을 취소할 수 없습니다.!!" & vbCrLf & " 수납된 금액이 존재합니다.!!")
            Exit Sub
        End If

        ' After cancelling, the detail grid is emptied and listLoad rebuilds the lists, so the
        ' cancelled row disappears.
        gaesanCancel(snbR.Auto)
        sprYongsu.ActiveSheet.RowCount = 0
        listLoad()

        sheet = Nothing

    End Sub

    ''' <summary>
    ''' 수납테이블에 snbAuto로 수납내역이 존재하는지 확인한다.
    ''' </summary>
    ''' <param name="snbAuto"></param>
    ''' <returns></returns>
    Private Function snblExistSeek(snbAuto As Double) As Boolean
        ' Returns True as soon as at least one non-cancelled snbatchlist row points at the
        ' calculation; SELECT 1 only tests whether rows exist.
        Dim strSql As String
        Dim dt As DataTable

        strSql = " SELECT 1 FROM snbatchlist "
        strSql = strSql + " WHERE snbl_snbauto = " & snbAuto & " "
        strSql = strSql + " AND snbl_dc <> '1' "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return False
        End If

        dt = Nothing
        Return True
    End Function

    ''' <summary>
    ''' 계산내역 취소처리
    ''' </summary>
    ''' <param name="snbAuto"></param>
    Private Sub gaesanCancel(snbAuto As Double)
        ' Soft-cancels the snbatch row and logs it, then permanently deletes its stbatch and
        ' slbatch child rows. These steps run one after another, with no transaction visible here.
        Dim strSql As String

        strSql = " UPDATE snbatch SET "
        strSql = strSql + " snb_dc = '1', "
        strSql = strSql + " snb_dcuser = '" & EscapeSqlText(pUsrR.ID) & "', "
        ' MySQL DATE_FORMAT with this pattern stores a 14-digit yyyyMMddHHmmss string.
        strSql = strSql + " snb_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        strSql = strSql + " WHERE snb_auto = " & snbAuto
        My_EXECUTE(myCon, strSql, WSREC.DBDir)
        ' The log entry gets a WHERE fragment that starts with AND and identifies the cancelled
        ' row.
        CsLog.Save(WSREC.DBDir, "snbatch", SaveLogKind.Cancel, pUsrR.ID,
                   $"AND snb_auto = {snbAuto}")

        ' Unlike snbatch, the child rows are removed outright, so the cancellation cannot be
        ' undone just by resetting a flag.
        strSql = " DELETE FROM stbatch "
        strSql = strSql + " WHERE stb_snbauto = " & snbAuto & " "
        My_EXECUTE(myCon, strSql, WSREC.DBDir)

        strSql = " DELETE FROM slbatch "
        strSql = strSql + " WHERE slb_snbauto = " & snbAuto & " "
        My_EXECUTE(myCon, strSql, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' Cancels the deposit/prepayment on sheet 1's active row through sunapCancelFromMoney, then
    ''' clears the detail grid and reloads the lists.
    ''' </summary>
    Private Sub 보증선납금삭제_Click(sender As Object, e As EventArgs) Handles 보증선납금삭제.Click
        Dim sheet As SheetView = sprList.Sheets(1)
        Dim snbmR As snbmRecord

        If TypeOf sheet.Cells(sheet.ActiveRowIndex, 0).Tag Is snbmRecord Then
            snbmR = CType(sheet.Cells(sheet.ActiveRowIndex, 0).Tag, snbmRecord)
        End If

        If snbmR.Auto = 0 Then Exit Sub

        sunapCancelFromMoney(snbmR.Auto)
        sprYongsu.ActiveSheet.RowCount = 0
        listLoad()

        sheet = Nothing
    End Sub

    ''' <summary>
    ''' The record is re-read from the database first, and each guard below can stop the process
    ''' with a message. If a matching receipt is found, it is cancelled in the year tables before
    ''' the snbatchmoney row is flagged.
    ''' </summary>
    Private Sub sunapCancelFromMoney(snbmAuto As Double)
        ' 보증금/선납금액 Record정보
        Dim snbmR As snbmRecord = Nothing
        Dim yNumber As Double

        ' 연도별 전환
        Dim tbSnTable As String
        Dim tbStTable As String
        Dim tbSlTable As String
        ' 용수번호 조회시 사용되는 변수
        Dim Fymd As String = ""
        Dim Lymd As String = ""

        If snbmReadFromAuto(snbmR, snbmAuto) = False Then
            Msg(" 보증금/선납금액 내역이 존재하지 않습니다.!!")
            Exit Sub
        End If

        ' Only prepayments (kind "1") are checked for deductions, and one that already has
        ' deductions cannot be cancelled.
        If Strings.Trim(snbmR.Kind) = "1" Then
            ' 차감내역이 존재하는지 확인한다.
            If snbmSunapSeek(snbmR.Auto) = True Then
                Msg(" 해당 선납금액은 차감 내역이 존재합니다.!!")
                Exit Sub
            End If

        End If

        ' Year tables are named from the first four characters of Ymd, so a Ymd starting with 1234
        ' uses sn1234, st1234 and sl1234.
        tbSnTable = "sn" & Strings.Left(snbmR.Ymd, 4)
        ' The sn table must already exist, whereas the st and sl tables are passed to TableCreate
        ' without that check.
        If TableExist(myCon, "sunap", WSREC.DBDir, tbSnTable) = False Then
            Msg(" 해당년도의 수납 테이블이 존재하지 않습니다.!!")
            Exit Sub
        End If

        tbStTable = "st" & Strings.Left(snbmR.Ymd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, tbStTable)

        tbSlTable = "sl" & Strings.Left(snbmR.Ymd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, tbSlTable)

        ' 해당 수납내역이 존재하는지 확인한다.
        If yongsuSeekFromAuto(snbmR.Chart, snbmR.snblAuto, snbmR.Ymd, snbmR.Saup, snbmR.Weibgu, snbmR.Yuhyung,
                           snbmR.Jinchal, snbmR.Sunapgu, yNumber, tbSnTable, Fymd, Lymd) = True Then

            ' The cash-receipt approval check is skipped when Setup230 is "Y". If an approval is
            ' found, the cancellation stops.
            If Strings.UCase(WSREC.Setup230) <> "Y" Then
                ' 현금영수증 승인내역 조사
                If cashAuthCheck(snbmR, yNumber) = True Then
                    Msg(" 현금영수증 승인내역이 존재합니다.!!" & vbCrLf &
                        " 현금영수증 승인내역을 취소후 삭제 할 수 있습니다.!!")
                    Exit Sub
                End If
            End If

            ' The card approval check runs only when the third character of Setup99 is "Y".
            If Strings.UCase(Strings.Mid(WSREC.Setup99, 3, 1)) = "Y" Then
                ' 카드승인내역 조사
                If cardAuthCheck(snbmR, yNumber) = True Then
                    MsgBox(" 카드승인내역이 존재합니다.!!" & vbCrLf &
                            " 카드승인내역을 취소후 삭제 할 수 있습니다.!!", vbInformation, "예 시 회 사 (주)")
                    Exit Sub
                End If
            End If
            ' 용수내역을 취소처리한다.
            yongsuDelete(snbmR.Saup, snbmR.Weibgu, snbmR.Chart, snbmR.Yuhyung, snbmR.Jinchal, snbmR.Ymd, snbmR.snblAuto,
                      yNumber, tbSnTable, tbStTable, tbSlTable, Fymd, Lymd)
        End If


        ' 보증금/선납금 취소처리
        Dim strSql As String

        ' This update runs whether or not a receipt was found in the sn table. It is only reached
        ' after every check above has passed.
        strSql = " UPDATE snbatchmoney SET "
        strSql = strSql + " snbm_dc = '1', "
        strSql = strSql + " snbm_dcuser = '" & EscapeSqlText(pUsrR.ID) & "', "
        strSql = strSql + " snbm_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        strSql = strSql + " WHERE snbm_auto = " & snbmR.Auto
        My_EXECUTE(myCon, strSql, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' Resets the ByRef record to New snbmRecord(True) before querying, so on False the caller gets
    ''' that fresh record and not stale data.
    ''' </summary>
    Private Function snbmReadFromAuto(ByRef snbmR As snbmRecord, snbmAuto As Double) As Boolean
        Dim strSql As String
        Dim dt As DataTable

        snbmR = New snbmRecord(True)

        strSql = " SELECT * FROM snbatchmoney "
        strSql = strSql + " WHERE snbm_auto = " & snbmAuto & " "
        strSql = strSql + " AND snbm_dc <> '1' "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return False
        End If
        snbmR = snbmReadFromRs(dt.Rows(0))

        dt = Nothing
        Return True
    End Function

    ''' <summary>
    ''' 선납금 차감내역이 존재하는지 확인한다.
    ''' </summary>
    ''' <param name="snbmAuto"></param>
    ''' <returns></returns>
    Private Function snbmSunapSeek(snbmAuto As Double) As Boolean
        Dim strSql As String
        Dim dt As DataTable

        strSql = " SELECT * FROM snbatchmoney "
        strSql = strSql + " WHERE snbm_snbmauto = " & snbmAuto & " "
        strSql = strSql + " AND snbm_section = '1' "
        strSql = strSql + " AND snbm_dc <> '1' "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return False
        End If

        dt = Nothing
        Return True

    End Function

    ''' <summary>
    ''' With snAuto non-zero the receipt is matched by its key. Otherwise it is looked up by chart
    ''' and Ymd with weibgu '1' and sunapgu '4'. The ByRef parameters, including snAuto, receive the
    ''' found values.
    ''' </summary>
    Private Function yongsuSeekFromAuto(Chart As String, ByRef snAuto As Double, Ymd As String, ByRef Saup As String, ByRef Weibgu As String,
                                        ByRef Yuhyung As String, ByRef Jinchal As String, ByRef Sunapgu As String,
                                        ByRef yNumber As Double, snTbl As String, ByRef Fymd As String, ByRef Lymd As String) As Boolean

        Dim strSql As String
        Dim dt As DataTable

        strSql = " SELECT sn_auto, sn_saup, sn_weibgu, sn_yuhyung, sn_jinchal, sn_sunapgu, sn_sunapgu, sn_number, sn_fymd, sn_lymd FROM " + snTbl + " "
        strSql = strSql + " WHERE sn_chart = '" & EscapeSqlText(Chart) & "' "

        If snAuto <> 0 Then
            strSql = strSql + " AND sn_auto = " & snAuto & " "
        Else
            strSql = strSql + " AND sn_weibgu = '1' "
            strSql = strSql + " AND sn_ymd = '" & EscapeSqlText(Ymd) & "' "
            strSql = strSql + " AND sn_sunapgu = '4' "
        End If
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return False
        End If

        ' If several rows match, only the first one returned fills the outputs.
        With dt.Rows(0)
            snAuto = .Item("sn_auto")
            Saup = Strings.Trim(.Item("sn_saup") & "")
            Weibgu = Strings.Trim(.Item("sn_weibgu") & "")
            Yuhyung = Strings.Trim(.Item("sn_yuhyung") & "")
            Jinchal = Strings.Trim(.Item("sn_jinchal") & "")
            Sunapgu = Strings.Trim(.Item("sn_sunapgu") & "")
            yNumber = .Item("sn_number")
            Fymd = Strings.Trim(.Item("sn_fymd") & "")
            Lymd = Strings.Trim(.Item("sn_lymd") & "")
        End With

        dt = Nothing
        Return True

    End Function

    ''' <summary>
    ''' SQL 문자열 리터럴에 넣을 값을 이스케이프한다.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    Private Shared Function EscapeSqlText(value As String) As String
        ' Nothing is returned unchanged. Other values pass through MySqlHelper.EscapeString so
        ' they can sit inside single quotes.
        If value Is Nothing Then Return Nothing
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

End Class

' Builds a yearly list of unpaid patient batches in the spread sprList, with one row per chart and
' admission date and twelve month column groups for the year chosen in dtpYmd. The constructor
' fills the headers and empties the sheet, and Load hides treatment columns when CareCall is set.
' listLoad locks the controls and calls snBatchList, which queries snbatch, starts a new row at
' each chart-plus-admission break, and writes monthly cells into that row. When a full search
' ends, SaveConsultDBData turns each row back into a SnbStatModel and replaces that year's stored
' statistics. SearchCancel is shared: FormClosed sets it and the loop checks it after each
' DoEvents.
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmPaymentBatchList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Becomes True only after Load has applied the CareCall column hiding.
    ''' </summary>
    Dim FormLoadChk As Boolean = False
    ''' <summary>
    ''' listLoad resets this flag and FormClosed raises it. snBatchList polls it once per record,
    ''' right after DoEvents, so closing mid-search stops the loop at the next record.
    ''' </summary>
    Dim SearchCancel As Boolean = False
    ''' <summary>
    ''' Read only in Load, so it must be set between New and showing the form to have any effect.
    ''' </summary>
    Public CareCall As Boolean = False

    Private Sub frmPaymentBatchList_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Raised before Dispose so a search loop that is still pumping messages sees the cancel on
        ' its next pass.
        SearchCancel = True
        Me.Dispose()
    End Sub

    Private Sub frmPaymentBatchList_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' In care mode the treatment columns are hidden. For each month the second call hides the
        ' whole column range from 수납일자(진료)i to 미납금액(진료)i, not just those two columns.
        If (CareCall = True) Then
            With sprList.Sheets(0)
                .Columns(.Columns("진료비(약정)").Index).Visible = False
                .Columns(.Columns("진료비(전년도미납)").Index).Visible = False
                .Columns(.Columns("합계(전년도미납)").Index).Visible = False

                For i As Integer = 1 To 12
                    .Columns(.Columns("진료비(대상)" & i).Index).Visible = False
                    .Columns(.Columns("수납일자(진료)" & i).Index, .Columns("미납금액(진료)" & i).Index).Visible = False
                Next

                .Columns(.Columns("진료비(현재미납)").Index).Visible = False
            End With
        End If
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first because dtpYmd and sprList are created there. The date is
    ''' set before spreadHeaderSetting because the headers take their year from it.
    ''' </summary>
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        dtpYmd.Value = Date.Now

        Call spreadHeaderSetting()

        sprList.Sheets(0).RowCount = 0

        Call modComSpread.SpreadSetCursor(Me)

        Call CheckCare()
    End Sub

    Private Sub spreadHeaderSetting()
        ' For a date in 2024 and lp = 3, the header of column 시작일자(대상)3 becomes "2024년03월". Only
        ' header row 0 of each month's start column is rewritten.
        Dim YYYY As String = Format(dtpYmd.Value, "yyyy")
        For lp As Integer = 1 To 12
            Dim sCol As Integer = sprList.Sheets(0).Columns("시작일자(대상)" & lp).Index

            With sprList.Sheets(0)
                .ColumnHeader.Cells(0, sCol).Value = YYYY & "년" & Format(lp, "00월")
            End With
        Next
    End Sub

    Private Sub listLoad()
        ' The buttons and panel stay disabled while DoEvents pumps messages, so no second search
        ' or export can start during the loop.
        SearchCancel = False
        btnSearch.Enabled = False
        btnExcel.Enabled = False
        pnl.Enabled = False

        bar.Value = 0
        bar.Text = ""
        bar.Visible = True

        '헤드 세팅
        Call spreadHeaderSetting()

        '자료갖고오기
        Call snBatchList()

        ' Reached even when snBatchList exits early on no data or on cancel, so the controls are
        ' always re-enabled.
        bar.Visible = False
        btnSearch.Enabled = True
        btnExcel.Enabled = True
        pnl.Enabled = True
    End Sub

    Private Sub snBatchList()
        ' Holds the row index of the current chart/admission group. Monthly cells of later records
        ' in the same group are written to this row.
        Dim cnt As Integer = -1

        Dim strYY As String = Format(dtpYmd.Value, "yyyy")
        Dim strCurrentYmd As String = Format(dtpYmd.Value, "yyyyMMdd")

        ' When checked, current unpaid amounts come from restKumakSeekFromSNBL as of the selected
        ' date instead of from restKumakSeek.
        Dim chkNotNextYearFlag As Boolean = chkNotNextYear.Checked 'SNB_LOG서치 플래그

        ' These amounts are declared outside the loop and never reset per group. A group shows
        ' whatever the seek calls last left in them.
        Dim prevOverAmt As Double = 0.0
        Dim restPrevYAmt As Double = 0.0

        Dim daiperKumak As Double = 0
        Dim etcKumak As Double = 0

        With sprList.Sheets(0)
            .RowCount = 0
        End With

        '현재 서치용 SQL문 생성
        Dim strSql As String
        ' In discharged-unpaid mode it joins it with snbatch on it_auto = snb_itauto, keeps
        ' it_gubun '2', and keeps only batches with a remaining balance.
        If chkTewonMinap.Checked = True Then
            strSql = " SELECT * FROM it, snbatch "
            strSql = strSql & " WHERE it_auto = snb_itauto "
            strSql = strSql & " AND it_gubun = '2' "
            ' With Setup251 = "Y" only the treatment balance qualifies a batch. Otherwise an open
            ' care balance (snb_carecheck/snb_carerest) also qualifies.
            If UCase(WSREC.Setup251) = "Y" Then            '케어콜
                strSql = strSql & " AND ( snb_check <> '2' AND snb_restkumak > 0 ) "
            Else
                strSql = strSql & " AND ( ( snb_check <> '2' AND snb_restkumak > 0 ) OR ( snb_carecheck <> '2' AND snb_carerest > 0 ) ) "
            End If
            strSql = strSql & " AND snb_dc <> '1' "
        Else
            ' For strYY 2024, a 202311 batch qualifies only with an open balance, any 202402 batch
            ' qualifies, and a 202501 batch never does.
            strSql = " SELECT * FROM snbatch "
            If UCase(WSREC.Setup251) = "Y" Then            '케어콜
                strSql = strSql & " WHERE (( LEFT(snb_ym, 4) < '" & strYY & "' AND " _
                                & " ( snb_check <> '2' AND snb_restkumak > 0 )" _
                                & ") "
            Else
                strSql = strSql & " WHERE (( LEFT(snb_ym, 4) < '" & strYY & "' AND" _
                                & " ( ( snb_check <> '2' AND snb_restkumak > 0 ) OR ( snb_carecheck <> '2' AND snb_carerest > 0 ) )" _
                                & ") "
            End If

            ' Closes the outer parenthesis so the OR stays grouped and the following snb_dc filter
            ' applies to both year cases.
            strSql = strSql & " OR LEFT(snb_ym, 4) = '" & strYY & "' ) "
            strSql = strSql & " AND snb_dc <> '1' "
        End If
        ' Sorting by chart and then admission date keeps each group's records together. The group
        ' break in the loop depends on this, because a record out of order would open a second
        ' row.
        strSql = strSql & " ORDER BY snb_chart ASC, snb_ibymd ASC, snb_ymd ASC "

        Dim dt As DataTable = My_SELECT(myCon, strSql, WSREC.DBDir)
        ' An empty result leaves the sheet empty and skips SaveConsultDBData, so the stored
        ' statistics for the year are left untouched.
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        '마지막 서치일 때 상태 바 전체 숫자를 확정
        Dim pp As Integer = dt.Rows.Count
        Dim pCnt As Integer

        ' updatePBmethod is invoked through this delegate once per new row and once per monthly
        ' record.
        Dim u As New Callback(AddressOf updatePBmethod)
        Dim sChartIbymd As String = ""

        For Each Row As DataRow In dt.Rows
            ' Lets the close event and progress repaint run. The cancel check right after picks up
            ' a close.
            Application.DoEvents()

            '검색 취소됨?
            If SearchCancel = True Then
                Call Msg("검색이 중지되었습니다.", MessageBoxButtons.OK, 1, "")
                ' Leaving here skips SaveConsultDBData, so a partial list is never stored.
                Exit Sub
            End If

            Dim snbR As snbRecord = snbReadFromRs(Row)

            'CHART + IBYMD 기준
            Dim sNext As String = snbR.Chart & snbR.Ibymd

            'CHART + IBYMD 기준 브레이크 아닌 경우 1회
            If Trim(sChartIbymd) <> Trim(sNext) Then
                '퇴원일, 현재미납, 미수 시작일 등 서치

                Dim sC As String = snbR.Chart
                Dim sI As String = snbR.Ibymd
                Dim sP As String = ""
                Dim sM As String = ""
                Dim sW As String = ""
                Dim sWC As String = ""
                ' The returned date becomes Teymd, which later decides which restKumakSeek variant
                ' computes the current unpaid amount.
                snbR.Teymd = teymdSeek(sC, sI, sP, sM, sW, sWC)

                '의료보호, 성명, 입소일, 퇴원일 등
                baseInfoReadFromChart(snbR, strYY)

                ' The new row's index equals the row count before the increment. The record is
                ' kept in column 0's Tag so SaveConsultDBData can rebuild the model.
                cnt = sprList.Sheets(0).RowCount
                With sprList.Sheets(0)
                    .RowCount += 1
                    .Cells(cnt, 0).Tag = snbR
                    Call spreadInsertFromBase(snbR, cnt)

                    Call u()
                    '전년도 합계
                    If Strings.Left(snbR.Ibymd, 4) < strYY Then
                        restPrevYAmt = restKumakSeek(snbR.Chart, prevOverAmt, strYY, 0, False, 0, 0, "")

                        .Cells(cnt, .Columns("진료비(전년도미납)").Index).Value = Format(restPrevYAmt, "#,###")
                        .Cells(cnt, .Columns("케어금액(전년도미납)").Index).Value = Format(prevOverAmt, "#,###")
                        .Cells(cnt, .Columns("합계(전년도미납)").Index).Value = Format(restPrevYAmt + prevOverAmt, "#,###")
                    End If
                    Dim sLastDt As String = lastDateSeek(snbR.Chart, snbR.Ibymd)
                    Dim sRestDt As String = restDateSeek(snbR.Chart, snbR.Ibymd)

                    'SNB_LOG 서치
                    If chkNotNextYearFlag = True Then
                        restKumakSeekFromSNBL(snbR.Chart, snbR.Ibymd, strCurrentYmd, _
                                                restPrevYAmt, prevOverAmt, daiperKumak, etcKumak)
                    Else
                        '미수시작일이 있는 경우
                        If Trim(snbR.Teymd) <> "" Then
                            Dim sFromYmd As String = snbR.Teymd
                            ' The later of the two yyyyMMdd strings wins. With Teymd 20240301 and
                            ' sLastDt 20240415, the seek starts from 20240415.
                            If Trim(sFromYmd) < Trim(sLastDt) Then sFromYmd = sLastDt
                            restPrevYAmt = restKumakSeek(snbR.Chart, prevOverAmt, sFromYmd, 3, True, daiperKumak, etcKumak, snbR.Ibymd)
                        Else
                            ' Without a start date the bound is the following year, so strYY 2024
                            ' passes "2025" with mode 2.
                            restPrevYAmt = restKumakSeek(snbR.Chart, prevOverAmt, Format(Val(strYY) + 1, "0000"), 2, False, daiperKumak, etcKumak, "")
                        End If
                    End If

                    ' Val("20240415") formatted as "0000-00-00" gives "2024-04-15". An empty date
                    ' gives "0000-00-00".
                    .Cells(cnt, .Columns("최종전산일(현재미납)").Index).Value = Format(Val(sLastDt), "0000-00-00")
                    .Cells(cnt, .Columns("미수시작일(현재미납)").Index).Value = Format(Val(sRestDt), "0000-00-00")

                    .Cells(cnt, .Columns("진료비(현재미납)").Index).Value = Format(restPrevYAmt, "#,###")
                    .Cells(cnt, .Columns("간병비(현재미납케어)").Index).Value = Format(prevOverAmt, "#,###")
                    .Cells(cnt, .Columns("기저귀(현재미납케어)").Index).Value = Format(daiperKumak, "#,###")
                    .Cells(cnt, .Columns("기타(현재미납케어)").Index).Value = Format(etcKumak, "#,###")
                    .Cells(cnt, .Columns("계(현재미납케어)").Index).Value = Format(prevOverAmt + daiperKumak + etcKumak, "#,###")
                    ' The grand total adds treatment, caregiver, diaper and other amounts. The
                    ' care subtotal above omits treatment.
                    .Cells(cnt, .Columns("합계(현재미납)").Index).Value = Format(restPrevYAmt + prevOverAmt + daiperKumak + etcKumak, "#,###")

                    '줄 높이 조절
                    .Rows(cnt).Height = .GetPreferredRowHeight(cnt)

                    '경계선
                    BorderSet(sprList.Sheets(0), cnt, 0, cnt, .ColumnCount - 1, _
                              New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine, Color.DeepSkyBlue), _
                              False, False, False, True)
                End With

                ' Stores the key so the group's following records skip lookups and row creation.
                sChartIbymd = Trim(sNext)
            End If

            '같은 년도인 경우에만 월별 자료 표시
            If Strings.Left(snbR.Ym, 4) = strYY Then
                '해당년도 해당월
                Dim nMonth As Integer = Val(Mid(snbR.Ym, 5, 2))   '01월, 01월케어, 02월, 02월케어 등에 다음 자료 넣을 곳을 알려준다

                ' From Ym "202403", Mid gives "03", which selects the columns suffixed 3.
                ' Non-numeric text gives Val 0 and is skipped by this check.
                If Not (nMonth < 1 Or nMonth > 12) Then
                    '스프레드에 표시
                    Call u()

                    '해당 월 행에 찾아냈다면 무시함(이런 경우가 있을 수 있음)
                    With sprList.Sheets(0)
                        ' A second record for the same month overwrites the first one's cells.
                        .Cells(cnt, .Columns("시작일자(대상)" & nMonth).Index).Value = Format(Val(snbR.Fymd), "0000-00-00")
                        ' An empty Lymd leaves the end date blank rather than showing
                        ' "0000-00-00".
                        .Cells(cnt, .Columns("종료일자(대상)" & nMonth).Index).Value = _
                            If(snbR.Lymd = "", "", Format(Val(snbR.Lymd), "0000-00-00"))
                        .Cells(cnt, .Columns("진료비(대상)" & nMonth).Index).Value = Format(snbR.snKumak, "#,###")
                        .Cells(cnt, .Columns("간병비(대상)" & nMonth).Index).Value = Format(snbR.careKumak, "#,###")
                        .Cells(cnt, .Columns("기저귀(대상)" & nMonth).Index).Value = Format(snbR.daiperKumak, "#,###")
                        .Cells(cnt, .Columns("기타(대상)" & nMonth).Index).Value = Format(snbR.etcKumak, "#,###")
                        .Cells(cnt, .Columns("참고사항(대상)" & nMonth).Index).Value = Trim(snbR.Chamgo)

                        '줄 높이 조절
                        .Rows(cnt).Height = .GetPreferredRowHeight(cnt)

                        ' Unpaid cells are written here only when snBatchListSeek returns False.
                        ' In SNB_LOG mode the group's restPrevYAmt is shown instead of the
                        ' record's restKumak.
                        If snBatchListSeek(snbR, cnt, nMonth, chkNotNextYearFlag) = False Then
                            .Cells(cnt, .Columns("미납금액(진료)" & nMonth).Index).Value = _
                                    If(chkNotNextYearFlag = True, Format(restPrevYAmt, "#,###"), Format(snbR.restKumak, "#,###"))
                            .Cells(cnt, .Columns("미납금액(케어)" & nMonth).Index).Value = Format(snbR.careRest + snbR.daiperRest + snbR.etcRest, "#,###")
                        End If
                    End With
                End If
            End If

            '진행률 표시
            pCnt += 1
            ' With 37 of 150 records done, Int(24.67) shows 24%.
            bar.Value = Int(pCnt / pp * 100)
            bar.Text = bar.Value & "%"
        Next
        dt = Nothing
        ' Runs only after every record is processed without cancellation.
        SaveConsultDBData(CInt(strYY))
    End Sub

    Private Sub SaveConsultDBData(ByVal year As Integer)
        ' Saving is skipped when consultDB is off or in either special search mode, so only the
        ' normal yearly search is stored.
        If (BaseListR.consultDB.사용 = False) Then Return
        If (chkTewonMinap.Checked = True OrElse chkNotNextYear.Checked = True) Then Return
        Call TableCreate(myCon, "", "consultdb", "snb_stat")

        '퇴원미납금 리스트를 조외선의 객체로 변환
        With sprList.Sheets(0)
            Dim doctors As New DoctorData.Find(DoctorFindType.All)

            ' SetData fills the doctor list before the GetDoctorModel lookups below.
            doctors.SetData()
            Dim list As New List(Of SnbStatModel)

            For i As Integer = 0 To .RowCount - 1
                Dim rowData As snbRecord
                Dim tag = .Cells(i, 0).Tag

                ' A row without a Tag gets an empty record, and its blank Chart makes the next
                ' check skip it.
                If tag Is Nothing Then
                    rowData = New snbRecord
                Else
                    rowData = CType(tag, snbRecord)
                End If

                If (String.IsNullOrWhiteSpace(rowData.Chart) = True) Then Continue For

                Dim statModel As New SnbStatModel
                statModel.Chart = rowData.Chart
                statModel.Sex = rowData.Sex
                statModel.Yuhyung = rowData.Yuhyung
                statModel.Yuhyungname = CodeMyungSeek("유형", rowData.Yuhyung, False, "", False)
                statModel.Jongbl = rowData.Jongbl
                statModel.Jongblname = jongblNameSeek(rowData.Jongbl)
                statModel.Jinchal = rowData.Jinchal
                statModel.Doctor = doctors.GetDoctorModel(rowData.Jinchal, rowData.Ymd).name
                ' A Nothing doctor name becomes an empty string.
                statModel.Doctor = Trim(If(statModel.Doctor, ""))
                ' The first three characters of bsCode go to Dong and the next four to Sil, so
                ' "1010305" gives "101" and "0305".
                statModel.Dong = Strings.Left(rowData.bsCode, 3)
                statModel.Sil = Mid(rowData.bsCode, 4, 4)
                statModel.Ibymd = rowData.Ibymd
                statModel.Teymd = rowData.Teymd
                statModel.Guardianname1 = rowData.guardianName
                statModel.Guardiantel1 = rowData.guardianTel
                statModel.Guardianname2 = rowData.guardianName2
                statModel.Guardiantel2 = rowData.guardianTel2
                statModel.Snkind = baseKindNameSeek(rowData.Kind)
                statModel.Yjcost = rowData.baseEngageKumak
                statModel.Chamgo = rowData.baseChamgo
                statModel.Year = year

                ' Dates are read back from the displayed cells with the hyphens removed, so
                ' "2024-04-15" becomes "20240415".
                statModel.Nowmiymd = Trim(CellX(sprList.Sheets(0), i, "최종전산일(현재미납)").Value).Replace("-", "")
                statModel.Nowmisymd = Trim(CellX(sprList.Sheets(0), i, "미수시작일(현재미납)").Value).Replace("-", "")

                Dim nowMiCost As String = CellX(sprList.Sheets(0), i, "진료비(현재미납)").Value
                ' Cells hold "#,###" text. "1,250,000" parses to 1250000, while a zero shown as an
                ' empty string fails to parse and leaves 0.
                Decimal.TryParse(nowMiCost, statModel.Nowmicost)

                Dim prevMicost As String = CellX(sprList.Sheets(0), i, "진료비(전년도미납)").Value
                Decimal.TryParse(prevMicost, statModel.Prevyearmicost)

                ' Fills the month properties by name (Symd1…Symd12, Cost1…, and so on) through
                ' reflection rather than twelve sets of assignments.
                For j As Integer = 1 To 12
                    Dim sunap As String = Trim(CellX(sprList.Sheets(0), i, $"수납일자(진료){j}").Value)

                    Dim sunapKumak As Decimal
                    Decimal.TryParse(CellX(sprList.Sheets(0), i, $"수납금액(진료){j}").Value, sunapKumak)

                    Dim dcKumak As Decimal
                    Decimal.TryParse(CellX(sprList.Sheets(0), i, $"할인금액(진료){j}").Value, dcKumak)

                    Dim miKumak As Decimal
                    Decimal.TryParse(CellX(sprList.Sheets(0), i, $"미납금액(진료){j}").Value, miKumak)

                    Dim cost As Decimal
                    Decimal.TryParse(CellX(sprList.Sheets(0), i, $"진료비(대상){j}").Value, cost)
                    SetPropertyValueByName(statModel, $"Symd{j}", Trim(CellX(sprList.Sheets(0), i, $"시작일자(대상){j}").Value).Replace("-", ""))
                    SetPropertyValueByName(statModel, $"Eymd{j}", Trim(CellX(sprList.Sheets(0), i, $"종료일자(대상){j}").Value).Replace("-", ""))
                    SetPropertyValueByName(statModel, $"Cost{j}", cost)
                    SetPropertyValueByName(statModel, $"Chamgo{j}", Trim(CellX(sprList.Sheets(0), i, $"참고사항(대상){j}").Value))
                    SetPropertyValueByName(statModel, $"Snymd{j}", sunap)
                    SetPropertyValueByName(statModel, $"Snkumak{j}", sunapKumak)
                    SetPropertyValueByName(statModel, $"Dckumak{j}", dcKumak)
                    SetPropertyValueByName(statModel, $"Mikumak{j}", miKumak)
                Next

                list.Add(statModel)
            Next

            '해당 년도 데이터를 먼저 삭제 후 입력
            SaveConsultData(year, list)
        End With
    End Sub

    ''' <summary>
    ''' The year's rows are deleted before the new list is inserted, so a repeated search replaces
    ''' rather than duplicates them.
    ''' </summary>
    Private Sub SaveConsultData(year As Integer, ssList As List(Of SnbStatModel))
        '해당년도 데이터를 먼저 삭제
        SnbStatRepository.DeleteByYear(year)

        '새로 입력
        SnbStatRepository.SaveAll(ssList)
    End Sub

    ''' <summary>
    ''' 객체에 속성이 있으면 값을 설정한다(가끔 엉뚱한 에러가 발생해서 목록 처리를 위한 속성 설정은 여기서만)
    ''' </summary>
    ''' <typeparam name="T">객체</typeparam>
    ''' <param name="propertyName">속성명</param>
    ''' <param name="value">속성값</param>
    Private Sub SetPropertyValueByName(Of T As Class)(ByVal [class] As T, ByVal propertyName As String, ByVal value As Object)
        ' GetProperty looks up a public instance property by exact name. A missing or read-only
        ' property is silently ignored, so that field stays unset.
        Dim [property] = [class].GetType().GetProperty(propertyName)

        '속성이 없거나 설정이 불가능하면 그냥 리턴함
        If ([property] Is Nothing OrElse Not [property].CanWrite) Then
            Return
        End If

        [property].SetValue([class], value)
    End Sub

End Class

' Settles caregiving, diaper and other incidental charges for the selected patient on a
' batch-payment form. snBatchReadFromItCare loads one admission's open scheduled charges into the
' sprBatch1 grid and keeps each row's snbRecord in the first cell's Tag. paymentChartCareAdd walks
' the checked rows and builds one snbatchlist entry per row. For each entry it writes the entry,
' copies the new balances onto snbatch, and draws any deposit used from snbatchmoney through
' snbmOutAdd. It then records a single gb receipt numbered by Get_GbNum and, on request, prints
' it: YongsuPrintCare fills the form-level prtR record, which BatchCare_PrintPage draws with a
' logo from Read_Logo.
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    '수납 배치 변경
    Private Sub snBatchReadFromItCare(itAuto As Double, Chart As String)
        Dim SQL As String
        Dim Row As Integer

        ' Clearing the grid first means an empty result leaves no rows from a previous load on
        ' screen.
        With sprBatch1.Sheets(0)
            .RowCount = 0
        End With

        Dim dt As DataTable = Nothing

        ' Picks batch rows of this admission and chart with care check '0' or '1', some remaining
        ' care, diaper or etc amount, and snb_dc not '1'. Newest scheduled date comes first, so a
        ' bottom-up walk of the grid meets the oldest charge first.
        SQL = " SELECT * FROM snbatch "
        SQL += " WHERE snb_itauto = " & itAuto & " "
        SQL += " AND snb_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        SQL += " AND snb_carecheck IN ( '0', '1' ) "
        SQL += " AND ( snb_carerest <> 0 OR snb_daiperrest <> 0 OR snb_etcrest ) "
        SQL += " AND snb_dc <> '1' "
        SQL += " ORDER BY snb_ymd DESC, snb_fymd DESC "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        ' With nothing found, the method returns and leaves the grid empty.
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return
        End If

        Dim snbR As snbRecord
        With sprBatch1.Sheets(0)
            ' Row starts at 0 from its declaration and advances in step with the DataTable rows.
            .RowCount = dt.Rows.Count
            For Each nRow As DataRow In dt.Rows

                snbR = snbReadFromRs(nRow)

                ' The whole record rides in the Tag; paymentChartCareAdd reads it back by type and
                ' uses its Auto key.
                .Cells(Row, 0).Tag = snbR
                .Cells(Row, .Columns("미납(간병비)").Index).Value = Format(snbR.careRest, "#,##0")
                .Cells(Row, .Columns("선할인(간병비)").Index).Value = Format(snbR.dcCareKumak, "#,##0")
                ' The difference column starts equal to the outstanding amount, so the default
                ' proposal settles the whole remainder; diaper and etc columns below follow the
                ' same pattern.
                .Cells(Row, .Columns("수납차액(간병비)").Index).Value = Format(snbR.careRest, "#,##0")

                .Cells(Row, .Columns("미납(기저귀)").Index).Value = Format(snbR.daiperRest, "#,##0")
                .Cells(Row, .Columns("선할인(기저귀)").Index).Value = Format(snbR.dcDaiperKumak, "#,##0")
                .Cells(Row, .Columns("수납차액(기저귀)").Index).Value = Format(snbR.daiperRest, "#,##0")

                .Cells(Row, .Columns("미납(기타)").Index).Value = Format(snbR.etcRest, "#,##0")
                .Cells(Row, .Columns("선할인(기타)").Index).Value = Format(snbR.dcEtcKumak, "#,##0")
                .Cells(Row, .Columns("수납차액(기타)").Index).Value = Format(snbR.etcRest, "#,##0")

                ' Val turns the eight-digit yyyyMMdd text into a number and the mask inserts
                ' dashes, giving yyyy-MM-dd; empty text gives 0 and shows as 0000-00-00.
                .Cells(Row, .Columns("시작일자").Index).Value = Format(Val(snbR.Fymd), "0000-00-00")
                .Cells(Row, .Columns("종료일자").Index).Value = Format(Val(snbR.Lymd), "0000-00-00")

                .Cells(Row, .Columns("수납종류").Index).Value = snbR.Kind & " " & baseKindNameSeek(snbR.Kind)
                .Cells(Row, .Columns("수납예정일자").Index).Value = Format(Val(snbR.Ymd), "0000-00-00")
                .Cells(Row, .Columns("사업").Index).Value = snbR.Saup
                .Cells(Row, .Columns("외/입").Index).Value = snbR.Weibgu
                .Cells(Row, .Columns("유형").Index).Value = snbR.Yuhyung
                .Cells(Row, .Columns("진찰").Index).Value = snbR.Jinchal
                .Cells(Row, .Columns("snbAuto").Index).Value = snbR.Auto
                .Cells(Row, .Columns("입원일자").Index).Value = snbR.Ibymd

                ' Rows with care check '1' are shown in blue; rows with '0' keep the default
                ' colour.
                Select Case Trim(CStr(snbR.careCheck))
                    Case "2"
                        .Cells(Row, 0, Row, .ColumnCount - 1).ForeColor = Color.Red
                    Case "1"
                        .Cells(Row, 0, Row, .ColumnCount - 1).ForeColor = Color.Blue
                End Select

                Row += 1
            Next
        End With

        dt = Nothing

    End Sub

    '간병비, 부대비용 수납 처리
    Private Function paymentChartCareAdd(Optional Print As Boolean = False) As Boolean
        Dim I As Integer
        Dim Row As Integer

        ' Without a selected chart nothing is read or written.
        If Trim(_chartInfo.Chart) = "" Then
            Msg("환자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Dim I_Cnt As Integer

        ' Slot 0 is never filled; real entries sit at 1 to I_Cnt, which is why the later loops
        ' start at 1.
        Dim paySnblR(0) As snblRecord

        '건별로 수납정보 입력
        '수납일자
        Dim Ymd As String = Format(SettlementDateInput.Value, "yyyyMMdd")

        ' The patient's remaining deposit of kind "1" becomes the running pool handed to
        ' spreadToSnblCare for each row.
        Dim KindDeposit As Double = depositRestSeek("1", _chartInfo.Chart, 0, "", False)
        Dim KumakDeposit As Double = KindDeposit

        Dim pAdAuto As Boolean = chkAdvanceMinusCare.Checked

        With sprBatch1.Sheets(0)
            I_Cnt = 0
            ' Walking from the last row up processes the oldest scheduled charge first, because
            ' the grid is loaded newest first.
            For Row = .RowCount - 1 To 0 Step -1

                ' Only rows whose check cell is ticked are paid.
                If .Cells(Row, 0).Value = False Then Continue For

                Dim T_Type As New snbRecord
                If TypeOf .Cells(Row, 0).Tag Is snbRecord Then
                    T_Type = CType(.Cells(Row, 0).Tag, snbRecord)
                End If
                ' A row without a record key aborts the whole payment; all writes happen after
                ' this loop, so nothing has been saved yet.
                If T_Type.Auto = 0 Then Return False
                ' The row is reread from the database so the entry is built from current balances;
                ' rows that cannot be reread are skipped, not counted.
                If snbReadFromAuto(T_Type, T_Type.Auto) = False Then Continue For

                I_Cnt += 1
                ' ReDim Preserve grows the array by one slot per accepted row and keeps earlier
                ' entries.
                ReDim Preserve paySnblR(I_Cnt)

                spreadToSnblCare(Row, paySnblR(I_Cnt), T_Type, Ymd, KumakDeposit, pAdAuto)

            Next
        End With

        ' Reached when no row was ticked or every ticked row was skipped.
        If I_Cnt <= 0 Then
            Msg("수납할 금액이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Dim SQL As String

        Dim x_CareCash As Decimal
        Dim x_CareCard As Decimal

        For I = 1 To UBound(paySnblR)
            With paySnblR(I)

                ' REPLACE stores the entry with snbl_dc '0', the current user and a timestamp.
                ' My_EXECUTE receives .Auto, and the same field keys the log entry and the
                ' snblAuto link given to snbmOutAdd.
                SQL = " REPLACE INTO snbatchlist "
                SQL += " ( snbl_snbauto, snbl_section, snbl_seq, snbl_snymd, snbl_carecheck, snbl_carekumak, snbl_daiperkumak, snbl_etckumak, snbl_caretotal, snbl_carerest, snbl_daiperrest, "
                SQL += " snbl_etcrest, snbl_depositkumak, snbl_depositrest, snbl_carecashkumak, snbl_carecardkumak, snbl_caredckumak, snbl_daipercashkumak, snbl_daipercardkumak, "
                SQL += " snbl_daiperdckumak, snbl_etccashkumak, snbl_etccardkumak, snbl_etcdckumak, snbl_sdckumak, snbl_caresdckumak, snbl_daipersdckumak, snbl_etcsdckumak, snbl_dc, "
                SQL += " snbl_inuser, snbl_dcuser, snbl_indate, snbl_dcdate, snbl_etc1, snbl_etc2, snbl_etc3, snbl_etc4, snbl_etc5 ) "
                SQL += " VALUES ( "
                SQL += " " & .snbAuto & ", '" & MySqlHelper.EscapeString(.Section & "") & "', " & .Seq & ", '" & MySqlHelper.EscapeString(.Snymd & "") & "', '" & MySqlHelper.EscapeString(.careCheck & "") & "', " & .careKumak & ", " & .daiperKumak & ", " & .etcKumak & ", "
                SQL += " " & .careTotal & ", " & .careRest & ", " & .daiperRest & ", " & .etcRest & ", " & .depositKumak & ", " & .depositRest & ", " & .careCashKumak & ", "
                SQL += " " & .careCardKumak & ", " & .careDcKumak & ", " & .daiperCashKumak & ", " & .daiperCardKumak & ", " & .daiperDcKumak & ", " & .etcCashKumak & ", "
                SQL += " " & .etcCardKumak & ", " & .etcDcKumak & ", " & .sdcKumak & ", " & .careSDcKumak & ", " & .daiperSDcKumak & ", " & .etcSDcKumak & ", '0', '" & MySqlHelper.EscapeString(_currentUser.ID & "") & "', "
                SQL += " '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '', '' ) "
                My_EXECUTE(myCon, SQL, WSREC.DBDir, .Auto)
                CsLog.Save(WSREC.DBDir, "snbatchlist", SaveLogKind.Add, _currentUser.ID, $"AND snbl_auto = {.Auto}")

                ' The entry's new care check and remaining amounts are copied onto the batch row,
                ' so a reload shows the reduced balances.
                SQL = " UPDATE snbatch SET "
                SQL += " snb_carecheck = '" & MySqlHelper.EscapeString(.careCheck & "") & "', "
                SQL += " snb_carerest = " & .careRest & ", "
                SQL += " snb_daiperrest = " & .daiperRest & ", "
                SQL += " snb_etcrest = " & .etcRest & " "
                SQL += " WHERE snb_auto = " & .snbAuto & " "

                My_EXECUTE(myCon, SQL, WSREC.DBDir)

                ' snb_carelast only moves forward because the WHERE keeps any later date already
                ' stored. This relies on yyyyMMdd strings sorting in date order.
                SQL = " UPDATE snbatch SET "
                SQL += " snb_carelast = '" & MySqlHelper.EscapeString(.Snymd & "") & "' "
                SQL += " WHERE snb_auto = " & .snbAuto & " "
                SQL += " AND snb_carelast < '" & MySqlHelper.EscapeString(.Snymd & "") & "' "
                My_EXECUTE(myCon, SQL, WSREC.DBDir)
                CsLog.Save(WSREC.DBDir, "snbatch", SaveLogKind.Modify, _currentUser.ID, $"AND snb_auto = {.snbAuto}")

                ' The deposit ledger is drawn down only when the entry used deposit, with kind
                ' "1", the same kind read by depositRestSeek above.
                If .depositKumak > 0 Then
                    snbmOutAdd(.Snymd, .depositKumak, .Auto, "1", False)
                End If

            End With
        Next

        ' The receipt number is taken per settlement date after all entries are written.
        Dim pGbNum As String = Get_GbNum(Ymd)

        Dim Memo As String
        Memo = Trim(txtBigo.Text)

        ' The trimmed text assigned just above is replaced by the lines from Text_Return joined
        ' with CRLF.
        Dim arrText() As String = Text_Return(txtBigo)
        Memo = Join(arrText, vbCrLf)

        ' Cash and card amounts are summed across care, diaper and etc for every entry; discount
        ' fields are not added, so the receipt total is only money taken.
        x_CareCash = 0
        x_CareCard = 0
        For I = 1 To UBound(paySnblR)
            With paySnblR(I)
                x_CareCash += .careCashKumak + .daiperCashKumak + .etcCashKumak
                x_CareCard += .careCardKumak + .daiperCardKumak + .etcCardKumak
            End With
        Next

        ' One gb receipt row is written per call, with category '90', time as HHmm and the hb
        ' fields zero or empty.
        SQL = " REPLACE INTO gb("
        SQL += " gb_ymd, gb_num, gb_gubun, gb_time, gb_chart, gb_yuhyung, gb_jongbl, "
        SQL += " gb_suname, gb_sex, gb_bscode, gb_inkumak, gb_inkumakcard, gb_inuser, gb_hbkumak, gb_hbuser, gb_memo "
        SQL += " ) VALUES ( "
        SQL += " '" & Ymd & "', '" & pGbNum & "', '90', '" & Format(Date.Now, "HHmm") & "', '" & MySqlHelper.EscapeString(_chartInfo.Chart & "") & "', '" & MySqlHelper.EscapeString(_chartInfo.Yuhyung & "") & "', '" & MySqlHelper.EscapeString(_chartInfo.Jongbl & "") & "', "
        SQL += " '" & MySqlHelper.EscapeString(_chartInfo.Suname & "") & "', '" & MySqlHelper.EscapeString(_chartInfo.Sex & "") & "', '" & MySqlHelper.EscapeString(_chartInfo.bsCode & "") & "', " & x_CareCash & ", " & x_CareCard & ", '" & MySqlHelper.EscapeString(_currentUser.ID & "") & "', 0, '', '" & SqlStr(Memo, 0) & "')"

        My_EXECUTE(myCon, SQL, WSREC.DBDir)

        ' The printed amount is cash plus card from the totals above.
        If Print = True Then
            YongsuPrintCare(pGbNum, _chartInfo.Chart, _chartInfo.Suname, _chartInfo.Yuhyung, _chartInfo.Jongbl, _chartInfo.Sex, _chartInfo.bsCode, x_CareCash + x_CareCard, Memo)
        End If

        Return True

    End Function

    Private Function Get_GbNum(Ymd As String) As String

        Dim pSQL As String = ""
        Dim iNum As String = "00001"

        Dim dt As DataTable = Nothing

        ' TableCreate runs first so the MAX query has a gb table to read.
        TableCreate(myCon, "", WSREC.DBDir, "gb")

        ' MAX works on text, but five-digit zero padding keeps text order equal to numeric order.
        ' For example, "00041" becomes 41 + 1 and is formatted as "00042". With no match, IFNULL
        ' gives '', which is not numeric, so "00001" stands.
        pSQL = " SELECT IFNULL(MAX(gb_num), '') FROM gb "
        pSQL += " WHERE gb_gubun = '90' "
        pSQL += " AND gb_ymd = '" & Ymd & "' "

        dt = My_SELECT(myCon, pSQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            Dim pNum As String = Trim(dt.Rows(0).Item(0) & "")
            If IsNumeric(pNum) = True Then
                iNum = Format(Val(pNum) + 1, "00000")
            End If
        End If

        dt.Dispose()
        dt = Nothing

        Return iNum
    End Function

#Region "출력관련"
    '간병비 출력
    Friend Sub YongsuPrintCare(gbNum As String, Chart As String, Suname As String, Yuhyung As String, Jongbl As String, Sex As String, BsCode As String, Kumak As Double, Memo As String)
        ' prtR is a form-level field read by the print handler, so it must be filled before
        ' vPd.Print is called.
        prtR = New PrintRecord

        prtR.Num = gbNum
        prtR.Chart = Chart
        prtR.Suname = Suname

        '(보험, 일반, 자보등) 구분 명칭
        Select Case Yuhyung
            ' Yuhyung codes other than 04 to 09 leave prtR.Yuhyung unassigned.
            Case "04"
                prtR.Yuhyung = "보       험"
            Case "05"
                prtR.Yuhyung = "의 료 급 여"
            Case "06"
                prtR.Yuhyung = "일       반"
            Case "07"
                prtR.Yuhyung = "자       보"
            Case "08"
                prtR.Yuhyung = "산       재"
            Case "09"
                prtR.Yuhyung = "보  험 100%"
        End Select

        '(의료급여 종별) 구분 명칭
        Select Case Jongbl
            ' Jongbl codes other than 1, 2, 4, 7 and 9 leave prtR.Jongbl unassigned.
            Case "1"
                prtR.Jongbl = "1종"
            Case "2"
                prtR.Jongbl = "2종"
            Case "4"
                prtR.Jongbl = "행려"
            Case "7"
                prtR.Jongbl = "2종장애"
            Case "9"
                prtR.Jongbl = "노숙자및외국인"
        End Select

        Select Case UCase(Sex)
            Case "M"
                prtR.Sex = "남"
            Case "F"
                prtR.Sex = "여"
            ' Unrecognised sex codes fall back to the chart's stored value, not the Sex parameter.
            Case Else
                prtR.Sex = _chartInfo.Sex
        End Select

        prtR.BsCode = BscodeStr(BsCode)

        prtR.Kumak = Kumak

        prtR.YoungsuName = _currentUser.Name

        prtR.ListMemo = New List(Of String)
        ' The memo is split back on CRLF so each line becomes one list entry for printing.
        Dim R() As String = Split(Memo, vbCrLf)
        If R.Length > 0 Then
            prtR.ListMemo.AddRange(R.ToArray)
        End If

        Dim Sql As String
        Dim dt As DataTable = Nothing
        ' The header is the name stored under kt code '5090' plus a receipt suffix; when that code
        ' is absent, a fixed caregiving-receipt title is used.
        Sql = " SELECT kt_myung FROM kt WHERE kt_code = '5090' "
        dt = My_SELECT(myCon, Sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            prtR.Header = Trim(dt.Rows(0).Item("kt_myung") & "") & " 영수증"
        Else
            prtR.Header = "간병비 영수증"
        End If
        dt = Nothing

        prtR.Logo = Read_Logo()

        ' Print raises PrintPage, which the handler added here routes to BatchCare_PrintPage on a
        ' landscape page.
        Dim vPd As New Printing.PrintDocument

        vPd.DefaultPageSettings.Landscape = True
        AddHandler vPd.PrintPage, AddressOf BatchCare_PrintPage
        vPd.Print()

    End Sub

    '영수증 프린터 설정에 따라 출력
    Private Sub BatchCare_PrintPage(sender As Object, e As Printing.PrintPageEventArgs)
        ' Only the first character of the Setup118 setting selects the layout.
        Dim vPrt As String = Trim(Microsoft.VisualBasic.Left(WSREC.Setup118, 1))

        ' The base layout is always drawn with 0. When the setting is blank or "2", it is drawn
        ' again with 44 on the same page. HasMorePages is never set, so one page prints.
        Print_DrawBase(e, 0, 1)

        If vPrt = "" Or vPrt = "2" Then
            Print_DrawBase(e, 44, 1)

        End If

        Exit Sub

    End Sub

    Private Function Read_Logo() As Drawing.Image
        Dim tmpImg As Drawing.Image = Nothing

        Dim Sql As String
        Dim dt As DataTable = Nothing

        ' A logo is looked up only for Saup values 1 to 4; otherwise no query runs and Nothing is
        ' returned.
        If Val(_chartInfo.Saup) >= 1 And Val(_chartInfo.Saup) <= 4 Then
            Sql = " SELECT su_image FROM setup "
            Sql += " WHERE su_kwamok = '" & MySqlHelper.EscapeString(_chartInfo.Saup & "") & "' "
            Sql += " AND su_no = '041' "

            dt = My_SELECT(myCon, Sql, WSREC.DBDir)

            If dt.Rows.Count > 0 Then
                Dim dR As DataRow = dt.Rows(0)
                ' A NULL image column also leaves the result as Nothing.
                If dR.IsNull(0) = False Then
                    tmpImg = ImgLoad(CType(dR.Item(0), Byte()))
                End If
            End If

            dt.Dispose()
            dt = Nothing
        End If

        Return tmpImg
    End Function
#End Region

    '수납 배치 내역 추가
    Private Sub snbmOutAdd(Ymd As String, depositKumak As Double, snblAuto As Double, snbmKind As String, Optional hwanbool As Boolean = False)
        ' One record instance serves every pass, and each pass reassigns all of the fields it
        ' writes before snbmTableAdd.
        Dim snbmR As New snbmRecord

        Dim KumakDeposit As Double = depositKumak

        Dim Sql As String
        ' Open deposit records (section '0', not fully used, nonzero rest, snbm_dc not '1') are
        ' consumed oldest first by admission, date and key.
        Sql = " SELECT * FROM snbatchmoney "
        Sql += " WHERE snbm_section = '0' "
        Sql += " AND snbm_kind = '" & MySqlHelper.EscapeString(snbmKind & "") & "' "
        Sql += " AND snbm_chart = '" & MySqlHelper.EscapeString(_chartInfo.Chart & "") & "' "
        Sql += " AND snbm_check <> '2' "
        Sql += " AND snbm_depositrest <> 0 "
        Sql += " AND snbm_dc <> '1' "
        Sql += " ORDER BY snbm_itauto ASC, snbm_ymd ASC, snbm_auto ASC "

        Dim dt As DataTable
        dt = My_SELECT(myCon, Sql, WSREC.DBDir)

        ' With no open deposit, nothing is consumed and nothing is written.
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        For Each nRow As DataRow In dt.Rows
            Dim snbmR_t As snbmRecord = snbmReadFromRs(nRow)

            ' Each pass builds a section '1' usage record linked to the source deposit through
            ' snbmAuto and to the payment entry through snblAuto.
            snbmR.Section = "1"

            ' With hwanbool set, the usage record is kind "3" instead of the source record's kind.
            If hwanbool = True Then
                snbmR.Kind = "3"
            Else
                snbmR.Kind = snbmR_t.Kind
            End If

            snbmR.itAuto = snbmR_t.itAuto
            snbmR.Chart = snbmR_t.Chart
            snbmR.snbmAuto = snbmR_t.Auto

            snbmR.Seq = snbmMaxSeqSeek(snbmR_t.Auto, "1", snbmR_t.itAuto, snbmR_t.Chart)

            snbmR.snblAuto = snblAuto
            snbmR.Ymd = Ymd

            ' Example: remaining 50,000 against deposits with rest 30,000 then 40,000. The first
            ' takes 30,000, is marked 2 and leaves 20,000. The second takes 20,000, keeps rest
            ' 20,000, is marked 1, and the remainder reaches 0.
            If snbmR_t.depositRest >= KumakDeposit Then

                snbmR.depositKumak = KumakDeposit
                snbmR.depositRest = snbmR_t.depositRest - KumakDeposit

                KumakDeposit = 0

                If snbmR.depositRest = 0 Then
                    snbmR.Check = 2
                Else
                    snbmR.Check = 1
                End If
            Else
                snbmR.depositKumak = snbmR_t.depositRest
                snbmR.depositRest = 0

                KumakDeposit -= snbmR_t.depositRest

                snbmR.Check = 2
            End If

            snbmR.inUser = _currentUser.ID

            ' The source deposit record gets its new check state and rest before the usage record
            ' is inserted.
            Sql = " UPDATE snbatchmoney SET "
            Sql += " snbm_check = " & snbmR.Check & ", "
            Sql += " snbm_depositrest = " & snbmR.depositRest & " "
            Sql += " WHERE snbm_auto = " & snbmR_t.Auto & " "

            My_EXECUTE(myCon, Sql, WSREC.DBDir)
            CsLog.Save(WSREC.DBDir, "snbatchmoney", SaveLogKind.Modify, snbmR.inUser, $"AND snbm_auto = {snbmR_t.Auto}")

            snbmTableAdd(snbmR)

            ' The loop stops once the amount is fully covered; if the deposits run out first, it
            ' ends with the remainder unapplied.
            If KumakDeposit = 0 Then
                Exit For
            End If
        Next

        dt = Nothing

        Exit Sub

    End Sub

End Class

' Loads one chart's payment batch data from MySQL into this form's spread controls and cancels
' deposit usage rows. chartBatchList fills sprList2 with one line per active batch. The other list
' routines fill sprYongsu: sheet 0 with receipts or deposit movements, sheet 1 with a batch's
' stbatch summary and sheet 2 with its slbatch items and subtotals. Every query is built by string
' concatenation, with string filters passed through SqlText and numeric keys appended unquoted
' with CStr. Each list routine empties its sheet before querying, so calling it again replaces the
' previous chart's rows. Cancellation runs from depositCancel into depositOneCancel, which
' restores each parent balance and then flags the usage row.
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmPaymentBatchChart
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Escapes a value with MySqlHelper.EscapeString so it can sit inside the single-quoted SQL
    ''' literals used throughout this file.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As String) As String
        ' Nothing becomes an empty string, so the concatenated query gets '' instead of failing.
        If Value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(Value)
    End Function

    ''' <summary>
    ''' Looks for an nmessage4in row matching all seven keys with gubun 0, 1 or 2. The Boolean says
    ''' whether one exists, and the ByRef outputs carry its msg4_auto and trimmed msg4_gubun.
    ''' </summary>
    Private Function message4InCheck(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Ibymd As String, ByVal Fymd As String, ByVal Lymd As String, ByRef careAuto As Double, ByRef careGubun As String) As Boolean
        Dim Dt As DataTable
        Dim strSql As String

        strSql = " SELECT msg4_auto, msg4_gubun FROM nmessage4in "
        strSql = strSql + " WHERE msg4_saup = '" + SqlText(Saup) + "' "
        strSql = strSql + " AND msg4_weibgu = '" + SqlText(Weibgu) + "' "
        strSql = strSql + " AND msg4_chart = '" + SqlText(Chart) + "' "
        strSql = strSql + " AND msg4_yuhyung = '" + SqlText(Yuhyung) + "' "
        strSql = strSql + " AND msg4_ibymd = '" + SqlText(Ibymd) + "' "
        strSql = strSql + " AND msg4_chymd = '" + SqlText(Fymd) + "' "
        strSql = strSql + " AND msg4_teymd = '" + SqlText(Lymd) + "' "
        strSql = strSql + " AND msg4_gubun IN ( '0', '1', '2' ) "
        Dt = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        ' On no match both outputs are reset to 0 and "", so callers can read them
        ' unconditionally. With several matches only the first row is used, and the query has no
        ' ORDER BY to fix which one that is.
        If Dt.Rows.Count = 0 Then
            message4InCheck = False
            careAuto = 0
            careGubun = ""
        Else
            message4InCheck = True
            careAuto = Dt.Rows(0)("msg4_auto")
            ' Appending "" turns a DBNull into an empty string before Trim.
            careGubun = Trim(Dt.Rows(0)("msg4_gubun") & "")
        End If

        Dt = Nothing
    End Function

    ''' <summary>
    ''' Cancels each active (snbm_dc not '1') section '1' kind '1' row for this chart and snbl auto,
    ''' one at a time through depositOneCancel.
    ''' </summary>
    Private Sub depositCancel(ByVal Chart As String, ByVal snblAuto As Integer)
        Dim snbmA As DataTable
        Dim snbmR As modPaymentBatchWork.snbmRecord
        Dim strSql As String

        strSql = " SELECT * FROM snbatchmoney "
        strSql = strSql + " WHERE snbm_section = '1' "
        strSql = strSql + " AND snbm_kind = '1' "
        strSql = strSql + " AND snbm_chart = '" + SqlText(Chart) + "' "
        strSql = strSql + " AND snbm_snblauto = " + CStr(snblAuto) + " "
        strSql = strSql + " AND snbm_dc <> '1' "
        snbmA = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        ' With nothing to cancel it returns without further database work.
        If snbmA.Rows.Count = 0 Then
            snbmA = Nothing
            Exit Sub
        End If

        For Each DRw As DataRow In snbmA.Rows
            snbmR = modPaymentBatchWork.snbmReadFromRs(DRw)
            depositOneCancel(snbmR)
        Next

        snbmA = Nothing
    End Sub
    ''' <summary>
    ''' osnbmR is a usage row. Its snbmAuto points at the section '0' parent row, whose remaining
    ''' balance is restored before the usage row itself is flagged cancelled.
    ''' </summary>
    Private Sub depositOneCancel(ByVal osnbmR As modPaymentBatchWork.snbmRecord)
        Dim snbmR As modPaymentBatchWork.snbmRecord
        Dim snbmA As DataTable
        Dim strSql As String

        strSql = " SELECT * FROM snbatchmoney "
        strSql = strSql + " WHERE snbm_section = '0' "
        strSql = strSql + " AND snbm_kind = '1' "
        strSql = strSql + " AND snbm_auto = " + CStr(osnbmR.snbmAuto) + " "
        strSql = strSql + " AND snbm_dc <> '1' "
        snbmA = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        ' If the parent is missing or already cancelled, the method exits before the second
        ' UPDATE, so the usage row stays active.
        If snbmA.Rows.Count = 0 Then
            snbmA = Nothing
            Exit Sub
        End If

        snbmR = modPaymentBatchWork.snbmReadFromRs(snbmA.Rows(0))
        snbmA = Nothing

        ' Example: a parent deposit of 100,000 with 30,000 left, cancelling a 50,000 usage, gives
        ' a rest of 80,000, which is not equal to 100,000, so Check is "1". Cancelling a 70,000
        ' usage instead brings the rest back to 100,000 and Check becomes "0".
        snbmR.depositRest = snbmR.depositRest + osnbmR.depositKumak
        If snbmR.depositKumak = snbmR.depositRest Then
            snbmR.Check = "0"
        Else
            snbmR.Check = "1"
        End If

        ' The parent is updated first and the child second, as two separate statements.
        strSql = " UPDATE snbatchmoney SET "
        strSql = strSql + " snbm_depositrest = " + CStr(snbmR.depositRest) + ", "
        strSql = strSql + " snbm_check = '" + snbmR.Check + "' "
        strSql = strSql + " WHERE snbm_auto = " + CStr(snbmR.Auto) + " "
        Call modCommon.My_EXECUTE(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        ' Flags the usage row cancelled with pUsrR.ID and a yyyyMMddHHmmss timestamp from MySQL
        ' DATE_FORMAT(now()). This drops it out of every snbm_dc <> '1' query here.
        strSql = " UPDATE snbatchmoney SET "
        strSql = strSql + " snbm_dc = '1', "
        strSql = strSql + " snbm_dcuser = '" + SqlText(pUsrR.ID) + "', "
        strSql = strSql + " snbm_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        strSql = strSql + " WHERE snbm_auto = " + CStr(osnbmR.Auto)
        Call modCommon.My_EXECUTE(modCommon.myCon, strSql, modCommon.WSREC.DBDir)
    End Sub
    ''' <summary>
    ''' Lists on sheet 0 the active section '1' rows that reference the parent snbmAuto, newest date
    ''' first, one grid line per record.
    ''' </summary>
    Private Sub chartSunapMoneyList(ByVal Chart As String, ByVal snbmAuto As Double)
        Dim snbmR As modPaymentBatchWork.snbmRecord
        Dim snbmA As DataTable
        Dim RowPo As Integer
        Dim strSql As String

        ' The sheet is cleared before the query, so an empty result leaves an empty sheet instead
        ' of the previous chart's lines.
        sprYongsu.Sheets(0).RowCount = 0

        strSql = " SELECT snbm_ymd, snbm_kind, snbm_ymd, snbm_depositkumak, snbm_depositrest, snbm_inuser, snbm_auto, snbm_snblauto, snbm_snbmauto FROM snbatchmoney "
        strSql = strSql + " WHERE snbm_section = '1' "
        strSql = strSql + " AND snbm_snbmauto = " + CStr(snbmAuto) + " "
        strSql = strSql + " AND snbm_dc <> '1'"
        strSql = strSql + " ORDER BY snbm_ymd DESC, snbm_kind ASC, snbm_seq ASC "
        snbmA = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        If snbmA.Rows.Count = 0 Then
            snbmA = Nothing
            Exit Sub
        End If

        With sprYongsu.Sheets(0)
            .RowCount = snbmA.Rows.Count

            RowPo = 0
            For Each DRw As DataRow In snbmA.Rows
                snbmR = modPaymentBatchWork.snbmReadFromRs(DRw)

                ' The whole record is kept in the Tag of column 0, so later handlers can recover
                ' it from a grid line without querying again.
                .Cells(RowPo, 0).Tag = snbmR
                ' Any Kind other than "0", including "3", shows 선납금. Kind "3" also fills the 환불
                ' column.
                .Cells(RowPo, .Columns("구분").Index).Value = If(snbmR.Kind = "0", "보증금", "선납금")
                .Cells(RowPo, .Columns("환불").Index).Value = If(snbmR.Kind = "3", "환불", "")
                ' Val turns the stored yyyyMMdd string into a number and the mask inserts dashes.
                ' A blank or non-numeric value becomes 0 and prints as 0000-00-00.
                .Cells(RowPo, .Columns("수납일자").Index).Value = Format(Val(snbmR.Ymd), "0000-00-00")
                ' Under the "#,###" mask a zero amount prints as an empty cell rather than 0.
                .Cells(RowPo, .Columns("선납차감금액").Index).Value = Format(snbmR.depositKumak, "#,###")
                .Cells(RowPo, .Columns("선납남은금액").Index).Value = Format(snbmR.depositRest, "#,###")
                .Cells(RowPo, .Columns("사용자").Index).Value = snbmR.inUser

                RowPo = RowPo + 1
            Next
        End With
        snbmA = Nothing
    End Sub
    ''' <summary>
    ''' Fills sheet 0 with the active snbatchlist rows of batch snbAuto, newest receipt date first.
    ''' A care record (section "1") can take up to three grid lines, one per category.
    ''' </summary>
    Private Sub chartSunapList(ByVal Chart As String, ByVal snbAuto As Double)
        Dim snblR As modPaymentBatchWork.snblRecord
        Dim snblA As DataTable
        Dim RowPo As Integer
        Dim strSql As String
        Dim lCareFlag As Boolean

        sprYongsu.Sheets(0).RowCount = 0

        strSql = " SELECT * FROM snbatchlist "
        strSql = strSql + " WHERE snbl_snbauto = " + CStr(snbAuto) + " "
        strSql = strSql + " AND snbl_dc <> '1' "

        ' Setup251 is compared case-insensitively. When it is Y, care rows are excluded by the
        ' query itself.
        If UCase(modCommon.WSREC.Setup251) = "Y" Then
            '접수분리 설정
            strSql = strSql + " AND snbl_section = '0' "
        End If

        strSql = strSql + " ORDER BY snbl_snymd DESC, snbl_section ASC, snbl_seq ASC "
        snblA = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        If snblA.Rows.Count = 0 Then
            snblA = Nothing
            Exit Sub
        End If

        With sprYongsu.Sheets(0)
            ' The sheet is sized to one line per record up front. Extra care-category lines are
            ' added with RowCount += 1 as they are needed.
            .RowCount = snblA.Rows.Count

            RowPo = 0
            For Each DRw As DataRow In snblA.Rows
                snblR = modPaymentBatchWork.snblReadFromDR(DRw)
                ' The Tag and the shared columns are written only on a record's first line.
                ' Continuation lines carry category values only.
                .Cells(RowPo, 0).Tag = snblR
                .Cells(RowPo, .Columns("구분").Index).Value = If(snblR.Section = "0", "진료", "케어")
                .Cells(RowPo, .Columns("수납일자").Index).Value = Format(Val(snblR.Snymd), "0000-00-00")
                .Cells(RowPo, .Columns("수납구분").Index).Value = modBill.sunapGubunNameSeek(snblR.Sunapgu)
                .Cells(RowPo, .Columns("선납차감금액").Index).Value = Format(snblR.depositKumak, "#,###")
                .Cells(RowPo, .Columns("선납남은금액").Index).Value = Format(snblR.depositRest, "#,###")
                .Cells(RowPo, .Columns("사용자").Index).Value = snblR.inUser

                Select Case snblR.Section
                    Case "1"    '케어
                        lCareFlag = False
                        ' A category is shown only when its amount plus both discounts is
                        ' positive. lCareFlag marks the current line as used, so the next category
                        ' moves down a line. For example, care 0 with diaper 5,000 puts diaper on
                        ' the first line, while positive care and diaper amounts put diaper on a
                        ' second line.
                        If (snblR.careKumak + snblR.careDcKumak + snblR.careSDcKumak) > 0 Then
                            '간병비 -------------------------------------------------------------
                            .Cells(RowPo, .Columns("적요").Index).Value = "간병비"
                            .Cells(RowPo, .Columns("현금금액").Index).Value = Format(snblR.careCashKumak, "#,###")
                            .Cells(RowPo, .Columns("카드금액").Index).Value = Format(snblR.careCardKumak, "#,###")
                            .Cells(RowPo, .Columns("할인금액").Index).Value = Format(snblR.careDcKumak + snblR.careSDcKumak, "#,###")
                            .Cells(RowPo, .Columns("미납금액").Index).Value = Format(snblR.careRest, "#,###")
                            lCareFlag = True
                        End If

                        If (snblR.daiperKumak + snblR.daiperDcKumak + snblR.daiperSDcKumak) > 0 Then
                            '기저귀 -------------------------------------------------------------
                            If lCareFlag = True Then
                                RowPo = RowPo + 1
                                .RowCount += 1
                            End If
                            .Cells(RowPo, .Columns("적요").Index).Value = "기저귀"
                            .Cells(RowPo, .Columns("현금금액").Index).Value = Format(snblR.daiperCashKumak, "#,###")
                            .Cells(RowPo, .Columns("카드금액").Index).Value = Format(snblR.daiperCardKumak, "#,###")
                            .Cells(RowPo, .Columns("할인금액").Index).Value = Format(snblR.daiperDcKumak + snblR.daiperSDcKumak, "#,###")
                            .Cells(RowPo, .Columns("미납금액").Index).Value = Format(snblR.daiperRest, "#,###")
                            lCareFlag = True
                        End If

                        ' Etc is the last category, so it does not set lCareFlag.
                        If (snblR.etcKumak + snblR.etcDcKumak + snblR.etcSDcKumak) > 0 Then
                            '기타 ---------------------------------------------------------------
                            If lCareFlag = True Then
                                RowPo = RowPo + 1
                                .RowCount += 1
                            End If
                            .Cells(RowPo, .Columns("적요").Index).Value = "기타"
                            .Cells(RowPo, .Columns("현금금액").Index).Value = Format(snblR.etcCashKumak, "#,###")
                            .Cells(RowPo, .Columns("카드금액").Index).Value = Format(snblR.etcCardKumak, "#,###")
                            .Cells(RowPo, .Columns("할인금액").Index).Value = Format(snblR.etcDcKumak + snblR.etcSDcKumak, "#,###")
                            .Cells(RowPo, .Columns("미납금액").Index).Value = Format(snblR.etcRest, "#,###")
                        End If

                    Case Else
                        ' Non-care records use a single line and also fill the cash receipt
                        ' column, which care records leave blank.
                        .Cells(RowPo, .Columns("현금금액").Index).Value = Format(snblR.cashKumak, "#,###")
                        .Cells(RowPo, .Columns("현금영수증").Index).Value = Format(snblR.cashYongKumak, "#,###")
                        .Cells(RowPo, .Columns("카드금액").Index).Value = Format(snblR.cardKumak, "#,###")
                        .Cells(RowPo, .Columns("할인금액").Index).Value = Format(snblR.dcKumak, "#,###")
                        .Cells(RowPo, .Columns("미납금액").Index).Value = Format(snblR.restKumak, "#,###")

                        ' The yearly receipt table is queried only when the 수납마감 feature is
                        ' enabled. A match colours the whole line magenta.
                        If modCommon.BaseListR.수납마감.사용 Then
                            If snEndingCheck(snblR.snAuto, snblR.Snymd, Chart) Then
                                .Cells(RowPo, 0, RowPo, .ColumnCount - 1).ForeColor = Color.Magenta
                            End If
                        End If
                End Select

                ' Moves past the last line this record used, whether it took one line or several.
                RowPo = RowPo + 1
            Next
        End With
        snblA = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when the yearly receipt table has a row with this snAuto and chart and
    ''' sn_kumak2 = 1.
    ''' </summary>
    Private Function snEndingCheck(ByVal snAuto As Double, ByVal Snymd As String, ByVal Chart As String) As Boolean
        Dim sTbl As String
        Dim strSql As String
        Dim Dt1 As DataTable

        ' The table name is "sn" plus the first four characters of Snymd, so a yyyyMMdd receipt
        ' date selects the table for its year.
        sTbl = "sn" + Microsoft.VisualBasic.Left(Snymd, 4)
        ' TableCreate is called for that name with "sunap" before the select runs against it.
        Call modCommon.TableCreate(modCommon.myCon, "sunap", modCommon.WSREC.DBDir, sTbl)

        strSql = " SELECT sn_auto FROM " + sTbl + " 
                WHERE sn_auto = " + CStr(snAuto) + " 
                AND sn_chart = '" + SqlText(Chart) + "' 
                AND sn_kumak2 = 1 "
        Dt1 = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        If Dt1.Rows.Count < 1 Then
            snEndingCheck = False
        Else
            snEndingCheck = True
        End If

        ' The DataTable is disposed once its row count has been read.
        Dt1.Dispose()
        Dt1 = Nothing
    End Function
    ''' <summary>
    ''' Shows batch snbR's stbatch summary on sheet 1: per-category amounts from hkR plus several
    ''' totals in named cells.
    ''' </summary>
    Private Sub chartStLoad(ByVal snbR As modPaymentBatchWork.snbRecord)
        Dim stbA As DataTable
        Dim stbR As modPaymentBatchWork.stbRecord
        Dim strSql As String
        Dim rowpo As Integer

        With sprYongsu.Sheets(1)
            ' Clears, from the 진찰료 row down, the five columns starting at 본인부담금 and the single 금액
            ' column. This happens before the lookup, so a batch without an stbatch row leaves
            ' those cells blank.
            .ClearRange(.Rows("진찰료").Index, .Columns("본인부담금").Index, .RowCount, 5, True)
            .ClearRange(.Rows("진찰료").Index, .Columns("금액").Index, .RowCount, 1, True)
        End With

        strSql = " SELECT * FROM stbatch "
        strSql = strSql + " WHERE stb_snbauto = " + CStr(snbR.Auto) + " "
        stbA = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        If stbA.Rows.Count = 0 Then
            stbA = Nothing
            Exit Sub
        End If

        ' Only the first stbatch row for the batch is used.
        stbR = modPaymentBatchWork.stbReadFromRs(stbA.Rows(0))
        stbA = Nothing

        With sprYongsu.Sheets(1)
            ' hkR is read from index 1 through 35, and index n is written to sheet row n-1. So
            ' hkR(1) fills row 0 and hkR(35) fills row 34.
            rowpo = 1
            Do While rowpo < 36
                modComSpread.CellX(sprYongsu.Sheets(1), rowpo - 1, "본인부담금").Value = Format(stbR.hkR(rowpo).Bon, "#,###")
                modComSpread.CellX(sprYongsu.Sheets(1), rowpo - 1, "공단부담금").Value = Format(stbR.hkR(rowpo).Chung, "#,###")
                modComSpread.CellX(sprYongsu.Sheets(1), rowpo - 1, "전액본인부담").Value = Format(stbR.hkR(rowpo).All100, "#,###")
                modComSpread.CellX(sprYongsu.Sheets(1), rowpo - 1, "선택진료료").Value = Format(stbR.hkR(rowpo).selectKumak, "#,###")
                modComSpread.CellX(sprYongsu.Sheets(1), rowpo - 1, "비급여").Value = Format(stbR.hkR(rowpo).Bigup, "#,###")

                rowpo = rowpo + 1
            Loop
            ' For Yuhyung "05" this cell shows daebulKumak instead of sangKumak.
            modComSpread.CellX(sprYongsu.Sheets(1), "상한액초과금", "공단부담금").Value = If(snbR.Yuhyung = "05", Format(stbR.daebulKumak, "#,###"), Format(stbR.sangKumak, "#,###"))
            modComSpread.CellX(sprYongsu.Sheets(1), "산전지원금", "공단부담금").Value = Format(stbR.pregKumak, "#,###")
            modComSpread.CellX(sprYongsu.Sheets(1), "산전지원비급여", "공단부담금").Value = Format(stbR.pregBigup, "#,###")
            modComSpread.CellX(sprYongsu.Sheets(1), "진찰료", "금액").Value = Format(stbR.allChongKumak, "#,###")
            ' This cell is the sum of three fields; for example, 10,000 + 2,000 + 500 shows as
            ' 12,500.
            modComSpread.CellX(sprYongsu.Sheets(1), "입원료2인실", "금액").Value = Format(stbR.bonKumak + stbR.bigupKumak + stbR.allKumak, "#,###")
            modComSpread.CellX(sprYongsu.Sheets(1), "식대", "금액").Value = Format(stbR.jangKumak, "#,###")
            modComSpread.CellX(sprYongsu.Sheets(1), "투약약품비", "금액").Value = Format(stbR.jiwonKumak, "#,###")
        End With
    End Sub
    ''' <summary>
    ''' Lists batch snbR's slbatch items on sheet 2, grouped by slb_hcode. Each group gets a header
    ''' line and one line per item, and a subtotal is written through SubtotalWriter when the group
    ''' ends.
    ''' </summary>
    Private Sub chartSlLoad(ByVal snbR As modPaymentBatchWork.snbRecord)
        Dim sumapWriter As SubtotalWriter = Nothing
        Dim slbA As DataTable
        Dim strSql As String

        Dim Charge As Double

        ' The writer is constructed with sumapWriter, which is still Nothing at that point.
        ' RowIndex -1 makes row 0 the first line written, and the writer and this loop advance the
        ' same RowIndex.
        sumapWriter = New SubtotalWriter(sumapWriter)
        sumapWriter.Owner = Me
        sumapWriter.RowIndex = -1

        sprYongsu.Sheets(2).RowCount = 0

        strSql = " SELECT * FROM slbatch "
        strSql = strSql + " WHERE slb_snbauto = " + CStr(snbR.Auto) + " "
        strSql = strSql + " ORDER BY slb_hcode, slb_seq "
        slbA = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        If slbA.Rows.Count = 0 Then
            slbA = Nothing
            Exit Sub
        End If

        With sprYongsu.Sheets(2)
            ' The sheet is sized for item lines only. Each group header adds one more row with
            ' RowCount += 1.
            .RowCount = slbA.Rows.Count

            ' The delegate is bound to this writer instance, so WriteSubtotalRow sees the Subtotal
            ' and RowIndex that the loop has built up.
            Dim ProcSumap As Callback = New Callback(AddressOf sumapWriter.WriteSubtotalRow)
            Dim lHcode As String = ""
            For i As Integer = 0 To slbA.Rows.Count - 1
                Dim slbR As modPaymentBatchWork.slbRecord = modPaymentBatchWork.slbReadFromRs(slbA.Rows(i))

                ' Relies on ORDER BY slb_hcode so each code forms one contiguous run. The previous
                ' group's subtotal is written before a new header, but not before the first group.
                If lHcode <> slbR.hCode Then
                    If lHcode <> "" Then
                        ProcSumap()
                    End If

                    sumapWriter.RowIndex = sumapWriter.RowIndex + 1
                    .RowCount += 1
                    ' The header spans ColumnCount - 1 columns from column 0, and its name is
                    ' padded with leading spaces.
                    .AddSpanCell(sumapWriter.RowIndex, 0, 1, .ColumnCount - 1)
                    .Cells(sumapWriter.RowIndex, 0).Value = "                               " + modPaymentBatchWork.hCodeNameSeek(slbR.hCode)
                End If

                lHcode = slbR.hCode
                ' The amount is Ilto × Chongto × Danga passed to modCommon.RoundD with 4; for
                ' example, 0.5 × 3 × 1,000 gives 1,500.
                Charge = modCommon.RoundD(slbR.Ilto * slbR.Chongto * slbR.Danga, 4, False, "")

                ' The charge is added before the item line is written, so the running total
                ' already includes this item.
                sumapWriter.Subtotal += Charge

                sumapWriter.RowIndex = sumapWriter.RowIndex + 1
                .Cells(sumapWriter.RowIndex, .Columns("코드").Index).Value = slbR.ysCode
                .Cells(sumapWriter.RowIndex, .Columns("전산코드").Index).Value = slbR.yCode
                .Cells(sumapWriter.RowIndex, .Columns("명칭").Index).Value = slbR.ysMyung
                .Cells(sumapWriter.RowIndex, .Columns("G").Index).Value = slbR.Gu
                ' Ilto keeps four decimals, and a zero prints as 0.0000, unlike the "#,###"
                ' columns.
                .Cells(sumapWriter.RowIndex, .Columns("일투").Index).Value = Format(slbR.Ilto, "#,##0.0000")
                .Cells(sumapWriter.RowIndex, .Columns("D").Index).Value = slbR.Haesu
                .Cells(sumapWriter.RowIndex, .Columns("총투").Index).Value = slbR.Chongto
                .Cells(sumapWriter.RowIndex, .Columns("단가").Index).Value = Format(slbR.Danga, "#,###")
                .Cells(sumapWriter.RowIndex, .Columns("금액").Index).Value = Format(Charge, "#,###")
                .Cells(sumapWriter.RowIndex, .Columns("상한차액").Index).Value = Format(slbR.drugMargin, "#,###")
                .Cells(sumapWriter.RowIndex, .Columns("상한가").Index).Value = Format(slbR.cDanga, "#,###")
                .Cells(sumapWriter.RowIndex, .Columns("항").Index).Value = slbR.hCode
                .Cells(sumapWriter.RowIndex, .Columns("목").Index).Value = slbR.mCode
                .Cells(sumapWriter.RowIndex, .Columns("약구").Index).Value = slbR.Yakgu
                .Cells(sumapWriter.RowIndex, .Columns("가산").Index).Value = slbR.Gasan
            Next

            ' Writes the subtotal for the last group, which no hCode change follows. It runs only
            ' when rows exist, because the empty case returned earlier.
            ProcSumap()

        End With

        slbA = Nothing

    End Sub
    ''' <summary>
    ''' Rebuilds sheet 0 of sprList2 for a chart, with one line per active snbatch row showing
    ''' contract, target and current amounts. snbmBatchList is called with mode 0 before the loop,
    ''' mode 1 after each batch and mode 2 at the end.
    ''' </summary>
    Private Sub chartBatchList(ByVal Chart As String)
        Dim snbA As DataTable
        Dim snbR As modPaymentBatchWork.snbRecord
        ' RowPo starts at -1 so the first batch lands on row 0. It is handed to every helper call.
        Dim RowPo As Integer = -1
        Dim StrYm As String = ""
        Dim strSql As String

        sprList2.Sheets(0).RowCount = 0

        strSql = " SELECT * FROM snbatch "
        strSql = strSql + " WHERE snb_chart = '" + SqlText(Chart) + "' "
        strSql = strSql + " AND snb_dc <> '1' "
        strSql = strSql + " ORDER BY snb_ibymd ASC, snb_ym ASC, snb_ymd ASC, snb_initial DESC "
        snbA = modCommon.My_SELECT(modCommon.myCon, strSql, modCommon.WSREC.DBDir)

        ' With no batches, modes 0 and 2 are still called with today's yyyyMMdd: as the fourth
        ' argument for mode 0 and as the fifth for mode 2.
        If snbA.Rows.Count = 0 Then
            snbA = Nothing

            snbmBatchList(RowPo, Chart, 0, Format(Date.Now, "yyyyMMdd"), "")

            snbmBatchList(RowPo, Chart, 2, "", Format(Date.Now, "yyyyMMdd"))
            Exit Sub
        End If

        '입원
        snbmBatchList(RowPo, Chart, 0, Trim(snbA.Rows(0)("snb_ymd") & ""), StrYm)
        ' Mode 0 receives the snb_ymd of the first batch in this sort order.
        With sprList2.Sheets(0)
            For Each DRw As DataRow In snbA.Rows
                snbR = modPaymentBatchWork.snbReadFromRs(DRw)

                RowPo = RowPo + 1
                ' RowCount is set from RowPo rather than incremented. This keeps the sheet sized
                ' to whatever row index RowPo holds after the previous iteration's helper calls.
                .RowCount = RowPo + 1

                .Cells(RowPo, .Columns("입원일자").Index).Value = Format(Val(snbR.Ibymd), "0000-00-00")
                .Cells(RowPo, .Columns("병실").Index).Value = modPaymentBatchWork.BscodeStr(snbR.bsCode)
                .Cells(RowPo, .Columns("해당년월").Index).Value = Format(Val(snbR.Ym), "0000-00")
                .Cells(RowPo, .Columns("납부형태").Index).Value = modPaymentBatchWork.baseKindNameSeek(snbR.Kind)
                .Cells(RowPo, .Columns("납부형태").Index).ForeColor = Color.Blue
                .Cells(RowPo, .Columns("진료비(약정)").Index).Value = Format(snbR.baseEngageKumak, "#,###")
                .Cells(RowPo, .Columns("간병비(약정)").Index).Value = Format(snbR.baseCareKumak, "#,###")
                .Cells(RowPo, .Columns("기저귀(약정)").Index).Value = Format(snbR.baseDaiperKumak, "#,###")
                .Cells(RowPo, .Columns("기타(약정)").Index).Value = Format(snbR.baseEtcKumak, "#,###")
                .Cells(RowPo, .Columns("시작일자(대상)").Index).Value = Format(Val(snbR.Fymd), "0000-00-00")
                .Cells(RowPo, .Columns("종료일자(대상)").Index).Value = Format(Val(snbR.Lymd), "0000-00-00")
                .Cells(RowPo, .Columns("진료비(대상)").Index).Value = Format(snbR.snKumak, "#,###")
                .Cells(RowPo, .Columns("간병비(대상)").Index).Value = Format(snbR.careKumak, "#,###")
                .Cells(RowPo, .Columns("기저귀(대상)").Index).Value = Format(snbR.daiperKumak, "#,###")
                .Cells(RowPo, .Columns("기타(대상)").Index).Value = Format(snbR.etcKumak, "#,###")
                .Cells(RowPo, .Columns("참고사항(대상)").Index).Value = Trim(snbR.Chamgo)

                '현재금액
                Dim careKumak As Double
                Dim restKumak As Double
                Dim depositRest As Double
                Dim depositJRest As Double
                Dim TotalRest As Double
                ' Current balances are looked up with the batch's Ymd. TotalRest is restKumak plus
                ' careKumak; for example, 120,000 + 30,000 shows 150,000.
                restKumak = modPaymentBatchWork.restKumakSeek(Chart, careKumak, snbR.Ymd, 1, True, 0, 0, "")
                depositRest = modPaymentBatchWork.depositRestSeek("0", Chart, 0, snbR.Ymd, True)     '보증금
                depositJRest = modPaymentBatchWork.depositRestSeek("1", Chart, 0, snbR.Ymd, True)    '선납금
                TotalRest = restKumak + careKumak

                .Cells(RowPo, .Columns("보증금(현재)").Index).Value = Format(depositRest, "#,###")
                .Cells(RowPo, .Columns("선납금액(현재)").Index).Value = Format(depositJRest, "#,###")
                .Cells(RowPo, .Columns("진료비(현재)").Index).Value = Format(restKumak, "#,###")
                .Cells(RowPo, .Columns("케어금액(현재)").Index).Value = Format(careKumak, "#,###")
                .Cells(RowPo, .Columns("합계(현재)").Index).Value = Format(TotalRest, "#,###")

                ' Per-batch detail is added after the batch line is filled. Mode 1 then runs with
                ' the batch's own chart and Ymd.
                snBatchListSeek(snbR, RowPo)
                Call snbmBatchList(RowPo, snbR.Chart, 1, snbR.Ymd, StrYm)
            Next
        End With

        ' Released before the final mode 2 call, which needs only RowPo, the chart and StrYm.
        snbA = Nothing

        '퇴원
        snbmBatchList(RowPo, Chart, 2, "", StrYm)
    End Sub
End Class

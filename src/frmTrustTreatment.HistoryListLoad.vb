Imports pelnodexModCommon

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Fills the history sheet from one query that stacks three row kinds, each with a tl_index of
    ''' 1, 2 or 3, newest date first. Rows are grouped by date, type, jinchal, admission date and dp
    ''' code. Each new group gets a blue header row, then each kept row gets a detail row below it.
    ''' Rows with any other index or an empty code produce no sheet row.
    ''' </summary>
    Private Sub trustHistoryLoad(Chart As String, Ymd As String, Optional nextHistory As Boolean = False)
        Dim SQL As String
        Dim dt As DataTable
        Dim j As Integer = 0
        Dim tlYmd As String = ""
        Dim tlYuhyung As String = ""
        Dim tlJinchal As String = ""
        Dim tlIbymd As String = ""
        Dim Code As String = ""
        Dim Myung As String = ""
        Dim gubun As String = ""
        Dim ilto As Double = 0
        Dim haesu As Integer = 0
        Dim chongto As Integer = 0
        Dim tlMaster As String = ""
        Dim tlMaster0 As String = ""
        Dim tlAuto As Double
        Dim tlIndex As String
        Dim Gu As String = ""
        Dim tlDpcode As String = ""
        Dim tlDpyoyangkiho As String = ""
        SQL = " SELECT * FROM ( "
        SQL += vbLf + treatmentSql(Chart, Ymd, nextHistory)
        SQL += vbLf + " UNION ALL "
        SQL += vbLf + diseaseSql(Chart, Ymd, nextHistory)
        SQL += vbLf + " UNION ALL "
        SQL += vbLf + memoSql(Chart, Ymd, nextHistory)
        SQL += vbLf + " ) tbl "
        ' The group fields are sorted ahead of everything else, so rows of one group are adjacent,
        ' which the header check at tlMaster depends on; dup is only the final tie-breaker.
        SQL += vbLf + " ORDER BY tl_ymd DESC, tl_yuhyung, tl_jinchal, tl_dpcode, tl_dpyoyangkiho, tl_index, dup "
        dt = modCommon.My_SELECT(modCommon.myCon, SQL, modCommon.WSREC.DBDir)
        ' With no rows the sheet is left exactly as it was.
        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing
            Exit Sub
        End If

        ' j holds the last written row, so it starts at -1 and every header or detail row advances
        ' it before writing.
        j = -1
        With sprHistory.Sheets(0)
            Dim ColEnd = Function(colName As String) .Columns(colName).Index
            ' Each source row yields at most two sheet rows, a header and a detail, so twice the
            ' row count plus 100 is enough; with 10 rows, 120 rows are added.
            Dim RowAdd = dt.Rows.Count * 2 + 100
            .RowCount += RowAdd
            For Each dr As DataRow In dt.Rows

                tlAuto = CDbl(Trim(dr("tl_auto") & ""))
                tlYmd = Trim(dr("tl_ymd") & "")
                tlYuhyung = Trim(dr("tl_yuhyung") & "")
                tlJinchal = Trim(dr("tl_jinchal") & "")
                tlIbymd = Trim(dr("tl_ibymd") & "")
                tlDpcode = Trim(dr("tl_dpcode") & "")
                tlDpyoyangkiho = Trim(dr("tl_dpyoyangkiho") & "")
                tlIndex = Trim(dr("tl_index") & "")
                ' The index decides which columns this row carries. Continue For on an empty code
                ' skips the row before the header check, so a group whose codes are all empty gets
                ' no header.
                Select Case Trim(tlIndex)
                    Case "1"
                        ' Dots are removed here, and one is put back after the third character on
                        ' display, so "AB.C12" is shown as "ABC.12"; codes of three characters or
                        ' fewer are shown as they are.
                        Code = Replace(Trim(dr("code") & ""), ".", "")
                        If Trim(Code) = "" Then Continue For
                        Myung = Trim(dr("myung") & "")
                        Gu = Trim(dr("ilto") & "")
                    Case "2"
                        Code = Trim(dr("code") & "")
                        If Trim(Code) = "" Then Continue For
                        Myung = Trim(dr("myung") & "")
                        gubun = Trim(dr("gu") & "")
                        ilto = 0
                        ' Non-numeric amounts stay at 0 instead of raising. All three are reset
                        ' for every row, so nothing carries over from the previous index-2 row.
                        If IsNumeric(dr("ilto")) Then ilto = CDbl(dr("ilto"))
                        haesu = 0
                        If IsNumeric(dr("haesu")) Then haesu = dr("haesu")
                        chongto = 0
                        If IsNumeric(dr("chongto")) Then chongto = dr("chongto")
                    Case "3"
                        Code = Trim(dr("code") & "")
                        If Trim(Code) = "" Then Continue For
                        Myung = Trim(dr("myung") & "")
                    Case Else
                        Continue For
                End Select
                ' The group key joins the five fields with no separator. tl_dpyoyangkiho and
                ' tl_index are sorted on but are not part of it, so rows that differ only there
                ' share one header.
                tlMaster = tlYmd + tlYuhyung + tlJinchal + tlIbymd + tlDpcode
                ' tlMaster0 starts empty, so the first kept row opens a group unless all five
                ' fields are blank.
                If Trim(tlMaster0) <> Trim(tlMaster) Then
                    j += 1
                    ' The header text spans from 코드 over the following columns and stops one
                    ' column short of the last; columns left of 코드 stay separate cells.
                    .AddSpanCell(j, ColEnd("코드"), 1, .ColumnCount - ColEnd("코드") - 1)
                    ' The header reads the date as yyyy년 mm월 dd일, the type name from
                    ' yuhyungNameSeek, jinchal, the admission date as yyyy-mm-dd, the dp code and
                    ' dp_yoyangkiho, separated by slashes.
                    .Cells(j, ColEnd("코드")).Value = Format(Val(tlYmd), "0000년 00월 00일") + "/" +
                                                            yuhyungNameSeek(tlYuhyung) + "/" +
                                                            tlJinchal + "/" +
                                                            Format(Val(tlIbymd), "0000-00-00") + "/" +
                                                            tlDpcode + "/" + tlDpyoyangkiho


                    .Cells(j, ColEnd("일자")).Value = tlYmd
                    ' 구분 "0" marks a header row, while detail rows carry their tl_index there. The
                    ' row Tag keeps the tl_auto of the first row read for the group.
                    .Cells(j, ColEnd("구분")).Value = "0"
                    .Rows(j).Tag = tlAuto
                    .Cells(j, 0, j, .ColumnCount - 1).BackColor = Color.PowderBlue
                    tlMaster0 = Trim(tlMaster)
                End If
                j += 1
                Select Case Trim(tlIndex)
                    Case "1"
                        .Cells(j, ColEnd("코드")).Value = If(Len(Code) > 3, Strings.Left(Code, 3) + "." + Mid(Code, 4), Code)
                        .Cells(j, ColEnd("명칭")).Value = Myung
                        .Cells(j, ColEnd("일투")).Value = Gu
                        ' Index 1 rows are green and index 3 rows purple; index 2 rows keep the
                        ' sheet's default color.
                        .Cells(j, 0, j, .ColumnCount - 1).ForeColor = Color.Green
                    Case "2"
                        .Cells(j, ColEnd("코드")).Value = Code
                        .Cells(j, ColEnd("명칭")).Value = Myung
                        .Cells(j, ColEnd("G")).Value = gubun
                        .Cells(j, ColEnd("일투")).Value = ilto
                        .Cells(j, ColEnd("D")).Value = haesu
                        .Cells(j, ColEnd("총")).Value = chongto
                    Case "3"
                        .Cells(j, ColEnd("코드")).Value = Code
                        .Cells(j, ColEnd("명칭")).Value = Myung
                        .Cells(j, 0, j, .ColumnCount - 1).ForeColor = Color.Purple
                End Select

                ' Every detail row repeats its date and index, so any row can be classified
                ' without looking back to its header.
                .Cells(j, ColEnd("일자")).Value = tlYmd
                .Cells(j, ColEnd("구분")).Value = tlIndex
            Next

        End With
        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Reads the date picker as yyyyMMdd, the same eight-digit form the queries compare with tl_ymd
    ''' and it_ibymd. Tab 1 shows saved records of that date; any other tab shows the patient list.
    ''' </summary>
    Private Sub listLoad()

        Dim Ymd As String = Format(dtpYmd.Value, "yyyyMMdd")
        Select Case tabList.SelectedTabIndex
            Case 1
                trustListLoad(Ymd)
            Case Else
                ibwonListLoad(Ymd)

        End Select
    End Sub


    ''' <summary>
    ''' Lists patients who have a matching ich row on the given date and are not cancelled. Any
    ''' saved trustlist record of that date is attached through a left join, so patients without one
    ''' still appear.
    ''' </summary>
    Private Function ibwonListLoad(Ymd As String) As Boolean
        Dim dt As DataTable = Nothing
        Dim SQL As String
        Dim j As Integer = 0
        Dim trustListR As trustListRecord = Nothing
        Dim BscodeJinchal As String = ""
        Dim BsCode As String = ""
        With sprIbwonList.ActiveSheet
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With
        SQL = "SELECT it_chart, ch_yuhyung, it_ibymd, it_suname, it_sex, it_birthday, ch_saup, tl_dpgubun, tl_dpcode, tl_dpyoyangkiho, tl_dpindex, tl_dockind, tl_docmeonheo, tl_auto, "
        ' Takes the latest bsh row dated on or before Ymd for the same chart and admission.
        ' bsh_bscode is padded to 9 characters and bsh_jinchal is appended, so the two parts sit
        ' at fixed positions.
        SQL += " (SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '" + Ymd + "' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal"
        SQL += vbLf + "FROM it "
        ' ich is left-joined, but the WHERE clause compares ch_startymd, which is null when
        ' nothing matches, so patients with no qualifying ich row drop out.
        SQL += vbLf + " LEFT OUTER JOIN ich ON it_chart = ch_chart AND it_ibymd = ch_ibymd AND it_auto = ch_itauto AND ch_kwamok < '80' AND ch_dc <> '1' AND ch_jabo < '2' "
        SQL += vbLf + " LEFT OUTER JOIN trustlist ON tl_chart = it_chart AND tl_ibymd = it_ibymd AND tl_ymd = '" + Ymd + "' AND tl_dc <> '1' "
        SQL += vbLf + " WHERE it_chart <> ''"
        SQL += vbLf + "  AND it_dc <> '1' "
        ' For it_gubun other than '2', an empty ch_endymd counts as open-ended. For '2' the end
        ' date must be on or after Ymd, and an empty string sorts before any eight-digit date, so
        ' an empty end excludes the row.
        SQL += vbLf + "  AND (( it_gubun <> '2' AND it_ibymd <= '" + Ymd + "' AND ( ch_startymd <= '" + Ymd + "' AND ( ch_endymd = '' OR  ch_endymd >= '" + Ymd + "' )))"
        SQL += vbLf + "   OR ( it_gubun = '2' AND it_ibymd <= '" + Ymd + "' AND ch_startymd <= '" + Ymd + "' AND  ch_endymd >= '" + Ymd + "' ))"
        SQL += vbLf + " ORDER BY it_chart, it_ibymd "
        dt = modCommon.My_SELECT(modCommon.myCon, SQL, modCommon.WSREC.DBDir)
        ' The sheet was already emptied above, so an empty result leaves a blank list and returns
        ' False.
        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing
            Return False
        End If

        j = -1
        With sprIbwonList.Sheets(0)
            .RowCount = dt.Rows.Count
            For Each dr As DataRow In dt.Rows
                j += 1
                trustListR = tlReadFromDrList(dr, Ymd)
                listSpreadInsert(sprIbwonList, 0, j, trustListR)
            Next
        End With

        dt.Dispose()
        dt = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Lists only saved, non-cancelled trustlist records of the date, in chart and admission order.
    ''' When there are none, the sheet is left emptied and the function returns False.
    ''' </summary>
    Private Function trustListLoad(Ymd As String) As Boolean
        Dim dt As DataTable = Nothing
        Dim SQL As String
        Dim j As Integer = 0
        Dim trustListR As trustListRecord = Nothing
        With sprEndList.ActiveSheet
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With
        SQL = "SELECT * FROM trustlist "
        SQL += vbLf + " WHERE tl_ymd = '" + Ymd + "'"
        SQL += vbLf + "  AND tl_dc <> '1' "
        SQL += vbLf + " ORDER BY tl_chart, tl_ibymd "
        dt = modCommon.My_SELECT(modCommon.myCon, SQL, modCommon.WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing
            Return False
        End If

        j = -1
        With sprEndList.Sheets(0)
            .RowCount = dt.Rows.Count
            For Each dr As DataRow In dt.Rows
                j += 1
                trustListR = tlReadFromDr(dr)
                listSpreadInsert(sprEndList, 0, j, trustListR)
            Next
        End With

        dt.Dispose()
        dt = Nothing

        Return True
    End Function
    ''' <summary>
    ''' Writes one record into the given row and finds each column by its header name. Columns can
    ''' be reordered without changing this code, but a name missing from the sheet fails the lookup.
    ''' </summary>
    Private Sub listSpreadInsert(sprList As FarPoint.Win.Spread.FpSpread, Sheet As Integer, Row As Integer, otlR As trustListRecord)
        Dim myung As String = ""

        With sprList.Sheets(Sheet)
            Dim colPos = Function(colName As String) .Columns(colName).Index

            .Cells(Row, colPos("차트번호")).Value = Trim(otlR.Chart)
            .Cells(Row, colPos("유형")).Value = Trim(otlR.Yuhyung)
            .Cells(Row, colPos("수진자명")).Value = Trim(otlR.Suname)
            .Cells(Row, colPos("성")).Value = Trim(otlR.Sex)
            .Cells(Row, colPos("나이")).Value = Trim(otlR.Age)
            .Cells(Row, colPos("입원일자")).Value = Format(Val(otlR.Ibymd), "0000-00-00")
            .Cells(Row, colPos("병실")).Value = Format(Val(otlR.bsCode), "000/0000/00")
            .Cells(Row, colPos("위탁코드")).Value = Trim(otlR.dpCode)
            ' myung is handed to dpYoyangkihoSeek, and whatever it holds afterwards fills the name
            ' column beside the returned code.
            .Cells(Row, colPos("위탁기관")).Value = modCommon.dpYoyangkihoSeek(otlR.dpGubun, otlR.dpCode, , myung)
            .Cells(Row, colPos("위탁기관명칭")).Value = myung
            .Cells(Row, colPos("면허종류")).Value = Trim(otlR.docKind)
            .Cells(Row, colPos("면허번호")).Value = Trim(otlR.docMeonheo)
            .Cells(Row, colPos("사업")).Value = Trim(otlR.Saup)
            .Cells(Row, colPos("진찰")).Value = Trim(otlR.Jinchal)
            .Cells(Row, colPos("Auto")).Value = otlR.Auto
            ' Only sheet 0 is colored: rows whose record has Auto above 0 turn blue. Other rows
            ' keep the default color, because both list loaders empty the sheet first.
            Select Case Sheet
                Case 0
                    If otlR.Auto > 0 Then
                        .Cells(Row, 0, Row, .ColumnCount - 1).ForeColor = Color.Blue
                    End If

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Returns the non-cancelled record with this tl_auto, or a freshly initialized record when
    ''' none is found.
    ''' </summary>
    Private Function tlReadFromAuto(tlAuto As Double) As trustListRecord
        Dim dt As DataTable = Nothing
        Dim SQL As String
        Dim tlR As trustListRecord = Nothing
        tlR.Initialize()

        SQL = " SELECT * FROM trustlist "
        SQL += " WHERE tl_auto = " & tlAuto & " "
        SQL += " AND tl_dc <> '1' "

        dt = modCommon.My_SELECT(modCommon.myCon, SQL, modCommon.WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            tlR = tlReadFromDr(dt.Rows(0))
        End If
        dt.Dispose()
        dt = Nothing
        Return tlR
    End Function

    ''' <summary>
    ''' Looks up the saved record that matches the given saup, chart, type, jinchal and date.
    ''' Department and index narrow the match only when they are not blank. The query has no ORDER
    ''' BY, so with several matches the first row returned is used. With no match, the input record
    ''' comes back unchanged and the caller keeps its own values.
    ''' </summary>
    Private Function tlReadFromChart(ntlR As trustListRecord) As trustListRecord
        Dim dt As DataTable = Nothing
        Dim SQL As String
        Dim tlR As trustListRecord = Nothing
        tlR.Initialize()

        SQL = " SELECT * FROM trustlist "
        SQL += " WHERE tl_saup = '" + ntlR.Saup + "' "
        SQL += " AND tl_chart = '" + ntlR.Chart + "' "
        SQL += " AND tl_yuhyung = '" + ntlR.Yuhyung + "' "
        SQL += " AND tl_jinchal = '" + ntlR.Jinchal + "' "
        SQL += " AND tl_ymd = '" + ntlR.Ymd + "' "
        If Trim(ntlR.dpCode) <> "" Then
            SQL += " AND tl_dpgubun = '" + ntlR.dpGubun + "' " +
                   " AND tl_dpcode = '" + ntlR.dpCode + "' "
        End If

        If Trim(ntlR.dpIndex) <> "" Then
            SQL += " AND tl_dpindex = '" + ntlR.dpIndex + "' "
        End If

        SQL += " AND tl_dc <> '1' "

        dt = modCommon.My_SELECT(modCommon.myCon, SQL, modCommon.WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            tlR = ntlR
        Else
            tlR = tlReadFromDr(dt.Rows(0))
        End If
        dt.Dispose()
        dt = Nothing
        Return tlR
    End Function
    ''' <summary>
    ''' Copies one trustlist row into a record and trims each column. Appending "" turns nulls into
    ''' empty strings, except for tl_auto, which is converted directly.
    ''' </summary>
    Private Function tlReadFromDr(dR As DataRow) As trustListRecord
        Dim tlR As trustListRecord = Nothing
        tlR.Initialize()
        tlR.Auto = CDbl(dR("tl_auto"))
        tlR.Saup = Trim(dR("tl_saup") & "")
        tlR.Chart = Trim(dR("tl_chart") & "")
        tlR.Yuhyung = Trim(dR("tl_yuhyung") & "")
        tlR.Jinchal = Trim(dR("tl_jinchal") & "")
        tlR.Ymd = Trim(dR("tl_ymd") & "")
        tlR.Ibymd = Trim(dR("tl_ibymd") & "")
        tlR.Suname = Trim(dR("tl_suname") & "")
        tlR.Sex = Trim(dR("tl_sex") & "")
        tlR.Age = Trim(dR("tl_age") & "")
        tlR.bsCode = Trim(dR("tl_bscode") & "")
        tlR.dpGubun = Trim(dR("tl_dpgubun") & "")
        tlR.dpCode = Trim(dR("tl_dpcode") & "")
        tlR.dpIndex = Trim(dR("tl_dpindex") & "")
        ' Whole values outside 1 to 4, and blank or non-numeric text, become "0", the first
        ' cmbDpIndex item; both "7" and "" give "0".
        If Val(tlR.dpIndex) < 1 Or Val(tlR.dpIndex) > 4 Then tlR.dpIndex = "0"
        tlR.docKind = Trim(dR("tl_dockind") & "")
        tlR.docMeonheo = Trim(dR("tl_docmeonheo") & "")
        tlR.Dc = Trim(dR("tl_dc") & "")
        tlR.inUser = Trim(dR("tl_inuser") & "")
        tlR.upUser = Trim(dR("tl_upuser") & "")
        tlR.dcUser = Trim(dR("tl_dcuser") & "")
        tlR.inDate = Trim(dR("tl_indate") & "")
        tlR.upDate = Trim(dR("tl_update") & "")
        tlR.dcDate = Trim(dR("tl_dcdate") & "")
        tlR.Etc1 = Trim(dR("tl_etc1") & "")
        tlR.Etc2 = Trim(dR("tl_etc2") & "")
        tlR.Etc3 = Trim(dR("tl_etc3") & "")
        tlR.Etc4 = Trim(dR("tl_etc4") & "")
        tlR.Etc5 = Trim(dR("tl_etc5") & "")
        Return tlR
    End Function

End Class

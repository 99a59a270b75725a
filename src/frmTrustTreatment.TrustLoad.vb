' Loads one trust-treatment day for a chart from MySQL into the form's record and its spreadsheet
' grids, and builds history queries over earlier days. trustChartLoad drives the flow: it may
' replace the admission date, fills the base display and sets up the treatment sheet, and then,
' for a saved record (Auto not 0), reads the highest dup and seq numbers and the treatment,
' disease and memo rows. History and totals load last. Each loader reads rows ordered by dup,
' skips rows whose dc flag is '1', stores each row in the record's array from slot 1 and inserts
' it into its grid from row 0. Every string value passes through SqlText before it is joined into
' SQL.
Imports pelnodexModCommon.ModCommon
Imports FarPoint.Win.Spread
Imports Newtonsoft
Imports ConvenientLib
Imports MySql.Data.MySqlClient

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Nothing becomes an empty string, so callers can pass unset fields. Other text goes through
    ''' MySqlHelper.EscapeString, so a quote inside a chart number or date cannot end the quoted SQL
    ''' literal early.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Returns the highest tt_dup for one list record, chart and date. It returns 0 when nothing
    ''' matches: MAX then gives a single NULL row, which the IsDBNull test catches. For example,
    ''' dups 1, 2 and 5 give 5.
    ''' </summary>
    Private Function ttMaxDupSeek(ByVal tlAuto As Double, ByVal Chart As String, ByVal Ymd As String) As Integer
        ttMaxDupSeek = 0
        Dim allDS As DataTable

        Dim SQL As String = " SELECT MAX(tt_dup) AS maxdup FROM trusttreatment "
        SQL += " WHERE tt_tlauto = " & tlAuto & " "
        SQL += " AND tt_chart = '" & SqlText(Chart) & "' "
        SQL += " AND tt_ymd = '" & SqlText(Ymd) & "' "

        allDS = My_SELECT(myCon, SQL, WSREC.DBDir)
        If allDS.Rows.Count < 1 Then
            Exit Function
        Else
            If IsDBNull(allDS.Rows(0)("maxdup")) Then
                Exit Function
            Else
                ttMaxDupSeek = allDS.Rows(0)("maxdup")
            End If
        End If
    End Function

    ''' <summary>
    ''' Same pattern as ttMaxDupSeek but for tt_seq. trustChartLoad later raises the result to at
    ''' least the dup maximum.
    ''' </summary>
    Private Function ttMaxSeqSeek(ByVal tlAuto As Double, ByVal Chart As String, ByVal Ymd As String) As Integer
        ttMaxSeqSeek = 0
        Dim allDS As DataTable

        Dim SQL As String = " SELECT MAX(tt_seq) AS maxseq FROM trusttreatment "
        SQL += " WHERE tt_tlauto = " & tlAuto & " "
        SQL += " AND tt_chart = '" & SqlText(Chart) & "' "
        SQL += " AND tt_ymd = '" & SqlText(Ymd) & "' "

        allDS = My_SELECT(myCon, SQL, WSREC.DBDir)
        If allDS.Rows.Count < 1 Then
            Exit Function
        Else
            If IsDBNull(allDS.Rows(0)("maxseq")) Then
                Exit Function
            Else
                ttMaxSeqSeek = allDS.Rows(0)("maxseq")
            End If
        End If
    End Function

    ''' <summary>
    ''' Finds an admission that started on or before Ymd and either has a blank end date or ends on
    ''' or after Ymd. Dates compare as strings, so they must share one sortable width. When several
    ''' admissions match, DESC order plus row 0 picks the latest start. For example, admissions
    ''' starting 20230101 (ended 20230110) and 20230201 (open), with Ymd 20230205, return 20230201.
    ''' No match returns "".
    ''' </summary>
    Public Function ibwonDateSeek(ByVal Chart As String, ByVal Ymd As String) As String
        Dim allDS As DataTable

        Dim SQL As String = " SELECT it_ibymd FROM it "
        SQL += " WHERE it_chart = '" & SqlText(Chart) & "' "
        SQL += " AND it_ibymd <= '" & SqlText(Ymd) & "' "
        SQL += " AND ( it_teymd = '' OR ( it_teymd <> '' AND it_teymd >= '" & SqlText(Ymd) & "' )) "
        SQL += " ORDER BY it_ibymd DESC "

        allDS = My_SELECT(myCon, SQL, WSREC.DBDir)
        If allDS.Rows.Count < 1 Then
            ibwonDateSeek = ""
        Else
            ibwonDateSeek = Trim(allDS.Rows(0)("it_ibymd") & "")
        End If
        allDS = Nothing
    End Function

    Private Sub trustChartLoad(ByRef otlR As trustListRecord)
        ' False while the grids and totals fill; an early exit sets it back, so the date, combos
        ' and tabs still answer.
        formLoaded = False
        ' Only an unsaved record gets a new admission date, and only when its stored admission
        ' date sorts after the visit date as trimmed text.
        If otlR.Auto = 0 Then
            If Trim(otlR.Ibymd) > Trim(otlR.Ymd) Then
                ' A day with no admission leaves the record's own admission date as it was.
                Dim Ibymd As String = ibwonDateSeek(otlR.Chart, otlR.Ymd)
                If Trim(Ibymd) = "" Then
                    MsgBox("해당일자에 입원기록이 없습니다.!!", vbInformation, "예 시 회 사 (주)")
                    formLoaded = True
                    Exit Sub
                End If
                otlR.Ibymd = Ibymd
            End If
        End If
        otlR.Symd = ichStartymdSeek(ttlR.Chart, ttlR.Ibymd, ttlR.Yuhyung, ttlR.Ymd)
        ' Runs only when docMeonheo is blank, so a record that already has one keeps it.
        If Trim(otlR.docMeonheo) = "" Then
            JinchalCheck2(otlR.Jinchal, otlR.Ymd, otlR.docKind, otlR.docMeonheo, "", "")
        End If
        baseDisplay(otlR)
        ' Runs before the loaders, so the treatment sheet is set up for this date and Yuhyung
        ' before any rows go in.
        sprEvent.Setting(sprTreatment, 0, 0, otlR.Ymd, isHanbang, otlR.Yuhyung)
        If otlR.Auto = 0 Then
            ' A new record starts its dup and seq numbering from zero.
            otlR.TreatmentDup = 0
            otlR.ttSeq = 0
        Else
            otlR.TreatmentDup = ttMaxDupSeek(otlR.Auto, otlR.Chart, otlR.Ymd)
            otlR.ttSeq = ttMaxSeqSeek(otlR.Auto, otlR.Chart, otlR.Ymd)
            ' Keeps seq from falling below dup. For example, dup 7 and seq 4 give seq 7, so any
            ' number issued later is above both.
            If otlR.ttSeq < otlR.TreatmentDup Then otlR.ttSeq = otlR.TreatmentDup
            trustTreatmentLoad(otlR)
            trustDiseaseLoad(otlR)
            trustMemoLoad(otlR)
        End If
        ' History and totals load for new and saved records alike.
        trustHistoryLoad(otlR.Chart, otlR.Ymd, False)
        totalCalculate()

        formLoaded = True
    End Sub

    Private Sub trustTreatmentLoad(otlR As trustListRecord)
        Dim gs As SheetView
        Dim i As Integer = 0
        Dim l As Integer = 0
        Dim allDS As DataTable
        Dim SQL As String

        SQL = " SELECT * FROM trusttreatment "
        SQL += vbLf & " LEFT OUTER JOIN ys ON ys_code = tt_yscode  "
        ' The jk join keeps only the jk row with the latest jk_ymd on or before the visit date, so
        ' each treatment gets the rate in force that day. LIMIT 1 keeps it to one row.
        SQL += vbLf & " LEFT OUTER JOIN jk ON jk_code = tt_yscode AND jk_ymd = ( SELECT jk_ymd FROM jk WHERE jk_code = tt_yscode AND jk_ymd <= '" & SqlText(otlR.Ymd) & "' ORDER BY jk_ymd DESC LIMIT 1 )  "
        SQL += vbLf & " WHERE tt_tlauto = " & otlR.Auto & " "
        SQL += vbLf & " AND tt_chart = '" & SqlText(otlR.Chart) & "' "
        SQL += vbLf & " AND tt_ymd = '" & SqlText(otlR.Ymd) & "' "
        SQL += vbLf & " AND tt_dc <> '1' "
        SQL += vbLf & " ORDER BY tt_dup ASC "

        allDS = My_SELECT(myCon, SQL, WSREC.DBDir)
        ' An empty result exits before the grid is touched, so the grid's row count stays as it
        ' was.
        If allDS.Rows.Count < 1 Then
            allDS.Dispose()
            allDS = Nothing
            Exit Sub
        End If

        i = -1
        gs = Me.sprTreatment.Sheets(0)
        Dim ttR As trustTreatmentRecord
        l = allDS.Rows.Count
        ' The grid keeps at least 999 rows and grows only past that. For example, 1200 rows give
        ' 1200, while 40 rows still give 999.
        If l > 999 Then
            gs.RowCount = l
        Else
            gs.RowCount = 999
        End If
        ' The array is sized l + 1, so slots 1..l hold the rows. Because i starts at -1, the first
        ' row goes to grid row 0 and array slot 1.
        ReDim Preserve otlR.TreatmentRecords(l)
        For Each dRow As DataRow In allDS.Rows
            i += 1
            ttR = ttReadFromDr(dRow)
            ttR.Yakgu = Trim(dRow("ys_yakgu") & "") 'EMR프로젝트 추가

            ' Gasan comes from a jk column chosen by Yuhyung: "07" uses jbgasan, "08" uses
            ' sjgasan, and any other value uses bogasan. A treatment with no jk match gets ""
            ' through the & "" concatenation.
            Select Case Trim(otlR.Yuhyung)
                Case "07"
                    ttR.Gasan = Trim(dRow("jk_jbgasan") & "")
                Case "08"
                    ttR.Gasan = Trim(dRow("jk_sjgasan") & "")
                Case Else
                    ttR.Gasan = Trim(dRow("jk_bogasan") & "")
            End Select

            ' Defaults to 1 and changes only when ys_ilto holds numeric text. A null value or a
            ' missing ys row keeps 1.
            ttR.baseIlto = 1 'EMR프로젝트 추가
            If IsNumeric(Trim(dRow("ys_ilto") & "")) Then
                ttR.baseIlto = CDec(Trim(dRow("ys_ilto") & ""))
            End If
            otlR.TreatmentRecords(i + 1) = ttR
            treatmentSpreadInsert(ttR, i)
        Next

        allDS.Dispose()
        allDS = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same steps as trustTreatmentLoad without the code joins, and keeps the disease grid
    ''' at a minimum of 30 rows.
    ''' </summary>
    Private Sub trustDiseaseLoad(otlR As trustListRecord)
        Dim gs As SheetView
        Dim i As Integer = 0
        Dim l As Integer = 0
        Dim allDS As DataTable
        Dim SQL As String

        SQL = " SELECT * FROM trustdisease "
        SQL += " WHERE td_tlauto = " & otlR.Auto & " "
        SQL += " AND td_chart = '" & SqlText(otlR.Chart) & "' "
        SQL += " AND td_ymd = '" & SqlText(otlR.Ymd) & "' "
        SQL += " AND td_dc <> '1' "
        SQL += " ORDER BY td_dup ASC "

        allDS = My_SELECT(myCon, SQL, WSREC.DBDir)
        If allDS.Rows.Count < 1 Then
            allDS.Dispose()
            allDS = Nothing
            Exit Sub
        End If

        i = -1
        gs = Me.sprDisease.Sheets(0)
        Dim tdR As trustDiseaseRecord
        l = allDS.Rows.Count
        If l > 30 Then
            gs.RowCount = l
        Else
            gs.RowCount = 30
        End If
        ReDim Preserve otlR.DiseaseRecords(l)
        For Each dRow As DataRow In allDS.Rows
            i += 1
            tdR = tdReadFromDr(dRow)
            otlR.DiseaseRecords(i + 1) = tdR
            diseaseSpreadInsert(tdR, i)
        Next

        allDS.Dispose()
        allDS = Nothing
    End Sub

    ''' <summary>
    ''' The memo grid is sized to exactly the number of rows found, with no minimum. An empty result
    ''' leaves it unchanged.
    ''' </summary>
    Private Sub trustMemoLoad(otlR As trustListRecord)
        Dim gs As SheetView
        Dim i As Integer = 0
        Dim l As Integer = 0
        Dim allDS As DataTable
        Dim SQL As String

        SQL = " SELECT * FROM trustmemo "
        SQL += " WHERE tm_tlauto = " & otlR.Auto & " "
        SQL += " AND tm_chart = '" & SqlText(otlR.Chart) & "' "
        SQL += " AND tm_ymd = '" & SqlText(otlR.Ymd) & "' "
        SQL += " AND tm_dc <> '1' "
        SQL += " ORDER BY tm_dup ASC "

        allDS = My_SELECT(myCon, SQL, WSREC.DBDir)
        If allDS.Rows.Count < 1 Then
            allDS.Dispose()
            allDS = Nothing
            Exit Sub
        End If

        i = -1
        gs = Me.sprMemo.Sheets(0)
        Dim tmR As trustMemoRecord
        l = allDS.Rows.Count
        gs.RowCount = l
        ReDim Preserve otlR.MemoRecords(l)
        For Each dRow As DataRow In allDS.Rows
            i += 1
            tmR = tmReadFromDr(dRow)
            otlR.MemoRecords(i + 1) = tmR
            memoSpreadInsert(tmR, i)
        Next

        allDS.Dispose()
        allDS = Nothing
    End Sub

    ''' <summary>
    ''' The subquery picks up to 20 of the chart's latest distinct list dates. With nextHistory set
    ''' it uses &lt; instead of &lt;=, which drops the given date itself. The LEFT JOIN keeps list
    ''' rows that have no treatment, and those come back with null dup and code.
    ''' </summary>
    Private Function treatmentSql(Chart As String, Ymd As String, Optional nextHistory As Boolean = False) As String
        Dim wSql As String

        wSql = ""
        ' tl_index '2' tags these rows as treatments. The disease and memo queries use '1' and '3'
        ' with the same column aliases, so all three return one column list.
        wSql = "SELECT a.tl_auto, a.tl_ymd, a.tl_yuhyung, a.tl_jinchal, a.tl_ibymd, a.tl_dpcode, a.tl_dpyoyangkiho, '2' AS tl_index, tt_dup AS dup, tt_yscode AS code, tt_ysmyung AS myung, tt_gu AS gu, tt_ilto AS ilto, tt_haesu AS haesu, tt_chongto AS chongto "
        wSql += vbLf & " FROM trustlist a "
        wSql += vbLf & " INNER JOIN (SELECT DISTINCT tl_ymd AS tl_ymd FROM trustlist WHERE tl_chart = '" & SqlText(Chart) & "' AND tl_ymd " & IIf(nextHistory, " < '", " <= '") & SqlText(Ymd) & "' AND tl_dc <> '1' ORDER BY tl_ymd DESC LIMIT 20) b ON a.tl_ymd = b.tl_ymd "
        wSql += vbLf & " LEFT OUTER JOIN trusttreatment ON a.tl_auto = tt_tlauto AND a.tl_chart = tt_chart AND a.tl_ymd = tt_ymd AND tt_dc <> '1' "
        wSql += vbLf & " WHERE a.tl_chart = '" & SqlText(Chart) & "' "
        ' With nextHistory off, this matches the subquery's bound; with it on, the subquery has
        ' already excluded the given date.
        wSql += vbLf & "  AND a.tl_ymd <= '" & SqlText(Ymd) & "' "
        wSql += vbLf & "  AND a.tl_dc <> '1' "

        treatmentSql = wSql

    End Function

    Private Function diseaseSql(Chart As String, Ymd As String, Optional nextHistory As Boolean = False) As String
        Dim wSql As String

        wSql = ""
        ' Disease fields are mapped onto the shared aliases: part becomes gu, specialcode becomes
        ' ilto, result becomes haesu and sanghae becomes chongto.
        wSql = "SELECT a.tl_auto, a.tl_ymd, a.tl_yuhyung, a.tl_jinchal, a.tl_ibymd, a.tl_dpcode, a.tl_dpyoyangkiho, '1' AS tl_index, td_dup AS dup, td_skcode AS code, td_skmyung AS myung, td_part AS gu, td_specialcode AS ilto, td_result AS haesu, td_sanghae AS chongto "
        wSql += vbLf & " FROM trustlist a "
        wSql += vbLf & " INNER JOIN (SELECT DISTINCT tl_ymd AS tl_ymd FROM trustlist WHERE tl_chart = '" & SqlText(Chart) & "' AND tl_ymd " & IIf(nextHistory, " < '", " <= '") & SqlText(Ymd) & "' AND tl_dc <> '1' ORDER BY tl_ymd DESC LIMIT 20) b ON a.tl_ymd = b.tl_ymd "
        wSql += vbLf & " LEFT OUTER JOIN trustdisease ON a.tl_auto = td_tlauto AND a.tl_chart = td_chart AND a.tl_ymd = td_ymd AND td_dc <> '1' "
        wSql += vbLf & " WHERE a.tl_chart = '" & SqlText(Chart) & "' "
        wSql += vbLf & "  AND a.tl_ymd <= '" & SqlText(Ymd) & "' "
        wSql += vbLf & "  AND a.tl_dc <> '1' "

        diseaseSql = wSql

    End Function

    Private Function memoSql(Chart As String, Ymd As String, Optional nextHistory As Boolean = False) As String
        Dim wSql As String

        wSql = ""
        ' Memo rows have no gu, ilto, haesu or chongto, so empty strings fill those aliases to
        ' keep the shared column list.
        wSql = "SELECT a.tl_auto, a.tl_ymd, a.tl_yuhyung, a.tl_jinchal, a.tl_ibymd, a.tl_dpcode, a.tl_dpyoyangkiho, '3' AS tl_index, tm_dup AS dup, tm_spcode AS code, tm_chamgo AS myung, '' AS gu, '' AS ilto, '' AS haesu, '' AS chongto "
        wSql += vbLf & " FROM trustlist a "
        wSql += vbLf & " INNER JOIN (SELECT DISTINCT tl_ymd AS tl_ymd FROM trustlist WHERE tl_chart = '" & SqlText(Chart) & "' AND tl_ymd " & IIf(nextHistory, " < '", " <= '") & SqlText(Ymd) & "' AND tl_dc <> '1' ORDER BY tl_ymd DESC LIMIT 20) b ON a.tl_ymd = b.tl_ymd "
        wSql += vbLf & " LEFT OUTER JOIN trustmemo ON a.tl_auto = tm_tlauto AND a.tl_chart = tm_chart AND a.tl_ymd = tm_ymd AND tm_dc <> '1' "
        wSql += vbLf & " WHERE a.tl_chart = '" & SqlText(Chart) & "' "
        wSql += vbLf & "  AND a.tl_ymd <= '" & SqlText(Ymd) & "' "
        wSql += vbLf & "  AND a.tl_dc <> '1' "
        ' This test sits in WHERE, after the LEFT JOIN, so a list date with no memo of spgubun '1'
        ' drops out entirely. The treatment and disease queries keep such dates with null values.
        wSql += vbLf & "  AND tm_spgubun = '1' "

        memoSql = wSql

    End Function

End Class

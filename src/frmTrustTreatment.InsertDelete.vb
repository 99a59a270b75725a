Imports ConvenientLib
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.csCombo
Imports DevComponents.DotNetBar
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports priveVik.modBill

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm


    ''' <summary>
    ''' Fills otmR from row Row of the memo grid's first sheet. Each column is found by its header
    ''' tag through MemoColumnLocator, which returns Sheet.Columns(tag).Index, so moving columns in
    ''' the grid does not change what is read. The TagConverter delegate lets colIndex("Auto") read
    ''' like an indexer. The function returns True after every field is copied.
    ''' </summary>
    Private Function spreadToMemo(Row As Integer, ByRef otmR As trustMemoRecord) As Boolean
        Dim locator As New MemoColumnLocator()
        locator.Sheet = sprMemo.Sheets(0)
        Dim colIndex As New TagConverter(Of String, Integer)(AddressOf locator.GetColumnIndex)

        With locator.Sheet
            otmR.Auto = NumericV(.Cells(Row, colIndex("Auto")), 0)
            otmR.tlAuto = NumericV(.Cells(Row, colIndex("tlAuto")), 0)
            ' The 구분 code is read from the cell's Tag rather than its Value, so the text the cell
            ' shows does not matter here.
            otmR.spGubun = SqlStr(Trim(.Cells(Row, colIndex("구분")).Tag), 0)
            otmR.spCode = SqlStr(Trim(.Cells(Row, colIndex("코드")).Value), 0)
            otmR.Chamgo = SqlStr(Trim(.Cells(Row, colIndex("참고사항")).Value), 0)
            otmR.ysCode = SqlStr(Trim(.Cells(Row, colIndex("약수가코드")).Value), 0)
            otmR.ysMyung = SqlStr(Trim(.Cells(Row, colIndex("약수가명칭")).Value), 0)
            ' Auto and tlAuto come from the grid, so a row loaded from the table carries its keys
            ' back and is later saved by UPDATE rather than inserted again.
            otmR.Seq = NumericV(.Cells(Row, colIndex("순번")), 0)
            otmR.inUser = Trim(.Cells(Row, colIndex("User")).Value)
            ' A hidden row is marked with Dc "1", the same marker tmDelete writes to tm_dc. A
            ' visible row keeps whatever Dc Initialize gave it.
            If Not .Rows(Row).Visible Then otmR.Dc = "1"
        End With
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds otlR.MemoRecords from every grid row up to the last one holding data. Slot 0 is
    ''' allocated but left empty, and the memos sit at indexes 1..n. Dup is both the array index and
    ''' the tm_dup stored with the memo. For example, data in rows 0 to 2 gives an array of length
    ''' 4, with Dup 1, 2 and 3 in slots 1 to 3. It returns False for an empty sheet and otherwise
    ''' True.
    ''' </summary>
    Private Function spreadToMemos(ByRef otlR As trustListRecord) As Boolean
        Dim Row As Integer = 0
        Dim otmR As New trustMemoRecord
        Dim Dup As Integer = 0
        Dim Valid As Boolean = False


        ' Clearing before ReDim Preserve drops the previous memos, so nothing from an earlier call
        ' survives.
        otlR.MemoRecords = Nothing
        ReDim Preserve otlR.MemoRecords(0)
        With sprMemo.Sheets(0)
            If .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Return False

            For Row = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)


                ' The one otmR variable is reused for every row, so it is re-initialised first to
                ' keep one row's fields from carrying into the next.
                otmR.Initialize()
                If Not spreadToMemo(Row, otmR) Then Continue For

                Valid = True
                Dup += 1

                ' Chart and Ymd come from the parent list record, not from the grid, so every memo
                ' is tied to the parent's patient and date.
                otmR.Chart = otlR.Chart
                otmR.Ymd = otlR.Ymd
                otmR.Dup = Dup

                ReDim Preserve otlR.MemoRecords(Dup)
                otlR.MemoRecords(Dup) = otmR
            Next
        End With
        Return Valid
    End Function

    ''' <summary>
    ''' Saves a trustlist row. With a key (Auto &gt; 0) it UPDATEs only the patient, department and
    ''' doctor fields plus the update user and stamp. Saup, chart, visit type, 진찰, dates, dc and etc
    ''' columns are left as stored. Without a key it inserts a full row.
    ''' </summary>
    Private Sub trustListTableInsert(otlR As trustListRecord)
        Dim SpParam As String = ""

        If otlR.Auto > 0 Then
            SpParam = " UPDATE trustlist SET "
            SpParam += " tl_suname = '" + otlR.Suname + "', "
            SpParam += " tl_sex = '" + otlR.Sex + "', "
            SpParam += " tl_age = '" + otlR.Age + "', "
            SpParam += " tl_bscode = '" + otlR.bsCode + "', "
            SpParam += " tl_dpgubun = '" + otlR.dpGubun + "', "
            SpParam += " tl_dpcode = '" + otlR.dpCode + "', "
            SpParam += " tl_dpyoyangkiho = '" + otlR.dpYoyangkiho + "', "
            SpParam += " tl_dpindex = '" + otlR.dpIndex + "', "
            SpParam += " tl_dockind = '" + otlR.docKind + "', "
            SpParam += " tl_docmeonheo = '" + otlR.docMeonheo + "', "
            SpParam += " tl_upuser = '" + nusrR.ID + "', "
            ' DATE_FORMAT with '%Y%m%d%H%i%s' stores the server's current time as a 14-digit text
            ' stamp. Every stamp in this file uses the same form.
            SpParam += " tl_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
            SpParam += " WHERE tl_auto = " & otlR.Auto & " "
            My_EXECUTE(myCon, SpParam, WSREC.DBDir)
        Else
            ' tl_auto is given as NULL so MySQL assigns the next auto-increment key. Nothing here
            ' reads that key back into otlR.
            SpParam = " REPLACE INTO trustlist "
            SpParam += " ( tl_auto, tl_saup, tl_chart, tl_yuhyung, tl_jinchal, tl_ymd, tl_ibymd, tl_suname, tl_sex, tl_age, tl_bscode, tl_dpgubun, tl_dpcode, tl_dpyoyangkiho, tl_dpindex, tl_dockind, tl_docmeonheo, "
            SpParam += " tl_dc, tl_inuser, tl_upuser, tl_dcuser, tl_indate, tl_update, tl_dcdate, tl_etc1, tl_etc2, tl_etc3, tl_etc4, tl_etc5 ) "
            SpParam += " VALUES ( "
            SpParam += " NULL, '" + otlR.Saup + "', '" + otlR.Chart + "', '" + otlR.Yuhyung + "', '" + otlR.Jinchal + "', '" + otlR.Ymd + "', '" + otlR.Ibymd + "', '" + otlR.Suname + "', '" + otlR.Sex + "', '" + otlR.Age + "', '" + otlR.bsCode + "', "
            ' The insert user is the logged-in nusrR.ID. The update and dc user columns start
            ' blank, and so do the update and dc stamps after tl_indate.
            SpParam += " '" + otlR.dpGubun + "', '" + otlR.dpCode + "', '" + otlR.dpYoyangkiho + "', '" + otlR.dpIndex + "', '" + otlR.docKind + "', '" + otlR.docMeonheo + "', '" + otlR.Dc + "', '" + nusrR.ID + "', '', '', "
            SpParam += " DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" + otlR.Etc1 + "', '" + otlR.Etc2 + "', '" + otlR.Etc3 + "', '" + otlR.Etc4 + "', '" + otlR.Etc5 + "' ) "
            My_EXECUTE(myCon, SpParam, WSREC.DBDir)

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as trustListTableInsert for one treatment line. The UPDATE also rewrites tt_dup
    ''' and tt_seq, so a line's new order and sequence are saved, while tt_tlauto, chart and date
    ''' stay as stored. An insert links the line to its parent through tt_tlauto.
    ''' </summary>
    Private Sub trustTreatmentTableInsert(ottR As trustTreatmentRecord)
        Dim SpParam As String = ""
        If ottR.Auto > 0 Then
            SpParam = " UPDATE trusttreatment SET "
            SpParam += " tt_dup = " & ottR.Dup & ", "
            SpParam += " tt_seq = " & ottR.Seq & ", "
            SpParam += " tt_yscode = '" + ottR.ysCode + "', "
            SpParam += " tt_ysmyung = '" + ottR.ysMyung + "', "
            SpParam += " tt_gu = '" + ottR.Gu + "', "
            SpParam += " tt_ilto = " & ottR.Ilto & ", "
            SpParam += " tt_haesu = " & ottR.Haesu & ", "
            SpParam += " tt_htoyak = " & ottR.hToyak & ", "
            SpParam += " tt_chongto = " & ottR.Chongto & ", "
            SpParam += " tt_danga = " & ottR.Danga & ", "
            SpParam += " tt_kumak = " & ottR.Kumak & ", "
            SpParam += " tt_dpgubun = '" + ottR.dpGubun + "', "
            SpParam += " tt_dpcode = '" + ottR.dpCode + "', "
            SpParam += " tt_dpyoyangkiho = '" + ottR.dpYoyangkiho + "', "
            SpParam += " tt_dockind = '" + ottR.docKind + "', "
            SpParam += " tt_docmeonheo = '" + ottR.docMeonheo + "', "
            SpParam += " tt_hcode = '" + ottR.hCode + "', "
            SpParam += " tt_mcode = '" + ottR.mCode + "', "
            SpParam += " tt_upuser = '" + nusrR.ID + "', "
            SpParam += " tt_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "

            SpParam += " WHERE tt_auto = " & ottR.Auto & " "
            My_EXECUTE(myCon, SpParam, WSREC.DBDir)
        Else
            SpParam = " REPLACE INTO trusttreatment "
            SpParam += " ( tt_auto, tt_tlauto, tt_chart, tt_ymd, tt_dup, tt_seq, tt_yscode, tt_ysmyung, tt_gu, tt_ilto, tt_haesu, tt_htoyak, tt_chongto, tt_danga, tt_kumak, tt_dpgubun, tt_dpcode, tt_dpyoyangkiho, "
            SpParam += " tt_dockind, tt_docmeonheo, tt_hcode, tt_mcode, tt_dc, tt_inuser, tt_upuser, tt_dcuser, tt_indate, tt_update, tt_dcdate, tt_etc1, tt_etc2, tt_etc3, tt_etc4, tt_etc5 ) "
            SpParam += " VALUES ( "
            SpParam += " NULL, " & ottR.tlAuto & ", '" + ottR.Chart + "', '" & ottR.Ymd & "', " & ottR.Dup & ", " & ottR.Seq & ", '" & ottR.ysCode & "', '" + ottR.ysMyung + "', '" + ottR.Gu + "', " & ottR.Ilto & ", " & ottR.Haesu & ", " & ottR.hToyak & ", "
            SpParam += " " & ottR.Chongto & ", " & ottR.Danga & ", " & ottR.Kumak & ", '" + ottR.dpGubun + "', '" & ottR.dpCode & "', '" & ottR.dpYoyangkiho & "', '" & ottR.docKind & "', '" & ottR.docMeonheo & "', '" & ottR.hCode & "', "
            SpParam += " '" & ottR.mCode & "', '" & ottR.Dc & "', '" & nusrR.ID & "', '', '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" + ottR.Etc1 + "', '" + ottR.Etc2 + "', '" + ottR.Etc3 + "', '" + ottR.Etc4 + "', '" + ottR.Etc5 + "' ) "
            My_EXECUTE(myCon, SpParam, WSREC.DBDir)
        End If

    End Sub


    ''' <summary>
    ''' Same pattern for a diagnosis row. The UPDATE rewrites the code, name, department, start
    ''' date, result and licence fields but not the parent link, chart or date.
    ''' </summary>
    Private Sub trustDiseaseTableInsert(otdR As trustDiseaseRecord)
        Dim SpParam As String = ""

        If otdR.Auto > 0 Then
            SpParam = " UPDATE trustdisease SET "
            SpParam += " td_dup = " & otdR.Dup & ", "
            SpParam += " td_skcode = '" + otdR.skCode + "', "
            SpParam += " td_skmyung = '" + otdR.skMyung + "', "
            SpParam += " td_part = '" + otdR.Part + "', "
            SpParam += " td_kwamok = '" + otdR.Kwamok + "', "
            SpParam += " td_symd = '" + otdR.Symd + "', "
            SpParam += " td_result = '" + otdR.Result + "', "
            SpParam += " td_sanghae = '" + otdR.Sanghae + "', "
            SpParam += " td_specialcode = '" + otdR.specialCode + "', "
            SpParam += " td_dockind = '" + otdR.docKind + "', "
            SpParam += " td_docmeonheo = '" + otdR.docMeonheo + "', "
            SpParam += " td_upuser = '" + nusrR.ID + "', "
            SpParam += " td_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
            SpParam += " WHERE td_auto = " & otdR.Auto & " "
            My_EXECUTE(myCon, SpParam, WSREC.DBDir)
        Else
            SpParam = " REPLACE INTO trustdisease "
            SpParam += " ( td_auto, td_tlauto, td_chart, td_ymd, td_dup, td_skcode, td_skmyung, td_part, td_kwamok, td_symd, td_result, td_sanghae, td_specialcode, td_dockind, td_docmeonheo, "
            SpParam += " td_dc, td_inuser, td_upuser, td_dcuser, td_indate, td_update, td_dcdate, td_etc1, td_etc2, td_etc3, td_etc4, td_etc5 )  "
            SpParam += " VALUES ( "
            SpParam += " NULL, " & otdR.tlAuto & ", '" + otdR.Chart + "', '" + otdR.Ymd + "', " & otdR.Dup & ", '" + otdR.skCode + "', '" + otdR.skMyung + "', '" + otdR.Part + "', '" + otdR.Kwamok + "', '" + otdR.Symd + "', '" + otdR.Result + "', "
            SpParam += " '" + otdR.Sanghae + "', '" + otdR.specialCode + "', '" + otdR.docKind + "', '" + otdR.docMeonheo + "', '" + otdR.Dc + "', '" + nusrR.ID + "', '', '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', "
            SpParam += " '" + otdR.Etc1 + "', '" + otdR.Etc2 + "', '" + otdR.Etc3 + "', '" + otdR.Etc4 + "', '" + otdR.Etc5 + "' ) "
            My_EXECUTE(myCon, SpParam, WSREC.DBDir)

        End If

    End Sub

    ''' <summary>
    ''' Same pattern for a memo. The UPDATE branch does not write tm_dc, so a Dc set by spreadToMemo
    ''' reaches the table only through the REPLACE branch. tmDelete is what sets tm_dc on rows
    ''' already stored.
    ''' </summary>
    Private Sub trustMemoTableInsert(otmR As trustMemoRecord)
        Dim SpParam As String = ""

        If otmR.Auto > 0 Then
            SpParam = " UPDATE trustmemo SET "
            SpParam += " tm_dup = " & otmR.Dup & ", "
            SpParam += " tm_spgubun = '" + otmR.spGubun + "', "
            SpParam += " tm_spcode = '" + otmR.spCode + "', "
            SpParam += " tm_yscode = '" + otmR.ysCode + "', "
            SpParam += " tm_ysmyung = '" + otmR.ysMyung + "', "
            SpParam += " tm_seq = " & otmR.Seq & ", "
            SpParam += " tm_chamgo = '" + otmR.Chamgo + "', "
            SpParam += " tm_upuser = '" + nusrR.ID + "', "
            SpParam += " tm_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
            SpParam += " WHERE tm_auto = " & otmR.Auto & " "
            My_EXECUTE(myCon, SpParam, WSREC.DBDir)
        Else
            SpParam = " REPLACE INTO trustmemo "
            SpParam += " ( tm_auto, tm_tlauto, tm_chart, tm_ymd, tm_dup, tm_spgubun, tm_spcode, tm_yscode, tm_ysmyung, tm_seq, tm_chamgo, tm_dc, tm_inuser, tm_upuser, tm_dcuser, tm_indate, tm_update, "
            SpParam += " tm_dcdate, tm_etc1, tm_etc2, tm_etc3, tm_etc4, tm_etc5 ) "
            SpParam += " VALUES ( "
            SpParam += " NULL, " & otmR.tlAuto & ", '" + otmR.Chart + "', '" + otmR.Ymd + "', " & otmR.Dup & ", '" + otmR.spGubun + "', '" + otmR.spCode + "', '" + otmR.ysCode + "', '" + otmR.ysMyung + "', " & otmR.Seq & ", '" + otmR.Chamgo + "', "
            SpParam += " '" + otmR.Dc + "', '" + nusrR.ID + "', '', '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" + otmR.Etc1 + "', '" + otmR.Etc2 + "', '" + otmR.Etc3 + "', '" + otmR.Etc4 + "', '" + otmR.Etc5 + "' ) "
            My_EXECUTE(myCon, SpParam, WSREC.DBDir)
        End If

    End Sub

    ''' <summary>
    ''' The form is cleared and the list reloaded only when trustDelete returns True. That happens
    ''' when the user confirms, or when the record was never saved, in which case no question is
    ''' asked.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If trustDelete(ttlR) Then
            trustClear()
            listLoad()
        End If


    End Sub


    ''' <summary>
    ''' Resets jr_etc23 to '0' on the visit row of the monthly jr table, found again by its key
    ''' fields, and stamps the update user and time. The row itself is not removed.
    ''' </summary>
    Public Sub jrTableDelete(ojrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord)
        Dim Dir As String
        ' The database is chosen by isHanbang and suffixed with the Saup code, so each business
        ' keeps its own monthly tables.
        If isHanbang Then
            Dir = WSREC.MisDir + ojrR.Saup
        Else
            Dir = WSREC.JinryoDir + ojrR.Saup
        End If

        ' The table name is "cjr" when isChung, otherwise "jr", followed by the first six
        ' characters of Ymd. A yyyyMMdd date therefore selects the table for its year and month.
        Dim tblJrMonth As String = If(isChung, "cjr", "jr") + Strings.Left(ojrR.Ymd, 6)
        ' TableCreate is handed a template chosen by the same two flags, together with the month
        ' table name, before that table is queried.
        TableCreate(myCon, If(isChung, If(isHanbang, "hchung", "chung"), If(isHanbang, "hjinryo", "jinryo")), Dir, tblJrMonth)


        ' The key is looked up rather than taken from ojrR, since jrStructureSetting builds the
        ' record from the trust data alone.
        ojrR.Auto = jrAutoSeek(Dir, tblJrMonth, ojrR.Saup, ojrR.Weibgu, ojrR.Chart, ojrR.Yuhyung, ojrR.Jinchal, ojrR.Ymd)

        Dim SpParam As String = " UPDATE " + tblJrMonth + " SET "

        SpParam += " jr_etc23 = '0', "
        SpParam += " jr_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        SpParam += " jr_upuser = '" + nusrR.ID + "' "

        SpParam += " WHERE jr_auto = " & ojrR.Auto & " "
        My_EXECUTE(myCon, SpParam, Dir)

    End Sub

    ''' <summary>
    ''' Soft delete: tt_dc is set to '1' with the deleting user and time, and no row is removed.
    ''' When tlAuto is positive it wins and marks every line under that parent. ttDelete(0, 57)
    ''' marks all lines with tt_tlauto 57, while ttDelete(12) marks only tt_auto 12.
    ''' </summary>
    Private Sub ttDelete(ttAuto As Double, Optional tlAuto As Double = 0D)


        Dim SpParam As String = " UPDATE trusttreatment SET "
        SpParam += " tt_dc = '1', "
        SpParam += " tt_dcuser = '" + nusrR.ID + "', "
        SpParam += " tt_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        If tlAuto > 0 Then
            SpParam += " WHERE tt_tlauto = " & tlAuto & " "
        Else
            SpParam += " WHERE tt_auto = " & ttAuto & " "
        End If


        My_EXECUTE(myCon, SpParam, WSREC.DBDir)

    End Sub


    ''' <summary>
    ''' Same rule as ttDelete, for diagnosis rows: a positive tlAuto marks all of the parent's rows,
    ''' otherwise only row tdAuto is marked.
    ''' </summary>
    Private Sub tdDelete(tdAuto As Double, Optional tlAuto As Double = 0D)

        Dim SpParam As String = " UPDATE trustdisease SET "
        SpParam += " td_dc = '1', "
        SpParam += " td_dcuser = '" + nusrR.ID + "', "
        SpParam += " td_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        If tlAuto > 0 Then
            SpParam += " WHERE td_tlauto = " & tlAuto & " "
        Else
            SpParam += " WHERE td_auto = " & tdAuto & " "
        End If

        My_EXECUTE(myCon, SpParam, WSREC.DBDir)

    End Sub


    ''' <summary>
    ''' Same rule as ttDelete, for memo rows.
    ''' </summary>
    Private Sub tmDelete(tmAuto As Double, Optional tlAuto As Double = 0D)

        Dim SpParam As String = " UPDATE trustmemo SET "
        SpParam += " tm_dc = '1', "
        SpParam += " tm_dcuser = '" + nusrR.ID + "', "
        SpParam += " tm_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        If tlAuto > 0 Then
            SpParam += " WHERE tm_tlauto = " & tlAuto & " "
        Else
            SpParam += " WHERE tm_auto = " & tmAuto & " "
        End If

        My_EXECUTE(myCon, SpParam, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' Marks the parent trustlist row itself as deleted.
    ''' </summary>
    Private Sub tlDelete(tlAuto As Double)

        Dim SpParam As String = " UPDATE trustlist SET "
        SpParam += " tl_dc = '1', "
        SpParam += " tl_dcuser = '" + nusrR.ID + "', "
        SpParam += " tl_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        SpParam += " WHERE tl_auto = " & tlAuto & " "

        My_EXECUTE(myCon, SpParam, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' Deletes a saved record after confirmation. An unsaved record (Auto 0) has nothing stored, so
    ''' it returns True at once.
    ''' </summary>
    Private Function trustDelete(otlR As trustListRecord) As Boolean

        Dim SpParam As String = ""

        If otlR.Auto = 0 Then Return True

        ' The question is built from the form's ttlR, which btnDelete passes in as otlR. Format
        ' turns the eight-digit Ymd into the 년/월/일 display. DefaultButton2 makes No the default
        ' answer.
        If MsgBox(ttlR.Suname + "(" + ttlR.Chart + ")님의 " + Format(Val(ttlR.Ymd), "0000년 00월 00일") + " 자료를 삭제하시겠습니까?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "예 제 회 사 (주)") = MsgBoxResult.No Then Return False

        Dim ojrR As jrRecord = jrStructureSetting(ttlR, "", "", "")


        ' The jr flag is reset first. Then all child rows are marked through the parent key, and
        ' the parent row is marked last.
        jrTableDelete(ojrR)

        ttDelete(0, otlR.Auto)

        tdDelete(0, otlR.Auto)
        tmDelete(0, otlR.Auto)
        tlDelete(otlR.Auto)
        Return True
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        trustClear()


    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnAccountDetail_Click(sender As Object, e As EventArgs) Handles btnAccountDetail.Click

        ' Opens the account detail for the current record's business, patient, visit type and
        ' dates, with the other arguments passed as fixed values.
        accountDetailShow(nusrR, ttlR.Saup, "1", ttlR.Chart, ttlR.Yuhyung, ttlR.Ymd, ttlR.Ibymd, "1", "", "")
    End Sub

    ''' <summary>
    ''' Late-binds clsSeek from pelnodexSeek.dll and lets the user pick a department code, which
    ''' dpSearch returns through dpCode. The search object is released before the result is used.
    ''' </summary>
    Private Sub btnDpCode_Click(sender As Object, e As EventArgs) Handles btnDpCode.Click, lblDpCode.Click
        Dim o = DllReflection("pelnodexSeek.dll", "clsSeek")
        Dim dpCode = ""
        o.dpSearch(WSREC, myCon, "", "04", dpCode)

        o = Nothing
        ' A cancelled or empty search changes nothing.
        If Trim(dpCode) = "" Then Exit Sub

        SelectedValue(cmbDpCode, 0) = dpCode
        ' The combo is still updated with no patient chosen, but nothing is loaded until there is
        ' a chart.
        If Trim(ttlR.Chart) = "" Then Exit Sub
        Dim dpIndex As String = SelectedValue(cmbDpIndex, 0)
        ' Only indexes 1 to 4 are kept, and anything else becomes "0". For example, "" gives Val 0
        ' and becomes "0", "5" becomes "0", and "3" stays "3".
        If Val(dpIndex) < 1 Or Val(dpIndex) > 4 Then dpIndex = "0"

        chartLoad(dpCode, dpIndex)

    End Sub

    ''' <summary>
    ''' Starts a fresh list record for the current patient on the date in dtpYmd and loads that
    ''' chart and date. The patient fields are copied from ttlR before trustClear runs, so the reset
    ''' cannot affect them. It returns False when no chart is set, after the form has already been
    ''' cleared.
    ''' </summary>
    Private Function chartLoad(Optional ByVal dpCode As String = "", Optional ByVal dpIndex As String = "0") As Boolean
        Dim otlR As New trustListRecord
        otlR.Initialize()

        otlR.Saup = ttlR.Saup
        otlR.Chart = ttlR.Chart
        otlR.Yuhyung = ttlR.Yuhyung
        otlR.Jinchal = ttlR.Jinchal
        otlR.Suname = ttlR.Suname
        otlR.Sex = ttlR.Sex
        otlR.Age = ttlR.Age
        otlR.Ibymd = ttlR.Ibymd
        otlR.bsCode = ttlR.bsCode
        otlR.Ymd = Format(dtpYmd.Value, "yyyyMMdd")
        ' Records are saved with dp_gubun "04", so a new record (gubun still blank) looks them up with it.
        otlR.dpGubun = "04"

        trustClear()

        otlR.dpCode = dpCode
        ' The 요양기호 is looked up from the fixed gubun and the chosen code, so the record carries
        ' both.
        otlR.dpYoyangkiho = dpYoyangkihoSeek(otlR.dpGubun, otlR.dpCode)
        otlR.dpIndex = dpIndex

        If Trim(otlR.Chart) = "" Then Return False

        trustChartDateLoad(otlR)
        Return True

    End Function

    ''' <summary>
    ''' The department list is refilled each time the combo opens.
    ''' </summary>
    Private Sub cmbDpCode_DropDown(sender As Object, e As EventArgs) Handles cmbDpCode.DropDown
        dpCodeComboSet()
    End Sub

    Private Sub cmbDpCode_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDpCode.SelectedValueChanged
        ' Changes made before formLoaded is set, such as while the combos are being filled, do not
        ' trigger a load.
        If formLoaded = False Then Exit Sub

        If Trim(ttlR.Chart) = "" Then Exit Sub
        Dim dpCode As String = SelectedValue(cmbDpCode, 0)
        If Trim(dpCode) = "" Then Exit Sub

        Dim dpIndex As String = SelectedValue(cmbDpIndex, 0)
        ' Same 1-to-4 rule as in btnDpCode_Click.
        If Val(dpIndex) < 1 Or Val(dpIndex) > 4 Then dpIndex = "0"

        chartLoad(dpCode, dpIndex)
    End Sub

    ''' <summary>
    ''' Changing the index reloads the chart with the current department code, through the same
    ''' checks as cmbDpCode_SelectedValueChanged.
    ''' </summary>
    Private Sub cmbDpIndex_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDpIndex.SelectedValueChanged
        If formLoaded = False Then Exit Sub
        If Trim(ttlR.Chart) = "" Then Exit Sub

        Dim dpCode As String = SelectedValue(cmbDpCode, 0)
        If Trim(dpCode) = "" Then Exit Sub

        Dim dpIndex As String = SelectedValue(cmbDpIndex, 0)
        If Val(dpIndex) < 1 Or Val(dpIndex) > 4 Then dpIndex = "0"

        chartLoad(dpCode, dpIndex)

    End Sub

    Private Sub frmTrustTreatment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = 0
        Me.Top = 0
    End Sub

    Private Sub frmTrustTreatment_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close frees the form's grids and controls once it is shut.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A tab change reloads the list only once the form has finished loading.
    ''' </summary>
    Private Sub tabList_SelectedTabChanged(sender As Object, e As TabStripTabChangedEventArgs) Handles tabList.SelectedTabChanged
        If formLoaded = False Then Exit Sub

        listLoad()
    End Sub


End Class

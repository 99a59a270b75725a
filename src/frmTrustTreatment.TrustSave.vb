Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Imports DevComponents.DotNetBar
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon

Partial Public Class frmTrustTreatment
    Inherits OfficeForm

    ''' <summary>
    ''' Builds the reception record that jrTableSave writes, from the trust list record and three
    ''' extra codes. trustSave passes the value jinchalMyungSeek writes into jinchal as Kwamok, the
    ''' first disease row's skCode as skCode, and that row's Kwamok as skKwamok.
    ''' </summary>
    Private Function jrStructureSetting(otlR As trustListRecord, Optional Kwamok As String = "", Optional skCode As String = "", Optional skKwamok As String = "") As pelnodexCalculateStructure.clsCalculateStructure.jrRecord
        Dim tjrR As New pelnodexCalculateStructure.clsCalculateStructure.jrRecord
        ' Any field not assigned below keeps the value Initialize leaves in it.
        tjrR.Initialize()
        '------------------------------------------------------------------------------------------------------------------------
        '화면에서 읽어온 진료접수정보 (화면에서 읽어옮)
        '------------------------------------------------------------------------------------------------------------------------
        tjrR.Auto = 0
        tjrR.Saup = otlR.Saup
        tjrR.Weibgu = "1"
        tjrR.Chart = otlR.Chart
        tjrR.Yuhyung = otlR.Yuhyung
        tjrR.Jinchal = otlR.Jinchal
        ' Dd is characters 7 and 8 of Ymd, so "20240315" gives "15".
        tjrR.Dd = Mid(otlR.Ymd, 7, 2)
        tjrR.Ymd = otlR.Ymd
        tjrR.Chojae = "1"
        tjrR.Yewe = "*"
        ' Time is the clock at save time as HHmm, so 14:05 gives "1405", whatever the visit time
        ' was.
        tjrR.Time = Format(Now, "HHmm")
        tjrR.Username = nusrR.ID
        tjrR.Suname = otlR.Suname
        ' Jumin, birthDay, SaupKiho, Jungno, Piboname, Jongbl and SisulKiho are not assigned
        ' anywhere else in this method; they are set only through this call.
        Call injukSeek(tjrR.Chart, tjrR.Yuhyung, tjrR.Ymd, tjrR.Jumin, tjrR.birthDay, tjrR.SaupKiho, tjrR.Jungno, tjrR.Piboname, tjrR.Jongbl, tjrR.SisulKiho)
        tjrR.Kwamok = Kwamok
        tjrR.Sex = otlR.Sex
        tjrR.Age = Val(otlR.Age)
        ' Each Etc field is mirrored into its doc field. jrTableInsert and jrTableUpdate write
        ' jr_etc9 to jr_etc11 from Jinchal, docKind and docMeonheo, not from Etc9 to Etc11, so the
        ' two copies must stay equal.
        tjrR.Etc9 = tjrR.Jinchal
        tjrR.docJinchal = tjrR.Etc9
        tjrR.Etc10 = otlR.docKind
        tjrR.docKind = tjrR.Etc10
        tjrR.Etc11 = otlR.docMeonheo
        tjrR.docMeonheo = tjrR.Etc11
        tjrR.Etc23 = "1"
        ' jrTableInsert and jrTableUpdate both write WSREC.Setup237 straight into jr_enctype, so
        ' this field does not decide what is stored there.
        tjrR.encType = WSREC.Setup237
        tjrR.skCode = skCode
        tjrR.skKwamok = skKwamok
        tjrR.Gongje = "0"
        tjrR.Gongsang = "0"
        tjrR.ChkTime = "0"
        tjrR.sjHuhyu = "0"
        tjrR.sjGubun = "0"
        tjrR.Stat = "0"
        tjrR.Simsa = "0"
        tjrR.Gongdong = "0"
        Return tjrR
    End Function
    ''' <summary>
    ''' Returns jr_auto of the first non-cancelled row (jr_dc other than '1') that matches the key,
    ''' or 0 when none matches. The query has no ORDER BY, so when several rows match, the row
    ''' returned is whichever one the database gives first.
    ''' </summary>
    Public Function jrAutoSeek(dbName As String, jrTbl As String, Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, Ymd As String) As Double
        Dim jrSql As String = " SELECT jr_auto FROM " & jrTbl & " "
        jrSql &= vbLf & " WHERE jr_saup = '" & Saup & "' "
        jrSql &= vbLf & " AND jr_weibgu = '" & Weibgu & "' "
        jrSql &= vbLf & " AND jr_chart = '" & Chart & "' "
        jrSql &= vbLf & " AND jr_yuhyung = '" & Yuhyung & "' "
        ' The doctor joins the key only when kSetup10 is "M" or kSetup28 is "Y" for this Saup.
        ' Otherwise one row per Saup, Weibgu, Chart, Yuhyung and Ymd is matched, whatever the
        ' doctor is.
        If UCase(Trim(WKSREC(Saup).kSetup10)) = "M" Or UCase(Trim(WKSREC(Saup).kSetup28)) = "Y" Then
            jrSql &= vbLf & " AND jr_jinchal = '" & Jinchal & "' "
        End If
        jrSql &= vbLf & " AND jr_ymd = '" & Ymd & "' "
        jrSql &= vbLf & " AND jr_dc <> '1' "
        ' jrTableSave passes cjrDir here as the database name, not cjrDb.
        Dim iDt As DataTable = My_SELECT(myCon, jrSql, dbName)
        If iDt.Rows.Count = 0 Then
            jrAutoSeek = 0
        Else
            jrAutoSeek = iDt.Rows(0).Item("jr_auto")
        End If
        iDt.Dispose()
        iDt = Nothing
    End Function
    ''' <summary>
    ''' jr_auto is sent as NULL so the server assigns a new key. REPLACE removes any row that
    ''' clashes on a unique key and inserts this one in its place. The column list and the VALUES
    ''' list are matched by position, so a column added to one must be added at the same place in
    ''' the other.
    ''' </summary>
    Public Sub jrTableInsert(dbName As String, ojrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord, jrTbl As String)
        Dim iSql As String = "REPLACE INTO " & jrTbl & "( "
        iSql &= " jr_auto, jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_dd, jr_ymd, jr_chojae, jr_yewe, jr_time, jr_jy, jr_gongje, jr_gongsang, jr_toyak, "
        iSql &= " jr_chong, jr_bon, jr_chung, jr_bigupyeo, jr_gyobu, jr_chongto, jr_gigan, jr_chktime, jr_username, jr_suname, jr_jumin, jr_sex, jr_age, jr_saupkiho, "
        iSql &= " jr_jungno, jr_piboname, jr_jongbl, jr_kwamok, jr_sisulkiho, jr_sjhuhyu, jr_sjgubun, jr_stat, jr_simsa, jr_gongdong, jr_caltext, jr_etc1, jr_etc2, jr_etc3, "
        iSql &= " jr_etc4, jr_etc5, jr_dc, jr_vcode, jr_np, jr_disnumber, jr_techongto, jr_indate, jr_docdate, jr_update, jr_dcdate, jr_docuser, jr_upuser, jr_dcuser, jr_insign, "
        iSql &= " jr_docsign, jr_upsign, jr_dcsign, jr_incert, jr_doccert, jr_upcert, jr_dccert, jr_etc6, jr_etc7, jr_etc8, jr_etc9, jr_etc10, jr_etc11, jr_etc12, jr_etc13, "
        iSql &= " jr_etc14, jr_etc15, jr_enctype, jr_birthday, jr_skcode, jr_skkwamok, jr_bohungubun, jr_etc16, jr_etc17, jr_etc18, jr_etc19, jr_etc20, "
        iSql &= " jr_pulv, jr_etc21, jr_etc22, jr_etc23, jr_etc24, jr_etc25 "
        iSql &= " ) VALUES ( "
        iSql &= " NULL, '" & ojrR.Saup & "', '" & ojrR.Weibgu & "', '" & ojrR.Chart & "', '" & ojrR.Yuhyung & "', '" & ojrR.Jinchal & "', '" & ojrR.Dd & "', '" & ojrR.Ymd & "', '" & ojrR.Chojae & "', '" & ojrR.Yewe & "', '" & ojrR.Time & "', "
        iSql &= " '" & ojrR.Jy & "', '" & ojrR.Gongje & "', '" & ojrR.Gongsang & "', " & ojrR.Toyak & ", " & ojrR.Chong & ", " & ojrR.Bon & ", " & ojrR.Chung & ", " & ojrR.Bigub & ", " & ojrR.Gyobu & ", " & ojrR.Chongto & ", " & ojrR.Gigan & ", "
        ' Jumin is the only value wrapped in Encryptsql. Its result is placed in the SQL text
        ' without quotes.
        iSql &= " '" & ojrR.ChkTime & "', '" & ojrR.Username & "', '" & ojrR.Suname & "', " & Encryptsql(ojrR.Jumin) & ", '" & ojrR.Sex & "', " & ojrR.Age & ", '" & ojrR.SaupKiho & "', '" & ojrR.Jungno & "', '" & ojrR.Piboname & "', "
        iSql &= " '" & ojrR.Jongbl & "', '" & ojrR.Kwamok & "', '" & ojrR.SisulKiho & "', '" & ojrR.sjHuhyu & "', '" & ojrR.sjGubun & "', '" & ojrR.Stat & "', '" & ojrR.Simsa & "', '" & ojrR.Gongdong & "', '" & ojrR.Caltext & "', '" & ojrR.Jr1 & "', "
        ' jr_etc1 to jr_etc4 take Jr1 to Jr4. jr_etc5 holds jrEtc1 and jrEtc2 joined by a tab.
        ' jr_dc is written as '0', which jrAutoSeek treats as not cancelled.
        iSql &= " '" & ojrR.Jr2 & "', '" & ojrR.Jr3 & "', '" & ojrR.Jr4 & "', '" & ojrR.jrEtc1 & vbTab & ojrR.jrEtc2 & "', '0', '" & ojrR.Vcode & "', '" & ojrR.Np & "', '" & ojrR.disNumber & "', " & ojrR.teChongto & ", "
        ' jr_indate is the server time as yyyyMMddHHmmss, for example "20240315140512". The
        ' update, cancel and sign columns start empty or NULL.
        iSql &= " DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & ojrR.docDate & "', '', '', '" & ojrR.docUser & "', '', '', NULL, NULL, NULL, NULL, '" & ojrR.inCert & "', '" & ojrR.docCert & "', "
        ' jr_etc15 is Etc15 followed directly by Jr13, with no separator.
        iSql &= " '', '', '" & ojrR.Etc6 & "', '" & ojrR.Etc7 & "', '" & ojrR.Etc8 & "', '" & ojrR.Jinchal & "', '" & ojrR.docKind & "', '" & ojrR.docMeonheo & "', '" & ojrR.Jr12 & "', '" & ojrR.Etc13 & "', '" & ojrR.Etc14 & "', '" & ojrR.Etc15 & ojrR.Jr13 & "', "
        iSql &= " '" & WSREC.Setup237 & "', '" & ojrR.birthDay & "', '" & ojrR.skCode & "', '" & ojrR.skKwamok & "', '" & ojrR.bohunGubun & "', '0', '" & ojrR.jrEtc7 & "', '" & ojrR.jrEtc8 & "', '" & ojrR.jrEtc9 & "', '" & ojrR.Etc20 & "', "
        iSql &= " '" & ojrR.Pulv & "', '" & ojrR.Etc21 & "', '" & ojrR.Etc22 & "', '" & ojrR.Etc23 & "', '" & ojrR.Etc24 & "', '" & ojrR.Etc25 & "' ) "
        Call My_EXECUTE(myCon, iSql, dbName)
    End Sub
    ''' <summary>
    ''' Rewrites only the patient, doctor and code columns of the row whose jr_auto equals
    ''' ojrR.Auto, then stamps the update time and user. Amount columns such as jr_chong, and
    ''' jr_indate, keep their stored values.
    ''' </summary>
    Public Sub jrTableUpdate(ByVal dbName As String, ByVal ojrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord, ByVal jrTbl As String)
        Dim uSql As String = " UPDATE " & jrTbl & " SET "
        uSql &= " jr_skcode = '" & ojrR.skCode & "', "
        uSql &= " jr_skkwamok = '" & ojrR.skKwamok & "', "
        uSql &= " jr_enctype = '" & WSREC.Setup237 & "', "
        uSql &= " jr_jumin = " & Encryptsql(ojrR.Jumin) & ", "
        uSql &= " jr_birthday = '" & ojrR.birthDay & "', "
        uSql &= " jr_saup = '" & ojrR.Saup & "', "
        uSql &= " jr_weibgu = '" & ojrR.Weibgu & "', "
        uSql &= " jr_jinchal = '" & ojrR.Jinchal & "', "
        uSql &= " jr_suname = '" & ojrR.Suname & "', "
        uSql &= " jr_sex = '" & ojrR.Sex & "', "
        uSql &= " jr_age = " & ojrR.Age & ", "
        uSql &= " jr_saupkiho = '" & ojrR.SaupKiho & "', "
        uSql &= " jr_jungno = '" & ojrR.Jungno & "', "
        uSql &= " jr_piboname = '" & ojrR.Piboname & "', "
        uSql &= " jr_jongbl = '" & ojrR.Jongbl & "', "
        uSql &= " jr_kwamok = '" & ojrR.Kwamok & "', "
        uSql &= " jr_sisulkiho = '" & ojrR.SisulKiho & "', "
        uSql &= " jr_etc9 = '" & ojrR.Jinchal & "', "
        uSql &= " jr_etc10 = '" & ojrR.docKind & "', "
        uSql &= " jr_etc11 = '" & ojrR.docMeonheo & "', "
        uSql &= " jr_etc23 = '" & ojrR.Etc23 & "', "
        uSql &= " jr_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        ' The update user is the current login nusrR.ID, not ojrR.Username.
        uSql &= " jr_upuser = '" & nusrR.ID & "' "
        uSql &= " WHERE jr_auto = " & ojrR.Auto & " "
        Call My_EXECUTE(myCon, uSql, dbName)
    End Sub
    ''' <summary>
    ''' Chooses a directory, database and monthly table from the isHanbang and isChung flags and
    ''' from Ymd. It makes sure the table exists, then updates the matching row or inserts a new
    ''' one.
    ''' </summary>
    Private Sub jrTableSave(ByVal jrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord)
        Dim cjrDir As String
        Dim cjrTbl As String
        Dim cjrDb As String
        If (isHanbang) Then
            cjrDir = WSREC.MisDir & jrR.Saup
        Else
            cjrDir = WSREC.JinryoDir & jrR.Saup
        End If
        ' The two flags give four database names: hchung, chung, hjinryo and jinryo.
        If (isChung) Then
            If (isHanbang) Then
                cjrDb = "hchung"
            Else
                cjrDb = "chung"
            End If
        Else
            If (isHanbang) Then
                cjrDb = "hjinryo"
            Else
                cjrDb = "jinryo"
            End If
        End If
        ' There is one table per month, named from the first six characters of Ymd. For example,
        ' "20240315" gives "jr202403", or "cjr202403" when isChung is set.
        If (isChung) Then
            cjrTbl = "cjr" & Strings.Left(jrR.Ymd, 6)
        Else
            cjrTbl = "jr" & Strings.Left(jrR.Ymd, 6)
        End If
        ' TableCreate runs first so that the lookup and the write never hit a missing table in a
        ' new month.
        Call TableCreate(myCon, cjrDb, cjrDir, cjrTbl)
        ' The stored key decides the path: above 0 updates the existing row, 0 inserts a new one.
        jrR.Auto = jrAutoSeek(cjrDir, cjrTbl, jrR.Saup, jrR.Weibgu, jrR.Chart, jrR.Yuhyung, jrR.Jinchal, jrR.Ymd)
        If (jrR.Auto > 0) Then
            Call jrTableUpdate(cjrDir, jrR, cjrTbl)
        Else
            Call jrTableInsert(cjrDir, jrR, cjrTbl)
        End If
    End Sub
    ''' <summary>
    ''' Validates the form, reads the three grids into otlR, saves the reception row, the list row
    ''' and then every child row. Each False return shows a message and comes before any write.
    ''' </summary>
    Private Function trustSave(otlR As trustListRecord) As Boolean
        Dim lc As Integer = 0
        Dim Kwamok As String = ""
        Dim jrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord
        jrR = New pelnodexCalculateStructure.clsCalculateStructure.jrRecord
        Dim jinchal As String = ""
        Dim skCode As String = ""
        Dim skKwamok As String = ""
        '--------------------------------------------------------------------------------------------------------------------
        '유효성 확인
        '--------------------------------------------------------------------------------------------------------------------
        If (Trim(otlR.Ibymd) = "") Then
            Msg("입원일자를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        ' dpGubun is fixed at "04". It is part of the tlAutoSeek key and is copied into every
        ' treatment row.
        otlR.dpGubun = "04"
        ' Column 0 of the selected institution item gives dpCode and column 1 gives dpYoyangkiho.
        otlR.dpCode = csCombo.SelectedValue(cmbDpCode, 0)
        If (Trim(otlR.dpCode) = "") Then
            Msg("위탁진료 의뢰기관을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        otlR.dpYoyangkiho = csCombo.SelectedValue(cmbDpCode, 1)
        otlR.dpIndex = csCombo.SelectedValue(cmbDpIndex, 0)
        ' Any dpIndex outside 1 to 4 is stored as "0". This includes blank or non-numeric text,
        ' for which Val gives 0, and values like "7".
        If (Val(otlR.dpIndex) < 1 Or Val(otlR.dpIndex) > 4) Then
            otlR.dpIndex = "0"
        End If
        '--------------------------------------------------------------------------------------------------------------------
        jinchalMyungSeek(otlR.Jinchal, otlR.Ymd, jinchal, otlR.docKind, otlR.docMeonheo)
        spreadToTreatments(otlR)
        spreadToDiseases(otlR)
        spreadToMemos(otlR)
        ' Slot 0 of each array is unused, so an upper bound below 1 means no rows.
        If (UBound(otlR.TreatmentRecords) < 1 And UBound(otlR.DiseaseRecords) < 1 And UBound(otlR.MemoRecords) < 1) Then
            Msg("등록된 자료가 없습니다.", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        ' Hidden rows are collected too, so the first disease row can be one marked Dc "1" for
        ' deletion.
        If (UBound(otlR.DiseaseRecords) > 0) Then
            skCode = otlR.DiseaseRecords(1).skCode
            Kwamok = otlR.DiseaseRecords(1).Kwamok
        End If
        jrR = jrStructureSetting(otlR, jinchal, skCode, Kwamok)
        jrTableSave(jrR)
        ' When otlR.Auto is still 0 after the list insert, the list key is looked up by its field
        ' values, so that child rows can be linked to it.
        trustListTableInsert(otlR)
        If (otlR.Auto = 0) Then
            otlR.Auto = tlAutoSeek(otlR.Saup, otlR.Chart, otlR.Yuhyung, otlR.Jinchal, otlR.Ymd, otlR.dpGubun, otlR.dpCode, otlR.dpIndex)
        End If
        ' A loop over 1 To 0 does nothing, so an empty grid skips it. Rows without a tlAuto adopt
        ' the list's key. Rows marked Dc "1" are deleted by their own Auto, and every other row is
        ' written.
        For lc = 1 To UBound(otlR.TreatmentRecords)
            If (otlR.TreatmentRecords(lc).tlAuto = 0) Then otlR.TreatmentRecords(lc).tlAuto = otlR.Auto
            If (Trim(otlR.TreatmentRecords(lc).Dc) = "1") Then
                Call ttDelete(otlR.TreatmentRecords(lc).Auto, 0)
            Else
                Call trustTreatmentTableInsert(otlR.TreatmentRecords(lc))
            End If
        Next
        ' Diseases follow the same adopt, delete or write rule as treatments.
        For lc = 1 To UBound(otlR.DiseaseRecords)
            If (otlR.DiseaseRecords(lc).tlAuto = 0) Then otlR.DiseaseRecords(lc).tlAuto = otlR.Auto
            If (Trim(otlR.DiseaseRecords(lc).Dc) = "1") Then
                Call tdDelete(otlR.DiseaseRecords(lc).Auto, 0)
            Else
                Call trustDiseaseTableInsert(otlR.DiseaseRecords(lc))
            End If
        Next
        ' Memos follow the same rule.
        For lc = 1 To UBound(otlR.MemoRecords)
            If (otlR.MemoRecords(lc).tlAuto = 0) Then otlR.MemoRecords(lc).tlAuto = otlR.Auto
            If (Trim(otlR.MemoRecords(lc).Dc) = "1") Then
                Call tmDelete(otlR.MemoRecords(lc).Auto, 0)
            Else
                Call trustMemoTableInsert(otlR.MemoRecords(lc))
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Finds each column by its header text, so columns can be reordered but the header texts must
    ''' match exactly. All fields are filled before the blank-code check, and a False return tells
    ''' the caller to skip the row.
    ''' </summary>
    Private Function spreadToTreatment(ByVal Row As Integer, ByRef ottR As trustTreatmentRecord) As Boolean
        With sprTreatment.Sheets(0)
            ' This scans every header on each call, once per field read.
            Dim GetColumnIndex = Function(colName As String) As Integer
                                     For lc As Integer = 0 To .ColumnCount - 1
                                         If .ColumnHeader.Cells(0, lc).Text = colName Then Return lc
                                     Next
                                     Return -1
                                 End Function
            ottR.Auto = NumericV(.Cells(Row, GetColumnIndex("Auto")), 0)
            ottR.tlAuto = NumericV(.Cells(Row, GetColumnIndex("tlAuto")), 0)
            ottR.ysCode = SqlStr(Trim(.Cells(Row, GetColumnIndex("코드")).Value), 0)
            ottR.ysMyung = SqlStr(Trim(.Cells(Row, GetColumnIndex("명칭")).Value), 0)
            ottR.Gu = SqlStr(Trim(.Cells(Row, GetColumnIndex("G")).Value), 0)
            ottR.Ilto = NumericV(.Cells(Row, GetColumnIndex("일투")), 0)
            ottR.Haesu = NumericV(.Cells(Row, GetColumnIndex("D")), 0)
            ottR.hToyak = NumericV(.Cells(Row, GetColumnIndex("일회투약")), 0)
            ottR.Chongto = NumericV(.Cells(Row, GetColumnIndex("총")), 0)
            ottR.Danga = NumericV(.Cells(Row, GetColumnIndex("단가")), 0)
            ottR.Kumak = NumericV(.Cells(Row, GetColumnIndex("금액")), 0)
            ottR.docKind = SqlStr(Trim(.Cells(Row, GetColumnIndex("면허종류")).Value), 0)
            ottR.docMeonheo = SqlStr(Trim(.Cells(Row, GetColumnIndex("면허번호")).Value), 0)
            ottR.hCode = SqlStr(Trim(.Cells(Row, GetColumnIndex("항")).Value), 0)
            ottR.mCode = SqlStr(Trim(.Cells(Row, GetColumnIndex("목")).Value), 0)
            ottR.inUser = SqlStr(Trim(.Cells(Row, GetColumnIndex("User")).Value), 0)
            ottR.Seq = NumericV(.Cells(Row, GetColumnIndex("Seq")), 0)
            If Trim(ottR.ysCode) = "" Then Return False
            ' A hidden row becomes Dc "1", which trustSave turns into a delete. Dc is never reset
            ' here, so the caller's Initialize must clear it between rows.
            If (.Rows(Row).Visible = False) Then
                ottR.Dc = "1"
            End If
        End With
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds otlR.TreatmentRecords from scratch, with slot 0 unused. It reads rows 0 to the last
    ''' row with data. Dup is the 1-based position among kept rows: if rows 0 to 2 are read and row
    ''' 1 has a blank code, the kept rows get Dup 1 and 2.
    ''' </summary>
    Private Function spreadToTreatments(ByRef otlR As trustListRecord) As Boolean
        Dim lc As Integer = 0
        Dim ottR As New trustTreatmentRecord
        Dim gs_Row As Integer = 0
        Dim haveTreatment As Boolean = False
        ' Resetting to a single slot drops records from any earlier save, so an empty grid leaves
        ' UBound at 0.
        ReDim otlR.TreatmentRecords(0)
        With sprTreatment.Sheets(0)
            If (.GetLastNonEmptyRow(NonEmptyItemFlag.Data) < 0) Then
                Return False
            End If
            For lc = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                ' The same variable is reused for every row, so Initialize clears the previous
                ' row's values, including Dc.
                Call ottR.Initialize()
                If (spreadToTreatment(lc, ottR) = False) Then Continue For
                haveTreatment = True
                gs_Row = gs_Row + 1
                ottR.Chart = otlR.Chart
                ottR.Ymd = otlR.Ymd
                ottR.Dup = gs_Row
                ottR.dpGubun = otlR.dpGubun
                ottR.dpCode = otlR.dpCode
                ottR.dpYoyangkiho = otlR.dpYoyangkiho
                ' A row's own licence values win, and blank ones take the list's values.
                If (Trim(ottR.docKind) = "") Then
                    ottR.docKind = otlR.docKind
                End If
                If (Trim(ottR.docMeonheo) = "") Then
                    ottR.docMeonheo = otlR.docMeonheo
                End If
                ' The array grows by one slot for each kept row, so UBound always equals gs_Row.
                ReDim Preserve otlR.TreatmentRecords(gs_Row)
                otlR.TreatmentRecords(gs_Row) = ottR
            Next
        End With
        Return haveTreatment
    End Function
    ''' <summary>
    ''' Codes lose their dots, so "A01.2" becomes "A012". Dashes are removed from the start date, so
    ''' "2024-03-15" becomes "20240315". Part, Kwamok, specialCode and docKind are cut to 1, 2, 4
    ''' and 1 characters.
    ''' </summary>
    Private Function spreadToDisease(ByVal Row As Integer, ByRef otdR As trustDiseaseRecord) As Boolean
        With sprDisease.Sheets(0)
            Dim GetColumnIndex = Function(colName As String) As Integer
                                     For lc As Integer = 0 To .ColumnCount - 1
                                         If .ColumnHeader.Cells(0, lc).Text = colName Then Return lc
                                     Next
                                     Return -1
                                 End Function
            otdR.Auto = NumericV(.Cells(Row, GetColumnIndex("Auto")), 0)
            otdR.tlAuto = NumericV(.Cells(Row, GetColumnIndex("tlAuto")), 0)
            otdR.skCode = SqlStr(Replace(Trim(.Cells(Row, GetColumnIndex("코드")).Value), ".", ""), 0)
            otdR.skMyung = SqlStr(Trim(.Cells(Row, GetColumnIndex("명칭")).Value), 0)
            otdR.Part = SqlStr(Strings.Left(.Cells(Row, GetColumnIndex("P")).Value, 1), 0)
            otdR.Kwamok = SqlStr(Strings.Left(.Cells(Row, GetColumnIndex("과목")).Value, 2), 0)
            otdR.Symd = SqlStr(Replace(.Cells(Row, GetColumnIndex("개시일자")).Value, "-", ""), 0)
            otdR.Result = SqlStr(Strings.Left(.Cells(Row, GetColumnIndex("결과")).Value, 1), 0)
            otdR.Sanghae = SqlStr(Strings.Left(.Cells(Row, GetColumnIndex("상해외인")).Value, 1), 0)
            otdR.specialCode = SqlStr(Strings.Left(.Cells(Row, GetColumnIndex("특정기호")).Value, 4), 0)
            otdR.docKind = SqlStr(Strings.Left(.Cells(Row, GetColumnIndex("면허종류")).Value, 1), 0)
            otdR.docMeonheo = SqlStr(Trim(.Cells(Row, GetColumnIndex("면허번호")).Value), 0)
            otdR.inUser = SqlStr(Trim(.Cells(Row, GetColumnIndex("User")).Value), 0)
            ' As in spreadToTreatment, a blank code returns False only after every field has been
            ' read.
            If Trim(otdR.skCode) = "" Then Return False
            If (.Rows(Row).Visible = False) Then
                otdR.Dc = "1"
            End If
        End With
        Return True
    End Function
    ''' <summary>
    ''' Builds DiseaseRecords the same way as spreadToTreatments. It copies only Chart, Ymd and Dup
    ''' from the list, with no licence fallback and no dp fields.
    ''' </summary>
    Private Function spreadToDiseases(ByRef otlR As trustListRecord) As Boolean
        Dim lc As Integer = 0
        Dim otdR As New trustDiseaseRecord
        Dim gs_Row As Integer = 0
        Dim haveDisease As Boolean = False
        ReDim otlR.DiseaseRecords(0)
        With sprDisease.Sheets(0)
            If (.GetLastNonEmptyRow(NonEmptyItemFlag.Data) < 0) Then
                Return False
            End If
            For lc = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Call otdR.Initialize()
                If (spreadToDisease(lc, otdR) = False) Then Continue For
                haveDisease = True
                gs_Row = gs_Row + 1
                otdR.Chart = otlR.Chart
                otdR.Ymd = otlR.Ymd
                otdR.Dup = gs_Row
                ReDim Preserve otlR.DiseaseRecords(gs_Row)
                otlR.DiseaseRecords(gs_Row) = otdR
            Next
        End With
        Return haveDisease
    End Function
End Class

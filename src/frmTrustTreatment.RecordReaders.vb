' Builds typed records from DataRow values, looks up row keys and patient details with
' string-built SQL, and handles the Save button for the form. The four reader functions turn query
' rows into record structures, and all four follow the same pattern. Each one creates a record,
' calls Initialize, and then copies columns, trimming text and appending "" so a null text column
' reads as an empty string. tlAutoSeek and injukSeek both build their SQL through EscapeSqlText
' before running it with My_SELECT on myCon. Saving runs trustSave first, then clears the form and
' reloads the list.
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Builds a list record from a joined row, using the caller's Ymd instead of a row column. The
    ''' combined bscodejinchal text is split by position: with "ABCDEFGHI07", bsCode gets
    ''' "ABCDEFGHI" and Jinchal gets "07". A shorter string yields a shorter or empty part rather
    ''' than an error.
    ''' </summary>
    Private Function tlReadFromDrList(dR As DataRow, Ymd As String) As trustListRecord
        tlReadFromDrList = New trustListRecord
        tlReadFromDrList.Initialize()
        ' Auto is the only numeric field checked for null here, and a null becomes 0.
        tlReadFromDrList.Auto = IIf(IsDBNull(dR("tl_auto")), 0, dR("tl_auto"))
        tlReadFromDrList.Saup = Trim(dR("ch_saup") & "")
        tlReadFromDrList.Chart = Trim(dR("it_chart") & "")
        tlReadFromDrList.Yuhyung = Trim(dR("ch_yuhyung") & "")
        tlReadFromDrList.Jinchal = Mid(Trim(dR("bscodejinchal") & ""), 10, 2)
        tlReadFromDrList.Ymd = Ymd
        tlReadFromDrList.Ibymd = Trim(dR("it_ibymd") & "")
        tlReadFromDrList.Suname = Trim(dR("it_suname") & "")
        tlReadFromDrList.Sex = Trim(dR("it_sex") & "")
        ' Val reads only the leading numeric part of the first three characters of AgeCalculate's
        ' result. For example, a result beginning "45" followed by text gives an Age of 45.
        tlReadFromDrList.Age = Val(Strings.Left(AgeCalculate(Ymd, Trim(dR("it_birthday") & "")), 3))
        tlReadFromDrList.bsCode = Strings.Left(Trim(dR("bscodejinchal") & ""), 9)
        tlReadFromDrList.dpGubun = Trim(dR("tl_dpgubun") & "")
        tlReadFromDrList.dpCode = Trim(dR("tl_dpcode") & "")
        tlReadFromDrList.dpYoyangkiho = Trim(dR("tl_dpyoyangkiho") & "")
        tlReadFromDrList.dpIndex = Trim(dR("tl_dpindex") & "")
        tlReadFromDrList.docKind = Trim(dR("tl_dockind") & "")
        tlReadFromDrList.docMeonheo = Trim(dR("tl_docmeonheo") & "")
    End Function

    ''' <summary>
    ''' The numeric columns (tt_auto, tt_tlauto, tt_dup, tt_seq, tt_ilto, tt_haesu, tt_htoyak,
    ''' tt_chongto, tt_danga, tt_kumak) are assigned without a null check, so the row must carry
    ''' values in them.
    ''' </summary>
    Private Function ttReadFromDr(dR As DataRow) As trustTreatmentRecord
        ttReadFromDr = New trustTreatmentRecord
        ttReadFromDr.Initialize()
        ttReadFromDr.Auto = dR("tt_auto")
        ttReadFromDr.tlAuto = dR("tt_tlauto")
        ttReadFromDr.Chart = Trim(dR("tt_chart") & "")
        ttReadFromDr.Ymd = Trim(dR("tt_ymd") & "")
        ttReadFromDr.Dup = dR("tt_dup")
        ttReadFromDr.Seq = dR("tt_seq")
        ' A stored Seq of 0 falls back to Dup. For example, Dup 3 with Seq 0 gives Seq 3, so every
        ' treatment record ends up with a nonzero Seq whenever Dup is nonzero.
        If ttReadFromDr.Seq = 0 Then ttReadFromDr.Seq = ttReadFromDr.Dup
        ttReadFromDr.ysCode = Trim(dR("tt_yscode") & "")
        ttReadFromDr.ysMyung = Trim(dR("tt_ysmyung") & "")
        ttReadFromDr.Gu = Trim(dR("tt_gu") & "")
        ttReadFromDr.Ilto = dR("tt_ilto")
        ttReadFromDr.Haesu = dR("tt_haesu")
        ttReadFromDr.hToyak = dR("tt_htoyak")
        ttReadFromDr.Chongto = dR("tt_chongto")
        ttReadFromDr.Danga = dR("tt_danga")
        ttReadFromDr.Kumak = dR("tt_kumak")
        ttReadFromDr.dpGubun = Trim(dR("tt_dpgubun") & "")
        ttReadFromDr.dpCode = Trim(dR("tt_dpcode") & "")
        ttReadFromDr.dpYoyangkiho = Trim(dR("tt_dpyoyangkiho") & "")
        ttReadFromDr.docKind = Trim(dR("tt_dockind") & "")
        ttReadFromDr.docMeonheo = Trim(dR("tt_docmeonheo") & "")
        ttReadFromDr.hCode = Trim(dR("tt_hcode") & "")
        ttReadFromDr.mCode = Trim(dR("tt_mcode") & "")
        ttReadFromDr.Dc = Trim(dR("tt_dc") & "")
        ttReadFromDr.inUser = Trim(dR("tt_inuser") & "")
        ttReadFromDr.upUser = Trim(dR("tt_upuser") & "")
        ttReadFromDr.dcUser = Trim(dR("tt_dcuser") & "")
        ttReadFromDr.inDate = Trim(dR("tt_indate") & "")
        ttReadFromDr.upDate = Trim(dR("tt_update") & "")
        ttReadFromDr.dcDate = Trim(dR("tt_dcdate") & "")
        ttReadFromDr.Etc1 = Trim(dR("tt_etc1") & "")
        ttReadFromDr.Etc2 = Trim(dR("tt_etc2") & "")
        ttReadFromDr.Etc3 = Trim(dR("tt_etc3") & "")
        ttReadFromDr.Etc4 = Trim(dR("tt_etc4") & "")
        ttReadFromDr.Etc5 = Trim(dR("tt_etc5") & "")
    End Function

    ''' <summary>
    ''' Follows the same column-copy pattern as ttReadFromDr, with td_auto, td_tlauto and td_dup
    ''' read without a null check.
    ''' </summary>
    Private Function tdReadFromDr(dR As DataRow) As trustDiseaseRecord
        tdReadFromDr = New trustDiseaseRecord
        tdReadFromDr.Initialize()
        tdReadFromDr.Auto = dR("td_auto")
        tdReadFromDr.tlAuto = dR("td_tlauto")
        tdReadFromDr.Chart = Trim(dR("td_chart") & "")
        tdReadFromDr.Ymd = Trim(dR("td_ymd") & "")
        tdReadFromDr.Dup = dR("td_dup")
        ' All dots are removed from the code, so "A01.2" becomes "A012".
        tdReadFromDr.skCode = Replace(Trim(dR("td_skcode") & ""), ".", "")
        tdReadFromDr.skMyung = Trim(dR("td_skmyung") & "")
        tdReadFromDr.Part = Trim(dR("td_part") & "")
        tdReadFromDr.Kwamok = Trim(dR("td_kwamok") & "")
        tdReadFromDr.Symd = Trim(dR("td_symd") & "")
        tdReadFromDr.Result = Trim(dR("td_result") & "")
        tdReadFromDr.Sanghae = Trim(dR("td_sanghae") & "")
        tdReadFromDr.specialCode = Trim(dR("td_specialcode") & "")
        tdReadFromDr.docKind = Trim(dR("td_dockind") & "")
        tdReadFromDr.docMeonheo = Trim(dR("td_docmeonheo") & "")
        tdReadFromDr.Dc = Trim(dR("td_dc") & "")
        tdReadFromDr.inUser = Trim(dR("td_inuser") & "")
        tdReadFromDr.upUser = Trim(dR("td_upuser") & "")
        tdReadFromDr.dcUser = Trim(dR("td_dcuser") & "")
        tdReadFromDr.inDate = Trim(dR("td_indate") & "")
        tdReadFromDr.upDate = Trim(dR("td_update") & "")
        tdReadFromDr.dcDate = Trim(dR("td_dcdate") & "")
        tdReadFromDr.Etc1 = Trim(dR("td_etc1") & "")
        tdReadFromDr.Etc2 = Trim(dR("td_etc2") & "")
        tdReadFromDr.Etc3 = Trim(dR("td_etc3") & "")
        tdReadFromDr.Etc4 = Trim(dR("td_etc4") & "")
        tdReadFromDr.Etc5 = Trim(dR("td_etc5") & "")
    End Function

    ''' <summary>
    ''' Unlike ttReadFromDr, this function keeps a stored Seq of 0 as it is, with no fallback to
    ''' Dup.
    ''' </summary>
    Private Function tmReadFromDr(dR As DataRow) As trustMemoRecord
        tmReadFromDr = New trustMemoRecord
        tmReadFromDr.Initialize()
        tmReadFromDr.Auto = dR("tm_auto")
        tmReadFromDr.tlAuto = dR("tm_tlauto")
        tmReadFromDr.Chart = Trim(dR("tm_chart") & "")
        tmReadFromDr.Ymd = Trim(dR("tm_ymd") & "")
        tmReadFromDr.Dup = dR("tm_dup")
        tmReadFromDr.spGubun = Trim(dR("tm_spgubun") & "")
        tmReadFromDr.spCode = Trim(dR("tm_spcode") & "")
        tmReadFromDr.ysCode = Trim(dR("tm_yscode") & "")
        tmReadFromDr.ysMyung = Trim(dR("tm_ysmyung") & "")
        tmReadFromDr.Seq = dR("tm_seq")
        tmReadFromDr.Chamgo = Trim(dR("tm_chamgo") & "")
        tmReadFromDr.Dc = Trim(dR("tm_dc") & "")
        tmReadFromDr.inUser = Trim(dR("tm_inuser") & "")
        tmReadFromDr.upUser = Trim(dR("tm_upuser") & "")
        tmReadFromDr.dcUser = Trim(dR("tm_dcuser") & "")
        tmReadFromDr.inDate = Trim(dR("tm_indate") & "")
        tmReadFromDr.upDate = Trim(dR("tm_update") & "")
        tmReadFromDr.dcDate = Trim(dR("tm_dcdate") & "")
        tmReadFromDr.Etc1 = Trim(dR("tm_etc1") & "")
        tmReadFromDr.Etc2 = Trim(dR("tm_etc2") & "")
        tmReadFromDr.Etc3 = Trim(dR("tm_etc3") & "")
        tmReadFromDr.Etc4 = Trim(dR("tm_etc4") & "")
        tmReadFromDr.Etc5 = Trim(dR("tm_etc5") & "")
    End Function

    ''' <summary>
    ''' Doubles each backslash first and then each single quote, so a value can sit inside a quoted
    ''' SQL literal. For example, O'K\1 becomes O''K\\1. Appending "" turns a Nothing input into an
    ''' empty string.
    ''' </summary>
    Private Function EscapeSqlText(Value As String) As String
        EscapeSqlText = Replace(Replace(Value & "", "\", "\\"), "'", "''") & ""
    End Function

    ''' <summary>
    ''' Returns the tl_auto of a list row matching all eight key values and not marked tl_dc = '1',
    ''' or 0 when there is none, so callers can treat 0 as "no row yet".
    ''' </summary>
    Private Function tlAutoSeek(Saup As String, Chart As String, Yuhyung As String, Jinchal As String, Ymd As String,
                                dpGubun As String, dpCode As String, dpIndex As String) As Double
        Dim dT As DataTable = Nothing
        Dim SQL As String

        tlAutoSeek = 0

        SQL = " SELECT tl_auto FROM trustlist "
        SQL += " WHERE tl_saup = '" & EscapeSqlText(Saup) & "' "
        SQL += " AND tl_chart = '" & EscapeSqlText(Chart) & "' "
        SQL += " AND tl_yuhyung = '" & EscapeSqlText(Yuhyung) & "' "
        SQL += " AND tl_jinchal = '" & EscapeSqlText(Jinchal) & "' "
        SQL += " AND tl_ymd = '" & EscapeSqlText(Ymd) & "' "
        SQL += " AND tl_dpgubun = '" & EscapeSqlText(dpGubun) & "' "
        SQL += " AND tl_dpcode = '" & EscapeSqlText(dpCode) & "' "
        SQL += " AND tl_dpindex = '" & EscapeSqlText(dpIndex) & "' "
        SQL += " AND tl_dc <> '1' "

        ' The query has no ORDER BY, so when several rows match, which one comes back first is up
        ' to the database.
        dT = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dT.Rows.Count < 1 Then
            tlAutoSeek = 0
        Else
            tlAutoSeek = dT.Rows(0)("tl_auto")
        End If
        dT.Dispose()
        dT = Nothing
    End Function

    ''' <summary>
    ''' If trustSave returns False, the handler exits before clearing, so the user's entries stay on
    ''' the form. On success the form is cleared first and the list is then reloaded.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If trustSave(ttlR) = False Then Exit Sub
        trustClear()
        listLoad()
    End Sub

    ''' <summary>
    ''' Returns its results through the ByRef parameters, taken from the wj and bh rows for the
    ''' chart and Yuhyung.
    ''' </summary>
    Private Sub injukSeek(Chart As String, Yuhyung As String, Ymd As String, ByRef Jumin As String, ByRef birthDay As String,
                          ByRef saupKiho As String, ByRef jungNO As String, ByRef piboName As String, ByRef Jongbl As String,
                          ByRef sisulKiho As String)
        ' Every output is reset up front, so a caller gets empty strings when no row matches.
        Jumin = ""
        birthDay = ""
        saupKiho = ""
        jungNO = ""
        piboName = ""
        Jongbl = ""
        sisulKiho = ""

        Dim dT As DataTable
        Dim SQL As String

        ' Decryptsql wraps the wj_jumin column in the select list. The fetched value is later
        ' passed with the row's wj_enctype to DecryptValue.
        SQL = " SELECT " & Decryptsql("wj_jumin", "wj_jumin") & ", wj_birthday, bh_saupkiho, bh_jungno, bh_piboname, bh_jongbl, bh_okymd, wj_enctype FROM wj, bh "
        SQL += " WHERE wj_chart = bh_chart "
        SQL += " AND wj_chart = '" & EscapeSqlText(Chart) & "' "
        SQL += " AND bh_yuhyung = '" & EscapeSqlText(Yuhyung) & "' "
        ' Keeps only bh rows with bh_chymd at or before Ymd. The descending sort then puts the
        ' latest of those first, and only that first row is used.
        SQL += " AND bh_chymd <= '" & EscapeSqlText(Ymd) & "' "
        SQL += " ORDER BY bh_chymd DESC "

        dT = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dT.Rows.Count < 1 Then
            dT.Dispose()
            dT = Nothing
        Else
            Dim dR As DataRow = dT.Rows(0)
            Jumin = DecryptValue(Trim(dR("wj_jumin") & ""), Trim(dR("wj_enctype") & ""))
            birthDay = Trim(dR("wj_birthday") & "")
            saupKiho = Trim(dR("bh_saupkiho") & "")
            jungNO = Trim(dR("bh_jungno") & "")
            piboName = Trim(dR("bh_piboname") & "")
            Jongbl = Trim(dR("bh_jongbl") & "")
            ' sisulKiho is filled from bh_okymd only when Yuhyung is "05". For any other Yuhyung
            ' it stays empty.
            If Trim(Yuhyung) = "05" Then sisulKiho = Trim(dR("bh_okymd") & "")
            dR = Nothing
            dT.Dispose()
            dT = Nothing
        End If
    End Sub

End Class

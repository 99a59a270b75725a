Imports pelnodexModCommon.modCommon

Partial Module modBill
    ' 유수직접입력 여부 : When Normal Bill Use 0, When Direct yusu insert, when 1
    '----------------------------------------------------------------------------------------
    ' SN 테이블 insert, parameter : osnR - snRecord structure variable
    '                             : snTbl - SN table name, snLogTbl - SN1Log
    Private Sub snTableInsert(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord,
                              ByVal snTbl As String, ByVal snLogTbl As String, ByVal logIndex As String)
        '-----
        osnR.etcKumak1 = osnR.notPayKumak '20210204 미불금

        '-----
        Dim strSql As String = " REPLACE INTO " & snTbl & " "
        ' The column list and the VALUES list below pair up by position, so any column added,
        ' removed or moved must change in both lists in the same order. REPLACE INTO makes MySQL
        ' delete any existing row that matches on a primary or unique key before inserting, so
        ' saving the same key twice overwrites the row instead of duplicating it.
        strSql &= " ( sn_saup, sn_weibgu, sn_ymd, sn_number, sn_chart, sn_yuhyung, sn_sunapgu, sn_magamgu, sn_jinchal, sn_cash, sn_card, sn_misukumak, sn_misusayu, sn_dckumak, "
        strSql &= " sn_dcsayu, sn_hbymd, sn_hbkumak, sn_hbsayu, sn_fymd, sn_lymd, sn_wonsunapkumak, sn_misutot, sn_time, sn_chongkumak, sn_chungkumak, sn_boninkumak, "
        strSql &= " sn_bigupkumak, sn_memoment, sn_username, sn_cashyongkumak, sn_cashyonggubun, sn_sinbunnum, sn_cashyongnum, sn_jangkumak, sn_daebulkumak , sn_sanghankumak, "
        strSql &= " sn_all100, sn_chong, sn_bchung, sn_achong, sn_bchong, sn_auto, sn_jymd, sn_jauto, sn_chamgo, sn_prevchong, sn_prevchung, sn_prevbon, sn_prevbigup, "
        strSql &= " sn_prevjang, sn_prevdaebul, sn_prevsang, sn_prevall100, sn_prevallchong, sn_prevbchung, sn_prevachong, sn_prevbchong, sn_prevcash, sn_prevcashyong, "
        strSql &= " sn_prevcard, sn_prevdc, sn_prevmisu, sn_prevhb, sn_suname, sn_gonghyu, sn_kwamok, sn_drgcode, sn_bscode, sn_jongbl, sn_pymd, sn_saupno, sn_sangho, "
        strSql &= " sn_daepyo, sn_juso, sn_tongyn, sn_tongjang, sn_kicash, sn_kicard, sn_kicashyong, sn_kidc, sn_kihb, sn_kimisu, sn_etc1, sn_etc2, sn_etc3, sn_etc4, sn_etc5, "
        strSql &= " sn_drugmargin, sn_schong, sn_notnapbu, sn_etc6, sn_etc7, sn_etc8, sn_etc9, sn_etc10, sn_etc11, sn_etc12, sn_etc13, sn_etc14, sn_etc15, sn_kumak1, sn_kumak2, "
        strSql &= " sn_kumak3, sn_kumak4, sn_kumak5, sn_num1, sn_num2, sn_enctype ) "
        strSql &= " VALUES ( "
        ' Text values are wrapped in single quotes and amounts and Number are written bare, so
        ' numeric members must render as plain numbers. Free-text members such as MisuSayu and
        ' DcSayu go through SqlStr before they are quoted.
        strSql &= " '" & osnR.Saup & "', '" & osnR.Weibgu & "', '" & osnR.Ymd & "', " & osnR.Number & ", '" & osnR.Chart & "', '" & osnR.Yuhyung & "', '" & osnR.sunapGu & "', '" & osnR.magamGu & "', '" & osnR.Jinchal & "', "
        strSql &= " " & osnR.Cash & ", " & osnR.Card & ", " & osnR.misuKumak & ", '" & SqlStr(osnR.MisuSayu, 0) & "', " & osnR.dcKumak & ", '" & SqlStr(osnR.DcSayu, 0) & "', '" & osnR.Hbymd & "', " & osnR.hbKumak & ", "
        strSql &= " '" & SqlStr(osnR.hbSayu, 0) & "', '" & osnR.Fymd & "', '" & osnR.Lymd & "', " & osnR.wonSunapKumak & ", " & osnR.MisuTot & ", '" & osnR.Time & "', " & osnR.ChongKumak & ", " & osnR.chungKumak & ", "
        ' The result of Encryptsql(sinbunNum) is written without surrounding quotes, so the SQL
        ' expression it returns goes into sn_sinbunnum as is.
        strSql &= " " & osnR.boninKumak & ", " & osnR.bigupKumak & ", '" & SqlStr(osnR.memoMent, 0) & "', '" & SqlStr(osnR.Username, 0) & "', " & osnR.CashYongKumak & ", '" & osnR.cashYongGubun & "', " & Encryptsql(osnR.sinbunNum) & ", "
        strSql &= " '" & osnR.cashYongNum & "', " & osnR.JangKumak & ", " & osnR.DaebulKumak & ", " & osnR.sanghanKumak & ", " & osnR.All100 & ", " & osnR.Chong & ", " & osnR.BChung & ", " & osnR.AChong & ", "
        strSql &= " " & osnR.BChong & ", " & osnR.Auto & ", '" & osnR.Jymd & "', " & osnR.jAuto & ", '" & SqlStr(osnR.Chamgo, 0) & "', " & osnR.prevChong & ", " & osnR.prevChung & ", " & osnR.PrevBon & ", "
        strSql &= " " & osnR.prevBigup & ", " & osnR.prevJang & ", " & osnR.prevDaebul & ", " & osnR.prevSang & ", " & osnR.prevAll100 & ", " & osnR.prevAllChong & ", " & osnR.prevBChung & ", "
        strSql &= " " & osnR.prevAChong & ", " & osnR.prevBChong & ", " & osnR.prevCash & ", " & osnR.prevCashYong & ", " & osnR.prevCard & ", " & osnR.prevDc & ", " & osnR.prevMisu & ", " & osnR.prevHb & ", "
        strSql &= " '" & SqlStr(osnR.Suname, 0) & "', '" & osnR.Gonghyu & "', '" & SqlStr(osnR.kwaMyung, 0) & "', '" & osnR.drgCode & "', '" & osnR.bsCode & "', '" & osnR.Jongbl & "', '" & osnR.Pymd & "', '" & osnR.saupNO & "', "
        strSql &= " '" & SqlStr(osnR.Sangho, 0) & "', '" & SqlStr(osnR.Daepyo, 0) & "', '" & SqlStr(osnR.Juso, 0) & "', '" & osnR.tongYn & "', '" & SqlStr(osnR.Tongjang, 0) & "', " & osnR.kiCash & ", " & osnR.kiCard & ", " & osnR.kiCashYong & ", "
        ' sn_etc1 to sn_etc5 receive jiwonKumak, pregKumak, Duty, gongKumak and vatKumak.
        ' prevSunapCheck later sums sn_etc1 and sn_etc2 back as jiwonKumak and pregKumak.
        strSql &= " " & osnR.kiDc & ", " & osnR.kiHb & ", " & osnR.kiMisu & ", '" & osnR.jiwonKumak & "', '" & osnR.pregKumak & "', '" & osnR.Duty & "', '" & osnR.gongKumak & "', '" & osnR.vatKumak & "', "
        ' sn_etc6 is always written as '0', and only snDuplicateUpdate changes it. sn_etc7 holds
        ' jobGubun, and sn_etc8 holds the database server's current time as a yyyymmddhhmmss
        ' string.
        strSql &= " " & osnR.drugMargin & ", " & osnR.Schong & ", " & osnR.notNapbu & ", '0', '" & osnR.jobGubun & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & osnR.Etc9 & "', '" & osnR.Etc10 & "', "
        ' sn_etc11 receives Ilsu. sn_kumak1 receives etcKumak1, which the first statement of this
        ' method set to notPayKumak.
        strSql &= " '" & osnR.Ilsu & "', '" & osnR.Etc12 & "', '" & osnR.dataIndex & "', '" & osnR.cardManual & "', '" & osnR.MediSunapBool & "', " & osnR.etcKumak1 & ", " & osnR.etcKumak2 & ", " & osnR.etcKumak3 & ", "
        ' Val turns an empty or non-numeric coronaIndex into 0, so sn_kumak4 always gets a number.
        ' sn_enctype stores the Setup237 setting current at write time.
        strSql &= " " & Val(osnR.coronaIndex) & ", " & osnR.etcKumak5 & ", '" & osnR.Num1 & "', '" & osnR.Num2 & "', '" & WSREC.Setup237 & "' ) "

        ' The row must be written before the auto-number lookup below, because that lookup reads
        ' the row back from the table.
        My_EXECUTE(myCon, strSql, WSREC.DBDir)

        '자동번호 Seek
        If osnR.Auto = 0 Then
            ' When the caller has no auto number yet, it is read back by matching the key columns
            ' just written. It is stored in osnR, which is ByRef, so the caller sees it after this
            ' call.
            osnR.Auto = snAutoSeek(snTbl, osnR.Number,
                                    osnR.Saup, osnR.Weibgu, osnR.Chart, osnR.Yuhyung, osnR.Jinchal,
                                    osnR.Ymd, osnR.sunapGu, osnR.magamGu, osnR.Fymd, osnR.Lymd)
        End If

        '로그 기록
        Call snLogSave(logIndex,
                                osnR.Saup, osnR.Weibgu, osnR.Chart, osnR.Yuhyung, osnR.Jinchal,
                                osnR.Ymd, osnR.Number, "") 'logIndex -> "2002":2002재근후, "4010":4010수납

        ' Only a sequence above the first triggers the update. Num2 "01" does nothing, while Num2
        ' "03" marks the other sequences under the same Num1, such as "01" and "02", with sn_etc6
        ' '1'.
        If Val(osnR.Num2) > 1 Then Call snDuplicateUpdate(osnR, snTbl)

    End Sub

    '-----
    Private Function snDuplicateUpdate(ByVal osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByVal snTbl As String) As Boolean
        'sn_etc6 에 값이 1이면 duplicate 취소건이다 (취소건 처리후 2002, 4014에서 삭제하면 빼야된다)
        Dim strSql = ""
        ' Marks every row with the same date, chart and Num1 whose sequence differs from the new
        ' one, so the row just written keeps sn_etc6 '0'. The function returns True whatever the
        ' update affects.
        strSql &= " UPDATE " & snTbl & " SET "
        strSql &= "        sn_etc6 = '1' "
        strSql &= " WHERE sn_ymd = '" & osnR.Ymd & "' "
        strSql &= " AND sn_chart = '" & osnR.Chart & "' "
        strSql &= " AND sn_num1 = '" & osnR.Num1 & "' "
        strSql &= " AND sn_num2 <> '" & osnR.Num2 & "' "
        My_EXECUTE(myCon, strSql, WSREC.DBDir)
        '
        Return True
    End Function

End Module

Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexCalculateStructure.clsCalculateStructure

Namespace pelnodexCalculateStructure

    ''' <summary>
    ''' The fee calculation that the receipt, batch and trust screens share. For one period of a
    ''' patient (acR.clR) it reads the charge lines stored for the patient (the trust treatment
    ''' lines of trustlist/trusttreatment), prices each line (Danga x Ilto x Chongto), splits it by
    ''' its coverage code (tt_gu) into patient share, insurer share, 100/100 and non-covered
    ''' amounts, adds it into its receipt category and fills the totals the callers read.
    ''' The out-of-pocket ceiling is applied afterwards by the caller (frmYongsu.limitKumakCalculate).
    ''' </summary>
    Public Module modCalculate

        ''' <summary>
        ''' Calculates acR.clR's Saup/Weibgu/Chart/Yuhyung over Symd..Eymd. dataIndex "2" (lines other
        ''' than trust treatment) reads no trust line. Returns False when the period has no line.
        ''' </summary>
        Public Function accountCalculate(con As MySqlConnection, ByRef acR As accountCalculateRecord, Optional dataIndex As String = "0") As Boolean
            Dim cl As calcListRecord = acR.clR
            Dim prm = New With {.Saup = Trim(cl.Saup), .Chart = Trim(cl.Chart), .Yuhyung = Trim(cl.Yuhyung), .Symd = Trim(cl.Symd), .Eymd = Trim(cl.Eymd), .Jinchal = Trim(acR.Jinchal), .Ibymd = Trim(acR.itR.Ibymd)}
            Dim dt As DataTable

            ' Patient and insurance class (bh: newest row on or before the end date).
            dt = DpTable(con, "SELECT wj_suname, " & Decryptsql("wj_jumin", "wjjumin") & ", wj_enctype FROM wj WHERE wj_chart = @Chart", prm, WSREC.DBDir)
            If dt.Rows.Count > 0 Then
                acR.wjR.Suname = Trim(dt.Rows(0)("wj_suname") & "")
                acR.wjR.Jumin = DecryptValue(Trim(dt.Rows(0)("wjjumin") & ""), Trim(dt.Rows(0)("wj_enctype") & ""))
            End If
            dt = DpTable(con, "SELECT bh_jongbl FROM bh WHERE bh_chart = @Chart AND bh_yuhyung = @Yuhyung AND bh_chymd <= @Eymd ORDER BY bh_chymd DESC LIMIT 1", prm, WSREC.DBDir)
            If dt.Rows.Count > 0 Then acR.wjR.Jongbl = Trim(dt.Rows(0)("bh_jongbl") & "")
            acR.apiR.Jongbl = acR.wjR.Jongbl

            If Trim(cl.Weibgu) = "1" Then
                ' The admission open in the period, with its main coverage row (ch_jabo below "1").
                Dim sql As String = "SELECT it_jinchal, it_ibymd, it_teymd, it_gubun, IFNULL(ch_jabo, '') AS ch_jabo, IFNULL(ch_kwamok, '') AS ch_kwamok, IFNULL(ch_startymd, '') AS ch_startymd" &
                    " FROM it LEFT JOIN ich ON ch_chart = it_chart AND ch_ibymd = it_ibymd AND ch_startymd <= @Eymd AND ch_jabo < '1'" &
                    " WHERE it_chart = @Chart AND it_ibymd <= @Eymd AND (it_teymd = '' OR it_teymd >= @Symd)"
                If prm.Ibymd <> "" Then sql &= " AND it_ibymd = @Ibymd"
                dt = DpTable(con, sql & " ORDER BY it_ibymd DESC, ch_startymd DESC LIMIT 1", prm, WSREC.DBDir)
                If dt.Rows.Count > 0 Then
                    With acR.itR
                        .Jinchal = Trim(dt.Rows(0)("it_jinchal") & "") : .Ibymd = Trim(dt.Rows(0)("it_ibymd") & "")
                        .Teymd = Trim(dt.Rows(0)("it_teymd") & "") : .Gubun = Trim(dt.Rows(0)("it_gubun") & "")
                        .Jaboyn = Trim(dt.Rows(0)("ch_jabo") & "") : .Kwamok = Trim(dt.Rows(0)("ch_kwamok") & "")
                        .Chungymd = Trim(dt.Rows(0)("ch_startymd") & "")
                        If Trim(acR.Jinchal) = "" Then acR.Jinchal = .Jinchal
                        acR.swR.Hanbang = .Kwamok >= "80"
                    End With
                End If
            Else
                ' The outpatient visit of the reception table jr<yyyyMM> in the business unit's database.
                Dim jrDb As String = WSREC.JinryoDir & Trim(cl.Saup), jrTbl As String = "jr" & Left(cl.Symd, 6)
                If TableExist(con, "", jrDb, jrTbl) Then
                    Dim sql As String = "SELECT jr_auto, jr_ymd, jr_jinchal, jr_kwamok, jr_jongbl, jr_gongsang FROM " & jrTbl &
                        " WHERE jr_saup = @Saup AND jr_weibgu = '2' AND jr_chart = @Chart AND jr_yuhyung = @Yuhyung AND jr_ymd BETWEEN @Symd AND @Eymd AND jr_dc <> '1'"
                    If prm.Jinchal <> "" Then sql &= " AND jr_jinchal = @Jinchal"
                    dt = DpTable(con, sql & " ORDER BY jr_ymd LIMIT 1", prm, jrDb)
                    If dt.Rows.Count > 0 Then
                        acR.apiR.jrAuto = myVal(dt.Rows(0)("jr_auto")) : acR.apiR.Ymd = Trim(dt.Rows(0)("jr_ymd") & "")
                        acR.apiR.Gongsang = Trim(dt.Rows(0)("jr_gongsang") & "")
                        If Trim(dt.Rows(0)("jr_jongbl") & "") <> "" Then acR.apiR.Jongbl = Trim(dt.Rows(0)("jr_jongbl") & "")
                        If Trim(acR.Jinchal) = "" Then acR.Jinchal = Trim(dt.Rows(0)("jr_jinchal") & "")
                        acR.swR.Hanbang = Trim(dt.Rows(0)("jr_kwamok") & "") >= "80"
                    End If
                End If
            End If

            ' The charge lines and diagnoses of the trust visits in the period; deleted lines (5, 6) are left out.
            If dataIndex = "2" Or Not TableExist(con, "", WSREC.DBDir, "trusttreatment") Then Return False
            Dim tlWhere As String = " tl_chart = @Chart AND tl_yuhyung = @Yuhyung AND tl_ymd BETWEEN @Symd AND @Eymd AND tl_dc <> '1'"
            If prm.Saup <> "" Then tlWhere &= " AND tl_saup = @Saup"
            If Trim(cl.Weibgu) <> "1" And prm.Jinchal <> "" Then tlWhere &= " AND tl_jinchal = @Jinchal"
            dt = DpTable(con, "SELECT trusttreatment.*, tl_ymd, tl_saup, IFNULL(ys_yakgu, '') AS ys_yakgu FROM trusttreatment JOIN trustlist ON tl_auto = tt_tlauto" &
                         " LEFT JOIN ys ON ys_code = tt_yscode WHERE" & tlWhere & " AND tt_dc <> '1' AND tt_gu NOT IN ('5', '6') ORDER BY tl_ymd, tt_dup, tt_seq", prm, WSREC.DBDir)

            Dim rate As Double = bonRateSeek(con, cl.Yuhyung, cl.Weibgu)
            Dim days As New List(Of String)
            acR.sntR.bonIndex = CStr(rate)
            ReDim acR.trR(dt.Rows.Count)
            For i As Integer = 1 To dt.Rows.Count
                Dim r As DataRow = dt.Rows(i - 1)
                acR.trR(i).Initialize()
                With acR.trR(i)
                    .ysCode = Trim(r("tt_yscode") & "") : .ysMyung = Trim(r("tt_ysmyung") & "") : .Yakgu = Trim(r("ys_yakgu") & "")
                    .hCode = Trim(r("tt_hcode") & "") : .mCode = Trim(r("tt_mcode") & "") : .ohCode = .hCode : .omCode = .mCode
                    .Gu = Trim(r("tt_gu") & "") : .jkGu = .Gu
                    .Ilto = myVal(r("tt_ilto")) : .Haesu = myVal(r("tt_haesu")) : .Chongto = myVal(r("tt_chongto"))
                    .hToyak = myVal(r("tt_htoyak")) : .Danga = myVal(r("tt_danga"))
                    .dpGubun = Trim(r("tt_dpgubun") & "") : .dpCode = Trim(r("tt_dpcode") & "") : .dpYoyangkiho = Trim(r("tt_dpyoyangkiho") & "")
                    .Ymd = Trim(r("tl_ymd") & "") : .Fymd = .Ymd : .Lymd = .Ymd : .Saup = Trim(r("tl_saup") & "")
                    .bonIndex = acR.sntR.bonIndex
                    .Kumak = RoundD(.Danga * .Ilto * .Chongto)
                    lineSplit(acR.trR(i), rate)
                    categoryAdd(acR.sntR, acR.trR(i))
                    If Not days.Contains(.Ymd) Then days.Add(.Ymd)
                End With
            Next
            If days.Count > 0 Then acR.Firstymd = days(0)

            dt = DpTable(con, "SELECT trustdisease.* FROM trustdisease JOIN trustlist ON tl_auto = td_tlauto WHERE" & tlWhere & " AND td_dc <> '1' ORDER BY tl_ymd, td_dup, td_auto", prm, WSREC.DBDir)
            ReDim acR.dsR(dt.Rows.Count)
            For i As Integer = 1 To dt.Rows.Count
                Dim r As DataRow = dt.Rows(i - 1)
                acR.dsR(i).Initialize()
                With acR.dsR(i)
                    .skCode = Trim(r("td_skcode") & "") : .skMyung = Trim(r("td_skmyung") & "") : .Kwamok = Trim(r("td_kwamok") & "")
                    .Symd = Trim(r("td_symd") & "") : .Part = Trim(r("td_part") & "") : .Result = Trim(r("td_result") & "")
                    .Sanghae = Trim(r("td_sanghae") & "") : .specialCode = Trim(r("td_specialcode") & "")
                    .docKind = Trim(r("td_dockind") & "") : .docMeonheo = Trim(r("td_docmeonheo") & "")
                    .skGubun = If(i = 1, "1", "2")
                End With
            Next

            ' Days: an inpatient counts the days from Symd to Eymd, leaving out the discharge day
            ' of a stay longer than a day; an outpatient counts the days with a line.
            If Trim(cl.Weibgu) = "1" Then
                acR.jinryoIlsu = DateDiff("d", CDate(Format(myVal(cl.Symd), "0000-00-00")), CDate(Format(myVal(cl.Eymd), "0000-00-00"))) + 1
                If Trim(cl.Eymd) = Trim(acR.itR.Teymd) And Trim(cl.Symd) < Trim(cl.Eymd) Then acR.jinryoIlsu -= 1
            Else
                acR.jinryoIlsu = days.Count
            End If

            ' Totals: chongKumak is the covered total (patient + insurer share), Kumak3 the 100/100
            ' amount, allChongKumak everything.
            With acR.sntR
                .chongKumak = .Total.bonKumak + .Total.chungKumak
                .bonKumak = .Total.bonKumak : .boBonKumak = .bonKumak : .chungKumak = .Total.chungKumak
                .bigupKumak = .Total.bigupKumak : .allKumak = .Total.allKumak
                .AllChongKumak = .chongKumak + .bigupKumak + .allKumak
            End With
            With acR.totR
                .chongKumak = acR.sntR.chongKumak : .bonKumak = acR.sntR.bonKumak : .boBonKumak = acR.sntR.boBonKumak
                .chungKumak = acR.sntR.chungKumak : .bigupKumak = acR.sntR.bigupKumak : .Kumak3 = acR.sntR.allKumak
                .allChongKumak = acR.sntR.AllChongKumak : .aChongKumak = acR.sntR.AChongKumak
                .bChongKumak = acR.sntR.BChongKumak : .bChungKumak = acR.sntR.bChungKumak
            End With

            Return UBound(acR.trR) > 0
        End Function

        ''' <summary>
        ''' The patient's share in percent of a covered line for the insurance type and visit type
        ''' (Weibgu "1" inpatient / "2" outpatient): the settings row 본인부담율/Yuhyung&amp;Weibgu of
        ''' baselist, else 보험(04) 20/30, 의료급여(05) 10/15, 자보(07) and 산재(08) 0, 일반(06)
        ''' and 보험100%(09) 100.
        ''' </summary>
        Public Function bonRateSeek(con As MySqlConnection, Yuhyung As String, Weibgu As String) As Double
            Dim dt = DpTable(con, "SELECT bl_value FROM baselist WHERE bl_group = '본인부담율' AND bl_item = @item", New With {.item = Trim(Yuhyung) & Trim(Weibgu)}, WSREC.DBDir)
            If dt.Rows.Count > 0 AndAlso IsNumeric(Trim(dt.Rows(0)(0) & "")) Then Return CDbl(Trim(dt.Rows(0)(0) & ""))
            Select Case Trim(Yuhyung)
                Case "04" : Return If(Trim(Weibgu) = "1", 20, 30)
                Case "05" : Return If(Trim(Weibgu) = "1", 10, 15)
                Case "07", "08" : Return 0
                Case Else : Return 100
            End Select
        End Function

        ''' <summary>
        ''' Splits a priced line by its coverage code: 0 covered (the rate's share to the patient,
        ''' the rest to the insurer), A/B/D/E selective coverage 100/50, 100/80, 100/30, 100/90, 2
        ''' non-covered, 8/9 free (nothing charged), any other (1 보험100%, 3 100/100, 7 자보환자납부액)
        ''' wholly the patient's (allKumak).
        ''' </summary>
        Friend Sub lineSplit(ByRef tr As treatmentRecord, rate As Double)
            With tr
                .bonKumak = 0 : .chungKumak = 0 : .allKumak = 0 : .bigupKumak = 0 : .selectKumak = 0
                Select Case UCase(Trim(.Gu))
                    Case "0", "" : .bonKumak = RoundD(.Kumak * rate / 100)
                    Case "A" : .bonKumak = RoundD(.Kumak * 50 / 100)
                    Case "B" : .bonKumak = RoundD(.Kumak * 80 / 100)
                    Case "D" : .bonKumak = RoundD(.Kumak * 30 / 100)
                    Case "E" : .bonKumak = RoundD(.Kumak * 90 / 100)
                    Case "2" : .bigupKumak = .Kumak : Exit Sub
                    Case "8", "9" : Exit Sub
                    Case Else : .allKumak = .Kumak : Exit Sub
                End Select
                .chungKumak = .Kumak - .bonKumak
            End With
        End Sub

        ''' <summary>
        ''' Adds a line into its receipt category by its item code (hCode): 01 진찰, 02 입원 (mCode 90
        ''' and above 식대), 03 투약 and 04 주사 (drug lines, Yakgu 1-4, to 약품비 Toyak1/Jusa1, the rest
        ''' to 행위료 Toyak2/Jusa2 as frmYongsu.stDisplay shows them), 05 마취, 06
        ''' 이학요법, 07 정신요법, 08 처치및수술, 09 검사, 10 영상진단, 11 CT, 12 MRI (mCode 20-23 PET),
        ''' 13/14 치료재료, any other 기타; selective-coverage lines go to 선별급여 (A into aChong,
        ''' B/D/E into bChong/bChung). Every line also goes into Total.
        ''' </summary>
        Friend Sub categoryAdd(ByRef snt As snTotalRecord, ByRef tr As treatmentRecord)
            Dim drug As Boolean = InStr("1234", Left(Trim(tr.Yakgu) & " ", 1)) > 0
            Select Case UCase(Trim(tr.Gu))
                Case "A", "B", "D", "E"
                    subAdd(snt.belowKumak, tr)
                    If UCase(Trim(tr.Gu)) = "A" Then snt.AChongKumak += tr.Kumak Else snt.BChongKumak += tr.Kumak : snt.bChungKumak += tr.chungKumak
                Case Else
                    Select Case Trim(tr.hCode)
                        Case "01" : subAdd(snt.Jin, tr)
                        Case "02" : If Trim(tr.mCode) >= "90" Then subAdd(snt.Diet, tr) Else subAdd(snt.Ib, tr)
                        Case "03" : If drug Then subAdd(snt.Toyak1, tr) Else subAdd(snt.Toyak2, tr)
                        Case "04" : If drug Then subAdd(snt.Jusa1, tr) Else subAdd(snt.Jusa2, tr)
                        Case "05" : subAdd(snt.Machi, tr)
                        Case "06" : subAdd(snt.Ihak, tr)
                        Case "07" : subAdd(snt.Jong, tr)
                        Case "08" : subAdd(snt.Susul, tr)
                        Case "09" : subAdd(snt.Lab, tr)
                        Case "10" : subAdd(snt.Xray, tr)
                        Case "11" : subAdd(snt.CT, tr)
                        Case "12" : If Trim(tr.mCode) >= "20" And Trim(tr.mCode) <= "23" Then subAdd(snt.PET, tr) Else subAdd(snt.MRI, tr)
                        Case "13", "14" : subAdd(snt.Jaeryo, tr)
                        Case Else : subAdd(snt.Kita, tr)
                    End Select
            End Select
            subAdd(snt.Total, tr)
        End Sub

        Private Sub subAdd(ByRef s As snTotalSubRecord, ByRef tr As treatmentRecord)
            s.bonKumak += tr.bonKumak : s.chungKumak += tr.chungKumak : s.allKumak += tr.allKumak
            s.bigupKumak += tr.bigupKumak : s.selectKumak += tr.selectKumak
            s.chongKumak += tr.bonKumak + tr.chungKumak
        End Sub

    End Module

End Namespace

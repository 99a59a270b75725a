' Turns delimited text into calculation records, deletes a stored sunap entry along with its
' dependent rows, and reprints a stored entry. stLineToType reads a 20-field header line and 35 or
' 36 sub-lines into osnR.Str through stLineSubToType, then derives totals on osnR itself.
' slLineToType appends one slRecord per line to osnR.slR. snDelete loads the entry with
' sunapTableRead, optionally cancels its payment approvals, writes a log, and deletes from the
' tables that read returned. misuSunapDelete and misuDeletedUpdate reopen earlier misu rows, and
' misuSunapCheck blocks deletion when later misu rows point at the entry.
Imports ConvenientLib
Imports csKioskPrint
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexControls
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports FarPoint.Win.Spread
Imports GrapeCity.Spreadsheet

Partial Module modBill

    ''' <summary>
    ''' Returns False without touching osnR when the text is blank, has fewer than 35 CRLF lines, or
    ''' its first line has fewer than 20 tab fields; otherwise fills osnR.Str, derives osnR totals,
    ''' and returns True.
    ''' </summary>
    Public Function stLineToType(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, stLine As String) As Boolean
        Dim cLine() As String
        Dim stLineTab() As String

        If Trim(stLine) = "" Then
            stLineToType = False
            Exit Function
        End If
        cLine = Split(stLine, vbCrLf)
        ' UBound < 34 means fewer than 35 lines, so cLine(0) through cLine(34) must all exist;
        ' cLine(35) is optional.
        If UBound(cLine) < 34 Then
            stLineToType = False
            Exit Function
        End If

        stLineTab = Split(cLine(0), vbTab)
        ' The header line needs tab fields 0 to 19, so at least 20 fields.
        If UBound(stLineTab) < 19 Then
            stLineToType = False
            Exit Function
        End If

        With osnR.Str
            ' The first two fields are stored as raw strings; the rest go through Val, which reads
            ' leading digits and gives 0 when none lead.
            .bonIndex = stLineTab(0)
            .gasanYul = stLineTab(1)
            .drugMargin = Val(stLineTab(2))
            .Schong = Val(stLineTab(3))
            .ChongKumak = Val(stLineTab(4))
            .bonKumak = Val(stLineTab(5))
            .chungKumak = Val(stLineTab(6))
            .JangKumak = Val(stLineTab(7))
            .jiwonKumak = Val(stLineTab(8))
            .allKumak = Val(stLineTab(9))
            .bigupKumak = Val(stLineTab(10))
            .AllChongKumak = Val(stLineTab(11))
            .AChongKumak = Val(stLineTab(12))
            .BChongKumak = Val(stLineTab(13))
            .bChungKumak = Val(stLineTab(14))
            .pregKumak = Val(stLineTab(15))
            .pregBigup = Val(stLineTab(16))
            .DaebulKumak = Val(stLineTab(17))
            .sangKumak = Val(stLineTab(18))
            .boBonKumak = Val(stLineTab(19))

            'jinR, ib1R, ib2R, ibR, dietR, toyak2R, toyak1R, jusa2R, jusa1R, machiR, susulR,
            'labR, xrayR, xrayChiryoR, jaeryoR, ihakR, jongR, bloodR, ctR, mriR, petR, sonoR, boR, kitaR, 
            'ldrgR, hSisulR, hMulriR, hChupyakR, belowR, npR, ldrgChongR, wdrgR, drgR, totalR, certR
            stLineSubToType( .jinR, cLine(1))
            ' From cLine(1) on, each line fills one sub-record in the fixed order listed above;
            ' the Boolean result is ignored, so a sub-line with fewer than four fields leaves that
            ' sub-record as it was.
            stLineSubToType( .ib1R, cLine(2))
            stLineSubToType( .ib2R, cLine(3))
            stLineSubToType( .ibR, cLine(4))
            stLineSubToType( .dietR, cLine(5))

            stLineSubToType( .toyak2R, cLine(6))
            stLineSubToType( .toyak1R, cLine(7))
            stLineSubToType( .jusa2R, cLine(8))
            stLineSubToType( .jusa1R, cLine(9))
            stLineSubToType( .machiR, cLine(10))
            stLineSubToType( .susulR, cLine(11))

            stLineSubToType( .labR, cLine(12))
            stLineSubToType( .xrayR, cLine(13))
            stLineSubToType( .xrayChiryoR, cLine(14))
            stLineSubToType( .jaeryoR, cLine(15))
            stLineSubToType( .ihakR, cLine(16))
            stLineSubToType( .jongR, cLine(17))

            stLineSubToType(.bloodR, cLine(18))
            stLineSubToType( .ctR, cLine(19))
            stLineSubToType( .mriR, cLine(20))
            stLineSubToType( .petR, cLine(21))
            stLineSubToType( .sonoR, cLine(22))
            stLineSubToType( .boR, cLine(23))
            stLineSubToType( .kitaR, cLine(24))

            stLineSubToType( .ldrgR, cLine(25))
            stLineSubToType( .hSisulR, cLine(26))
            stLineSubToType( .hMulriR, cLine(27))
            stLineSubToType( .hChupyakR, cLine(28))
            stLineSubToType( .belowR, cLine(29))
            stLineSubToType( .npR, cLine(30))
            stLineSubToType( .ldrgChongR, cLine(31))
            stLineSubToType( .wdrgR, cLine(32))
            stLineSubToType( .drgR, cLine(33))
            stLineSubToType( .totalR, cLine(34))
            ' certR is filled only when a 36th line is present.
            If UBound(cLine) >= 35 Then stLineSubToType( .certR, cLine(35))

            ' The combined total adds bigupKumak and allKumak to the parsed ChongKumak.
            osnR.ChongKumak = osnR.Str.ChongKumak + osnR.Str.bigupKumak + osnR.Str.allKumak
            osnR.chungKumak = osnR.Str.chungKumak
            If osnR.jobGubun <> 12 Then
                ' Skipped when jobGubun is 12, so boninKumak keeps its prior value; e.g. bon
                ' 10000, sang 2000, Daebul 1000, bigup 500, all 300 gives 7000 + 800 = 7800.
                osnR.boninKumak = (osnR.Str.bonKumak - osnR.Str.sangKumak - osnR.Str.DaebulKumak) _
                    + osnR.Str.bigupKumak + osnR.Str.allKumak
            End If

            osnR.bigupKumak = osnR.Str.bigupKumak
            osnR.JangKumak = osnR.Str.JangKumak
            osnR.DaebulKumak = osnR.Str.DaebulKumak
            osnR.sanghanKumak = osnR.Str.sangKumak
            osnR.All100 = osnR.Str.allKumak
            osnR.Chong = osnR.Str.AllChongKumak
            osnR.BChung = osnR.Str.bChungKumak
            osnR.AChong = osnR.Str.AChongKumak
            osnR.BChong = osnR.Str.BChongKumak
            osnR.jiwonKumak = osnR.Str.jiwonKumak
            osnR.pregKumak = osnR.Str.pregKumak

            ' Outstanding amount is boninKumak minus all earlier and current card, cash and
            ' cash-receipt payments, discounts and misu; e.g. 7800 - (3000 card + 2000 cash) - 500
            ' dc = 2300. It is not recomputed for jobGubun 12 or sunapGu "6".
            If osnR.boninKumak > 0 And osnR.jobGubun <> 12 And osnR.sunapGu <> "6" Then
                osnR.notNapbu = osnR.boninKumak - (osnR.kiCard + osnR.kiCash + osnR.kiCashYong +
                    osnR.Card + osnR.Cash + osnR.CashYongKumak) - osnR.dcKumak - osnR.misuKumak -
                    osnR.kiDc - osnR.kiMisu
            End If
            ' Clamps overpayment to zero; this also applies to a notNapbu value left from before
            ' the call.
            If osnR.notNapbu < 0 Then osnR.notNapbu = 0

            stLineToType = True
        End With
    End Function

    ''' <summary>
    ''' Sets the four amounts of one sub-record from the first four tab fields and returns False,
    ''' leaving hkR unchanged, when there are fewer than four fields.
    ''' </summary>
    Private Function stLineSubToType(ByRef hkR As pelnodexCalculateStructure.clsCalculateStructure.stSubRecord, stLineSub As String) As Boolean
        Dim sb As String()

        sb = Split(stLineSub, vbTab)
        If UBound(sb) < 3 Then
            stLineSubToType = False
            Exit Function
        End If

        With hkR
            ' CDec, unlike Val, raises an exception on a field it cannot convert.
            .Bon = CDec(sb(0))
            .Chung = CDec(sb(1))
            .All100 = CDec(sb(2))
            .Bigup = CDec(sb(3))
        End With

        stLineSubToType = True
    End Function

    ''' <summary>
    ''' Appends one slRecord per CRLF line to osnR.slR, keeping existing entries; a blank slLine
    ''' adds nothing.
    ''' </summary>
    Public Sub slLineToType(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, slLine As String, Optional notLimitCheck As Boolean = False)
        Dim olsR As New pelnodexCalculateStructure.clsCalculateStructure.slRecord
        Dim cLine() As String
        Dim slTab() As String
        Dim I As Integer
        Dim K As Integer

        If Trim(slLine) = "" Then Exit Sub
        ' K starts at the current last index, so new records go after any already in slR.
        K = UBound(osnR.slR)

        cLine = Split(slLine, vbCrLf)

        For I = 0 To UBound(cLine)
            slTab = Split(cLine(I), vbTab)

            With olsR
                ' Seq is the 1-based line position in slLine, not the index in slR.
                .Seq = I + 1
                .ysCode = Trim(slTab(0))
                .yCode = Trim(slTab(1))
                .ysMyung = Trim(slTab(2))
                .Yakgu = Trim(slTab(3))
                .hCode = Trim(slTab(4))
                .mCode = Trim(slTab(5))
                .Gasan = Trim(slTab(6))
                .ysGu = Trim(slTab(7))
                .Gu = Trim(slTab(8))
                .Wecode = Trim(slTab(9))

                .Ilto = 0
                ' Numeric fields are set to 0 first and replaced only when IsNumeric accepts the
                ' text, so bad values become 0 rather than raising.
                If IsNumeric(slTab(10)) Then .Ilto = CDec(slTab(10))

                .Haesu = 0
                If IsNumeric(slTab(11)) Then .Haesu = CDec(slTab(11))

                .Chongto = 0
                If IsNumeric(slTab(12)) Then .Chongto = CDec(slTab(12))

                .hToyak = 0
                If IsNumeric(slTab(13)) Then .hToyak = CDec(slTab(13))

                .Danga = 0
                If IsNumeric(slTab(14)) Then .Danga = CDec(slTab(14))

                .Kumak = 0
                If IsNumeric(slTab(15)) Then .Kumak = CDec(slTab(15))

                .mDanga = 0
                If IsNumeric(slTab(16)) Then .mDanga = CDec(slTab(16))

                .cDanga = 0
                If IsNumeric(slTab(17)) Then .cDanga = CDec(slTab(17))

                .drugMargin = 0
                If IsNumeric(slTab(18)) Then .drugMargin = CDec(slTab(18))

                .addCode = Trim(slTab(19))

                .bonKumak = 0
                If IsNumeric(slTab(20)) Then .bonKumak = CDec(slTab(20))

                .chungKumak = 0
                If IsNumeric(slTab(21)) Then .chungKumak = CDec(slTab(21))

                .allKumak = 0
                If IsNumeric(slTab(22)) Then .allKumak = CDec(slTab(22))

                .selectKumak = 0
                If IsNumeric(slTab(23)) Then .selectKumak = CDec(slTab(23))

                .bigupKumak = 0
                If IsNumeric(slTab(24)) Then .bigupKumak = CDec(slTab(24))

                ' The fields from 25 to 33 are copied untrimmed.
                .Fymd = slTab(25)
                .Lymd = slTab(26)
                .dpGubun = slTab(27)
                .dpCode = slTab(28)
                .dpYoyangkiho = slTab(29)
                .ohCode = slTab(30)
                .omCode = slTab(31)
                .Saup = slTab(32)
                .Hanbang = slTab(33)


                ' The first line with an empty hCode or mCode ends the whole parse; records
                ' already appended stay, and later lines are not read.
                If Trim(.hCode) = "" Or Trim(.mCode) = "" Then Exit Sub
                ' With notLimitCheck set, a Gu that sorts before "1" as a string, such as "" or
                ' "0", also ends the parse.
                If notLimitCheck = True And Trim(.Gu) < "1" Then Exit Sub

                K = K + 1
                ' Grows the array by one slot for each accepted line.
                ReDim Preserve osnR.slR( K)
                osnR.slR(K) = olsR
            End With
        Next I


    End Sub

    ''' <summary>
    ''' Returns False when the read fails, the user declines, a misu check blocks the deletion, or a
    ''' cancellation fails; otherwise logs, deletes and returns True.
    ''' </summary>
    Public Function snDelete(snAuto As Double, snYmd As String, Optional mediRequest As Boolean = False) As Boolean
        Dim osnR As New pelnodexCalculateStructure.clsCalculateStructure.snRecord
        Dim T_Sunap As String = "", T_sTrans As String = "", T_SlipLst As String = ""
        Dim SN_Log As String, M_Sql2 As String

        ' The log table name is snlog followed by the first four characters of snYmd.
        SN_Log = "snlog" + Strings.Left(snYmd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, SN_Log)

        ' sunapTableRead fills osnR and the three table names that the DELETE statements below
        ' target; on failure nothing has been changed.
        If sunapTableRead(snAuto, snYmd, osnR, T_Sunap, T_sTrans, T_SlipLst, False, False) = False Then
            snDelete = False
            Exit Function
        End If

        ' With mediRequest set, every prompt, misu check and payment cancellation is skipped.
        If mediRequest = True Then
        Else
            With osnR
                ' Deletion is refused while misu rows with gubun 1 or 2 reference this entry
                ' through ms_prevauto.
                If .misuKumak > 0 Then
                    If .misuExist = True Then
                        If misuSunapCheck(.Chart, .Auto, snYmd) = True Then
                            MsgBox("해당 수납건에 대한 미수수납자료가 존재합니다.!!" & vbCrLf & vbCrLf &
                                " 미수수납자료를 취소하시고 작업하셔야 합니다.!!",
                            vbInformation, "한 결 메 디 컴")
                            snDelete = False
                            Exit Function
                        End If
                    End If
                End If

                ' Each prompt defaults to No; a No or a failed cancellation returns False before
                ' any row is deleted.
                If Trim(.cashR.AuthNum) <> "" And .cashExist = True Then
                    If MsgBox("해당 수납건에 대한 현금영수증 승인내역이 존재합니다.!!" & vbCrLf & vbCrLf &
                        " 현금영수증 승인내역을 취소하시겠습니까?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "한 결 메 디 컴") = vbNo Then
                        snDelete = False
                        Exit Function
                    End If
                    If cashAuthCancel(osnR, T_Sunap, False) = False Then
                        snDelete = False
                        Exit Function
                    End If
                End If

                If Trim(.cardR.AuthNum) <> "" And .cardExist = True Then
                    ' cardManual "1" selects cardManualCancel instead of cardAuthCancel; cash
                    ' handling always runs first.
                    If Trim(.cardManual) = "1" Then
                        If MsgBox("해당 수납건에 대한 카드 수기전표가 존재합니다.!!" & vbCrLf & vbCrLf &
                                          " 카드 수기전표를 삭제하시겠습니까?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "한 결 메 디 컴") = vbNo Then
                            snDelete = False
                            Exit Function
                        End If
                        If cardManualCancel(osnR, T_Sunap, True) = False Then
                            snDelete = False
                            Exit Function
                        End If
                    Else
                        If MsgBox("해당 수납건에 대한 카드 승인내역이 존재합니다.!!" & vbCrLf & vbCrLf &
                                          " 카드 승인내역을 취소하시겠습니까?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "한 결 메 디 컴") = vbNo Then
                            snDelete = False
                            Exit Function
                        End If
                        If cardAuthCancel(osnR, T_Sunap, True) = False Then
                            snDelete = False
                            Exit Function
                        End If
                    End If
                End If
            End With
        End If

        ' The log entry is written before any row is removed, while osnR still holds the loaded
        ' values.
        Call snLogSave("3", osnR.Saup, osnR.Weibgu, osnR.Chart, osnR.Yuhyung, osnR.Jinchal, osnR.Ymd, CStr(osnR.Number), "D")

        ' Deletes go from the entry row to its trans and slip-list rows, all keyed by Auto; the
        ' slip-list delete uses Auto alone.
        M_Sql2 = " DELETE FROM " & T_Sunap & " "
        M_Sql2 = M_Sql2 & " WHERE sn_auto = " & osnR.Auto & " "
        M_Sql2 = M_Sql2 & " AND sn_chart = '" & sqlLiteralText(osnR.Chart) & "' "
        M_Sql2 = M_Sql2 & " AND sn_ymd = '" & sqlLiteralText(osnR.Ymd) & "' "
        Call My_EXECUTE(myCon, M_Sql2, WSREC.DBDir)

        M_Sql2 = " DELETE FROM " & T_sTrans & " "
        M_Sql2 = M_Sql2 & " WHERE st_snauto = " & osnR.Auto & " "
        M_Sql2 = M_Sql2 & " AND st_ymd = '" & sqlLiteralText(osnR.Ymd) & "' "
        Call My_EXECUTE(myCon, M_Sql2, WSREC.DBDir)

        M_Sql2 = " DELETE FROM " & T_SlipLst & " "
        M_Sql2 = M_Sql2 & " WHERE sl_snauto = " & osnR.Auto & " "
        Call My_EXECUTE(myCon, M_Sql2, WSREC.DBDir)

        ' The entry's own misu row exists to be removed only when it carried a misu amount.
        If osnR.misuKumak > 0 Then
            M_Sql2 = " DELETE FROM misu "
            M_Sql2 = M_Sql2 & " WHERE ms_chart = '" & sqlLiteralText(osnR.Chart) & "' "
            M_Sql2 = M_Sql2 & " AND ms_snauto = " & osnR.Auto & " "
            M_Sql2 = M_Sql2 & " AND ms_ymd = '" & sqlLiteralText(osnR.Ymd) & "' "
            Call My_EXECUTE(myCon, M_Sql2, WSREC.DBDir)
        End If

        ' tongYn is compared case-insensitively.
        If UCase(osnR.tongYn) = "Y" Then
            M_Sql2 = " DELETE FROM tongjang "
            M_Sql2 = M_Sql2 & " WHERE tj_snauto = '" & osnR.Auto & "' "
            M_Sql2 = M_Sql2 & " AND tj_chart = '" & sqlLiteralText(osnR.Chart) & "' "
            M_Sql2 = M_Sql2 & " AND tj_ymd = '" & sqlLiteralText(osnR.Ymd) & "' "

            Call My_EXECUTE(myCon, M_Sql2, WSREC.DBDir)
        End If

        ' For sunapGu "6", misuSunapDelete removes the misu rows recorded under this entry and
        ' restores the earlier rows they affected.
        If Trim(osnR.sunapGu) = "6" Then
            Call misuSunapDelete(osnR)
        End If

        ' pStatusSave runs only for Weibgu "1" when 수납마감.사용 is on and the current user's Part is
        ' "9".
        If Trim(osnR.Weibgu) = "1" Then
            If BaseListR.수납마감.사용 = True AndAlso Trim(CurrentUser.Part) = "9" Then
                clsEnd.pStatusSave("0100", osnR.Chart, "0", osnR.Fymd, osnR.Lymd, CurrentUser)
            End If
        End If

        ' Both follow the deletes and reuse osnR and T_Sunap from the initial read.
        Call snDuplicateDeleted(osnR, T_Sunap)

        sdUpdate(osnR, 1)
        snDelete = True
    End Function

    ''' <summary>
    ''' Escapes a value for use inside single quotes through MySqlHelper.EscapeString, turning
    ''' Nothing into an empty string; numeric values are concatenated without it.
    ''' </summary>
    Private Function sqlLiteralText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Returns False and changes nothing when no non-zero-gubun misu row matches this entry's Auto,
    ''' chart and ms_snymd; otherwise deletes each row and repairs its siblings.
    ''' </summary>
    Private Function misuSunapDelete(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, Optional nonMessage As Boolean = False) As Boolean
        Dim M_Rs As DataTable, M_SQL As String
        Dim omisuR As New pelnodexCalculateStructure.clsCalculateStructure.misuRecord
        Dim misuKumak As Double
        Dim M_Kd As String
        Dim M_Row As DataRow

        M_SQL = " SELECT * FROM misu  "
        M_SQL = M_SQL & " WHERE ms_snauto = " & osnR.Auto & " "
        M_SQL = M_SQL & " AND ms_chart = '" & sqlLiteralText(osnR.Chart) & "' "
        M_SQL = M_SQL & " AND ms_snymd = '" & sqlLiteralText(osnR.Ymd) & "' "
        M_SQL = M_SQL & " AND ms_gubun <> '0' "
        ' Newest rows are processed first, ordered by the year prefix of ms_snymd and then by
        ' ms_snauto.
        M_SQL = M_SQL & " ORDER BY LEFT(ms_snymd, 4) DESC, ms_snauto DESC  "
        M_Rs = My_SELECT(myCon, M_SQL, WSREC.DBDir)
        If M_Rs.Rows.Count = 0 Then
            M_Rs = Nothing
            misuSunapDelete = False
            Exit Function
        End If

        For Each M_Row In M_Rs.Rows
            omisuR = misuReadFromRs(M_Row)

            ' The amount to restore is taken before the delete; e.g. misuKumak 5000 with restKumak
            ' 2000 gives 3000.
            misuKumak = omisuR.misuKumak - omisuR.restKumak

            M_Kd = " DELETE FROM misu "
            M_Kd = M_Kd & " WHERE ms_snauto = " & omisuR.snAuto & " "
            M_Kd = M_Kd & " AND ms_chart = '" & sqlLiteralText(omisuR.Chart) & "' "
            M_Kd = M_Kd & " AND ms_prevauto = " & omisuR.prevAuto & " "
            M_Kd = M_Kd & " AND ms_ymd = '" & sqlLiteralText(omisuR.Ymd) & "' "
            Call My_EXECUTE(myCon, M_Kd, WSREC.DBDir)

            Call misuDeletedUpdate(omisuR, misuKumak)
        Next
        M_Rs.Dispose()
        M_Rs = Nothing
        misuSunapDelete = True
    End Function

    ''' <summary>
    ''' Spreads a deleted misu row's amount over rows that share its chart, ymd and prevAuto, or
    ''' reopens the original row when none remain.
    ''' </summary>
    Private Sub misuDeletedUpdate(ByRef omisuR As pelnodexCalculateStructure.clsCalculateStructure.misuRecord, misuKumak As Double)
        Dim M_SQL As String, M_Rs As DataTable
        Dim ogMisuR As New pelnodexCalculateStructure.clsCalculateStructure.misuRecord
        Dim I As Integer, M_Kd As String
        Dim M_Row As DataRow

        M_SQL = " SELECT * FROM misu "
        M_SQL = M_SQL & " WHERE ms_chart = '" & sqlLiteralText(omisuR.Chart) & "' "
        M_SQL = M_SQL & " AND ms_ymd = '" & sqlLiteralText(omisuR.Ymd) & "' "
        M_SQL = M_SQL & " AND ms_prevauto = " & omisuR.prevAuto & " "
        M_SQL = M_SQL & " AND ms_gubun IN ( '1', '2' ) "
        ' Only siblings with a smaller ms_misukumak than the deleted row receive the amount,
        ' smallest first.
        M_SQL = M_SQL & " AND ms_misukumak < " & omisuR.misuKumak & " "
        M_SQL = M_SQL & " ORDER BY ms_misukumak ASC "

        M_Rs = My_SELECT(myCon, M_SQL, WSREC.DBDir)

        ' With no smaller sibling, the smallest sibling at or above the deleted amount is
        ' reopened, and its amounts are left as they were.
        If M_Rs.Rows.Count = 0 Then
            M_Rs = Nothing
            M_SQL = ""
            M_SQL = M_SQL & "SELECT * FROM misu "
            M_SQL = M_SQL & " WHERE ms_chart = '" & sqlLiteralText(omisuR.Chart) & "' "
            M_SQL = M_SQL & " AND ms_ymd = '" & sqlLiteralText(omisuR.Ymd) & "' "
            M_SQL = M_SQL & " AND ms_prevauto = " & omisuR.prevAuto & " "
            M_SQL = M_SQL & " AND ms_gubun IN ( '1', '2' ) "
            M_SQL = M_SQL & " AND ms_misukumak >= " & omisuR.misuKumak & " "
            M_SQL = M_SQL & " ORDER BY ms_misukumak ASC "
            M_SQL = M_SQL & " LIMIT 1 "
            M_Rs = My_SELECT(myCon, M_SQL, WSREC.DBDir)
            If M_Rs.Rows.Count = 0 Then
                ' With no sibling at all, the gubun 0 row whose snauto equals prevAuto gets ms_end
                ' reset to '0'.
                M_Kd = " UPDATE misu SET "
                M_Kd = M_Kd & " ms_end = '0' "
                M_Kd = M_Kd & " WHERE ms_chart = '" & sqlLiteralText(omisuR.Chart) & "' "
                M_Kd = M_Kd & " AND ms_gubun = '0' "
                M_Kd = M_Kd & " AND ms_snauto = " & omisuR.prevAuto & " "
                M_Kd = M_Kd & " AND ms_ymd = '" & sqlLiteralText(omisuR.Ymd) & "' "
                Call My_EXECUTE(myCon, M_Kd, WSREC.DBDir)
            Else
                M_Row = M_Rs.Rows(0)
                ogMisuR = misuReadFromRs(M_Row)

                M_Kd = " UPDATE misu SET "
                M_Kd = M_Kd & " ms_gubun = '2', "
                M_Kd = M_Kd & " ms_end = '0' "
                M_Kd = M_Kd & " WHERE ms_chart = '" & sqlLiteralText(ogMisuR.Chart) & "' "
                M_Kd = M_Kd & " AND ms_snauto = " & ogMisuR.snAuto & " "
                M_Kd = M_Kd & " AND ms_ymd = '" & sqlLiteralText(ogMisuR.Ymd) & "' "
                M_Kd = M_Kd & " AND ms_prevauto = " & ogMisuR.prevAuto & " "
                Call My_EXECUTE(myCon, M_Kd, WSREC.DBDir)
            End If

        Else
            I = 0
            For Each M_Row In M_Rs.Rows
                ogMisuR = misuReadFromRs(M_Row)
                I += 1
                M_Kd = " UPDATE misu SET "
                M_Kd = M_Kd & " ms_gubun = '2', "
                ' The smallest sibling gets ms_end '0' and the rest '1'; e.g. adding 3000 to
                ' siblings of 1000 and 4000 gives 4000 (end '0') and 7000 (end '1').
                If I = 1 Then
                    M_Kd = M_Kd & " ms_end = '0', "
                Else
                    M_Kd = M_Kd & " ms_end = '1', "
                End If
                M_Kd = M_Kd & " ms_misukumak = ms_misukumak + " & misuKumak & ", "
                M_Kd = M_Kd & " ms_restkumak = ms_restkumak + " & misuKumak & " "

                M_Kd = M_Kd & " WHERE ms_chart = '" & sqlLiteralText(ogMisuR.Chart) & "' "
                M_Kd = M_Kd & " AND ms_prevauto = " & ogMisuR.prevAuto & " "
                M_Kd = M_Kd & " AND ms_ymd = '" & sqlLiteralText(ogMisuR.Ymd) & "' "
                M_Kd = M_Kd & " AND ms_snauto = " & ogMisuR.snAuto & " "
                Call My_EXECUTE(myCon, M_Kd, WSREC.DBDir)
            Next
        End If
        M_Rs.Dispose()
        M_Rs = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when any gubun 1 or 2 misu row names snAuto as its ms_prevauto for this chart
    ''' and ymd.
    ''' </summary>
    Public Function misuSunapCheck(Chart As String, snAuto As Double, snYmd As String, Optional nonMessage As Boolean = False) As Boolean
        Dim M_Rs As DataTable, M_SQL As String

        M_SQL = " SELECT * FROM misu  "
        M_SQL = M_SQL & " WHERE ms_prevauto = " & snAuto & " "
        M_SQL = M_SQL & " AND ms_chart = '" & sqlLiteralText(Chart) & "' "
        M_SQL = M_SQL & " AND ms_ymd = '" & sqlLiteralText(snYmd) & "' "
        M_SQL = M_SQL & " AND ms_gubun IN ( '1', '2' ) "
        M_Rs = My_SELECT(myCon, M_SQL, WSREC.DBDir)
        If M_Rs.Rows.Count = 0 Then
            misuSunapCheck = False
        Else
            misuSunapCheck = True
        End If
        M_Rs = Nothing
    End Function

    ''' <summary>
    ''' Reloads a stored entry, sets the reprint flags, and passes the record to
    ''' modYoungsuPrint.printSet; it returns True whenever the read succeeds, whatever printSet
    ''' does.
    ''' </summary>
    Public Function yongsuRePrint(snAuto As Double, snYmd As String, Optional napbuChecked As Boolean = False,
         Optional submitChecked As Boolean = False, Optional mhYoungsuPrt As Boolean = False, Optional PrinterName As String = "",
         Optional notRePrint As Boolean = False) As Boolean

        Dim osnR As New pelnodexCalculateStructure.clsCalculateStructure.snRecord
        Dim T_Sunap As String = "", T_sTrans As String = "", T_SlipLst As String = ""
        Dim M_Auto As Double = snAuto, M_Ymd As String = snYmd

        If sunapTableRead(M_Auto, M_Ymd, osnR, T_Sunap, T_sTrans, T_SlipLst, True, False) = False Then
            yongsuRePrint = False
            Exit Function
        End If

        ' Runs before printing, using the type values from the loaded entry.
        Call baseYongsuTypeSetting(osnR.Weibgu, osnR.Hanbang, osnR.Lymd)

        ' rePrint stays True only when none of mhYoungsuPrt, notRePrint, napbuChecked and
        ' submitChecked is set.
        If mhYoungsuPrt = True Or notRePrint = True Then
            osnR.rePrint = False
        Else
            osnR.rePrint = True
        End If

        osnR.napbuChecked = napbuChecked
        osnR.submitChecked = submitChecked

        If osnR.napbuChecked = True Or osnR.submitChecked = True Then
            osnR.rePrint = False
        End If
        ' For sunapGu "5", positive amounts are negated so the printout shows them as negatives;
        ' e.g. Cash 12000 becomes -12000, and zero or negative values stay as they are.
        If Trim(osnR.sunapGu) = "5" Then
            If osnR.Cash > 0 Then osnR.Cash = 0 - osnR.Cash
            If osnR.Card > 0 Then osnR.Card = 0 - osnR.Card
            If osnR.CashYongKumak > 0 Then osnR.CashYongKumak = 0 - osnR.CashYongKumak
            If osnR.snKumak > 0 Then osnR.snKumak = 0 - osnR.snKumak
            If osnR.wonSunapKumak > 0 Then osnR.wonSunapKumak = 0 - osnR.wonSunapKumak
        End If

        ' PrinterName and the True flag reach printSet only with mhYoungsuPrt; otherwise an empty
        ' printer name and False are passed.
        If mhYoungsuPrt = True Then
            modYoungsuPrint.printSet(osnR, 0, 0, 0, 0, True, PrinterName, False)
        Else
            modYoungsuPrint.printSet(osnR, 0, 0, 0, 0, False, "", False)
        End If
        yongsuRePrint = True
    End Function

End Module

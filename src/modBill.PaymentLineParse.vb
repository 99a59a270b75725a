Imports System.Data.OleDb
Imports csKioskPrint
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports DevExpress.ClipboardSource.SpreadsheetML
Imports GrapeCity.Spreadsheet


Partial Module modBill

#Region "전기이월 관련"

    ''' <summary>
    ''' Adds the refund rows (sunapGu '5') for the same patient and period in one yearly table to
    ''' prevR.hbSunapKumak and prevR.hbKumak. prevSunapSetting later uses hbSunapKumak as kiHb and
    ''' subtracts it from kiTotal.
    ''' </summary>
    Private Function prevRepayCheck(snTbl As String, ByRef osnR As snRecord, ByRef prevR As prevSunapRecord) As Boolean
        Dim dT As DataTable, sqlstr As String = ""

        '다음년도 환불 수납금 찾기
        sqlstr = ""
        sqlstr += " SELECT IFNULL(SUM(sn_cash + sn_card), 0) AS hbsunapkumak, IFNULL(SUM(sn_hbkumak), 0) AS hbkumak"
        sqlstr += " FROM " & snTbl & " "
        sqlstr += " WHERE sn_weibgu = '" & SqlText(osnR.Weibgu) & "' "
        ' With Setup100 "T" the match ignores saup. The same switch appears in every lookup in
        ' this module, so all of them select the same rows.
        If UCase(WSREC.Setup100) <> "T" Then
            sqlstr += " AND sn_saup = '" & SqlText(osnR.Saup) & "' "
        End If
        sqlstr += " AND sn_chart = '" & SqlText(osnR.Chart) & "' "
        sqlstr += " AND sn_yuhyung = '" & SqlText(osnR.Yuhyung) & "' "
        ' The sn_jinchal filter applies only to Weibgu "2", and only when WKSREC(Saup).kSetup10 is
        ' "M" or kSetup28 is "Y".
        If (UCase(Trim(WKSREC(osnR.Saup).kSetup10)) = "M" Or UCase(Trim(WKSREC(osnR.Saup).kSetup28)) = "Y") And Trim(osnR.Weibgu) = "2" Then
            sqlstr += " AND sn_jinchal = '" & SqlText(osnR.Jinchal) & "' "
        End If
        sqlstr += " AND sn_sunapgu = '5' "
        ' A row counts when its period starts on or after Fymd and ends between Fymd and Lymd.
        ' prevSunapCheck uses the same window.
        sqlstr += " AND sn_fymd >= '" & SqlText(osnR.Fymd) & "' "
        sqlstr += " AND ( sn_lymd BETWEEN '" & SqlText(osnR.Fymd) & "' AND '" & SqlText(osnR.Lymd) & "' ) "
        dT = My_SELECT(myCon, sqlstr, WSREC.DBDir)
        ' An aggregate without GROUP BY returns one row even when nothing matches, and IFNULL
        ' turns the empty sums into 0. This branch therefore seldom fires, and the zero test below
        ' decides the result.
        If dT.Rows.Count = 0 Then
            dT = Nothing
            Return False
        End If
        Dim hbSunapKumak As Double, hbKumak As Double
        hbSunapKumak = dT.Rows(0).Item("hbSunapKumak")
        hbKumak = dT.Rows(0).Item("hbKumak")
        prevR.hbSunapKumak = prevR.hbSunapKumak + hbSunapKumak
        prevR.hbKumak = prevR.hbKumak + hbKumak
        dT = Nothing

        ' Returns True only when a nonzero refund amount was found, not merely when the query ran.
        If hbSunapKumak <> 0 Or hbKumak <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Adds payments made against earlier misu balances to prevR. Each misu row is joined to its
    ''' bill row by ms_snauto = sn_auto, and only bills with sunapGu '6' count. Yy is the table's
    ''' four-digit year, matched against the first four characters of ms_snymd.
    ''' </summary>
    Private Function prevMisuCheck(snTbl As String, ByRef osnR As snRecord, Yy As String, ByRef prevR As prevSunapRecord) As Boolean
        Dim dT As DataTable, sqlstr As String = "", kumak As Double

        'misu 테이블에서 온 미수건 찾기(월계산 한건)
        sqlstr = ""
        sqlstr += " SELECT * FROM misu, " & snTbl & " "
        sqlstr += " WHERE ms_snauto = sn_auto "
        sqlstr += "   AND LEFT(ms_snymd, 4) =  '" & Yy & "' "
        If UCase(WSREC.Setup100) <> "T" Then sqlstr += " AND ms_saup = '" & SqlText(osnR.Saup) & "' "
        sqlstr += "  AND ms_weibgu = '" & SqlText(osnR.Weibgu) & "' "
        sqlstr += "  AND ms_chart = '" & SqlText(osnR.Chart) & "' "
        sqlstr += "  AND ms_yuhyung = '" & SqlText(osnR.Yuhyung) & "' "
        If (UCase(Trim(WKSREC(osnR.Saup).kSetup10)) = "M" Or UCase(Trim(WKSREC(osnR.Saup).kSetup28)) = "Y") And Trim(osnR.Weibgu) = "2" Then
            sqlstr += " AND ms_jinchal = '" & SqlText(osnR.Jinchal) & "' "
        End If
        sqlstr += " AND ms_fymd >= '" & SqlText(osnR.Fymd) & "'  "
        sqlstr += " AND ( ms_lymd BETWEEN '" & SqlText(osnR.Fymd) & "' AND '" & SqlText(osnR.Lymd) & "' ) "
        ' ms_gubun is compared as text. misu records built in snLineToType start with Gubun '0'
        ' and so are left out here.
        sqlstr += " AND ms_gubun >= '1' "
        sqlstr += " AND sn_sunapgu = '6' "
        dT = My_SELECT(myCon, sqlstr, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            dT = Nothing
            Return False
        End If
        For Each dR As DataRow In dT.Rows
            ' When a row records no payment split, the amount already recovered is misuKumak minus
            ' restKumak, all booked as cash: misuKumak 5000 with restKumak 2000 adds 3000.
            ' Otherwise each payment field is added to its own total. misuSunap grows in both
            ' cases, and prevSunapSetting sets kiMisu to misuKumak minus misuSunap.
            kumak = dR.Item("ms_cash") + dR.Item("ms_cashyong") + dR.Item("ms_card") + dR.Item("ms_dckumak")
            If kumak = 0 Then
                prevR.Cash = prevR.Cash + (dR.Item("ms_misukumak") - dR.Item("ms_restKumak"))  '미수승계수정
                prevR.misuSunap = prevR.misuSunap + (dR.Item("ms_misukumak") - dR.Item("ms_restKumak")) '이전 수납금액 산정
            Else
                prevR.Cash = prevR.Cash + dR.Item("ms_cash")
                prevR.CashYongKumak = prevR.CashYongKumak + dR.Item("ms_cashyong")
                prevR.Card = prevR.Card + dR.Item("ms_card")
                prevR.dcKumak = prevR.dcKumak + dR.Item("ms_dckumak")
                prevR.misuSunap = prevR.misuSunap + kumak '이전 수납금액 산정
            End If
        Next
        dT = Nothing

        ' Returns True whenever a matching row exists, even if every amount in it is zero.
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Fills osnR from one tab-separated line whose fields sit at fixed positions, then checks the
    ''' required fields and builds the cashR, cardR and misuR sub-records and notNapbu. Returns
    ''' False for a blank or short line, or after a message about a missing value. Fields already
    ''' assigned stay in osnR.
    ''' </summary>
    Public Function snLineToType(ByRef osnR As snRecord, snLine As String) As Boolean
        If Trim(snLine) = "" Then Return False

        Dim itm() As String = Split(snLine, vbTab)

        ' At least 80 fields (indexes 0 to 79) are required, and a shorter line is rejected
        ' without a message. Index 80 is optional.
        If UBound(itm) < 79 Then
            Return False
        End If
        osnR.jobGubun = Val(itm(0))
        osnR.btnGubun = Val(itm(1))
        osnR.Saup = Trim(itm(2))
        osnR.Weibgu = Trim(itm(3))

        osnR.Chart = Trim(itm(4))
        osnR.Suname = Trim(itm(5))
        ' Yuhyung is zero-padded to two digits, so "4" becomes "04", the form that other lookups
        ' compare against.
        osnR.Yuhyung = Format(myVal(Trim(itm(6))), "00")
        osnR.Jinchal = Trim(itm(7))
        osnR.drgCode = Trim(itm(8))
        osnR.bsCode = Trim(itm(9))
        osnR.Jongbl = Trim(itm(10))
        osnR.Ymd = Trim(itm(11))
        osnR.Fymd = Trim(itm(12))
        osnR.Lymd = Trim(itm(13))
        ' An empty Saup is resolved from Lymd by DoctorSaupSeek before WKSREC is indexed by Saup
        ' further down.
        If Trim(osnR.Saup) = "" Then
            osnR.Saup = DoctorSaupSeek(osnR.Lymd)
        End If
        ' Kwamok is looked up by Lymd first and by Fymd when that returns blank.
        osnR.Kwamok = KwamokSeek(myCon, osnR.Jinchal, osnR.Lymd)
        If Trim(osnR.Kwamok) = "" Then osnR.Kwamok = KwamokSeek(myCon, osnR.Jinchal, osnR.Fymd)
        osnR.kwaMyung = ktMyungSeek("16" & osnR.Kwamok)
        osnR.Ilsu = Val(itm(14))
        osnR.Gonghyu = Trim(itm(15))
        osnR.sunapGu = Trim(itm(16))
        osnR.magamGu = Trim(itm(17))

        osnR.Jymd = itm(18)
        osnR.jAuto = Val(itm(19))
        osnR.ChongKumak = Val(itm(20))
        osnR.chungKumak = Val(itm(21))
        osnR.boninKumak = Val(itm(22))
        osnR.bigupKumak = Val(itm(23))
        osnR.wonSunapKumak = Val(itm(24))
        osnR.Cash = Val(itm(25))
        osnR.Card = Val(itm(26))
        osnR.misuKumak = Val(itm(27))
        osnR.MisuSayu = itm(28)

        osnR.dcKumak = Val(itm(29))
        osnR.DcSayu = itm(30)
        osnR.Hbymd = itm(31)
        osnR.hbKumak = Val(itm(32))
        osnR.hbSayu = itm(33)
        osnR.Duty = 0
        ' Duty becomes "1" only when field 34 is "Y" in either case. Any other value leaves 0, and
        ' then the VAT split below is skipped.
        If UCase(itm(34)) = "Y" Then osnR.Duty = "1"
        osnR.gongKumak = Val(itm(35))
        osnR.vatKumak = Val(itm(36))

        osnR.MisuTot = Val(itm(37))
        osnR.CashYongKumak = Val(itm(38))
        osnR.cashYongGubun = itm(39)
        osnR.sinbunNum = itm(41)
        ' snKumak is Cash plus Card plus CashYongKumak, so neither the discount nor misu is
        ' included.
        osnR.snKumak = osnR.Cash + osnR.Card + osnR.CashYongKumak

        osnR.notNapbu = Val(itm(42))

        '통장관련
        osnR.tongYn = itm(43)
        osnR.Tongjang = itm(44)
        ' Fields 45 to 50 are read into tjR only when tongYn is "Y". Otherwise tjR is left as it
        ' was.
        If UCase(osnR.tongYn) = "Y" Then
            osnR.tjR.Chart = osnR.Chart
            osnR.tjR.Ymd = osnR.Ymd
            osnR.tjR.inName = itm(45)
            osnR.tjR.inDate = itm(46)
            osnR.tjR.Bank = itm(47)
            osnR.tjR.Account = itm(48)
            osnR.tjR.accName = itm(49)
            osnR.tjR.inKumak = Val(itm(50))
        End If

        osnR.kiCash = Val(itm(51))
        osnR.kiCard = Val(itm(52))
        osnR.kiMisu = Val(itm(53))
        osnR.kiDc = Val(itm(54))
        osnR.kiHb = Val(itm(55))
        osnR.kiCashYong = Val(itm(56))
        ' Earlier payments net of refunds: kiCash 8000, kiCard 3000 and kiHb 1000 give 10000.
        osnR.kiTotal = osnR.kiCash + osnR.kiCard + osnR.kiCashYong + osnR.kiDc + osnR.kiMisu - osnR.kiHb

        osnR.JangKumak = Val(itm(57))
        osnR.DaebulKumak = Val(itm(58))
        osnR.sanghanKumak = Val(itm(59))
        osnR.All100 = Val(itm(60))
        osnR.Chong = Val(itm(61))
        osnR.BChung = Val(itm(62))
        osnR.AChong = Val(itm(63))
        osnR.BChong = Val(itm(64))
        osnR.jiwonKumak = Val(itm(65))
        osnR.pregKumak = Val(itm(66))
        osnR.pregBigup = Val(itm(67))
        osnR.drugMargin = Val(itm(68))
        osnR.Schong = Val(itm(69))
        osnR.Username = itm(70)
        osnR.memoMent = osnR.Ymd & osnR.magamGu
        osnR.Chamgo = itm(71)
        osnR.cashAuth = Val(itm(72))
        osnR.cardAuth = itm(73)
        osnR.rePrint = itm(77)
        osnR.notPayKumak = Val(itm(79))
        osnR.etcKumak1 = osnR.notPayKumak
        If UBound(itm) >= 80 Then
            osnR.Ending = itm(80)  '실손보험이면 심평원
            ' The optional last field is kept as text in Ending and as a number in etcKumak2. Val
            ' gives 0 for non-numeric text.
            osnR.etcKumak2 = Val(osnR.Ending)
        End If
        osnR.Pymd = Format(Date.Now, "yyyyMMdd")
        ' saupNO, Sangho, Daepyo and Juso are copied from WKSREC(Saup) and are not read from the
        ' line.
        osnR.saupNO = Trim(WKSREC(osnR.Saup).SaupNo)
        osnR.Sangho = WKSREC(osnR.Saup).SangHo
        osnR.Daepyo = WKSREC(osnR.Saup).Daepyo
        osnR.Juso = WKSREC(osnR.Saup).Address
        ' Each check shows a message and returns False. jobGubun and btnGubun come from Val, so an
        ' empty or non-numeric field counts as 0.
        If osnR.jobGubun = 0 Then
            MsgBox("업무구분필드에 값이 없습니다!" & vbCrLf & vbCrLf &
                   "업체로 문의하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If
        If osnR.btnGubun = 0 Then
            MsgBox("버튼구분필드에 값이 없습니다!" & vbCrLf & vbCrLf &
                   "업체로 문의하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If
        If Trim(osnR.Saup) = "" Then
            MsgBox("사업자를 선택하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If
        If Trim(osnR.Weibgu) = "" Then
            MsgBox("외래/입원 구분을 선택하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If
        If Trim(osnR.Ymd) = "" Then
            MsgBox("수납일자를 입력하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If
        If Trim(osnR.Chart) = "" Then
            MsgBox("차트번호를 입력하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If
        If Trim(osnR.Jinchal) = "" Then
            MsgBox("진료실을 선택하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If
        If Trim(osnR.Fymd) = "" Then
            MsgBox("진료기간을 입력하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If
        If Trim(osnR.Lymd) = "" Then
            MsgBox("진료기간을 입력하세요!", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
            Return False
        End If


        snLineToType = True
        If osnR.cashAuth > 0 Then
            osnR.cashR.Gubun = "0" ' "0" : 현금영수증, " 1"은 계산서
            osnR.cashR.Ymd = osnR.Ymd
            osnR.cashR.Cancel = "0"
            osnR.cashR.sunapGu = osnR.sunapGu
            osnR.cashR.Saup = osnR.Saup
            osnR.cashR.Weibgu = osnR.Weibgu
            osnR.cashR.Chart = osnR.Chart
            osnR.cashR.Yuhyung = osnR.Yuhyung
            osnR.cashR.Jinchal = osnR.Jinchal
            osnR.cashR.Suname = osnR.Suname
            osnR.cashR.Jumin = osnR.sinbunNum
            osnR.cashR.Cash = osnR.CashYongKumak
            '2006-07-26 - 한방병원에서 비급여 진료보수총액의 계산서에서 
            '공급가액과 부가세가 공급대가(진료보수총액)에서 부가세 10% 단위
            '계산 오류로 1원씩 맞지 않은 문제가 발생하였습니다. 
            '이를 수정 할려면  진료보수총액금액에 따른 50원 절사 i.e 1000울1050
            '1000 공급가액 50  부가세 i.e 1100원에 공급가액 1000 부가세 100으로 계산서 발생 
            If Trim(osnR.Duty) = "1" Then
                ' With Duty "1" the CashYongKumak amount is treated as VAT-inclusive and split, so
                ' 5500 gives a Kumak of 5000 and a Vat of 500.
                osnR.cashR.Kumak = RoundD(osnR.cashR.Cash / 1.1, 0, False, "")
                osnR.cashR.Vat = osnR.cashR.Cash - osnR.cashR.Kumak
            Else
                osnR.cashR.Kumak = osnR.cashR.Cash
                osnR.cashR.Vat = 0
            End If
            osnR.cashR.svcKumak = 0
            osnR.cashR.Username = USERNAME
            osnR.cashR.Fymd = osnR.Fymd
            osnR.cashR.Lymd = osnR.Lymd
            osnR.cashR.cashYongGubun = osnR.cashYongGubun
            osnR.cashR.spinYn = itm(40)
            osnR.cashR.cashType = osnR.cashAuth
            ' vanGu is "5" when Setup95 is "5" and "4" for any other value.
            If Trim(WSREC.Setup95) = "5" Then
                osnR.cashR.vanGu = "5"   '아이콜스
            Else
                osnR.cashR.vanGu = "4"  '케이스넷 모듈일 경우 4 -> 5로 변환 해야 동물병원과 구분하지 않음
            End If
        End If
        If osnR.cardAuth = True Then
            osnR.cardR.Ymd = osnR.Ymd
            osnR.cardR.Cancel = "0"
            osnR.cardR.sunapGu = osnR.sunapGu
            osnR.cardR.Saup = osnR.Saup
            osnR.cardR.Weibgu = osnR.Weibgu
            osnR.cardR.Chart = osnR.Chart
            osnR.cardR.Yuhyung = osnR.Yuhyung
            osnR.cardR.Jinchal = osnR.Jinchal
            osnR.cardR.Suname = osnR.Suname
            ' cardR takes the current Card amount and uses Hbymd as its Halbu value.
            osnR.cardR.Amount = osnR.Card
            osnR.cardR.Vat = 0
            osnR.cardR.svcKumak = 0
            osnR.cardR.Halbu = osnR.Hbymd
            osnR.cardR.Username = USERNAME
        End If
        If osnR.misuKumak > 0 Then
            osnR.misuR.Chart = osnR.Chart
            ' Auto is not set in this function, so snAuto takes whatever value osnR already held.
            ' restKumak starts equal to the full misuKumak.
            osnR.misuR.snAuto = osnR.Auto
            osnR.misuR.Ymd = osnR.Ymd
            osnR.misuR.Gubun = "0"
            osnR.misuR.misuKumak = osnR.misuKumak
            osnR.misuR.restKumak = osnR.misuKumak
            osnR.misuR.Jymd = osnR.Jymd
            osnR.misuR.jAuto = osnR.jAuto
            osnR.misuR.Saup = osnR.Saup
            osnR.misuR.Weibgu = osnR.Weibgu
            osnR.misuR.Yuhyung = osnR.Yuhyung
            osnR.misuR.Jinchal = osnR.Jinchal
            osnR.misuR.Suname = osnR.Suname
            osnR.misuR.Fymd = osnR.Fymd
            osnR.misuR.Lymd = osnR.Lymd
            osnR.misuR.EndY = "0"
            osnR.misuR.Etc1 = osnR.Duty
        End If

        '전기이월 연수
        If Trim(osnR.sunapGu) = "6" Then prevYongsuSetting(osnR, False)

        ' notNapbu is derived only when the line gave none, boninKumak is positive and jobGubun is
        ' not 12. It is boninKumak minus earlier and current payments, dcKumak, misuKumak, kiDc
        ' and kiMisu. Example: bonin 30000, kiCash 8000, Cash 10000, Card 5000 and dcKumak 2000
        ' give 5000.
        If osnR.notNapbu = 0 AndAlso osnR.boninKumak > 0 AndAlso osnR.jobGubun <> 12 Then '업무구분 12 제외
            '미납입금은 진료비세부내역서를 인쇄할경우에만 체크등록
            osnR.notNapbu = osnR.boninKumak - (osnR.kiCard + osnR.kiCash + osnR.kiCashYong + osnR.Card + osnR.Cash + osnR.CashYongKumak) - osnR.dcKumak - osnR.misuKumak - osnR.kiDc - osnR.kiMisu
        End If
        ' Overpayment makes the value negative, so it is clamped at 0. This applies both to the
        ' derived value and to a negative value read from the line.
        If osnR.notNapbu < 0 Then osnR.notNapbu = 0

    End Function

End Module

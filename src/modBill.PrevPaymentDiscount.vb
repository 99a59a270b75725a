' Works out what is due now for a chart when earlier payments exist in the same period, and
' handles manual card cancellation and receipt numbering. prevSunapSetting calls prevSunapSeek,
' which walks the yearly tables and, for each one that exists, adds the results of prevSunapCheck,
' prevRepayCheck and prevMisuCheck into one shared prevSunapRecord. The setting then discounts
' only the new part of the amount through dcPercentCalculate, using the rate dcPercentSeek reads
' from wj. kumakRoundCalculate then rounds that result and moves any rounding difference into the
' discount. Every query is built as text, with string values passed through SqlText first.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModCommon.modCommon
Imports DevExpress.XtraEditors.Controls
Imports pelnodexModComSpread.modComSpread
Imports pelnodexDrawPrint.clsDrawPrint
Imports pelnodexControls.ctlList
Imports pelnodexCalculateStructure.clsListDirect.clsSunJindanRecord

Partial Module modBill


    ''' <summary>
    ''' Appending "" turns a Nothing value into an empty string before escaping, so callers may pass
    ''' unset fields.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return MySqlHelper.EscapeString(value & "")
    End Function

    ''' <summary>
    ''' Hands the record's card data and the current user to the shared card dialog and returns its
    ''' result unchanged.
    ''' </summary>
    Public Function cardManualInput(ByRef osnR As snRecord) As Boolean
        Return pelnodexControls.clsCardManual.cardManualInput(osnR.cardR, CurrentUser)

    End Function
    ''' <summary>
    ''' Returns True whether or not any rows were updated, since the results of My_EXECUTE are not
    ''' checked.
    ''' </summary>
    Public Function cardManualCancel(ByRef osnR As snRecord, ByVal snTbl As String, Optional ByVal notSnUpdate As Boolean = False) As Boolean
        Dim liSql As String
        With osnR.cardR
            ' The in-memory flag is set first so that the record later passed to
            ' cardLogTableInsert already carries the cancelled state.
            .Cancel = "1"
            liSql = " UPDATE card SET "
            liSql += " ca_cancel = '1' "
            ' Matching only rows still at '0' means a second call finds nothing to change.
            liSql += " WHERE ca_cancel = '0' "
            liSql += " AND ca_ymd = '" & SqlText(.Ymd) & "' "
            liSql += " AND ca_number = '" & .Number & "' "
            liSql += " AND ca_saup = '" & SqlText(.Saup) & "' "
            liSql += " AND ca_weibgu = '" & SqlText(.Weibgu) & "' "
            liSql += " AND ca_chart = '" & SqlText(.Chart) & "' "
            liSql += " AND ca_yuhyung ='" & SqlText(.Yuhyung) & "' "
            liSql += " AND ca_jinchal  ='" & SqlText(.Jinchal) & "' "
            liSql += " AND ca_authnum = '" & SqlText(.AuthNum) & "' "
            liSql += " AND ca_authdate = '" & SqlText(.AuthDate) & "' "
            liSql += " AND ca_halbu = '" & SqlText(.Halbu) & "' "
            My_EXECUTE(myCon, liSql, WSREC.DBDir)

            ' When notSnUpdate is False, the card amount goes back into cash on the receipt row.
            ' The amount comes from osnR.Card in memory, not from the stored sn_card.
            If Not notSnUpdate Then
                liSql = ""
                liSql = liSql & " UPDATE " & snTbl & " SET  "
                liSql = liSql & " sn_cash = sn_cash + " & osnR.Card & ", "
                liSql += " sn_card = 0 "

                liSql = liSql & " WHERE sn_auto = " & osnR.Auto & " "
                liSql = liSql & " AND sn_chart = '" & SqlText(osnR.Chart) & "' "
                liSql = liSql & " AND sn_ymd = '" & SqlText(osnR.Ymd) & "' "
                ' This guard stops a repeated cancel from adding the card amount to sn_cash twice,
                ' because sn_card is already 0 after the first run.
                liSql = liSql & " AND sn_card <> 0 "
                My_EXECUTE(myCon, liSql, WSREC.DBDir)
            End If


            snLogSave("3", .Saup, .Weibgu, .Chart, .Yuhyung, .Jinchal, .Ymd, .Number, "U-C")
            cardLogTableInsert(osnR.cardR)
        End With

        Return True
    End Function
    ''' <summary>
    ''' Looks for an existing receipt that matches the key fields and returns its sn_num1 through
    ''' Num1, which keeps its incoming value when nothing matches.
    ''' </summary>
    Public Function numberExistFromChart(ByVal snTbl As String, ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String,
                                         ByVal Jinchal As String, ByVal Ymd As String, ByVal sunapGu As String, ByVal magamGu As String,
                                         ByVal Jymd As String, ByVal Fymd As String, ByVal Lymd As String, Optional ByRef Num1 As String = "",
                                         Optional ByVal jobGubun As String = "", Optional ByVal jAuto As Double = 0) As Boolean
        Dim liSql As String

        ' jobGubun "4" always reports that no receipt exists, without running a query.
        If Trim(jobGubun) = "4" Then Return False

        liSql = ""
        liSql = liSql & " SELECT sn_num1 FROM " & snTbl & " "
        liSql = liSql & " WHERE sn_weibgu = '" & SqlText(Weibgu) & "' "
        ' With Setup100 set to "T", the saup column is left out, so the search covers every saup.
        ' prevSunapCheck applies the same rule.
        If UCase(WSREC.Setup100) <> "T" Then
            liSql = liSql & " AND sn_saup = '" & SqlText(Saup) & "' "
        End If
        liSql = liSql & " AND sn_chart = '" & SqlText(Chart) & "' "
        liSql = liSql & " AND sn_yuhyung = '" & SqlText(Yuhyung) & "' "
        ' jinchal narrows the match only when Weibgu is "2" and the saup's kSetup10 is "M" or its
        ' kSetup28 is "Y".
        If (UCase(WKSREC(Saup).kSetup10) = "M" Or UCase(WKSREC(Saup).kSetup28) = "Y") And Trim(Weibgu) = "2" Then
            liSql = liSql & " AND sn_jinchal = '" & SqlText(Jinchal) & "' "
        End If
        liSql = liSql & " AND sn_ymd = '" & SqlText(Ymd) & "' "
        liSql = liSql & " AND sn_sunapgu = '" & SqlText(sunapGu) & "' "
        liSql = liSql & " AND sn_magamgu = '" & SqlText(magamGu) & "' "
        ' Weibgu "1" always matches on the fymd/lymd range. Other values match on jymd when one is
        ' given, and fall back to the range when it is blank.
        If Trim(Weibgu) = "1" Then
            liSql += " AND sn_fymd = '" & SqlText(Fymd) & "' "
            liSql += " AND sn_lymd = '" & SqlText(Lymd) & "' "
        Else
            If Trim(Jymd) = "" Then
                liSql += " AND sn_fymd = '" & SqlText(Fymd) & "' "
                liSql += " AND sn_lymd = '" & SqlText(Lymd) & "' "
            Else
                liSql += " AND sn_jymd = '" & SqlText(Jymd) & "' "
            End If
            ' jAuto is added to the match only when both setup flags are "Y" and Yuhyung is "04"
            ' or "05".
            If UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" Then
                If Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05" Then
                    liSql += " AND sn_jauto = " & jAuto & " "
                End If
            End If
        End If
        Dim sn As DataTable = My_SELECT(myCon, liSql, WSREC.DBDir)
        If sn.Rows.Count = 0 Then
            numberExistFromChart = False
            sn.Dispose()
            sn = Nothing
            Exit Function
        End If
        ' Only the first row is read. If several receipts match, which one is returned depends on
        ' the order MySQL gives back.
        Num1 = Trim(sn.Rows(0)("sn_num1") & "")
        sn.Dispose()
        sn = Nothing
        numberExistFromChart = True
    End Function
    ''' <summary>
    ''' With no earlier receipt for Ymd, the first number is Ymd followed by "00001". Otherwise it
    ''' is the numeric maximum plus one, so a maximum of 12345 gives "12346".
    ''' </summary>
    Public Function maxNumberSeek(ByVal snTbl As String, ByVal Ymd As String) As String
        Dim liSql As String
        liSql = " SELECT IFNULL(MAX(sn_num1), 0) AS snnum1 FROM " & snTbl & " "
        liSql = liSql & " WHERE sn_ymd = '" & SqlText(Ymd) & "' "

        Dim sn As DataTable = My_SELECT(myCon, liSql, WSREC.DBDir)
        If sn.Rows.Count = 0 Then
            maxNumberSeek = Ymd & "00001"
        ElseIf IsDBNull(sn.Rows(0)("snnum1")) Or Val(Trim(sn.Rows(0)("snnum1") & "")) = 0 Then
            maxNumberSeek = Ymd & "00001"
        Else
            maxNumberSeek = Val(Trim(sn.Rows(0)("snnum1") & "")) + 1
        End If
        sn = Nothing
    End Function
    ''' <summary>
    ''' Gives the next two-digit sequence under one receipt number. A maximum sn_num2 of 3 gives
    ''' "04".
    ''' </summary>
    Public Function maxNumberSeqSeek(ByVal snTbl As String, ByVal Ymd As String, ByVal Num1 As String) As String
        Dim liSql As String
        liSql = ""
        liSql = liSql & " SELECT IFNULL(MAX(ROUND(sn_num2)), 0) AS snnum2"
        liSql = liSql & " FROM " & snTbl & " "
        liSql = liSql & " WHERE sn_ymd = '" & SqlText(Ymd) & "' "
        liSql = liSql & " AND sn_num1 = '" & SqlText(Num1) & "' "

        Dim sn As DataTable = My_SELECT(myCon, liSql, WSREC.DBDir)
        If sn.Rows.Count = 0 Then
            ' IFNULL already turns an empty set into 0, which also yields "01" through Format(0 +
            ' 1, "00").
            maxNumberSeqSeek = "01"
        ElseIf IsDBNull(sn.Rows(0)("snnum2")) Then
            maxNumberSeqSeek = "01"
        Else
            maxNumberSeqSeek = Format(sn.Rows(0)("snnum2") + 1, "00")
        End If
        sn = Nothing
    End Function

    ''' <summary>
    ''' Fills the amount due, the discount, and the cash or card split on osnR, and always returns
    ''' True.
    ''' </summary>
    Public Function prevSunapSetting(ByRef osnR As snRecord) As Boolean

        Dim preR As prevSunapRecord = New prevSunapRecord
        preR.Initialize()

        Dim preKumak As Double
        Dim preDcKumak As Double

        If prevSunapSeek(osnR, preR) Then   '전담과 전처방을 확인하고 있으면
            osnR.prevExist = True
            osnR.prevChong = preR.ChongKumak       '전담
            osnR.prevChung = preR.chungKumak       '전받
            osnR.PrevBon = preR.boninKumak         '전처방
            osnR.prevBigup = preR.bigupKumak       '전 비급여
            osnR.prevJang = preR.JangKumak         '전장기요양
            osnR.prevDaebul = preR.DaebulKumak     '전대불
            osnR.prevSang = preR.sanghanKumak      '전상한
            osnR.prevAll100 = preR.All100
            osnR.prevAllChong = preR.Chong
            osnR.prevBChung = preR.BChung
            osnR.prevAChong = preR.AChong
            osnR.prevBChong = preR.BChong

            osnR.kiCash = preR.Cash                 '기납현금
            osnR.kiCashYong = preR.CashYongKumak    '기납현금영수증
            osnR.kiCard = preR.Card                 '기납카드
            osnR.kiDc = preR.dcKumak                '기납할인
            osnR.kiMisu = preR.misuKumak - preR.misuSunap  '기납미수
            osnR.kiHb = preR.hbSunapKumak           '기납환불
            ' Refunds reduce the amount already paid, and misu counts only the part not yet
            ' settled.
            osnR.kiTotal = osnR.kiCash + osnR.kiCashYong + osnR.kiCard + osnR.kiMisu + osnR.kiDc - preR.hbSunapKumak  '기납총액

            ' Only the growth since the earlier payments is discounted, so a discount given before
            ' is not applied a second time.
            Dim psnKumak As Double = osnR.boninKumak - osnR.PrevBon   '금번 본인금액 - 전처방 금액
            Dim psnDc As Double = osnR.bigupKumak - osnR.prevBigup '금번비급여 - 전비급여

            ' Resetting to 0 matters because dcPercentCalculate adds to the value it receives and
            ' then subtracts the whole total.
            preDcKumak = 0
            preKumak = dcPercentCalculate(osnR.Chart, osnR.Weibgu, psnKumak, psnDc, preDcKumak)

            ' Example: bonin 15000, PrevBon 10000, kiTotal 9000, no bigup, rate 10%. The delta of
            ' 5000 becomes 4500, and the unpaid earlier 1000 is added, giving 5500.
            osnR.snKumak = preKumak + (osnR.PrevBon - osnR.kiTotal)
            ' wonSunapKumak keeps the amount before rounding. restKumak is bonin minus paid, which
            ' is 6000 in the example above.
            osnR.wonSunapKumak = osnR.snKumak
            osnR.dcKumak = preDcKumak

            If osnR.dcKumak < 0 Then osnR.dcKumak = 0

            '보험별 수납금 처리
            osnR.snKumak = kumakRoundCalculate(osnR.snKumak, osnR.dcKumak)
            osnR.restKumak = osnR.boninKumak - osnR.kiTotal
            osnR.prevMagamGu = Trim(preR.prevMagamGu)
        Else
            ' With no earlier payment, the discount adds to whatever dcKumak osnR already holds.
            osnR.snKumak = dcPercentCalculate(osnR.Chart, osnR.Weibgu, osnR.boninKumak, osnR.bigupKumak, osnR.dcKumak)
            osnR.snKumak = kumakRoundCalculate(osnR.snKumak, osnR.dcKumak)
            osnR.wonSunapKumak = osnR.boninKumak
            osnR.restKumak = osnR.boninKumak
        End If

        ' A negative amount due sets sunapGu to "5". That also stops the amount from being put on
        ' the card below.
        If (osnR.snKumak < 0) Then osnR.sunapGu = "5"

        If BaseListR.CardBase.사용 And Trim(osnR.sunapGu) <> "5" Then
            osnR.Card = osnR.snKumak
        Else
            osnR.Cash = osnR.snKumak
        End If

        ' Duty "1" splits the amount into a base and VAT at 10%. For example, 11000 becomes 10000
        ' plus 1000.
        If Trim(osnR.Duty) = "1" Then
            osnR.gongKumak = RoundD((osnR.snKumak / 1.1), 0, False)
            osnR.vatKumak = osnR.snKumak - osnR.gongKumak
        End If

        Return True
    End Function
    ''' <summary>
    ''' Example: bon 10000, bigup 4000, rate 10%, etc1 not "1". The base is 6000, the discount is
    ''' 600, and the return is 5400 + 4000 = 9400. With etc1 "1", the whole 10000 is discounted and
    ''' 9000 is returned.
    ''' </summary>
    Private Function dcPercentCalculate(ByVal Chart As String, ByVal Weibgu As String, ByVal bonKumak As Double, ByVal bigupKumak As Double, ByRef dcKumak As Double) As Double
        Dim dcPercent As Integer
        Dim beforeBigupGu As String = ""

        dcPercent = dcPercentSeek(Chart, Weibgu, beforeBigupGu)
        If dcPercent = 0 Then
            dcPercentCalculate = bonKumak
            Exit Function
        End If

        dcPercentCalculate = bonKumak
        If Trim(beforeBigupGu) <> "1" Then dcPercentCalculate -= bigupKumak  '급여할인이면 비급여금액 빼고
        ' If bigup is larger than bon, the base would be negative. No discount is applied then,
        ' and bon is returned as it is.
        If dcPercentCalculate < 0 Then
            dcPercentCalculate = bonKumak
            Exit Function
        End If

        dcKumak += RoundD((dcPercentCalculate * (dcPercent / 100)))

        dcPercentCalculate -= dcKumak   '이전수납의 경우는 원본데이터에서 할인을 한다
        If Trim(beforeBigupGu) <> "1" Then dcPercentCalculate += bigupKumak

    End Function
    ''' <summary>
    ''' Picks the rounding mode from the WSREC.KumakRound code. Any code not listed leaves the
    ''' amount unchanged.
    ''' </summary>
    Private Function kumakRoundCalculate(ByVal sunapKumak As Double, ByRef dcKumak As Double) As Double
        Select Case UCase(WSREC.KumakRound)
            Case "010N"
                kumakRoundCalculate = RoundD(sunapKumak, 1, True, "-")
            Case "100N"
                kumakRoundCalculate = RoundD(sunapKumak, 2, True, "-")
            Case "010Y"
                kumakRoundCalculate = RoundD(sunapKumak, 1, True, "+")
            Case "100Y"
                kumakRoundCalculate = RoundD(sunapKumak, 2, True, "+")
            Case "010R"
                kumakRoundCalculate = RoundD(sunapKumak, 1, True)
            Case "100R"
                kumakRoundCalculate = RoundD(sunapKumak, 2, True)
            Case Else
                kumakRoundCalculate = sunapKumak
        End Select
        ' The rounding difference goes into the discount, so the amount paid plus the discount
        ' still equals the original. If RoundD turns 9437 into 9430, dcKumak grows by 7, and
        ' rounding upward makes it shrink.
        If kumakRoundCalculate <> sunapKumak Then
            dcKumak += (sunapKumak - kumakRoundCalculate)
        End If
    End Function
    ''' <summary>
    ''' A chart with no wj row gets a rate of 0 and plusBigup "0". Otherwise Weibgu "1" reads
    ''' wj_ibdc and any other value reads wj_wedc.
    ''' </summary>
    Private Function dcPercentSeek(ByVal Chart As String, ByVal Weibgu As String, Optional ByRef plusBigup As String = "") As Integer
        Dim liSql As String
        Dim dcPercent As String

        liSql = " SELECT * FROM wj "
        liSql = liSql & " WHERE wj_chart = '" & SqlText(Chart) & "' "
        Dim wj As DataTable = My_SELECT(myCon, liSql, WSREC.DBDir)
        If wj.Rows.Count = 0 Then
            dcPercentSeek = 0
            plusBigup = "0"
            wj = Nothing
            Exit Function
        End If
        If Trim(Weibgu) = "1" Then
            dcPercent = Trim(wj.Rows(0)("wj_ibdc") & "")
        Else
            dcPercent = Trim(wj.Rows(0)("wj_wedc") & "")
        End If
        ' Non-numeric text counts as 0 and values above 100 are capped at 100. CInt then rounds a
        ' fractional rate to a whole number.
        If Val(dcPercent) = 0 Then dcPercent = 0
        If Val(dcPercent) > 100 Then dcPercent = 100
        plusBigup = Trim(wj.Rows(0)("wj_etc1") & "")
        dcPercentSeek = CInt(Val(dcPercent))

        wj = Nothing
    End Function
    ''' <summary>
    ''' Returns False at once when Fymd or Saup is blank. Otherwise it returns True if any year's
    ''' check found a previous record.
    ''' </summary>
    Public Function prevSunapSeek(ByRef osnR As snRecord, ByRef prevR As prevSunapRecord) As Boolean
        Dim liSnTbl As String
        Dim r As Boolean
        Dim liLastY As String
        Dim liYear As String

        If Trim(osnR.Fymd) = "" Or Trim(osnR.Saup) = "" Then Return False
        ' The scan runs from the year before Fymd's year through the year after the current one.
        ' The loop compares four-digit year strings as text.
        liLastY = Val(Format(Date.Now, "yyyy")) + 1

        r = False
        liYear = Val(Microsoft.VisualBasic.Left(osnR.Fymd, 4)) - 1
        Do While (Trim(liYear) <= Microsoft.VisualBasic.Left(liLastY, 4))
            liSnTbl = "sn" & Format(myVal(liYear), "0000")
            ' A year whose table does not exist is skipped, and the loop moves on to the next
            ' year.
            If Not TableExist(myCon, "sunap", WSREC.DBDir, liSnTbl) Then
                GoTo OK
            End If

            ' All three checks add into the same prevR, so the totals cover every year scanned.
            If prevSunapCheck(liSnTbl, osnR, prevR) Then r = True

            '이전 수납내역 체크
            If prevRepayCheck(liSnTbl, osnR, prevR) Then r = True

            '이전미수확인
            If prevMisuCheck(liSnTbl, osnR, Format(myVal(liYear), "0000"), prevR) Then r = True
OK:
            liYear = Format(myVal(liYear) + 1, "0000")
        Loop
        Return r
    End Function
    ''' <summary>
    ''' Sums the earlier non-cancelled receipts whose period falls inside osnR's Fymd to Lymd range,
    ''' and adds the totals into prevR.
    ''' </summary>
    Private Function prevSunapCheck(ByVal snTbl As String, ByRef osnR As snRecord, ByRef prevR As prevSunapRecord) As Boolean
        Dim liSql As String


        '################
        '전수납확인
        '################
        liSql = ""
        liSql = liSql & " SELECT IFNULL(SUM(sn_cash), 0) AS cash, IFNULL(SUM(sn_cashyongkumak), 0) AS cashyongkumak, IFNULL(SUM(sn_card), 0) AS card, IFNULL(SUM(sn_dckumak), 0) AS dckumak, "
        liSql = liSql & "        IFNULL(SUM(sn_misukumak), 0) AS misukumak, IFNULL(SUM(sn_hbkumak), 0) AS hbkumak, IFNULL(SUM(sn_chongkumak), 0) AS chongkumak, "
        liSql = liSql & "        IFNULL(SUM(sn_chungkumak), 0) AS chungkumak, IFNULL(SUM(sn_boninkumak), 0) AS boninkumak, IFNULL(SUM(sn_bigupkumak), 0) AS bigupkumak, "
        liSql = liSql & "        IFNULL(SUM(sn_jangkumak), 0) AS jangkumak, IFNULL(SUM(sn_etc1), 0) AS jiwonkumak, IFNULL(SUM(sn_etc2), 0) AS pregkumak, "
        liSql = liSql & "        IFNULL(SUM(sn_daebulkumak), 0) AS daebulkumak, IFNULL(SUM(sn_sanghankumak), 0) AS sanghankumak, IFNULL(SUM(sn_all100), 0) AS all100, "
        liSql = liSql & "        IFNULL(SUM(sn_chong), 0) AS chong, IFNULL(SUM(sn_bchung), 0) AS bchung, IFNULL(SUM(sn_achong), 0) AS achong, IFNULL(SUM(sn_bchong), 0) AS bchong, sn_magamgu "
        liSql = liSql & " FROM " & snTbl & " "
        liSql = liSql & " WHERE sn_weibgu = '" & SqlText(osnR.Weibgu) & "' "
        If UCase(WSREC.Setup100) <> "T" Then
            liSql = liSql & " AND sn_saup = '" & SqlText(osnR.Saup) & "' "
        End If
        liSql = liSql & " AND sn_chart = '" & SqlText(osnR.Chart) & "' "
        liSql = liSql & " AND sn_yuhyung = '" & SqlText(osnR.Yuhyung) & "' "
        If (UCase(Trim(WKSREC(osnR.Saup).kSetup10)) = "M" Or UCase(Trim(WKSREC(osnR.Saup).kSetup28)) = "Y") And Trim(osnR.Weibgu) = "2" Then
            liSql = liSql & " AND sn_jinchal = '" & SqlText(osnR.Jinchal) & "' "
        End If
        ' Text comparison keeps sunapgu codes below '5', so rows marked "5" are left out.
        liSql = liSql & " AND sn_sunapgu < '5' "

        liSql = liSql & " AND sn_fymd >= '" & SqlText(osnR.Fymd) & "' "
        liSql = liSql & " AND ( sn_lymd BETWEEN '" & SqlText(osnR.Fymd) & "' AND '" & SqlText(osnR.Lymd) & "' ) "

        Dim sn As DataTable = My_SELECT(myCon, liSql, WSREC.DBDir)
        ' An aggregate without GROUP BY still returns one row when nothing matches. The zero-total
        ' check below is what actually detects an empty match.
        If sn.Rows.Count = 0 Then
            sn = Nothing
            Return False
        End If

        ' DataTable falls back to a case-insensitive match, so "Cash" finds the lowercase alias
        ' cash.
        Dim liCash As Double = sn.Rows(0)("Cash")
        Dim liCashYongKumak As Double = sn.Rows(0)("CashYongKumak")
        Dim liCard As Double = sn.Rows(0)("Card")
        Dim liDc As Double = sn.Rows(0)("dcKumak")
        Dim liMisu As Double = sn.Rows(0)("misuKumak")
        Dim liTotal As Double = liCash + liCashYongKumak + liCard + liDc + liMisu
        Dim liChong As Double = sn.Rows(0)("ChongKumak")
        If liChong = 0 And liTotal = 0 Then
            sn = Nothing
            Return False
        End If

        prevR.Cash += liCash
        prevR.CashYongKumak += liCashYongKumak
        prevR.Card += liCard
        prevR.misuKumak += liMisu
        prevR.dcKumak += liDc
        prevR.ChongKumak += liChong
        prevR.chungKumak += sn.Rows(0)("chungKumak")
        prevR.boninKumak += sn.Rows(0)("boninKumak")
        prevR.bigupKumak += sn.Rows(0)("bigupKumak")
        prevR.JangKumak += sn.Rows(0)("JangKumak")
        prevR.jiwonKumak += sn.Rows(0)("jiwonKumak")
        prevR.pregKumak += sn.Rows(0)("pregKumak")
        prevR.DaebulKumak += sn.Rows(0)("DaebulKumak")
        prevR.sanghanKumak += sn.Rows(0)("sanghanKumak")
        prevR.All100 += sn.Rows(0)("All100")
        prevR.Chong += sn.Rows(0)("Chong")
        prevR.BChung += sn.Rows(0)("BChung")
        prevR.AChong += sn.Rows(0)("AChong")
        prevR.BChong += sn.Rows(0)("BChong")

        Dim liMagam = Trim(sn.Rows(0)("sn_magamgu") & "")
        ' prevMagamGu is copied only when the code is between 1 and 3. Any other value keeps the
        ' one from an earlier year.
        If Val(liMagam) >= 1 And Val(liMagam) <= 3 Then prevR.prevMagamGu = Trim(sn.Rows(0)("sn_magamgu") & "")

        sn = Nothing
        Return True
    End Function

End Module

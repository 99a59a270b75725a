' These are patient-record and receipt helpers for modBill. Each routine builds SQL by
' concatenation, escapes text values with MySqlHelper.EscapeString, and runs it on myCon against
' WSREC.DBDir. checkNOUpdate stamps a pipe-joined check string onto a chart's wj row and appends a
' matching wjlog snapshot, and wjCheckNoSeek reads that string back through a reflected
' clsCalculate. prevYongsuSetting calls prevYongsuSeek to total earlier receipts across yearly
' snYYYY tables and copies the totals into an snRecord. snDuplicateKumakUpdated pushes payment
' differences onto later rows of the same receipt, and baseYongsuTypeSetting sets the shared
' yongsuType from WSREC setup flags.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon

Partial Module modBill

    Public Sub checkNOUpdate(ByVal Chart As String, ByVal checkNO As String, Optional ByVal cashYongGubun As String = "", Optional ByVal spinYn As String = "")
        Dim wjR As wjRecord = Nothing
        ' The three values are joined with "|", so checkNO "123", cashYongGubun "1" and an empty
        ' spinYn give "123|1|". The same text goes into wj_etc10 and into the new wjlog row.
        Dim checkData As String = checkNO & "|" & cashYongGubun & "|" & spinYn

        ' If no wj row matches the chart, wjR keeps what Initialize set, and the update and
        ' REPLACE below still run with those values.
        wjR.Initialize()
        Dim wjEtc5 As String = ""
        Dim dT As DataTable = Nothing
        Dim sqlQuery As String = ""

        sqlQuery = ""
        ' The decrypted jumin is selected under the alias wjjumin so it does not collide with the
        ' raw wj_jumin that SELECT * already returns. Only the first returned row is used.
        sqlQuery += " SELECT *, " & Decryptsql("wj_jumin", "wjjumin") & " FROM wj "
        sqlQuery += " WHERE wj_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        dT = My_SELECT(myCon, sqlQuery, WSREC.DBDir)

        If dT.Rows.Count > 0 Then
            wjR.Auto = Trim(dT.Rows(0)("wj_auto"))
            wjR.Chart = Trim(dT.Rows(0)("wj_chart") & "")
            wjR.Suname = Trim(dT.Rows(0)("wj_suname") & "")
            ' The jumin is decrypted with this row's own wj_enctype. It is re-encrypted with
            ' Encryptsql when the log snapshot is written.
            wjR.Jumin = DecryptValue(Trim(dT.Rows(0)("wjjumin") & ""), Trim(dT.Rows(0)("wj_enctype") & ""))
            wjR.Tel = Trim(dT.Rows(0)("wj_tel") & "")
            wjR.Post = Trim(dT.Rows(0)("wj_post") & "")
            wjR.Bunji = Trim(dT.Rows(0)("wj_bunji") & "")
            wjR.Gongje = Trim(dT.Rows(0)("wj_gongje") & "")
            wjR.Fymd = Trim(dT.Rows(0)("wj_fymd") & "")
            wjR.Lymd = Trim(dT.Rows(0)("wj_lymd") & "")
            wjR.Chamgo = Trim(dT.Rows(0)("wj_chamgo") & "")
            wjR.Kwamok = Trim(dT.Rows(0)("wj_kwamok") & "")

            wjR.Jinchal = Trim(dT.Rows(0)("wj_jinchal") & "")
            wjR.Xray = Trim(dT.Rows(0)("wj_xray") & "")
            wjR.ibDC = Trim(dT.Rows(0)("wj_ibdc") & "")
            wjR.weDC = Trim(dT.Rows(0)("wj_wedc") & "")
            wjR.Mansung = Trim(dT.Rows(0)("wj_mansung") & "")
            wjR.hpTel = Trim(dT.Rows(0)("wj_hptel") & "")
            wjR.Email = Trim(dT.Rows(0)("wj_email") & "")
            wjR.Hanbang = Trim(dT.Rows(0)("wj_hanbang") & "")
            wjR.bigupChk = Trim(dT.Rows(0)("wj_etc1") & "")  ' wj_ect1
            wjR.Marry = Trim(dT.Rows(0)("wj_etc2") & "")  ' wj_ect2
            wjR.motherJumin = Trim(dT.Rows(0)("wj_etc3") & "")  ' wj_ect3
            wjR.Etc4 = Trim(dT.Rows(0)("wj_etc4") & "")  ' wj_ect4
            ' wj_etc5 has no wjR field, so it is held in a local and written back unchanged into
            ' the wjlog snapshot.
            wjEtc5 = Trim(dT.Rows(0)("wj_etc5") & "")  ' wj_ect5
            wjR.motherName = Trim(dT.Rows(0)("wj_etc6") & "")  ' wj_ect6
            wjR.Pregnant = Trim(dT.Rows(0)("wj_etc7") & "")  ' wj_ect7
            wjR.Etc8 = Trim(dT.Rows(0)("wj_etc8") & "")  ' wj_ect8
            wjR.Etc9 = Trim(dT.Rows(0)("wj_etc9") & "")  ' wj_ect9
            wjR.Etc10 = Trim(dT.Rows(0)("wj_etc10") & "")  ' wj_ect10
            wjR.Etc11 = Trim(dT.Rows(0)("wj_etc11") & "")  ' wj_ect11
            wjR.Etc12 = Trim(dT.Rows(0)("wj_etc12") & "")  ' wj_ect12
            wjR.Etc13 = Trim(dT.Rows(0)("wj_etc13") & "")  ' wj_ect13
            wjR.Etc14 = Trim(dT.Rows(0)("wj_etc14") & "")  ' wj_ect14
            wjR.Etc15 = Trim(dT.Rows(0)("wj_etc15") & "")  ' wj_ect15
            wjR.Um = Trim(dT.Rows(0)("wj_um") & "")
            wjR.Black = Trim(dT.Rows(0)("wj_black") & "")
            wjR.Memo = Trim(dT.Rows(0)("wj_memo") & "")
            wjR.Wekuk = Trim(dT.Rows(0)("wj_wekuk") & "")
            wjR.birthDay = Trim(dT.Rows(0)("wj_birthday") & "")
            wjR.ptSeq = Trim(dT.Rows(0)("wj_ptseq") & "")
            wjR.Juso = Trim(dT.Rows(0)("wj_juso") & "")
        End If
        dT = Nothing

        sqlQuery = ""
        sqlQuery += " UPDATE wj SET "
        sqlQuery += "        wj_etc9 = '1', "
        sqlQuery += "        wj_etc10 = '" & MySqlHelper.EscapeString(checkData) & "', "
        sqlQuery += "        wj_username = '" & MySqlHelper.EscapeString(USERNAME & "") & "' "
        ' wj_auto is concatenated without quotes, so wjR.Auto must be numeric text. The chart
        ' condition is also required, so the update only matches a row whose auto and chart both
        ' agree.
        sqlQuery += " WHERE wj_auto = " & wjR.Auto & " "
        sqlQuery += "   AND wj_chart = '" & MySqlHelper.EscapeString(wjR.Chart & "") & "' "
        My_EXECUTE(myCon, sqlQuery, WSREC.DBDir)

        sqlQuery = ""
        ' This clears wj_chk on every existing log row for this auto and chart. The REPLACE below
        ' then inserts with wj_chk = 1, so the new snapshot becomes the flagged one.
        sqlQuery += " UPDATE wjlog SET "
        sqlQuery += "        wj_chk = 0, "
        sqlQuery += "        wj_logtime = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        sqlQuery += " WHERE wj_auto = " & wjR.Auto & " "
        sqlQuery += "   AND wj_chart = '" & MySqlHelper.EscapeString(wjR.Chart & "") & "' "
        My_EXECUTE(myCon, sqlQuery, WSREC.DBDir)

        sqlQuery = ""
        ' wj_logauto is passed as NULL for the database to assign. wj_etc9 '1' and the checkData
        ' text mirror the wj update. wj_etc11 through wj_etc15 are not copied.
        sqlQuery += " REPLACE INTO wjlog "
        sqlQuery += " ( wj_logauto, wj_logtime,  wj_auto, wj_chk, wj_chart, wj_suname, wj_jumin, wj_tel, wj_post, wj_bunji, wj_gongje, wj_fymd, wj_lymd, wj_chamgo, wj_kwamok, wj_jinchal,  "
        sqlQuery += " wj_xray, wj_ibdc, wj_wedc, wj_mansung, wj_username, wj_hptel, wj_email, wj_hanbang, wj_etc1, wj_etc2, wj_etc3, wj_um, wj_black, wj_memo, wj_wekuk, wj_birthday, "
        sqlQuery += " wj_etc4, wj_etc5, wj_etc6, wj_etc7, wj_etc8, wj_juso, wj_ptseq, wj_comname, wj_etc9, wj_etc10, wj_enctype ) "
        sqlQuery += " VALUES ( "
        sqlQuery += " NULL, DATE_FORMAT(now(),'%Y%m%d%H%i%s'), " & wjR.Auto & ", 1, '" & MySqlHelper.EscapeString(wjR.Chart & "") & "', '" & MySqlHelper.EscapeString(wjR.Suname & "") & "', " & Encryptsql(wjR.Jumin) & ", '" & MySqlHelper.EscapeString(wjR.Tel & "") & "', '" & MySqlHelper.EscapeString(wjR.Post & "") & "', '" & MySqlHelper.EscapeString(wjR.Bunji & "") & "', '" & MySqlHelper.EscapeString(wjR.Gongje & "") & "', '" & MySqlHelper.EscapeString(wjR.Fymd & "") & "', "
        sqlQuery += " '" & MySqlHelper.EscapeString(wjR.Lymd & "") & "', '" & MySqlHelper.EscapeString(wjR.Chamgo & "") & "', '" & MySqlHelper.EscapeString(wjR.Kwamok & "") & "', '" & MySqlHelper.EscapeString(wjR.Jinchal & "") & "', '" & MySqlHelper.EscapeString(wjR.Xray & "") & "', '" & MySqlHelper.EscapeString(wjR.ibDC & "") & "', '" & MySqlHelper.EscapeString(wjR.weDC & "") & "', '" & MySqlHelper.EscapeString(wjR.Mansung & "") & "', '" & MySqlHelper.EscapeString(USERNAME & "") & "', "
        sqlQuery += " '" & MySqlHelper.EscapeString(wjR.hpTel & "") & "', '" & MySqlHelper.EscapeString(wjR.Email & "") & "', '" & MySqlHelper.EscapeString(wjR.Hanbang & "") & "', '" & MySqlHelper.EscapeString(wjR.bigupChk & "") & "', '" & MySqlHelper.EscapeString(wjR.Marry & "") & "', '" & MySqlHelper.EscapeString(wjR.motherJumin & "") & "', '" & MySqlHelper.EscapeString(wjR.Um & "") & "', '" & MySqlHelper.EscapeString(wjR.Black & "") & "', '" & MySqlHelper.EscapeString(wjR.Memo & "") & "', "
        sqlQuery += " '" & MySqlHelper.EscapeString(wjR.Wekuk & "") & "', '" & MySqlHelper.EscapeString(wjR.birthDay & "") & "', '" & MySqlHelper.EscapeString(wjR.Etc4 & "") & "', '" & MySqlHelper.EscapeString(wjEtc5 & "") & "', '" & MySqlHelper.EscapeString(wjR.motherName & "") & "', '" & MySqlHelper.EscapeString(wjR.Pregnant & "") & "', '" & MySqlHelper.EscapeString(wjR.Etc8 & "") & "',  "
        ' wj_juso stores Juso and Bunji joined by one space. wj_ptseq is unquoted, and wj_enctype
        ' comes from WSREC.Setup237 rather than from the row that was read.
        sqlQuery += " '" & MySqlHelper.EscapeString(wjR.Juso & " " & wjR.Bunji) & "', " & wjR.ptSeq & ", '" & MySqlHelper.EscapeString(COMNAME & "") & "', '1', '" & MySqlHelper.EscapeString(checkData) & "', '" & MySqlHelper.EscapeString(WSREC.Setup237 & "") & "' ) "
        My_EXECUTE(myCon, sqlQuery, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Returns the check number for a chart and hands back cashYongGubun and spinYn through the
    ''' ByRef parameters.
    ''' </summary>
    Public Function wjCheckNoSeek(ByVal Chart As String, Optional ByRef cashYongGubun As String = "", Optional ByRef spinYn As String = "") As String
        Dim retCheckNo As String = ""
        Dim wjJumin As String = ""

        Dim wjDt As DataTable = Nothing
        Dim sqlQuery As String = ""

        sqlQuery = ""
        sqlQuery += " SELECT " & Decryptsql("wj_jumin", "wj_jumin") & ", wj_etc10, wj_enctype"
        sqlQuery += " FROM wj "
        sqlQuery += " WHERE wj_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        wjDt = My_SELECT(myCon, sqlQuery, WSREC.DBDir)
        ' With no wj row, the function returns an empty check number and sets the defaults
        ' cashYongGubun "0" and spinYn "1".
        If wjDt.Rows.Count = 0 Then
            wjCheckNoSeek = ""
            cashYongGubun = "0"
            spinYn = "1"
        Else
            ' clsCalculate is created by reflection from cspCalculate.dll. Its members are called
            ' late-bound, which Option Strict Off permits.
            Dim cls As Object = DllReflection("cspCalculate.dll", "clsCalculate")
            wjJumin = DecryptValue(Trim(wjDt.Rows(0)("wj_jumin") & ""), Trim(wjDt.Rows(0)("wj_enctype") & ""))
            ' The stored wj_etc10 text is passed with retCheckNo, cashYongGubun and spinYn as the
            ' variables to receive its parts.
            cls.cashDataSlice(Trim(wjDt.Rows(0)("wj_etc10") & ""), retCheckNo, cashYongGubun, spinYn)

            ' If no check number comes back, the patient's decrypted jumin is returned instead.
            If Trim(retCheckNo) = "" Then retCheckNo = wjJumin

            wjCheckNoSeek = retCheckNo
            cls = Nothing
        End If
        wjDt = Nothing
    End Function

    Public Function firstJinchalSeek(ByVal Saup As String, ByVal Ymd As String) As String
        Dim retCheckNo As String = ""
        Dim speDt As DataTable = Nothing
        Dim sqlQuery As String = ""
        Dim safeSaup As String = MySqlHelper.EscapeString(Saup & "")
        Dim safeYmd As String = MySqlHelper.EscapeString(Ymd & "")

        sqlQuery = ""
        sqlQuery += " SELECT doctor_code"
        sqlQuery += " FROM doctor "
        sqlQuery += " WHERE doctor_saup = '" & safeSaup & "' "
        ' A doctor counts as active on Ymd when doctor_ymd is on or before it and doctor_jungji is
        ' either empty or on or after it. For example, with Ymd 20240310, doctor_ymd 20240101 and
        ' doctor_jungji 20240301, the doctor is excluded. The values are compared as text, so all
        ' of them must share one fixed-width format.
        sqlQuery += "   AND (( doctor_jungji = '' AND doctor_ymd <= '" & safeYmd & "' ) "
        sqlQuery += "        OR ( doctor_jungji <> '' AND doctor_ymd <= '" & safeYmd & "' AND doctor_jungji >= '" & safeYmd & "' )) "
        ' Sorting by code ascending means the lowest active doctor_code is returned. When no
        ' doctor qualifies, the result is "".
        sqlQuery += " ORDER BY doctor_code ASC, doctor_ymd DESC "
        speDt = My_SELECT(myCon, sqlQuery, WSREC.DBDir)
        If speDt.Rows.Count = 0 Then
            retCheckNo = ""
        Else
            retCheckNo = Trim(speDt.Rows(0)("doctor_code") & "")
        End If
        speDt = Nothing

        firstJinchalSeek = retCheckNo
    End Function

    Public Function snDuplicateKumakUpdated(ByRef osnR As snRecord, ByRef dsnR As snRecord, ByVal snTbl As String) As Boolean
        ' Each difference is osnR minus dsnR, and it is added to the carried-forward columns of
        ' every later row.
        Dim cashKumakDiff As Double = osnR.Cash - dsnR.Cash
        Dim yongKumakDiff As Double = osnR.CashYongKumak - dsnR.CashYongKumak
        Dim cardKumakDiff As Double = osnR.Card - dsnR.Card
        Dim dcKumakDiff As Double = osnR.dcKumak - dsnR.dcKumak
        Dim misuKumakDiff As Double = osnR.misuKumak - dsnR.misuKumak
        ' This is osnR's unpaid remainder minus dsnR.notNapbu. For example, bonin 10000, cash
        ' 3000, card 2000, kiTotal 1000 and all other amounts 0 give 4000. With dsnR.notNapbu
        ' 5000, the difference is -1000.
        Dim notNapbuKumakDiff As Double = (osnR.boninKumak - osnR.Cash - osnR.Card - osnR.CashYongKumak - osnR.dcKumak - osnR.misuKumak - osnR.kiTotal) - dsnR.notNapbu
        Dim sqlQuery As String = ""
        Dim safeYmd As String = MySqlHelper.EscapeString(osnR.Ymd & "")
        Dim safeChart As String = MySqlHelper.EscapeString(osnR.Chart & "")

        sqlQuery = ""
        ' snTbl is inserted as raw SQL, so callers must pass an actual table name.
        sqlQuery += " SELECT * FROM " & snTbl & " "
        sqlQuery += " WHERE sn_ymd = '" & safeYmd & "' "
        sqlQuery += "   AND sn_chart = '" & safeChart & "' "
        sqlQuery += "   AND sn_num1 = '" & MySqlHelper.EscapeString(osnR.Num1 & "") & "' "
        ' Later rows are those with the same date, chart and Num1 and a rounded sn_num2 above
        ' Num2, taken in ascending order.
        sqlQuery += "   AND ROUND(sn_num2) > " & Val(osnR.Num2) & " "
        sqlQuery += " ORDER BY ROUND(sn_num2) ASC "
        Dim sunapData As DataTable = My_SELECT(myCon, sqlQuery, WSREC.DBDir)
        ' When there are no later rows, nothing is changed and the function returns False.
        If sunapData.Rows.Count = 0 Then
            sunapData = Nothing
            snDuplicateKumakUpdated = False
            Exit Function
        End If

        Dim snAuto As Double = -9999
        For Each sunapRow As DataRow In sunapData.Rows
            ' Each row is updated on its own by sn_auto, still restricted to the same date and
            ' chart.
            snAuto = sunapRow("sn_auto")
            sqlQuery = ""
            sqlQuery += " UPDATE " & snTbl & " SET "
            sqlQuery += "       sn_kicash = sn_kicash + " & cashKumakDiff & ", "
            sqlQuery += "       sn_kicashyong = sn_kicashyong + " & yongKumakDiff & ", "
            sqlQuery += "       sn_kicard = sn_kicard + " & cardKumakDiff & ", "
            sqlQuery += "       sn_kidc = sn_kidc + " & dcKumakDiff & ", "
            sqlQuery += "       sn_kimisu = sn_kimisu + " & misuKumakDiff & ", "
            sqlQuery += "       sn_notnapbu = sn_notnapbu + " & notNapbuKumakDiff & " "
            sqlQuery += " WHERE sn_ymd = '" & safeYmd & "' "
            sqlQuery += "   AND sn_chart = '" & safeChart & "' "
            sqlQuery += "   AND sn_auto = " & snAuto & " "
            My_EXECUTE(myCon, sqlQuery, WSREC.DBDir)
        Next

        sunapData = Nothing
        ' True means at least one later row received the differences.
        snDuplicateKumakUpdated = True
    End Function

    Public Sub baseYongsuTypeSetting(ByVal Weibgu As String, ByVal Hanbang As Boolean, ByVal Lymd As String)
        Dim ylymdVal As String = Lymd

        ' When HanbangYn is off, yongsuType is 1 whatever the other arguments are.
        If WSREC.HanbangYn Then
            ' A Weibgu of "2" chooses 2 or 1 from Hanbang alone and skips yongsuTypeCheck.
            If Trim(Weibgu) = "2" Then
                If Hanbang Then
                    yongsuType = 2
                Else
                    yongsuType = 1
                End If
            Else
                ' Not binds tighter than Or here, so this branch runs when HanLocalYn is off or
                ' Setup18 is "Y". Otherwise yongsuType is fixed at 2.
                If Not WSREC.HanLocalYn Or UCase(WSREC.Setup18) = "Y" Then
                    Select Case UCase(WSREC.Setup100)
                        Case "T"
                            yongsuType = 4
                        Case "H"
                            yongsuType = 3
                        Case Else
                            If Hanbang Then
                                yongsuType = 2
                            Else
                                yongsuType = 1
                            End If
                    End Select
                    ' Only this path passes the chosen type, together with Lymd, through
                    ' yongsuTypeCheck.
                    yongsuType = yongsuTypeCheck(yongsuType, ylymdVal)
                Else
                    yongsuType = 2
                End If
            End If
        Else
            yongsuType = 1
        End If
    End Sub

    Public Function prevYongsuSetting(ByRef osnR As snRecord, Optional ByVal notPrevSetting As Boolean = False) As Boolean
        Dim pR As prevSunapRecord = Nothing
        ' When notPrevSetting is True the seek is skipped, and osnR receives whatever
        ' pR.Initialize left in pR.
        pR.Initialize()

        If notPrevSetting = False Then prevYongsuSeek(osnR, pR)
        osnR.prevChong = pR.ChongKumak
        osnR.prevChung = pR.chungKumak
        osnR.PrevBon = pR.boninKumak
        osnR.prevBigup = pR.bigupKumak
        osnR.prevJang = pR.JangKumak
        osnR.prevDaebul = pR.DaebulKumak
        osnR.prevSang = pR.sanghanKumak

        osnR.prevAll100 = pR.All100
        osnR.prevAllChong = pR.Chong
        osnR.prevBChung = pR.BChung
        osnR.prevAChong = pR.AChong
        osnR.prevBChong = pR.BChong

        osnR.kiCash = pR.Cash
        osnR.kiCashYong = pR.CashYongKumak
        osnR.kiCard = pR.Card
        osnR.kiDc = pR.dcKumak
        ' kiMisu is only assigned when sunapGu sorts below "5" as text, so "3" and also "10"
        ' qualify. Otherwise osnR keeps its earlier kiMisu, which still counts in kiTotal.
        If Trim(osnR.sunapGu) < "5" Then
            osnR.kiMisu = pR.misuKumak - pR.misuSunap
        End If
        osnR.kiHb = pR.hbSunapKumak
        ' For example, cash 1000, yong 0, card 2000, misu 500, dc 0 and hb 300 give a kiTotal of
        ' 3200.
        osnR.kiTotal = osnR.kiCash + osnR.kiCashYong + osnR.kiCard + osnR.kiMisu + osnR.kiDc - pR.hbSunapKumak

        prevYongsuSetting = True
    End Function

    Public Function prevYongsuSeek(ByRef osnR As snRecord, ByRef prevR As prevSunapRecord) As Boolean
        Dim snTbl, fYmd As String
        Dim cY As String
        Dim retResult As Boolean
        Dim looFlag As Boolean

        ' Without Fymd there is no starting year, so the function returns False and leaves prevR
        ' untouched.
        If Trim(osnR.Fymd) = "" Then
            prevYongsuSeek = False
            Exit Function
        End If

        ' cY is one past the current year. Together with the start below, the search runs from the
        ' year before Fymd's year through next year.
        cY = Val(Format(Date.Now, "yyyy")) + 1

        looFlag = False
        ' fYmd and cY are declared as String but receive numbers, which Option Strict Off converts
        ' implicitly.
        fYmd = Val(Left(osnR.Fymd, 4)) - 1
        Do While True
            ' Both values are four-digit year text, so this text comparison ends the loop in
            ' numeric year order.
            If Trim(fYmd) > Left(cY, 4) Then Exit Do

            snTbl = "sn" & Format(myVal(fYmd), "0000")
            ' A year whose table does not exist is skipped, and the search moves to the next year.
            If Not TableExist(myCon, "sunap", WSREC.DBDir, snTbl, False) Then
                fYmd = Format(myVal(fYmd) + 1, "0000")
                Continue Do
            End If

            ' All three checks run for every existing year and add into the same prevR. looFlag
            ' turns True if any check in any year returns True.
            retResult = prevYongsuCheck(snTbl, osnR, prevR)
            If retResult = True Then looFlag = True
            retResult = prevRepayCheck(snTbl, osnR, prevR)
            If retResult = True Then looFlag = True
            retResult = prevMisuCheck(snTbl, osnR, Format(myVal(fYmd), "0000"), prevR)
            If retResult = True Then looFlag = True

            fYmd = Format(myVal(fYmd) + 1, "0000")
        Loop

        ' The result is True when any check in any scanned year found something.
        prevYongsuSeek = looFlag
    End Function

End Module

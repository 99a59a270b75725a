' Two independent billing helpers share the global connection myCon and the WSREC settings.
' snLogSave finds one payment row in a per-year sn table by its six key values and writes a full
' copy, with an action code, a job label, the user and the machine name, into the matching snlog
' table. The copied row's sn_sinbunnum is decrypted, then written again through Encryptsql, and
' sn_enctype is set from WSREC.Setup237 rather than copied. cashAuthSend sends a cash-receipt
' approval through the provider chosen by WSREC.Setup95, stores the returned approval number on
' the record, and reports the outcome in a message box.
Option Strict Off
Option Explicit On

Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexControls
Imports pelnodexDrawPrint
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.modVarSetup
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread.CellType
Imports Newtonsoft.Json
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices


Partial Module modBill


    ''' <summary>
    ''' Copies one payment row into its year's log table, and does nothing when no row matches the
    ''' keys. JobGu picks the text label stored in sn_etc6. Del = "D" (any case) forces the action
    ''' code to "D".
    ''' </summary>
    Public Sub snLogSave(JobGu As String, ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String,
                         ByVal Jinchal As String, ByVal snYmd As String, ByVal snNo As String, Optional ByVal Del As String = "")

        Dim Dt As DataTable = Nothing
        Dim Dt1 As DataTable = Nothing
        Dim strSQL As String
        Dim Gubun As String = ""
        Dim TableName As String
        Dim TxtGubun As String = ""
        Dim LogTable As String
        Dim myVal As String = ""

        ' Both table names take the first four characters of snYmd, so each such prefix has its
        ' own source table and its own log table.
        TableName = "sn" + Microsoft.VisualBasic.Left(snYmd, 4)
        LogTable = "snlog" + Microsoft.VisualBasic.Left(snYmd, 4)

        ' The log table is checked through TableExist, with its last flag set to True, before it
        ' is read or written below.
        TableExist(myCon, "", WSREC.DBDir, LogTable, True)
        ' A JobGu outside this list, such as "13", leaves TxtGubun empty, so the log row gets an
        ' empty sn_etc6.
        Select Case Trim(JobGu)
            Case "1"
                TxtGubun = "미수수납"

            Case "2"
                TxtGubun = "수납처리"
            Case "3"
                TxtGubun = "영수증"

            Case "4"
                TxtGubun = "입원수납"
            Case "5"
                TxtGubun = "수납내역변경"

            Case "6"
                TxtGubun = "수납처리,현금영수증승인중오류"
            Case "7"
                TxtGubun = "미수수납,현금영수증승인중오류"
            Case "8"
                TxtGubun = "영수증,현금영수증승인중오류"

            Case "9"
                TxtGubun = "수납처리, 카드승인 오류"
            Case "10"
                TxtGubun = "미수수납, 카드승인 오류"
            Case "11"
                TxtGubun = "영수증, 카드승인 오류"

            Case "12"
                TxtGubun = "입원일괄수납"
            Case "15"
                TxtGubun = "카드환불"

        End Select

        strSQL = ""
        strSQL = strSQL & " SELECT sn_saup, sn_weibgu, sn_ymd, sn_number, sn_chart, sn_yuhyung, sn_sunapgu, sn_magamgu, sn_jinchal, sn_cash, sn_card, "
        strSQL = strSQL & "        sn_misukumak, sn_misusayu, sn_dckumak, sn_dcsayu, sn_hbymd, sn_hbkumak, sn_hbsayu, sn_fymd, sn_lymd, sn_wonsunapkumak, "
        strSQL = strSQL & "        sn_misutot, sn_time, sn_chongkumak, sn_chungkumak, sn_boninkumak, sn_bigupkumak, sn_memoment, sn_username, "
        ' sn_sinbunnum is decrypted in the query itself, and its result column keeps the name
        ' sn_sinbunnum, so the lookup by that name further down still works.
        strSQL = strSQL & "        sn_cashyongkumak, sn_cashyonggubun, " & Decryptsql("sn_sinbunnum", "sn_sinbunnum") & ", sn_cashyongnum, sn_jangkumak, sn_daebulkumak, sn_sanghankumak, "
        strSQL = strSQL & "        sn_all100, sn_chong, sn_bchung, sn_achong, sn_bchong, sn_tongYN, sn_tongjang, sn_jymd, sn_jauto, sn_chamgo, sn_auto, "
        strSQL = strSQL & "        sn_suname, sn_kwamok, sn_gonghyu, sn_bscode, sn_kicash, sn_kicashyong, sn_kicard, sn_kidc, sn_kihb, sn_etc1, sn_etc2, "
        strSQL = strSQL & "        sn_drugmargin, sn_schong, sn_etc3, sn_etc4, sn_etc5, sn_enctype "
        strSQL = strSQL & " FROM " & TableName

        ' The six filters match snLogSave's key parameters, and only the first matching row
        ' (Rows(0)) is logged.
        strSQL = strSQL & " WHERE sn_saup = '" & SqlStr(Saup, 0) & "' "
        strSQL = strSQL & "   AND sn_chart = '" & SqlStr(Chart, 0) & "' "
        strSQL = strSQL & "   AND sn_ymd = '" & SqlStr(snYmd, 0) & "' "
        strSQL = strSQL & "   AND sn_weibgu = '" & SqlStr(Weibgu, 0) & "' "
        strSQL = strSQL & "   AND sn_yuhyung = '" & SqlStr(Yuhyung, 0) & "' "
        strSQL = strSQL & "   AND sn_number = '" & SqlStr(snNo, 0) & "' "

        Dt = My_SELECT(myCon, strSQL, WSREC.DBDir)


        If Dt.Rows.Count > 0 Then

            With Dt.Rows(0)

                strSQL = ""
                strSQL = strSQL & " SELECT COUNT(*)"
                strSQL = strSQL & " FROM " & LogTable & " "
                ' sn_auto is put into the query unquoted, so it must be numeric for the count to
                ' run.
                strSQL = strSQL & " WHERE sn_auto = " & Trim(.Item("sn_auto").ToString & "") & " "

                Dt1 = My_SELECT(myCon, strSQL, WSREC.DBDir)

                If Dt1.Rows.Count > 0 Then

                    ' The action code is "A" when the log has no row with this sn_auto, and "U"
                    ' when one or more exist. For example, a count of 0 gives "A" and a count of 2
                    ' gives "U". Gubun stays empty only if the count query returns no row.
                    Gubun = "A"
                    ' With Option Strict Off, the boxed count is compared with 0 by late binding.
                    If Dt1.Rows(0).Item(0) > 0 Then
                        Gubun = "U"
                    End If

                End If
                Dt1 = Nothing

                ' The delete marker is checked after the A/U test, so it wins over both. For
                ' example, Del = "d" with an existing log row still gives "D".
                If UCase(Del) = "D" Then
                    Gubun = "D"
                End If
                ' The value that was decrypted in SQL goes through DecryptValue again, using the
                ' row's own sn_enctype, but only when it is not blank. Encryptsql then encrypts it
                ' again for the log.
                myVal = GetStr(Trim(.Item("sn_sinbunnum").ToString & ""), 0)
                If Trim(myVal) <> "" Then
                    myVal = modCommon.DecryptValue(myVal, Trim(.Item("sn_enctype").ToString & ""))
                End If
                ' MySQL REPLACE removes any row with the same primary or unique key before
                ' inserting, so logging the same key again replaces the earlier entry instead of
                ' adding one. Text fields are escaped through SqlStr and quoted. Numeric fields
                ' are inserted raw from ToString, so an empty or DBNull numeric column would leave
                ' an empty value in the statement. The Encryptsql result at {33} is unquoted, so
                ' it goes in as an SQL expression. sn_dcdate takes the server clock. USERNAME,
                ' TxtGubun, COMNAME and Setup237 fill the last four placeholders.
                strSQL = String.Format("
                REPLACE {0} SET
                  sn_gubun = '{1}'
                , sn_saup = '{2}'
                , sn_weibgu = '{3}'
                , sn_ymd = '{4}'
                , sn_number = {5}
                , sn_chart = '{6}'
                , sn_yuhyung = '{7}'
                , sn_sunapgu = '{8}'
                , sn_magamgu = '{9}'
                , sn_jinchal = '{10}'
                , sn_cash = {11}
                , sn_card = {12}
                , sn_misukumak = {13}
                , sn_misusayu = '{14}'
                , sn_dckumak = {15}
                , sn_dcsayu = '{16}'
                , sn_hbymd = '{17}'
                , sn_hbkumak = {18}
                , sn_hbsayu = '{19}'
                , sn_fymd = '{20}'
                , sn_lymd = '{21}'
                , sn_wonsunapkumak = {22}
                , sn_misutot = {23}
                , sn_time = '{24}'
                , sn_chongkumak = {25}
                , sn_chungkumak = {26}
                , sn_boninkumak = {27}
                , sn_bigupkumak = {28}
                , sn_memoment = '{29}'
                , sn_username = '{30}'
                , sn_cashyongkumak = {31}
                , sn_cashyonggubun = '{32}'
                , sn_sinbunnum = {33}
                , sn_cashyongnum = '{34}'
                , sn_jangkumak = {35}
                , sn_daebulkumak = {36}
                , sn_sanghankumak = {37}
                , sn_all100 = {38}
                , sn_chong = {39}
                , sn_bchung = {40}
                , sn_achong = {41}
                , sn_bchong = {42}
                , sn_tongYN = '{43}'
                , sn_tongjang = '{44}'
                , sn_jymd = '{45}'
                , sn_jauto = {46}
                , sn_chamgo = '{47}'
                , sn_auto = {48}
                , sn_suname = '{49}'
                , sn_kwamok = '{50}'
                , sn_gonghyu = '{51}'
                , sn_bscode = '{52}'
                , sn_kicash = {53}
                , sn_kicashyong = {54}
                , sn_kicard = {55}
                , sn_kidc = {56}
                , sn_kihb = {57}
                , sn_etc1 = '{58}'
                , sn_etc2 = '{59}'
                , sn_drugmargin = {60}
                , sn_schong = {61}
                , sn_etc3 = '{62}'
                , sn_etc4 = '{63}'
                , sn_etc5 = '{64}'
                , sn_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
                , sn_dcuser = '{65}'
                , sn_etc6 = '{66}'
                , sn_etc7 = '{67}'
                , sn_enctype = '{68}'",
                  LogTable, Gubun, SqlStr(.Item("sn_saup").ToString, 0), SqlStr(.Item("sn_weibgu").ToString, 0), SqlStr(.Item("sn_ymd").ToString, 0), .Item("sn_number").ToString,
                  SqlStr(.Item("sn_chart").ToString, 0), SqlStr(.Item("sn_yuhyung").ToString, 0), SqlStr(.Item("sn_sunapgu").ToString, 0), SqlStr(.Item("sn_magamgu").ToString, 0), SqlStr(.Item("sn_jinchal").ToString, 0),
                  .Item("sn_cash").ToString, .Item("sn_card").ToString, .Item("sn_misukumak").ToString, SqlStr(.Item("sn_misusayu").ToString, 0), .Item("sn_dckumak").ToString,
                  SqlStr(.Item("sn_dcsayu").ToString, 0), SqlStr(.Item("sn_hbymd").ToString, 0), .Item("sn_hbkumak").ToString, SqlStr(.Item("sn_hbsayu").ToString, 0), SqlStr(.Item("sn_fymd").ToString, 0),
                  SqlStr(.Item("sn_lymd").ToString, 0), .Item("sn_wonsunapkumak").ToString, .Item("sn_misutot").ToString, SqlStr(.Item("sn_time").ToString, 0), .Item("sn_chongkumak").ToString,
                  .Item("sn_chungkumak").ToString, .Item("sn_boninkumak").ToString, .Item("sn_bigupkumak").ToString, SqlStr(.Item("sn_memoment").ToString, 0), SqlStr(.Item("sn_username").ToString, 0),
                  .Item("sn_cashyongkumak").ToString, SqlStr(.Item("sn_cashyonggubun").ToString, 0), Encryptsql(myVal), SqlStr(.Item("sn_cashyongnum").ToString, 0), .Item("sn_jangkumak").ToString,
                  .Item("sn_daebulkumak").ToString, .Item("sn_sanghankumak").ToString, .Item("sn_all100").ToString, .Item("sn_chong").ToString, .Item("sn_bchung").ToString,
                  .Item("sn_achong").ToString, .Item("sn_bchong").ToString, SqlStr(.Item("sn_tongYN").ToString, 0), SqlStr(.Item("sn_tongjang").ToString, 0), SqlStr(.Item("sn_jymd").ToString, 0),
                  .Item("sn_jauto").ToString, SqlStr(.Item("sn_chamgo").ToString, 0), .Item("sn_auto").ToString, SqlStr(.Item("sn_suname").ToString, 0), SqlStr(.Item("sn_kwamok").ToString, 0),
                  SqlStr(.Item("sn_gonghyu").ToString, 0), SqlStr(.Item("sn_bscode").ToString, 0), .Item("sn_kicash").ToString, .Item("sn_kicashyong").ToString, .Item("sn_kicard").ToString,
                  .Item("sn_kidc").ToString, .Item("sn_kihb").ToString, SqlStr(.Item("sn_etc1").ToString, 0), SqlStr(.Item("sn_etc2").ToString, 0), .Item("sn_drugmargin").ToString,
                  .Item("sn_schong").ToString, SqlStr(.Item("sn_etc3").ToString, 0), SqlStr(.Item("sn_etc4").ToString, 0), SqlStr(.Item("sn_etc5").ToString, 0), SqlStr(USERNAME, 0), SqlStr(TxtGubun, 0), SqlStr(COMNAME, 0), SqlStr(WSREC.Setup237, 0))

                ' The statement runs on the same connection and database that the read used.
                My_EXECUTE(myCon, strSQL, WSREC.DBDir)

            End With

        End If

        ' Dt is released on both paths. Dt1 was released right after its count was read.
        Dt = Nothing

    End Sub

    ''' <summary>
    ''' Requests approval of the cash receipt in osnR through the service chosen by Setup95 (the VAN call is named
    ''' ...Cancel; code "1"/"3" approves, cashAuthCancel sends "2"/"4").
    ''' On success it copies the returned approval number into osnR.cashYongNum and returns True.
    ''' </summary>
    Public Function cashAuthSend(ByRef osnR As clsCalculateStructure.snRecord, Optional NotMsg As Boolean = False) As Boolean
        ' With Option Strict Off, methods on this Object are resolved by late binding at run time.
        Dim cashOn As Object
        Dim res As Boolean = False
        ' The late-bound object is used only by codes 1 to 4; code 5 calls Ref.PelnodexCashAuth
        ' instead.
        cashOn = modCommon.DllReflection("pelnodexCashAuth.dll", "clsCashAuth")


        ' Setup95 alone picks the provider. Any value outside "1" to "5" gives a failed result and
        ' no call to a provider.
        Select Case Trim(WSREC.Setup95)
            Case "1", "3", "4", "2" 'KocesAuth Send
                ' All four codes make the same call with "1" as its first argument. The results
                ' (AuthNum, Okymd, ResCode, authErrorMsg) come back through the osnR.cashR fields
                ' passed in.
                res = cashOn.KOCESCashAuthCancel("1", osnR.Saup, osnR.cashR.Jumin,
                                                         osnR.cashR.Kumak, osnR.cashR.Vat, osnR.cashR.svcKumak, osnR.cashR.AuthNum,
                                                         osnR.cashR.Okymd, osnR.cashR.ResCode, osnR.cashR.cashYongGubun, osnR.cashR.spinYn, NotMsg,,,, osnR.cashR.authErrorMsg)

            Case "5" 'np Auth Send
                ' This path passes a fixed "3" and a 0 amount argument, and takes the identity
                ' value from osnR.sinbunNum instead of cashR.Jumin.
                Dim myYongGubun As String = "3"
                Dim myOutStr As String = ""
                res = Ref.PelnodexCashAuth.NPCashAuthCancel(osnR.Saup, myYongGubun, osnR.cashR.Kumak, osnR.cashR.Vat, 0,
                                                                                     osnR.sinbunNum, osnR.cashR.cashYongGubun,
                                                                                     osnR.cashR.AuthNum, osnR.cashR.Okymd, osnR.cashR.authErrorMsg, myOutStr, "")
                If res Then
                    ' On success, the output string must hold at least three "|"-separated fields.
                    ' Field 1 replaces AuthNum and field 2 replaces Okymd, overwriting what the
                    ' call put in them.
                    Dim mystr() As String = Split(myOutStr, "|")

                    osnR.cashR.AuthNum = mystr(1)
                    osnR.cashR.Okymd = mystr(2)

                End If
            ' No authErrorMsg is set here, so the error box below shows whatever the record
            ' already held.
            Case Else
                res = False
        End Select
        ' The late-bound object is released after each call, so each call of this function loads
        ' it again through DllReflection.
        cashOn = Nothing

        ' Only an approved result updates osnR.cashYongNum; on failure it keeps its earlier value.
        If res Then
            osnR.cashYongNum = osnR.cashR.AuthNum

            ' The success box is skipped when cashAuth is 3 or the caller passes NotMsg = True.
            If osnR.cashAuth <> 3 And NotMsg = False Then MsgBox("정상적으로 승인되었습니다.!!" & vbCrLf & "승인번호: " & osnR.cashR.AuthNum, MsgBoxStyle.Information, "누 리 정 보")
        Else
            ' Failures always show a message, even when NotMsg is True.
            MsgBox(osnR.cashR.authErrorMsg, MsgBoxStyle.Information, "누 리 정 보")
        End If

        ' Callers should check this result before they treat osnR.cashYongNum as a new approval
        ' number.
        Return res
    End Function


End Module

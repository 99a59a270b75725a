Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports ConvenientLib.ComUtil

Partial Module modBill

    ''' <summary>
    ''' 현금영수증 취소처리
    ''' </summary>
    ''' <param name="osnR">취소정보</param>
    Public Function cashAuthCancel(ByRef osnR As snRecord, ByVal snTbl As String, Optional ByVal ReAuth As Boolean = False) As Boolean
        ' cancelAuth stays False unless a branch below sets it, so a vanGu value not listed in the
        ' Select Case falls through to the error-log branch.
        Dim cancelAuth As Boolean
        Dim snR As snRecord
        Dim cshR As cashRecord
        Dim SSQL As String


        ' snR starts from osnR, then its cash data is reset and only these fields are carried
        ' over, so AuthNum, Okymd and ResCode start empty for the cancel response to fill.
        snR = osnR
        snR.cashR.Initialize()
        With snR.cashR
            .Gubun = osnR.cashR.Gubun
            .Ymd = osnR.cashR.Ymd
            .Number = osnR.cashR.Number
            ' The cancel flag is passed to the ITInT routine through Val, so it goes there as 1.
            .Cancel = "1"   '취소 

            .sunapGu = osnR.cashR.sunapGu
            .Saup = osnR.cashR.Saup

            .Weibgu = osnR.cashR.Weibgu
            .Chart = osnR.cashR.Chart
            .Yuhyung = osnR.cashR.Yuhyung
            .Jinchal = osnR.cashR.Jinchal
            .Suname = osnR.cashR.Suname

            .Jumin = osnR.cashR.Jumin
            .Cash = osnR.cashR.Cash
            .Kumak = osnR.cashR.Kumak
            .Vat = osnR.cashR.Vat
            .svcKumak = osnR.cashR.svcKumak
            .cardNO = osnR.cashR.cardNO
            .endTerm = osnR.cashR.endTerm
            .Allot = osnR.cashR.Allot
            .cardPass = osnR.cashR.cardPass

            ' The original approval number and date identify the receipt being cancelled, and
            ' prevAuthNum is used again below to find the matching cash and receipt rows.
            .prevAuthNum = osnR.cashR.AuthNum   '기존 승인번호
            .prevOkymd = osnR.cashR.Okymd       '기존 승인일자

            .ptCardCd = osnR.cashR.ptCardCd
            .ptCardNo = osnR.cashR.ptCardNo

            .Username = USERNAME
            .Fymd = osnR.cashR.Fymd
            .Lymd = osnR.cashR.Lymd
            .cashYongGubun = osnR.cashR.cashYongGubun

            .spinYn = osnR.cashR.spinYn
            .cashType = osnR.cashR.cashType
            '20220531 추가
            .vanGu = osnR.cashR.vanGu
        End With

        ' A re-authorization skips the prompt and always uses reason 1.
        If ReAuth = True Then
            snR.cashR.cancelReason = "1"
        Else
            snR.cashR.cancelReason = InputBox("현금영수증 취소사유를 입력하세요.!!" & vbCrLf & vbCrLf & vbTab & "1. 거래취소" & vbCrLf & vbTab & "2. 오류발급" & vbCrLf & vbTab & "3. 기타", "현금영수증 취소사유 입력", "1")
            ' Val turns non-numeric input into 0, so anything outside 1 to 3 (for example "4", or
            ' text) ends the cancel with False before any authorization call is made.
            If Val(snR.cashR.cancelReason) < 1 Or Val(snR.cashR.cancelReason) > 3 Then
                MsgBox("현금영수증 취소사유를 잘 못 입력하셨습니다.!!" & vbCrLf & "    1. 거래취소" & vbCrLf & "    2. 오류발급" & vbCrLf & "    3. 기타", MsgBoxStyle.Information, "가 온 시 스 템 (주)")
                Return False
            End If
        End If

        '------------------------------------------------------------------------------------------------------------------------
        With DllReflection("pelnodexCashAuth.dll", "clsCashAuth")
            ' vanGu selects the cancel routine, and each routine writes the new approval number,
            ' date and error message back through its arguments.
            Select Case Trim(snR.cashR.vanGu)
                Case "1", "3", "4"  '20220404 추가  '20230308 수정
                    cancelAuth = .KOCESCashAuthCancel("2", osnR.Saup, snR.cashR.Jumin, snR.cashR.Kumak, snR.cashR.Vat, snR.cashR.svcKumak _
                                                ,
                               snR.cashR.AuthNum, snR.cashR.Okymd, snR.cashR.ResCode, _
                               snR.cashR.cashYongGubun, snR.cashR.spinYn, ReAuth, snR.cashR.prevAuthNum, snR.cashR.prevOkymd, snR.cashR.cancelReason, snR.cashR.authErrorMsg)
                Case "2"    '이티인티
                    cancelAuth = .ITInTCashCancel(osnR.Saup, CStr(osnR.Number), snR.cashR.Jumin, snR.cashR.Kumak, Val(snR.cashR.Cancel), snR.cashR.Vat, snR.cashR.svcKumak _
                                                  ,
                               snR.cashR.AuthNum, snR.cashR.Okymd, snR.cashR.ResCode, _
                               snR.cashR.cashYongGubun, snR.cashR.spinYn, snR.cashR.prevAuthNum, snR.cashR.prevOkymd, False, snR.cashR.cancelReason, snR.cashR.authErrorMsg)
                Case "5"
                    Dim srcApp As String = "4"
                    Dim responseData As String = "" '20221205 추가(NEW진료실 만 해당됨)
                    ' This branch reads amounts and identity from osnR rather than snR, and its
                    ' error message goes into osnR.cashR.authErrorMsg.
                    cancelAuth = Ref.PelnodexCashAuth.NPCashAuthCancel(osnR.Saup, srcApp, osnR.cashR.Kumak, osnR.cashR.Vat, 0, osnR.sinbunNum, osnR.cashR.cashYongGubun, osnR.cashR.AuthNum, osnR.cashR.Okymd, osnR.cashR.authErrorMsg, responseData, snR.cashR.prevAuthNum)    '20220926 추가
                    If cancelAuth = True Then
                        Dim datas() As String
                        ' On success the response is split on "|", and fields 1 and 2 become the
                        ' new approval number and date; for "x|A123|20240101", AuthNum is A123 and
                        ' Okymd is 20240101.
                        datas = Split(responseData, "|")
                        snR.cashR.AuthNum = datas(1)
                        snR.cashR.Okymd = datas(2)
                    End If
            End Select
        End With
        '------------------------------------------------------------------------------------------------------------------------

        If cancelAuth = True Then
            ' The cancellation is stored as its own cash row first, and then the original row is
            ' marked below.
            Call cashTableInsert(snR, False)
            SSQL = ""
            SSQL = SSQL & " UPDATE cash SET "
            If ReAuth = True Then
                SSQL = SSQL & " ca_cardpass = '1', "
            End If
            ' Only rows still at ca_cancel '0' that match the original approval number and the
            ' period in ca_etc1/ca_etc2 are set to '2', so rows already cancelled are left
            ' unchanged.
            SSQL = SSQL & "        ca_cancel = '2' "
            SSQL = SSQL & " WHERE ca_gubun = '0'"
            SSQL = SSQL & " AND ca_number = " & snR.cashR.Number & " "
            SSQL = SSQL & " AND ca_cancel = '0' "
            SSQL = SSQL & " AND ca_Saup = '" & snR.cashR.Saup & "' "
            SSQL = SSQL & " AND ca_Chart = '" & snR.cashR.Chart & "' "
            SSQL = SSQL & " AND ca_Weibgu = '" & snR.cashR.Weibgu & "' "
            SSQL = SSQL & " AND ca_Yuhyung = '" & snR.cashR.Yuhyung & "' "
            SSQL = SSQL & " AND ca_authnum = '" & snR.cashR.prevAuthNum & "' "
            SSQL = SSQL & " AND ca_etc1 = '" & snR.cashR.Fymd & "' "
            SSQL = SSQL & " AND ca_etc2 = '" & snR.cashR.Lymd & "' "
            Call My_EXECUTE(myCon, SSQL, WSREC.DBDir)

            ' On a re-authorization the receipt row is not touched.
            If ReAuth = False Then
                SSQL = ""
                SSQL = SSQL & "UPDATE " & snTbl & " SET  "
                ' The cancelled receipt amount is added back to plain cash, and the receipt-use
                ' amount, number and identity are cleared; for example, sn_cash 10000 with Cash
                ' 5000 becomes 15000.
                SSQL = SSQL & "       sn_cash = sn_cash + " & snR.cashR.Cash & ", "
                SSQL = SSQL & "       sn_cashyongkumak = 0, "
                SSQL = SSQL & "       sn_cashyongnum = '', "
                SSQL = SSQL & "       sn_sinbunnum = " & Encryptsql("") & " "
                SSQL = SSQL & " WHERE sn_saup = '" & snR.cashR.Saup & "' "
                SSQL = SSQL & " AND sn_weibgu = '" & snR.cashR.Weibgu & "' "
                SSQL = SSQL & " AND sn_chart = '" & snR.cashR.Chart & "' "
                SSQL = SSQL & " AND sn_yuhyung = '" & snR.cashR.Yuhyung & "' "
                ' For inpatients (Weibgu "2"), when setup 10 is "M" or setup 28 is "Y", the
                ' receipt match also includes the jinchal code.
                If (UCase(Trim(WKSREC(CInt(snR.Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(snR.Saup)).kSetup28)) = "Y") And Trim(snR.Weibgu) = "2" Then
                    SSQL = SSQL & " AND sn_jinchal = '" & snR.cashR.Jinchal & "' "
                End If
                SSQL = SSQL & " AND sn_sunapgu =  '" & snR.cashR.sunapGu & "'  "     '20160308
                SSQL = SSQL & " AND sn_fymd = '" & snR.cashR.Fymd & "' "
                SSQL = SSQL & " AND sn_lymd = '" & snR.cashR.Lymd & "' "
                SSQL = SSQL & " AND sn_number = " & snR.cashR.Number & " "
                ' Matching on the old receipt-use number limits the update to the receipt that
                ' carried this approval.
                SSQL = SSQL & " AND sn_cashyongnum = '" & snR.cashR.prevAuthNum & "' "
                Call My_EXECUTE(myCon, SSQL, WSREC.DBDir)
                ' The receipt change is logged with code "U-C".
                Call snLogSave("3", snR.cashR.Saup, snR.cashR.Weibgu, snR.cashR.Chart, snR.cashR.Yuhyung, snR.cashR.Jinchal, snR.cashR.Ymd, CStr(snR.cashR.Number), "U-C")
            End If
        Else
            ' On failure only a log row is written, with Okymd set to "승인오류" and the current user;
            ' the cash and receipt tables are left as they were.
            cshR = snR.cashR
            cshR.Okymd = "승인오류"      '20151204
            cshR.Username = USERNAME
            Call cashLogTableInsert(cshR)
        End If

        ' Callers get True only when the authorization service accepted the cancel.
        Return cancelAuth
    End Function

End Module

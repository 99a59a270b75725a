Option Strict Off
Option Explicit On

Imports csKioskPrint.mdlKioskPrint
Imports System.IO
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports pelnodexControls.cComm

Partial Module modBill

    ''' <summary>
    ''' Sends a card approval through the device module chosen by WSREC.Setup234 and reads the
    ''' pipe-delimited reply back into osnR.cardR. Returns True only when the reply code matches the
    ''' success rule for that setting. With kioskAC set and jobGubun 20, each step is also appended
    ''' to the daily kiosk log.
    ''' </summary>
    Public Function cardAuthSend(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord,
                                 Optional kioskAC As Boolean = False) As Boolean

        ' Starts empty so that a device call which returns nothing is caught by the
        ' Trim(resultString) <> "" test further down.
        Dim resultString As String = ""
        Dim auth_amount As String
        Dim m_moudleCheck As Object
        Dim saupCheck As String
        Dim resultSplit() As String
        Dim isSuccess As Boolean
        auth_amount = osnR.cardR.Amount
        ' The clsCardAuth object is loaded by reflection from pelnodexCardAuth.dll and called
        ' late-bound, which Option Strict Off permits.
        m_moudleCheck = pelnodexModCommon.modCommon.DllReflection("pelnodexCardAuth.dll", "clsCardAuth")
        saupCheck = Trim(WSREC.Setup234)
        ' "3" and "4" use KOCES_cardSet and pass the installment value and kioskAC. "5" uses the
        ' NP_CardSet entry on Ref with mode "1", where cancel passes "2". Every other value falls
        ' to FDIK_cardSet, which gets neither installment nor kiosk flag.
        Select Case saupCheck
            Case "3", "4" '카드 사인패드
                m_moudleCheck.KOCES_cardSet(CurrentUser, osnR.Saup, auth_amount, resultString, osnR.Duty, osnR.cardR.Halbu, kioskAC)
            Case "5"
                pelnodexModCommon.modCommon.Ref.PelnodexCardAuth.NP_CardSet(CurrentUser, osnR.Saup, "1", auth_amount, resultString, osnR.Duty, osnR.cardR.Halbu, kioskAC, "0", "")
            Case Else
                m_moudleCheck.FDIK_cardSet(CurrentUser, osnR.Saup, auth_amount, resultString, osnR.Duty) '하이브릿지용
        End Select
        m_moudleCheck = Nothing

        ' The raw reply is logged before it is parsed, so a reply that later fails to parse still
        ' leaves a trace. The log file is BasePath\KioskSuNapLog\KsnLog_yyyyMMdd.txt, opened in
        ' append mode so each call adds to that day's file.
        If kioskAC Then
            If osnR.jobGubun = 20 Then
                Dim today As DateTime = DateTime.Now
                Dim strToday As String = today.ToString("yyyyMMdd")
                Dim FILEPATH As String = String.Format("{0}\KioskSuNapLog\KsnLog_{1}.txt", pelnodexModCommon.modCommon.BasePath, strToday)

                Using swFile As New StreamWriter(FILEPATH, True) 'True 해주어야 이어 쓰기
                    swFile.WriteLine($"[{DateTime.Now}] - 차트번호 : {osnR.Chart}" + vbCrLf +
                                     $" 진행작업(resultString) : {resultString}")
                End Using
            End If
        End If

        ' isSuccess starts False and is only raised by the code checks below, so an empty reply
        ' returns False.
        isSuccess = False
        resultSplit = Split(resultString, "|")

        If Trim(resultString) <> "" Then
            ' Settings whose first character is "2" treat "000" as approved. All others treat
            ' "0000" as approved.
            If Left(WSREC.Setup234, 1) = "2" And resultSplit(0) = "000" Then ' 2:CR 카드승인완료
                isSuccess = True
            End If
            If Left(WSREC.Setup234, 1) <> "2" And resultSplit(0) = "0000" Then
                isSuccess = True
            End If
            ' For setting "5" the two code checks above are overridden. A code of "0" means
            ' failure, and any other code counts as success. That reply carries only ten fields,
            ' indexed 0 to 9.
            If Left(WSREC.Setup234, 1) = "5" Then
                If resultSplit(0) = "0" Then
                    isSuccess = False
                Else
                    With osnR.cardR
                        ' Field 1 holds two values. The first 16 characters go to cardNO, and the
                        ' four characters starting at position 18 go to endTerm, so the 17th
                        ' character is skipped. For example, "1234567890123456=ABCD" gives
                        ' "1234567890123456" and "ABCD".
                        .cardNO = Left(resultSplit(1), 16)
                        .endTerm = Mid(resultSplit(1), 18, 4)
                        .cardNm = resultSplit(2)
                        .AuthDate = resultSplit(3)
                        .AuthNum = resultSplit(4)
                        .Balgub = resultSplit(5)
                        .balgubMyung = resultSplit(6)
                        .Meaib = resultSplit(7)
                        .meaibMyung = resultSplit(8)
                        .cardInfo = resultSplit(9)
                    End With
                    isSuccess = True
                End If
            Else
                ' Runs after the code checks, so a success code still becomes a failure when field
                ' 4 (the auth number) is blank or shorter than 3 characters.
                If Trim(resultSplit(4)) = "" Or Len(resultSplit(4)) < 3 Then
                    isSuccess = False
                End If

                ' This reply layout is read by fixed positions up to index 32. Index 23 is not
                ' read.
                With osnR.cardR
                    .cardNO = Left(resultSplit(1), 16)
                    .endTerm = Mid(resultSplit(1), 18, 4)
                    .cardNm = resultSplit(2)
                    ' Builds a 14-character stamp. It is the first two digits of the current year,
                    ' then the six-character date field from the reply, then the current time as
                    ' HHmmss. For example, year prefix "20" plus field "yymmdd" plus "hhmmss"
                    ' gives "20yymmddhhmmss".
                    .AuthDate = Left(Format(Date.Now, "yyyy"), 2) & resultSplit(3) & Format(Date.Now, "HHmmss")
                    .AuthNum = resultSplit(4)
                    .Halbu = resultSplit(5) 'Case "2"
                    .memberNum = resultSplit(6)
                    .ddCflag = resultSplit(7)
                    .ddcNumber = resultSplit(8)
                    .resMsg = resultSplit(9)

                    .Balgub = resultSplit(10)
                    .balgubMyung = resultSplit(11)
                    .Meaib = resultSplit(12)
                    .meaibMyung = resultSplit(13)
                    .Notice = resultSplit(14)
                    .ocbResCode = resultSplit(15)
                    .broadMsg = resultSplit(16)
                    .acctType = resultSplit(17)
                    .smCode = resultSplit(18)

                    .custID = resultSplit(19) 'kbn
                    .Draft = resultSplit(20)
                    .Tax = resultSplit(21)
                    .servFee = resultSplit(22)
                    .track21 = resultSplit(24)
                    .track22 = resultSplit(25)
                    .cardInfo = resultSplit(26)
                    .Msg1 = resultSplit(27)
                    .customName = resultSplit(28)
                    .Msg2 = resultSplit(29)
                    .TrackData = resultSplit(30) 'CASE "U"
                    .Gift = resultSplit(31) 'Case "V"
                    .Junmun = resultSplit(32) 'Case "W"
                End With
            End If
            ' A receipt is printed with type "A" only for settings other than "3", "4" and "5".
            If isSuccess = True Then
                Select Case Trim(WSREC.Setup234)
                    Case "3", "4", "5"
                    Case Else
                        CardInfomation_Print("A", osnR)
                End Select
                If kioskAC Then
                    If osnR.jobGubun = 20 Then
                        Dim today As DateTime = DateTime.Now
                        Dim strToday As String = today.ToString("yyyyMMdd")
                        Dim FILEPATH As String = String.Format("{0}\KioskSuNapLog\KsnLog_{1}.txt", pelnodexModCommon.modCommon.BasePath, strToday)

                        Using swFile As New StreamWriter(FILEPATH, True) 'True 해주어야 이어 쓰기
                            swFile.WriteLine($"[{DateTime.Now}] - 차트번호 : {osnR.Chart}" + vbCrLf +
                                     " 진행작업 : 카드승인완료")
                        End Using
                    End If
                End If
            Else
                If kioskAC Then
                    If osnR.jobGubun = 20 Then
                        Dim today As DateTime = DateTime.Now
                        Dim strToday As String = today.ToString("yyyyMMdd")
                        Dim FILEPATH As String = String.Format("{0}\KioskSuNapLog\KsnLog_{1}.txt", pelnodexModCommon.modCommon.BasePath, strToday)
                        ' The Try covers reading resultSplit(14). If the reply has fewer than 15
                        ' fields, or the write fails, the Catch logs and shows the error without
                        ' any detail text.
                        Try
                            Using swFile As New StreamWriter(FILEPATH, True) 'True 해주어야 이어 쓰기
                                swFile.WriteLine($"[{DateTime.Now}] - 차트번호 : {osnR.Chart}" + vbCrLf +
                                                " 진행작업 : 카드승인오류" + vbCrLf +
                                                $"오류내용 : {resultSplit(14)}")
                            End Using
                            ' This failure message appears only for kiosk calls with jobGubun 20.
                            ' Other failed approvals return False without a message here.
                            MsgBox("카드승인시 오류가 발생하였습니다.!!" + vbCrLf +
                                   "오류내용:" + resultSplit(14),
                               MsgBoxStyle.Information,
                               "예 시 정 보 (주)")
                        Catch ex As Exception
                            Using swFile As New StreamWriter(FILEPATH, True) 'True 해주어야 이어 쓰기
                                swFile.WriteLine($"[{DateTime.Now}] - 차트번호 : {osnR.Chart}" + vbCrLf +
                                                " 진행작업 : 카드승인오류")
                            End Using
                            MsgBox("카드승인시 오류가 발생하였습니다.!!",
                               MsgBoxStyle.Information,
                               "예 시 정 보 (주)")
                        End Try
                    End If
                End If
            End If

        Else
            ' An empty reply shows the abnormal-end message to every kiosk call, while the log
            ' line is written only for jobGubun 20.
            If kioskAC Then

                If osnR.jobGubun = 20 Then
                    Dim today As DateTime = DateTime.Now
                    Dim strToday As String = today.ToString("yyyyMMdd")
                    Dim FILEPATH As String = String.Format("{0}\KioskSuNapLog\KsnLog_{1}.txt", pelnodexModCommon.modCommon.BasePath, strToday)

                    Using swFile As New StreamWriter(FILEPATH, True) 'True 해주어야 이어 쓰기
                        swFile.WriteLine($"[{DateTime.Now}] - 차트번호 : {osnR.Chart}" + vbCrLf +
                                         " 진행작업 : 카드승인 비정상종료")
                    End Using
                End If
                MsgBox("신용카드 승인이 비정상적으로 종료되었습니다.",
                                   MsgBoxStyle.Information,
                                   "예 시 정 보 (주)")
            End If

        End If
        cardAuthSend = isSuccess
    End Function
    ''' <summary>
    ''' Cancels an earlier approval held in osnR.cardR. It sends a cancel through the module chosen
    ''' by WSREC.Setup234 and parses the reply with the same rules as cardAuthSend. On success it
    ''' marks the card row cancelled, moves the card amount to cash in snTbl unless notSnUpdate is
    ''' set, and writes the log rows. Returns True only on success.
    ''' </summary>
    Public Function cardAuthCancel(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByVal snTbl As String,
                                   Optional notSnUpdate As Boolean = False) As Boolean

        Dim resultString As String = ""
        Dim sqlStr As String
        Dim resultSplit() As String
        Dim auth_amount As String
        Dim m_moudleCheck As Object
        Dim saupCheck As String

        Dim osnR2 As pelnodexCalculateStructure.clsCalculateStructure.snRecord = New pelnodexCalculateStructure.clsCalculateStructure.snRecord
        Dim isSuccess As Boolean

        osnR2 = osnR

        ' cardR is reset first, and then the fields below are filled one by one from osnR.cardR.
        ' Any cardR field not listed keeps its reset value.
        osnR2.cardR.Initialize()

        With osnR2.cardR
            .Ymd = osnR.cardR.Ymd
            .Number = osnR.cardR.Number
            .Cancel = osnR.cardR.Cancel
            .sunapGu = osnR.cardR.sunapGu
            .Saup = osnR.cardR.Saup
            .Weibgu = osnR.cardR.Weibgu
            .Chart = osnR.cardR.Chart
            .Yuhyung = osnR.cardR.Yuhyung
            .Jinchal = osnR.cardR.Jinchal
            .Suname = osnR.cardR.Suname
            .Amount = osnR.cardR.Amount
            .Vat = osnR.cardR.Vat
            .svcKumak = osnR.cardR.svcKumak
            .cardNO = osnR.cardR.cardNO
            .endTerm = osnR.cardR.endTerm
            .Halbu = osnR.cardR.Halbu
            .memberNum = osnR.cardR.memberNum
            .ddCflag = osnR.cardR.ddCflag
            .ddcNumber = osnR.cardR.ddcNumber
            .resMsg = osnR.cardR.resMsg
            .cardNm = osnR.cardR.cardNm
            .Balgub = osnR.cardR.Balgub
            .balgubMyung = osnR.cardR.balgubMyung
            .Meaib = osnR.cardR.Meaib
            .meaibMyung = osnR.cardR.meaibMyung
            .Notice = osnR.cardR.Notice
            .ocbResCode = osnR.cardR.ocbResCode
            .broadMsg = osnR.cardR.broadMsg

            ' The original approval number and date are kept as prevAuthNum and prevOkymd. The
            ' cancel request sends them, and the UPDATE below uses them to find the original card
            ' row.
            .prevAuthNum = osnR.cardR.AuthNum ''원승인번호
            .prevOkymd = osnR.cardR.AuthDate '원승인일자

            ' The cancel record is stamped with the current USERNAME, not the user of the original
            ' approval.
            .Username = USERNAME
            .Etc1 = osnR.cardR.Etc1
            .Etc2 = osnR.cardR.Etc2
            .Etc3 = osnR.cardR.Etc3
            .Etc4 = osnR.cardR.Etc4
            .Etc5 = osnR.cardR.Etc5
            .acctType = osnR.cardR.acctType
            .smCode = osnR.cardR.smCode
            .custID = osnR.cardR.custID
            .Draft = osnR.cardR.Draft
            .Tax = osnR.cardR.Tax
            .servFee = osnR.cardR.servFee
            .track21 = osnR.cardR.track21
            .track22 = osnR.cardR.track22
            .cardInfo = osnR.cardR.cardInfo
            .Msg1 = osnR.cardR.Msg1
            .customName = osnR.cardR.customName
            .Msg2 = osnR.cardR.Msg2
            .TrackData = osnR.cardR.TrackData
            .Gift = osnR.cardR.Gift
            .Junmun = osnR.cardR.Junmun
            .Sugi = osnR.cardR.Sugi
        End With

        auth_amount = osnR2.cardR.Amount
        m_moudleCheck = pelnodexModCommon.modCommon.DllReflection("pelnodexCardAuth.dll", "clsCardAuth")

        saupCheck = Trim(WSREC.Setup234)
        ' This Select has no Case Else. For any setting other than "3", "4" or "5", no cancel is
        ' sent, resultString stays empty, and the function returns False without a message.
        Select Case saupCheck
            Case "3", "4"
                ' Left(prevOkymd, 8) takes the date part of the 14-character stamp built at
                ' approval. For example, "20yymmddhhmmss" becomes "20yymmdd".
                m_moudleCheck.KOCES_CardCancelSet(CurrentUser, osnR2.Saup, osnR2.cardR.Halbu, Left(osnR2.cardR.prevOkymd, 8), osnR2.cardR.prevAuthNum, auth_amount, osnR2.cardR.TrackData, resultString)

            Case "5"
                ' Mode "2" with the previous auth number makes NP_CardSet do a cancel. The Saup,
                ' Duty and Halbu values are read from osnR here, not from osnR2.
                pelnodexModCommon.modCommon.Ref.PelnodexCardAuth.NP_CardSet(CurrentUser, osnR.Saup, "2", auth_amount, resultString, osnR.Duty, osnR.cardR.Halbu, False, "0", osnR2.cardR.prevAuthNum)
        End Select

        m_moudleCheck = Nothing

        isSuccess = False
        resultSplit = Split(resultString, "|")

        ' The raw reply is written to the error log before parsing, whether the cancel succeeded
        ' or not.
        ErrLog2(resultString, False)

        If Trim(resultString) <> "" Then

            ' These success rules are the same as in cardAuthSend: "000" for settings starting
            ' with "2", "0000" otherwise. For setting "5", the reply code decides alone.
            If Left(WSREC.Setup234, 1) = "2" And resultSplit(0) = "000" Then ' 2:CR 카드승인완료 
                isSuccess = True
            End If

            If Left(WSREC.Setup234, 1) <> "2" And resultSplit(0) = "0000" Then
                isSuccess = True
            End If

            If Left(WSREC.Setup234, 1) = "5" Then
                If resultSplit(0) = "0" Then
                    isSuccess = False
                Else
                    With osnR2.cardR
                        .cardNO = Left(resultSplit(1), 16)
                        .endTerm = Mid(resultSplit(1), 18, 4)
                        .cardNm = resultSplit(2)
                        .AuthDate = resultSplit(3)
                        .AuthNum = resultSplit(4)
                        .Balgub = resultSplit(5)
                        .balgubMyung = resultSplit(6)
                        .Meaib = resultSplit(7)
                        .meaibMyung = resultSplit(8)
                        .cardInfo = resultSplit(9)
                    End With
                    isSuccess = True
                End If
            Else

                ' As in cardAuthSend, a blank or short auth number in field 4 turns a success code
                ' into a failure.
                If Trim(resultSplit(4)) = "" Or Len(resultSplit(4)) < 3 Then
                    isSuccess = False
                End If
                With osnR2.cardR
                    .cardNO = Left(resultSplit(1), 16)
                    .endTerm = Mid(resultSplit(1), 18, 4)
                    .cardNm = resultSplit(2)
                    .AuthDate = Left(Format(Date.Now, "yyyy"), 2) & resultSplit(3) & Format(Date.Now, "HHmmss")
                    .AuthNum = resultSplit(4)
                    .Halbu = resultSplit(5) 'Case "2"
                    .memberNum = resultSplit(6)
                    .ddCflag = resultSplit(7)
                    .ddcNumber = resultSplit(8)
                    .resMsg = resultSplit(9)
                    .Balgub = resultSplit(10)
                    .balgubMyung = resultSplit(11)
                    .Meaib = resultSplit(12)
                    .meaibMyung = resultSplit(13)
                    .Notice = resultSplit(14)
                    .ocbResCode = resultSplit(15)
                    .broadMsg = resultSplit(16)
                    .acctType = resultSplit(17)
                    .smCode = resultSplit(18)

                    .custID = resultSplit(19) 'kbn
                    .Draft = resultSplit(20)
                    .Tax = resultSplit(21)
                    .servFee = resultSplit(22)
                    .track21 = resultSplit(24)
                    .track22 = resultSplit(25)
                    .cardInfo = resultSplit(26)
                    .Msg1 = resultSplit(27)
                    .customName = resultSplit(28)
                    .Msg2 = resultSplit(29)
                    .TrackData = resultSplit(30) 'CASE "U"
                    .Gift = resultSplit(31) 'Case "V"
                    .Junmun = resultSplit(32) 'Case "W"
                End With
            End If

            If isSuccess = True Then

                With osnR2.cardR
                    ' vanGu is not part of the UPDATE below. It is kept on osnR2.cardR, which
                    ' cardLogTableInsert receives.
                    .vanGu = Trim(WSREC.Setup234)

                    ' Sets the cancel flag and the new auth number and date, and stores the
                    ' original approval beside them. Because the WHERE requires ca_cancel = '0', a
                    ' row that is already cancelled is not matched again.
                    sqlStr = ""
                    sqlStr &= " UPDATE card SET "
                    sqlStr &= "        ca_cancel = '1', "
                    sqlStr &= "        ca_authnum = '" & .AuthNum & "', "
                    sqlStr &= "        ca_authdate = '" & .AuthDate & "', "

                    sqlStr &= "        ca_prevauthnum = '" & .prevAuthNum & "', "
                    sqlStr &= "        ca_prevokymd = '" & .prevOkymd & "', " '원승인일자
                    sqlStr &= "        ca_junmun = '" & .Junmun & "' " '전문

                    sqlStr &= " WHERE ca_cancel ='0' "
                    sqlStr &= "   AND ca_ymd = '" & .Ymd & "' "
                    sqlStr &= "   AND ca_number = '" & .Number & "' "
                    sqlStr &= "   AND ca_saup = '" & .Saup & "' "
                    sqlStr &= "   AND ca_weibgu = '" & .Weibgu & "' "
                    sqlStr &= "   AND ca_chart = '" & .Chart & "' "
                    sqlStr &= "   AND ca_yuhyung ='" & .Yuhyung & "' "
                    sqlStr &= "   AND ca_jinchal  ='" & .Jinchal & "' "
                    ' The row is found by its key fields together with the original auth number,
                    ' the original date and the installment value. If any of these differ from the
                    ' stored row, no row is updated.
                    sqlStr &= "   AND ca_authnum = '" & .prevAuthNum & "' "
                    sqlStr &= "   AND ca_authdate = '" & .prevOkymd & "' "
                    sqlStr &= "   AND ca_halbu = '" & .Halbu & "' "

                    pelnodexModCommon.modCommon.My_EXECUTE(pelnodexModCommon.modCommon.myCon, sqlStr, WSREC.DBDir)

                    ' The card amount moves into cash on the receipt row. For example, sn_cash
                    ' 10000 and a Card of 30000 become sn_cash 40000 and sn_card 0. The row is
                    ' found by osnR.Auto, Chart and Ymd, and the table name comes from the caller.
                    If notSnUpdate = False Then

                        sqlStr = ""
                        sqlStr &= " UPDATE " & snTbl & " SET  "
                        sqlStr &= " sn_cash = sn_cash + " & osnR.Card & ", "
                        sqlStr &= " sn_card = 0 "
                        sqlStr &= " WHERE sn_auto = " & osnR.Auto & " "
                        sqlStr &= " AND sn_chart = '" & osnR.Chart & "' "
                        sqlStr &= " AND sn_ymd = '" & osnR.Ymd & "' "

                        pelnodexModCommon.modCommon.My_EXECUTE(pelnodexModCommon.modCommon.myCon, sqlStr, WSREC.DBDir)

                    End If

                    ' A log row is written with the cancelled row's key fields and the codes "3"
                    ' and "U-C". Then the full cancel record, with the new and the original
                    ' approval, is added to the card log table.
                    snLogSave("3", .Saup, .Weibgu, .Chart, .Yuhyung, .Jinchal, .Ymd, .Number, "U-C")
                    cardLogTableInsert(osnR2.cardR)

                    ' A receipt is printed with type "C" only for settings other than "3", "4" and
                    ' "5", the same rule as for approvals.
                    Select Case Trim(WSREC.Setup234)
                        Case "3", "4", "5"
                        Case Else
                            CardInfomation_Print("C", osnR)
                    End Select

                End With

            Else
                ' Setting "5" shows its error text from field 1 with null characters removed. The
                ' other settings read field 14.
                If Trim(WSREC.Setup234) = "5" Then
                    Msg("카드취소승인시 오류가 발생하였습니다.!!" + vbCrLf +
                               "오류내용:" + resultSplit(1).Replace(vbNullChar, "").Trim, MessageBoxButtons.OK, 1, "")
                Else
                    MsgBox("카드취소승인시 오류가 발생하였습니다.!!" + vbCrLf +
                               "오류내용:" + resultSplit(14),
                               MsgBoxStyle.Information,
                               "예 시 정 보 (주)")
                End If
            End If
        End If
        cardAuthCancel = isSuccess
    End Function

    Public Sub CardInfomation_Print(ByVal Gubun As String, ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord)

        On Error GoTo L

        Exit Sub

L:
        On Error GoTo 0
        MsgBox("영수증 인쇄 불가! 프린터를 점검해 주세요.",
           MsgBoxStyle.Information,
           "예 시 정 보 (주)")

Exit_Error:

    End Sub

    Public Sub KOCESCardInfomation_Print(ByVal Gubun As String, ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord)

L:


Exit_Error:

    End Sub

End Module

' Prints patient receipts from a yongsuPrintRecord in two styles. printTypeG makes one page per
' requested copy: it sets the record's copy label and passes the record and a fixed drawing box to
' printDataTypeB. printTypeD writes a text receipt line by line to a file named "영수증" and closes
' it. The header, the item rows, the payment lines and the footer go out in a fixed order, and raw
' control-character lines are placed between the sections. Any runtime error in printTypeD shows a
' message box with the error number and text.
Option Strict Off

Imports DevComponents.DotNetBar2
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.OleDb
Imports pelnodexModCommon

Partial Module modYoungsuPrint

    Private Sub printTypeG(ByVal ypR As yongsuPrintRecord, ByVal Pages As Integer, ByVal prtDev As String)
        Dim i As Integer
        Dim StartX As Integer
        Dim StartY As Integer
        Dim EndX As Integer
        Dim EndY As Integer

        ' The box bounds are the same for every page, so every copy uses the same layout.
        StartX = 15
        StartY = 25
        EndX = 200
        EndY = 285

        For i = 1 To Pages
            ' Odd pages get the recipient's-copy label and even pages get the supplier's-copy
            ' label. For example, Pages = 3 gives recipient, supplier, recipient. Pages of zero or
            ' less prints nothing.
            If (i Mod 2) = 0 Then
                ypR.printMessage = "공급자보관용"
            Else
                ypR.printMessage = "공급받는자보관용"
            End If
            Call printDataTypeB(ypR, StartX, StartY, EndX, EndY)
        Next i
    End Sub

    Private Sub printTypeD(ByVal ypR As yongsuPrintRecord, ByVal Pages As Integer, ByVal prtDev As String)
        On Error GoTo Error_Renamed

        Dim i As Integer
        Dim j As Integer

        ' FreeFile returns an unused file number. Output mode creates the file or overwrites it,
        ' and the file name has no directory, so the file is placed relative to the current
        ' directory.
        j = FreeFile()
        FileOpen(j, "영수증", OpenMode.Output, OpenAccess.Write)

        PrintLine(j, Chr(17))
        PrintLine(j, Chr(19))
        ' Only "2" (outpatient) and "1" (inpatient) print a title, and any other type prints none.
        ' The "1" test compares the value without Trim. For inpatients, itGubun "2" selects the
        ' discharge title and any other value selects the interim title.
        If Trim(ypR.InsuranceType) = "2" Then
            PrintLine(j, "   【 외래 진료비 계산서영수증 】")
        ElseIf ypR.InsuranceType = "1" Then
            If Trim(ypR.itGubun) = "2" Then
                PrintLine(j, "  【 입원(퇴원)진료비 계산서영수증 】")
            Else
                PrintLine(j, "  【 입원(중간)진료비 계산서영수증 】")
            End If
        End If
        ' The payment-copy heading takes priority. If it is not used, a blank line stands in when
        ' there is no cash approval number.
        If ypR.napbuChecked = True Then
            PrintLine(j, "                           < 납 부 용 >")
        Else
            If Trim(ypR.cashAuthNum) <> "" Then
                PrintLine(j, "          현금【소득공제】")
            Else
                PrintLine(j, "")
            End If
        End If
        ' The card-slip heading depends only on the card approval number, so it can print
        ' alongside either heading above.
        If Trim(ypR.cardAuthNum) <> "" Then
            PrintLine(j, "           카드 매출 전표")
        End If
        PrintLine(j, "환자등록번호   " & ypR.Chart & " - " & ypR.TreatmentType & "(" & ypR.yuhyungName & " " & ypR.jongblName & ")")
        PrintLine(j, "환 자  성 명   " & Trim(ypR.Suname))
        PrintLine(j, "진 료  기 간   " & Trim(ypR.Term))
        ' "1" marks a holiday and "2" marks night. Any other value prints only the label.
        Select Case Trim(ypR.Gonghyu)
            Case "1"
                PrintLine(j, "야간(공휴일) 공휴일")
            Case "2"
                PrintLine(j, "야간(공휴일) 야  간")
            Case Else
                PrintLine(j, "야간(공휴일)")
        End Select
        PrintLine(j, "진 료  과 목   " & Trim(ypR.kwaMyung))
        PrintLine(j, "질병군 (DRG)   " & Trim(ypR.drgCode))
        PrintLine(j, "병        실   " & Trim(ypR.bsCode))

        PrintLine(j, "영수증 번 호   " & Trim(ypR.yNumber))
        PrintLine(j, "----------------------------------------")
        PrintLine(j, Chr(17))
        PrintLine(j, Chr(19))
        PrintLine(j, "항    목    요양급여(1+2)     비급여(3)")
        PrintLine(j, "----------------------------------------")
        PrintLine(j, "진 찰 료 " & ypR.bohumR(1) & ypR.bigupR(1))
        PrintLine(j, "입 원 료 " & ypR.bohumR(2) & ypR.bigupR(2))
        PrintLine(j, "식    대 " & ypR.bohumR(3) & ypR.bigupR(3))
        PrintLine(j, "투약조제 " & ypR.bohumR(4) & ypR.bigupR(4))
        PrintLine(j, "주 사 료 " & ypR.bohumR(5) & ypR.bigupR(5))
        PrintLine(j, "마 취 료 " & ypR.bohumR(6) & ypR.bigupR(6))
        PrintLine(j, "처치수술 " & ypR.bohumR(9) & ypR.bigupR(9))
        PrintLine(j, "검 사 료 " & ypR.bohumR(10) & ypR.bigupR(10))
        PrintLine(j, "방사선료 " & ypR.bohumR(11) & ypR.bigupR(11))
        PrintLine(j, "치료재료 " & ypR.bohumR(15) & ypR.bigupR(15))
        PrintLine(j, "전액본인 " & ypR.bohumR(18) & ypR.bigupR(18))
        ' These optional rows print only when at least one of the two amounts at that index is
        ' non-blank.
        If Trim(ypR.bohumR(7)) <> "" Or Trim(ypR.bigupR(7)) <> "" Then
            PrintLine(j, "이학요법 " & ypR.bohumR(7) & ypR.bigupR(7))
        End If
        If Trim(ypR.bohumR(8)) <> "" Or Trim(ypR.bigupR(8)) <> "" Then
            PrintLine(j, "정신요법 " & ypR.bohumR(8) & ypR.bigupR(8))
        End If
        If Trim(ypR.bohumR(12)) <> "" Or Trim(ypR.bigupR(12)) <> "" Then
            PrintLine(j, "CT진단료 " & ypR.bohumR(12) & ypR.bigupR(12))
        End If
        If Trim(ypR.bohumR(13)) <> "" Or Trim(ypR.bigupR(13)) <> "" Then
            PrintLine(j, "MRI진단료" & ypR.bohumR(13) & ypR.bigupR(13))
        End If
        If Trim(ypR.bohumR(14)) <> "" Or Trim(ypR.bigupR(14)) <> "" Then
            PrintLine(j, "초 음 파 " & ypR.bohumR(14) & ypR.bigupR(14))
        End If
        If Trim(ypR.bohumR(16)) <> "" Or Trim(ypR.bigupR(16)) <> "" Then
            PrintLine(j, "보철교정 " & ypR.bohumR(16) & ypR.bigupR(16))
        End If
        If Trim(ypR.bohumR(17)) <> "" Or Trim(ypR.bigupR(17)) <> "" Then
            PrintLine(j, "수 혈 료 " & ypR.bohumR(17) & ypR.bigupR(17))
        End If

        ' Index 20 gets one of three labels. Both setups "Y" gives the combined label. Setup238
        ' alone gives the palliative-care label. Anything else gives the long-term-care label,
        ' including the case where only Setup104 is "Y".
        If Trim(ypR.bohumR(20)) <> "" Or Trim(ypR.bigupR(20)) <> "" Then

            '2022-03-22
            If UCase(WSREC.Setup238) = "Y" And UCase(WSREC.Setup104) = "Y" Then
                PrintLine(j, "장기/완화 " & ypR.bohumR(20) & ypR.bigupR(20))
            Else
                '완화의료-------------------------------
                If UCase(WSREC.Setup238) = "Y" Then
                    PrintLine(j, "완화의료 " & ypR.bohumR(20) & ypR.bigupR(20))
                    '장기요양-------------------------------
                Else
                    PrintLine(j, "장기요양 " & ypR.bohumR(20) & ypR.bigupR(20))
                End If
            End If
        End If

        ' The two rows at indexes 21 and 22 print only when the module-level yongsuType is 4 and
        ' the receipt is inpatient. They print even when their amounts are blank.
        If yongsuType = 4 And ypR.InsuranceType = "1" Then
            PrintLine(j, "한)시술료 " & ypR.bohumR(21) & ypR.bigupR(21))
            PrintLine(j, "한)물리치료 " & ypR.bohumR(22) & ypR.bigupR(22))
        End If

        PrintLine(j, "----------------------------------------")
        PrintLine(j, Chr(17))
        PrintLine(j, Chr(19))
        ' Index 24 holds the total row, 25 the patient's share and 27 the insurer's share.
        PrintLine(j, "    계   " & ypR.bohumR(24) & ypR.bigupR(24))
        PrintLine(j, "----------------------------------------")
        PrintLine(j, "본인부담1" & ypR.bohumR(25) & ypR.bigupR(25))
        PrintLine(j, "보험부담2" & ypR.bohumR(27) & ypR.bigupR(27))
        PrintLine(j, "진료 총액" & ypR.ChongKumak)
        PrintLine(j, "환자 부담" & ypR.bonKumak)
        PrintLine(j, "기납 금액" & ypR.kiTotal)
        PrintLine(j, "----------------------------------------")
        PrintLine(j, Chr(17))
        PrintLine(j, Chr(19))

        PrintLine(j, Chr(17))

        PrintLine(j, Chr(19))
        ' The card, cash-receipt, cash and total amounts are appended as they stand, without Trim.
        PrintLine(j, "카드 금액" & ypR.cardKumak)
        PrintLine(j, "현금 영수" & ypR.CashYongKumak)
        PrintLine(j, "현금 금액" & ypR.cashKumak)
        PrintLine(j, "합     계" & ypR.sunapKumak)
        ' A cashYongGubun other than "1" or "0" prints no cash-receipt approval line, but the
        ' identity line below still prints.
        If Trim(ypR.cashAuthNum) <> "" And Trim(ypR.cashYongGubun) = "1" Then
            PrintLine(j, "현금영수증  (지출증빙)승인번호) " & ypR.cashAuthNum)
        ElseIf Trim(ypR.cashAuthNum) <> "" And Trim(ypR.cashYongGubun) = "0" Then
            PrintLine(j, "현금영수증  (소득공제)승인번호) " & ypR.cashAuthNum)
        End If
        ' The identity line follows any non-blank cash approval number, whatever the cash receipt
        ' type is.
        If Trim(ypR.cashAuthNum) <> "" Then
            PrintLine(j, "신분확인 ) " & Trim(ypR.sinbunNum))
        End If
        ' The card block needs only the approval number. The card number and instalment text are
        ' trimmed, while the approval number is bracketed as given.
        If Trim(ypR.cardAuthNum) <> "" Then
            PrintLine(j, "----------------------------------------")
            PrintLine(j, "카 드 번 호)  " & Trim(ypR.cardNO))
            PrintLine(j, "승 인 번 호)  [" & ypR.cardAuthNum & "] ")
            PrintLine(j, "할 부 개 월) " & Trim(ypR.cardMonthMessage))
        End If

        ' The free-text section is gated on Chamgo, but its lines come from the Chamgos array. A
        ' Chamgos with upper bound 0 prints the heading and no lines, and blank elements are
        ' skipped.
        If Trim(ypR.Chamgo) <> "" Then
            PrintLine(j, "----------------------------------------")
            PrintLine(j, "*요양기관 임의활용공간 ☞")

            If UBound(ypR.Chamgos) > 0 Then
                For i = 0 To UBound(ypR.Chamgos)
                    If Trim(ypR.Chamgos(i)) <> "" Then
                        PrintLine(j, " " & ypR.Chamgos(i))
                    End If
                Next
            End If
        End If
        PrintLine(j, "----------------------------------------")
        PrintLine(j, "사업번호 " & Trim(ypR.saupNO))
        ' Only the first 30 characters of the address are kept before trimming.
        PrintLine(j, "사업소재 " & Trim(Mid(ypR.hosJuso, 1, 30)))
        PrintLine(j, "상    호 " & Trim(ypR.hosName))
        PrintLine(j, "성    명 " & Trim(ypR.HospitalRepresentative) & "       (서명)")
        ' Val turns the payment date string into a number, and the format splits its digits into
        ' groups of 4, 2 and 2. A non-numeric string gives 0, which prints as all zeros.
        PrintLine(j, "발 행 일 " & Format(Val(ypR.PaymentDate), "0000년 00월 00일"))
        PrintLine(j, "")
        PrintLine(j, "* 이 계산서·영수증은 소득세법상 의료비")
        PrintLine(j, "  또는 조세특례제한법상 현금영수증(현금")
        PrintLine(j, "  영수증 승인번호가 기재된 경우 )공제신")
        PrintLine(j, "  청에 사용할 수 있습니다.다만,지출증빙")
        PrintLine(j, "  용으로 발급된 현금영수증(지출증빙)은")
        PrintLine(j, "  공제신청에 사용할 수 없습니다.")
        PrintLine(j, "* 이 계산서·영수증에 대한 세부내역을 ")
        PrintLine(j, "  요구할 수 있습니다.")
        PrintLine(j, "* 전액본인부담금이란 국민건강보험법시행")
        PrintLine(j, "  규칙 별표 5의 규정에 의한 요양급여비용")
        PrintLine(j, "  의 본인전액부담항목비용을 말합니다.")
        PrintLine(j, "")
        PrintLine(j, "알림-현금영수증 문의 ☎ 1544-2020")
        PrintLine(j, "   인터넷홈페이지 http://현금영수증.kr")
        PrintLine(j, Chr(17))
        PrintLine(j, Chr(19))
        PrintLine(j, "★ 이 영수증은 재발행되지 않습니다.")
        PrintLine(j, "----------------------------------------")
        ' Six blank lines are written before the closing control sequence, and then the file is
        ' closed.
        PrintLine(j, "")
        PrintLine(j, "")
        PrintLine(j, "")
        PrintLine(j, "")
        PrintLine(j, "")
        PrintLine(j, "")
        PrintLine(j, Chr(27) & "P" & Chr(0))

        FileClose(j)

        ' The handler is switched off before the normal exit, so a later error is not routed to
        ' the label.
        On Error GoTo 0

        Exit Sub

' Error handling is switched off on entry, so an error raised by the message box or the close goes
' to the caller instead of looping back here.
Error_Renamed: On Error GoTo 0

        MsgBox("영수증출력중 오류가 발생하였습니다.!!" & vbCrLf & vbCrLf & " 오류 내용 : (" & Err.Number & ") " & Err.Description, vbInformation, "샘 플 컴 퍼 니 (주)")
        FileClose(j)
    End Sub
End Module

' Prints a hospital bill receipt as lines of text over a serial port and holds the helpers that go
' with it. printTypeF opens the port, sends each text line with WriteLine, and mixes in control
' sequences built by SetCommand from hex strings. logoLoad reads an image stored in the setup
' table. pageSetupRead reads the receipt grid size and margins, with fallbacks. hprintType3_2019
' is a PrintPage handler: it labels each copy by page parity and draws through module-level state
' (_drawPrinter, _printRecord, pPage), which must be set up before printing starts.
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon

Partial Module modYoungsuPrint

    Private Sub printTypeF(ByVal ypR As yongsuPrintRecord, ByVal Pages As Int32, ByVal prtDev As String)
        Dim SerialPort As System.IO.Ports.SerialPort = New System.IO.Ports.SerialPort
        Dim aa As Integer
        Dim myform As New frmYongsu
        ' Only the fourth character of prtDev is used, so "COM3" gives port COM3.
        SerialPort.PortName = "COM" & Mid(prtDev, 4, 1)
        SerialPort.BaudRate = 9600
        SerialPort.Parity = System.IO.Ports.Parity.None
        SerialPort.DataBits = 8
        SerialPort.StopBits = System.IO.Ports.StopBits.One
        SerialPort.Encoding = System.Text.Encoding.GetEncoding(949) ' the printer takes Korean text in code page 949

        ' Open throws if the port is missing or busy, and then nothing is sent.
        SerialPort.Open()

        ' WriteLine adds a newline after the command characters as well, so each command also ends
        ' a line.
        SerialPort.WriteLine(SetCommand("1B6101"))
        SerialPort.WriteLine(SetCommand("1B2120")) '폰트크기

        SerialPort.WriteLine(Space(3))
        ' InsuranceType "2" picks the outpatient title. Any other value picks one of two inpatient
        ' titles, chosen by whether itGubun is "2".
        If Trim(ypR.InsuranceType) = "2" Then
            SerialPort.WriteLine("외래 진료비 계산서영수증")
        Else
            If Trim(ypR.itGubun) = "2" Then
                SerialPort.WriteLine("입원(퇴원)진료비 계산서영수증")
            Else
                SerialPort.WriteLine("입원(중간)진료비 계산서영수증")
            End If
        End If
        ' A payment copy prints its own tag. Otherwise a cash line appears when a cash approval
        ' number exists, followed by a blank line.
        If ypR.napbuChecked = True Then
            SerialPort.WriteLine(" < 납 부 용 >")
        Else
            If Trim(ypR.cashAuthNum) <> "" Then
                SerialPort.WriteLine("현금(소득공제)")
            End If
            SerialPort.WriteLine("")
        End If
        If Trim(ypR.cardAuthNum) <> "" Then SerialPort.WriteLine("카드 매출 전표")

        SerialPort.WriteLine(SetCommand("1B2100"))
        SerialPort.WriteLine(SetCommand("1B6130"))
        SerialPort.WriteLine("환자등록번호: " & Trim(ypR.Chart) & " - " & ypR.TreatmentType & "(" & ypR.yuhyungName & "-" & ypR.jongblName & ")")
        SerialPort.WriteLine("성  명: " & Trim(ypR.Suname) & "   진료과목:  " & ypR.kwaMyung)
        SerialPort.WriteLine("진료 기간 : " & Trim(ypR.Term))
        ' Gonghyu "1" and "2" add a holiday or night line. Any other value adds nothing.
        Select Case Trim(ypR.Gonghyu)
            Case "1"
                SerialPort.WriteLine("야간(공휴일)" & Space(3) & "공휴일")
            Case "2"
                SerialPort.WriteLine("야간(공휴일)" & Space(1) & "야  간")
        End Select

        If Trim(ypR.drgCode) <> "" Or Trim(ypR.bsCode) <> "" Then
            SerialPort.WriteLine("질병군(DRG): " & Trim(ypR.drgCode) & "   병   실" & Trim(ypR.bsCode))
        End If
        SerialPort.WriteLine("영수증번호 : " & Trim(ypR.yNumber))

        SerialPort.WriteLine("------------------------------------------------")
        SerialPort.WriteLine("항    목       요양급여(1+2)         비급여(3)")
        SerialPort.WriteLine("------------------------------------------------")
        ' The consultation row always prints. Every other row prints only when its insured or
        ' non-insured amount is non-blank. The two amounts are joined with no separator, so column
        ' alignment depends on padding already in the strings.
        SerialPort.WriteLine("진 찰 료 " & ypR.bohumR(1) & ypR.bigupR(1))
        If Trim(ypR.bohumR(2)) <> "" Or Trim(ypR.bigupR(2)) <> "" Then SerialPort.WriteLine("입 원 료 " & ypR.bohumR(2) & ypR.bigupR(2))
        If Trim(ypR.bohumR(3)) <> "" Or Trim(ypR.bigupR(3)) <> "" Then SerialPort.WriteLine("식    대 " & ypR.bohumR(3) & ypR.bigupR(3))
        If Trim(ypR.bohumR(4)) <> "" Or Trim(ypR.bigupR(4)) <> "" Then SerialPort.WriteLine("투약조제 " & ypR.bohumR(4) & ypR.bigupR(4))
        If Trim(ypR.bohumR(5)) <> "" Or Trim(ypR.bigupR(5)) <> "" Then SerialPort.WriteLine("주 사 료 " & ypR.bohumR(5) & ypR.bigupR(5))
        If Trim(ypR.bohumR(6)) <> "" Or Trim(ypR.bigupR(6)) <> "" Then SerialPort.WriteLine("마 취 료 " & ypR.bohumR(6) & ypR.bigupR(6))
        If Trim(ypR.bohumR(9)) <> "" Or Trim(ypR.bigupR(9)) <> "" Then SerialPort.WriteLine("처치수술 " & ypR.bohumR(9) & ypR.bigupR(9))
        If Trim(ypR.bohumR(10)) <> "" Or Trim(ypR.bigupR(10)) <> "" Then SerialPort.WriteLine("검 사 료 " & ypR.bohumR(10) & ypR.bigupR(10))
        If Trim(ypR.bohumR(11)) <> "" Or Trim(ypR.bigupR(11)) <> "" Then SerialPort.WriteLine("방사선료 " & ypR.bohumR(11) & ypR.bigupR(11))
        If Trim(ypR.bohumR(15)) <> "" Or Trim(ypR.bigupR(15)) <> "" Then SerialPort.WriteLine("치료재료 " & ypR.bohumR(15) & ypR.bigupR(15))
        If Trim(ypR.bohumR(18)) <> "" Or Trim(ypR.bigupR(18)) <> "" Then SerialPort.WriteLine("전액본인 " & ypR.bohumR(18) & ypR.bigupR(18))
        If Trim(ypR.bohumR(7)) <> "" Or Trim(ypR.bigupR(7)) <> "" Then SerialPort.WriteLine("이학요법 " & ypR.bohumR(7) & ypR.bigupR(7))
        If Trim(ypR.bohumR(8)) <> "" Or Trim(ypR.bigupR(8)) <> "" Then SerialPort.WriteLine("정신요법 " & ypR.bohumR(8) & ypR.bigupR(8))
        If Trim(ypR.bohumR(12)) <> "" Or Trim(ypR.bigupR(12)) <> "" Then SerialPort.WriteLine("CT진단료 " & ypR.bohumR(12) & ypR.bigupR(12))
        If Trim(ypR.bohumR(13)) <> "" Or Trim(ypR.bigupR(13)) <> "" Then SerialPort.WriteLine("MRI진단료" & ypR.bohumR(13) & ypR.bigupR(13))
        If Trim(ypR.bohumR(14)) <> "" Or Trim(ypR.bigupR(14)) <> "" Then SerialPort.WriteLine("초 음 파 " & ypR.bohumR(14) & ypR.bigupR(14))
        If Trim(ypR.bohumR(16)) <> "" Or Trim(ypR.bigupR(16)) <> "" Then SerialPort.WriteLine("보철교정 " & ypR.bohumR(16) & ypR.bigupR(16))
        If Trim(ypR.bohumR(17)) <> "" Or Trim(ypR.bigupR(17)) <> "" Then SerialPort.WriteLine("수 혈 료 " & ypR.bohumR(17) & ypR.bigupR(17))
        ' Row 20's label comes from two WSREC settings. If both are "Y" it prints a combined
        ' label, if only Setup238 is "Y" it prints the palliative label, and otherwise it prints
        ' the long-term care label.
        If Trim(ypR.bohumR(20)) <> "" Or Trim(ypR.bigupR(20)) <> "" Then
            If UCase(WSREC.Setup238) = "Y" And UCase(WSREC.Setup104) = "Y" Then
                SerialPort.WriteLine("장기/완화" & ypR.bohumR(20) & ypR.bigupR(20))
            Else
                If UCase(WSREC.Setup238) = "Y" Then
                    SerialPort.WriteLine("완화의료 " & ypR.bohumR(20) & ypR.bigupR(20))
                Else
                    SerialPort.WriteLine("장기요양 " & ypR.bohumR(20) & ypR.bigupR(20))
                End If
            End If

        End If
        ' These two rows print, even when blank, only when yongsuType is 4 and the insurance type
        ' is "1".
        If yongsuType = 4 And Trim(ypR.InsuranceType) = "1" Then
            SerialPort.WriteLine("한)시술료 " & ypR.bohumR(21) & ypR.bigupR(21))
            SerialPort.WriteLine("한)물리치료 " & ypR.bohumR(22) & ypR.bigupR(22))
        End If

        SerialPort.WriteLine("------------------------------------------------")
        ' Rows 24, 25 and 27 carry the totals and always print, whatever their content.
        SerialPort.WriteLine("    계   " & ypR.bohumR(24) & ypR.bigupR(24))
        SerialPort.WriteLine("------------------------------------------------")
        SerialPort.WriteLine("본인부담1" & ypR.bohumR(25) & ypR.bigupR(25))
        SerialPort.WriteLine("보험부담2" & ypR.bohumR(27) & ypR.bigupR(27))
        SerialPort.WriteLine("진료 총액" & ypR.ChongKumak)
        SerialPort.WriteLine("환자 부담" & ypR.bonKumak)
        SerialPort.WriteLine("기납 금액" & ypR.kiTotal)
        SerialPort.WriteLine("------------------------------------------------")

        ' Each payment-method line prints only when its amount string is non-blank.
        If Trim(ypR.cardKumak) <> "" Then SerialPort.WriteLine("카드 금액" & ypR.cardKumak)
        If Trim(ypR.CashYongKumak) <> "" Then SerialPort.WriteLine("현금 영수증" & ypR.CashYongKumak)
        If Trim(ypR.cashKumak) <> "" Then SerialPort.WriteLine("현금 금액" & ypR.cashKumak)

        SerialPort.WriteLine(SetCommand("1B2120")) '폰트크기
        SerialPort.WriteLine("합   계" & ypR.sunapKumak)

        SerialPort.WriteLine(SetCommand("1B2100"))
        ' cashYongGubun "1" and "0" choose the expense-proof or income-deduction label. Any other
        ' value prints no approval line, though the identification line below still prints.
        If Trim(ypR.cashAuthNum) <> "" And Trim(ypR.cashYongGubun) = "1" Then
            SerialPort.WriteLine("------------------------------------------------")
            SerialPort.WriteLine("현금영수증 (지출증빙) 승인번호: " & ypR.cashAuthNum)
        ElseIf Trim(ypR.cashAuthNum) <> "" And Trim(ypR.cashYongGubun) = "0" Then
            SerialPort.WriteLine("------------------------------------------------")
            SerialPort.WriteLine("현금영수증 (소득공제) 승인번호: " & ypR.cashAuthNum)
        End If

        If Trim(ypR.cashAuthNum) <> "" Then SerialPort.WriteLine("신분확인: " & ypR.sinbunNum)
        If Trim(ypR.cardAuthNum) <> "" Then

            SerialPort.WriteLine("------------------------------------------------")
            SerialPort.WriteLine("카 드 번 호:  " & Trim(ypR.cardNO))
            SerialPort.WriteLine("승 인 번 호:  " & "[" & Trim(ypR.cardAuthNum) & "] ")
            SerialPort.WriteLine("할 부 개 월: " & Trim(ypR.cardMonthMessage))
        End If

        If Trim(ypR.Chamgo) <> "" Then
            SerialPort.WriteLine("------------------------------------------------")
            SerialPort.WriteLine("*요양기관 임의활용공간 ☞")
            ' The note lines print only when Chamgos has at least two entries (UBound above 0),
            ' and blank entries are skipped.
            If UBound(ypR.Chamgos) > 0 Then
                ' None of the note lines print when Chamgo is blank.
                For aa = 0 To UBound(ypR.Chamgos)
                    If Trim(ypR.Chamgos(aa)) <> "" Then SerialPort.WriteLine(" " & Trim(ypR.Chamgos(aa)))
                Next
            End If
        End If

        SerialPort.WriteLine("------------------------------------------------")
        SerialPort.WriteLine("사업자  번호  " & Trim(ypR.saupNO))
        ' Only the first 30 characters of the address are printed.
        SerialPort.WriteLine("사업장소재지  " & Trim(Mid(ypR.hosJuso, 1, 30)))
        SerialPort.WriteLine("")
        SerialPort.WriteLine("상    호 " & Trim(ypR.hosName))
        SerialPort.WriteLine("성    명 " & Trim(ypR.HospitalRepresentative) & "   (서명)")
        ' Val turns PaymentDate into a number, and the format splits an eight-digit value into 4,
        ' 2 and 2 digits around the year, month and day units.
        SerialPort.WriteLine("발 행 일 " & Format(Val(ypR.PaymentDate), "0000년 00월 00일"))
        SerialPort.WriteLine("")
        SerialPort.WriteLine("* 이 계산서·영수증은 소득세법상 의료비 또는 조   세특례제한법상 현금영수증(현금영수증 승인번호   가 기재된 경우 )공제신청에 사용할 수 있습니다.  다만,지출증빙용으로 발급된 현금영수증(지출증빙  )은 공제신청에 사용할 수 없습니다.")
        SerialPort.WriteLine("* 이 계산서·영수증에 대한 세부내역을 요구할수    있습니다.")
        SerialPort.WriteLine("* 전액본인부담금이란 국민건강보험법 시행규칙      별표 5의 규정에 의한 요양급여비용의 본인전액    부담항목 비용을 말합니다.")
        SerialPort.WriteLine("")
        SerialPort.WriteLine("알림-현금영수증 문의 ☎ 1544-2020")
        SerialPort.WriteLine("인터넷홈페이지 http://현금영수증.kr")
        SerialPort.WriteLine("** 이 영수증은 재발행되지 않습니다.")
        SerialPort.WriteLine("------------------------------------------------")
        ' Five blank lines move the printout past the last text before the final command is sent.
        SerialPort.WriteLine("")
        SerialPort.WriteLine("")
        SerialPort.WriteLine("")
        SerialPort.WriteLine("")
        SerialPort.WriteLine("")
        SerialPort.WriteLine(SetCommand("1B69"))
        SerialPort.WriteLine(" ")
        SerialPort.Close()
        SerialPort = Nothing
        myform = Nothing
    End Sub
    Private Sub printTypeS(ByVal ypR As yongsuPrintRecord, ByVal Pages As Int32, ByVal prtDev As String)

    End Sub
    ''' <summary>
    ''' Returns True and sets tImage only when a setup row with code '041' for this Saup has a
    ''' non-null image. With no matching row it returns False and leaves tImage as it was.
    ''' </summary>
    Private Function logoLoad(ByVal Saup As String, ByRef tImage As System.Drawing.Image) As Boolean
        Dim reDt As DataTable
        Dim mySQL As String
        Dim reRec As DataRow

        mySQL = " SELECT * FROM setup"
        ' Backslashes and single quotes are doubled so the value stays inside the SQL string
        ' literal.
        mySQL += " WHERE su_kwamok = '" & Replace(Replace(Saup, "\", "\\"), "'", "''") & "' "
        mySQL += " AND su_no = '041'"
        mySQL += " AND su_image <> '' "
        reDt = My_SELECT(myCon, mySQL, WSREC.DBDir)

        If reDt.Rows.Count = 0 Then
            reDt = Nothing
            logoLoad = False
            Exit Function
        End If

        reRec = reDt.Rows.Item(0)
        ' A matching row whose image is null sets tImage to Nothing and returns False.
        If Not reRec.IsNull("su_image") Then
            tImage = ImgLoad(CType(reRec("su_image"), Byte()))
            logoLoad = True
        Else
            tImage = Nothing
            logoLoad = False
        End If

        reDt = Nothing
    End Function
    ''' <summary>
    ''' Converts a string of hex pairs into one character per pair, so "4142" gives "AB". The result
    ''' is sent to the printer as raw control characters.
    ''' </summary>
    Public Function SetCommand(ByVal Str As String) As String
        Dim retvalue As String = ""
        ' When a pair is not valid hex, CInt fails and Resume Next skips that concatenation, so
        ' the pair is dropped and the loop goes on.
        On Error GoTo SetCommand_Error

        Dim iDt As Integer
        Dim iSt As Integer
        Dim i As Integer

        ' Len / 2 is a Double rounded into an Integer. An odd length such as 7 gives 3.5, which
        ' rounds to 4, so the last step reads a single character.
        iDt = Len(Str) / 2
        iSt = 1
        For i = 1 To iDt
            retvalue = retvalue & Chr(CInt("&H" & Mid(Str, iSt, 2)))
            iSt = iSt + 2
        Next i
        SetCommand = retvalue

        Exit Function

SetCommand_Error:
        Resume Next
    End Function
    ''' <summary>
    ''' Blank or non-numeric settings give 0 through Val. pRow then falls back to 140 and pCol to
    ''' 100, while the top and left margins stay 0.
    ''' </summary>
    Public Sub pageSetupRead(ByRef pRow As Integer, ByRef pCol As Integer, Optional ByRef pTop As Integer = 0, Optional ByRef pLeft As Integer = 0)
        pRow = Val(clientSetupRead("영수증", "가로칸수"))
        If pRow = 0 Then pRow = 140
        pCol = Val(clientSetupRead("영수증", "세로칸수"))
        If pCol = 0 Then pCol = 100
        pTop = Val(clientSetupRead("영수증", "위여백"))
        pLeft = Val(clientSetupRead("영수증", "왼쪽여백"))
    End Sub
    ''' <summary>
    ''' Each call draws one page on a fixed 100 by 140 grid and decides whether another page
    ''' follows.
    ''' </summary>
    Private Sub hprintType3_2019(ByVal Sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim aTop As Int32 = 0
        Dim aLeft As Int32 = 8

        _drawPrinter.Set_Position(e, 100, 140, 0, 0)

        '페이지 증가
        pPage += 1
        If pPage Mod 2 = 0 Then
            _printRecord.printMessage = "공급자보관용"
        Else
            _printRecord.printMessage = "공급받는자보관용"
        End If

        Call hprintHeadingType3(_drawPrinter, aTop, aLeft)
        Call hprintDataType3(_drawPrinter, aTop, aLeft)

        ' With yPages = 2, page 1 sets HasMorePages True and page 2 sets it False, which ends the
        ' print job.
        If pPage < _printRecord.yPages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
End Module

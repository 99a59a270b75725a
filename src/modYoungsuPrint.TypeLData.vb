' Draws one receipt layout onto a clsDrawPrint surface from the module-level _printRecord, and
' supplies a PrintPage handler that prints one copy per page. The drawing routine places each
' field in a fixed cell: rows are offsets from Y and columns are offsets from X, so shifting X or
' Y moves the whole layout. The handler advances the shared pPage counter before drawing and uses
' its parity to pick the copy label. It stops once pPage reaches _printRecord.yPages, so yPages
' and pPage must be set before printing starts.
Imports System.Drawing.Printing
Imports pelnodexDrawPrint
Imports pelnodexModCommon
Imports pelnodexModComSpread


Partial Module modYoungsuPrint
    Private Sub printDataTypeL(dPrt As clsDrawPrint, X As Integer, Y As Integer)
        With _printRecord
            ' The barcode block uses absolute rows 0 to 15 rather than Y offsets, so it stays at
            ' the top of the page whatever Y is passed.
            If _printRecord.imgBarcode IsNot Nothing Then
                ' When the insurance-claim company name is set, the image moves down and right and
                ' no serial or date text is printed beside it.
                If modCommon.BaseListR.실손보험청구.CIcorpName <> "" Then
                    dPrt.myDrawPic(_printRecord.imgBarcode, X + 85, 2, X + 99, 15, 0, -20, 0, 0)
                Else
                    dPrt.myDrawPic(_printRecord.imgBarcode, X + 83, 0, X + 99, 15, 0, -20, 0, 0)
                    If _printRecord.barcodeNumber <> "" Then
                        dPrt.Font("돋움체", 9)
                        dPrt.myText_ForVB("바코드일련번호 : ", 1, 3, X + 2, X + 20, "R",,,,,, 0.45)
                        dPrt.myText_ForVB(_printRecord.barcodeNumber, 1, 3, X + 20, X + 38, "L",,,,,, 0.45)
                        dPrt.myText_ForVB("발행일시 : ", 1, 3, X + 38, X + 51, "R",,,,,, 0.45)
                        ' Characters 8 to 19 of the barcode number pass through Val and a 12-digit
                        ' mask, which restores any leading zeros Val dropped. With "20" in front,
                        ' a yymmddhhmmss run prints as 20yy-mm-dd hh:mm:ss.
                        dPrt.myText_ForVB(
                        "20" & Format(Val(Mid(_printRecord.barcodeNumber, 8, 12)), "00-00-00 00:00:00"),
                           1, 3, X + 51, X + 74, "L",,,,,, 0.45)
                    End If
                End If
            End If

            dPrt.Font("돋움체", 14, FontStyle.Bold)
            ' InsuranceType "1" prints two check marks: one at X+22 and a second whose column
            ' depends on itGubun ("2" gives X+32, anything else X+43). Any other InsuranceType
            ' gives one mark at X+15.
            If Trim(.InsuranceType) = "1" Then
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 22, X + 28, "C",,,,,, 0.45)
                If Trim(.itGubun) = "2" Then
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 32, X + 36, "C",,,,,, 0.45)
                Else
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 43, X + 46, "C",,,,,, 0.45)
                End If
            Else
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 15, X + 21, "C",,,,,, 0.45)
            End If

            dPrt.Font("돋움체", 9)
            ' printMessage is set by the page handler before this runs, so it names the copy being
            ' printed.
            dPrt.myText_ForVB(Trim(.printMessage), Y + 1, Y + 3, X + 25, X + 50, "L",,,,,, 0.45)


            dPrt.Font("돋움체", 10)
            dPrt.myText_ForVB(.Chart & " - " & .TreatmentType, Y + 10, Y + 12, X + 3, X + 20, "C",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.Suname), Y + 10, Y + 12, X + 20, X + 41, "C",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.Term), Y + 10, Y + 12, X + 41, X + 66, "C",,,,,, 0.45)

            dPrt.Font("돋움체", 10, FontStyle.Bold)
            ' Only "1" and "2" place a mark; any other Gonghyu value leaves both boxes empty.
            If Trim(.Gonghyu) = "1" Then
                dPrt.myText_ForVB("∨", Y + 10, Y + 12, X + 81, X + 86, "L",,,,,, 0.45)
            ElseIf Trim(.Gonghyu) = "2" Then
                dPrt.myText_ForVB("∨", Y + 10, Y + 12, X + 70, X + 75, "L",,,,,, 0.45)
            End If

            dPrt.Font("돋움체", 10)
            dPrt.myText_ForVB(Trim(.kwaMyung), Y + 14, Y + 16, X + 3, X + 20, "C",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.drgCode), Y + 14, Y + 16, X + 20, X + 41, "C",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.bsCode), Y + 14, Y + 16, X + 41, X + 55, "C",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.yuhyungName) & " " & Trim(.jongblName), Y + 14, Y + 16, X + 55, X + 66, "C",,,,,, 0.45)
            ' This guard and the one on the payment block hide yNumber and the tender details
            ' whenever either napbuChecked or submitChecked is True.
            If .napbuChecked = False And .submitChecked = False Then
                dPrt.myText_ForVB(.yNumber, Y + 14, Y + 16, X + 66, X + 99, "C",,,,,, 0.45)
            End If

            ' Each typeSubPrint call fills one 2-unit row with five value columns starting at
            ' X+20. Rows are listed in print order, which is not index order; for example, index
            ' 34 and 35 come between 1 and 2.
            typeSubPrint(.psubR(1), Y + 22, Y + 24, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(34), Y + 24, Y + 26, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(35), Y + 26, Y + 28, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(2), Y + 28, Y + 30, X + 20, X + 32, X + 45, X + 57, X + 69)


            dPrt.Font("돋움체", 9)
            Dim SubY As Integer = Y + 28
            ' SubY is raised before each call, so the 19 rows for indices 3 to 21 run from Y+30 to
            ' Y+66. That leaves Y+68 free for psubR(36) below.
            For i As Integer = 3 To 21
                SubY += 2
                typeSubPrint(.psubR(i), SubY, SubY + 2, X + 20, X + 32, X + 45, X + 57, X + 69)
            Next

            typeSubPrint(.psubR(36), Y + 68, Y + 70, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(22), Y + 70, Y + 72, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(23), Y + 72, Y + 74, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(24), Y + 74, Y + 76, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(25), Y + 76, Y + 78, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(26), Y + 78, Y + 80, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(32), Y + 80, Y + 82, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(28), Y + 82, Y + 84, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(29), Y + 84, Y + 86, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(33), Y + 86, Y + 88, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(30), Y + 88, Y + 90, X + 20, X + 32, X + 45, X + 57, X + 69)
            typeSubPrint(.psubR(31), Y + 90, Y + 92, X + 20, X + 32, X + 45, X + 57, X + 69)
            dPrt.myText_ForVB(Trim(.sangKumak), Y + 92, Y + 94, X + 20, X + 32, "R",,,,,, 0.45)


            dPrt.Font("돋움체", 10)
            ' The right-hand totals column uses a fixed band from X+86 to X+99. The first three
            ' rows are 4 units tall and the rest 2.
            dPrt.myText_ForVB(Trim(.ChongKumak), Y + 18, Y + 22, X + 86, X + 99, "R",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.chungKumak), Y + 22, Y + 26, X + 86, X + 99, "R",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.bonKumak), Y + 26, Y + 30, X + 86, X + 99, "R",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.JangKumak), Y + 30, Y + 32, X + 86, X + 99, "R",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.jiwonKumak), Y + 32, Y + 34, X + 86, X + 99, "R",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.kiTotal), Y + 34, Y + 36, X + 86, X + 99, "R",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.yongsuKumak), Y + 36, Y + 38, X + 86, X + 99, "R",,,,,, 0.45)

            If .napbuChecked = False And .submitChecked = False Then
                dPrt.myText_ForVB(Trim(.cardKumak), Y + 38, Y + 40, X + 86, X + 99, "R",,,,,, 0.45)
                dPrt.myText_ForVB(Trim(.CashYongKumak), Y + 40, Y + 42, X + 86, X + 99, "R",,,,,, 0.45)
                dPrt.myText_ForVB(Trim(.cashKumak), Y + 42, Y + 44, X + 86, X + 99, "R",,,,,, 0.45)
                dPrt.myText_ForVB(Trim(.sunapKumak), Y + 44, Y + 46, X + 86, X + 99, "R",,,,,, 0.45)
                ' Character 3 of Setup96 set to "Y" prints dcKumak, and character 1 set to "Y"
                ' prints misuKumak. Otherwise those rows stay blank, but later rows keep their
                ' positions.
                If Mid(WSREC.Setup96, 3, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.dcKumak), Y + 46, Y + 48, X + 86, X + 99, "R",,,,,, 0.45)
                End If
                If Left(WSREC.Setup96, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.misuKumak), Y + 48, Y + 50, X + 86, X + 99, "R",,,,,, 0.45)
                End If
                dPrt.myText_ForVB(Trim(.notKumak), Y + 50, Y + 54, X + 86, X + 99, "R",,,,,, 0.45)
                ' The cash receipt kind is printed only when a cash approval number exists;
                ' cashYongGubun "1" and "0" pick the two labels, and other values print no label.
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    dPrt.myText_ForVB("지출증빙", Y + 54, Y + 56, X + 86, X + 99, "L",,,,,, 0.45)
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    dPrt.myText_ForVB("소득공제", Y + 54, Y + 56, X + 86, X + 99, "L",,,,,, 0.45)
                End If
                If Trim(.cashAuthNum) <> "" Then
                    dPrt.myText_ForVB(.sinbunNum, Y + 56, Y + 58, X + 86, X + 99, "L",,,,,, 0.45)
                    dPrt.myText_ForVB(.cashAuthNum, Y + 58, Y + 60, X + 86, X + 99, "L",,,,,, 0.45)
                End If
                ' Card name, number and approval line are printed only when a card approval number
                ' is present. The approval line carries cardMonthMessage in parentheses.
                If Trim(.cardAuthNum) <> "" Then
                    dPrt.myText_ForVB(.cardNm, Y + 60, Y + 62, X + 86, X + 99, "L",,,,,, 0.45)
                    dPrt.myText_ForVB(.cardNO, Y + 62, Y + 64, X + 86, X + 99, "L",,,,,, 0.45)
                    dPrt.myText_ForVB(.cardAuthNum & " (" & .cardMonthMessage & ")", Y + 64, Y + 66, X + 86, X + 99, "L",,,,,, 0.45)
                End If
            End If
            Dim YY As Integer = 68
            ' YY starts at 68 and is raised first, so the nine Chamgos lines occupy Y+70 through
            ' Y+88 in the X+69 to X+99 band.
            For i As Integer = 0 To 8
                YY += 2
                dPrt.myText_ForVB(.Chamgos(i), Y + YY, Y + YY + 2, X + 69, X + 99, "L",,,,,, 0.45)
            Next

            dPrt.Font("돋움체", 10, FontStyle.Bold)

            ' hosType "1" and "2" tick one of two boxes; any other value ticks neither.
            Select Case Trim(.hosType)
                Case "1"
                    dPrt.myText_ForVB("√", Y + 94, Y + 96, X + 20, X + 25, "C",,,,,, 0.45)
                Case "2"
                    dPrt.myText_ForVB("√", Y + 94, Y + 96, X + 42, X + 47, "C",,,,,, 0.45)
            End Select


            dPrt.Font("돋움체", 10)
            dPrt.myText_ForVB(.saupNO, Y + 96, Y + 98, X + 20, X + 36, "L",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.hosName), Y + 96, Y + 98, X + 41, X + 69, "L",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.HospitalPhone), Y + 96, Y + 98, X + 82, X + 99, "L",,,,,, 0.45)

            dPrt.myText_ForVB(Trim(.hosJuso), Y + 98, Y + 100, X + 20, X + 69, "L",,,,,, 0.45)
            dPrt.myText_ForVB(Trim(.HospitalRepresentative), Y + 98, Y + 100, X + 82, X + 90, "C",,,,,, 0.45)

            ' PaymentDate is read as yyyyMMdd; year, month and day are split by Left, Mid and
            ' Right and padded with spaces to sit apart across the full row width.
            dPrt.myText_ForVB(Left(.PaymentDate, 4) & "     " & Mid(.PaymentDate, 5, 2) & "      " & Right(.PaymentDate, 2) & "  ",
                               Y + 100, Y + 102, X + 1, X + 99, "C",,,,,, 0.45)
            ' The submit date is added only when it differs from the payment date. Its eight
            ' digits are masked into year, month and day with Korean unit labels.
            If Trim(.PaymentDate) <> Trim(.SubmitDate) Then
                dPrt.myText_ForVB("( 수납일자 : " & Format(Val(.SubmitDate), "0000년 00월 00일") & " )",
                                   Y + 100, Y + 102, X + 64, X + 99, "L",,,,,, 0.45)
            End If
        End With
    End Sub


    Private Sub printTypeM_Print_2024(Sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim X As Integer
        X = 0
        Dim Y As Integer
        Y = 8

        ' Positioning is reapplied on each page event before any drawing.
        _drawPrinter.Set_Position(e, 100, 140)
        ' pPage is incremented before the parity test, so page 1 (odd) gets the recipient's copy
        ' label and page 2 the supplier's.
        pPage = pPage + 1

        If pPage Mod 2 = 0 Then
            _printRecord.printMessage = "공급자보관용"
        Else
            _printRecord.printMessage = "공급받는자보관용"
        End If

        ' The label has to be stored in _printRecord first because the drawing routine reads
        ' printMessage from there, not from a parameter.
        printDataTypeM(_drawPrinter, X, Y)
        ' Using >= ends the job even if pPage overshoots yPages, for example when yPages is 0 or 1
        ' and only one page is printed.
        If pPage >= _printRecord.yPages Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub
End Module

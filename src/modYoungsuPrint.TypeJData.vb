' Fills in one page of a form at offset (X, Y), drawing every value from the shared _printRecord
' through the clsDrawPrint instance passed in. The order is: optional barcode and serial header,
' check marks, patient and treatment lines, a fixed grid of per-item amounts, a right-hand column
' of totals and payment details, notes, then hospital details and dates. Each Font call sets the
' style for the text calls after it, so the order of Font and myText_ForVB calls decides how each
' field looks. The settings read from modCommon decide which branches are drawn.
Imports priveVik.ModJsonPacket
Imports Newtonsoft.Json
Imports ThoughtWorks.QRCode.Codec
Imports priveVik.modYoungsuPrint.depositRecord
Imports priveVik.modYoungsuPrint.gyulRecord
Imports priveVik.modYoungsuPrint.gongdanSubRecords
Imports Newtonsoft.Json.Linq
Imports pelnodexModCommon

Partial Module modYoungsuPrint


    ''' <summary>
    ''' In every myText_ForVB call the first coordinate pair is tied to Y and the second pair to X,
    ''' followed by an optional alignment letter. Every position is a fixed offset from (X, Y), so
    ''' one record can be placed anywhere on the page.
    ''' </summary>
    Private Sub printDataTypeJ(ByVal dPrt As pelnodexDrawPrint.clsDrawPrint, ByVal X As Integer, ByVal Y As Integer)
        Dim i As Integer, iY As Integer
        With _printRecord
            If .imgBarcode IsNot Nothing Then
                ' When CIcorpName is set, the barcode is drawn slightly smaller, starting at row 2
                ' and column X+85. In that case the serial number and issue-time line are not
                ' printed.
                If modCommon.BaseListR.실손보험청구.CIcorpName <> "" Then
                    dPrt.myDrawPic(.imgBarcode, X + 85, 2, X + 99, 15, 0, -20, 0, 0)
                Else
                    dPrt.myDrawPic(.imgBarcode, X + 83, 0, X + 99, 15, 0, -20, 0, 0)
                    ' The header uses absolute rows 1 to 3 instead of Y offsets, so it stays at
                    ' the top however Y is set.
                    If .barcodeNumber <> "" Then
                        dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))
                        dPrt.myText_ForVB("바코드일련번호 : ", 1, 3, X + 2, X + 20, "R")
                        dPrt.myText_ForVB(.barcodeNumber, 1, 3, X + 20, X + 38, "L")
                        dPrt.myText_ForVB("발행일시 : ", 1, 3, X + 38, X + 51, "R")
                        ' This takes 12 characters from position 8 and regroups them as 2-2-2 and
                        ' 2:2:2 digits. For example "123456789012" becomes "12-34-56 78:90:12",
                        ' and the prefix makes it "2012-34-56 78:90:12". Because Val drops leading
                        ' zeros and the format pads back to 12 digits, a shorter numeric tail is
                        ' zero-filled on the left.
                        dPrt.myText_ForVB("20" & Format(Val(Mid(.barcodeNumber, 8, 12)), "00-00-00 00:00:00"), 1, 3, X + 51, X + 74, "L")
                    End If
                End If

            End If
            dPrt.Font("돋움체", 14, FontStyle.Bold, GraphicsUnit.Point, CType(1, Byte))
            ' Only one of three check positions is marked. Type "1" with itGubun "2" marks X+32,
            ' type "1" with any other itGubun marks X+43, and any other type marks X+15.
            If Trim(.InsuranceType) = "1" Then
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 22, X + 28)
                If Trim(.itGubun) = "2" Then
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 32, X + 36)
                Else
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 43, X + 46)
                End If
            Else
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 15, X + 21)
            End If
            dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))

            dPrt.myText_ForVB(Trim(.printMessage), Y + 1, Y + 3, X + 25, X + 50, "L")

            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))
            dPrt.myText_ForVB(.Chart & " - " & .TreatmentType, Y + 10, Y + 12, X + 3, X + 20, "C")
            dPrt.myText_ForVB(Trim(.Suname), Y + 10, Y + 12, X + 20, X + 41, "C")
            dPrt.myText_ForVB(Trim(.Term), Y + 10, Y + 12, X + 41, X + 66, "C")

            dPrt.Font("돋움체", 10, FontStyle.Bold, GraphicsUnit.Point, CType(1, Byte))
            ' Gonghyu values other than "1" or "2" leave both boxes blank.
            If Trim(.Gonghyu) = "1" Then
                dPrt.myText_ForVB("∨", Y + 10, Y + 12, X + 81, X + 86, "L")
            ElseIf Trim(.Gonghyu) = "2" Then
                dPrt.myText_ForVB("∨", Y + 10, Y + 12, X + 70, X + 75, "L")
            End If
            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))
            dPrt.myText_ForVB(Trim(.kwaMyung), Y + 14, Y + 16, X + 3, X + 20, "C")
            dPrt.myText_ForVB(Trim(.drgCode), Y + 14, Y + 16, X + 20, X + 41, "C")
            dPrt.myText_ForVB(Trim(.bsCode), Y + 14, Y + 16, X + 41, X + 55, "C")
            dPrt.myText_ForVB(Trim(.yuhyungName) & " " & Trim(.jongblName), Y + 14, Y + 16, X + 55, X + 66, "C")
            ' The yNumber is shown only when neither napbuChecked nor submitChecked is set. The
            ' same test guards the payment block further down.
            If Not .napbuChecked And Not .submitChecked Then
                dPrt.myText_ForVB(.yNumber, Y + 14, Y + 16, X + 66, X + 99, "C")
            End If

            ' The top rows print psubR entries in the order 1, 34, 35, 2 rather than by index.
            ' Each row spreads the entry's five amounts over fixed right-aligned columns from X+20
            ' to X+69.
            dPrt.myText_ForVB(Trim(.psubR(1).bonKumak), Y + 22, Y + 24, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(1).chungKumak), Y + 22, Y + 24, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(1).allKumak), Y + 22, Y + 24, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(1).selectKumak), Y + 22, Y + 24, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(1).bigupKumak), Y + 22, Y + 24, X + 59, X + 69, "R")

            dPrt.myText_ForVB(Trim(.psubR(34).bonKumak), Y + 24, Y + 26, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(34).chungKumak), Y + 24, Y + 26, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(34).allKumak), Y + 24, Y + 26, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(34).selectKumak), Y + 24, Y + 26, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(34).bigupKumak), Y + 24, Y + 26, X + 59, X + 69, "R")

            dPrt.myText_ForVB(Trim(.psubR(35).bonKumak), Y + 26, Y + 28, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(35).chungKumak), Y + 26, Y + 28, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(35).allKumak), Y + 26, Y + 28, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(35).selectKumak), Y + 26, Y + 28, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(35).bigupKumak), Y + 26, Y + 28, X + 59, X + 69, "R")

            dPrt.myText_ForVB(Trim(.psubR(2).bonKumak), Y + 28, Y + 30, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(2).chungKumak), Y + 28, Y + 30, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(2).allKumak), Y + 28, Y + 30, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(2).selectKumak), Y + 28, Y + 30, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(2).bigupKumak), Y + 28, Y + 30, X + 59, X + 69, "R")

            dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))

            ' The loop advances iY before drawing, so entry 3 lands on Y+30 and entry 26 on
            ' Y+28+2*24 = Y+76. The fixed rows that follow start at Y+78 and keep the 2-unit
            ' spacing.
            iY = Y + 28
            For i = 3 To 26
                iY = iY + 2
                dPrt.myText_ForVB(Trim(.psubR(i).bonKumak), iY, iY + 2, X + 20, X + 30, "R")
                dPrt.myText_ForVB(Trim(.psubR(i).chungKumak), iY, iY + 2, X + 30, X + 41, "R")
                dPrt.myText_ForVB(Trim(.psubR(i).allKumak), iY, iY + 2, X + 41, X + 50, "R")
                dPrt.myText_ForVB(Trim(.psubR(i).selectKumak), iY, iY + 2, X + 50, X + 59, "R")
                dPrt.myText_ForVB(Trim(.psubR(i).bigupKumak), iY, iY + 2, X + 59, X + 69, "R")
            Next

            ' After the loop the rows continue at fixed positions in the order 32, 28, 29, 33, 30,
            ' 31, ending at Y+88 to Y+90.
            dPrt.myText_ForVB(Trim(.psubR(32).bonKumak), Y + 78, Y + 80, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(32).chungKumak), Y + 78, Y + 80, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(32).allKumak), Y + 78, Y + 80, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(32).selectKumak), Y + 78, Y + 80, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(32).bigupKumak), Y + 78, Y + 80, X + 59, X + 69, "R")

            dPrt.myText_ForVB(Trim(.psubR(28).bonKumak), Y + 80, Y + 82, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(28).chungKumak), Y + 80, Y + 82, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(28).allKumak), Y + 80, Y + 82, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(28).selectKumak), Y + 80, Y + 82, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(28).bigupKumak), Y + 80, Y + 82, X + 59, X + 69, "R")

            dPrt.myText_ForVB(Trim(.psubR(29).bonKumak), Y + 82, Y + 84, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(29).chungKumak), Y + 82, Y + 84, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(29).allKumak), Y + 82, Y + 84, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(29).selectKumak), Y + 82, Y + 84, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(29).bigupKumak), Y + 82, Y + 84, X + 59, X + 69, "R")

            dPrt.myText_ForVB(Trim(.psubR(33).bonKumak), Y + 84, Y + 86, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(33).chungKumak), Y + 84, Y + 86, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(33).allKumak), Y + 84, Y + 86, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(33).selectKumak), Y + 84, Y + 86, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(33).bigupKumak), Y + 84, Y + 86, X + 59, X + 69, "R")

            dPrt.myText_ForVB(Trim(.psubR(30).bonKumak), Y + 86, Y + 88, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(30).chungKumak), Y + 86, Y + 88, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(30).allKumak), Y + 86, Y + 88, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(30).selectKumak), Y + 86, Y + 88, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(30).bigupKumak), Y + 86, Y + 88, X + 59, X + 69, "R")

            dPrt.myText_ForVB(Trim(.psubR(31).bonKumak), Y + 88, Y + 90, X + 20, X + 30, "R")
            dPrt.myText_ForVB(Trim(.psubR(31).chungKumak), Y + 88, Y + 90, X + 30, X + 41, "R")
            dPrt.myText_ForVB(Trim(.psubR(31).allKumak), Y + 88, Y + 90, X + 41, X + 50, "R")
            dPrt.myText_ForVB(Trim(.psubR(31).selectKumak), Y + 88, Y + 90, X + 50, X + 59, "R")
            dPrt.myText_ForVB(Trim(.psubR(31).bigupKumak), Y + 88, Y + 90, X + 59, X + 69, "R")

            ' Only the first amount column is filled on the Y+90 row.
            dPrt.myText_ForVB(Trim(.sangKumak), Y + 90, Y + 92, X + 20, X + 30, "R")


            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))

            ' The right-hand totals column uses the band X+86 to X+99. The first two rows are 4
            ' units tall, and the rest are 2.
            dPrt.myText_ForVB(Trim(.ChongKumak), Y + 18, Y + 22, X + 86, X + 99, "R")
            dPrt.myText_ForVB(Trim(.bonKumak), Y + 22, Y + 26, X + 86, X + 99, "R")
            dPrt.myText_ForVB(Trim(.JangKumak), Y + 26, Y + 28, X + 86, X + 99, "R")
            dPrt.myText_ForVB(Trim(.jiwonKumak), Y + 28, Y + 30, X + 86, X + 99, "R")
            dPrt.myText_ForVB(Trim(.kiTotal), Y + 30, Y + 32, X + 86, X + 99, "R")
            dPrt.myText_ForVB(Trim(.yongsuKumak), Y + 32, Y + 34, X + 86, X + 99, "R")

            ' The whole payment section is left blank when either napbuChecked or submitChecked is
            ' set.
            If Not .napbuChecked And Not .submitChecked Then
                dPrt.myText_ForVB(Trim(.cardKumak), Y + 34, Y + 36, X + 86, X + 99, "R")
                dPrt.myText_ForVB(Trim(.cashYongKumak), Y + 36, Y + 38, X + 86, X + 99, "R")
                dPrt.myText_ForVB(Trim(.cashKumak), Y + 38, Y + 40, X + 86, X + 99, "R")
                dPrt.myText_ForVB(Trim(.sunapKumak), Y + 40, Y + 42, X + 86, X + 99, "R")
                ' Setup96 works as a string of flags. A "Y" in the third character prints dcKumak,
                ' and a "Y" in the first character prints misuKumak. Any other value leaves that
                ' row empty.
                If Mid(modCommon.WSREC.Setup96, 3, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.dcKumak), Y + 42, Y + 44, X + 86, X + 99, "R")
                End If
                If Left(modCommon.WSREC.Setup96, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.misuKumak), Y + 44, Y + 46, X + 86, X + 99, "R")
                End If
                dPrt.myText_ForVB(Trim(.notKumak), Y + 46, Y + 50, X + 86, X + 99, "R")

                ' The receipt label needs both an authorization number and a cashYongGubun of "1"
                ' or "0". Any other gubun prints the number lines below without a label.
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    dPrt.myText_ForVB("지출증빙", Y + 50, Y + 52, X + 86, X + 99, "L")
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    dPrt.myText_ForVB("소득공제", Y + 50, Y + 52, X + 86, X + 99, "L")
                End If
                If Trim(.cashAuthNum) <> "" Then
                    dPrt.myText_ForVB(.sinbunNum, Y + 52, Y + 54, X + 86, X + 99, "L")
                    dPrt.myText_ForVB(.cashAuthNum, Y + 54, Y + 56, X + 86, X + 99, "L")
                End If
                ' The card name, number and approval lines appear only when cardAuthNum is
                ' non-blank. The approval line adds cardMonthMessage in parentheses.
                If Trim(.cardAuthNum) <> "" Then
                    dPrt.myText_ForVB(.cardNm, Y + 56, Y + 58, X + 86, X + 99, "L")
                    dPrt.myText_ForVB(.cardNO, Y + 58, Y + 60, X + 86, X + 99, "L")
                    dPrt.myText_ForVB(.cardAuthNum & " (" & .cardMonthMessage & ")", Y + 60, Y + 62, X + 86, X + 99, "L")
                End If
            End If

            ' The nine Chamgos lines start at Y+66, since iY is advanced before each draw. The
            ' last one ends at Y+84, sharing rows with the right side of the item grid but in
            ' columns X+69 to X+99.
            iY = 64
            For i = 0 To 8
                iY = iY + 2
                dPrt.myText_ForVB(.Chamgos(i), Y + iY, Y + iY + 2, X + 69, X + 99, "L")
            Next i

            dPrt.Font("돋움체", 10, FontStyle.Bold, GraphicsUnit.Point, CType(1, Byte))
            ' Only hosType "1" or "2" produces a mark. Other values draw nothing.
            Select Case Trim(.hosType)
                Case "1" : dPrt.myText_ForVB("√", Y + 92, Y + 94, X + 20, X + 25, "C")
                Case "2" : dPrt.myText_ForVB("√", Y + 92, Y + 94, X + 42, X + 47, "C")
            End Select
            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, CType(1, Byte))

            dPrt.myText_ForVB(.saupNO, Y + 94, Y + 96, X + 20, X + 36, "L")
            dPrt.myText_ForVB(Trim(.hosName), Y + 94, Y + 96, X + 41, X + 69, "L")
            dPrt.myText_ForVB(Trim(.HospitalPhone), Y + 94, Y + 96, X + 82, X + 99, "L")
            dPrt.myText_ForVB(Trim(.hosJuso), Y + 96, Y + 98, X + 20, X + 69, "L")
            dPrt.myText_ForVB(Trim(.HospitalRepresentative), Y + 96, Y + 98, X + 82, X + 90, "C")

            ' PaymentDate is assumed to hold 8 characters in year, month, day order. The padding
            ' spaces spread the three parts across the full-width centered row. A shorter value
            ' would make Left, Mid and Right overlap or come back short.
            dPrt.myText_ForVB(Left(.PaymentDate, 4) & "     " & Mid(.PaymentDate, 5, 2) & "      " & Right(.PaymentDate, 2) & "  ", Y + 98, Y + 100, X + 1, X + 99, "C")
            ' If the submit date differs from the payment date, it is added in the same row on the
            ' right, formatted from its numeric value. For example "20200102" becomes "2020년 01월
            ' 02일".
            If Trim(.PaymentDate) <> Trim(.SubmitDate) Then
                dPrt.myText_ForVB("( 수납일자 : " & Format(Val(.SubmitDate), "0000년 00월 00일") & " )", Y + 98, Y + 100, X + 64, X + 99, "L")
            End If
        End With


    End Sub

End Module

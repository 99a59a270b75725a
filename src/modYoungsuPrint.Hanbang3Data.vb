' Lays out a printed billing form from the shared _printRecord by placing text, check marks and a
' barcode image at offsets from an X/Y origin. hprintDataType3 fills every data field of one
' layout through the FormPrinter it is given, and passes each itemized charge row to typeSubPrint.
' hprintType2_Print is a PrintPage handler that runs once per page. It uses the shared pPage
' counter to choose this page's copy label in _printRecord, calls the heading and data routines,
' and asks for more pages until pPage reaches yPages.
Option Strict Off
Option Explicit On

Imports pelnodexDrawPrint.clsDrawPrint
Imports pelnodexModCommon.modCommon
Imports udt = priveVik.modYoungsuPrint

Partial Module modYoungsuPrint


    ''' <summary>
    ''' Each myText_ForVB call passes the vertical span first (Y offsets), then the horizontal span
    ''' (X offsets), then the alignment "L", "C" or "R". The font is set before each group and stays
    ''' in effect until it is changed again.
    ''' </summary>
    Private Sub hprintDataType3(ByVal FormPrinter As pelnodexDrawPrint.clsDrawPrint, ByVal X As Int32, ByVal Y As Int32)
        ' The barcode and its caption use absolute rows (0–15 and 1–3), not Y, so they stay at the
        ' top of the page wherever the body is shifted vertically.
        If _printRecord.imgBarcode IsNot Nothing Then
            ' When a claim company name is present, the barcode is drawn slightly narrower and
            ' lower, and the serial number and issue time captions are left out.
            If BaseListR.실손보험청구.CIcorpName <> "" Then
                FormPrinter.myDrawPic(_printRecord.imgBarcode, X + 85, 2, X + 99, 15, 0, -20)
            Else
                FormPrinter.myDrawPic(_printRecord.imgBarcode, X + 83, 0, X + 99, 15, 0, -20)

                If _printRecord.barcodeNumber <> "" Then
                    FormPrinter.Font("돋움체", 9, FontStyle.Regular)
                    FormPrinter.myText_ForVB("바코드일련번호 : ", 1, 3, X + 2, X + 20, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                    FormPrinter.myText_ForVB(_printRecord.barcodeNumber, 1, 3, X + 20, X + 38, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                    FormPrinter.myText_ForVB("발행일시 : ", 1, 3, X + 38, X + 51, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                    ' Takes 12 characters from position 8 of the barcode number and reformats them
                    ' through Val. The zero placeholders in the format restore any leading zeros
                    ' that Val drops. For example, "123456789012" becomes "2012-34-56 78:90:12".
                    FormPrinter.myText_ForVB("20" & Format(Val(Mid(_printRecord.barcodeNumber, 8, 12)), "00-00-00 00:00:00"), 1, 3, X + 51, X + 74, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                End If

            End If
        End If

        With _printRecord
            FormPrinter.Font("돋움체", 14, FontStyle.Bold)
            ' With insurance type "1", two marks are printed: a fixed one at columns 22–28, and a
            ' second chosen by itGubun ("2" gives 30–36; anything else gives 40–44). Any other
            ' insurance type prints a single mark at columns 16–21.
            If Trim(_printRecord.InsuranceType) = "1" Then
                FormPrinter.myText_ForVB("∨", Y + 4, Y + 8, X + 22, X + 28, "C", 0, 0, Nothing, 0, Nothing, 0.45)
                If Trim(.itGubun) = "2" Then
                    FormPrinter.myText_ForVB("∨", Y + 4, Y + 8, X + 30, X + 36, "C", 0, 0, Nothing, 0, Nothing, 0.45)
                Else
                    FormPrinter.myText_ForVB("∨", Y + 4, Y + 8, X + 40, X + 44, "C", 0, 0, Nothing, 0, Nothing, 0.45)
                End If
            Else
                FormPrinter.myText_ForVB("∨", Y + 4, Y + 8, X + 16, X + 21, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            End If
            FormPrinter.Font("돋움체", 9, FontStyle.Regular)
            FormPrinter.myText_ForVB(Trim(.printMessage), Y + 5, Y + 8, X + 80, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.Font("돋움체", 10, FontStyle.Regular)
            FormPrinter.myText_ForVB(.Chart & " - " & .TreatmentType, Y + 10, Y + 12, X + 3, X + 20, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.Suname), Y + 10, Y + 12, X + 20, X + 41, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(.Term, Y + 10, Y + 12, X + 41, X + 66, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            ' Only Gonghyu values "1" and "2" produce a mark; any other value leaves both boxes
            ' empty.
            Select Case Trim(.Gonghyu)
                Case "1"
                    FormPrinter.myText_ForVB("∨", Y + 10, Y + 12, X + 81, X + 86, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                Case "2"
                    FormPrinter.myText_ForVB("∨", Y + 10, Y + 12, X + 70, X + 75, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            End Select
            FormPrinter.myText_ForVB(Trim(.kwaMyung), Y + 14, Y + 16, X + 3, X + 20, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(.drgCode, Y + 14, Y + 16, X + 20, X + 41, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(.bsCode, Y + 14, Y + 16, X + 41, X + 55, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.yuhyungName & " " & .jongblName), Y + 14, Y + 16, X + 55, X + 66, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            ' The number field, like the payment breakdown further down, is printed only when
            ' neither napbuChecked nor submitChecked is set.
            If Not .napbuChecked And Not .submitChecked Then
                FormPrinter.myText_ForVB(.yNumber, Y + 14, Y + 16, X + 66, X + 99, "C", 0, 0, Nothing, 0, Nothing, 0.45)
            End If
            FormPrinter.Font("돋움체", 9, FontStyle.Regular)
            ' Each psubR index has its own fixed row, and the index order is not the row order.
            ' Rows 42–44 and 50–72 get no item, so moving or adding an item means choosing a free
            ' Y band.
            typeSubPrint(.psubR(1), Y + 22, Y + 24, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(34), Y + 24, Y + 26, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(35), Y + 26, Y + 28, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(2), Y + 28, Y + 30, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(3), Y + 30, Y + 32, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(4), Y + 32, Y + 34, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(5), Y + 34, Y + 36, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(24), Y + 36, Y + 38, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(10), Y + 38, Y + 40, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(13), Y + 40, Y + 42, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(25), Y + 44, Y + 46, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(26), Y + 46, Y + 48, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(22), Y + 48, Y + 50, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            typeSubPrint(.psubR(28), Y + 72, Y + 74, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            FormPrinter.Font("돋움체", 9, FontStyle.Bold)
            ' Row 31 is printed in bold with a taller band (74–78), and the font is set back to
            ' regular right after it.
            typeSubPrint(.psubR(31), Y + 74, Y + 78, X + 20, X + 30, X + 41, X + 50, X + 59, X + 69)
            FormPrinter.Font("돋움체", 9, FontStyle.Regular)
            FormPrinter.myText_ForVB(Trim(.sangKumak), Y + 78, Y + 80, X + 20, X + 30, "R", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.Font("돋움체", 10, FontStyle.Regular)
            ' Totals are right-aligned in the column at X+86 to X+99, two units per row starting
            ' at Y+18. The first and last bands are taller.
            FormPrinter.myText_ForVB(Trim(.ChongKumak), Y + 18, Y + 22, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.bonKumak), Y + 22, Y + 26, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.JangKumak), Y + 26, Y + 28, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.jiwonKumak), Y + 28, Y + 30, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.kiTotal), Y + 30, Y + 32, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.yongsuKumak), Y + 32, Y + 34, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)

            If Not .napbuChecked And Not .submitChecked Then
                FormPrinter.myText_ForVB(Trim(.cardKumak), Y + 34, Y + 36, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                FormPrinter.myText_ForVB(Trim(.CashYongKumak), Y + 36, Y + 38, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                FormPrinter.myText_ForVB(Trim(.cashKumak), Y + 38, Y + 40, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                FormPrinter.myText_ForVB(Trim(.sunapKumak), Y + 40, Y + 42, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                ' Setup96 works as a set of flag characters: character 3 controls the discount
                ' amount, and character 1 controls the unpaid amount.
                If Mid(WSREC.Setup96, 3, 1) = "Y" Then
                    FormPrinter.myText_ForVB(Trim(.dcKumak), Y + 42, Y + 44, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                End If
                If Left(WSREC.Setup96, 1) = "Y" Then
                    FormPrinter.myText_ForVB(Trim(.misuKumak), Y + 44, Y + 46, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                End If
                FormPrinter.myText_ForVB(Trim(.notKumak), Y + 46, Y + 50, X + 86, X + 99, "R", 0, 0, Nothing, 0, Nothing, 0.45)
                ' The receipt-purpose label depends on cashYongGubun: "1" and "0" each have their
                ' own text, and other values print no label. The ID and approval numbers below
                ' still print whenever a cash approval number exists.
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    FormPrinter.myText_ForVB("지출증빙", Y + 50, Y + 52, X + 86, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    FormPrinter.myText_ForVB("소득공제", Y + 50, Y + 52, X + 86, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                End If
                If Trim(.cashAuthNum) <> "" Then
                    FormPrinter.myText_ForVB(.sinbunNum, Y + 52, Y + 54, X + 86, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                    FormPrinter.myText_ForVB(.cashAuthNum, Y + 54, Y + 56, X + 86, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                End If
                ' Card name, number and approval line are printed together only when a card
                ' approval number is present.
                If Trim(.cardAuthNum) <> "" Then
                    FormPrinter.myText_ForVB(.cardNm, Y + 56, Y + 58, X + 86, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                    FormPrinter.myText_ForVB(.cardNO, Y + 58, Y + 60, X + 86, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                    FormPrinter.myText_ForVB(.cardAuthNum & " (" & .cardMonthMessage & ")", Y + 60, Y + 62, X + 86, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                End If
            End If

            ' iRow is increased before each use, so the nine note lines fill Y+64 to Y+82 (i=0 at
            ' 64–66, i=8 at 80–82). Chamgos must hold at least indexes 0 to 8.
            Dim iRow As Int32 = 62
            For i As Int32 = 0 To 8
                iRow = iRow + 2
                FormPrinter.myText_ForVB(.Chamgos(i), Y + iRow, Y + iRow + 2, X + 69, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            Next

            FormPrinter.Font("돋움체", 10, FontStyle.Bold)
            ' Only hosType "1" or "2" gets a check mark. The mark sits on the same rows as the
            ' last note line but in a different column range.
            Select Case Trim(.hosType)
                Case "1"
                    FormPrinter.myText_ForVB("√", Y + 80, Y + 82, X + 20, X + 23, "L", 0, 0, Nothing, 0, Nothing, 0.45)
                Case "2"
                    FormPrinter.myText_ForVB("√", Y + 80, Y + 82, X + 42, X + 45, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            End Select

            FormPrinter.Font("돋움체", 10, FontStyle.Regular)
            FormPrinter.myText_ForVB(Trim(.saupNO), Y + 82, Y + 84, X + 20, X + 41, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.hosName), Y + 82, Y + 84, X + 41, X + 69, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.HospitalPhone), Y + 82, Y + 84, X + 82, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.HospitalRepresentative), Y + 84, Y + 86, X + 82, X + 99, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            FormPrinter.myText_ForVB(Trim(.hosJuso), Y + 84, Y + 86, X + 20, X + 69, "L", 0, 0, Nothing, 0, Nothing, 0.45)
            ' The payment date is split as the first 4 characters, characters 5–6 and the last 2,
            ' padded with spaces so each part falls into its own slot. For example, "ABCDEFGH"
            ' becomes "ABCD     EF      GH  ", centered across the full width.
            FormPrinter.myText_ForVB(Left(.PaymentDate, 4) & "     " & Mid(.PaymentDate, 5, 2) & "      " & Right(.PaymentDate, 2) & "  ", Y + 86, Y + 88, X + 1, X + 99, "C", 0, 0, Nothing, 0, Nothing, 0.45)

        End With
    End Sub

    ''' <summary>
    ''' Runs once per printed page. pPage is shared state that is only incremented here, so it has
    ''' to be at its starting value before a print job begins.
    ''' </summary>
    Private Sub hprintType2_Print(ByVal Sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Print event
        Dim vLeft As Int32 = 8
        Dim vTop As Int32 = 0
        ' The printer position is set from this page's event arguments before any drawing happens.
        _drawPrinter.Set_Position(e, 100, 140)

        pPage = pPage + 1
        ' Odd pages get the recipient's copy label and even pages the supplier's. The label is
        ' stored in _printRecord before the drawing calls so they see the right one for this page.
        If pPage Mod 2 = 0 Then
            _printRecord.printMessage = "공급자보관용"
        Else
            _printRecord.printMessage = "공급받는자보관용"
        End If

        hprintHeadingType2(vTop, vLeft)
        hprintDataType2(vTop, vLeft)
        ' Pages continue while pPage is below yPages. For example, with yPages = 2, page 1
        ' (recipient's copy) requests another page and page 2 (supplier's copy) ends the job.
        If pPage < _printRecord.yPages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub


End Module

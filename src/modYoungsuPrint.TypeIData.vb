' Draws one receipt page from the module-level _printRecord onto _drawPrinter, placing every text,
' check mark and amount at fixed offsets from an origin the caller supplies. printDataTypeI reads
' the record's fields in one pass and chooses marks and labels from code strings and from setup
' flags in WSREC. Each itemized row of psubR is handed to typeSubPrint with the same six column
' boundaries, so only the row's vertical band changes from call to call. The record must be fully
' populated before the call. Each Font call comes before the group of draws it is meant to style,
' so moving a draw across a Font call changes its typeface or weight.
Option Strict Off
Option Explicit On

Imports pelnodexCalculateStructure.clsInsuTypeStructure
Imports pelnodexCalculateStructure.clsCalculateView
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.IO.File
Imports pelnodexModCommon.modCommon

Imports System.Drawing

Partial Module modYoungsuPrint

    ''' <summary>
    ''' Everything except the barcode block is positioned relative to xPit and yPit, so shifting the
    ''' whole form only needs a different origin; the barcode image and its caption lines use fixed
    ''' coordinates and do not move with it.
    ''' </summary>
    Private Sub printDataTypeI(ByVal xPit As Integer, ByVal yPit As Integer)
        Dim iLoop As Integer
        Dim j As Integer

        ' All fields below come from _printRecord, which is module state shared with the rest of
        ' modYoungsuPrint; this routine only reads it and never writes back.
        With _printRecord
            If .imgBarcode IsNot Nothing Then
                ' The caption under the barcode is printed only when both an image and a non-empty
                ' serial exist.
                _drawPrinter.myDrawPic(.imgBarcode, 83, 0, 99, 15, 0, -20)
                If .barcodeNumber <> "" Then
                    _drawPrinter.Font("돋움체", 9, FontStyle.Regular, , 1)
                    ' Labels are right-aligned and values left-aligned, so each label and its
                    ' value meet at the shared column boundary (20 for the serial, 51 for the
                    ' issue time).
                    _drawPrinter.myText_ForVB("바코드일련번호 : ", 1, 3, 2, 20, "R")
                    _drawPrinter.myText_ForVB(.barcodeNumber, 1, 3, 20, 38, "L")

                    _drawPrinter.myText_ForVB("발행일시 : ", 1, 3, 38, 51, "R")
                    ' Twelve characters from position 8 of the serial are turned into a number and
                    ' reformatted. For a slice "012345678901", Val yields 12345678901, the
                    ' "00-00-00 00:00:00" pattern pads it back to twelve digits as "01-23-45
                    ' 67:89:01", and the prefix makes "2001-23-45 67:89:01". Val stops at the
                    ' first non-digit, so a malformed slice prints a shorter, zero-padded value.
                    _drawPrinter.myText_ForVB("20" & Format(Val(Mid(.barcodeNumber, 8, 12)), "00-00-00 00:00:00"), 1, 3, 51, 74, "L")
                End If
            End If

            _drawPrinter.Font("돋움체", 12, FontStyle.Bold, , 1)
            If .rePrint = True Then
                _drawPrinter.myCelText("재발행", xPit, yPit + 3, xPit + 24, yPit + 5, , , , , -1)
            End If

            _drawPrinter.Font("돋움체", 15, FontStyle.Bold, , 1)
            ' Insurance type "1" draws a mark at offset 21 plus a second mark chosen by itGubun:
            ' "2" puts it at 30 and any other value at 39. Every other insurance type gets a
            ' single mark at 12.
            If Trim(.InsuranceType) = "1" Then
                _drawPrinter.myCelText("∨", xPit + 21, yPit + 4, xPit + 26, yPit + 9, , , , , -1)

                If Trim(.itGubun) = "2" Then
                    _drawPrinter.myCelText("∨", xPit + 30, yPit + 4, xPit + 35, yPit + 9, , , , , -1)
                Else
                    _drawPrinter.myCelText("∨", xPit + 39, yPit + 4, xPit + 43, yPit + 9, , , , , -1)
                End If
            Else
                _drawPrinter.myCelText("∨", xPit + 12, yPit + 4, xPit + 18, yPit + 9, , , , , -1)
            End If

            _drawPrinter.Font("돋움체", 9, FontStyle.Regular, , 1)
            _drawPrinter.myCelText(Trim(.printMessage), xPit + 74, yPit + 5, xPit + 92, yPit + 8, , , , , -1)

            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, , 1)
            ' Chart and treatment type share one cell, joined with " - ".
            _drawPrinter.myCelText(.Chart & " - " & .TreatmentType, xPit, yPit + 10, xPit + 16, yPit + 13, "C", , , , -1)
            _drawPrinter.myCelText(Trim(.Suname), xPit + 16, yPit + 10, xPit + 36, yPit + 13, "C", , , , -1)
            _drawPrinter.myCelText(Trim(.Term), xPit + 38, yPit + 10, xPit + 65, yPit + 13, "C", , , , -1)

            _drawPrinter.Font("돋움체", 12, FontStyle.Bold, , 1)
            ' Only "1" and "2" are mapped, to offsets 82 and 74; any other value leaves both boxes
            ' empty.
            Select Case Trim(.Gonghyu)
                Case "1" : _drawPrinter.myCelText("∨", xPit + 82, yPit + 10, xPit + 87, yPit + 13, , , , , -1)
                Case "2" : _drawPrinter.myCelText("∨", xPit + 74, yPit + 10, xPit + 79, yPit + 13, , , , , -1)
            End Select

            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, , 1)
            _drawPrinter.myCelText(Trim(.kwaMyung), xPit, yPit + 14, xPit + 16, yPit + 17, "C", , , , -1)
            _drawPrinter.myCelText(.drgCode, xPit + 17, yPit + 14, xPit + 36, yPit + 17, "C", , , , -1)
            _drawPrinter.myCelText(.bsCode, xPit + 38, yPit + 14, xPit + 52, yPit + 17, "C", , , , -1)
            ' Treatment type "05" adds jongblName in parentheses after the type name.
            If Trim(.TreatmentType) = "05" Then
                _drawPrinter.myCelText(Trim(.yuhyungName) & "(" & Trim(.jongblName) & ")", xPit + 52, yPit + 14, xPit + 65, yPit + 17, "C", , , , -1)

            Else
                _drawPrinter.myCelText(Trim(.yuhyungName), xPit + 52, yPit + 14, xPit + 65, yPit + 17, "C", , , , -1)
            End If

            ' yNumber and the whole payment block further down print only when neither
            ' napbuChecked nor submitChecked is set; both places test the same condition and
            ' should be changed together.
            If (.napbuChecked = False And .submitChecked = False) Then
                _drawPrinter.myCelText(Trim(.yNumber), xPit + 65, yPit + 14, xPit + 100, yPit + 17, "C", , , , -1)
            End If

            _drawPrinter.Font("돋움체", 9, FontStyle.Regular, , 1)

            If Trim(.InsuranceType) = "1" Then
                ' UCase makes the flags case-insensitive. Both set gives the combined label,
                ' either one gives its own label, and neither leaves the left cell blank. The
                ' label sits in the left column beside the psubR rows that start near offset 68.
                If UCase(WSREC.Setup238) = "Y" And UCase(WSREC.Setup104) = "Y" Then
                    _drawPrinter.myCelText("장 기/완화", xPit + 1, yPit + 68, xPit + 19, yPit + 71, "C", , , , -1)
                ElseIf UCase(WSREC.Setup238) = "Y" Then
                    _drawPrinter.myCelText("완 화 의 료", xPit + 1, yPit + 68, xPit + 19, yPit + 71, "C", , , , -1)
                ElseIf UCase(WSREC.Setup104) = "Y" Then
                    _drawPrinter.myCelText("장 기 요 양", xPit + 1, yPit + 68, xPit + 19, yPit + 71, "C", , , , -1)
                End If
            End If

            ' These three labels fill the left column beside the rows at offsets 70 to 77, and
            ' they appear only when yongsuType is 4 and the insurance type is "1".
            If modBill.yongsuType = 4 And Trim(.InsuranceType) = "1" Then
                _drawPrinter.myCelText("한방시술료", xPit + 1, yPit + 70, xPit + 19, yPit + 73, "C", , , , -1)
                _drawPrinter.myCelText("한방물리요법료", xPit + 1, yPit + 72, xPit + 19, yPit + 75, "C", , , , -1)
                _drawPrinter.myCelText("한약(첩약)", xPit + 1, yPit + 74, xPit + 19, yPit + 77, "C", , , , -1)
            End If

            ' Each call passes a row's top and bottom y, followed by the six x boundaries of its
            ' columns. Rows are laid out in form order rather than index order, so psubR(32) is
            ' drawn after 26 and psubR(33) after 29.
            typeSubPrint(.psubR(1), yPit + 23, yPit + 25, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(2), yPit + 25, yPit + 27, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(3), yPit + 27, yPit + 29, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)


            typeSubPrint(.psubR(4), yPit + 29, yPit + 31, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(5), yPit + 31, yPit + 33, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            ' Band heights are not uniform from this row on, so moving a row means checking the
            ' rows beside it.
            typeSubPrint(.psubR(6), yPit + 31, yPit + 37, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(7), yPit + 35, yPit + 38, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(8), yPit + 37, yPit + 40, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(9), yPit + 39, yPit + 42, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(10), yPit + 41, yPit + 44, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(11), yPit + 43, yPit + 46, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(12), yPit + 45, yPit + 48, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(13), yPit + 47, yPit + 50, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(14), yPit + 48, yPit + 53, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(15), yPit + 51, yPit + 55, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(16), yPit + 53, yPit + 57, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(17), yPit + 56, yPit + 58, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(18), yPit + 58, yPit + 60, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(19), yPit + 60, yPit + 62, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(20), yPit + 62, yPit + 64, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(21), yPit + 64, yPit + 66, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)

            typeSubPrint(.psubR(22), yPit + 65, yPit + 69, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(23), yPit + 68, yPit + 71, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(24), yPit + 70, yPit + 73, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(25), yPit + 72, yPit + 75, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(26), yPit + 74, yPit + 77, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(32), yPit + 76, yPit + 79, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(28), yPit + 77, yPit + 82, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(29), yPit + 81, yPit + 83, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(33), yPit + 83, yPit + 85, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)
            typeSubPrint(.psubR(30), yPit + 85, yPit + 87, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)

            ' Only the psubR(31) row is bold; regular weight is restored before the next text.
            _drawPrinter.Font("돋움체", 9, FontStyle.Bold, , 1)
            typeSubPrint(.psubR(31), yPit + 87, yPit + 91, xPit + 19, xPit + 27, xPit + 39, xPit + 47, xPit + 56, xPit + 65)

            _drawPrinter.Font("돋움체", 9, FontStyle.Regular, , 1)
            ' sangKumak sits under the first amount column, below the last itemized row.
            _drawPrinter.myCelText(Trim(.sangKumak), xPit + 19, yPit + 91, xPit + 27, yPit + 93, "R", , , , -1)

            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, , 1)
            ' The summary amounts stack down the right column from offset 18, each right-aligned
            ' in the 83 to 100 band.
            _drawPrinter.myCelText(Trim(.ChongKumak), xPit + 83, yPit + 18, xPit + 100, yPit + 23, "R", , , , -1)
            _drawPrinter.myCelText(Trim(.bonKumak), xPit + 83, yPit + 23, xPit + 100, yPit + 27, "R", , , , -1)
            _drawPrinter.myCelText(Trim(.JangKumak), xPit + 83, yPit + 27, xPit + 100, yPit + 29, "R", , , , -1)
            ' Val turns empty or non-numeric text into 0, so the jiwonKumak row is skipped unless
            ' it parses to a non-zero number. The same applies to the label beside it, which also
            ' needs pregKumak to be non-zero. "1,000" still counts, because Val reads the leading
            ' 1.
            If Val(.jiwonKumak) <> 0 Then
                If Val(.pregKumak) <> 0 Then
                    _drawPrinter.myCelText("산전", xPit + 66, yPit + 29, xPit + 70, yPit + 31, "R", , , , -1)
                End If
                _drawPrinter.myCelText(Trim(.jiwonKumak), xPit + 83, yPit + 29, xPit + 100, yPit + 31, "R", , , , -1)
            End If
            _drawPrinter.myCelText(Trim(.kiTotal), xPit + 83, yPit + 31, xPit + 100, yPit + 33, "R", , , , -1)
            _drawPrinter.myCelText(Trim(.yongsuKumak), xPit + 83, yPit + 33, xPit + 100, yPit + 35, "R", , , , -1)
            If (.napbuChecked = False And .submitChecked = False) Then
                _drawPrinter.myCelText(Trim(.cardKumak), xPit + 83, yPit + 35, xPit + 100, yPit + 37, "R", , , , -1)
                _drawPrinter.myCelText(Trim(.CashYongKumak), xPit + 83, yPit + 37, xPit + 100, yPit + 39, "R", , , , -1)
                _drawPrinter.myCelText(Trim(.cashKumak), xPit + 83, yPit + 39, xPit + 100, yPit + 41, "R", , , , -1)
                _drawPrinter.myCelText(Trim(.sunapKumak), xPit + 83, yPit + 41, xPit + 100, yPit + 43, "R", , , , -1)
                ' Setup96 is read as positional flags: character 3 controls dcKumak and character
                ' 1 controls misuKumak. A string too short for a position yields "" and hides that
                ' amount.
                If Mid(WSREC.Setup96, 3, 1) = "Y" Then
                    _drawPrinter.myCelText(Trim(.dcKumak), xPit + 83, yPit + 43, xPit + 100, yPit + 46, "R", , , , -1)
                End If
                If Left(WSREC.Setup96, 1) = "Y" Then
                    _drawPrinter.myCelText(Trim(.misuKumak), xPit + 83, yPit + 45, xPit + 100, yPit + 48, "R", , , , -1)
                End If
                _drawPrinter.myCelText(Trim(.notKumak), xPit + 83, yPit + 47, xPit + 100, yPit + 52, "R", , , , -1)

                ' A non-empty cashAuthNum with cashYongGubun "1" or "0" selects one of two labels.
                ' Any other gubun prints no label, but sinbunNum and the approval number below are
                ' still printed.
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    _drawPrinter.myCelText("지출증빙", xPit + 83, yPit + 52, xPit + 100, yPit + 54, "C", , , , -1)
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    _drawPrinter.myCelText("소득공제", xPit + 83, yPit + 52, xPit + 100, yPit + 54, "C", , , , -1)
                End If

                If Trim(.cashAuthNum) <> "" Then
                    _drawPrinter.myCelText(.sinbunNum, xPit + 83, yPit + 54, xPit + 100, yPit + 56, "L", , , , -1)
                    _drawPrinter.myCelText(.cashAuthNum, xPit + 83, yPit + 56, xPit + 100, yPit + 58, "L", , , , -1)
                End If

                ' Card name, number and approval line appear only when there is a card approval
                ' number; the approval line adds cardMonthMessage in parentheses.
                If Trim(.cardAuthNum) <> "" Then
                    _drawPrinter.myCelText(.cardNm, xPit + 83, yPit + 58, xPit + 100, yPit + 60, "L", , , , -1)
                    _drawPrinter.myCelText(.cardNO, xPit + 83, yPit + 60, xPit + 100, yPit + 62, "L", , , , -1)
                    _drawPrinter.myCelText(.cardAuthNum & " (" & .cardMonthMessage & ")", xPit + 83, yPit + 62, xPit + 100, yPit + 64, "L", , , , -1)
                End If
            End If

            ' j is advanced by 2 before each draw, so the nine Chamgos lines start at 67 and end
            ' at 83. Each is drawn in the band from j-1 to j+2 on the right side, and indices 0 to
            ' 8 must exist.
            j = 65

            For iLoop = 0 To 8
                j = j + 2
                _drawPrinter.myCelText(Trim(.Chamgos(iLoop)), xPit + 66, yPit + j - 1, xPit + 100, yPit + j + 2, "L", , , , -1)
            Next

            _drawPrinter.Font("돋움체", 10, FontStyle.Bold, , 1)
            ' Only "1" and "2" set a mark; other values leave both boxes empty.
            Select Case Trim(.hosType)
                Case "1" : _drawPrinter.myCelText("√", xPit + 19, yPit + 92, xPit + 22, yPit + 95, "C", , , , -1)
                Case "2" : _drawPrinter.myCelText("√", xPit + 42, yPit + 92, xPit + 45, yPit + 95, "C", , , , -1)
            End Select

            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, , 1)
            _drawPrinter.myCelText(Trim(.saupNO), xPit + 18, yPit + 94, xPit + 33, yPit + 98, "L", , , , -1)
            _drawPrinter.myCelText(Trim(.hosName), xPit + 39, yPit + 94, xPit + 66, yPit + 98, "L", , , , -1)
            _drawPrinter.myCelText(Trim(.HospitalPhone), xPit + 76, yPit + 94, xPit + 100, yPit + 98, "L", , , , -1)

            _drawPrinter.myCelText(Trim(.hosJuso), xPit + 18, yPit + 96, xPit + 66, yPit + 100, "L", , , , -1)
            _drawPrinter.myCelText(Trim(.HospitalRepresentative), xPit + 76, yPit + 96, xPit + 94, yPit + 100, "C", , , , -1)
            ' PaymentDate is split into the first four characters, characters 5 and 6, and the
            ' last two characters, with spaces between so each part lands in its own slot on the
            ' form. This relies on an eight-character value, because Right takes the last two
            ' characters whatever the length.
            _drawPrinter.myCelText(Left(.PaymentDate, 4) & "     " & Mid(.PaymentDate, 5, 2) & "      " & Right(.PaymentDate, 2) & "  ", xPit + 35, yPit + 99, xPit + 80, yPit + 101, "L", , , , -1)

            ' The bitmap built from imgLogo is disposed as soon as it has been drawn, so it is not
            ' kept between pages.
            If .logoExist = True Then
                Using logoBmp As New Bitmap(.imgLogo)
                    _drawPrinter.myDrawPic(logoBmp, xPit + 92, yPit + 94, xPit + 99, yPit + 101)
                End Using
            End If
        End With
    End Sub

End Module

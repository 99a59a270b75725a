' Fills in the variable data of a receipt form on a clsDrawPrint surface, reading every value from
' the shared _printRecord plus the WSREC settings and yongsuType. printDataTypeM places the
' barcode, check marks, patient fields, itemised rows (through typeSubPrint), totals, payment
' details, notes and issuer block at offsets from X and Y. hprintType4_2024 is a PrintPage
' handler. It counts pages in the module-level pPage, picks a copy label by page parity, draws the
' heading and then the data through the type 4 routines, and asks for another page until pPage
' reaches yPages.
Option Strict Off
Option Explicit On

Imports priveVik.frmYoungSu
Imports pelnodexDrawPrint
Imports pelnodexModCommon

Imports ThoughtWorks.QRCode.Codec
Imports MySql.Data.MySqlClient
Imports ConvenientLib
Imports System.Drawing.Printing

Partial Module modYoungsuPrint

    ''' <summary>
    ''' X shifts every field sideways and Y shifts every field downward, except for the barcode
    ''' block. Each myText_ForVB call passes a vertical band, then a horizontal band, then an
    ''' alignment letter, so a field is clipped to that box.
    ''' </summary>
    Private Sub printDataTypeM(ByVal dPrt As clsDrawPrint, ByVal X As Integer, ByVal Y As Integer)
        With _printRecord
            If .imgBarcode IsNot Nothing Then
                ' The barcode and its caption use fixed top rows (0 to 15) that are not offset by
                ' Y, so they stay at the top of the page whatever Y is.
                dPrt.myDrawPic(.imgBarcode, X + 83, 0, X + 99, 15, 0, -20)

                If .barcodeNumber <> "" Then
                    dPrt.Font("돋움체", 9, FontStyle.Regular)
                    dPrt.myText_ForVB("바코드일련번호 : ", 1, 3, X + 2, X + 20, "R")
                    dPrt.myText_ForVB(.barcodeNumber, 1, 3, X + 20, X + 38, "L")
                    dPrt.myText_ForVB("발행일시 : ", 1, 3, X + 38, X + 51, "R")
                    ' Up to 12 characters from position 8 are turned into a number and formatted
                    ' with twelve zero placeholders, which restores any leading zero that Val
                    ' dropped. For example, "240315093005" becomes "24-03-15 09:30:05", and the
                    ' "20" prefix turns it into "2024-03-15 09:30:05".
                    dPrt.myText_ForVB("20" + Format(Val(Mid(.barcodeNumber, 8, 12)), "00-00-00 00:00:00"), 1, 3, X + 51, X + 74, "L")
                End If
            End If

            dPrt.Font("돋움체", 12, FontStyle.Bold)
            If .rePrint Then
                dPrt.myText_ForVB("재발행", Y + 3, Y + 5, X, X + 24, "L")
            End If

            dPrt.Font("돋움체", 15, FontStyle.Bold)
            ' InsuranceType "1" ticks the first box and then uses itGubun to tick one of two
            ' sub-boxes. Any other value, including blank, ticks only the box at X+11.
            If Trim(.InsuranceType) = "1" Then
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 20, X + 24, "L")
                If Trim(.itGubun) = "2" Then
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 28, X + 33, "L")
                Else
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 38, X + 42, "L")
                End If
            Else
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 11, X + 17, "L")
            End If
            dPrt.Font("돋움체", 9, FontStyle.Regular)
            dPrt.myText_ForVB(Trim(.printMessage), Y + 5, Y + 8, X + 74, X + 92, "L")

            dPrt.Font("돋움체", 10, FontStyle.Regular)
            dPrt.myText_ForVB(.Chart & " - " & .TreatmentType, Y + 10, Y + 13, X, X + 16, "C")
            dPrt.myText_ForVB(Trim(.Suname), Y + 10, Y + 13, X + 16, X + 36, "C")

            dPrt.myText_ForVB(Trim(.Term), Y + 10, Y + 13, X + 38, X + 65, "C")
            dPrt.Font("돋움체", 12, FontStyle.Bold)
            ' Only "1" or "2" produce a tick. Any other Gonghyu value leaves both boxes empty.
            Select Case Trim(.Gonghyu)
                Case "1"
                    dPrt.myText_ForVB("∨", Y + 10, Y + 13, X + 82, X + 87, "L")
                Case "2"
                    dPrt.myText_ForVB("∨", Y + 10, Y + 13, X + 74, X + 79, "L")
            End Select
            dPrt.Font("돋움체", 10, FontStyle.Regular)
            dPrt.myText_ForVB(Trim(.kwaMyung), Y + 14, Y + 17, X, X + 16, "C")
            dPrt.myText_ForVB(.drgCode, Y + 14, Y + 17, X + 17, X + 36, "C")
            dPrt.myText_ForVB(.bsCode, Y + 14, Y + 17, X + 38, X + 52, "C")
            ' For TreatmentType "05", jongblName is added in parentheses after yuhyungName in the
            ' same cell.
            If Trim(.TreatmentType) = "05" Then
                dPrt.myText_ForVB(Trim(.yuhyungName) & "(" & Trim(.jongblName) & ")", Y + 14, Y + 17, X + 52, X + 65, "C")
            Else
                dPrt.myText_ForVB(Trim(.yuhyungName), Y + 14, Y + 17, X + 52, X + 65, "C")
            End If
            ' yNumber, like the payment block further down, is printed only when neither
            ' napbuChecked nor submitChecked is set.
            If Not .napbuChecked And Not .submitChecked Then
                dPrt.myText_ForVB(Trim(.yNumber), Y + 14, Y + 17, X + 65, X + 100, "C")
            End If
            dPrt.Font("돋움체", 9, FontStyle.Regular)
            If Trim(.InsuranceType) = "1" Then
                ' The settings are compared in upper case, so "y" counts as enabled. When both are
                ' enabled, one combined label replaces the two single labels.
                If UCase(WSREC.Setup238) = "Y" And UCase(WSREC.Setup104) = "Y" Then
                    dPrt.myText_ForVB("장 기/완화", Y + 71, Y + 75, X + 1, X + 19, "C")
                ElseIf UCase(WSREC.Setup238) = "Y" Then
                    dPrt.myText_ForVB("완 화 의 료", Y + 71, Y + 75, X + 1, X + 19, "C")
                ElseIf UCase(WSREC.Setup104) = "Y" Then
                    dPrt.myText_ForVB("장 기 요 양", Y + 71, Y + 75, X + 1, X + 19, "C")
                End If
            End If

            ' These three labels line up with rows 24 to 26 below, which are drawn under the same
            ' yongsuType and InsuranceType condition.
            If yongsuType = 4 And Trim(.InsuranceType) = "1" Then
                dPrt.myText_ForVB("한방시술료", Y + 73, Y + 77, X + 1, X + 19, "C")
                dPrt.myText_ForVB("한방물리요법료", Y + 75, Y + 79, X + 1, X + 19, "C")
                dPrt.myText_ForVB("한약(첩약)", Y + 77, Y + 81, X + 1, X + 19, "C")
            End If
            ' Each call gets one row's vertical band and six column boundaries shared by all rows.
            ' Rows step down 2 units, and from row 13 onward the bands are 3 or 4 tall and overlap
            ' the next row. The index order is not numeric: 34 and 35 come straight after 1.
            typeSubPrint(.psubR(1), Y + 23, Y + 25, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(34), Y + 25, Y + 27, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(35), Y + 27, Y + 29, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(2), Y + 29, Y + 31, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(3), Y + 31, Y + 33, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(4), Y + 33, Y + 35, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(5), Y + 35, Y + 37, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(6), Y + 37, Y + 39, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(7), Y + 39, Y + 41, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(8), Y + 41, Y + 43, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(9), Y + 43, Y + 45, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(10), Y + 45, Y + 47, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(11), Y + 47, Y + 49, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(12), Y + 49, Y + 51, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(13), Y + 51, Y + 54, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(14), Y + 53, Y + 56, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(15), Y + 55, Y + 58, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(16), Y + 57, Y + 60, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(17), Y + 59, Y + 62, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(18), Y + 61, Y + 64, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(19), Y + 63, Y + 66, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(20), Y + 65, Y + 68, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(21), Y + 67, Y + 70, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(22), Y + 69, Y + 72, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(23), Y + 71, Y + 75, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            '급여 한방 2대분만비 추가 ----------------------- 2
            If yongsuType = 4 And Trim(.InsuranceType) = "1" Then
                typeSubPrint(.psubR(24), Y + 73, Y + 77, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
                typeSubPrint(.psubR(25), Y + 75, Y + 79, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
                typeSubPrint(.psubR(26), Y + 77, Y + 81, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            End If
            ' These rows are drawn in every case. When the type 4 condition fails, the band from
            ' Y+73 to Y+81 above them stays blank.
            typeSubPrint(.psubR(32), Y + 79, Y + 83, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(28), Y + 82, Y + 84, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64) '식대 한방비단가 추가 
            typeSubPrint(.psubR(29), Y + 84, Y + 86, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64) '식대 한방비단가 추가 
            typeSubPrint(.psubR(33), Y + 85, Y + 89, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            typeSubPrint(.psubR(30), Y + 87, Y + 91, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            ' Only row 31 is printed in bold. The regular font is restored right after so that
            ' sangKumak and the later fields are not bold.
            dPrt.Font("돋움체", 9, FontStyle.Bold)
            typeSubPrint(.psubR(31), Y + 90, Y + 92, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)
            dPrt.Font("돋움체", 9, FontStyle.Regular)
            dPrt.myText_ForVB(Trim(.sangKumak), Y + 92, Y + 94, X + 18, X + 26, "R")

            dPrt.Font("돋움체", 10, FontStyle.Regular)
            ' The totals column is right-aligned between X+83 and X+100, and each amount sits in
            ' its own vertical band.
            dPrt.myText_ForVB(Trim(.ChongKumak), Y + 18, Y + 23, X + 83, X + 100, "R")
            dPrt.myText_ForVB(Trim(.bonKumak), Y + 23, Y + 27, X + 83, X + 100, "R")
            dPrt.myText_ForVB(Trim(.JangKumak), Y + 27, Y + 29, X + 83, X + 100, "R")
            ' Val returns 0 for blank or non-numeric text, so such a jiwonKumak prints nothing.
            ' The "산전" label appears only when pregKumak is also non-zero.
            If Val(.jiwonKumak) <> 0 Then
                If Val(.pregKumak) <> 0 Then
                    dPrt.myText_ForVB("산전", Y + 29, Y + 31, X + 66, X + 70, "R")
                End If
                dPrt.myText_ForVB(Trim(.jiwonKumak), Y + 29, Y + 31, X + 83, X + 100, "R")
            End If
            dPrt.myText_ForVB(Trim(.kiTotal), Y + 31, Y + 33, X + 83, X + 100, "R")
            dPrt.myText_ForVB(Trim(.yongsuKumak), Y + 33, Y + 35, X + 83, X + 100, "R")
            If Not .napbuChecked And Not .submitChecked Then
                dPrt.myText_ForVB(Trim(.cardKumak), Y + 35, Y + 37, X + 83, X + 100, "R")
                dPrt.myText_ForVB(Trim(.CashYongKumak), Y + 37, Y + 39, X + 83, X + 100, "R")
                dPrt.myText_ForVB(Trim(.cashKumak), Y + 39, Y + 41, X + 83, X + 100, "R")
                dPrt.myText_ForVB(Trim(.sunapKumak), Y + 41, Y + 43, X + 83, X + 100, "R")
                ' Setup96 is read by character position. The third character controls dcKumak and
                ' the first controls misuKumak.
                If Mid(WSREC.Setup96, 3, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.dcKumak), Y + 43, Y + 46, X + 83, X + 100, "R")
                End If
                If Left(WSREC.Setup96, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.misuKumak), Y + 45, Y + 48, X + 83, X + 100, "R")
                End If
                dPrt.myText_ForVB(Trim(.notKumak), Y + 47, Y + 52, X + 83, X + 100, "R")

                ' The cash receipt label depends on cashYongGubun being "1" or "0". With any other
                ' value no label is printed, but the identity and approval numbers below still
                ' print whenever cashAuthNum is non-blank.
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    dPrt.myText_ForVB("지출증빙", Y + 52, Y + 54, X + 83, X + 100, "C")
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    dPrt.myText_ForVB("소득공제", Y + 52, Y + 54, X + 83, X + 100, "C")
                End If
                If Trim(.cashAuthNum) <> "" Then
                    dPrt.myText_ForVB(.sinbunNum, Y + 54, Y + 56, X + 83, X + 100, "L")
                    dPrt.myText_ForVB(.cashAuthNum, Y + 56, Y + 58, X + 83, X + 100, "L")
                End If
                ' Card name, number and approval line appear only when cardAuthNum is non-blank.
                ' The approval line ends with cardMonthMessage in parentheses.
                If Trim(.cardAuthNum) <> "" Then
                    dPrt.myText_ForVB(.cardNm, Y + 58, Y + 60, X + 83, X + 100, "L")
                    dPrt.myText_ForVB(.cardNO, Y + 60, Y + 62, X + 83, X + 100, "L")
                    dPrt.myText_ForVB(.cardAuthNum & " (" + .cardMonthMessage + ")", Y + 62, Y + 64, X + 83, X + 100, "L")
                End If
            End If
            Dim I As Integer = 65
            For Ix As Integer = 0 To 8 '2022 조제료 추가 되서 변경
                I = I + 2
                dPrt.myText_ForVB(Trim(.Chamgos(Ix)), Y + I - 1, Y + I + 2, X + 66, X + 100, "L")
            Next

            dPrt.Font("돋움체", 10, FontStyle.Bold)
            ' hosType "1" or "2" ticks one of two boxes. Other values tick neither.
            Select Case Trim(.hosType)
                Case "1"
                    dPrt.myText_ForVB("√", Y + 94, Y + 96, X + 19, X + 22, "C")
                Case "2"
                    dPrt.myText_ForVB("√", Y + 94, Y + 96, X + 42, X + 45, "C")
            End Select
            dPrt.Font("돋움체", 10, FontStyle.Regular)
            dPrt.myText_ForVB(Trim(.saupNO), Y + 96, Y + 99, X + 18, X + 33, "L")
            dPrt.myText_ForVB(Trim(.hosName), Y + 96, Y + 99, X + 39, X + 66, "L")
            dPrt.myText_ForVB(Trim(.HospitalPhone), Y + 96, Y + 99, X + 76, X + 100, "L")
            dPrt.myText_ForVB(Trim(.hosJuso), Y + 98, Y + 101, X + 18, X + 66, "L")
            dPrt.myText_ForVB(Trim(.HospitalRepresentative), Y + 98, Y + 101, X + 76, X + 94, "C")
            ' PaymentDate is split into its first 4, 5th and 6th, and last 2 characters, with
            ' spaces between them so that each part falls into its printed slot. This assumes an
            ' 8-character yyyymmdd value: "20240315" becomes "2024     03      15  ".
            dPrt.myText_ForVB(Left(.PaymentDate, 4) + "     " + Mid(.PaymentDate, 5, 2) + "      " + Right(.PaymentDate, 2) + "  ", Y + 100, Y + 103, X + 35, X + 80, "L")
            ' The logo is drawn only when logoExist is set, in the lower right corner of the
            ' issuer block.
            If .logoExist Then
                dPrt.myDrawPic(.imgLogo, X + 92, Y + 95, X + 99, Y + 102)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs once for each page the print job requests. The state of pPage carries over between
    ''' calls, and the handler returns after each page.
    ''' </summary>
    Private Sub hprintType4_2024(ByVal Sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim X As Integer = 0 '100mm
        Dim Y As Integer = 8 '140mm
        _drawPrinter.Set_Position(e, 100, 140, 0, 0)
        ' Page numbers start at 1 for the first call when pPage begins at 0. Odd pages get the
        ' recipient copy label and even pages get the supplier copy label.
        pPage = pPage + 1
        If pPage Mod 2 = 0 Then
            ' The label is stored in the shared record rather than passed as an argument, so the
            ' drawing routines read it from there.
            _printRecord.printMessage = "공급자보관용"
        Else
            _printRecord.printMessage = "공급받는자보관용"
        End If
        ' The heading is drawn before the data so that the data is printed over the form layout
        ' for the same X and Y.
        hprintHeadingType4(_drawPrinter, X, Y)
        hprintDataType4(_drawPrinter, X, Y)
        ' pPage is increased before this check, so with yPages = 2 the first call asks for another
        ' page (1 < 2) and the second call stops (2 < 2 is false).
        If pPage < _printRecord.yPages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub


End Module

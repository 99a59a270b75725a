Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports pelnodexDrawPrint
Imports pelnodexModCommon.modCommon
Partial Module modYoungsuPrint
    ''' <summary>
    ''' Draws one page of the type-H receipt from the shared _printRecord through _drawPrinter; most
    ''' positions are offsets from xPit and yPit, so the whole form can be moved by changing the two
    ''' arguments. Each block sets its own font before drawing, and a font stays active for every
    ''' later call until the next Font call.
    ''' </summary>
    Public Sub printDataTypeH(ByVal xPit As Integer, ByVal yPit As Integer)
        Dim i As Integer
        Dim yLine As Integer

        With _printRecord
            ' The barcode block uses fixed coordinates with no xPit or yPit added, so it does not
            ' move with the rest of the form; without an image, the serial number and issue time
            ' are skipped too.
            If Not (_printRecord.imgBarcode Is Nothing) Then
                _drawPrinter.myDrawPic(_printRecord.imgBarcode, 83, 0, 99, 15, 0, -20)
                If _printRecord.barcodeNumber <> "" Then
                    _drawPrinter.Font("돋움체", 9, Drawing.FontStyle.Regular)
                    _drawPrinter.myText_ForVB("바코드일련번호 : ", 1, 3, 2, 20, "R")
                    _drawPrinter.myText_ForVB(_printRecord.barcodeNumber, 1, 3, 20, 38, "L")
                    _drawPrinter.myText_ForVB("발행일시 : ", 1, 3, 38, 51, "R")
                    ' Characters 8 to 19 of the barcode number are turned into a number and
                    ' re-formatted as a timestamp; Val drops leading zeros, but the 0 placeholders
                    ' restore them, e.g. "010203040506" gives 10203040506, then "01-02-03
                    ' 04:05:06", printed as "2001-02-03 04:05:06".
                    Dim pha30 As Double = Val(Mid(_printRecord.barcodeNumber, 8, 12))
                    Dim pha30S As String = Format(pha30, "00-00-00 00:00:00")
                    _drawPrinter.myText_ForVB("20" & pha30S, 1, 3, 51, 74, "L")
                End If
            End If

            _drawPrinter.Font("돋움체", 14, Drawing.FontStyle.Bold)
            ' InsuranceType "1" gets two marks, one fixed at +24 and one at +32 or +42 chosen by
            ' itGubun ("2" versus anything else); any other InsuranceType gets a single mark at
            ' +14.
            If Trim(.InsuranceType) = "1" Then
                _drawPrinter.myCelText("∨", xPit + 24, yPit + 4, xPit + 28, yPit + 8, "C")
                If Trim(.itGubun) = "2" Then
                    _drawPrinter.myCelText("∨", xPit + 32, yPit + 4, xPit + 36, yPit + 8, "C")
                Else
                    _drawPrinter.myCelText("∨", xPit + 42, yPit + 4, xPit + 46, yPit + 8, "C")
                End If
            Else
                _drawPrinter.myCelText("∨", xPit + 14, yPit + 4, xPit + 18, yPit + 8, "C")
            End If
            _drawPrinter.Font("돋움체", 9, Drawing.FontStyle.Regular)
            ' printMessage is set by the page handler before this routine runs, so it shows which
            ' copy the current page is.
            _drawPrinter.myCelText(Trim(.printMessage), xPit + 25, yPit + 1, xPit + 50, yPit + 3, "L")

            _drawPrinter.Font("돋움체", 10, Drawing.FontStyle.Regular)
            _drawPrinter.myCelText(.Chart & " - " & .TreatmentType, xPit + 3, yPit + 10, xPit + 20, yPit + 12)

            _drawPrinter.myCelText(Trim(.Suname), xPit + 20, yPit + 10, xPit + 41, yPit + 12)

            _drawPrinter.myCelText(Trim(.Term), xPit + 41, yPit + 10, xPit + 66, yPit + 12)

            _drawPrinter.Font("돋움체", 10, Drawing.FontStyle.Bold)
            ' Only Gonghyu "1" or "2" draws a mark; blank or other values leave both boxes empty.
            If Trim(.Gonghyu) = "1" Then
                _drawPrinter.myCelText("∨", xPit + 81, yPit + 10, xPit + 86, yPit + 12, "L")
            ElseIf Trim(.Gonghyu) = "2" Then
                _drawPrinter.myCelText("∨", xPit + 70, yPit + 10, xPit + 75, yPit + 12, "L")
            End If

            _drawPrinter.Font("돋움체", 10, Drawing.FontStyle.Regular)
            _drawPrinter.myCelText(Trim(.kwaMyung), xPit + 3, yPit + 14, xPit + 20, yPit + 16)

            _drawPrinter.myCelText(Trim(.drgCode), xPit + 20, yPit + 14, xPit + 41, yPit + 16)

            _drawPrinter.myCelText(Trim(.bsCode), xPit + 41, yPit + 14, xPit + 55, yPit + 16)

            _drawPrinter.myCelText(Trim(.yuhyungName) & " " & Trim(.jongblName), xPit + 55, yPit + 14, xPit + 66, yPit + 16)

            ' When either napbuChecked or submitChecked is true, yNumber is left off, as is the
            ' whole payment block further down.
            If Not (.napbuChecked Or .submitChecked) Then
                _drawPrinter.myCelText(.yNumber, xPit + 66, yPit + 14, xPit + 99, yPit + 16)
            End If

            _drawPrinter.Font("돋움체", 9, Drawing.FontStyle.Regular)
            ' yLine is raised before each draw, so row i sits at yPit+20+2i: row 1 at +22 and row
            ' 26 at +72, each 2 units tall.
            yLine = yPit + 20
            For i = 1 To 26
                yLine = yLine + 2
                _drawPrinter.myCelText(Trim(.psubR(i).bonKumak), xPit + 20, yLine, xPit + 30, yLine + 2, "R")
                _drawPrinter.myCelText(Trim(.psubR(i).chungKumak), xPit + 30, yLine, xPit + 41, yLine + 2, "R")
                _drawPrinter.myCelText(Trim(.psubR(i).allKumak), xPit + 41, yLine, xPit + 50, yLine + 2, "R")
                _drawPrinter.myCelText(Trim(.psubR(i).selectKumak), xPit + 50, yLine, xPit + 59, yLine + 2, "R")
                _drawPrinter.myCelText(Trim(.psubR(i).bigupKumak), xPit + 59, yLine, xPit + 69, yLine + 2, "R")
            Next
            ' The summary rows below the loop are stacked at +76, +78, +80, +82 and +84 in the
            ' index order 28, 29, 33, 30, 31, so entry 33 sits between 29 and 30 on the page;
            ' entries 27 and 32 are not printed.
            _drawPrinter.myCelText(Trim(.psubR(28).bonKumak), xPit + 20, yPit + 76, xPit + 30, yPit + 78, "R")
            _drawPrinter.myCelText(Trim(.psubR(28).chungKumak), xPit + 30, yPit + 76, xPit + 41, yPit + 78, "R")
            _drawPrinter.myCelText(Trim(.psubR(28).allKumak), xPit + 41, yPit + 76, xPit + 50, yPit + 78, "R")
            _drawPrinter.myCelText(Trim(.psubR(28).selectKumak), xPit + 50, yPit + 76, xPit + 59, yPit + 78, "R")
            _drawPrinter.myCelText(Trim(.psubR(28).bigupKumak), xPit + 59, yPit + 76, xPit + 69, yPit + 78, "R")

            _drawPrinter.myCelText(Trim(.psubR(29).bonKumak), xPit + 20, yPit + 78, xPit + 30, yPit + 80, "R")
            _drawPrinter.myCelText(Trim(.psubR(29).chungKumak), xPit + 30, yPit + 78, xPit + 41, yPit + 80, "R")
            _drawPrinter.myCelText(Trim(.psubR(29).allKumak), xPit + 41, yPit + 78, xPit + 50, yPit + 80, "R")
            _drawPrinter.myCelText(Trim(.psubR(29).selectKumak), xPit + 50, yPit + 78, xPit + 59, yPit + 80, "R")
            _drawPrinter.myCelText(Trim(.psubR(29).bigupKumak), xPit + 59, yPit + 78, xPit + 69, yPit + 80, "R")

            _drawPrinter.myCelText(Trim(.psubR(33).bonKumak), xPit + 20, yPit + 80, xPit + 30, yPit + 82, "R")
            _drawPrinter.myCelText(Trim(.psubR(33).chungKumak), xPit + 30, yPit + 80, xPit + 41, yPit + 82, "R")
            _drawPrinter.myCelText(Trim(.psubR(33).allKumak), xPit + 41, yPit + 80, xPit + 50, yPit + 82, "R")
            _drawPrinter.myCelText(Trim(.psubR(33).selectKumak), xPit + 50, yPit + 80, xPit + 59, yPit + 82, "R")
            _drawPrinter.myCelText(Trim(.psubR(33).bigupKumak), xPit + 59, yPit + 80, xPit + 69, yPit + 82, "R")

            _drawPrinter.myCelText(Trim(.psubR(30).bonKumak), xPit + 20, yPit + 82, xPit + 30, yPit + 84, "R")
            _drawPrinter.myCelText(Trim(.psubR(30).chungKumak), xPit + 30, yPit + 82, xPit + 41, yPit + 84, "R")
            _drawPrinter.myCelText(Trim(.psubR(30).allKumak), xPit + 41, yPit + 82, xPit + 50, yPit + 84, "R")
            _drawPrinter.myCelText(Trim(.psubR(30).selectKumak), xPit + 50, yPit + 82, xPit + 59, yPit + 84, "R")
            _drawPrinter.myCelText(Trim(.psubR(30).bigupKumak), xPit + 59, yPit + 82, xPit + 69, yPit + 84, "R")
            ' The bold font set here stays in force for row 31, sangKumak and the totals column,
            ' and lasts until the font is reset inside the payment block or before the notes.
            _drawPrinter.Font("돋움체", 10, Drawing.FontStyle.Bold)

            _drawPrinter.myCelText(Trim(.psubR(31).bonKumak), xPit + 20, yPit + 84, xPit + 30, yPit + 86, "R")
            _drawPrinter.myCelText(Trim(.psubR(31).chungKumak), xPit + 30, yPit + 84, xPit + 41, yPit + 86, "R")
            _drawPrinter.myCelText(Trim(.psubR(31).allKumak), xPit + 41, yPit + 84, xPit + 50, yPit + 86, "R")
            _drawPrinter.myCelText(Trim(.psubR(31).selectKumak), xPit + 50, yPit + 84, xPit + 59, yPit + 86, "R")
            _drawPrinter.myCelText(Trim(.psubR(31).bigupKumak), xPit + 59, yPit + 84, xPit + 69, yPit + 86, "R")

            _drawPrinter.myCelText(Trim(.sangKumak), xPit + 20, yPit + 86, xPit + 30, yPit + 88, "R")

            ' The right-hand totals column begins here; the first two boxes are 4 units tall and
            ' the rest are 2 units tall.
            _drawPrinter.myCelText(Trim(.ChongKumak), xPit + 86, yPit + 18, xPit + 99, yPit + 22, "R")
            _drawPrinter.myCelText(Trim(.bonKumak), xPit + 86, yPit + 22, xPit + 99, yPit + 26, "R")
            _drawPrinter.myCelText(Trim(.JangKumak), xPit + 86, yPit + 26, xPit + 99, yPit + 28, "R")
            _drawPrinter.myCelText(Trim(.jiwonKumak), xPit + 86, yPit + 28, xPit + 99, yPit + 30, "R")
            _drawPrinter.myCelText(Trim(.kiTotal), xPit + 86, yPit + 30, xPit + 99, yPit + 32, "R")

            _drawPrinter.myCelText(Trim(.yongsuKumak), xPit + 86, yPit + 32, xPit + 99, yPit + 34, "R")
            If Not (.napbuChecked Or .submitChecked) Then
                _drawPrinter.myCelText(Trim(.cardKumak), xPit + 86, yPit + 34, xPit + 99, yPit + 36, "R")
                _drawPrinter.myCelText(Trim(.CashYongKumak), xPit + 86, yPit + 36, xPit + 99, yPit + 38, "R")
                _drawPrinter.myCelText(Trim(.cashKumak), xPit + 86, yPit + 38, xPit + 99, yPit + 40, "R")
                _drawPrinter.myCelText(Trim(.sunapKumak), xPit + 86, yPit + 40, xPit + 99, yPit + 42, "R")
                ' Setup96 works as a set of Y flags: the third character enables the discount line
                ' and the first enables the unpaid line; without a flag the line stays blank but
                ' keeps its space.
                If Mid(WSREC.Setup96, 3, 1) = "Y" Then
                    _drawPrinter.myCelText(Trim(.dcKumak), xPit + 86, yPit + 42, xPit + 99, yPit + 44, "R")
                End If
                If Left(WSREC.Setup96, 1) = "Y" Then
                    _drawPrinter.myCelText(Trim(.misuKumak), xPit + 86, yPit + 44, xPit + 99, yPit + 46, "R")
                End If
                _drawPrinter.myCelText(Trim(.notKumak), xPit + 86, yPit + 46, xPit + 99, yPit + 50, "R")
                _drawPrinter.Font("돋움체", 10, Drawing.FontStyle.Regular)
                ' The cash receipt label depends on cashYongGubun, "1" or "0"; any other value
                ' prints no label, but the identity and approval numbers below still print
                ' whenever cashAuthNum is not blank.
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    _drawPrinter.myCelText("지출증빙", xPit + 86, yPit + 50, xPit + 99, yPit + 52, "L")
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    _drawPrinter.myCelText("소득공제", xPit + 86, yPit + 50, xPit + 99, yPit + 52, "L")
                End If
                If Trim(.cashAuthNum) <> "" Then
                    _drawPrinter.myCelText(.sinbunNum, xPit + 86, yPit + 52, xPit + 99, yPit + 54, "L")
                    _drawPrinter.myCelText(.cashAuthNum, xPit + 86, yPit + 54, xPit + 99, yPit + 56, "L")
                End If
                ' Card name, number and approval line print only with a non-blank cardAuthNum; the
                ' approval line joins the number and cardMonthMessage, e.g. "123 (x)".
                If Trim(.cardAuthNum) <> "" Then
                    _drawPrinter.myCelText(.cardNm, xPit + 86, yPit + 56, xPit + 99, yPit + 58, "L")
                    _drawPrinter.myCelText(.cardNO, xPit + 86, yPit + 58, xPit + 99, yPit + 60, "L")
                    _drawPrinter.myCelText(.cardAuthNum & " (" & .cardMonthMessage & ")", xPit + 86, yPit + 60, xPit + 99, yPit + 62, "L")
                End If
            End If

            _drawPrinter.Font("돋움체", 10, Drawing.FontStyle.Regular)
            ' yLine starts at 64 and is added to yPit at draw time, so the nine notes Chamgos(0)
            ' to Chamgos(8) fall at yPit+66 through yPit+82.
            yLine = 64
            For i = 0 To 8
                yLine = yLine + 2
                _drawPrinter.myCelText(.Chamgos(i), xPit + 69, yPit + yLine, xPit + 99, yPit + yLine + 2, "L")
            Next

            _drawPrinter.Font("돋움체", 10, Drawing.FontStyle.Bold)
            ' Only hosType "1" or "2" places a check; other values leave both boxes empty.
            Select Case Trim(.hosType)
                Case "1"
                    _drawPrinter.myCelText("√", xPit + 20, yPit + 88, xPit + 25, yPit + 90, "C")
                Case "2"
                    _drawPrinter.myCelText("√", xPit + 42, yPit + 88, xPit + 47, yPit + 90, "C")
            End Select

            _drawPrinter.Font("돋움체", 10, Drawing.FontStyle.Regular)
            _drawPrinter.myCelText(.saupNO, xPit + 20, yPit + 90, xPit + 36, yPit + 92, "L")

            _drawPrinter.myCelText(Trim(.hosName), xPit + 41, yPit + 90, xPit + 69, yPit + 92, "L")
            _drawPrinter.myCelText(Trim(.hosJuso), xPit + 20, yPit + 92, xPit + 69, yPit + 94, "L")

            _drawPrinter.myCelText(Trim(.HospitalPhone), xPit + 82, yPit + 90, xPit + 99, yPit + 92, "L")
            _drawPrinter.myCelText(Trim(.HospitalRepresentative), xPit + 82, yPit + 92, xPit + 90, yPit + 94)

            ' PaymentDate is split as four, two and two characters, e.g. "12345678" gives "1234",
            ' "56", "78"; the last part is taken from the right end, so a string of a different
            ' length shifts the day field.
            _drawPrinter.myCelText(Left(.PaymentDate, 4), xPit + 40, yPit + 94, xPit + 44, yPit + 96, "R")
            _drawPrinter.myCelText(Mid(.PaymentDate, 5, 2), xPit + 48, yPit + 94, xPit + 51, yPit + 96, "R")
            _drawPrinter.myCelText(Right(.PaymentDate, 2), xPit + 55, yPit + 94, xPit + 58, yPit + 96, "R")
        End With
    End Sub

    ''' <summary>
    ''' PrintPage handler: each call draws one page, with the x offset fixed at 8 and the y offset
    ''' at 0.
    ''' </summary>
    Private Sub printTypeI_Print(ByVal Sender As System.Object, ByVal e As PrintPageEventArgs)
        Dim xPit As Integer, yPit As Integer
        xPit = 8
        yPit = 0

        ' The event args are handed to the drawer before any drawing, so every later call on this
        ' page draws onto this page.
        _drawPrinter.Set_Position(e, 100, 140)

        ' pPage is module-level and grows across calls, so its parity alternates the copy label:
        ' page 1 and other odd pages read "공급받는자보관용", and even pages read "공급자보관용".
        pPage += 1
        If (pPage Mod 2) = 0 Then
            _printRecord.printMessage = "공급자보관용"
        Else
            _printRecord.printMessage = "공급받는자보관용"
        End If

        printDataTypeI(yPit, xPit)

        ' Printing continues while pPage is below yPages, e.g. with yPages 2, page 1 asks for more
        ' and page 2 ends the job.
        If (pPage < _printRecord.yPages) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
End Module

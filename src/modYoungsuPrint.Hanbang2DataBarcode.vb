' Draws one receipt layout onto the shared printer object, and builds the pipe-delimited text that
' becomes a barcode image. hprintDataType2 reads every value from the module-level _printRecord
' and places it at fixed offsets from a caller-given origin, switching fonts between groups of
' cells. The barcode path starts at ubcareYongsuSetting. It creates a fresh record, has
' ubcareYongsuTypeSetting fill its sections from an snRecord, converts the record to text and
' writes the image file. The header step produces a document number that flows back to the caller
' through the ByRef barcodeNumber parameter.
Option Strict Off
Option Explicit On
Imports csKioskPrint.pelnodexKioskPrint
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon

Partial Module modYoungsuPrint

    ''' <summary>
    ''' Every coordinate is an offset added to xPit or yPit, so the whole form moves together. Each
    ''' myCelText_ForVB call takes top and bottom first, then left and right, then the alignment.
    ''' The font is state held on _drawPrinter, so each Font call applies to every later cell until
    ''' the next Font call.
    ''' </summary>
    Private Sub hprintDataType2(ByVal xPit As Integer, ByVal yPit As Integer)
        Dim Index As Integer, iCount As Integer

        With _printRecord

            ' Check marks use a larger bold font; the text rows that follow switch to 9 and then
            ' 10 point regular.
            _drawPrinter.Font("돋움체", 14, FontStyle.Bold, GraphicsUnit.Point, 1, False)

            ' Insurance type "1" always gets the first check plus a second one whose position
            ' depends on itGubun; any other type gets a single check further left.
            If Trim(_printRecord.InsuranceType) = "1" Then
                _drawPrinter.myCelText_ForVB("∨", yPit + 4, yPit + 8, xPit + 22, xPit + 28, "C", 0, 0, Nothing, -1, False, 0.45F)
                If Trim(.itGubun) = "2" Then
                    _drawPrinter.myCelText_ForVB("∨", yPit + 4, yPit + 8, xPit + 30, xPit + 36, "C", 0, 0, Nothing, -1, False, 0.45F)
                Else
                    _drawPrinter.myCelText_ForVB("∨", yPit + 4, yPit + 8, xPit + 40, xPit + 44, "C", 0, 0, Nothing, -1, False, 0.45F)
                End If
            Else
                _drawPrinter.myCelText_ForVB("∨", yPit + 4, yPit + 8, xPit + 16, xPit + 21, "C", 0, 0, Nothing, -1, False, 0.45F)
            End If
            _drawPrinter.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            _drawPrinter.myCelText_ForVB(Trim(.printMessage), yPit + 5, yPit + 8, xPit + 80, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)

            _drawPrinter.myCelText_ForVB(.Chart + " - " + .TreatmentType, yPit + 10, yPit + 12, xPit + 3, xPit + 20, "C", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.Suname), yPit + 10, yPit + 12, xPit + 20, xPit + 41, "C", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(.Term, yPit + 10, yPit + 12, xPit + 41, xPit + 66, "C", 0, 0, Nothing, -1, False, 0.45F)

            ' Only Gonghyu values "1" and "2" produce a mark; any other value leaves both boxes
            ' empty.
            Select Case Trim(.Gonghyu)
                Case "1"
                    _drawPrinter.myCelText_ForVB("∨", yPit + 10, yPit + 12, xPit + 81, xPit + 86, "L", 0, 0, Nothing, -1, False, 0.45F)
                Case "2"
                    _drawPrinter.myCelText_ForVB("∨", yPit + 10, yPit + 12, xPit + 70, xPit + 75, "L", 0, 0, Nothing, -1, False, 0.45F)
            End Select

            _drawPrinter.myCelText_ForVB(Trim(.kwaMyung), yPit + 14, yPit + 16, xPit + 3, xPit + 20, "C", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(.drgCode, yPit + 14, yPit + 16, xPit + 20, xPit + 41, "C", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(.bsCode, yPit + 14, yPit + 16, xPit + 41, xPit + 55, "C", 0, 0, Nothing, -1, False, 0.45F)
            ' Trim runs after the join, so a blank yuhyungName or jongblName leaves no stray space
            ' at either end.
            _drawPrinter.myCelText_ForVB(Trim(.yuhyungName + " " + .jongblName), yPit + 14, yPit + 16, xPit + 55, xPit + 66, "C", 0, 0, Nothing, -1, False, 0.45F)

            ' yNumber is hidden when either napbuChecked or submitChecked is set; the same test
            ' later suppresses the whole payment detail block.
            If Not .napbuChecked And Not .submitChecked Then
                _drawPrinter.myCelText_ForVB(.yNumber, yPit + 14, yPit + 16, xPit + 66, xPit + 99, "C", 0, 0, Nothing, -1, False, 0.45F)
            End If

            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)

            ' Each call prints one psubR item row across the same six column edges. The indices
            ' are out of numeric order because each one is bound to a fixed row position. No item
            ' rows are printed between y 38 and 44 or between 50 and 72.
            typeSubPrint(.psubR(1), yPit + 22, yPit + 24, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(2), yPit + 24, yPit + 26, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(3), yPit + 26, yPit + 28, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(4), yPit + 28, yPit + 30, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(5), yPit + 30, yPit + 32, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(24), yPit + 32, yPit + 34, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(10), yPit + 34, yPit + 36, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(13), yPit + 36, yPit + 38, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(25), yPit + 44, yPit + 46, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(26), yPit + 46, yPit + 48, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(22), yPit + 48, yPit + 50, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            typeSubPrint(.psubR(28), yPit + 72, yPit + 74, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            ' Row 31 is printed bold and four units tall instead of two. The font goes back to
            ' regular immediately afterwards so later cells are not bold.
            _drawPrinter.Font("돋움체", 10, FontStyle.Bold, GraphicsUnit.Point, 1, False)
            typeSubPrint(.psubR(31), yPit + 74, yPit + 78, xPit + 20, xPit + 30, xPit + 41, xPit + 50, xPit + 59, xPit + 69)
            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            _drawPrinter.myCelText_ForVB(Trim(.sangKumak), yPit + 78, yPit + 80, xPit + 20, xPit + 30, "R", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)

            ' Amounts go in a right-aligned column from x 86 to 99, stacked downward from y 18.
            _drawPrinter.myCelText_ForVB(Trim(.ChongKumak), yPit + 18, yPit + 22, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.bonKumak), yPit + 22, yPit + 26, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.JangKumak), yPit + 26, yPit + 28, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.jiwonKumak), yPit + 28, yPit + 30, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.kiTotal), yPit + 30, yPit + 32, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.yongsuKumak), yPit + 32, yPit + 34, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
            If Not .napbuChecked And Not .submitChecked Then
                _drawPrinter.myCelText_ForVB(Trim(.cardKumak), yPit + 34, yPit + 36, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
                _drawPrinter.myCelText_ForVB(Trim(.CashYongKumak), yPit + 36, yPit + 38, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
                _drawPrinter.myCelText_ForVB(Trim(.cashKumak), yPit + 38, yPit + 40, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
                _drawPrinter.myCelText_ForVB(Trim(.sunapKumak), yPit + 40, yPit + 42, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
                ' Setup96 is read as a string of flags. Its third character enables the dcKumak
                ' row and its first character enables the misuKumak row; any value other than "Y"
                ' leaves that row blank.
                If Mid(WSREC.Setup96, 3, 1) = "Y" Then _drawPrinter.myCelText_ForVB(Trim(.dcKumak), yPit + 42, yPit + 44, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
                If Left(WSREC.Setup96, 1) = "Y" Then _drawPrinter.myCelText_ForVB(Trim(.misuKumak), yPit + 44, yPit + 46, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)
                _drawPrinter.myCelText_ForVB(Trim(.notKumak), yPit + 46, yPit + 50, xPit + 86, xPit + 99, "R", 0, 0, Nothing, -1, False, 0.45F)

                ' A label is printed only when a cash approval number exists. cashYongGubun "1"
                ' and "0" pick the two labels and any other value prints none, though the id and
                ' approval number below still print.
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    _drawPrinter.myCelText_ForVB("지출증빙", yPit + 50, yPit + 52, xPit + 86, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    _drawPrinter.myCelText_ForVB("소득공제", yPit + 50, yPit + 52, xPit + 86, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
                End If
                If Trim(.cashAuthNum) <> "" Then
                    _drawPrinter.myCelText_ForVB(.sinbunNum, yPit + 52, yPit + 54, xPit + 86, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
                    _drawPrinter.myCelText_ForVB(.cashAuthNum, yPit + 54, yPit + 56, xPit + 86, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
                End If
                ' The card name, card number and approval line print only when a card approval
                ' number is present; the approval line appends cardMonthMessage in parentheses.
                If Trim(.cardAuthNum) <> "" Then
                    _drawPrinter.myCelText_ForVB(.cardNm, yPit + 56, yPit + 58, xPit + 86, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
                    _drawPrinter.myCelText_ForVB(.cardNO, yPit + 58, yPit + 60, xPit + 86, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
                    _drawPrinter.myCelText_ForVB(.cardAuthNum + " (" + .cardMonthMessage + ")", yPit + 60, yPit + 62, xPit + 86, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
                End If
            End If


            ' Index is raised before each draw, so the nine notes land at y offsets 64, 66 … 80 in
            ' the column from x 69 to 99. These are Chamgos 0 to 8, and the loop stops once iCount
            ' reaches 9. Chamgos must therefore have indices 0 through 8.
            Index = 62
            iCount = 0
            Do
                Index = Index + 2

                _drawPrinter.myCelText_ForVB(.Chamgos(iCount), yPit + Index, yPit + Index + 2, xPit + 69, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
                iCount = iCount + 1
            Loop Until iCount > 8
            _drawPrinter.Font("돋움체", 10, FontStyle.Bold, GraphicsUnit.Point, 1, False)
            ' Hospital type "1" or "2" places a check in one of two boxes; any other value prints
            ' no check.
            Select Case Trim(.hosType)
                Case "1"
                    _drawPrinter.myCelText_ForVB("√", yPit + 80, yPit + 82, xPit + 20, xPit + 23, "L", 0, 0, Nothing, -1, False, 0.45F)
                Case "2"
                    _drawPrinter.myCelText_ForVB("√", yPit + 80, yPit + 82, xPit + 42, xPit + 45, "L", 0, 0, Nothing, -1, False, 0.45F)
            End Select
            _drawPrinter.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            _drawPrinter.myCelText_ForVB(Trim(.saupNO), yPit + 82, yPit + 84, xPit + 20, xPit + 41, "L", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.hosName), yPit + 82, yPit + 84, xPit + 41, xPit + 69, "L", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.HospitalPhone), yPit + 82, yPit + 84, xPit + 82, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.HospitalRepresentative), yPit + 84, yPit + 86, xPit + 82, xPit + 99, "L", 0, 0, Nothing, -1, False, 0.45F)
            _drawPrinter.myCelText_ForVB(Trim(.hosJuso), yPit + 84, yPit + 86, xPit + 20, xPit + 69, "L", 0, 0, Nothing, -1, False, 0.45F)
            ' PaymentDate is split as four, two and two characters. For example, 12345678 prints
            ' as 1234, 56 and 78, separated by padding spaces that space the parts apart within
            ' the cell.
            _drawPrinter.myCelText_ForVB(Left(.PaymentDate, 4) + "     " + Mid(.PaymentDate, 5, 2) + "      " + Right(.PaymentDate, 2) + "  ", yPit + 86, yPit + 88, xPit + 2, xPit + 99, "C", 0, 0, Nothing, -1, False, 0.45F)
        End With
    End Sub

    ''' <summary>
    ''' Builds the barcode image for osnR under the application's temp folder. barcodeFile names the
    ''' file, and barcodeNumber receives the document number produced by the header step. If the
    ''' generated text is blank, no barcode option is set and no file is written.
    ''' </summary>
    Private Sub ubcareYongsuSetting(osnR As snRecord, ByRef barcodeFile As String, Optional ByRef barcodeNumber As String = "")

        Dim uyR As ubcareYongsuRecord
        Dim tString As String

        uyR = New ubcareYongsuRecord
        uyR.Initialize()

        ubcareYongsuTypeSetting(uyR, osnR, barcodeNumber)
        tString = ubcareTypeToText(uyR)

        If Trim(tString) = "" Then Exit Sub
        ' Option 1 is set first, the same value passed as the last argument to
        ' barcodeCreateInPath.
        barcodeOption(1)
        If barcodeCreateInPath(tString, Application.StartupPath + "\temp\", barcodeFile, 1) Then
        End If

    End Sub

    ''' <summary>
    ''' Fills the sections of uyR in a fixed sequence: a header for page 1 of 1, the customer
    ''' section, then a loop over indices 1 to 5. Each index goes through the basic, select and add
    ''' setters in turn, followed by the total, pay, receipt, further and hospital sections.
    ''' </summary>
    Private Sub ubcareYongsuTypeSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord, Optional ByRef barcodeNumber As String = "")
        Dim Index As Integer

        ubcareHeaderSetting(uyR, osnR, 1, 1, barcodeNumber)
        ubcareCustomerSetting(uyR, osnR)
        For Index = 1 To 5
            ubcareBasicSetting(uyR, osnR, Index)
            ubcareSelectSetting(uyR, osnR, Index)
            ubcareAddSetting(uyR, osnR, Index)
        Next Index
        ubcareTotalSetting(uyR, osnR)
        ubcarePaySetting(uyR, osnR)
        ubcareReceiptSetting(uyR, osnR)
        ubcareFurtherSetting(uyR, osnR)
        ubcareHospitalSetting(uyR, osnR)
    End Sub

    ''' <summary>
    ''' Always returns True. The document number comes from ubcareNumberSeek applied to
    ''' ServerTimeSeek's result, so it depends on the server time rather than the local clock.
    ''' </summary>
    Private Function ubcareHeaderSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord, Pages As Integer, Page As Integer, Optional ByRef barcodeNumber As String = "") As Boolean
        Dim tString As String
        tString = ServerTimeSeek()
        With uyR.uhR
            .Index = "MSH"

            .Version = "1.0.0.1"
            .docType = "01"
            .Number = ubcareNumberSeek(tString)

            .Page = Page
            .Pages = Pages

            .lineText = .Index +
                "|" +
                .Version +
                "|" +
                .docType +
                "|" +
                .Number +
                "|" +
                .Page +
                "|" +
                .Pages
        End With

        ' Returns the generated number through the ByRef parameter, so the caller receives the
        ' same value written into the header line.
        barcodeNumber = uyR.uhR.Number

        Return True
    End Function

    ''' <summary>
    ''' Always returns True. The section line starts with the marker "C" and is built entirely from
    ''' osnR plus two lookups.
    ''' </summary>
    Private Function ubcareCustomerSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord) As Boolean
        With uyR.uycR
            .Index = "C"

            .Pymd = osnR.Pymd

            ' Weibgu starts as "0" and becomes "1" when either osnR.Weibgu or osnR.sunapGu is "2".
            ' teGubun is always "0".
            .Weibgu = "0"
            If Trim(osnR.Weibgu) = "2" Then .Weibgu = "1"
            .teGubun = "0"

            If Trim(osnR.sunapGu) = "2" Then .Weibgu = "1"

            .Chart = osnR.Chart
            .Suname = osnR.Suname
            ' The start and end of the period come from the source record's Fymd and Lymd.
            .Symd = osnR.Fymd
            .Eymd = osnR.Lymd

            .Gonghyu = osnR.Gonghyu

            ' The subject and type codes are translated through lookups rather than copied; the
            ' type lookup combines Yuhyung, Jongbl and Gongsang.
            .Kwamok = ubKwamokSeek(osnR.Kwamok)
            .drgCode = osnR.drgCode
            .bsCode = osnR.bsCode
            .Yuhyung = ubcareYuhyungSeek(osnR.Yuhyung, osnR.Jongbl, osnR.Gongsang)

            ' Drops the first two characters of Number, so "AB12345" gives "12345". A value of two
            ' characters or fewer gives an empty string.
            .yNumber = Mid(osnR.Number, 3)

            ' Fourteen fields are joined by "|" with no trailing separator. An empty field still
            ' keeps its separator, so every field stays at its fixed position.
            .lineText = .Index +
                "|" + .Pymd +
                "|" + .Weibgu +
                "|" + .teGubun +
                "|" + .Chart +
                "|" + .Suname +
                "|" + .Symd +
                "|" + .Eymd +
                "|" + .Gonghyu +
                "|" + .Kwamok +
                "|" + .drgCode +
                "|" + .bsCode +
                "|" + .Yuhyung +
                "|" + .yNumber
        End With

        Return True
    End Function

End Module

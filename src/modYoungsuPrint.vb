' Turns a calculated billing record into a formatted receipt record and prints it on the form this
' workstation is set up for. printSet reads the settings, has ypRecordSetting copy the record's
' fields into the module-level _printRecord as display strings, and then sends the job to a
' per-form routine or a PrintDocument page handler. Page handlers receive only the print event, so
' they read _printRecord and the page counter pPage from module state. For that reason the record
' has to be filled and pPage reset to 0 before each Print call.
Imports pelnodexCalculateStructure
Imports pelnodexModCommon

Partial Friend Module modYoungsuPrint
    Public Const vbMillimeters As Short = 0

    ''' <summary>
    ''' Shared drawing helper for every page handler. Set_Position is called with each page's event
    ''' before any drawing.
    ''' </summary>
    Private _drawPrinter As New pelnodexDrawPrint.clsDrawPrint()
    ''' <summary>
    ''' Page counter shared by the PrintPage handlers. It is reset to 0 before each Print and
    ''' decides the copy label and HasMorePages.
    ''' </summary>
    Private pPage As Integer
    ''' <summary>
    ''' Receipt being printed. It is rebuilt by printSet and read by the page handlers, which have
    ''' no parameter to receive it through.
    ''' </summary>
    Private _printRecord As yongsuPrintRecord
    ''' <summary>
    ''' Fills one detail row by adding the matching amounts of two subrecords. Callers pass the
    ''' fresh ostR2 as the second source when the row has only one category. "#,###" prints
    ''' thousands separators, for example 1234567 becomes "1,234,567", and a zero total prints as an
    ''' empty string.
    ''' </summary>
    Private Sub ypSubRecordSetting(ByRef psubR As printSubRecord, ByRef ostR As clsCalculateStructure.stSubRecord, ByRef ostR2 As clsCalculateStructure.stSubRecord)
        psubR.bonKumak = Format(ostR.Bon + ostR2.Bon, "#,###")
        psubR.chungKumak = Format(ostR.Chung + ostR2.Chung, "#,###")
        psubR.allKumak = Format(ostR.All100 + ostR2.All100, "#,###")
        psubR.bigupKumak = Format(ostR.Bigup + ostR2.Bigup, "#,###")
        psubR.selectKumak = Format(ostR.selectKumak + ostR2.selectKumak, "#,###")
    End Sub

    ''' <summary>
    ''' Fills one row of the two-column summary. The first output adds Bon and Chung of both
    ''' sources, and the second adds All100 and Bigup. Both are formatted with "#,###", so a zero
    ''' total becomes an empty string.
    ''' </summary>
    Private Sub sub2RecordSetting(ByRef bohumR As String, ByRef bigupR As String, ByRef ostR As clsCalculateStructure.stSubRecord, ByRef ostR2 As clsCalculateStructure.stSubRecord)
        bohumR = Format(ostR.Bon + ostR.Chung + ostR2.Bon + ostR2.Chung, "#,###")
        bigupR = Format(ostR.All100 + ostR.Bigup + ostR2.All100 + ostR2.Bigup, "#,###")
    End Sub
    ''' <summary>
    ''' Copies every field that the receipt forms print from osnR into ypR as display text. It fills
    ''' the detail rows, the two-column summary, payment totals, masked card and ID numbers, note
    ''' lines and hospital details. The hospital details fall back to the workplace settings.
    ''' </summary>
    Private Sub ypRecordSetting(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByRef ypR As yongsuPrintRecord, Optional ByVal yForm As String = "0", Optional ByVal yMaesu As Integer = 0, Optional ByVal yPrtDev As String = "", Optional ByVal examTitle As Boolean = False)
        ' Second source for rows that have a single category. It is created and initialized here,
        ' and none of the calls below write to it.
        Dim ostR2 As pelnodexCalculateStructure.clsCalculateStructure.stSubRecord = New pelnodexCalculateStructure.clsCalculateStructure.stSubRecord
        ostR2.Initialize()
        ypR.yForm = yForm
        ypR.yPages = yMaesu
        ypR.yPrtDev = yPrtDev
        ypR.rePrint = osnR.rePrint
        ypR.napbuChecked = osnR.napbuChecked
        ypR.submitChecked = osnR.submitChecked
        ypR.printMessage = ""
        ypR.Saup = osnR.Saup
        ypR.InsuranceType = osnR.Weibgu
        ypR.Chart = osnR.Chart
        ypR.TreatmentType = osnR.Yuhyung
        ypR.Suname = osnR.Suname
        ypR.FromDate = osnR.Fymd
        ypR.Lymd = osnR.Lymd
        ypR.SubmitDate = osnR.Ymd

        ' Each eight-digit yyyymmdd value gets dashes after its fourth and sixth digits, and the
        ' two are joined with " ~ ".
        ypR.Term = Format(myVal(osnR.Fymd), "0000-00-00") & " ~ " & Format(myVal(osnR.Lymd), "0000-00-00")
        ypR.Gonghyu = osnR.Gonghyu
        ypR.kwaMyung = osnR.kwaMyung
        ypR.drgCode = osnR.drgCode
        ' A code whose numeric value is 0 or that is blank prints as nothing rather than as a row
        ' of zeros.
        ypR.bsCode = If(Val(osnR.bsCode) = 0, "", Format(myVal(osnR.bsCode), "000/0000/00"))
        ypR.Jongbl = osnR.Jongbl
        ypR.yNumber = Format(osnR.Number, "000000-00000")
        ypR.sunapGu = osnR.sunapGu
        ypR.magamGu = osnR.magamGu
        ' The payment date is taken from the clock at print time, not from osnR.
        ypR.PaymentDate = Format(Now(), "yyyyMMdd")
        ypR.yuhyungName = CodeMyungSeek("유형", osnR.Yuhyung, False, "", False)
        ypR.Jongbl = osnR.Jongbl
        ypR.jongblName = CodeMyungSeek("종별", osnR.Jongbl, False, "", False)
        ypR.itGubun = Trim(osnR.itGubun)

        ypSubRecordSetting(ypR.psubR(1), osnR.Str.jinR, ostR2)
        ypSubRecordSetting(ypR.psubR(2), osnR.Str.ibR, ostR2)
        ypSubRecordSetting(ypR.psubR(3), osnR.Str.dietR, ostR2)
        ypSubRecordSetting(ypR.psubR(4), osnR.Str.toyak2R, ostR2)
        ypSubRecordSetting(ypR.psubR(5), osnR.Str.toyak1R, ostR2)
        ypSubRecordSetting(ypR.psubR(6), osnR.Str.jusa2R, ostR2)
        ypSubRecordSetting(ypR.psubR(7), osnR.Str.jusa1R, ostR2)
        ypSubRecordSetting(ypR.psubR(8), osnR.Str.machiR, ostR2)
        ypSubRecordSetting(ypR.psubR(9), osnR.Str.susulR, ostR2)
        ypSubRecordSetting(ypR.psubR(10), osnR.Str.labR, ostR2)
        ypSubRecordSetting(ypR.psubR(11), osnR.Str.xrayR, ostR2)
        ypSubRecordSetting(ypR.psubR(12), osnR.Str.xraychiryoR, ostR2)
        ypSubRecordSetting(ypR.psubR(13), osnR.Str.jaeryoR, ostR2)
        ypSubRecordSetting(ypR.psubR(14), osnR.Str.ihakR, ostR2)
        ypSubRecordSetting(ypR.psubR(15), osnR.Str.jongR, ostR2)
        ypSubRecordSetting(ypR.psubR(16), osnR.Str.bloodR, ostR2)
        ypSubRecordSetting(ypR.psubR(17), osnR.Str.ctR, ostR2)
        ypSubRecordSetting(ypR.psubR(18), osnR.Str.mriR, ostR2)
        ypSubRecordSetting(ypR.psubR(19), osnR.Str.petR, ostR2)
        ypSubRecordSetting(ypR.psubR(20), osnR.Str.sonoR, ostR2)
        ypSubRecordSetting(ypR.psubR(21), osnR.Str.boR, ostR2)
        ypSubRecordSetting(ypR.psubR(23), osnR.Str.ldrgR, ostR2)
        ypSubRecordSetting(ypR.psubR(24), osnR.Str.hsisulR, ostR2)
        ypSubRecordSetting(ypR.psubR(25), osnR.Str.hmulriR, ostR2)
        ypSubRecordSetting(ypR.psubR(26), osnR.Str.hchupyakR, ostR2)

        ypSubRecordSetting(ypR.psubR(32), osnR.Str.belowR, ostR2)

        ' The kitaR and certR rows are printed separately unless the record is not Hanbang and the
        ' form is one of those listed. In that case certR is added into row 22 together with
        ' kitaR, and row 36 is not set.
        If osnR.Hanbang Then
            ypSubRecordSetting(ypR.psubR(22), osnR.Str.kitaR, ostR2)
            ypSubRecordSetting(ypR.psubR(36), osnR.Str.certR, ostR2)
        Else
            Select Case UCase(ypR.yForm)
                Case "9", "D", "2", "5", "8", "C", "E", "F", "G", "S", "I", "K"
                    ypSubRecordSetting(ypR.psubR(22), osnR.Str.kitaR, osnR.Str.certR)

                Case Else
                    ypSubRecordSetting(ypR.psubR(22), osnR.Str.kitaR, ostR2)
                    ypSubRecordSetting(ypR.psubR(36), osnR.Str.certR, ostR2)
            End Select
        End If

        ypSubRecordSetting(ypR.psubR(28), osnR.Str.npR, ostR2)
        ypSubRecordSetting(ypR.psubR(30), osnR.Str.drgR, ostR2)
        ypSubRecordSetting(ypR.psubR(31), osnR.Str.totalR, ostR2)
        ypSubRecordSetting(ypR.psubR(29), osnR.Str.ldrgchongR, ostR2)
        ypSubRecordSetting(ypR.psubR(33), osnR.Str.wdrgR, ostR2)
        ypSubRecordSetting(ypR.psubR(34), osnR.Str.ib1R, ostR2)
        ypSubRecordSetting(ypR.psubR(35), osnR.Str.ib2R, ostR2)


        ' Several summary rows merge categories: row 4 holds both toyak rows, row 5 both jusa
        ' rows, row 11 xray and xraychiryo, row 13 mri and pet, and row 19 kita and hchupyak.
        sub2RecordSetting(ypR.bohumR(1), ypR.bigupR(1), osnR.Str.jinR, ostR2)
        sub2RecordSetting(ypR.bohumR(2), ypR.bigupR(2), osnR.Str.ibR, ostR2)
        sub2RecordSetting(ypR.bohumR(3), ypR.bigupR(3), osnR.Str.dietR, ostR2)
        sub2RecordSetting(ypR.bohumR(4), ypR.bigupR(4), osnR.Str.toyak1R, osnR.Str.toyak2R)
        sub2RecordSetting(ypR.bohumR(5), ypR.bigupR(5), osnR.Str.jusa1R, osnR.Str.jusa2R)
        sub2RecordSetting(ypR.bohumR(6), ypR.bigupR(6), osnR.Str.machiR, ostR2)
        sub2RecordSetting(ypR.bohumR(7), ypR.bigupR(7), osnR.Str.ihakR, ostR2)
        sub2RecordSetting(ypR.bohumR(8), ypR.bigupR(8), osnR.Str.jongR, ostR2)
        sub2RecordSetting(ypR.bohumR(9), ypR.bigupR(9), osnR.Str.susulR, ostR2)
        sub2RecordSetting(ypR.bohumR(10), ypR.bigupR(10), osnR.Str.labR, ostR2)
        sub2RecordSetting(ypR.bohumR(11), ypR.bigupR(11), osnR.Str.xrayR, osnR.Str.xraychiryoR)
        sub2RecordSetting(ypR.bohumR(12), ypR.bigupR(12), osnR.Str.ctR, ostR2)
        sub2RecordSetting(ypR.bohumR(13), ypR.bigupR(13), osnR.Str.mriR, osnR.Str.petR)
        sub2RecordSetting(ypR.bohumR(14), ypR.bigupR(14), osnR.Str.sonoR, ostR2)
        sub2RecordSetting(ypR.bohumR(15), ypR.bigupR(15), osnR.Str.jaeryoR, ostR2)
        sub2RecordSetting(ypR.bohumR(16), ypR.bigupR(16), osnR.Str.boR, ostR2)
        sub2RecordSetting(ypR.bohumR(17), ypR.bigupR(17), osnR.Str.bloodR, ostR2)

        ' Row 18 only fills the second column, with the record-level All100 total.
        ypR.bigupR(18) = Format(osnR.All100, "#,###")

        sub2RecordSetting(ypR.bohumR(19), ypR.bigupR(19), osnR.Str.kitaR, osnR.Str.hchupyakR)
        sub2RecordSetting(ypR.bohumR(20), ypR.bigupR(20), osnR.Str.ldrgR, ostR2)
        sub2RecordSetting(ypR.bohumR(21), ypR.bigupR(21), osnR.Str.hsisulR, ostR2)
        sub2RecordSetting(ypR.bohumR(22), ypR.bigupR(22), osnR.Str.hmulriR, ostR2)
        sub2RecordSetting(ypR.bohumR(23), ypR.bigupR(23), osnR.Str.hchupyakR, ostR2)
        ypR.bohumR(24) = Format(osnR.Schong, "#,###")

        '본인부담계 별합금액
        ypR.bigupR(24) = Format(osnR.All100 + osnR.bigupKumak, "#,###")

        '본인부담액 별합금액
        ypR.bohumR(25) = Format(osnR.boninKumak, "#,###")
        ypR.bigupR(25) = Format(osnR.All100 + osnR.bigupKumak, "#,###")
        ypR.bohumR(27) = Format(osnR.chungKumak, "#,###")
        sub2RecordSetting(ypR.bohumR(28), ypR.bigupR(28), osnR.Str.certR, ostR2)
        ' The text receipts print the label and the two amounts joined: right-aligned columns.
        For i As Integer = 1 To 28
            ' RSet pads on the left to a fixed width so the columns line up on the right. For
            ' example, "1,234" becomes eleven spaces followed by "1,234", and an empty amount
            ' becomes all spaces.
            ypR.bohumR(i) = RSet(ypR.bohumR(i), 16) : ypR.bigupR(i) = RSet(ypR.bigupR(i), 14)
        Next

        ypR.ChongKumak = Format(osnR.ChongKumak, "#,###") '총진료비 금액
        ' The printed charged amount includes sanghanKumak, and jiwonKumak below likewise includes
        ' pregKumak.
        ypR.chungKumak = Format(osnR.chungKumak + osnR.sanghanKumak, "#,###")
        ypR.bonKumak = Format(osnR.boninKumak, "#,###")
        ypR.JangKumak = Format(osnR.JangKumak, "#,###")
        ypR.jiwonKumak = Format(osnR.jiwonKumak + osnR.pregKumak, "#,###")
        ypR.pregKumak = Format(osnR.pregBigup, "#,###")
        ypR.sangKumak = Format(osnR.sanghanKumak, "#,###")
        ypR.kiTotal = Format(osnR.kiTotal, "#,###")
        ypR.yongsuKumak = Format(osnR.wonSunapKumak, "#,###")
        ypR.cardKumak = Format(osnR.Card, "#,###")
        ypR.CashYongKumak = Format(osnR.CashYongKumak, "#,###")
        ypR.cashKumak = Format(osnR.Cash, "#,###")
        ' The received total is the sum of card, cash-receipt cash and plain cash.
        ypR.sunapKumak = Format(osnR.Card + osnR.CashYongKumak + osnR.Cash, "#,###")
        ypR.dcKumak = Format(osnR.dcKumak, "#,###")
        ypR.misuKumak = Format(osnR.misuKumak, "#,###")
        ypR.notKumak = Format(osnR.notNapbu, "#,###")
        ypR.cashYongGubun = Trim(osnR.cashR.cashYongGubun)
        ' ID and card numbers are masked by juminAsterisk before they reach the printed record.
        ypR.sinbunNum = juminAsterisk(osnR.cashR.Jumin)
        ypR.cashAuthNum = Trim(osnR.cashR.AuthNum)

        ypR.cardNm = Trim(osnR.cardR.cardNm)
        ypR.cardNO = juminAsterisk(osnR.cardR.cardNO)
        ypR.cardAuthNum = Trim(osnR.cardR.AuthNum)
        ypR.cardMonth = Trim(osnR.cardR.Halbu)
        ypR.cardMonthMessage = "일시불"
        ' A blank or zero instalment count prints "일시불". A value such as "03" prints "3개월".
        If Val(ypR.cardMonth) > 0 Then
            ypR.cardMonthMessage = Val(ypR.cardMonth) & "개월"
        End If

        ypR.Chamgo = osnR.Chamgo

        ' A positive exemption amount is added as its own note line. "#,##0" is used here so the
        ' amount is never printed as empty.
        If osnR.exemptKumak > 0 Then
            If Trim(ypR.Chamgo) <> "" Then ypR.Chamgo = ypR.Chamgo + vbCrLf
            ypR.Chamgo = ypR.Chamgo + "보훈감면액 : " + Format(osnR.exemptKumak, "#,##0")

        End If
        ' The notes are split on CRLF into at most ten lines. ReDim Preserve keeps indices 0 to 9,
        ' which drops any lines beyond the tenth and leaves the missing entries as Nothing.
        ypR.Chamgos = Strings.Split(ypR.Chamgo, vbCrLf)
        ReDim Preserve ypR.Chamgos(9)
        ypR.hosType = "1" '병원구분
        ' When the workplace's kSetup10 is "M", hosType is "2". Otherwise it stays "1".
        If UCase(WKSREC(osnR.Saup).kSetup10) = "M" Then ypR.hosType = "2"
        ypR.saupNO = Trim(WKSREC(osnR.Saup).SaupNo)
        ypR.hosName = Trim(osnR.Sangho)
        ' Name, address and representative come from osnR first and fall back to the workplace
        ' record when they are blank.
        If Trim(ypR.hosName) = "" Then ypR.hosName = Trim(WKSREC(osnR.Saup).SangHo)
        ypR.HospitalPhone = Trim(WKSREC(osnR.Saup).TelNo)
        ypR.hosJuso = Trim(osnR.Juso)
        If Trim(ypR.hosJuso) = "" Then ypR.hosJuso = Trim(WKSREC(osnR.Saup).Address)
        ypR.HospitalRepresentative = Trim(osnR.Daepyo)
        If Trim(ypR.HospitalRepresentative) = "" Then ypR.HospitalRepresentative = Trim(WKSREC(osnR.Saup).Daepyo)
        ' logoLoad fills imgLogo and returns whether a logo was found.
        ypR.logoExist = logoLoad(ypR.Saup, ypR.imgLogo)
        ypR.examTitle = examTitle

    End Sub

    ''' <summary>
    ''' Prints the receipt of osnR on this workstation's form ([영수증] 양식 in clientsetup.ini, "1" when
    ''' unset) to its printer or port ([영수증] 출력장치, the default printer when unset), as many sheets as
    ''' the first character of WSREC.Setup118 (2 when unset: the recipient's and the supplier's copy).
    ''' With a UBcare site code in WSREC.Setup170 (not blank or N) it carries the 2D barcode, logged in civilasslist.
    ''' pRow, pCol, pTop and pLeft are the page setup values of pageSetupRead; every caller passes 0.
    ''' </summary>
    Public Sub printSet(ByVal osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByVal pRow As Integer, ByVal pCol As Integer, ByVal pTop As Integer, ByVal pLeft As Integer, Optional ByVal prtImg As Boolean = False, Optional ByVal PrinterName As String = "", Optional ByVal examTitle As Boolean = False)
        ' If Setup118 does not start with a digit, Val returns 0, so the copy count falls back to
        ' 2.
        Dim yForm As String = Trim(clientSetupRead("영수증", "양식"))
        Dim yMaesu As Integer = Val(Left(WSREC.Setup118, 1))
        Dim yPrtDev As String = Trim(clientSetupRead("영수증", "출력장치"))
        If yForm = "" Then yForm = "1"
        If yMaesu = 0 Then yMaesu = 2

        ' A new record is built for each print, so no field from an earlier receipt stays in the
        ' shared _printRecord that the handlers read.
        _printRecord = New yongsuPrintRecord
        _printRecord.Initialize()
        ypRecordSetting(osnR, _printRecord, yForm, yMaesu, yPrtDev, examTitle)

        If Trim(WSREC.Setup170) <> "" And UCase(Trim(WSREC.Setup170)) <> "N" Then
            ' The barcode file is created first and then loaded as an image. The calculation
            ' record is inserted only when that image loaded.
            ubcareYongsuSetting(osnR, _printRecord.barcodeFile, _printRecord.barcodeNumber)
            _printRecord.imgBarcode = fileToImage(_printRecord.barcodeFile)
            If _printRecord.imgBarcode IsNot Nothing Then calTableInsert(calRecordSetting(osnR, _printRecord, 1, 1))
        End If

        ' Forms D, F and S have their own routines that take the copy count. Form G is driven here
        ' one page per copy, and all other forms go to printTypeSelect.
        Select Case UCase(yForm)
            Case "D"
                printTypeD(_printRecord, yMaesu, yPrtDev)
            Case "F"
                printTypeF(_printRecord, yMaesu, yPrtDev)
            Case "S"
                printTypeS(_printRecord, yMaesu, yPrtDev)
            Case "G"
                ' The A4 form is laid out in millimetres: one sheet per copy.
                Dim prtDoc = New System.Drawing.Printing.PrintDocument() With {.PrintController = New System.Drawing.Printing.StandardPrintController()}
                If yPrtDev <> "" Then prtDoc.PrinterSettings.PrinterName = Get_PrinterName(yPrtDev, Win32_PrinterObj, False)
                ' The counter must start from 0 because it is shared with earlier jobs. With
                ' yMaesu 2, page 1 sets HasMorePages to True and page 2 sets it to False, which
                ' gives two sheets.
                pPage = 0
                AddHandler prtDoc.PrintPage, Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                                                 _drawPrinter.Set_Position(e, 210, 297)
                                                 pPage += 1
                                                 printTypeG(_printRecord, 1, yPrtDev)
                                                 e.HasMorePages = pPage < yMaesu
                                             End Sub
                prtDoc.Print()
            Case Else
                printTypeSelect(_printRecord, yForm, yMaesu, yPrtDev, osnR.Hanbang, prtImg, PrinterName)
        End Select
    End Sub

    ''' <summary>
    ''' Masks a number according to its length. A 10-character value keeps its first 3 and last 4
    ''' characters around "***", and an 11-character value keeps the same ends around "****". A
    ''' 13-character value keeps its first 7 characters followed by seven asterisks, and any other
    ''' length keeps its first 8 characters followed by eight asterisks.
    ''' </summary>
    Private Function juminAsterisk(sinbunNum As String) As String
        Select Case Len(sinbunNum)
            Case 10
                juminAsterisk = Left(sinbunNum, 3) & "***" & Right(sinbunNum, 4)
            Case 11
                juminAsterisk = Left(sinbunNum, 3) & "****" & Right(sinbunNum, 4)
            Case 13
                juminAsterisk = Left(sinbunNum, 7) & "*******"
            Case Else
                juminAsterisk = Left(sinbunNum, 8) & "********"
        End Select
    End Function

    ''' <summary>
    ''' Chooses the page handler for a form, then prints. Each handler decides how many pages to
    ''' print from pPage and the record's yPages.
    ''' </summary>
    Private Sub printTypeSelect(ypR As yongsuPrintRecord, yForm As String, yMaesu As Integer, yPrtDev As String, tHanbang As Boolean, Optional ByVal prtImg As Boolean = False, Optional ByVal PrinterName As String = "")
        ' StandardPrintController prints without showing the progress dialog.
        Dim prtDoc = New System.Drawing.Printing.PrintDocument() With {.PrintController = New System.Drawing.Printing.StandardPrintController()}
        With prtDoc
            If Trim(yPrtDev) <> "" Then .PrinterSettings.PrinterName = Get_PrinterName(yPrtDev, Win32_PrinterObj, False)
            .DefaultPageSettings.Landscape = False
        End With

        ' This reset is needed before Print because the handlers count pages in the shared pPage.
        pPage = 0
        ' A Hanbang receipt with yongsuType 2 or 3 only prints on forms 1 to 4, using
        ' hprintType4_2024. For any other form it returns without printing.
        If tHanbang And (yongsuType = 2 Or yongsuType = 3) Then
            Select Case UCase(yForm)
                Case "1", "2", "3", "4"
                    AddHandler prtDoc.PrintPage, AddressOf hprintType4_2024
                    prtDoc.Print()
            End Select
            Exit Sub
        End If
        Select Case UCase(yForm)
            Case "1", "4", "7", "B", "H", "J", "L"
                ' When an insurance company name is set and the image print is requested, the same
                ' handler prints to PrinterName instead of the printer chosen from yPrtDev.
                If BaseListR.실손보험청구.CIcorpName <> "" And prtImg = True Then
                    AddHandler prtDoc.PrintPage, AddressOf printTypeL_Print_2024 '실손보험이미지 출력
                    prtDoc.PrinterSettings.PrinterName = PrinterName
                    prtDoc.Print()
                    Exit Sub
                End If

                AddHandler prtDoc.PrintPage, AddressOf printTypeL_Print_2024
                prtDoc.Print()
            ' No handler is attached and Print is not called for these forms. printSet sends D, F,
            ' G and S elsewhere before this point.
            Case "9", "D"
            Case "2", "5", "8", "C", "E"
            Case "F"
            Case "G"
            Case "S"
            Case "I"
                AddHandler prtDoc.PrintPage, AddressOf modYoungsuPrint.printTypeI_Print
                prtDoc.Print()
            Case "K"
                AddHandler prtDoc.PrintPage, AddressOf modYoungsuPrint.printTypeK_Print_2019
                prtDoc.Print()
            Case "M"
                AddHandler prtDoc.PrintPage, AddressOf modYoungsuPrint.printTypeM_Print_2024
                prtDoc.Print()
        End Select
    End Sub

    ''' <summary>
    ''' PrintPage handler for form K on a 100 by 140 page. It reads the shared _printRecord and
    ''' relies on pPage having been reset to 0 before Print.
    ''' </summary>
    Private Sub printTypeK_Print_2019(ByVal Sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Const ypTop As Integer = 0 '상단여백
        Const YPLEFT_ As Integer = 8 '왼쪽 여백
        _drawPrinter.Set_Position(e, 100, 140, 0.0F, 0.0F)
        pPage = pPage + 1
        ' Odd pages are labelled as the recipient's copy and even pages as the supplier's. With
        ' yPages 2, page 1 is the recipient's copy and page 2 the supplier's.
        If pPage Mod 2 = 0 Then _printRecord.printMessage = "공급자보관용" Else _printRecord.printMessage = "공급받는자보관용"
        printDataTypeK(_drawPrinter, ypTop, YPLEFT_)

        ' Pages continue until the counter reaches the copy count stored in yPages.
        If pPage < _printRecord.yPages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

End Module

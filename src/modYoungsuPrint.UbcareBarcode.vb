' Fills the sections of a ubcareYongsuRecord from a calculated snRecord, renders each section as a
' pipe-delimited line, and also builds a civilAssListRecord and drives page-by-page printing of
' the 2024 form. Each Setting function writes one section and stores its rendered text in that
' section's lineText. ubcareTypeToText only reads those stored lineText values, so the Setting
' calls must run before it. It reads indices 1 to 5 of the B, S and D arrays, so each of those
' needs a Setting call for every index. The print routine keeps its page count in the shared field
' pPage across PrintPage events.
Option Strict Off
Option Explicit On

Imports pelnodexModCommon.modCommon
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports priveVik.modUBCare2DBarcode

Partial Module modYoungsuPrint


#Region "유비케어 2019 관련"
    ''' <summary>
    ''' Fills one B row of the record. Inx picks which amount column of each osnR.Str item is
    ''' copied: 1 Bon, 2 Chung, 3 All100, 4 selectKumak, 5 Bigup. For any other Inx only Index and
    ''' lineText are set, and the remaining fields keep whatever the row already held. The function
    ''' always returns True.
    ''' </summary>
    Private Function ubcareBasicSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord, Inx As Integer) As Boolean
        With uyR.uybR(Inx)
            ' The row label is the prefix plus the index, so Inx 3 gives "B3". It is the first
            ' field of lineText.
            .Index = "B" & CStr(Inx)
            Select Case Inx
                Case 1
                    .Jin = osnR.Str.jinR.Bon
                    .Ib = osnR.Str.ibR.Bon
                    .Diet = osnR.Str.dietR.Bon
                    .Toyak1 = osnR.Str.toyak1R.Bon
                    .Toyak2 = osnR.Str.toyak2R.Bon
                    .Jusa1 = osnR.Str.jusa1R.Bon
                    .Jusa2 = osnR.Str.jusa2R.Bon
                    .Machi = osnR.Str.machiR.Bon
                    .Susul = osnR.Str.susulR.Bon
                    .Lab = osnR.Str.labR.Bon
                    .Xray = osnR.Str.xrayR.Bon
                    .XrayChiryo = osnR.Str.xraychiryoR.Bon
                    .Jaeryo = osnR.Str.jaeryoR.Bon
                    .Mulri = osnR.Str.ihakR.Bon
                    .Jong = osnR.Str.jongR.Bon
                    .Blood = osnR.Str.bloodR.Bon
                Case 2
                    .Jin = osnR.Str.jinR.Chung
                    .Ib = osnR.Str.ibR.Chung
                    .Diet = osnR.Str.dietR.Chung
                    .Toyak1 = osnR.Str.toyak1R.Chung
                    .Toyak2 = osnR.Str.toyak2R.Chung
                    .Jusa1 = osnR.Str.jusa1R.Chung
                    .Jusa2 = osnR.Str.jusa2R.Chung
                    .Machi = osnR.Str.machiR.Chung
                    .Susul = osnR.Str.susulR.Chung
                    .Lab = osnR.Str.labR.Chung
                    .Xray = osnR.Str.xrayR.Chung
                    .XrayChiryo = osnR.Str.xraychiryoR.Chung
                    .Jaeryo = osnR.Str.jaeryoR.Chung
                    .Mulri = osnR.Str.ihakR.Chung
                    .Jong = osnR.Str.jongR.Chung
                    .Blood = osnR.Str.bloodR.Chung
                Case 3
                    .Jin = osnR.Str.jinR.All100
                    .Ib = osnR.Str.ibR.All100
                    .Diet = osnR.Str.dietR.All100
                    .Toyak1 = osnR.Str.toyak1R.All100
                    .Toyak2 = osnR.Str.toyak2R.All100
                    .Jusa1 = osnR.Str.jusa1R.All100
                    .Jusa2 = osnR.Str.jusa2R.All100
                    .Machi = osnR.Str.machiR.All100
                    .Susul = osnR.Str.susulR.All100
                    .Lab = osnR.Str.labR.All100
                    .Xray = osnR.Str.xrayR.All100
                    .XrayChiryo = osnR.Str.xraychiryoR.All100
                    .Jaeryo = osnR.Str.jaeryoR.All100
                    .Mulri = osnR.Str.ihakR.All100
                    .Jong = osnR.Str.jongR.All100
                    .Blood = osnR.Str.bloodR.All100
                Case 4
                    .Jin = osnR.Str.jinR.selectKumak
                    .Ib = osnR.Str.ibR.selectKumak
                    .Diet = osnR.Str.dietR.selectKumak
                    .Toyak1 = osnR.Str.toyak1R.selectKumak
                    .Toyak2 = osnR.Str.toyak2R.selectKumak
                    .Jusa1 = osnR.Str.jusa1R.selectKumak
                    .Jusa2 = osnR.Str.jusa2R.selectKumak
                    .Machi = osnR.Str.machiR.selectKumak
                    .Susul = osnR.Str.susulR.selectKumak
                    .Lab = osnR.Str.labR.selectKumak
                    .Xray = osnR.Str.xrayR.selectKumak
                    .XrayChiryo = osnR.Str.xraychiryoR.selectKumak
                    .Jaeryo = osnR.Str.jaeryoR.selectKumak
                    .Mulri = osnR.Str.ihakR.selectKumak
                    .Jong = osnR.Str.jongR.selectKumak
                    .Blood = osnR.Str.bloodR.selectKumak
                Case 5
                    .Jin = osnR.Str.jinR.Bigup
                    .Ib = osnR.Str.ibR.Bigup
                    .Diet = osnR.Str.dietR.Bigup
                    .Toyak1 = osnR.Str.toyak1R.Bigup
                    .Toyak2 = osnR.Str.toyak2R.Bigup
                    .Jusa1 = osnR.Str.jusa1R.Bigup
                    .Jusa2 = osnR.Str.jusa2R.Bigup
                    .Machi = osnR.Str.machiR.Bigup
                    .Susul = osnR.Str.susulR.Bigup
                    .Lab = osnR.Str.labR.Bigup
                    .Xray = osnR.Str.xrayR.Bigup
                    .XrayChiryo = osnR.Str.xraychiryoR.Bigup
                    .Jaeryo = osnR.Str.jaeryoR.Bigup
                    .Mulri = osnR.Str.ihakR.Bigup
                    .Jong = osnR.Str.jongR.Bigup
                    .Blood = osnR.Str.bloodR.Bigup
            End Select
            ' Builds the row as a pipe-joined string in a fixed field order. ubcareTypeToText
            ' later copies it verbatim, so changing this order changes the output layout.
            .lineText = .Index & "|" & .Jin & "|" & .Ib & "|" & .Diet & "|" & .Toyak1 & "|" & .Toyak2 & "|" & .Jusa1 & "|" & .Jusa2 & "|" & .Machi & "|" & .Susul & "|" & .Lab & "|" & .Xray & "|" & .XrayChiryo & "|" & .Jaeryo & "|" & .Mulri & "|" & .Jong & "|" & .Blood
        End With
        Return True
    End Function

    ''' <summary>
    ''' Fills one S row using the same Inx-to-column mapping as ubcareBasicSetting (1 Bon through 5
    ''' Bigup). Users is forced to 0 for every valid index.
    ''' </summary>
    Private Function ubcareSelectSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord, Inx As Integer) As Boolean
        With uyR.uysR(Inx)
            .Index = "S" & CStr(Inx)
            Select Case Inx
                Case 1
                    .CT = osnR.Str.ctR.Bon
                    .MRI = osnR.Str.mriR.Bon
                    .PET = osnR.Str.petR.Bon
                    .Sono = osnR.Str.sonoR.Bon
                    .Kita = osnR.Str.kitaR.Bon
                    .Users = 0
                    .Below = osnR.Str.belowR.Bon
                Case 2
                    .CT = osnR.Str.ctR.Chung
                    .MRI = osnR.Str.mriR.Chung
                    .PET = osnR.Str.petR.Chung
                    .Sono = osnR.Str.sonoR.Chung
                    .Kita = osnR.Str.kitaR.Chung
                    .Users = 0
                    .Below = osnR.Str.belowR.Chung
                Case 3
                    .CT = osnR.Str.ctR.All100
                    .MRI = osnR.Str.mriR.All100
                    .PET = osnR.Str.petR.All100
                    .Sono = osnR.Str.sonoR.All100
                    .Kita = osnR.Str.kitaR.All100
                    .Users = 0
                    .Below = osnR.Str.belowR.All100
                Case 4
                    .CT = osnR.Str.ctR.selectKumak
                    .MRI = osnR.Str.mriR.selectKumak
                    .PET = osnR.Str.petR.selectKumak
                    .Sono = osnR.Str.sonoR.selectKumak
                    .Kita = osnR.Str.kitaR.selectKumak
                    .Users = 0
                    .Below = osnR.Str.belowR.selectKumak
                Case 5
                    .CT = osnR.Str.ctR.Bigup
                    .MRI = osnR.Str.mriR.Bigup
                    .PET = osnR.Str.petR.Bigup
                    .Sono = osnR.Str.sonoR.Bigup
                    .Kita = osnR.Str.kitaR.Bigup
                    .Users = 0
                    .Below = osnR.Str.belowR.Bigup
            End Select
            ' The row text is the label followed by CT, MRI, PET, Sono, Kita and Users, in that
            ' order.
            .lineText = .Index & "|" & .CT & "|" & .MRI & "|" & .PET & "|" & .Sono & "|" & .Kita & "|" & .Users
        End With
        Return True
    End Function

    ''' <summary>
    ''' Fills one D row with the same Inx-to-column mapping; the label becomes "D1" to "D5".
    ''' </summary>
    Private Function ubcareAddSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord, Inx As Integer) As Boolean
        With uyR.uyaR(Inx)
            .Index = "D" + CStr(Inx)
            Select Case Inx
                Case 1
                    .Np = osnR.Str.npR.Bon
                    .lDrgChong = osnR.Str.ldrgchongR.Bon
                    .wDrg = osnR.Str.wdrgR.Bon
                    .DRG = osnR.Str.drgR.Bon
                Case 2
                    .Np = osnR.Str.npR.Chung
                    .lDrgChong = osnR.Str.ldrgchongR.Chung
                    .wDrg = osnR.Str.wdrgR.Chung
                    .DRG = osnR.Str.drgR.Chung
                Case 3
                    .Np = osnR.Str.npR.All100
                    .lDrgChong = osnR.Str.ldrgchongR.All100
                    .wDrg = osnR.Str.wdrgR.All100
                    .DRG = osnR.Str.drgR.All100
                Case 4
                    .Np = osnR.Str.npR.selectKumak
                    .lDrgChong = osnR.Str.ldrgchongR.selectKumak
                    .wDrg = osnR.Str.wdrgR.selectKumak
                    .DRG = osnR.Str.drgR.selectKumak
                Case 5
                    .Np = osnR.Str.npR.Bigup
                    .lDrgChong = osnR.Str.ldrgchongR.Bigup
                    .wDrg = osnR.Str.wdrgR.Bigup
                    .DRG = osnR.Str.drgR.Bigup
            End Select
            ' The row text is the label followed by Np, lDrgChong and DRG, in that order.
            .lineText = .Index & "|" & .Np & "|" & .lDrgChong & "|" & .DRG
        End With
        Return True
    End Function

    ''' <summary>
    ''' Copies the five totalR columns plus sangKumak into the single T section and renders them in
    ''' the same column order used by the B, S and D rows.
    ''' </summary>
    Private Function ubcareTotalSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord) As Boolean
        With uyR.uytR
            .Index = "T"
            .bonKumak = osnR.Str.totalR.Bon
            .chungKumak = osnR.Str.totalR.Chung
            .allKumak = osnR.Str.totalR.All100
            .selectKumak = osnR.Str.totalR.selectKumak
            .bigupkumak = osnR.Str.totalR.Bigup
            .sangKumak = osnR.Str.sangKumak
            .lineText = .Index & "|" & .bonKumak & "|" & .chungKumak & "|" & .allKumak & "|" & .selectKumak & "|" & .bigupkumak & "|" & .sangKumak
        End With
        Return True
    End Function

    ''' <summary>
    ''' Fills the single P section from the payment totals of osnR.
    ''' </summary>
    Private Function ubcarePaySetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord) As Boolean
        With uyR.uypR
            .Index = "P"
            .chongKumak = osnR.ChongKumak
            .bonKumak = osnR.boninKumak
            .kinapKumak = osnR.kiTotal
            .snKumak = osnR.snKumak
            .cardKumak = osnR.Card
            .cashKumak = osnR.Cash
            .CashYongKumak = osnR.CashYongKumak
            ' The received amount is the sum of card, cash and CashYongKumak, and it feeds the
            ' outstanding-amount calculation below.
            .sunapKumak = osnR.Card + osnR.Cash + osnR.CashYongKumak
            ' The outstanding amount is snKumak minus the received amount, converted through
            ' Double and back to text. For example, snKumak 10000 and received 8000 give "2000". A
            ' value that CDbl cannot convert raises an exception.
            .notNapbu = CStr(CDbl(.snKumak) - CDbl(.sunapKumak))
            .lineText = .Index & "|" & .chongKumak & "|" & .bonKumak & "|" & .kinapKumak & "|" & .snKumak & "|" & .cardKumak & "|" & .cashKumak & "|" & .CashYongKumak & "|" & .sunapKumak & "|" & .notNapbu
        End With
        Return True
    End Function

    ''' <summary>
    ''' Fills the R section. Its fields are assigned only when osnR.cashExist is set; otherwise
    ''' lineText is built from whatever the section already held.
    ''' </summary>
    Private Function ubcareReceiptSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord) As Boolean
        With uyR.uyrR
            .Index = "R"
            If osnR.cashExist Then
                ' The code defaults to "1" and becomes "2" only when the trimmed source code is
                ' exactly "1", so any other source value, including blank, yields "1".
                .cashYongGubun = "1"
                If Trim(osnR.cashYongGubun) = "1" Then .cashYongGubun = "2"
                .sinbunNum = juminAsterisk(osnR.sinbunNum)
                .cashYongNum = osnR.cashYongNum
            End If
            .lineText = .Index & "|" & .cashYongGubun & "|" & .sinbunNum & "|" & .cashYongNum
        End With
        Return True
    End Function

    ''' <summary>
    ''' Fills the F section with the note text and fixed values: selectGubun "0" and an empty
    ''' usersName.
    ''' </summary>
    Private Function ubcareFurtherSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord) As Boolean
        With uyR.uyfR
            .Index = "F"
            ' The CRLF pairs in the note are replaced so that a multi-line note stays on one line.
            ' Otherwise it would break the CRLF-separated layout built by ubcareTypeToText. A lone
            ' CR or LF is not replaced.
            .Chamgo = Replace(osnR.Chamgo, vbCrLf, "♬")
            .selectGubun = "0"
            .usersName = ""
            .lineText = .Index & "|" & .Chamgo & "|" & .selectGubun & "|" & .usersName
        End With
        Return True
    End Function

    ''' <summary>
    ''' Fills the H section from the WKSREC entry indexed by osnR.Saup.
    ''' </summary>
    Private Function ubcareHospitalSetting(ByRef uyR As ubcareYongsuRecord, osnR As snRecord) As Boolean
        With uyR.uyhR
            .Index = "H"
            .yoyangGubun = yoyangGubunSeek(WKSREC(osnR.Saup).Yoyangno)
            ' The hyphens are stripped from the registration number, so "123-45-67890" becomes
            ' "1234567890".
            .hosSaupNO = Replace(WKSREC(osnR.Saup).SaupNo, "-", "")
            .hosName = WKSREC(osnR.Saup).SangHo
            .hosTel = WKSREC(osnR.Saup).TelNo
            .Daepyo = WKSREC(osnR.Saup).Daepyo
            .lineText = .Index & "|" & .yoyangGubun & "|" & .hosSaupNO & "|" & .hosName & "|" & .hosTel & "|" & .Daepyo
        End With
        Return True
    End Function

    ''' <summary>
    ''' Maps the third character of the given code to a section value: "0" gives "3", "1" gives "2",
    ''' "2" gives "1", and "3" gives "0". Any other character gives "0", as does a string shorter
    ''' than three characters, because Mid then returns an empty string. For example, "12345678" has
    ''' "3" as its third character and yields "0".
    ''' </summary>
    Private Function yoyangGubunSeek(Yoyangkiho As String) As String
        Select Case Mid(Yoyangkiho, 3, 1)
            Case "0" : Return "3"
            Case "1" : Return "2"
            Case "2" : Return "1"
            Case "3" : Return "0"
        End Select
        Return "0"
    End Function

    ''' <summary>
    ''' Joins the stored lines with CRLF in a fixed order: uhR, uycR, B1 to B5, S1 to S5, D1 to D5,
    ''' then T, P, R, F and H. That makes 22 lines, with no trailing CRLF.
    ''' </summary>
    Private Function ubcareTypeToText(uyR As ubcareYongsuRecord) As String
        Dim tmp As String

        tmp = uyR.uhR.lineText
        tmp = tmp & vbCrLf & uyR.uycR.lineText
        For i = 1 To 5
            tmp = tmp & vbCrLf & uyR.uybR(i).lineText
        Next

        For i = 1 To 5
            tmp = tmp & vbCrLf & uyR.uysR(i).lineText
        Next

        For i = 1 To 5
            tmp = tmp & vbCrLf & uyR.uyaR(i).lineText
        Next

        tmp = tmp & vbCrLf & uyR.uytR.lineText
        tmp = tmp & vbCrLf & uyR.uypR.lineText
        tmp = tmp & vbCrLf & uyR.uyrR.lineText
        tmp = tmp & vbCrLf & uyR.uyfR.lineText
        tmp = tmp & vbCrLf & uyR.uyhR.lineText
        Return tmp
    End Function

    ''' <summary>
    ''' Builds a civilAssListRecord for one page of a printed document, taking the page count and
    ''' page number from the caller.
    ''' </summary>
    Private Function calRecordSetting(osnR As snRecord, ypR As yongsuPrintRecord, Pages As Integer, Page As Integer) As civilAssListRecord
        Dim tR As civilAssListRecord
        tR = New civilAssListRecord
        ' Initialize runs before any assignment, so fields not set below keep the values it gives
        ' them.
        tR.Initialize()

        tR.Site = WSREC.Setup170
        ' The date is the current local date as eight digits, for example 20240105 for January 5.
        tR.Ymd = Format(Now, "yyyyMMdd")
        tR.Form = "01"
        tR.Number = ypR.barcodeNumber
        tR.Saup = osnR.Saup
        tR.Weibgu = osnR.Weibgu
        tR.Chart = osnR.Chart
        tR.Yuhyung = osnR.Yuhyung

        tR.Jinchal = osnR.Jinchal
        ' The record's start and end dates come from osnR.Fymd and osnR.Lymd respectively.
        tR.Symd = osnR.Fymd
        tR.Eymd = osnR.Lymd
        tR.Pages = Pages
        tR.Page = Page
        tR.Suname = osnR.Suname
        tR.inUser = USERNAME
        tR.inDate = ""
        tR.Etc1 = ""
        tR.Etc2 = ""
        tR.Etc3 = ""


        Return tR
    End Function
#End Region


#Region "2024년 법령개정 후 서식 "

    ''' <summary>
    ''' PrintPage handler for the 2024 form. It sets the drawing position for the page, then tells
    ''' the PrintDocument whether to raise PrintPage again, based on the page routine's result.
    ''' </summary>
    Private Sub printTypeL_Print_2024(Sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        _drawPrinter.Set_Position(e, 100, 140, 0, 0)
        e.HasMorePages = printTypeL_Print_2024()
    End Sub

    ''' <summary>
    ''' Prints one page and reports whether more pages follow. pPage is module-level and only
    ''' incremented here, so it must be reset before each print job. Otherwise the parity and stop
    ''' test continue from the previous job.
    ''' </summary>
    Private Function printTypeL_Print_2024() As Boolean
        Dim L As Integer = 0
        Dim H As Integer = 6
        pPage += 1

        ' The label alternates with page parity: odd pages (1, 3, …) get the second string and
        ' even pages get the first, so consecutive pages carry different labels.
        If pPage Mod 2 = 0 Then
            _printRecord.printMessage = "공급자보관용"
        Else
            _printRecord.printMessage = "공급받는자보관용"
        End If

        ' The heading is drawn before the data, both on the same printer object and with the same
        ' L and H values.
        Call printHeadingTypeL(_drawPrinter, L, H)
        Call printDataTypeL(_drawPrinter, L, H)
        ' Printing continues while pPage is below yPages. With yPages 2, page 1 returns True and
        ' page 2 returns False, so two pages print.
        Return pPage < _printRecord.yPages
    End Function

#End Region

End Module

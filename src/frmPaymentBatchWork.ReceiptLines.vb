' Turns rows of the batch payment grid into receipt records and stores them. spreadToSnbl fills
' one snblRecord from a grid row, passes an advance balance from row to row through its ByRef
' advanceRest, and reads the batch's existing totals. snblAdd then writes those records to
' snbatchlist and updates the parent snbatch row. youngsuCall turns a receipt header, a totals
' record and the line items (slSort puts these in order first) into tab- and CRLF-delimited text
' for clsBill.saveStart. snbmInAdd and snbmTableAdd record received money in snbatchmoney, and the
' record arrays here are read from index 1 upward.
Imports pelnodexCalculateStructure
Imports pelnodexVarSetup
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient


Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Copies the amounts in grid row Row into osnblR and stamps it as a section "0" entry of batch
    ''' snbAuto. advanceRest is the advance balance still open for this batch. When depositMinusTrue
    ''' is set and the balance is not negative, this row uses part of it and the leftover is written
    ''' back, so the call for the next row sees a smaller balance.
    ''' </summary>
    Private Sub spreadToSnbl(Row As Integer, ByRef osnblR As modPaymentBatchWork.snblRecord,
                             snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord,
                             snbAuto As Double, Optional ByRef advanceRest As Double = 0,
                             Optional depositMinusTrue As Boolean = False)

        With sprBatch0.Sheets(0)
            Dim i As Double = CDbl(tVal(.Cells(Row, .Columns("미납금액").Index).Value))

            osnblR.cashKumak = CDbl(tVal(.Cells(Row, .Columns("현금").Index).Value))
            ' For receipt kind "5", the cash column is kept as a positive amount even if the grid
            ' shows it as negative.
            If snR.sunapGu = "5" Then
                osnblR.cashKumak = Math.Abs(osnblR.cashKumak)
            End If
            osnblR.cashYongKumak = CDbl(tVal(.Cells(Row, .Columns("현금영수증").Index).Value))
            osnblR.cardKumak = CDbl(tVal(.Cells(Row, .Columns("카드").Index).Value))
            osnblR.dcKumak = CDbl(tVal(.Cells(Row, .Columns("할인금액").Index).Value))
            osnblR.restKumak = CDbl(tVal(.Cells(Row, .Columns("수납차액").Index).Value))

            osnblR.sdcKumak = CDbl(tVal(.Cells(Row, .Columns("선할인금액").Index).Value))
        End With

        osnblR.snbAuto = snbAuto

        osnblR.Section = "0"
        ' The sequence is looked up by batch and section, so Section has to be set before this
        ' line.
        osnblR.Seq = snblSeqSeek(snbAuto, osnblR.Section)

        osnblR.Snymd = snR.Ymd

        osnblR.Sunapgu = snR.sunapGu
        osnblR.Tongyn = snR.tongYn

        ' A zero difference gives Check "2" and any other value, negative included, gives "1".
        ' snblAdd later copies this flag onto the parent batch.
        If osnblR.restKumak = 0 Then
            osnblR.Check = "2"
        Else
            osnblR.Check = "1"
        End If

        'Deposit
        Dim advanceMinusKumak As Double = snR.advanceMinusKumak
        Dim snTotal As Double = osnblR.cashKumak + osnblR.cashYongKumak + osnblR.cardKumak
        ' The advance deduction is capped at what this row actually paid in cash, cash receipt and
        ' card.
        If advanceMinusKumak > snTotal Then advanceMinusKumak = snTotal
        ' Example: advanceRest 30000 and a deduction of 50000, capped to a paid total of 40000,
        ' give depositKumak 30000 and depositRest 0. With advanceRest 60000 they give 40000 and
        ' 20000. A negative advanceRest or a false depositMinusTrue leaves both deposit fields as
        ' they were.
        If advanceRest >= 0 And depositMinusTrue Then
            If advanceMinusKumak > advanceRest Then
                osnblR.depositKumak = advanceRest
                osnblR.depositRest = 0
            Else
                osnblR.depositKumak = advanceMinusKumak
                osnblR.depositRest = advanceRest - advanceMinusKumak
            End If

            ' The value goes back to the caller through ByRef, so the balance shrinks across
            ' successive rows.
            advanceRest = osnblR.depositRest
        End If

        ' Sums the batch's section "0" rows as they stand before this row is saved. Discount and
        ' pre-discount are added together, and rows with snbl_dc '1' are left out. An aggregate
        ' with no matching rows still returns one row, and IFNULL turns its sums into 0.
        Dim sQuery As String = " SELECT IFNULL(SUM(snbl_cashkumak), 0) AS cashkumak, IFNULL(SUM(snbl_cashyongkumak), 0) AS cashyongkumak, " _
            & " IFNULL(SUM(snbl_cardkumak), 0) AS cardkumak, IFNULL(SUM(snbl_dckumak + snbl_sdckumak), 0) AS dckumak FROM snbatchlist "

        sQuery &= " WHERE snbl_snbauto = " & osnblR.snbAuto & " "
        sQuery &= " AND snbl_section = '0' "
        sQuery &= " AND snbl_dc <> '1' "

        Dim dt As DataTable = My_SELECT(myCon, sQuery, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            osnblR.prevCashKumak = CDbl(dt.Rows(0)("cashKumak"))       'UPDATE 하기전의 해당 배치작업번호의 금액합계
            osnblR.prevCashYongKumak = CDbl(dt.Rows(0)("cashYongKumak"))
            osnblR.prevCardKumak = CDbl(dt.Rows(0)("cardKumak"))
            osnblR.prevDcKumak = CDbl(dt.Rows(0)("dcKumak"))
        End If
        dt = Nothing

    End Sub

    ''' <summary>
    ''' Exchange sort of slbR(1..UBound) in ascending order of the joined key hCode, mCode, Yakgu,
    ''' yCode, compared as trimmed strings. sBuf1 is refreshed after each swap, so position i is
    ''' always compared by the key it now holds. Swaps change the caller's array, and element 0 is
    ''' never moved.
    ''' </summary>
    Private Sub slSort(slbR() As modPaymentBatchWork.slbRecord)
        Dim slbTemp As modPaymentBatchWork.slbRecord
        Dim i As Integer, j As Integer
        Dim sBuf1 As String, sBuf2 As String

        Dim limit As Integer = UBound(slbR)

        For i = 1 To limit - 1
            With slbR(i)
                sBuf1 = .hCode & .mCode & .Yakgu & .yCode
            End With

            For j = i + 1 To limit
                With slbR(j)
                    sBuf2 = .hCode & .mCode & .Yakgu & .yCode
                End With

                If Trim(sBuf1) > Trim(sBuf2) Then
                    slbTemp = slbR(j)
                    slbR(j) = slbR(i)
                    slbR(i) = slbTemp
                    sBuf1 = sBuf2
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds the three text blocks and passes them, with the shared connection and setup records
    ''' and fixed flags, to clsBill.saveStart. It returns that call's result unchanged.
    ''' </summary>
    Private Shared Function youngsuCall(snR As clsCalculateStructure.snRecord, stbR As modPaymentBatchWork.stbRecord,
                                        slbR() As modPaymentBatchWork.slbRecord,
                                        pUsrR As clsVarSetup.userRecord,
                                        Optional ByRef snAuto As Double = 0) As Boolean
        Dim ysReturn As Boolean

        Dim cSn As String = snMakingLine(snR)
        Dim cSt As String = stMakingLine(stbR)
        Dim cSl As String = slMakingLine(slbR)

        Dim cOpbill As New clsBill
        ysReturn = cOpbill.saveStart(myCon, WSREC, WKSREC, cSn, cSt, cSl, snAuto, pUsrR, False, BasePath, False, False, False, "")
        cOpbill = Nothing

        Return ysReturn
    End Function

    ''' <summary>
    ''' Lays out snR as 81 tab-separated fields, indexes 0 to 80, in a fixed order. Each value is
    ''' identified by its position, so adding or moving a field shifts every field after it. Numeric
    ''' members become text through implicit conversion.
    ''' </summary>
    Private Shared Function snMakingLine(snR As clsCalculateStructure.snRecord) As String
        Dim sReturn As String
        Dim saBuf(80) As String

        saBuf(0) = snR.jobGubun
        saBuf(1) = snR.btnGubun
        saBuf(2) = snR.Saup
        saBuf(3) = snR.Weibgu
        saBuf(4) = snR.Chart
        saBuf(5) = snR.Suname
        saBuf(6) = snR.Yuhyung
        saBuf(7) = snR.Jinchal
        saBuf(8) = snR.drgCode
        saBuf(9) = snR.bsCode
        saBuf(10) = snR.Jongbl
        saBuf(11) = snR.Ymd
        saBuf(12) = snR.Symd
        saBuf(13) = snR.Eymd
        saBuf(14) = snR.Ilsu
        saBuf(15) = snR.Gonghyu
        saBuf(16) = snR.sunapGu
        ' Receipt kind "7" is sent as kind "4" in field 16, while the note in field 71 still marks
        ' it as a deposit.
        If Trim(snR.sunapGu) = "7" Then
            ' 2015 07 08 11 03
            saBuf(16) = "4"
        End If
        saBuf(17) = snR.magamGu
        saBuf(18) = snR.Jymd
        saBuf(19) = snR.jAuto
        saBuf(20) = snR.ChongKumak
        saBuf(21) = snR.chungKumak
        saBuf(22) = snR.boninKumak
        saBuf(23) = snR.bigupKumak
        saBuf(24) = snR.wonSunapKumak
        '추가 2019 12 17 10 17
        If snR.advanceMinusKumak > 0 Then
            '선납금 차감이 있을경우 선납금은 빼고해야함 
            saBuf(25) = snR.Cash - snR.advanceMinusKumak
        Else
            saBuf(25) = snR.Cash
        End If
        saBuf(26) = snR.Card
        saBuf(27) = snR.misuKumak
        saBuf(28) = snR.MisuSayu
        saBuf(29) = snR.dcKumak
        saBuf(30) = snR.DcSayu
        saBuf(31) = snR.Hbymd
        saBuf(32) = snR.hbKumak
        saBuf(33) = snR.hbSayu
        saBuf(34) = snR.Duty
        saBuf(35) = snR.gongKumak
        saBuf(36) = snR.vatKumak
        saBuf(37) = snR.MisuTot
        saBuf(38) = snR.CashYongKumak
        saBuf(39) = snR.cashYongGubun
        saBuf(40) = snR.spinYn
        saBuf(41) = snR.sinbunNum
        saBuf(42) = snR.notNapbu
        saBuf(43) = snR.tongYn

        saBuf(44) = snR.TongJangNum
        saBuf(45) = snR.TongInname
        saBuf(46) = snR.TongInymd
        saBuf(47) = snR.TongBank
        saBuf(48) = snR.TongAccount
        saBuf(49) = snR.TongAcctName
        saBuf(50) = snR.TongKumak

        saBuf(51) = snR.kiCash
        saBuf(52) = snR.kiCard
        saBuf(53) = snR.kiMisu
        saBuf(54) = snR.kiDc
        saBuf(55) = snR.kiHb
        saBuf(56) = snR.kiCashYong

        saBuf(57) = snR.JangKumak
        saBuf(58) = snR.DaebulKumak
        saBuf(59) = snR.sanghanKumak
        saBuf(60) = snR.All100
        saBuf(61) = snR.Chong
        saBuf(62) = snR.BChung
        saBuf(63) = snR.AChong
        saBuf(64) = snR.BChong
        saBuf(65) = snR.jiwonKumak
        saBuf(66) = snR.pregKumak
        saBuf(67) = snR.pregBigup
        saBuf(68) = snR.drugMargin
        saBuf(69) = snR.Schong

        saBuf(70) = snR.Username
        saBuf(71) = snR.Chamgo
        ' Field 71 carries the existing note plus one more line. For kind "7" that line is a fixed
        ' deposit text. Otherwise, when an advance deduction exists, it is the deducted amount
        ' with thousands separators, so 12000 becomes "12,000". The addition goes on a new line
        ' only when a note is already present.
        If Trim(snR.sunapGu) = "7" Then
            ' 선납금입금
            If Trim(saBuf(71)) = "" Then
                saBuf(71) = "선납금입금"
            Else
                saBuf(71) &= vbCrLf & "선납금입금"
            End If
        Else
            '선납금 차감액이 있을때 참고사항에 내용입력
            If snR.advanceMinusKumak > 0 Then
                If Trim(saBuf(71)) = "" Then
                    saBuf(71) = "선납금차감금액:" & Format(snR.advanceMinusKumak, "#,##0")
                Else
                    saBuf(71) &= vbCrLf & "선납금차감금액:" & Format(snR.advanceMinusKumak, "#,##0")
                End If
            End If
        End If

        saBuf(72) = snR.cashAuth
        saBuf(73) = snR.cardAuth
        saBuf(74) = snR.AuthMsg
        saBuf(75) = snR.AuthPrint
        saBuf(76) = snR.ComputerName
        ' rePrint is sent as "1" when set and "0" otherwise.
        saBuf(77) = CStr(If(snR.rePrint, 1, "0"))
        saBuf(78) = snR.cashYongNum
        saBuf(79) = snR.notPayKumak
        saBuf(80) = snR.Ending

        sReturn = ""
        ' The first field gets no leading tab, which gives 80 tabs between the 81 fields.
        For i As Integer = 0 To 80
            If i = 0 Then
                sReturn = saBuf(i)
            Else
                sReturn &= Convert.ToChar(9) & saBuf(i)
            End If
        Next

        Return sReturn
    End Function


    ''' <summary>
    ''' Produces one header line of 20 tab-separated totals. It is followed by one line per hkR
    ''' entry holding Bon, Chung, All100 and Bigup, and every line ends in CRLF.
    ''' </summary>
    Private Shared Function stMakingLine(stbR As modPaymentBatchWork.stbRecord) As String
        Dim sReturn As String = ""

        ' The second header field and the last header field are fixed zeros.
        sReturn = stbR.bonIndex & Convert.ToChar(9) & 0 & Convert.ToChar(9) & stbR.drugMargin & Convert.ToChar(9) &
                  stbR.sChong & Convert.ToChar(9) & stbR.chongKumak & Convert.ToChar(9) & stbR.bonKumak & Convert.ToChar(9) &
                  stbR.chungKumak & Convert.ToChar(9) & stbR.jangKumak & Convert.ToChar(9)

        sReturn &= stbR.jiwonKumak & Convert.ToChar(9) & stbR.allKumak & Convert.ToChar(9) &
            stbR.bigupKumak & Convert.ToChar(9) & stbR.allChongKumak & Convert.ToChar(9) &
            stbR.aChongKumak & Convert.ToChar(9) & stbR.bChongKumak & Convert.ToChar(9) &
            stbR.bChungKumak & Convert.ToChar(9)

        sReturn &= stbR.pregKumak & Convert.ToChar(9) & stbR.pregBigup & Convert.ToChar(9) &
            stbR.daebulKumak & Convert.ToChar(9) & stbR.sangKumak & Convert.ToChar(9) &
            0 & vbCrLf

        ' Entries 1 to 23 and 25 to 35 are written in order, and entry 24 comes last. That gives
        ' 35 detail lines after the header.
        For i As Integer = 1 To 23
            sReturn &= stbR.hkR(i).Bon & vbTab & stbR.hkR(i).Chung & vbTab & stbR.hkR(i).All100 & vbTab & stbR.hkR(i).Bigup & vbCrLf
        Next

        For i As Integer = 25 To 35
            sReturn &= stbR.hkR(i).Bon & vbTab & stbR.hkR(i).Chung & vbTab & stbR.hkR(i).All100 & vbTab & stbR.hkR(i).Bigup & vbCrLf
        Next

        sReturn &= stbR.hkR(24).Bon & vbTab & stbR.hkR(24).Chung & vbTab & stbR.hkR(24).All100 & vbTab & stbR.hkR(24).Bigup & vbCrLf
        '급여 전체

        Return sReturn
    End Function

    Private Shared Function slMakingLine(slbR() As modPaymentBatchWork.slbRecord) As String
        Dim sReturn As String = ""
        Dim saBuf As String = ""
        Dim Sn As Integer = 0

        ' Renumbers Seq as 1, 2, 3… on the records in their current order, so the order from
        ' slSort is kept. Each record becomes one line of 34 tab-separated fields, and Seq itself
        ' is not among them.
        For i As Integer = 1 To UBound(slbR)
            Sn += 1

            With slbR(i)
                .Seq = Sn
                sReturn = .ysCode & Convert.ToChar(9) & .yCode & Convert.ToChar(9) & .ysMyung & Convert.ToChar(9) &
                      .Yakgu & Convert.ToChar(9) & .hCode & Convert.ToChar(9) & .mCode & Convert.ToChar(9) &
                      .Gasan & Convert.ToChar(9) & .ysGu & Convert.ToChar(9)

                sReturn &= .Gu & Convert.ToChar(9) & .Wecode & Convert.ToChar(9) &
                .Ilto & Convert.ToChar(9) & .Haesu & Convert.ToChar(9) &
                .Chongto & Convert.ToChar(9) & .hToyak & Convert.ToChar(9) &
                .Danga & Convert.ToChar(9) & .Kumak & Convert.ToChar(9) &
                .mDanga & Convert.ToChar(9)

                sReturn &= .cDanga & Convert.ToChar(9) & .drugMargin & Convert.ToChar(9) & .addCode & Convert.ToChar(9) &
                .bonKumak & Convert.ToChar(9) & .chungKumak & Convert.ToChar(9) & .allKumak & Convert.ToChar(9) &
                .selectKumak & Convert.ToChar(9) & .bigupKumak & Convert.ToChar(9) & .Fymd & Convert.ToChar(9) &
                .Lymd & Convert.ToChar(9) & .dpGubun & Convert.ToChar(9) & .dpCode & Convert.ToChar(9) &
                .dpYoyangkiho & Convert.ToChar(9) & .ohCode & Convert.ToChar(9) & .omCode & Convert.ToChar(9) & .Saup & Convert.ToChar(9) & .Hanbang
            End With

            ' Trim strips only spaces and every built line contains tabs, so this test is true
            ' only for the first record. Lines are joined with CRLF and get no trailing break, and
            ' an array with nothing past index 0 yields an empty string.
            If Trim(saBuf) = "" Then
                saBuf = sReturn
            Else
                saBuf &= vbCrLf & sReturn

            End If

        Next

        Return saBuf
    End Function

    ''' <summary>
    ''' Records received money as an snbatchmoney row, with kind "1" for receipt kind "7" and "0"
    ''' otherwise. The sum of cash, cash receipt and card becomes both the deposit and its remaining
    ''' balance. Example: 10000 cash, 5000 cash receipt and 20000 card give 35000 for each.
    ''' </summary>
    Private Shared Sub snbmInAdd(snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, snAuto As Double, pUsrR As clsVarSetup.userRecord)
        Dim snbmR As New modPaymentBatchWork.snbmRecord(True)
        snbmR.Auto = 0
        snbmR.Section = "0"

        snbmR.Kind = "0"
        Select Case snR.sunapGu
            Case "7"
                snbmR.Kind = "1"
        End Select

        snbmR.itAuto = snR.jAuto
        snbmR.Chart = snR.Chart
        snbmR.snblAuto = snAuto

        snbmR.Ymd = snR.Ymd
        snbmR.Check = 0
        snbmR.depositKumak = snR.Cash + snR.CashYongKumak + snR.Card
        snbmR.depositRest = snbmR.depositKumak
        snbmR.Name = ""
        snbmR.Dc = "0"
        snbmR.inUser = pUsrR.ID
        snbmTableAdd(snbmR)
    End Sub

    ''' <summary>
    ''' Escapes a value for use inside single quotes in the SQL built below, and Nothing becomes an
    ''' empty string. Numeric values are added to the SQL without passing through this.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' REPLACE removes any row with the same primary or unique key before inserting, so a repeated
    ''' key overwrites the row rather than adding a second one. snbm_dc is always '0', the cancel
    ''' user and cancel date are blank, and snbm_indate is the server time as a 14-digit
    ''' yyyyMMddHHmmss string.
    ''' </summary>
    Private Shared Sub snbmTableAdd(snbmR As modPaymentBatchWork.snbmRecord)
        Dim Query As String = ""

        Query = " REPLACE INTO snbatchmoney "

        Query &= " ( snbm_auto, snbm_section, snbm_kind, snbm_itauto, snbm_chart, snbm_snbmauto, snbm_seq, snbm_snblauto, snbm_ymd, snbm_check, snbm_depositkumak, snbm_depositrest, "
        Query &= " snbm_name, snbm_dc, snbm_inuser, snbm_dcuser, snbm_indate, snbm_dcdate, snbm_etc1, snbm_etc2, snbm_etc3, snbm_etc4, snbm_etc5 ) "
        Query &= " VALUES ( "
        Query &= " " & snbmR.Auto & ", "
        Query &= "'" & SqlText(snbmR.Section) & "', "
        Query &= "'" & SqlText(snbmR.Kind) & "', "
        Query &= snbmR.itAuto & ", "
        Query &= "'" & SqlText(snbmR.Chart) & "', "
        Query &= snbmR.snbmAuto & ", "
        Query &= snbmR.Seq & ", "
        Query &= snbmR.snblAuto & ", "
        Query &= "'" & SqlText(snbmR.Ymd) & "', "
        Query &= "'" & SqlText(snbmR.Check) & "', "
        Query &= snbmR.depositKumak & ", "
        Query &= snbmR.depositRest & ", "
        Query &= "'" & SqlText(snbmR.Name) & "', "
        Query &= "'0', "
        Query &= "'" & SqlText(snbmR.inUser) & "', "
        Query &= "'', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '', '' ) "

        My_EXECUTE(myCon, Query, WSREC.DBDir, snbmR.Auto)
        CsLog.Save(WSREC.DBDir, "snbatchmoney", SaveLogKind.Modify, snbmR.inUser, String.Format("AND snbm_auto = {0}", snbmR.Auto))

    End Sub

    ''' <summary>
    ''' Writes each snblR(1..UBound) to snbatchlist under receipt snAuto, then copies its Check and
    ''' difference onto the parent snbatch row. When several records share a batch, each one
    ''' overwrites snb_check and snb_restkumak, so the last record processed sets them.
    ''' </summary>
    Private Sub snblAdd(snblR() As modPaymentBatchWork.snblRecord, snAuto As Double)
        Dim Query As String = ""
        For i As Integer = 1 To UBound(snblR)
            With snblR(i)
                .snAuto = snAuto

                Query = " REPLACE INTO snbatchlist "

                Query &= " ( snbl_auto, snbl_snbauto, snbl_section, snbl_seq, snbl_snauto, snbl_snymd, snbl_check, snbl_sunapgu, snbl_tongyn, snbl_cashkumak, snbl_cardkumak, "
                Query &= " snbl_cashyongkumak, snbl_dckumak, snbl_misukumak, snbl_restkumak, snbl_depositkumak, snbl_depositrest, snbl_sdckumak, snbl_dc, snbl_inuser, snbl_dcuser, snbl_indate, "
                Query &= " snbl_dcdate, snbl_etc1, snbl_etc2, snbl_etc3, snbl_etc4, snbl_etc5 ) "
                Query &= " VALUES ( "
                Query &= " " & .Auto & ", "
                Query &= .snbAuto & ", "
                Query &= "'" & SqlText(.Section) & "', "
                Query &= .Seq & ", "
                Query &= .snAuto & ", "
                Query &= "'" & SqlText(.Snymd) & "', "
                Query &= "'" & SqlText(.Check) & "', "
                Query &= "'" & SqlText(.Sunapgu) & "', "
                Query &= "'" & SqlText(.Tongyn) & "', "
                Query &= " " & .cashKumak & ", "
                Query &= .cardKumak & ", "
                Query &= .cashYongKumak & ", "
                Query &= .dcKumak & ", "
                Query &= .misuKumak & ", "
                Query &= .restKumak & ", "
                Query &= .depositKumak & ", "
                Query &= .depositRest & ", "
                Query &= .sdcKumak & ", "
                Query &= "'0', "
                Query &= "'" & SqlText(_currentUser.ID) & "', "
                Query &= "'', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '', '' ) "

                My_EXECUTE(myCon, Query, WSREC.DBDir, .Auto)
                CsLog.Save(WSREC.DBDir, "snbatchlist", SaveLogKind.Modify, _currentUser.ID, String.Format("AND snbl_auto = {0}", .Auto))

                Query = " UPDATE snbatch SET "
                Query &= " snb_check = '" & SqlText(.Check) & "', "
                Query &= " snb_restkumak = " & .restKumak & " "
                Query &= " WHERE snb_auto = " & .snbAuto & " "
                My_EXECUTE(myCon, Query, WSREC.DBDir)

                ' snb_lastymd only moves forward. The test compares strings, which matches date
                ' order for fixed-width, year-first dates.
                Query = " UPDATE snbatch SET "
                Query &= " snb_lastymd = '" & SqlText(.Snymd) & "' "
                Query &= " WHERE snb_auto = " & .snbAuto & " "
                Query &= " AND snb_lastymd < '" & SqlText(.Snymd) & "' "
                My_EXECUTE(myCon, Query, WSREC.DBDir)

                CsLog.Save(WSREC.DBDir, "snbatch", SaveLogKind.Modify, _currentUser.ID, String.Format("AND snb_auto = {0}", .snbAuto))

                ' A row that drew on the advance balance also records that outflow through
                ' snbmOutAdd, linked by the list row's Auto.
                If .depositKumak > 0 Then
                    snbmOutAdd(.Snymd, .depositKumak, .Auto, "1", False)
                End If
            End With
        Next
    End Sub

End Class

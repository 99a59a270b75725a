' Writes one bill's detail, payment and receivable data into MySQL tables, and looks up bill and
' bank records. Each insert routine first copies a linking key (the parent record's Auto or
' Number) into the nested record. It then builds a REPLACE statement, escaping text through
' sqlEsc, splicing numbers unquoted and passing some fields through Encryptsql. The statement goes
' to My_EXECUTE with myCon and WSREC.DBDir. The cash and card routines call their log writers
' unconditionally, so a log row is written even when cancelTrue skips the main row. gdUpdate marks
' department tables, snAutoSeek finds a bill's sn_auto, and bankSeek reads the br table.
Option Strict Off
Option Explicit On

Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient


Partial Module modBill
#Region " 사용자 데이터 생성 관련 "
    ''' <summary>
    ''' Appending "" turns a Nothing argument into an empty string before escaping, so every caller
    ''' can pass record fields that were never filled.
    ''' </summary>
    Private Function sqlEsc(ByVal v As Object) As String
        ' MySqlHelper.EscapeString escapes quote and backslash characters, so the result is only
        ' valid inside the single quotes the callers wrap around it.
        Return MySqlHelper.EscapeString(v & "")
    End Function

    ''' <summary>
    ''' SL TABLE INSERT
    ''' </summary>
    Private Sub slTableInsert(ByRef osnR As snRecord, ByVal slTbl As String)

        Dim slS As String
        Dim I As Long

        ' Starts at 1, so element 0 of slR is never written; an empty array (UBound -1) writes
        ' nothing.
        For I = 1 To UBound(osnR.slR)
            ' The With block works on the array element itself, so the snAuto and Seq assigned
            ' here stay in osnR.slR after the call returns.
            With osnR.slR(I)
                ' Each line is keyed to the parent bill's Auto, and its position becomes Seq.
                ' Under REPLACE semantics, re-saving a bill overwrites rows with the same key
                ' instead of duplicating them.
                .snAuto = osnR.Auto
                .Seq = I
                ' The table name is passed in by the caller and spliced as is, so the same column
                ' layout must exist in every table given as slTbl.
                slS = " REPLACE INTO " & slTbl & " "
                slS = slS & " ( sl_snauto, sl_seq, sl_yscode, sl_ycode, sl_ysmyung, sl_yakgu, sl_hcode, sl_mcode, sl_gasan, sl_ysgu, sl_gu, sl_wecode, sl_ilto, sl_haesu, sl_chongto, "
                slS = slS & " sl_htoyak, sl_danga, sl_kumak, sl_mdanga, sl_cdanga, sl_drugmargin, sl_addcode, sl_bonkumak, sl_chungkumak, sl_allkumak, sl_selectkumak, sl_bigupkumak, "
                slS = slS & " sl_fymd, sl_lymd, sl_dpgubun, sl_dpcode, sl_dpyoyangkiho, sl_ohcode, sl_omcode, sl_saup, sl_hanbang ) "
                slS = slS & " VALUES ( "
                slS = slS & " " & .snAuto & ", " & .Seq & ", '" & sqlEsc(.ysCode) & "', '" & sqlEsc(.yCode) & "', '" & sqlEsc(.ysMyung) & "', '" & sqlEsc(.Yakgu) & "', '" & sqlEsc(.hCode) & "', '" & sqlEsc(.mCode) & "', "
                slS = slS & " '" & sqlEsc(.Gasan) & "', '" & sqlEsc(.ysGu) & "', '" & sqlEsc(.Gu) & "', '" & sqlEsc(.Wecode) & "', " & .Ilto & ", " & .Haesu & ", " & .Chongto & ", " & .hToyak & ", "
                slS = slS & " " & .Danga & ", " & .Kumak & ", " & .mDanga & ", " & .cDanga & ", " & .drugMargin & ", '" & sqlEsc(.addCode) & "', " & .bonKumak & ", " & .chungKumak & ", "
                slS = slS & " " & .allKumak & ", " & .selectKumak & ", " & .bigupKumak & ", '" & sqlEsc(.Fymd) & "', '" & sqlEsc(.Lymd) & "', '" & sqlEsc(.dpGubun) & "', '" & sqlEsc(.dpCode) & "', "
                slS = slS & " '" & sqlEsc(.dpYoyangkiho) & "', '" & sqlEsc(.ohCode) & "', '" & sqlEsc(.omCode) & "', '" & sqlEsc(.Saup) & "', '" & sqlEsc(.Hanbang) & "' ) "
                ' One statement is executed per line item. A failure partway leaves the earlier
                ' items written.
                Call My_EXECUTE(myCon, slS, WSREC.DBDir)
            End With
        Next

    End Sub

    ''' <summary>
    ''' 현금 영수증에 Insert
    ''' </summary>
    Public Sub cashTableInsert(ByRef osnR As snRecord, Optional cancelTrue As Boolean = False)

        ' The receipt Number is copied from the parent first, so both the cash row and the log row
        ' carry the bill's number.
        Dim ocR2 As cashRecord
        Dim caS As String

        With osnR
            .cashR.Number = .Number
            ocR2 = .cashR
        End With

        ' With cancelTrue the cash table row is left as it is, but the log insert after this block
        ' still runs for the same record.
        If cancelTrue = False Then
            caS = ""
            caS = caS & " REPLACE INTO cash "
            caS = caS & " ( ca_gubun, ca_ymd, ca_number, ca_cancel, ca_sunapgu, ca_saup, ca_weibgu, ca_chart, ca_yuhyung, ca_jinchal, ca_suname, ca_jumin, ca_cash, ca_okymd, "
            caS = caS & " ca_authnum, ca_kumak, ca_vat, ca_svckumak, ca_cardno, ca_endterm, ca_allot, ca_cardpass, ca_prevauthnum, ca_prevokymd, ca_ptcardcd, ca_ptcardno, "
            caS = caS & " ca_username, ca_etc1, ca_etc2, ca_etc3, ca_etc4, ca_etc5, ca_vangu, ca_enctype ) "
            caS = caS & " VALUES ( "
            caS = caS & " '" & sqlEsc(ocR2.Gubun) & "', '" & sqlEsc(ocR2.Ymd) & "', " & ocR2.Number & ", '" & sqlEsc(ocR2.Cancel) & "', '" & sqlEsc(ocR2.sunapGu) & "', '" & sqlEsc(ocR2.Saup) & "', '" & sqlEsc(ocR2.Weibgu) & "', '" & sqlEsc(ocR2.Chart) & "', "
            ' Jumin is the only cash field passed through Encryptsql, and its result is placed
            ' without quotes, so it must already be a complete SQL expression.
            caS = caS & " '" & sqlEsc(ocR2.Yuhyung) & "', '" & sqlEsc(ocR2.Jinchal) & "', '" & sqlEsc(ocR2.Suname) & "', " & Encryptsql(ocR2.Jumin) & ", " & ocR2.Cash & ", '" & sqlEsc(ocR2.Okymd) & "', '" & sqlEsc(ocR2.AuthNum) & "', "
            caS = caS & " " & ocR2.Kumak & ", " & ocR2.Vat & ", " & ocR2.svcKumak & ", '" & sqlEsc(ocR2.cardNO) & "', '" & sqlEsc(ocR2.endTerm) & "', '" & sqlEsc(ocR2.Allot) & "', '" & sqlEsc(ocR2.cardPass) & "', '" & sqlEsc(ocR2.prevAuthNum) & "', "
            ' The five etc columns are not free text here: they hold Fymd, Lymd, cashYongGubun,
            ' spinYn and cashType in that order. The log writer uses the same mapping.
            caS = caS & " '" & sqlEsc(ocR2.prevOkymd) & "', '" & sqlEsc(ocR2.ptCardCd) & "', '" & sqlEsc(ocR2.ptCardNo) & "', '" & sqlEsc(ocR2.Username) & "', '" & sqlEsc(ocR2.Fymd) & "', '" & sqlEsc(ocR2.Lymd) & "', '" & sqlEsc(ocR2.cashYongGubun) & "', "
            ' ca_enctype is filled from WSREC.Setup237 with no escaping, and the same value is
            ' written to the cash log.
            caS = caS & " '" & sqlEsc(ocR2.spinYn) & "', '" & sqlEsc(ocR2.cashType) & "', '" & sqlEsc(ocR2.vanGu) & "', '" & WSREC.Setup237 & "' ) "
            Call My_EXECUTE(myCon, caS, WSREC.DBDir)
        End If
        '// 현금영수증 로그 데이터 생성
        Call cashLogTableInsert(osnR.cashR)

    End Sub

    ''' <summary>
    ''' 현금영수증 로그 TABLE INSERT
    ''' </summary>
    Private Sub cashLogTableInsert(ByRef ocashR As cashRecord)

        Dim caS As String

        caS = ""
        ' The log table has ca_van in place of the cash table's ca_vangu, and both hold vanGu.
        ' Keep the column and value lists aligned when either changes.
        caS = caS & " REPLACE INTO cashlog "
        caS = caS & " ( ca_van, ca_gubun, ca_ymd, ca_number, ca_cancel, ca_sunapgu, ca_saup, ca_weibgu, ca_chart, ca_yuhyung, ca_jinchal, ca_suname, ca_jumin, ca_cash, ca_okymd, "
        caS = caS & " ca_authnum, ca_kumak, ca_vat, ca_svckumak, ca_cardno, ca_endterm, ca_allot, ca_cardpass, ca_prevauthnum, ca_prevokymd, ca_ptcardcd, ca_ptcardno, ca_username, "
        caS = caS & " ca_etc1, ca_etc2, ca_etc3, ca_etc4, ca_etc5, ca_sysdate, ca_comname, ca_enctype )  "
        caS = caS & " VALUES ( "
        caS = caS & " '" & sqlEsc(ocashR.vanGu) & "', '" & sqlEsc(ocashR.Gubun) & "', '" & sqlEsc(ocashR.Ymd) & "', " & ocashR.Number & ", '" & sqlEsc(ocashR.Cancel) & "', '" & sqlEsc(ocashR.sunapGu) & "', '" & sqlEsc(ocashR.Saup) & "', '" & sqlEsc(ocashR.Weibgu) & "', '" & sqlEsc(ocashR.Chart) & "', "
        caS = caS & " '" & sqlEsc(ocashR.Yuhyung) & "', '" & sqlEsc(ocashR.Jinchal) & "', '" & sqlEsc(ocashR.Suname) & "', " & Encryptsql(ocashR.Jumin) & ", " & ocashR.Cash & ", '" & sqlEsc(ocashR.Okymd) & "', '" & sqlEsc(ocashR.AuthNum) & "', "
        caS = caS & " " & ocashR.Kumak & ", " & ocashR.Vat & ", " & ocashR.svcKumak & ", '" & sqlEsc(ocashR.cardNO) & "', '" & sqlEsc(ocashR.endTerm) & "', '" & sqlEsc(ocashR.Allot) & "', '" & sqlEsc(ocashR.cardPass) & "', '" & sqlEsc(ocashR.prevAuthNum) & "', "
        caS = caS & " '" & sqlEsc(ocashR.prevOkymd) & "', '" & sqlEsc(ocashR.ptCardCd) & "', '" & sqlEsc(ocashR.ptCardNo) & "', '" & sqlEsc(ocashR.Username) & "', '" & sqlEsc(ocashR.Fymd) & "', '" & sqlEsc(ocashR.Lymd) & "', '" & sqlEsc(ocashR.cashYongGubun) & "', "
        ' ca_sysdate comes from the database server clock as a 14-digit
        ' year-month-day-hour-minute-second string, not from the client. ca_comname records
        ' COMNAME.
        caS = caS & " '" & sqlEsc(ocashR.spinYn) & "', '" & sqlEsc(ocashR.cashType) & "', DATE_FORMAT(NOW(), '%Y%m%d%H%i%S'), '" & sqlEsc(COMNAME) & "', '" & WSREC.Setup237 & "' ) "
        Call My_EXECUTE(myCon, caS, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' 신용카드 접수 INSERT
    ''' </summary>
    Public Sub cardTableInsert(ByRef osnR As snRecord, Optional cancelTrue As Boolean = False, Optional KioskIbYN As Boolean = False, Optional MHIbYN As Boolean = False)

        Dim ocR As cardRecord
        Dim caS As String

        ' These assignments change osnR.cardR itself, so the caller sees the updated Number, vanGu
        ' and Etc3 after the call.
        With osnR
            .cardR.Number = .Number
            ' vanGu is taken from the trimmed Setup234 setting, whatever the record held before,
            ' and Etc3 mirrors it.
            .cardR.vanGu = Trim(WSREC.Setup234)
            .cardR.Etc3 = .cardR.vanGu
        End With
        '** 키오스크로 수납한 내역이면 1 값을 넣는다.
        If KioskIbYN = True Then osnR.cardR.Etc5 = "1" Else osnR.cardR.Etc5 = ""

        ' Runs after the kiosk check, so when both flags are True Etc5 ends up "2". With neither
        ' flag set it is "".
        If MHIbYN = True Then osnR.cardR.Etc5 = "2"

        ' The snapshot is taken only after every field adjustment above, so the card row matches
        ' what the log writer receives.
        ocR = osnR.cardR

        If cancelTrue = False Then
            caS = ""
            caS = caS & " REPLACE INTO card "
            caS = caS & " ( ca_ymd, ca_number, ca_cancel, ca_sunapgu, ca_saup, ca_weibgu, ca_chart, ca_yuhyung, ca_jinchal, ca_suname, ca_amount, ca_authdate, ca_authnum, ca_vat, "
            caS = caS & " ca_svckumak, ca_cardno, ca_endterm, ca_halbu, ca_membernum, ca_ddcflag, ca_ddcnumber, ca_resmsg, ca_cardnm, ca_balgub, ca_balgubmyung, ca_meaib, "
            caS = caS & " ca_meaibmyung, ca_notice, ca_ocbrescode, ca_boradmsg, ca_prevauthnum, ca_prevokymd, ca_username, ca_etc1, ca_etc2, ca_etc3, ca_etc4, ca_etc5, ca_accttype, "
            caS = caS & " ca_smcode, ca_custid, ca_draft, ca_tax, ca_servfee, ca_track21, ca_track22, ca_cardinfo, ca_msg1, ca_customname, ca_msg2, ca_trackdata, ca_gift, ca_junmun, "
            caS = caS & " ca_sugi, ca_enctype ) "
            caS = caS & " VALUES ( "
            caS = caS & " '" & sqlEsc(ocR.Ymd) & "', " & ocR.Number & ", '" & sqlEsc(ocR.Cancel) & "', '" & sqlEsc(ocR.sunapGu) & "', '" & sqlEsc(ocR.Saup) & "', '" & sqlEsc(ocR.Weibgu) & "', '" & sqlEsc(ocR.Chart) & "', '" & sqlEsc(ocR.Yuhyung) & "', "
            caS = caS & " '" & sqlEsc(ocR.Jinchal) & "', '" & sqlEsc(ocR.Suname) & "', " & ocR.Amount & ", '" & sqlEsc(ocR.AuthDate) & "', '" & sqlEsc(ocR.AuthNum) & "', " & ocR.Vat & ", " & ocR.svcKumak & ", "
            ' cardNO, endTerm and TrackData go through Encryptsql and are placed unquoted. All
            ' other text fields are escaped and quoted.
            caS = caS & " " & Encryptsql(ocR.cardNO) & ", " & Encryptsql(ocR.endTerm) & ", '" & sqlEsc(ocR.Halbu) & "', '" & sqlEsc(ocR.memberNum) & "', '" & sqlEsc(ocR.ddCflag) & "', '" & sqlEsc(ocR.ddcNumber) & "', "
            caS = caS & " '" & sqlEsc(ocR.resMsg) & "', '" & sqlEsc(ocR.cardNm) & "', '" & sqlEsc(ocR.Balgub) & "', '" & sqlEsc(ocR.balgubMyung) & "', '" & sqlEsc(ocR.Meaib) & "', '" & sqlEsc(ocR.meaibMyung) & "', '" & sqlEsc(ocR.Notice) & "', "
            caS = caS & " '" & sqlEsc(ocR.ocbResCode) & "', '" & sqlEsc(ocR.broadMsg) & "', '" & sqlEsc(ocR.prevAuthNum) & "', '" & sqlEsc(ocR.prevOkymd) & "', '" & sqlEsc(ocR.Username) & "', '" & sqlEsc(ocR.Etc1) & "', '" & sqlEsc(ocR.Etc2) & "', "
            caS = caS & " '" & sqlEsc(ocR.Etc3) & "', '" & sqlEsc(ocR.Etc4) & "', '" & sqlEsc(ocR.Etc5) & "', '" & sqlEsc(ocR.acctType) & "', '" & sqlEsc(ocR.smCode) & "', '" & sqlEsc(ocR.custID) & "', '" & sqlEsc(ocR.Draft) & "', '" & sqlEsc(ocR.Tax) & "', "
            caS = caS & " '" & sqlEsc(ocR.servFee) & "', '" & sqlEsc(ocR.track21) & "', '" & sqlEsc(ocR.track22) & "', '" & sqlEsc(ocR.cardInfo) & "', '" & sqlEsc(ocR.Msg1) & "', '" & sqlEsc(ocR.customName) & "', '" & sqlEsc(ocR.Msg2) & "', "
            caS = caS & " " & Encryptsql(ocR.TrackData) & ", '" & sqlEsc(ocR.Gift) & "', '" & sqlEsc(ocR.Junmun) & "', '" & sqlEsc(ocR.Sugi) & "', '" & WSREC.Setup237 & "' ) "
            Call My_EXECUTE(myCon, caS, WSREC.DBDir)
        End If

        ' Runs whether or not cancelTrue skipped the card row, so every call leaves a log entry.
        Call cardLogTableInsert(osnR.cardR)

    End Sub

    ''' <summary>
    ''' Card Log TABLE INSERT
    ''' </summary>
    Public Sub cardLogTableInsert(ByRef cardR As cardRecord)

        Dim caS As String

        ' Reassigns vanGu from Setup234 even when called directly. Because cardR is ByRef, the
        ' caller's record is changed too.
        cardR.vanGu = Trim(WSREC.Setup234)
        caS = ""
        caS = caS & " REPLACE INTO cardlog "
        ' The log lists ca_junmun before ca_trackdata, the reverse of the card table. The VALUES
        ' list follows the same order, so the two must be changed together.
        caS = caS & " ( ca_van, ca_ymd, ca_number, ca_cancel, ca_sunapgu, ca_saup, ca_weibgu, ca_chart, ca_yuhyung, ca_jinchal, ca_suname, ca_amount, ca_authdate, ca_authnum, "
        caS = caS & " ca_vat, ca_svckumak, ca_cardno, ca_endterm, ca_halbu, ca_membernum, ca_ddcflag, ca_ddcnumber, ca_resmsg, ca_cardnm, ca_balgub, ca_balgubmyung, ca_meaib, "
        caS = caS & " ca_meaibmyung, ca_notice, ca_ocbrescode, ca_boradmsg, ca_prevauthnum, ca_prevokymd, ca_username, ca_etc1, ca_etc2, ca_etc3, ca_etc4, ca_etc5, ca_accttype, "
        caS = caS & " ca_smcode, ca_custid, ca_draft, ca_tax, ca_servfee, ca_track21, ca_track22, ca_cardinfo, ca_msg1, ca_customname, ca_msg2, ca_junmun, ca_trackdata, ca_gift, "
        caS = caS & " ca_sysdate, ca_comname, ca_enctype ) "
        caS = caS & " VALUES ( "
        caS = caS & " '" & sqlEsc(cardR.vanGu) & "', '" & sqlEsc(cardR.Ymd) & "', " & cardR.Number & ", '" & sqlEsc(cardR.Cancel) & "', '" & sqlEsc(cardR.sunapGu) & "', '" & sqlEsc(cardR.Saup) & "', '" & sqlEsc(cardR.Weibgu) & "', '" & sqlEsc(cardR.Chart) & "', '" & sqlEsc(cardR.Yuhyung) & "', "
        caS = caS & " '" & sqlEsc(cardR.Jinchal) & "', '" & sqlEsc(cardR.Suname) & "', " & cardR.Amount & ", '" & sqlEsc(cardR.AuthDate) & "', '" & sqlEsc(cardR.AuthNum) & "', " & cardR.Vat & ", " & cardR.svcKumak & ", "
        caS = caS & " " & Encryptsql(cardR.cardNO) & ", " & Encryptsql(cardR.endTerm) & ", '" & sqlEsc(cardR.Halbu) & "', '" & sqlEsc(cardR.memberNum) & "', '" & sqlEsc(cardR.ddCflag) & "', '" & sqlEsc(cardR.ddcNumber) & "', "
        caS = caS & " '" & sqlEsc(cardR.resMsg) & "', '" & sqlEsc(cardR.cardNm) & "', '" & sqlEsc(cardR.Balgub) & "', '" & sqlEsc(cardR.balgubMyung) & "', '" & sqlEsc(cardR.Meaib) & "', '" & sqlEsc(cardR.meaibMyung) & "', '" & sqlEsc(cardR.Notice) & "', "
        caS = caS & " '" & sqlEsc(cardR.ocbResCode) & "', '" & sqlEsc(cardR.broadMsg) & "', '" & sqlEsc(cardR.prevAuthNum) & "', '" & sqlEsc(cardR.prevOkymd) & "', '" & sqlEsc(cardR.Username) & "', '" & sqlEsc(cardR.Etc1) & "', '" & sqlEsc(cardR.Etc2) & "', "
        caS = caS & " '" & sqlEsc(cardR.Etc3) & "', '" & sqlEsc(cardR.Etc4) & "', '" & sqlEsc(cardR.Etc5) & "', '" & sqlEsc(cardR.acctType) & "', '" & sqlEsc(cardR.smCode) & "', '" & sqlEsc(cardR.custID) & "', '" & sqlEsc(cardR.Draft) & "', '" & sqlEsc(cardR.Tax) & "', "
        caS = caS & " '" & sqlEsc(cardR.servFee) & "', '" & sqlEsc(cardR.track21) & "', '" & sqlEsc(cardR.track22) & "', '" & sqlEsc(cardR.cardInfo) & "', '" & sqlEsc(cardR.Msg1) & "', '" & sqlEsc(cardR.customName) & "', '" & sqlEsc(cardR.Msg2) & "', "
        ' As in the cash log, the timestamp is taken from the database server via NOW(), and the
        ' enctype value is not escaped.
        caS = caS & " '" & sqlEsc(cardR.Junmun) & "', " & Encryptsql(cardR.TrackData) & ", '" & sqlEsc(cardR.Gift) & "', DATE_FORMAT(NOW(), '%Y%m%d%H%i%S'), '" & sqlEsc(COMNAME) & "', '" & WSREC.Setup237 & "' ) "
        Call My_EXECUTE(myCon, caS, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' 통장 입금 TABLE INSERT
    ''' </summary>
    Public Sub tjTableInsert(ByRef osnR As snRecord)

        Dim otjR As tongJangRecord
        Dim tjS As String

        ' The deposit row is linked to the bill through the parent's Auto, and it also takes the
        ' parent's Num1.
        With osnR
            .tjR.snAuto = .Auto
            .tjR.Num1 = .Num1
            otjR = .tjR
        End With

        tjS = ""
        tjS = tjS & " REPLACE INTO tongjang "
        tjS = tjS & " ( tj_snauto, tj_chart, tj_ymd, tj_indate, tj_inkumak, tj_inname, tj_account, tj_bank, tj_accname, tj_etc1, tj_etc2, tj_etc3, tj_etc4, tj_etc5, tj_num1 ) "
        tjS = tjS & " VALUES ( "
        tjS = tjS & " " & otjR.snAuto & ", '" & sqlEsc(otjR.Chart) & "', '" & sqlEsc(otjR.Ymd) & "', '" & sqlEsc(otjR.inDate) & "', " & otjR.inKumak & ", '" & sqlEsc(otjR.inName) & "', '" & sqlEsc(otjR.Account) & "', '" & sqlEsc(otjR.Bank) & "', "
        ' Etc1 and Etc2 are spliced without quotes, so they must hold numeric values, while Num1
        ' is written as quoted text.
        tjS = tjS & " '" & sqlEsc(otjR.accName) & "', " & otjR.Etc1 & ", " & otjR.Etc2 & ", '" & sqlEsc(otjR.Etc3) & "', '" & sqlEsc(otjR.Etc4) & "', '" & sqlEsc(otjR.Etc5) & "', '" & sqlEsc(otjR.Num1) & "' ) "
        Call My_EXECUTE(myCon, tjS, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' 미수 TABLE INSERT
    ''' </summary>
    Public Sub misuTableInsert(ByRef osnR As snRecord)

        Dim omR As misuRecord
        Dim msS As String

        ' The receivable row is linked to the bill by copying the parent's Auto into misuR.snAuto
        ' before the snapshot.
        With osnR
            .misuR.snAuto = .Auto
            omR = .misuR
        End With

        msS = ""
        msS = msS & " REPLACE INTO misu "
        msS = msS & " ( ms_chart, ms_snauto, ms_ymd, ms_prevauto, ms_prevymd, ms_gubun, ms_misukumak, ms_restkumak, ms_jymd, ms_jauto, ms_saup, ms_weibgu, ms_yuhyung, ms_jinchal, "
        msS = msS & " ms_suname, ms_fymd, ms_lymd, ms_snymd, ms_end, ms_cash, ms_card, ms_cashyong, ms_dckumak, ms_tongjang, ms_etc1, ms_etc2, ms_etc3, ms_etc4, ms_etc5 ) "
        msS = msS & " VALUES ( "
        ' prevAuto, misuKumak and restKumak are numeric and unquoted, and the same applies to
        ' jAuto, Cash, Card, Cashyong and dcKumak below.
        msS = msS & " '" & sqlEsc(omR.Chart) & "', " & omR.snAuto & ", '" & sqlEsc(omR.Ymd) & "', " & omR.prevAuto & ", '" & sqlEsc(omR.prevYmd) & "', '" & sqlEsc(omR.Gubun) & "', " & omR.misuKumak & ", " & omR.restKumak & ", "
        msS = msS & " '" & sqlEsc(omR.Jymd) & "', " & omR.jAuto & ", '" & sqlEsc(omR.Saup) & "', '" & sqlEsc(omR.Weibgu) & "', '" & sqlEsc(omR.Yuhyung) & "', '" & sqlEsc(omR.Jinchal) & "', '" & sqlEsc(omR.Suname) & "', '" & sqlEsc(omR.Fymd) & "', '" & sqlEsc(omR.Lymd) & "', "
        ' The record's EndY field is what fills ms_end.
        msS = msS & " '" & sqlEsc(omR.snYmd) & "', '" & sqlEsc(omR.EndY) & "', " & omR.Cash & ", " & omR.Card & ", " & omR.Cashyong & ", " & omR.dcKumak & ", '" & sqlEsc(omR.Tongjang) & "', '" & sqlEsc(omR.Etc1) & "', '" & sqlEsc(omR.Etc2) & "', "
        msS = msS & " '" & sqlEsc(omR.Etc3) & "', '" & sqlEsc(omR.Etc4) & "', '" & sqlEsc(omR.Etc5) & "' ) "
        Call My_EXECUTE(myCon, msS, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' 메디허브 결제시 해당 테이블로 INSERT
    ''' </summary>
    Public Sub MediSunapInsert(ByRef osnR As snRecord)

        Dim omR As MediSunapRecord
        Dim sSQL As String

        ' Only snAuto is linked from the parent; the other payment fields must already be set on
        ' MediSunapR.
        With osnR
            .MediSunapR.snAuto = osnR.Auto
            omR = .MediSunapR
        End With

        ' Placeholders {0} to {12} must line up with the thirteen arguments in order. mh_auto is
        ' sent as NULL, mh_aprvcancel is fixed at '0' and mh_aprvccymd is empty. Unlike the other
        ' writers, every value, numeric ones included, is quoted.
        sSQL = String.Format(" REPLACE INTO medisunap 
                     ( mh_auto, mh_chart, mh_snauto, mh_deptcd, mh_drcd, mh_retcd, mh_aprvno, mh_aprvymd, 
                       mh_aprvtime, mh_aprvamt, mh_halbu, mh_acquirecd, mh_aprvcancel, mh_aprvccymd, mh_dcamt, mh_payid ) 
                     VALUES (
                     NULL, '{0}', '{1}', '{2}', '{3}', '{4}', '{5}', '{6}', 
                     '{7}', '{8}', '{9}', '{10}', '0', '', '{11}', '{12}' ) ",
                     sqlEsc(omR.Chart),
                     sqlEsc(omR.snAuto),
                     sqlEsc(omR.DeptCd),
                     sqlEsc(omR.DrCd),
                     sqlEsc(omR.RETcd),
                     sqlEsc(omR.APRVno),
                     sqlEsc(omR.APRVymd),
                     sqlEsc(omR.APRVtime),
                     sqlEsc(omR.APRVamt),
                     sqlEsc(omR.Halbu),
                     sqlEsc(omR.AcquireCd),
                     sqlEsc(omR.DCamt),
                     sqlEsc(omR.PayID))
        Call My_EXECUTE(myCon, sSQL, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Masks an identifier by its length, keeping some characters and starring the rest. For
    ''' example, "ABCDEFGHIJK" (11 characters) becomes "ABC****HIJK".
    ''' </summary>
    Private Function juminToAsterisk(sinbunNum As String) As String

        ' For lengths 10, 11 and 13 the output keeps the input length. Any other length returns up
        ' to the first 8 characters plus 8 stars.
        Select Case Len(sinbunNum)
            Case 10
                juminToAsterisk = Left(sinbunNum, 3) & "***" & Right(sinbunNum, 4)
            Case 11
                juminToAsterisk = Left(sinbunNum, 3) & "****" & Right(sinbunNum, 4)
            Case 13
                juminToAsterisk = Left(sinbunNum, 6) & "*******"
            Case Else
                juminToAsterisk = Left(sinbunNum, 8) & "********"
        End Select

    End Function

    ''' <summary>
    ''' Sets gd_snchk to '1' on the department rows that match the bill key, visiting each table
    ''' chosen for the chart type once.
    ''' </summary>
    Public Sub gdUpdate(obillR As billRecord, tHanbang As Boolean)

        Dim gdS As String
        Dim i As Integer
        Dim gdTbl As String

        ' MoveNext before Next acts as a continue, so a skipped i moves straight on to the next
        ' table.
        For i = 1 To 9
            If tHanbang = False Then
                ' On the standard path only indexes 1 to 5 and 9 can be used. Each of 1 to 5 needs
                ' its WSREC switch turned on. For example, with only YakukYn on and PandokYn off,
                ' gd01 and gd09 are updated.
                If i > 5 And i < 9 Then GoTo MoveNext
                Select Case i
                    Case 1 : If WSREC.YakukYn = False Then GoTo MoveNext
                    Case 2 : If WSREC.JusasilYn = False Then GoTo MoveNext
                    Case 3 : If WSREC.GumsasilYn = False Then GoTo MoveNext
                    Case 4 : If WSREC.IhakYn = False Then GoTo MoveNext
                    Case 5 : If WSREC.XrayYn = False Then GoTo MoveNext
                    ' Index 9 is the reverse case: it is skipped when its switch is True.
                    Case 9 : If WSREC.PandokYn = True Then GoTo MoveNext
                End Select
                gdTbl = "gd" & Format(i, "00")
            Else
                ' The hanbang path updates only hgd01 to hgd03, and ignores the WSREC switches.
                If i > 3 Then GoTo MoveNext
                gdTbl = "hgd" & Format(i, "00")
            End If

            gdS = ""
            gdS = gdS & " UPDATE " & gdTbl & " SET "
            gdS = gdS & "        gd_snchk = '1' "
            gdS = gdS & " WHERE gd_saup = '" & sqlEsc(obillR.Saup) & "' "
            gdS = gdS & " AND gd_weibgu = '" & sqlEsc(obillR.Weibgu) & "' "
            gdS = gdS & " AND gd_chart = '" & sqlEsc(obillR.Chart) & "' "
            gdS = gdS & " AND gd_yuhyung = '" & sqlEsc(obillR.Yuhyung) & "' "
            gdS = gdS & " AND gd_jinchal = '" & sqlEsc(obillR.Jinchal) & "' "
            gdS = gdS & " AND gd_ymd = '" & sqlEsc(obillR.Ymd) & "' "
            ' Rows with gd_dc set to '1' are excluded, so they are never marked.
            gdS = gdS & " AND gd_dc <> '1' "
            Call My_EXECUTE(myCon, gdS, WSREC.DBDir)

' The label sits directly before Next so that every GoTo above lands on the loop increment.
MoveNext:
        Next

    End Sub

    ''' <summary>
    ''' 내역테이블에서 SN_AUTO번호를 리턴한다.
    ''' </summary>
    Public Function snAutoSeek(snTbl As String, snNumber As Double, Saup As String, Weibgu As String, Chart As String, Yuhyung As String, _
                               Jinchal As String, snYmd As String, sunapGu As String, magamGu As String, Fymd As String, Lymd As String) As Double

        ' Matches one bill on number, site, chart type, date, chart, type, payment kind and
        ' closing kind. Extra conditions depend on Weibgu, and the result is sn_auto or 0.
        Dim snS As String
        Dim snT As DataTable

        snS = ""
        snS = snS & " SELECT sn_auto"
        snS = snS & " FROM " & snTbl & " "
        snS = snS & " WHERE sn_number = " & snNumber & " "
        snS = snS & " AND sn_saup = '" & sqlEsc(Saup) & "' "
        snS = snS & " AND sn_weibgu = '" & sqlEsc(Weibgu) & "' "
        snS = snS & " AND sn_ymd = '" & sqlEsc(snYmd) & "'  "
        snS = snS & " AND sn_chart = '" & sqlEsc(Chart) & "' "
        snS = snS & " AND sn_yuhyung = '" & sqlEsc(Yuhyung) & "' "
        '** 중대만, 환자의 조건을 줄때는 진료과를 조건으로 설정한다. **
        If (UCase(WKSREC(CInt(Saup)).kSetup10) = "M" Or UCase(WKSREC(CInt(Saup)).kSetup28) = "Y") And Trim(Weibgu) = "2" Then
            snS = snS & " AND sn_jinchal = '" & sqlEsc(Jinchal) & "' "
        End If
        snS = snS & " AND sn_sunapgu = '" & sqlEsc(sunapGu) & "' "
        snS = snS & " AND sn_magamgu ='" & sqlEsc(magamGu) & "' "

        ' Only Weibgu "1" also narrows the match by the period start and end dates.
        If Trim(Weibgu) = "1" Then
            snS = snS & " AND sn_fymd = '" & sqlEsc(Fymd) & "' "
            snS = snS & " AND sn_lymd ='" & sqlEsc(Lymd) & "' "
        End If

        snT = My_SELECT(myCon, snS, WSREC.DBDir)
        ' Returning 0 means "not found", so callers must not use 0 as a real sn_auto.
        If snT.Rows.Count = 0 Then snAutoSeek = 0 : Exit Function

        ' When several rows match, the first one returned is used. The query has no ORDER BY, so
        ' which row that is is not fixed.
        snAutoSeek = snT.Rows(0)("sn_auto")

        snT = Nothing

    End Function

    ''' <summary>
    ''' 은행 코드return
    ''' </summary>
    Public Function bankSeek(bankCode As String, Optional ByRef bankName As String = "", Optional ByRef bankAccount As String = "", Optional ByRef bankAccName As String = "") As Boolean

        ' Returns whether a matching br row exists. On a match, it fills the optional ByRef
        ' outputs with trimmed values.
        Dim brT As DataTable, brS As String
        Dim tCode As String

        ' The br key is the code prefixed with "50", so "03" is looked up as "5003".
        tCode = "50" & bankCode
        brS = ""
        brS = brS & " SELECT br_myung, br_username, br_toyak"
        brS = brS & " FROM br "
        brS = brS & " WHERE br_code = '" & sqlEsc(tCode) & "' "
        brT = My_SELECT(myCon, brS, WSREC.DBDir)
        ' On no match the ByRef outputs are left unchanged, so callers should check the return
        ' value before using them.
        If brT.Rows.Count = 0 Then
            bankSeek = False
        Else
            bankSeek = True
            ' Appending "" before Trim lets a database null come back as an empty string. br_toyak
            ' fills the account and br_username fills the account name.
            bankName = Trim(brT.Rows(0)("br_myung") & "")
            bankAccount = Trim(brT.Rows(0)("br_toyak") & "")
            bankAccName = Trim(brT.Rows(0)("br_username") & "")
        End If
        brT = Nothing

    End Function
#End Region

End Module

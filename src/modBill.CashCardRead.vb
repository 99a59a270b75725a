' Builds cash and card payment records from database rows, looks up one card payment and a bank
' label, and prepares and saves a payment record into yearly tables. cardReadFromChart runs a
' filtered SELECT and passes the first row to cardReadFromRs. The query asks for decrypted aliases
' of the card columns, and cardReadFromRs reads those aliases. ConvSaveTable creates the yearly
' tables before anything else, then numbers the record and writes it. Each query that takes text
' values builds its SQL through SqlEscape.
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports FarPoint.Win.Spread
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon

Partial Module modBill
    ''' <summary>
    ''' Maps one row into a new cashRecord. Text columns use Trim(x &amp; ""), so a DBNull becomes
    ''' an empty string. Number, Cash, Kumak, Vat and svcKumak are assigned directly, so the row
    ''' must hold values in those columns. The row must also carry a cajumin column next to
    ''' ca_enctype.
    ''' </summary>
    Public Function cashReadFromRs(dR As DataRow) As cashRecord
        cashReadFromRs = New cashRecord
        cashReadFromRs.Initialize()
        cashReadFromRs.Gubun = Trim(dR("ca_gubun") & "")
        cashReadFromRs.Ymd = Trim(dR("ca_ymd") & "")
        cashReadFromRs.Number = dR("ca_number")
        cashReadFromRs.Cancel = Trim(dR("ca_cancel") & "")
        cashReadFromRs.sunapGu = Trim(dR("ca_sunapgu") & "")
        cashReadFromRs.Saup = Trim(dR("ca_saup") & "")
        cashReadFromRs.Weibgu = Trim(dR("ca_weibgu") & "")
        cashReadFromRs.Chart = Trim(dR("ca_chart") & "")
        cashReadFromRs.Yuhyung = Trim(dR("ca_yuhyung") & "")
        cashReadFromRs.Jinchal = Trim(dR("ca_jinchal") & "")
        cashReadFromRs.Suname = Trim(dR("ca_suname") & "")
        cashReadFromRs.Jumin = DecryptValue(Trim(dR("cajumin") & ""), Trim(dR("ca_enctype") & ""))
        cashReadFromRs.Cash = dR("ca_cash")
        cashReadFromRs.Okymd = Trim(dR("ca_okymd") & "")
        cashReadFromRs.AuthNum = Trim(dR("ca_authnum") & "")
        cashReadFromRs.Kumak = dR("ca_kumak")
        cashReadFromRs.Vat = dR("ca_vat")
        cashReadFromRs.svcKumak = dR("ca_svckumak")
        cashReadFromRs.cardNO = Trim(dR("ca_cardno") & "")
        cashReadFromRs.endTerm = Trim(dR("ca_endterm") & "")
        cashReadFromRs.Allot = Trim(dR("ca_allot") & "")
        cashReadFromRs.cardPass = Trim(dR("ca_cardpass") & "")
        cashReadFromRs.prevAuthNum = Trim(dR("ca_prevauthnum") & "")
        cashReadFromRs.prevOkymd = Trim(dR("ca_prevokymd") & "")
        cashReadFromRs.ptCardCd = Trim(dR("ca_ptcardcd") & "")
        cashReadFromRs.ptCardNo = Trim(dR("ca_ptcardno") & "")
        cashReadFromRs.Username = Trim(dR("ca_username") & "")
        cashReadFromRs.Fymd = Trim(dR("ca_etc1") & "")
        cashReadFromRs.Lymd = Trim(dR("ca_etc2") & "")
        cashReadFromRs.cashYongGubun = Trim(dR("ca_etc3") & "")
        cashReadFromRs.spinYn = Trim(dR("ca_etc4") & "")
        ' Val reads the leading number of the text and gives 0 for an empty value. For example,
        ' "12abc" becomes 12 and a blank ca_etc5 becomes 0.
        cashReadFromRs.cashType = CInt(Val(Trim(dR("ca_etc5") & "")))
        cashReadFromRs.vanGu = Trim(dR("ca_vangu") & "")
    End Function


    '2005.06.07 해당 병원에 1건인지 판단한다.
    Public Function cardReadFromChart(Ymd As String, yNumber As Double, Cancel As String, sunapGu As String,
                                      Saup As String, Weibgu As String, Chart As String, Yuhyung As String,
                                      Jinchal As String, ByRef ocardR As cardRecord) As Boolean
        Dim dTable As DataTable
        Dim SQL As String
        ' ocardR is reset first, so a caller that gets False still holds a cleared record and not
        ' stale data.
        ocardR.Initialize()

        SQL = ""
        ' SELECT * is extended with the decrypted aliases cacardno, caendterm and catrackdata.
        ' cardReadFromRs reads these aliases, not the raw columns.
        SQL &= " SELECT *, " & Decryptsql("ca_cardno", "cacardno") & ", " & Decryptsql("ca_endterm", "caendterm") & ", " & Decryptsql("ca_trackdata", "catrackdata")
        SQL &= " FROM card "
        SQL &= " WHERE ca_ymd = '" & SqlEscape(Ymd) & "' "
        SQL &= "  AND ca_cancel = '" & SqlEscape(Cancel) & "' "
        SQL &= "  AND ca_sunapgu = '" & SqlEscape(sunapGu) & "' "
        SQL &= "  AND ca_saup = '" & SqlEscape(Saup) & "' "
        SQL &= "  AND ca_weibgu = '" & SqlEscape(Weibgu) & "' "
        SQL &= "  AND ca_chart = '" & SqlEscape(Chart) & "' "
        SQL &= "  AND ca_yuhyung = '" & SqlEscape(Yuhyung) & "' "
        ' ca_jinchal is added to the filter only when Weibgu is "2" and the Saup setup has
        ' kSetup10 "M" or kSetup28 "Y". In every other case, rows with any Jinchal can match.
        If ((UCase(WKSREC(Saup).kSetup10) = "M") Or (UCase(WKSREC(Saup).kSetup28) = "Y")) And (Trim(Weibgu) = "2") Then
            SQL &= " AND ca_jinchal = '" & SqlEscape(Jinchal) & "' "
        End If
        ' yNumber is a Double joined straight into the SQL text, so it is compared as a number
        ' without quotes.
        SQL &= " AND ca_number = " & yNumber & " "
        dTable = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dTable.Rows.Count = 0 Then
            dTable = Nothing
            Return False
        End If
        Dim dR As DataRow = dTable.Rows(0)
        ocardR = cardReadFromRs(dR)
        dTable = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Maps a card row into a new cardRecord. Vat and svcKumak go through Val, so blank values
    ''' become 0. The card number, end term and track data are decrypted from the alias columns
    ''' using that row's ca_enctype.
    ''' </summary>
    Public Function cardReadFromRs(dR As DataRow) As cardRecord
        cardReadFromRs = New cardRecord
        cardReadFromRs.Initialize()
        cardReadFromRs.Ymd = Trim(dR("ca_ymd") & "")
        cardReadFromRs.Number = dR("ca_number")
        cardReadFromRs.Cancel = Trim(dR("ca_cancel") & "")
        cardReadFromRs.sunapGu = Trim(dR("ca_sunapgu") & "")
        cardReadFromRs.Saup = Trim(dR("ca_saup") & "")
        cardReadFromRs.Weibgu = Trim(dR("ca_weibgu") & "")
        cardReadFromRs.Chart = Trim(dR("ca_chart") & "")
        cardReadFromRs.Yuhyung = Trim(dR("ca_yuhyung") & "")
        cardReadFromRs.Jinchal = Trim(dR("ca_jinchal") & "")
        cardReadFromRs.Suname = Trim(dR("ca_suname") & "")
        cardReadFromRs.Amount = dR("ca_amount")
        cardReadFromRs.AuthDate = Trim(dR("ca_authdate") & "")
        cardReadFromRs.AuthNum = Trim(dR("ca_authnum") & "")
        cardReadFromRs.Vat = Val(Trim(dR("ca_vat") & ""))
        cardReadFromRs.svcKumak = Val(Trim(dR("ca_svckumak") & ""))
        cardReadFromRs.cardNO = DecryptValue(Trim(dR("cacardno") & ""), Trim(dR("ca_enctype") & ""))
        cardReadFromRs.endTerm = DecryptValue(Trim(dR("caendterm") & ""), Trim(dR("ca_enctype") & ""))
        cardReadFromRs.Halbu = Trim(dR("ca_halbu") & "")
        cardReadFromRs.memberNum = Trim(dR("ca_membernum") & "")
        cardReadFromRs.ddCflag = Trim(dR("ca_ddcflag") & "")
        cardReadFromRs.ddcNumber = Trim(dR("ca_ddcnumber") & "")
        cardReadFromRs.resMsg = Trim(dR("ca_resmsg") & "")
        cardReadFromRs.cardNm = Trim(dR("ca_cardnm") & "")
        cardReadFromRs.Balgub = Trim(dR("ca_balgub") & "")
        cardReadFromRs.balgubMyung = Trim(dR("ca_balgubmyung") & "")
        cardReadFromRs.Meaib = Trim(dR("ca_meaib") & "")
        cardReadFromRs.meaibMyung = Trim(dR("ca_meaibmyung") & "")
        cardReadFromRs.Notice = Trim(dR("ca_notice") & "")
        cardReadFromRs.ocbResCode = Trim(dR("ca_ocbrescode") & "")
        cardReadFromRs.broadMsg = Trim(dR("ca_boradmsg") & "")
        cardReadFromRs.prevAuthNum = Trim(dR("ca_prevauthnum") & "")
        cardReadFromRs.prevOkymd = Trim(dR("ca_prevokymd") & "")
        cardReadFromRs.Username = Trim(dR("ca_username") & "")
        cardReadFromRs.Etc1 = Trim(dR("ca_etc1") & "")
        cardReadFromRs.Etc2 = Trim(dR("ca_etc2") & "")
        cardReadFromRs.Etc3 = Trim(dR("ca_etc3") & "")
        cardReadFromRs.Etc4 = Trim(dR("ca_etc4") & "")
        cardReadFromRs.Etc5 = Trim(dR("ca_etc5") & "")
        cardReadFromRs.acctType = Trim(dR("ca_accttype") & "")
        cardReadFromRs.smCode = Trim(dR("ca_smcode") & "")
        cardReadFromRs.custID = Trim(dR("ca_custid") & "")
        cardReadFromRs.Draft = Trim(dR("ca_draft") & "")
        cardReadFromRs.Tax = Trim(dR("ca_tax") & "")
        cardReadFromRs.servFee = Trim(dR("ca_servfee") & "")
        cardReadFromRs.track21 = Trim(dR("ca_track21") & "")
        cardReadFromRs.track22 = Trim(dR("ca_track22") & "")
        cardReadFromRs.cardInfo = Trim(dR("ca_cardinfo") & "")
        cardReadFromRs.Msg1 = Trim(dR("ca_msg1") & "")
        cardReadFromRs.customName = Trim(dR("ca_customname") & "")
        cardReadFromRs.Msg2 = Trim(dR("ca_msg2") & "")
        cardReadFromRs.TrackData = DecryptValue(Trim(dR("catrackdata") & ""), Trim(dR("ca_enctype") & ""))
        cardReadFromRs.Gift = Trim(dR("ca_gift") & "")
        cardReadFromRs.Junmun = Trim(dR("ca_junmun") & "")
        cardReadFromRs.Sugi = Trim(dR("ca_sugi") & "")
    End Function


    ''' <summary>
    ''' Returns an empty string when no br row matches. The code is stored with a "50" prefix, and
    ''' MID(br_code, 3) strips it again. For example, bCode "07" looks up '5007' and returns "07
    ''' &lt;br_myung&gt; (&lt;br_toyak&gt; - &lt;br_username&gt; ) ".
    ''' </summary>
    Public Function bankNameSeek(bCode As String) As String
        Dim dTable As DataTable
        Dim SQL As String
        SQL = ""
        SQL &= " SELECT MID(br_code, 3) AS bankcode, br_myung, br_username , br_toyak"
        SQL &= " FROM br "
        SQL &= " WHERE br_code = '50" & SqlEscape(bCode) & "' "
        dTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dTable.Rows.Count = 0 Then
            bankNameSeek = ""
        Else
            ' The alias is written bankcode in the SQL and bankCode here. The lookup still works
            ' because DataRow column names are matched without regard to case.
            Dim bCode2 As String = Trim(dTable.Rows(0)("bankCode") & "")
            bankNameSeek = bCode2 & " " & Trim(dTable.Rows(0)("br_myung") & "") & " (" & Trim(dTable.Rows(0)("br_toyak") & "") & " - " & Trim(dTable.Rows(0)("br_username") & "") & " ) "
        End If
        dTable = Nothing
    End Function


    ''' <summary>
    ''' The four table names come from the first four characters of osnR.Ymd, so records whose Ymd
    ''' starts alike share one set of tables. The tables are created before the notSave check, so
    ''' they exist even when nothing is saved.
    ''' </summary>
    Public Function ConvSaveTable(ByRef osnR As snRecord, logIndex As String) As Boolean
        Dim yuTable As String
        Dim sTable As String
        Dim sLogTable As String
        Dim slTable As String

        yuTable = "sn" & Left(osnR.Ymd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, yuTable)

        sLogTable = "snlog" & Left(osnR.Ymd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, sLogTable)

        sTable = "st" & Left(osnR.Ymd, 4)
        TableCreate(myCon, "", WSREC.DBDir, sTable)

        slTable = "sl" & Left(osnR.Ymd, 4)
        TableCreate(myCon, "", WSREC.DBDir, slTable)

        If osnR.notSave = True Then
            Return True
        End If

        ' Number is taken from maxYongsuNumberSeek for the record's Ymd and converted with myVal.
        osnR.Number = myVal(maxYongsuNumberSeek(osnR.Ymd))
        ' Num1 is replaced by maxNumberSeek only when numberExistFromChart returns False.
        ' Otherwise, whatever osnR.Num1 holds after that call is kept.
        If numberExistFromChart(yuTable, osnR.Saup, osnR.Weibgu, osnR.Chart, osnR.Yuhyung, osnR.Jinchal,
                                osnR.Ymd, osnR.sunapGu, osnR.magamGu, osnR.Jymd, osnR.Fymd, osnR.Lymd, osnR.Num1, logIndex, osnR.jAuto) = False Then
            osnR.Num1 = maxNumberSeek(yuTable, osnR.Ymd)
        End If
        ' Num2 is looked up after Num1 is final, because maxNumberSeqSeek takes Num1 as a key.
        osnR.Num2 = maxNumberSeqSeek(yuTable, osnR.Ymd, osnR.Num1)
        ' memoMent joins Ymd and magamGu with no separator.
        osnR.memoMent = osnR.Ymd & osnR.magamGu
        osnR.Time = Format(System.DateTime.Now, "HH:mm:ss")
        osnR.Username = USERNAME
        ' Only the st and sl tables are written here, st first and then sl. The sn and snlog
        ' tables are only created. The function returns True on every path that reaches the end.
        stTableInsert(osnR, sTable)
        slTableInsert(osnR, slTable)
        Return True
    End Function

    ''' <summary>
    ''' Quotes a value for use inside a single-quoted SQL literal. value &amp; "" turns Nothing into
    ''' an empty string. Backslashes are doubled first, then single quotes. For example, O'Br\
    ''' becomes O''Br\\.
    ''' </summary>
    Private Function SqlEscape(value As String) As String
        Return Replace(Replace(value & "", "\", "\\"), "'", "''")
    End Function

End Module

' Loads and prepares payment records kept in per-year tables, each named by a two-letter prefix
' ("sn", "st" or "sl") plus the first four characters of the date string. sunapTableRead checks
' that the year tables exist, reads the main row by its auto key, then fills the nested records
' and their existence flags. snDuplicateDeleted, unitePrintSet and lastNumberAutoSeek work on the
' group of rows that share date, chart and Num1, ordered by rounded Num2. The RecordSetting
' routines copy fields from an snRecord into its nested records. All queries go through the
' module-level myCon connection and WSREC.DBDir.
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexCalculateStructure.clsCalculateStructure
Partial Module modBill
    ''' <summary>
    ''' Returns False as soon as one of the three year tables is missing or the main row cannot be
    ''' read. The ByRef table names are assigned before each check, so a caller sees every name
    ''' built up to the failing step. A snYmd starting with ABCD gives tables snABCD, stABCD and
    ''' slABCD.
    ''' </summary>
    Public Function sunapTableRead(snAuto As Double, snYmd As String, ByRef osnR As snRecord,
                                   Optional ByRef snTbl As String = "",
                                   Optional ByRef stTbl As String = "",
                                   Optional ByRef slTbl As String = "",
                                   Optional rePrint As Boolean = False,
                                   Optional reLoad As Boolean = False) As Boolean

        snTbl = "sn" & Left(snYmd, 4)
        If TableExist(myCon, "sunap", WSREC.DBDir, snTbl, False) = False Then Return False

        stTbl = "st" & Left(snYmd, 4)
        If TableExist(myCon, "sunap", WSREC.DBDir, stTbl, False) = False Then Return False

        slTbl = "sl" & Left(snYmd, 4)
        If TableExist(myCon, "sunap", WSREC.DBDir, slTbl, False) = False Then Return False

        ' The nested reads below key on fields such as Auto, Chart, Ymd and Number, which
        ' snReadFromAuto fills in. They must therefore run after it.
        If snReadFromAuto(snTbl, snAuto, osnR, rePrint, reLoad) = False Then Return False

        ' Each flag only records whether its lookup found data. A lookup that finds nothing does
        ' not make the function return False.
        osnR.stExist = stReadFromSnAuto(stTbl, osnR.Auto, osnR.Str)
        osnR.slExist = slReadFromSnAuto(slTbl, osnR.Auto, osnR.slR)
        osnR.tjExist = tjReadFromSnAuto(osnR.Auto, osnR.Chart, osnR.Ymd, osnR.tjR)
        osnR.cashExist = cashReadFromChart(osnR.Ymd, osnR.Number, "0", osnR.sunapGu, osnR.Saup, osnR.Weibgu, osnR.Chart, osnR.Yuhyung, osnR.Jinchal, osnR.cashR)
        osnR.cardExist = cardReadFromChart(osnR.Ymd, osnR.Number, "0", osnR.sunapGu, osnR.Saup, osnR.Weibgu, osnR.Chart, osnR.Yuhyung, osnR.Jinchal, osnR.cardR)
        osnR.misuExist = misuReadFromSnAuto(osnR.Chart, osnR.Auto, osnR.Ymd, osnR.misuR)

        Return True
    End Function
    ''' <summary>
    ''' Within the group, rows after this record (higher rounded Num2) each have this record's
    ''' amounts removed from their carry-over columns. The last such row becomes delAuto. If no
    ''' later row exists, delAuto is the nearest earlier row instead. Returns False only when the
    ''' group holds no other row.
    ''' </summary>
    Private Function snDuplicateDeleted(ByRef osnR As snRecord, snTbl As String) As Boolean
        Dim iR As DataTable
        Dim iSql As String

        Dim snAuto As Double
        Dim delAuto As Double

        Dim iR1st As Boolean = False

        Dim qYmd As String = MySqlHelper.EscapeString(osnR.Ymd)
        Dim qChart As String = MySqlHelper.EscapeString(osnR.Chart)
        Dim qNum1 As String = MySqlHelper.EscapeString(osnR.Num1)

        iSql = ""
        iSql = iSql & " SELECT * FROM " & snTbl & " "
        iSql = iSql & " WHERE sn_ymd = '" & qYmd & "' "
        iSql = iSql & "   AND sn_chart = '" & qChart & "' "
        iSql = iSql & "   AND sn_num1 = '" & qNum1 & "' "
        ' Val turns Num2 into a number, so the comparison is numeric and not textual.
        iSql = iSql & "   AND ROUND(sn_num2) > " & Val(osnR.Num2) & " "
        iSql = iSql & " ORDER BY ROUND(sn_num2) ASC "
        iR = My_SELECT(myCon, iSql, WSREC.DBDir)

        If iR.Rows.Count = 0 Then
            iR = Nothing

            iSql = ""
            iSql = iSql & " SELECT * FROM " & snTbl & " "
            iSql = iSql & " WHERE sn_ymd = '" & qYmd & "' "
            iSql = iSql & "   AND sn_chart = '" & qChart & "' "
            iSql = iSql & "   AND sn_num1 = '" & qNum1 & "' "
            iSql = iSql & "   AND ROUND(sn_num2) < " & Val(osnR.Num2) & " "
            iSql = iSql & " ORDER BY ROUND(sn_num2) DESC "
            iR = My_SELECT(myCon, iSql, WSREC.DBDir)

            If iR.Rows.Count = 0 Then
                iR = Nothing
                Return False
            End If

            delAuto = iR.Rows(0).Item("sn_auto")
            iR1st = True
        Else
            ' iR1st is never set inside this loop, so every later row gets the UPDATE. For a
            ' record with Num2 = 2 and later rows 3 and 4, both rows are updated and delAuto ends
            ' on row 4.
            For Each iRow As DataRow In iR.Rows
                snAuto = iRow.Item("sn_auto")
                delAuto = snAuto
                If iR1st = False Then
                    iSql = ""
                    iSql = iSql & "UPDATE " & snTbl & " SET "
                    iSql = iSql & "      sn_kicash = sn_kicash - " & osnR.Cash & ", "
                    iSql = iSql & "      sn_kicashyong = sn_kicashyong - " & osnR.CashYongKumak & ", "
                    iSql = iSql & "      sn_kicard = sn_kicard - " & osnR.Card & ", "
                    iSql = iSql & "      sn_kidc = sn_kidc - " & osnR.dcKumak & ", "
                    iSql = iSql & "      sn_kimisu = sn_kimisu - " & osnR.misuKumak & ", "
                    ' `+` binds tighter than `&`, so the five amounts are summed numerically
                    ' before being appended. For example, Cash 1000, Card 500 and the others 0
                    ' give "+ 1500".
                    iSql = iSql & "      sn_notnapbu = sn_notnapbu + " & osnR.Cash + osnR.CashYongKumak + osnR.Card + osnR.dcKumak + osnR.misuKumak & " "
                    iSql = iSql & " WHERE sn_ymd = '" & qYmd & "' "
                    iSql = iSql & "   AND sn_chart = '" & qChart & "' "
                    iSql = iSql & "   AND sn_auto = " & snAuto & " "
                    My_EXECUTE(myCon, iSql, WSREC.DBDir)
                End If
            Next
        End If

        iR = Nothing

        ' Marks only the chosen row with sn_etc6 '0'. The next statement sets '1' on every other
        ' row of the same date, chart and Num1.
        iSql = ""
        iSql = iSql & " UPDATE " & snTbl & " SET "
        iSql = iSql & "       sn_etc6 = '0' "
        iSql = iSql & " WHERE sn_ymd = '" & qYmd & "' "
        iSql = iSql & "   AND sn_chart = '" & qChart & "' "
        iSql = iSql & "   AND sn_auto = " & delAuto & " "
        My_EXECUTE(myCon, iSql, WSREC.DBDir)

        iSql = ""
        iSql = iSql & " UPDATE " & snTbl & " SET "
        iSql = iSql & "        sn_etc6 = '1' "
        iSql = iSql & " WHERE sn_ymd = '" & qYmd & "' "
        iSql = iSql & "   AND sn_chart = '" & qChart & "' "
        iSql = iSql & "   AND sn_num1 = '" & qNum1 & "' "
        iSql = iSql & "   AND sn_auto <> " & delAuto & " "
        My_EXECUTE(myCon, iSql, WSREC.DBDir)

        Return True
    End Function


    ''' <summary>
    ''' Reloads the group's last row, passing rePrint = True as the seventh argument. It then folds
    ''' each carry-over ("ki") amount into the matching current amount, so the printed record shows
    ''' cumulative totals.
    ''' </summary>
    Public Function unitePrintSet(Chart As String, Num1 As String, snYmd As String) As Boolean
        Dim i As Double
        Dim nR As snRecord = Nothing
        Dim snTbl As String = "sn" & Left(snYmd, 4)

        i = lastNumberAutoSeek(Chart, Num1, snYmd, snTbl)
        If sunapTableRead(i, snYmd, nR, , , , True) = False Then Return False

        With nR
            .Cash = .Cash + .kiCash
            .Card = .Card + .kiCard
            .CashYongKumak = .CashYongKumak + .kiCashYong
            .dcKumak = .dcKumak + .kiDc
            .misuKumak = .misuKumak + .kiMisu
            .hbKumak = .hbKumak + .kiHb
            ' kiTotal is added to snKumak and then zeroed, so the carried total is not counted
            ' twice.
            .snKumak = .snKumak + .kiTotal

            .wonSunapKumak = .boninKumak
            .kiTotal = 0
            ' dcKumak already includes kiDc at this point. For example, boninKumak 10000, snKumak
            ' 7000 and dcKumak 1000 give notNapbu 2000.
            .notNapbu = .boninKumak - .snKumak - .dcKumak
        End With

        Call printSet(nR, 0, 0, 0, 0, False, "", False)

        Return True
    End Function
    ''' <summary>
    ''' Returns the sn_auto of the group row with the highest rounded Num2, or 0 when the group is
    ''' empty.
    ''' </summary>
    Private Function lastNumberAutoSeek(Chart As String, Num1 As String, snYmd As String, snTbl As String) As Double
        Dim iR As DataTable
        Dim iSql As String

        iSql = ""
        iSql = iSql & " SELECT sn_auto"
        iSql = iSql & " FROM " & snTbl & " "
        iSql = iSql & " WHERE sn_chart = '" & MySqlHelper.EscapeString(Chart) & "' "
        iSql = iSql & "   AND sn_ymd = '" & MySqlHelper.EscapeString(snYmd) & "' "
        iSql = iSql & "   AND sn_num1 = '" & MySqlHelper.EscapeString(Num1) & "' "
        iSql = iSql & " ORDER BY ROUND(sn_num2) DESC "
        iR = My_SELECT(myCon, iSql, WSREC.DBDir)

        If iR.Rows.Count = 0 Then
            lastNumberAutoSeek = 0
        Else
            lastNumberAutoSeek = iR.Rows(0).Item("sn_auto")
        End If
        iR = Nothing
    End Function


    ''' <summary>
    ''' The receipt amount comes from CashYongKumak, not from Cash. Vendor code is "5" when Setup95
    ''' is "5" and "4" for any other value.
    ''' </summary>
    Public Sub cashRecordSetting(ByRef osnR As snRecord)
        With osnR.cashR
            .Gubun = "0"
            .Ymd = osnR.Ymd
            .Cancel = "0"
            .sunapGu = osnR.sunapGu
            .Saup = osnR.Saup
            .Weibgu = osnR.Weibgu
            .Chart = osnR.Chart
            .Yuhyung = osnR.Yuhyung
            .Jinchal = osnR.Jinchal
            .Suname = osnR.Suname
            .Jumin = osnR.sinbunNum
            .Cash = osnR.CashYongKumak
            ' Splits a tax-inclusive amount. For example, Cash 11000 gives Kumak 10000 by rounding
            ' 11000/1.1 to zero places, and Vat takes the remainder, so Kumak + Vat always equals
            ' Cash.
            If Trim(osnR.Duty) = "1" Then
                .Kumak = RoundD(.Cash / 1.1, 0, False, "")
                .Vat = .Cash - .Kumak
            Else
                .Kumak = .Cash
                .Vat = 0
            End If
            .svcKumak = 0
            .Username = USERNAME
            .Fymd = osnR.Fymd
            .Lymd = osnR.Lymd
            .cashYongGubun = osnR.cashYongGubun
            .spinYn = osnR.spinYn
            .cashType = osnR.cashAuth
            If Trim(WSREC.Setup95) = "5" Then
                .vanGu = "5"
            Else
                .vanGu = "4"
            End If
        End With
    End Sub
    ''' <summary>
    ''' Card records carry Vat and svcKumak as zero and take Amount from osnR.Card. Halbu defaults
    ''' to "00" when not given.
    ''' </summary>
    Public Sub cardRecordSetting(ByRef osnR As snRecord, Optional Halbu As String = "00")
        With osnR.cardR
            .Ymd = osnR.Ymd
            .Cancel = "0"
            .sunapGu = osnR.sunapGu
            .Saup = osnR.Saup
            .Weibgu = osnR.Weibgu
            .Chart = osnR.Chart
            .Yuhyung = osnR.Yuhyung
            .Jinchal = osnR.Jinchal
            .Suname = osnR.Suname
            .Amount = osnR.Card
            .Vat = 0
            .svcKumak = 0
            .Username = USERNAME
            .Halbu = Halbu
        End With
    End Sub
    ''' <summary>
    ''' Copies the caller's approval values unchanged into MediSunapR. Only Chart is taken from
    ''' osnR.
    ''' </summary>
    Public Sub MediRecordSetting(ByRef osnR As snRecord, Halbu As String, DeptCD As String, DrCD As String, Retcd As String, AprvNo As String, AprvYmd As String, AprvTime As String, AprvAmt As String, AcquireCD As String, DcAmt As String, PayID As String)
        With osnR.MediSunapR
            .Chart = osnR.Chart
            .DeptCd = DeptCD
            .DrCd = DrCd
            .RETcd = Retcd
            .APRVno = AprvNo
            .APRVymd = AprvYmd
            .APRVtime = AprvTime
            .APRVamt = AprvAmt
            .AcquireCd = AcquireCD
            .DCamt = DcAmt
            .PayID = PayID
            .Halbu = Halbu
        End With
    End Sub

    Public Function tjRecordSetting(ByRef osnR As snRecord) As Boolean
        With osnR.tjR
            .Chart = osnR.Chart
            .Ymd = osnR.Ymd
            ' bankSeek fills Bank, Account and accName from osnR.Tongjang. On failure, Chart and
            ' Ymd are already set, but the amount fields stay unchanged.
            If bankSeek(osnR.Tongjang, .Bank, .Account, .accName) = False Then
                MsgBox("등록되지 않은 통장입니다.!!", vbInformation + vbOKOnly, "Example Co.")
                Return False
            End If
            ' The deposit amount covers both plain cash and CashYongKumak.
            .inKumak = osnR.Cash + osnR.CashYongKumak
            .inDate = osnR.bankInDate
            .inName = osnR.bankInName
            Return True
        End With
    End Function

    ''' <summary>
    ''' restKumak starts equal to misuKumak, so a new unpaid record opens with its full balance
    ''' outstanding. Etc1 stores the Duty flag.
    ''' </summary>
    Public Sub misuRecordSetting(ByRef osnR As snRecord)
        With osnR.misuR
            .Chart = osnR.Chart
            .snAuto = osnR.Auto
            .Ymd = osnR.Ymd
            .Gubun = "0"
            .misuKumak = osnR.misuKumak
            .restKumak = osnR.misuKumak
            .Jymd = osnR.Jymd
            .jAuto = osnR.jAuto
            .Saup = osnR.Saup
            .Weibgu = osnR.Weibgu
            .Yuhyung = osnR.Yuhyung
            .Jinchal = osnR.Jinchal
            .Suname = osnR.Suname
            .Fymd = osnR.Fymd
            .Lymd = osnR.Lymd
            .EndY = "0"
            .Etc1 = osnR.Duty
        End With
    End Sub
End Module

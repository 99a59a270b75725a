Imports pelnodexCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' The modules loaded by file name from beside the exe, called late-bound as the screens call them.
Public Class PluginTests

    ''' <summary>
    ''' Approves a cash receipt through Ref's NPCashAuthCancel, then approves the same amounts again
    ''' through the late-bound class in mode "1". It then tries mode "2" twice: first with empty
    ''' approval arguments, which must be refused, then with the number and date the approval gave
    ''' back.
    ''' </summary>
    <Fact>
    Public Sub ACashReceiptIsApprovedThroughEitherServiceAndCancelledWithItsApprovalNumber()
        Start()
        Dim sn As New clsCalculateStructure.snRecord
        sn.Initialize()
        ' The 909 VAT is 10000 / 11 truncated (909.09…); the same 10000 and 909 are passed again
        ' as literals in both cancel calls below.
        sn.Saup = "1" : sn.sinbunNum = "0100001234" : sn.cashR.Kumak = 10000 : sn.cashR.Vat = 909
        ' NP through Ref, code "3" (as modBill.cashAuthSend calls it): the result comes back in outData.
        Dim outStr As String = ""
        Assert.True(Ref.PelnodexCashAuth.NPCashAuthCancel(sn.Saup, "3", sn.cashR.Kumak, sn.cashR.Vat, 0, sn.sinbunNum, sn.cashR.cashYongGubun,
                                                          sn.cashR.AuthNum, sn.cashR.Okymd, sn.cashR.authErrorMsg, outStr, ""))
        ' Expected shape: result code, then whatever the call left in sn.cashR.AuthNum, then
        ' today's date as yyyyMMdd, joined by "|"; e.g. "0000|<number>|<today>".
        Assert.Equal("0000|" & sn.cashR.AuthNum & "|" & Format(Now, "yyyyMMdd"), outStr)
        ' KOCES through DllReflection: mode "1" approves; "2" cancels, refused without the approval number it cancels.
        Dim cash = DllReflection("pelnodexCashAuth.dll", "clsCashAuth")
        Dim ko As clsCalculateStructure.cashRecord = sn.cashR
        ' Cleared so that the Okymd assertion and the cancel at 31 depend on what this approval
        ' writes into ko, not on values left from the Ref call above.
        ko.AuthNum = "" : ko.Okymd = ""
        ' Mode "1" leaves out the three optional arguments that hold the approval number and date
        ' being cancelled; the assertions after it expect ko.ResCode and ko.Okymd to be filled by
        ' the call.
        Assert.True(cash.KOCESCashAuthCancel("1", sn.Saup, ko.Jumin, ko.Kumak, ko.Vat, ko.svcKumak, ko.AuthNum, ko.Okymd, ko.ResCode, ko.cashYongGubun, ko.spinYn, True,,,, ko.authErrorMsg))
        Assert.Equal("0000", ko.ResCode)
        Assert.Equal(Format(Now, "yyyyMMdd"), ko.Okymd)
        Dim auth As String = "", ymd As String = "", res As String = "", err As String = ""
        ' Arguments 13 and 14 (the approval number and date being cancelled) are "" here, so the
        ' result must be False, res "9999" and a non-empty err.
        Assert.False(cash.KOCESCashAuthCancel("2", "1", "", 10000, 909, 0, auth, ymd, res, "0", "N", True, "", "", "1", err))
        Assert.Equal("9999", res)
        Assert.NotEqual("", err)
        ' Same call with ko.AuthNum and ko.Okymd from the approval at 24; now res is "0000" and
        ' auth is filled.
        Assert.True(cash.KOCESCashAuthCancel("2", "1", "", 10000, 909, 0, auth, ymd, res, "0", "N", True, ko.AuthNum, ko.Okymd, "1", err))
        Assert.Equal("0000", res)
        Assert.NotEqual("", auth)
    End Sub

    <Fact>
    Public Sub ACardPaymentIsApprovedAndCancelledThroughEitherService()
        Start()
        Dim usr As New userRecord, r As String = ""
        ' KOCES (modBill): "|" fields 0 result, 3 date yyMMdd, 4 approval number, 5 instalments.
        Dim card = DllReflection("pelnodexCardAuth.dll", "clsCardAuth")
        ' "03" goes in as the last argument and comes back unchanged in field 5 of the
        ' "|"-separated r.
        card.KOCES_cardSet(usr, "1", 30000, r, 0, "03")
        Dim f = Split(r, "|")
        Assert.Equal({"0000", Format(Now, "yyMMdd"), "03"}, {f(0), f(3), f(5)})
        ' The cancel is given today's date as yyyyMMdd (8 digits), although the approval reported
        ' it as yyMMdd in field 3, together with approval number f(4).
        card.KOCES_CardCancelSet(usr, "1", "03", Format(Now, "yyyyMMdd"), f(4), 30000, "", r)
        Assert.Equal("0000", Split(r, "|")(0))
        ' NP through Ref: "1" approves (field 4 the number), "2" cancels, refused without the number it cancels.
        Ref.PelnodexCardAuth.NP_CardSet(usr, "1", "1", 30000, r, 0, "00", False, "0", "")
        f = Split(r, "|")
        ' The NP card call signals success with "1" and refusal with "0" in field 0, unlike the
        ' "0000" of KOCES_cardSet above.
        Assert.Equal("1", f(0))
        Assert.NotEqual("", f(4))
        ' The last argument is "" here, so this cancel has no number to cancel and must come back
        ' "0".
        Ref.PelnodexCardAuth.NP_CardSet(usr, "1", "2", 30000, r, 0, "00", False, "0", "")
        Assert.Equal("0", Split(r, "|")(0))
        ' f still holds the approval split at 49, because the result at 53 was split without being
        ' stored, so f(4) is the approval number.
        Ref.PelnodexCardAuth.NP_CardSet(usr, "1", "2", 30000, r, 0, "00", False, "0", f(4))
        Assert.Equal("1", Split(r, "|")(0))
    End Sub

    <Fact>
    Public Sub CashListShowsTheDaysCardAndCashReceiptRows()
        Start()
        Dim p = New With {.ymd = Format(Now, "yyyyMMdd"), .chart = "T12CL"}
        ' One row each in card and cash for chart T12CL on today's date; the grid must show 15000
        ' and 7000 under the labels asserted at 69.
        DpExecute(myCon, "INSERT INTO card (ca_ymd, ca_number, ca_cancel, ca_chart, ca_suname, ca_amount, ca_authnum) VALUES (@ymd, 99901, '0', @chart, '카드', 15000, 'T12A1')", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO cash (ca_gubun, ca_ymd, ca_number, ca_cancel, ca_chart, ca_suname, ca_kumak, ca_authnum) VALUES ('0', @ymd, 99901, '0', @chart, '현금', 7000, 'T12A2')", p, WSREC.DBDir)
        Dim frm As Form = Nothing
        Try
            DllReflection("pelnodexCashAuth.dll", "clsCashAuth").CashList(New userRecord)
            ' Single throws unless CashList leaves exactly one open form with this title.
            frm = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "카드 / 현금영수증 내역")
            Dim dt As DataTable = Find(Of DataGridView)(frm).Single().DataSource
            ' Rows are filtered by chart and the "구분|금액" strings sorted, so rows from other charts
            ' and the grid's own row order don't affect the comparison.
            Assert.Equal({"카드|15000", "현금영수증|7000"}, dt.Select("차트 = 'T12CL'").Select(Function(r) r("구분") & "|" & r("금액")).OrderBy(Function(x) x))
        Finally
            ' frm stays Nothing if the form never appeared, hence ?.; the deletes run even when an
            ' assertion above fails.
            frm?.Close()
            DpExecute(myCon, "DELETE FROM card WHERE ca_chart = @chart", p, WSREC.DBDir)
            DpExecute(myCon, "DELETE FROM cash WHERE ca_chart = @chart", p, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub KichoSavesTheDiscountReasonsAddedAndDeletesTheOnesTakenOut()
        Start()
        Dim p = New With {.code = "23T9"}
        ' Removes a row left by an earlier failed run, so the add below starts from no 23T9 row.
        DpExecute(myCon, "DELETE FROM kt WHERE kt_code = @code", p, WSREC.DBDir)
        Dim kicho = DllReflection("pelnodexKicho.dll", "clsKicho")
        Dim save = Sub(f As Form)
                       Find(Of Button)(f).Single(Function(b) b.Text.StartsWith("저장")).PerformClick()
                       f.Close()
                   End Sub
        ' Opened as frmYongsu opens it (group 23): a row added and saved.
        Answering(Sub(f)
                      ' The new row's code "T9" is saved under group "23", giving kt_code "23T9";
                      ' the third cell "10" lands in kt_kita (checked at 93).
                      Find(Of DataGridView)(f).Single().Rows.Add("T9", "테스트할인", "10")
                      save(f)
                  End Sub, Sub() kicho.Kt(WSREC, myCon, "23", "Y", New userRecord))
        Assert.Equal("테스트할인", ktMyungSeek("23T9"))
        Assert.Equal("10", Scalar("SELECT kt_kita FROM kt WHERE kt_code = @code", p))
        ' Opened again: the row is listed; taken out and saved, it is deleted.
        Dim listed As String = ""
        Answering(Sub(f)
                      Dim grd = Find(Of DataGridView)(f).Single()
                      ' & "" turns an empty cell's Nothing into "", so the comparison never fails
                      ' on the grid's blank new row.
                      Dim row = grd.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value & "" = "T9")
                      listed = row.Cells(1).Value & ""
                      grd.Rows.Remove(row)
                      save(f)
                  End Sub, Sub() kicho.Kt(WSREC, myCon, "23", "Y", New userRecord))
        Assert.Equal("테스트할인", listed)
        ' After the row is removed and saved, ktMyungSeek finds no name for "23T9" and returns "".
        Assert.Equal("", ktMyungSeek("23T9"))
    End Sub

    <Fact>
    Public Sub DpSearchFindsTheInstitutionTypedAndGivesBackItsCode()
        Start()
        Dim p = New With {.a = "T91", .b = "T92"}
        ' Clears leftovers from an earlier run so the two-row INSERT below starts from no rows
        ' with these codes.
        DpExecute(myCon, "DELETE FROM dp WHERE dp_gubun = '04' AND dp_code IN (@a, @b)", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO dp (dp_gubun, dp_code, dp_myung, dp_yoyangkiho) VALUES ('04', @a, '테스트요양원가', '99990001'), ('04', @b, '테스트요양원나', '99990002')", p, WSREC.DBDir)
        Try
            ' listed starts at -1, so a handler that never ran fails at 122 with -1 rather than
            ' with a stale count.
            Dim seek = DllReflection("pelnodexSeek.dll", "clsSeek"), dpCode As String = "", listed As Integer = -1
            Answering(Sub(f)
                          ' The full second name is typed, so only T92's row may stay listed; the
                          ' count taken at 118 must be 1.
                          Find(Of TextBox)(f).Single().Text = "테스트요양원나"
                          Dim grd = Find(Of DataGridView)(f).Single()
                          listed = grd.Rows.Count
                          grd.CurrentCell = grd.Rows(0).Cells(0)
                          Find(Of Button)(f).Single().PerformClick()
                      End Sub, Sub() seek.dpSearch(WSREC, myCon, "", "04", dpCode))
            Assert.Equal(1, listed)
            Assert.Equal("T92", dpCode)
        Finally
            DpExecute(myCon, "DELETE FROM dp WHERE dp_gubun = '04' AND dp_code IN (@a, @b)", p, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub MediHomeMessagesAreRecordedWithTheirKindNumberAndText()
        Start()
        Dim p = New With {.chart = "T12MH"}
        DpExecute(myCon, "DELETE FROM mhmessage WHERE mm_chart = @chart", p, WSREC.DBDir)
        Try
            ' The first send returns a task and is waited on so its row exists before the table is
            ' read; the second is called without waiting.
            Ref.PelnodexEMRJupsu.MHClientSendSMS("SendSMSData", "12345678", "T12MH", "01", "실손").Wait()
            Ref.PelnodexEMRJupsu.MHMiddleSunapSMS("MHMidSunapSMSsend", "T12MH", "환자", "12345678", "{}", "1", "IM", "의사", "20261201~20261215", 50000, "http://127.0.0.1/qr", "01012345678", 7)
            Dim dt = DpTable(myCon, "SELECT mm_kind, mm_yoyangno, mm_hp, mm_text FROM mhmessage WHERE mm_chart = @chart ORDER BY mm_auto", p, WSREC.DBDir)
            ' Columns are kind, yoyangno, hp and text in mm_auto order. The first send has no
            ' phone, hence "||". In the second, the phone goes to mm_hp and the remaining
            ' arguments are joined by "|" in the text, with "{}" moved to the end.
            Assert.Equal({"SendSMSData|12345678||01|실손", "MHMidSunapSMSsend|12345678|01012345678|환자|1|IM|의사|20261201~20261215|50000|http://127.0.0.1/qr|7|{}"},
                         dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        Finally
            DpExecute(myCon, "DELETE FROM mhmessage WHERE mm_chart = @chart", p, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub TheStatementOfChargesListsThePatientsItemsOfThePeriodWithTheirTotals()
        Start()
        Dim db As String = WSREC.DBDir, p = New With {.chart = "T12AD", .name = "내역환자"}
        ' Year-2098 tables are used and are dropped together at 169 rather than emptied row by
        ' row.
        TableExist(myCon, "", db, "sn2098", True) : TableExist(myCon, "", db, "sl2098", True)
        Dim frm As Form = Nothing
        Try
            DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_suname) VALUES (@chart, @name)", p, db)
            ' A payment with two items, and a cancelled one (sn_etc6 '1') that is left out.
            For Each etc6 In {"", "1"}
                DpExecute(myCon, "INSERT INTO sn2098 (sn_saup, sn_weibgu, sn_chart, sn_yuhyung, sn_ymd, sn_etc6) VALUES ('1', '0', @chart, '04', '20980105', @etc6)", New With {p.chart, etc6}, db)
                ' LAST_INSERT_ID() is MySQL's id of the sn2098 row inserted just before, so both
                ' lines, AA157 and AA254, attach to that payment.
                DpExecute(myCon, "INSERT INTO sl2098 (sl_snauto, sl_seq, sl_yscode, sl_kumak, sl_bonkumak) VALUES (LAST_INSERT_ID(), 1, 'AA157', 10000, 3000), (LAST_INSERT_ID(), 2, 'AA254', 5000, 1500)", Nothing, db)
            Next
            DllReflection("cspAccountDetail.dll", "clsAccountDetail").accountDetailLoad(myCon, WSREC, WKSREC, New userRecord,
                "1", "0", "T12AD", "04", "20980105", BasePath, False, "0", "", "", "")
            frm = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "진료비내역서")
            ' Two grid rows, not four: only the payment with sn_etc6 "" is listed.
            Assert.Equal(2, Find(Of DataGridView)(frm).Single().Rows.Count)
            Dim head As String = Find(Of Label)(frm).Single().Text
            Assert.Contains("프리베요양병원", head)
            Assert.Contains("T12AD 내역환자", head)
            ' 10,000 + 5,000 = 15,000 charged, and 3,000 + 1,500 = 4,500 own share.
            Assert.Contains("합계 15,000 (본인부담 4,500", head)
        Finally
            frm?.Close()
            DpExecute(myCon, "DELETE FROM wj WHERE wj_chart = @chart", p, db)
            DpExecute(myCon, "DROP TABLE IF EXISTS sn2098, sl2098", Nothing, db)
        End Try
    End Sub

End Class

Imports pelnodexModCommon.modCommon

' The receipt screen (frmYongsu) from the start's `receipt CHART YMD`, its dialogs and modBill, on a visit of
' 17,000 covered at 30% (5,100 patient, 11,900 insurer) and 20,000 non-covered: the patient owes 25,100.
Public Class ReceiptTests
    Implements IDisposable

    ''' <summary>
    ''' Drives the receipt screen against the database, one fresh class instance per test under
    ''' xUnit. The constructor seeds one visit for CHART and opens the screen on it. Each test
    ''' calculates, types amounts, saves or answers dialogs, then reads back the sn, st, sl, cash,
    ''' tongjang and misu rows. Dispose closes the form and removes the chart's rows. An action that
    ''' opens dialogs is paired with a handler that answers them; message texts collected in said
    ''' let a test check what was shown. WSREC is shared by every test, so a test that changes it
    ''' restores it in Finally.
    ''' </summary>
    Const CHART As String = "98100091"
    ''' <summary>
    ''' Message texts gathered during one test; a clean calculation must leave it empty, and
    ''' refusals are checked by their index or as the last entry.
    ''' </summary>
    Private ReadOnly said As New List(Of String)
    Private ReadOnly p As Object = New With {.Chart = CHART}
    ''' <summary>
    ''' Tests that need a different seeding reassign this, so Dispose closes whichever screen was
    ''' opened last.
    ''' </summary>
    Private f As frmYongsu

    ''' <summary>
    ''' Because xUnit builds a new instance per test, every test here starts with the visit seeded
    ''' and the screen open on it.
    ''' </summary>
    Public Sub New()
        SeedVisit(CHART)
        f = OpenReceipt(CHART)
    End Sub

    ''' <summary>
    ''' Closes the form before deleting CHART's rows; tests that used other charts clean those
    ''' charts themselves.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Dispose()
        Clean(CHART)
    End Sub

    ''' <summary>
    ''' Reads one column of the chart's lowest sn_auto receipt from the year table named by YMD's
    ''' first four characters, returned as a Double so it can be compared with numeric arrays.
    ''' </summary>
    Private Function Sn(col As String) As Double
        Return myVal(Scalar("SELECT " & col & " FROM sn" & Left(YMD, 4) & " WHERE sn_chart = @Chart ORDER BY sn_auto LIMIT 1", p))
    End Function

    <Fact>
    Public Sub StartPicksTheVisitAndCalculatesTheBill()
        Assert.Equal(CHART, f.billR.Chart)
        ' Weibgu is "2" for this outpatient visit, against "1" for the admission in the next test.
        Assert.Equal("2", f.billR.Weibgu)
        Calculate(f, said)
        Assert.Empty(said)
        ' 37,000 is 17,000 covered plus 20,000 non-covered. The patient's 25,100 is 5,100 (30% of
        ' 17,000) plus the 20,000, and with nothing typed it all sits in cash.
        Assert.Equal(37000, KumakCell(f, "진료총액"))
        Assert.Equal(25100, KumakCell(f, "환자부담"))
        Assert.Equal(25100, KumakCell(f, "현금"))
    End Sub

    ' An admitted patient: the start lists the admission, the bill runs from the admission to YMD (20% of 50,000);
    ' calculated again after the save, the code asks before recalculating a paid period and counts what was paid.
    <Fact>
    Public Sub AdmissionIsBilledFromItsStartAndAPaidPeriodIsAskedAbout()
        ' The constructor's outpatient screen is closed so the admission can be seeded and the
        ' screen reopened; f is reassigned so Dispose closes the new one.
        f.Dispose()
        SeedAdmission(CHART)
        f = OpenReceipt(CHART, "sprIbwonList")
        Assert.Equal("1", f.billR.Weibgu)
        Calculate(f, said)
        ' 20% of the 50,000 total is the 10,000 patient share, all of it in cash.
        Assert.Equal({50000.0, 10000}, {KumakCell(f, "진료총액"), KumakCell(f, "현금")})
        Answering(Sub(d) Reply(d, said), Sub() f.cmdSave.PerformClick())
        ' The saved receipt's sn_fymd is the admission's start, not YMD.
        Assert.Equal({10000.0, 20261210}, {Sn("sn_cash"), Sn("sn_fymd")})
        Calculate(f, said)
        Assert.Contains("수납된 내역이 존재", said.Last())
        ' The 10,000 now counts as already paid (기납금액), so nothing is left for cash.
        Assert.Equal({10000.0, 0}, {KumakCell(f, "기납금액"), KumakCell(f, "현금")})
    End Sub

    ' Card or cash receipt leaves the rest in cash, cash leaves it in discount, discount leaves it unpaid.
    <Fact>
    Public Sub AmountsTypedLeaveTheRestInTheNextKind()
        Calculate(f, said)
        ' Card 10,000 and cash receipt 5,000 leave 25,100 − 15,000 = 10,100 in cash.
        Enter(f, "카드", 10000) : Enter(f, "현금영수증", 5000)
        Assert.Equal(10100, KumakCell(f, "현금"))
        Enter(f, "현금", 8000)
        ' 8,000 in cash moves the remaining 2,100 into discount.
        Assert.Equal(2100, KumakCell(f, "할인금액"))
        Enter(f, "할인금액", 1000)
        ' A 1,000 discount leaves 1,100 unpaid; 수납금액 counts card, cash receipt and cash: 10,000 +
        ' 5,000 + 8,000 = 23,000.
        Assert.Equal(1100, KumakCell(f, "미수금액"))
        Assert.Equal(23000, KumakCell(f, "수납금액"))
    End Sub

    <Fact>
    Public Sub SaveWritesTheReceiptItsLinesPaymentsAndUnpaidAndListsIt()
        ' The next receipt number is read before saving, so the receipt can be checked to carry it
        ' and the counter seen to move on by one.
        Dim number As String = modBill.maxYongsuNumberSeek(YMD)
        Dim snAuto = SavedReceipt(f, said)
        Dim q = New With {.Chart = CHART, .snAuto = snAuto}, yy = Left(YMD, 4)
        Assert.Equal(number, Scalar("SELECT sn_number FROM sn" & yy & " WHERE sn_auto = @snAuto", q))
        ' The saved split is the same as in the previous test: card 10,000, cash receipt 5,000,
        ' cash 8,000, discount 1,000, unpaid 1,100, out of 25,100.
        Assert.Equal({10000.0, 5000, 8000, 1000, 1100, 25100}, {Sn("sn_card"), Sn("sn_cashyongkumak"), Sn("sn_cash"), Sn("sn_dckumak"), Sn("sn_misukumak"), Sn("sn_wonsunapkumak")})
        Assert.Equal("04", Scalar("SELECT sn_dcsayu FROM sn" & yy & " WHERE sn_auto = @snAuto", q))
        ' st keeps the covered patient share, 5,100, rather than the 25,100 total.
        Assert.Equal("5100", Scalar("SELECT st_boninkumak FROM st" & yy & " WHERE st_snauto = @snAuto", q))
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM sl" & yy & " WHERE sl_snauto = @snAuto", q))
        ' The cash table holds the 5,000 cash receipt; tongjang takes cash receipt plus cash,
        ' 5,000 + 8,000 = 13,000.
        Assert.Equal("5000", Scalar("SELECT ca_kumak FROM cash WHERE ca_chart = @Chart AND ca_cancel = '0'", q))
        Assert.Equal("13000", Scalar("SELECT tj_inkumak FROM tongjang WHERE tj_snauto = @snAuto", q))
        Assert.Equal("1100", Scalar("SELECT ms_restkumak FROM misu WHERE ms_snauto = @snAuto", q))
        ' The saved receipt shows up as the only row of the screen's list.
        Assert.Equal(1, f.sprList.ActiveSheet.RowCount)
        Assert.Equal(modBill.maxYongsuNumberSeek(YMD), CStr(myVal(number) + 1))
    End Sub

    ' With card slips kept (Setup99's third character Y), a manual slip is saved as a card row with its approval number.
    <Fact>
    Public Sub ManualCardSlipIsSavedAsACardRow()
        ' Setup99 lives on the shared WSREC, so it is kept here and restored in Finally even when
        ' an assertion fails.
        Dim keep As String = WSREC.Setup99
        WSREC.Setup99 = "NNY"
        Try
            Calculate(f, said)
            Enter(f, "카드", 25100)
            f.chkCardManual.Checked = True
            Answering(Sub(d)
                          If Reply(d, said) Then Exit Sub
                          ' The approval number goes into the text box at index 4 of those Find
                          ' returns for the dialog, then its 확인 button is pressed.
                          Find(Of TextBox)(d)(4).Text = "12345678"
                          Find(Of Button)(d).First(Function(b) b.Text = "확인").PerformClick()
                      End Sub, Sub() f.cmdSave.PerformClick())
        Finally
            WSREC.Setup99 = keep
        End Try
        ' The whole 25,100 is on the card and none in cash.
        Assert.Equal({25100.0, 0}, {Sn("sn_card"), Sn("sn_cash")})
        Assert.Equal("25100 12345678", Scalar("SELECT CONCAT(ca_amount, ' ', ca_authnum) FROM card WHERE ca_chart = @Chart AND ca_cancel = '0'", p))
    End Sub

    ' A manual slip cancelled from two screens that both show it: the card moves into cash once.
    <Fact>
    Public Sub AManualSlipCancelledTwiceMovesTheCardToCashOnce()
        ' A chart of its own keeps this test's card and log rows apart from CHART's; g is a second
        ' receipt screen besides f.
        Dim q = New With {.Chart = "98400001"}, keep As String = WSREC.Setup99, sn As String = "sn" & Left(YMD, 4)
        SeedVisit(q.Chart)
        Dim g = OpenReceipt(q.Chart)
        WSREC.Setup99 = "NNY"
        Try
            Calculate(g, said)
            Enter(g, "카드", 25100)
            g.chkCardManual.Checked = True
            Answering(Sub(d)
                          If Reply(d, said) Then Exit Sub
                          Find(Of TextBox)(d)(4).Text = "12345678"
                          Find(Of Button)(d).First(Function(b) b.Text = "확인").PerformClick()
                      End Sub, Sub() g.cmdSave.PerformClick())
            Dim snAuto As Double = myVal(Scalar("SELECT sn_auto FROM " & sn & " WHERE sn_chart = @Chart", q))
            Dim one, two As New pelnodexCalculateStructure.clsCalculateStructure.snRecord
            ' Using `And` rather than AndAlso evaluates both reads, so one and two are filled from
            ' the same receipt, as two screens showing it would be.
            Assert.True(modBill.sunapTableRead(snAuto, YMD, one) And modBill.sunapTableRead(snAuto, YMD, two))
            ' Each copy is cancelled in turn. Had both moved the card into cash, cash would be
            ' 50,200; the expected result is card 0 and cash 25,100.
            modBill.cardManualCancel(one, sn) : modBill.cardManualCancel(two, sn)
            Assert.Equal("0 25100", Scalar("SELECT CONCAT(sn_card, ' ', sn_cash) FROM " & sn & " WHERE sn_chart = @Chart", q))
        Finally
            WSREC.Setup99 = keep
            g.Dispose()
            Clean(q.Chart)
            ' The chart's cardlog and snlog rows are deleted as well, so a rerun starts without
            ' them.
            DpExecute(myCon, "DELETE FROM cardlog WHERE ca_chart = @Chart; DELETE FROM snlog" & Left(YMD, 4) & " WHERE sn_chart = @Chart", q, WSREC.DBDir)
        End Try
    End Sub

    ' A cash-receipt ID number kept for the patient: the log row keeps the patient's mobile number and etc5 apart.
    <Fact>
    Public Sub TheKeptIdNumberIsLoggedWithThePatientsMobileNumber()
        Dim q = New With {.Chart = "98400002"}
        ' The patient row gets a mobile number and a wj_etc5 value so the log can be checked to
        ' carry both.
        DpExecute(myCon, "DELETE FROM wj WHERE wj_chart = @Chart; DELETE FROM wjlog WHERE wj_chart = @Chart;" &
                  " INSERT INTO wj (wj_chart, wj_suname, wj_hptel, wj_etc5) VALUES (@Chart, '수납시험', '010-1234-5678', 'E5')", q, WSREC.DBDir)
        Try
            modBill.checkNOUpdate(q.Chart, "01012345678", "0", "1")
            ' The log row flagged wj_chk = 1 keeps wj_hptel and wj_etc5 as inserted, while
            ' wj_etc10 holds the call's three arguments after the chart, joined by '|'.
            Assert.Equal("010-1234-5678 E5 01012345678|0|1", Scalar("SELECT CONCAT(wj_hptel, ' ', wj_etc5, ' ', wj_etc10) FROM wjlog WHERE wj_chart = @Chart AND wj_chk = 1", q))
        Finally
            DpExecute(myCon, "DELETE FROM wj WHERE wj_chart = @Chart; DELETE FROM wjlog WHERE wj_chart = @Chart", q, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub UnpaidDoubleClickListsTheReceiptsCarryingIt()
        SavedReceipt(f, said)
        ' A date range far from the visit empties the list. The row that comes back after the
        ' double-click is then due to the unpaid amount, not the dates.
        f.dtpFymd.Value = "2026-01-01" : f.dtpLymd.Value = "2026-01-01" : f.listLoad()
        Assert.Equal(0, f.sprList.ActiveSheet.RowCount)
        Run(f, "txtMisuKumak_DoubleClick", f.txtMisuKumak, EventArgs.Empty)
        Assert.Equal(1, f.sprList.ActiveSheet.RowCount)
        ' The unpaid box still shows the 1,100 left by the saved receipt.
        Assert.Equal(1100, myVal(f.txtMisuKumak.Text))
    End Sub

    ' 수납 변경: cash raised to 9,100 in frmSunapChange; the discount goes, the unpaid and the deposit follow.
    <Fact>
    Public Sub ChangeRewritesAmountsUnpaidAndDeposit()
        SavedReceipt(f, said)
        ' Row 0 is the one saved receipt; the menu actions below act on the active row.
        f.sprList.ActiveSheet.SetActiveCell(0, 1)
        Answering(Sub(d)
                      If Reply(d, said) Then Exit Sub
                      Dim c As frmSunapChange = d
                      Assert.True(c.sprAfter.Visible)
                      Dim s = c.sprAfter.ActiveSheet
                      ' The row and column are found by their tags, so this is the 현금 amount cell
                      ' wherever it sits.
                      s.SetActiveCell(s.Rows("현금").Index, s.Columns("금액").Index)
                      s.Cells(s.ActiveRowIndex, s.ActiveColumnIndex).Value = 9100
                      ' spreadEnterKeyEvent is run so the typed amount is taken up as the Enter
                      ' key would before the save.
                      Run(c, "spreadEnterKeyEvent")
                      c.cmdSave.PerformClick()
                  End Sub, Sub() Run(f, "mnuAccountingExchange_Click", Nothing, EventArgs.Empty))
        ' Cash 9,100 with card 10,000 and cash receipt 5,000 leaves 25,100 − 24,100 = 1,000, so
        ' the discount drops to 0 and 1,000 stays unpaid.
        Assert.Equal({9100.0, 0, 1000}, {Sn("sn_cash"), Sn("sn_dckumak"), Sn("sn_misukumak")})
        Assert.Equal("1000", Scalar("SELECT ms_restkumak FROM misu WHERE ms_chart = @Chart", p))
        ' The deposit becomes cash receipt plus the new cash: 5,000 + 9,100 = 14,100.
        Assert.Equal("14100", Scalar("SELECT tj_inkumak FROM tongjang WHERE tj_chart = @Chart", p))
    End Sub

    ' 카드 환불 after the non-covered line is taken off: the card (10,000) is refunded as a receipt of kind 5.
    <Fact>
    Public Sub RefundSavesTheCardRefund()
        SavedReceipt(f, said)
        ' Marking the R81X1 line with tt_dc '1' gives the refund an amount to pay back.
        DpExecute(myCon, "UPDATE trusttreatment SET tt_dc = '1' WHERE tt_chart = @Chart AND tt_yscode = 'R81X1'", p, WSREC.DBDir)
        f.sprList.ActiveSheet.SetActiveCell(0, 1)
        Answering(Sub(d)
                      If Reply(d, said) Then Exit Sub
                      CType(d, frmAccRefund).cmdRefund.PerformClick()
                  End Sub, Sub() Run(f, "mnuRefund_Click", Nothing, EventArgs.Empty))
        ' The refund is a receipt row of its own, kind '5', carrying the 10,000 card amount.
        Assert.Equal("10000", Scalar("SELECT sn_card FROM sn" & Left(YMD, 4) & " WHERE sn_chart = @Chart AND sn_sunapgu = '5'", p))
    End Sub

    ' 수납 변경 of that outpatient refund, saved as it is: it stays a refund (kind 5), not an outpatient payment.
    <Fact>
    Public Sub ChangingAnOutpatientRefundKeepsItsKind()
        ' This test works on chart 98300001, so the constructor's screen is closed and f reopened
        ' on that chart.
        f.Dispose()
        Dim q = New With {.Chart = "98300001"}
        Try
            SeedVisit(q.Chart)
            f = OpenReceipt(q.Chart)
            SavedReceipt(f, said)
            DpExecute(myCon, "UPDATE trusttreatment SET tt_dc = '1' WHERE tt_chart = @Chart AND tt_yscode = 'R81X1'", q, WSREC.DBDir)
            f.sprList.ActiveSheet.SetActiveCell(0, 1)
            Answering(Sub(d)
                          If Reply(d, said) Then Exit Sub
                          ' The 0000-00-00 number format turns YMD into the dashed form the date
                          ' picker takes.
                          CType(d, frmAccRefund).PaymentDatePicker.Value = Format(myVal(YMD), "0000-00-00")
                          CType(d, frmAccRefund).cmdRefund.PerformClick()
                      End Sub, Sub() Run(f, "mnuRefund_Click", Nothing, EventArgs.Empty))
            Dim refund As Double = myVal(Scalar("SELECT sn_auto FROM sn" & Left(YMD, 4) & " WHERE sn_chart = @Chart AND sn_sunapgu = '5'", q))
            ' The refund's list row is found by matching each row's record Auto to the refund's
            ' sn_auto, not by position.
            f.sprList.ActiveSheet.SetActiveCell(Enumerable.Range(0, f.sprList.ActiveSheet.RowCount).First(Function(r) Run(f, "GetSnR_ByRow", r).Auto = refund), 1)
            Answering(Sub(d)
                          ' The change dialog is saved without any edit.
                          If Not Reply(d, said) Then CType(d, frmSunapChange).cmdSave.PerformClick()
                      End Sub, Sub() Run(f, "mnuAccountingExchange_Click", Nothing, EventArgs.Empty))
            Assert.Equal("5", Scalar("SELECT sn_sunapgu FROM sn" & Left(YMD, 4) & " WHERE sn_auto = @Auto", New With {.Auto = refund}))
        Finally
            Clean(q.Chart)
        End Try
    End Sub

    ' 수납 삭제 from the list, and the host's clsMediCancel.snDeleteRequest: the receipt and its rows go.
    <Fact>
    Public Sub DeleteFromTheListAndFromTheHostRemovesTheReceipt()
        SavedReceipt(f, said)
        f.sprList.ActiveSheet.SetActiveCell(0, 1)
        ' The cash receipt's cancel reason (an input box) is left at its 1 (거래취소).
        Answering(Sub(d)
                      ' Any dialog Reply does not take is the cancel-reason input box, confirmed
                      ' with OK at its default.
                      If Not Reply(d, said) Then Find(Of Button)(d).First(Function(b) b.Text = "OK").PerformClick()
                  End Sub, Sub() Run(f, "mnuAccountingDelete_Click", Nothing, EventArgs.Empty))
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM sn" & Left(YMD, 4) & " WHERE sn_chart = @Chart", p))
        Assert.Equal(0, f.sprList.ActiveSheet.RowCount)

        ' A second receipt is saved and deleted through clsMediCancel, outside the screen; deleted
        ' keeps its Boolean result.
        Dim snAuto = SavedReceipt(f, said)
        Dim deleted As Boolean
        Answering(Sub(d)
                      If Not Reply(d, said) Then Find(Of Button)(d).First(Function(b) b.Text = "OK").PerformClick()
                  End Sub, Sub() deleted = New clsMediCancel().snDeleteRequest(snAuto, YMD))
        Assert.True(deleted)
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM sn" & Left(YMD, 4) & " WHERE sn_chart = @Chart", p))
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM st" & Left(YMD, 4) & " WHERE st_snauto = " & snAuto, p))
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM misu WHERE ms_chart = @Chart", p))
    End Sub

    ' 수납자료 보정 (소득공제 제외): a receipt line whose item is marked ys_etc16 '1' is written into sn_kumak1.
    <Fact>
    Public Sub ConversionMarksTheExcludedAmount()
        ' R81X1 is given a ys row with ys_etc16 '1' before the receipt is saved, and that row is
        ' removed in Finally.
        DpExecute(myCon, "DELETE FROM ys WHERE ys_code = 'R81X1'; INSERT INTO ys (ys_code, ys_etc16) VALUES ('R81X1', '1')", p, WSREC.DBDir)
        Try
            SavedReceipt(f, said)
            Dim c As New frmSunapConversion
            c.firstSetting() : c.Show()
            c.dtpSymd.Value = "2026-12-15" : c.dtpEymd.Value = "2026-12-15" : c.optPay.Checked = True
            c.btnStart.PerformClick()
            ' 20,000 is the R81X1 line's amount, the non-covered part of the visit.
            Assert.Equal(20000, Sn("sn_kumak1"))
            c.Dispose()
        Finally
            DpExecute(myCon, "DELETE FROM ys WHERE ys_code = 'R81X1'", p, WSREC.DBDir)
        End Try
    End Sub

    ' 계산 refused with the code's own message: no business unit, neither 입원 nor 외래, start after end.
    <Fact>
    Public Sub CalculateRefusesWrongInput()
        ' Each refusal is answered with DialogResult.OK through Reply, which adds its text to
        ' said; the three calls below must leave exactly three messages, in order.
        Dim calc = Sub() Answering(Sub(d) Reply(d, said, DialogResult.OK), Sub() f.cmdCalculation.PerformClick())
        Dim saup As String = f.cmbSaup.Text
        f.cmbSaup.Text = "" : calc()
        ' With the business unit restored, both 외래 and 입원 are unchecked for the second refusal.
        f.cmbSaup.Text = saup : f.optWe.Checked = False : f.optIb.Checked = False : calc()
        ' With 외래 checked again, a start moved past the end gives the third refusal.
        f.optWe.Checked = True : f.dtpSymd.Value = "2026-12-16" : calc()
        Assert.Equal(3, said.Count)
        Assert.Contains("사업자", said(0))
        Assert.Contains("입원이나 외래", said(1))
        Assert.Contains("시작", said(2))
        ' No refused calculation filled in the total.
        Assert.Equal(0, KumakCell(f, "진료총액"))
    End Sub

End Class

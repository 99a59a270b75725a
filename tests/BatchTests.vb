Imports pelnodexModCommon.modCommon

' 입원환자수납 (frmPaymentBatchWork) and its child screens, run from the start on patients of their own.
Public Class BatchTests

    ''' <summary>
    ''' A day inside the month every patient here is admitted in, so WorkOn opens each screen on
    ''' that month's bill.
    ''' </summary>
    Private Shared ReadOnly Nov As New Date(2026, 11, 15)

    <Fact>
    Public Sub TheWorkScreenListsTheInpatientAndCalculatesItsMonth()
        Dim itAuto = Admit("T87T01")
        Dim frm = WorkOn("T87T01", Nov)
        Try
            Assert.Equal("T87T01", frm.txtChart.Text)
            ' With the default terms, 1,500,000 a month and no care amount, the month is billed
            ' once.
            Dim texts = Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            Assert.Equal({"계산이 완료되었습니다."}, texts)
            Dim p = New With {itAuto}
            ' Nothing is paid yet, so what is owed equals the whole 1,500,000 of the terms.
            Assert.Equal("1500000", Scalar("SELECT snb_restkumak FROM snbatch WHERE snb_itauto = @itAuto AND snb_ym = '202611'", p))
            ' One bill row for the one month billed.
            Assert.Equal(1, frm.sprBatch0.Sheets(0).RowCount)
            ' 수납내역 (btnBatchList) lists the patient with the month's bill.
            Dim list = Opened(Of frmPaymentBatchList)(frm, "btnBatchList_Click")
            ' The list searches by its own date, so it is set to the same month before the search.
            list.dtpYmd.Value = Nov
            Fire(list, "btnSearch_Click")
            With list.sprList.Sheets(0)
                Dim r = RowOf(list.sprList, "T87T01")
                ' Amounts are shown with thousands separators, so the cell reads 1,500,000.
                Assert.Contains("1,500,000", Enumerable.Range(0, .ColumnCount).Select(Function(c) .Cells(r, c).Text))
            End With
            list.Close()
            ' The same month again is refused with the code's own message.
            Assert.Equal({"해당월에 계산된 내역이 이미 존재합니다."}, Said(Sub() Fire(frm, "btnOneGaesan_Click")))
        Finally
            ' Closed and forgotten in Finally so a failed assert doesn't leave the screen or the
            ' rows to the next test.
            frm.Close() : Forget("T87T01")
        End Try
    End Sub

    <Fact>
    Public Sub ALumpPaymentIsSpreadOverTheBillsAndSavedAsAReceipt()
        Dim itAuto = Admit("T87T02")
        Dim frm = WorkOn("T87T02", Nov)
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            ' 1,000,000 against 1,500,000 owed; Leave spreads it over the bill rows and ticks the
            ' row it lands on in column 0.
            frm.txtCashKumak.Text = "1000000"
            Fire(frm, "txtCashKumak_Leave", sender:=frm.txtCashKumak)
            Assert.True(CBool(frm.sprBatch0.Sheets(0).Cells(0, 0).Value))
            ' Saving the payment shows no box at all.
            Assert.Empty(Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap)))
            Dim p = New With {itAuto}
            ' 1,500,000 − 1,000,000 leaves 500,000, and snb_check 1 marks a bill paid only in
            ' part.
            Assert.Equal("500000|1", Scalar("SELECT CONCAT(snb_restkumak, '|', snb_check) FROM snbatch WHERE snb_itauto = @itAuto", p))
            ' The receipt's cash is summed with sn_cashyongkumak so the split between them is left
            ' to the code; sn_notnapbu keeps the 500,000 still owed.
            Assert.Equal("1000000|500000", Scalar("SELECT CONCAT(sn_cash + sn_cashyongkumak, '|', sn_notnapbu) FROM sn2026 WHERE sn_jauto = @itAuto", p))
            ' One payment row for the bill, holding the same 1,000,000.
            Assert.Equal("1000000", Scalar("SELECT snbl_cashkumak + snbl_cashyongkumak FROM snbatchlist JOIN snbatch ON snbl_snbauto = snb_auto WHERE snb_itauto = @itAuto", p))
            ' 환자내역 (the row's context menu) shows the patient's month with what is still owed on it.
            frm.sprList.Sheets(0).SetActiveCell(RowOf(frm.sprList, "T87T02"), 1)
            ' The context menu's handler works on the active row, which is the patient's row set
            ' just above.
            Fire(frm, "환자내역_Click")
            Dim hist = Application.OpenForms.OfType(Of frmPaymentBatchChart).Single()
            With hist.sprList.Sheets(0)
                Assert.True(Enumerable.Range(0, .RowCount).Any(Function(r) Enumerable.Range(0, .ColumnCount).Any(Function(c) .Cells(r, c).Text = "500,000")))
            End With
            hist.Close()
        Finally
            frm.Close() : Forget("T87T02")
        End Try
    End Sub

    <Fact>
    Public Sub CashForBillsUnderOneHundredThousandStaysCash()
        Dim itAuto = Admit("T87A04", engage:=50000)
        Dim frm = WorkOn("T87A04", Nov)
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            ' The month's treatment came to 50,000; the row is clicked again to list the bill with it.
            DpExecute(myCon, "UPDATE snbatch SET snb_chongkumak = 50000 WHERE snb_itauto = @itAuto", New With {itAuto}, WSREC.DBDir)
            ' The click reloads the bill with the 50,000 total written above, which is under
            ' 100,000.
            Fire(frm, "sprList_CellClick", Click(RowOf(frm.sprList, "T87A04")))
            frm.txtCashKumak.Text = "50000"
            Fire(frm, "txtCashKumak_Leave", sender:=frm.txtCashKumak)
            Assert.Empty(Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap)))
            ' All 50,000 is kept in sn_cash with nothing in sn_cashyongkumak; unlike the lump
            ' test, the split itself is checked here.
            Assert.Equal("50000|0", Scalar("SELECT CONCAT(sn_cash, '|', sn_cashyongkumak) FROM sn2026 WHERE sn_jauto = @itAuto", New With {itAuto}))
        Finally
            frm.Close() : Forget("T87A04")
        End Try
    End Sub

    <Fact>
    Public Sub MoreThanIsOwedIsRefusedAndTheBoxCleared()
        Admit("T87T03")
        Dim frm = WorkOn("T87T03", Nov)
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            ' One won more than the 1,500,000 owed.
            frm.txtCashKumak.Text = "1500001"
            ' The trailing '.' and '!' are trimmed so only the wording is compared.
            Assert.Equal({"수납금액이 미납금액보다 더 큽니다"}, Said(Sub() Fire(frm, "txtCashKumak_Leave", sender:=frm.txtCashKumak)).Select(Function(t) t.TrimEnd("."c, "!"c)))
            Assert.Equal("", frm.txtCashKumak.Text)
        Finally
            frm.Close() : Forget("T87T03")
        End Try
    End Sub

    <Fact>
    Public Sub ACarePaymentIsSavedWithItsReceiptRow()
        ' Care of 300,000 a month, 10,000 a day.
        Dim itAuto = Admit("T87T04", care:=300000)
        Dim frm = WorkOn("T87T04", Nov)
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            ' Tab 1 holds the care bills and their amount box.
            frm.tabBatch.SelectedTabIndex = 1 : Application.DoEvents()
            frm.txtCareKumak0.Text = "100000"
            Fire(frm, "txtCareKumak0_Leave", sender:=frm.txtCareKumak0)
            Assert.Empty(Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap)))
            Dim p = New With {itAuto, .chart = "T87T04"}
            ' 300,000 − 100,000 leaves 200,000 of care owed, and the care bill is marked partly
            ' paid.
            Assert.Equal("200000|1", Scalar("SELECT CONCAT(snb_carerest, '|', snb_carecheck) FROM snbatch WHERE snb_itauto = @itAuto", p))
            ' The care payment is also written as a gb row of kind 90 for the 100,000.
            Assert.Equal("90|100000", Scalar("SELECT CONCAT(gb_gubun, '|', gb_inkumak) FROM gb WHERE gb_chart = @chart", p))
            ' 케어수납내역 lists the day's care payment.
            Dim list = Opened(Of frmPaymentBatchCareList)(frm, "btnBatchCareList_Click")
            ' The care list is searched by chart.
            list.txtChart.Text = "T87T04"
            Fire(list, "btnSearch_Click")
            With list.sprList.Sheets(0)
                Dim r = RowOf(list.sprList, "T87T04")
                Assert.Contains("100,000", Enumerable.Range(0, .ColumnCount).Select(Function(c) .Cells(r, c).Text))
            End With
            list.Close()
        Finally
            frm.Close() : Forget("T87T04")
        End Try
    End Sub

    <Fact>
    Public Sub ACareAmountRefusedInTheAddDialogLeavesTheRestWithoutIt()
        Dim itAuto = Admit("T87A02", care:=300000)
        Dim frm = WorkOn("T87A02", Nov)
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            frm.tabBatch.SelectedTabIndex = 1 : Application.DoEvents()
            ' Row 0 of the care grid is made active so the double click opens the add dialog on
            ' it.
            frm.sprBatch1.Sheets(0).SetActiveCell(0, 1)
            ' 100,000 cash and 50,000 card, then the cash raised to 300,000 is refused and cleared: 250,000 is still owed.
            Dim texts As New List(Of String), done = False
            ' The outer callback fills in the care add dialog once, kept to one run by done, and
            ' leaves every other form it is given untouched.
            Answering(Sub(f)
                          If done OrElse TypeOf f IsNot frmPaymentBatchCareAdd Then Exit Sub
                          done = True
                          Dim a = CType(f, frmPaymentBatchCareAdd)
                          a.txtCash0.Text = "100000" : Fire(a, "txtCash0_Leave", sender:=a.txtCash0)
                          ' The card box goes through the same Leave handler, told apart by its
                          ' sender.
                          a.txtCard0.Text = "50000" : Fire(a, "txtCash0_Leave", sender:=a.txtCard0)
                          a.txtCash0.Text = "300000"
                          ' While the raised cash is left, the inner callback takes the refusal
                          ' box, skipping the add dialog itself, and answers OK.
                          Answering(Sub(box)
                                        If box Is a Then Exit Sub
                                        texts.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box) & "")
                                        box.DialogResult = DialogResult.OK
                                    End Sub, Sub() Fire(a, "txtCash0_Leave", sender:=a.txtCash0))
                          Fire(a, "btnAdd_Click")
                      End Sub, Sub() Fire(frm, "sprBatch1_CellDoubleClick", Click(0)))
            ' The raw text is compared here, its ending included.
            Assert.Equal({"수납금액이 미납금액보다 더 큽니다.!!"}, texts)
            Assert.Empty(Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap)))
            ' 300,000 owed; 100,000 cash plus 50,000 card is 150,000; cash raised to 300,000 makes
            ' 350,000, so it is refused and cleared, leaving only the 50,000 card: 300,000 −
            ' 50,000 = 250,000 still owed.
            Assert.Equal("250000|50000", Scalar("SELECT CONCAT(snb_carerest, '|', snbl_carecardkumak) FROM snbatch JOIN snbatchlist ON snbl_snbauto = snb_auto WHERE snb_itauto = @itAuto", New With {itAuto}))
        Finally
            frm.Close() : Forget("T87A02")
        End Try
    End Sub

    <Fact>
    Public Sub AnAdvanceIsTakenAndRefundedWhole()
        Dim itAuto = Admit("T87T05")
        Dim frm = WorkOn("T87T05", Nov)
        Try
            ' No bill is calculated: this payment kind takes the cash as an advance.
            frm.cmbSunapgu.Text = "7 선납금액"
            frm.txtCashKumak.Text = "300000"
            ' An advance is taken as a cash receipt, approved through the terminal.
            Dim texts = Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap))
            ' First the question about a cash receipt for 100,000 or more, answered Yes, then the
            ' terminal's approval.
            Assert.StartsWith("총진료비가 10만원 이상이면 현금영수증을", texts(0))
            Assert.StartsWith("정상적으로 승인되었습니다.", texts(1))
            Dim p = New With {itAuto, .chart = "T87T05"}
            ' The advance is kept as a section 0 row of kind 1 with the whole 300,000 deposited.
            Assert.Equal("1|300000", Scalar("SELECT CONCAT(snbm_kind, '|', snbm_depositkumak) FROM snbatchmoney WHERE snbm_chart = @chart AND snbm_section = '0'", p))
            frm.Close()
            ' Reopened so the screen loads the advance afresh.
            frm = WorkOn("T87T05", Nov)
            Assert.Equal("300,000", frm.txtAdvanceKumak.Text)
            ' The patient's advance list (a double click on the amount) shows the deposit.
            Fire(frm, "txtAdvanceKumak_DoubleClick")
            ' Single: exactly one advance list must be open.
            Dim list = Application.OpenForms.OfType(Of frmPaymentBatchAdvanceList).Single()
            Assert.Equal(1, list.sprList.Sheets(0).RowCount)
            list.Close()
            ' The refund question is answered Yes and the receipt question No, so nothing is
            ' printed.
            texts = Said(Sub() Fire(frm, "lblAdvance_Click"), "영수증을")
            Assert.Equal({"선납금액을 전부 환불하겠습니까?", "영수증을 출력하시겠습니까?"}, texts)
            ' The refund is saved as a receipt of kind 5 paying out the 300,000 in cash.
            Assert.Equal("5|300000", Scalar("SELECT CONCAT(sn_sunapgu, '|', sn_cash) FROM sn2026 WHERE sn_chart = @chart AND sn_chamgo = '선납금 환불'", p))
            ' Nothing of the deposit is left.
            Assert.Equal("0", Scalar("SELECT snbm_depositrest FROM snbatchmoney WHERE snbm_chart = @chart AND snbm_section = '0'", p))
        Finally
            frm.Close() : Forget("T87T05")
        End Try
    End Sub

    ' 선납금액차감 ticked and then unticked: nothing of the advance is taken off the receipt's cash.
    <Fact>
    Public Sub AnUntickedAdvanceIsNotTakenOffThePayment()
        Dim itAuto = Admit("T87B01")
        Dim frm = WorkOn("T87B01", Nov)
        Try
            frm.cmbSunapgu.Text = "7 선납금액"
            frm.txtCashKumak.Text = "300000"
            ' A 300,000 advance is taken first and the screen reopened so the advance is loaded.
            Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap))
            frm.Close()
            frm = WorkOn("T87B01", Nov)
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            frm.txtCashKumak.Text = "500000"
            Fire(frm, "txtCashKumak_Leave", sender:=frm.txtCashKumak)
            ' Ticking and then unticking the box has to leave the payment as it was before.
            frm.chkAdvanceMinus.Checked = True
            frm.chkAdvanceMinus.Checked = False
            Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap))
            ' The advance's own receipt is left out by its note, and IFNULL counts a missing note
            ' as empty; the bill's receipt holds the whole 500,000 with no note, so none of the
            ' 300,000 was set off against it.
            Assert.Equal("500000|", Scalar("SELECT CONCAT(sn_cash + sn_cashyongkumak, '|', IFNULL(sn_chamgo, '')) FROM sn2026 WHERE sn_jauto = @itAuto AND IFNULL(sn_chamgo, '') <> '선납금입금'", New With {itAuto}))
        Finally
            frm.Close() : Forget("T87B01")
        End Try
    End Sub

    <Fact>
    Public Sub ADeletedRefundGivesTheAdvanceBackWhole()
        Dim itAuto = Admit("T87A01")
        Dim p = New With {itAuto, .chart = "T87A01"}
        ' A 300,000 advance refunded whole: the advance used up (check 2) and its refund row.
        DpExecute(myCon, "INSERT INTO snbatchmoney (snbm_section, snbm_kind, snbm_itauto, snbm_chart, snbm_ymd, snbm_check, snbm_depositkumak, snbm_depositrest, snbm_dc) VALUES ('0', '1', @itAuto, @chart, '20261105', '2', 300000, 0, '0')", p, WSREC.DBDir)
        ' The row inserted above is the advance, used up (check 2, nothing left); this one is its
        ' refund, section 1 kind 3, linked through snbm_snbmauto, and the SELECT finds the single
        ' row the chart has at this point, so exactly one refund row is made.
        DpExecute(myCon, "INSERT INTO snbatchmoney (snbm_section, snbm_kind, snbm_itauto, snbm_chart, snbm_snbmauto, snbm_ymd, snbm_check, snbm_depositkumak, snbm_depositrest, snbm_dc) SELECT '1', '3', @itAuto, @chart, snbm_auto, '20261110', '2', 300000, 0, '0' FROM snbatchmoney WHERE snbm_chart = @chart", p, WSREC.DBDir)
        Dim work = WorkOn("T87A01", Nov)
        work.sprList.Sheets(0).SetActiveCell(RowOf(work.sprList, "T87A01"), 1)
        Fire(work, "환자내역_Click")
        Dim hist = Application.OpenForms.OfType(Of frmPaymentBatchChart).Single()
        Try
            ' Sheet 1 lists deposits and advances; the search fills it.
            hist.sprList.ActiveSheetIndex = 1
            Fire(hist, "btnSearch_Click")
            ' 보증/선납금 shows the used-up advance in red.
            Assert.Equal(Color.Red, hist.sprList.Sheets(1).Cells(0, 0).ForeColor)
            ' Clicking the advance fills sprYongsu, whose active row picks the refund to delete.
            Fire(hist, "sprList_CellClick", Click(0))
            hist.sprYongsu.Sheets(0).SetActiveCell(0, 1)
            Assert.Equal({"선납금 환불건을 삭제하시겠습니까?"}, Said(Sub() Fire(hist, "수납내역삭제_Click")))
            ' With the refund gone the 300,000 is back, and check 0 marks the advance as unused.
            Assert.Equal("300000|0", Scalar("SELECT CONCAT(snbm_depositrest, '|', snbm_check) FROM snbatchmoney WHERE snbm_chart = @chart AND snbm_section = '0'", p))
        Finally
            hist.Close() : work.Close() : Forget("T87A01")
        End Try
    End Sub

    <Fact>
    Public Sub TermsAreSavedAndDeletedOnThePatientBaseScreen()
        ' No terms, so the base screen starts without any for this patient.
        Dim itAuto = Admit("T87T06", terms:=False)
        Dim work = WorkOn("T87T06", Nov)
        Dim frm = Opened(Of frmPaymentBatchBase)(work, "btnPatientBase_Click")
        Try
            ' The double click loads the patient into the inputs.
            Fire(frm, "sprList_CellDoubleClick", Click(RowOf(frm.sprList, "T87T06")))
            ' Index 1 is a kind that needs a monthly amount, as the refusal below shows.
            frm.cmbKind.SelectedIndex = 1
            ' Without the monthly amount the code's own message refuses it.
            Assert.Equal({"진료비 약정수납인경우는 약정금액(월약정금액)을 입력하여야 합니다.!!"}, Said(Sub() Fire(frm, "btnSave_Click")))
            frm.txtEngageKumak.Text = "1500000"
            ' Leave is run on the amount box as the user leaving it would run it.
            Fire(frm, "txtMonth_Leave", sender:=frm.txtEngageKumak)
            Assert.Empty(Said(Sub() Fire(frm, "btnSave_Click")))
            Dim p = New With {itAuto}
            ' The terms start on the admission day; the daily amount is 1,500,000 / 30 = 50,000.
            Assert.Equal("20261101|1|1500000|50000", Scalar("SELECT CONCAT(sinfo_ymd, '|', sinfo_kind, '|', sinfo_engagekumak, '|', sinfo_engagedaykumak) FROM snbaseinfo WHERE sinfo_itauto = @itAuto", p))
            ' One row of terms is listed after the save.
            Assert.Equal(1, frm.sprInfo.Sheets(0).RowCount)
            Said(Sub() Fire(frm, "btnDelete_Click"))
            ' Scalar gives "" once the terms row is gone.
            Assert.Equal("", Scalar("SELECT 1 FROM snbaseinfo WHERE sinfo_itauto = @itAuto", p))
        Finally
            frm.Close() : work.Close() : Forget("T87T06")
        End Try
    End Sub

    <Fact>
    Public Sub ThePreviousAdmissionsTermsAreCopiedIntoTheInputs()
        Dim itAuto = Admit("T87T07", terms:=False)
        ' An earlier discharged stay with 1,200,000 a month.
        Before("T87T07", 1200000)
        Dim work = WorkOn("T87T07", Nov)
        Dim frm = Opened(Of frmPaymentBatchBase)(work, "btnPatientBase_Click")
        Try
            ' The menu handler works on the active row.
            frm.sprList.Sheets(0).SetActiveCell(RowOf(frm.sprList, "T87T07"), 1)
            Fire(frm, "이전입원수납_Click")
            Assert.Equal(1200000.0, Val(Replace(frm.txtEngageKumak.Text, ",", "")))
            ' The amount comes from the earlier stay, but the start day is the current admission
            ' day.
            Assert.Equal("2026-11-01", Format(frm.DateInput.Value, "yyyy-MM-dd"))
            Assert.Empty(Said(Sub() Fire(frm, "btnSave_Click")))
            Assert.Equal("20261101|1200000", Scalar("SELECT CONCAT(sinfo_ymd, '|', sinfo_engagekumak) FROM snbaseinfo WHERE sinfo_itauto = @itAuto", New With {itAuto}))
            ' A patient with no earlier stay gets the code's message.
            Forget("T87T07") : Admit("T87T07", terms:=False)
            ' Forget removed both stays and the patient was admitted again alone, so the
            ' still-open screen finds no earlier stay.
            Assert.Equal({"이전 입원정보가 없습니다."}, Said(Sub() Fire(frm, "이전입원수납_Click")))
        Finally
            frm.Close() : work.Close() : Forget("T87T07")
        End Try
    End Sub

    <Fact>
    Public Sub AnOpeningBalanceIsSavedAsAnInitialBillAndListedOnTheWorkScreen()
        Dim itAuto = Admit("T87T08")
        Dim work = WorkOn("T87T08", Nov)
        Dim frm = Opened(Of frmPaymentBatchInitial)(work, "btnInitial_Click")
        Try
            ' Saving with nothing entered is refused.
            Assert.Equal({"등록된 초기 미납금액이 없습니다.!!"}, Said(Sub() Fire(frm, "btnSave_Click")))
            ' The date set here becomes the opening balance's last day.
            frm.dtpYmd.Value = New Date(2026, 11, 30)
            ' The double click adds the patient as one row of sprInitial.
            Fire(frm, "sprList_CellDoubleClick", Click(RowOf(frm.sprList, "T87T08")))
            With frm.sprInitial.Sheets(0)
                Assert.Equal(1, .RowCount)
                .Cells(0, .Columns("진료비").Index).Value = 250000
            End With
            Assert.Equal({"저장 되었습니다."}, Said(Sub() Fire(frm, "btnSave_Click")))
            Dim p = New With {itAuto}
            ' An opening balance is saved as a bill with snb_initial 1, running from the admission
            ' day to the date set and owing the 250,000 in full.
            Assert.Equal("1|250000|20261101|20261130", Scalar("SELECT CONCAT(snb_initial, '|', snb_restkumak, '|', snb_fymd, '|', snb_lymd) FROM snbatch WHERE snb_itauto = @itAuto", p))
            ' The work screen owes it: restKumakSeek counts the opening balance.
            work.Close()
            ' Reopened so what is owed is worked out again from the saved bill.
            work = WorkOn("T87T08", Nov)
            Assert.Equal("250,000", work.txtRestKumak.Text)
        Finally
            frm.Close() : work.Close() : Forget("T87T08")
        End Try
    End Sub

    ' An opening balance partly paid and then raised on 초기미납금 keeps the paid part: what is owed moves by the change.
    <Fact>
    Public Sub ARaisedOpeningBalanceKeepsWhatWasPaid()
        Dim itAuto = Admit("T87B02")
        Dim work = WorkOn("T87B02", Nov)
        Dim frm = Opened(Of frmPaymentBatchInitial)(work, "btnInitial_Click")
        Try
            frm.dtpYmd.Value = New Date(2026, 11, 30)
            Fire(frm, "sprList_CellDoubleClick", Click(RowOf(frm.sprList, "T87B02")))
            With frm.sprInitial.Sheets(0)
                .Cells(RowOf(frm.sprInitial, "T87B02"), .Columns("진료비").Index).Value = 250000
            End With
            Said(Sub() Fire(frm, "btnSave_Click"))
            Dim p = New With {itAuto}
            ' As if 150,000 of the 250,000 had been paid: 100,000 left, partly paid.
            DpExecute(myCon, "UPDATE snbatch SET snb_restkumak = 100000, snb_check = '1' WHERE snb_itauto = @itAuto", p, WSREC.DBDir)
            ' Load is run again so the grid shows the balance as saved.
            Fire(frm, "frmPaymentBatchInitial_Load")
            With frm.sprInitial.Sheets(0)
                .Cells(RowOf(frm.sprInitial, "T87B02"), .Columns("진료비").Index).Value = 300000
            End With
            Assert.Equal({"저장 되었습니다."}, Said(Sub() Fire(frm, "btnSave_Click")))
            ' The raise is 300,000 − 250,000 = 50,000, so 100,000 + 50,000 = 150,000 is owed; the
            ' 150,000 paid stays paid and the bill stays partly paid.
            Assert.Equal("300000|150000|1", Scalar("SELECT CONCAT(snb_snkumak, '|', snb_restkumak, '|', snb_check) FROM snbatch WHERE snb_itauto = @itAuto", p))
        Finally
            frm.Close() : work.Close() : Forget("T87B02")
        End Try
    End Sub

    <Fact>
    Public Sub TheBatchCalculationIsRunEditedAndCancelled()
        Dim itAuto = Admit("T87T09")
        Dim work = WorkOn("T87T09", Nov)
        Dim frm = Opened(Of frmPaymentBatchCalculate)(work, "btnBatch_Click")
        Try
            ' The run takes the patients whose closing day (31 in the terms) falls on the date: the month's last day.
            frm.dtpYmd.Value = New Date(2026, 11, 30)
            frm.txtChart.Text = "T87T09"
            Fire(frm, "btnSearch_Click")
            Assert.Equal({"일괄계산이 완료되었습니다.!!"}, Said(Sub() Fire(frm, "btnCalculate_Click")))
            Dim p = New With {itAuto}
            Dim bill = "SELECT CONCAT(snb_snkumak, '|', snb_restkumak, '|', snb_dc) FROM snbatch WHERE snb_itauto = @itAuto AND snb_ym = '202611'"
            ' Billed at the terms' 1,500,000, all of it owed and not cancelled (snb_dc 0).
            Assert.Equal("1500000|1500000|0", Scalar(bill, p))
            ' 계산내역수정: the month's amount lowered in frmPaymentBatchReset lowers what is owed; more than the terms is refused.
            frm.sprList.Sheets(0).SetActiveCell(RowOf(frm.sprList, "T87T09"), 1)
            ' 1,600,000 is tried first and refused as above the 1,500,000 of the terms, then
            ' 1,400,000 is saved.
            Dim texts As New List(Of String), amounts As New Queue(Of String)({"1600000", "1400000"})
            ' A Windows Forms timer ticks on the UI thread, so it keeps running while 계산내역수정_Click
            ' waits on the reset dialog.
            Dim t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   ' A visible message box is answered before anything else, so
                                   ' the refusal is recorded before the next amount is keyed.
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
                                   If box IsNot Nothing Then
                                       texts.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box) & "")
                                       box.DialogResult = DialogResult.OK
                                       Exit Sub
                                   End If
                                   Dim r = Application.OpenForms.OfType(Of frmPaymentBatchReset).FirstOrDefault(Function(f) f.Visible)
                                   If r Is Nothing OrElse amounts.Count = 0 Then Exit Sub
                                   r.txtEngageKumak.Text = amounts.Dequeue()
                                   ' Saved through BeginInvoke so the tick returns first; the
                                   ' save's own box is then caught by a later tick.
                                   r.BeginInvoke(Sub() Fire(r, "btnSave_Click"))
                               End Sub
            t.Start()
            Fire(frm, "계산내역수정_Click")
            ' Disposed once the handler returns, so it can't tick into later steps.
            t.Dispose()
            ' Only the 1,600,000 is refused; saving 1,400,000 shows nothing.
            Assert.StartsWith("등록된 진료비 약정금액보다 더 큽니다.", texts.Single())
            ' Nothing was paid, so what is owed follows the new amount.
            Assert.Equal("1400000|1400000|0", Scalar(bill, p))
            ' 진료비계산취소 cancels the unpaid bill.
            frm.sprList.Sheets(0).SetActiveCell(RowOf(frm.sprList, "T87T09"), 1)
            Assert.Empty(Said(Sub() Fire(frm, "진료비계산취소_Click")))
            ' The cancel sets snb_dc to 1 and keeps the amounts; other tests leave such bills out
            ' with snb_dc <> '1'.
            Assert.Equal("1400000|1400000|1", Scalar(bill, p))
        Finally
            frm.Close() : work.Close() : Forget("T87T09")
        End Try
    End Sub

    <Fact>
    Public Sub AOneDigitClosingDayIsListedAndAnIdleCancelLeavesTheScreenUsable()
        Admit("T87A03")
        ' A closing day loaded from an Excel sheet as typed, "5" (frmPaymentBatchExcelLoad.vb:281).
        DpExecute(myCon, "UPDATE snbaseinfo SET sinfo_calmethod = '2', sinfo_calday = '5' WHERE sinfo_chart = @chart", New With {.chart = "T87A03"}, WSREC.DBDir)
        Dim work = WorkOn("T87A03", Nov)
        Dim frm = Opened(Of frmPaymentBatchCalculate)(work, "btnBatch_Click")
        Try
            frm.dtpYmd.Value = New Date(2026, 11, 30)
            frm.chkAll.Checked = True
            frm.txtChart.Text = "T87A03"
            ' 취소 with nothing running, then 조회: the month's period ends on the 5th and the screen is usable.
            Fire(frm, "btnCancel_Click")
            ' The search runs right after the idle cancel, with the one-digit closing day in the
            ' terms.
            Fire(frm, "btnSearch_Click")
            ' The calculate button is still enabled after the idle cancel.
            Assert.True(frm.btnCalculate.Enabled)
            ' Each listed row carries its bill as the Tag of column 0.
            Dim r = CType(frm.sprList.Sheets(0).Cells(RowOf(frm.sprList, "T87A03"), 0).Tag, snbRecord)
            ' The period runs from the admission day and ends on the 5th.
            Assert.Equal("20261101|20261105", r.Fymd & "|" & r.Lymd)
        Finally
            frm.Close() : work.Close() : Forget("T87A03")
        End Try
    End Sub

    <Fact>
    Public Sub TheZeroCopaySettingListsBillsWithNothingOwed()
        ' No monthly amount, so the bill owes nothing.
        Admit("T87T10", engage:=0)
        Dim frm = WorkOn("T87T10", Nov)
        Dim listed = Function() Enumerable.Range(0, frm.sprList.Sheets(0).RowCount).Any(Function(r) CType(frm.sprList.Sheets(0).Cells(r, 0).Tag, snbRecord).Chart = "T87T10")
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            ' On the next month with section index 1 the bill isn't listed while the zero setting
            ' is off.
            frm.dtiYmd.Value = New Date(2026, 12, 1)
            frm.cmbSection.SelectedIndex = 1
            Assert.False(listed())
            Dim setting = Opened(Of frmPaymentBatchSetting)(frm, "btnSetting_Click")
            setting.chkZero.Checked = True
            ' Saving the setting makes the next search list bills that owe nothing.
            Fire(setting, "btnSave_Click")
            Fire(frm, "btnSearch_Click")
            Assert.True(listed())
        Finally
            ' The setting lives in this shared field, so it is turned off again for the tests that
            ' follow, even after a failure.
            pelnodexModCommon.BaseListData.입원수납.본인부담0저장 = False
            frm.Close() : Forget("T87T10")
        End Try
    End Sub

    <Fact>
    Public Sub APeriodOfThePatientIsAddedAndCalculatedOnItsOwn()
        Dim itAuto = Admit("T87T11")
        Dim work = WorkOn("T87T11", Nov)
        Dim calc = Opened(Of frmPaymentBatchCalculate)(work, "btnBatch_Click")
        Try
            calc.dtpYmd.Value = New Date(2026, 11, 30)
            calc.txtChart.Text = "T87T11"
            Fire(calc, "btnSearch_Click")
            ' The menu handler takes the active row's patient.
            calc.sprList.Sheets(0).SetActiveCell(RowOf(calc.sprList, "T87T11"), 1)
            Fire(calc, "환자별계산_Click")
            Dim frm = Application.OpenForms.OfType(Of frmPaymentBatchChartCalculate).Single()
            frm.StartDatePicker.Value = New Date(2026, 11, 20) : frm.EndDatePicker.Value = New Date(2026, 11, 10)
            ' A start after the end is refused.
            Assert.Equal({"시작일자가 종료일자보다 큽니다.!!"}, Said(Sub() Fire(frm, "btnAdd_Click")))
            frm.StartDatePicker.Value = New Date(2026, 11, 1) : frm.EndDatePicker.Value = New Date(2026, 11, 10)
            Assert.Empty(Said(Sub() Fire(frm, "btnAdd_Click")))
            frm.StartDatePicker.Value = New Date(2026, 11, 11) : frm.EndDatePicker.Value = New Date(2026, 11, 30)
            Assert.Empty(Said(Sub() Fire(frm, "btnAdd_Click")))
            ' Two periods that together cover the 1st to the 30th.
            Assert.Equal(2, frm.sprListM.Sheets(0).RowCount)
            Assert.Equal({"계산이 완료되었습니다.!!"}, Said(Sub() Fire(frm, "btnCalc_Click")))
            ' Each period is billed at 50,000 a day: 10 days give 500,000 and 20 days 1,000,000;
            ' cancelled bills (snb_dc 1) are left out.
            Assert.Equal("20261101|20261110|500000,20261111|20261130|1000000", Scalar("SELECT GROUP_CONCAT(snb_fymd, '|', snb_lymd, '|', snb_snkumak ORDER BY snb_fymd) FROM snbatch WHERE snb_itauto = @itAuto AND snb_dc <> '1'", New With {itAuto}))
            ' The reload after 계산 lists both periods, the last one too.
            With frm.sprListM.Sheets(0)
                ' The grid, reloaded after the calculation, lists both periods with their start
                ' and end.
                Assert.Equal("2026-11-01~2026-11-10|2026-11-11~2026-11-30", String.Join("|", Enumerable.Range(0, .RowCount).Select(Function(r) .Cells(r, .Columns("시작일자").Index).Text & "~" & .Cells(r, .Columns("종료일자").Index).Text)))
            End With
            frm.Close()
        Finally
            calc.Close() : work.Close() : Forget("T87T11")
        End Try
    End Sub

    <Fact>
    Public Sub ALumpIsSpreadFromTheBottomBillUp()
        Admit("T87T12")
        Dim frm = WorkOn("T87T12", Nov)
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            frm.dtiYmd.Value = New Date(2026, 12, 15)
            frm.cmbSection.SelectedIndex = 4
            Fire(frm, "sprList_CellClick", Click(RowOf(frm.sprList, "T87T12")))
            ' A second month is billed, so the grid holds two bills of 1,500,000 each.
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            ' Each row as its cash text and tick, joined with |.
            Dim paid = Function()
                           With frm.sprBatch0.Sheets(0)
                               Return String.Join("|", Enumerable.Range(0, .RowCount).Select(Function(r) .Cells(r, .Columns("현금").Index).Text & "/" & CBool(.Cells(r, 0).Value)))
                           End With
                       End Function
            frm.txtCashKumak.Text = "1000000"
            Fire(frm, "txtCashKumak_Leave", sender:=frm.txtCashKumak)
            ' 1,000,000 goes wholly onto the bottom bill; the top one gets no cash and no tick.
            Assert.Equal("/False|1,000,000/True", paid())
            frm.txtCashKumak.Text = "2000000"
            Fire(frm, "txtCashKumak_Leave", sender:=frm.txtCashKumak)
            ' 2,000,000 fills the bottom bill's 1,500,000 and puts the other 500,000 on the top
            ' one.
            Assert.Equal("500,000/True|1,500,000/True", paid())
        Finally
            frm.Close() : Forget("T87T12")
        End Try
    End Sub

    <Fact>
    Public Sub ABillIsKeyedOnAddItsRestMovesByTheChangeAndCancelledBillsAreNotOwed()
        Dim itAuto = Admit("T87T13", terms:=False)
        Try
            Dim usr As New pelnodexVarSetup.clsVarSetup.userRecord
            modStart.SignIn("admin", usr)
            ' Builds and saves a bill through snbTableAdd without any screen, for the month's 1st
            ' to 30th at the given amount.
            Dim bill = Function(ym As String, amount As Double)
                           Dim r As New snbRecord(True)
                           r.itAuto = itAuto : r.Chart = "T87T13" : r.Ibymd = "20261101" : r.Kind = "1"
                           r.Ym = ym : r.Fymd = ym & "01" : r.Lymd = ym & "30" : r.Ymd = ym & "30" : r.snKumak = amount
                           snbTableAdd(r, usr)
                           Return r
                       End Function
            Dim nov = bill("202611", 300000)
            Dim p = New With {nov.Auto}
            ' A new bill owes its whole amount and is unpaid (check 0).
            Assert.Equal("300000|0", Scalar("SELECT CONCAT(snb_restkumak, '|', snb_check) FROM snbatch WHERE snb_auto = @Auto", p))
            ' 100,000 left after a payment; the month lowered by 100,000 leaves nothing owed and the bill paid ("2").
            DpExecute(myCon, "UPDATE snbatch SET snb_restkumak = 100000, snb_check = '1' WHERE snb_auto = @Auto", p, WSREC.DBDir)
            nov.Check = "1" : nov.snKumak = 200000
            ' Saving it again with the lower amount is the edit under test.
            snbTableAdd(nov, usr)
            Assert.Equal("0|2", Scalar("SELECT CONCAT(snb_restkumak, '|', snb_check) FROM snbatch WHERE snb_auto = @Auto", p))
            Dim dec = bill("202612", 50000)
            Dim care, daiper, etc As Double
            ' November owes nothing now, so only December's 50,000 is owed.
            Assert.Equal(50000.0, restKumakSeek("T87T13", care, "", 0, False, daiper, etc))
            snbTableRemove(usr.ID, dec, True)
            ' The removed bill is no longer counted as owed.
            Assert.Equal(0.0, restKumakSeek("T87T13", care, "", 0, False, daiper, etc))
        Finally
            Forget("T87T13")
        End Try
    End Sub

    <Fact>
    Public Sub OneBillIsPaidThroughTheAddDialogAndSaved()
        Dim itAuto = Admit("T87T14")
        Dim frm = WorkOn("T87T14", Nov)
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            ' dropped holds every form shown; layouts holds the thread of each Layout of the work
            ' screen.
            Dim dropped As New List(Of Form), layouts As New List(Of Threading.Thread)
            AddHandler frm.Layout, Sub() layouts.Add(Threading.Thread.CurrentThread)
            ' 해당건만 수납 (Yes), then 수납추가 takes 600,000 cash and 추가 writes it on the row; both owned by the work screen.
            Answering(Sub(f)
                          ' Each form is kept for the disposal below; the add dialog is filled and
                          ' added, anything else answered Yes.
                          dropped.Add(f) : f.Owner = frm
                          If TypeOf f Is frmPaymentBatchAdd Then
                              Dim a = CType(f, frmPaymentBatchAdd)
                              a.txtCashKumak.Text = "600000"
                              Fire(a, "txtCashKumak_Leave", sender:=a.txtCashKumak)
                              Fire(a, "btnAdd_Click")
                          Else
                              f.DialogResult = DialogResult.Yes
                          End If
                      End Sub, Sub() Fire(frm, "sprBatch0_CellDoubleClick", Click(0)))
            With frm.sprBatch0.Sheets(0)
                ' 600,000 in cash leaves 1,500,000 − 600,000 = 900,000 as the difference, and the
                ' row is ticked.
                Assert.Equal("600,000|900,000|True", .Cells(0, .Columns("현금").Index).Text & "|" & .Cells(0, .Columns("수납차액").Index).Text & "|" & CBool(.Cells(0, 0).Value))
            End With
            ' The dropped question box and dialog disposed as the finalizer does (Dispose(False), off the UI thread) leave the work screen alone.
            Dim err As Exception = Nothing
            Dim finalizer As New Threading.Thread(Sub()
                                                      Try
                                                          For Each d In dropped
                                                              ' Dispose(Boolean) is protected, so it is reached by
                                                              ' reflection.
                                                              d.GetType().GetMethod("Dispose", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(Boolean)}, Nothing).Invoke(d, {False})
                                                          Next
                                                      Catch ex As Exception
                                                          err = ex
                                                      End Try
                                                  End Sub)
            finalizer.Start() : finalizer.Join()
            Assert.Null(err)
            ' No Layout of the work screen may have run on the disposing thread.
            Assert.DoesNotContain(finalizer, layouts)
            ' A layout on the UI thread before the payment is saved.
            frm.PerformLayout()
            Assert.Empty(Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap)))
            ' What is owed matches the difference shown: 900,000, partly paid.
            Assert.Equal("900000|1", Scalar("SELECT CONCAT(snb_restkumak, '|', snb_check) FROM snbatch WHERE snb_itauto = @itAuto", New With {itAuto}))
        Finally
            frm.Close() : Forget("T87T14")
        End Try
    End Sub

    <Fact>
    Public Sub TheOneDayCalculationBillsTheDayOnItsOwn()
        Dim itAuto = Admit("T87T15")
        Dim frm = WorkOn("T87T15", Nov)
        Try
            ' The one-day calculation shows the same box as the month's.
            Assert.Equal({"계산이 완료되었습니다."}, Said(Sub() Fire(frm, "btnExceptGaesan_Click")))
            ' One bill that starts and ends on the screen's day.
            Assert.Equal("20261115|20261115|1", Scalar("SELECT CONCAT(snb_fymd, '|', snb_lymd, '|', COUNT(*)) FROM snbatch WHERE snb_itauto = @itAuto AND snb_dc <> '1'", New With {itAuto}))
            Assert.Equal(1, frm.sprBatch0.Sheets(0).RowCount)
        Finally
            frm.Close() : Forget("T87T15")
        End Try
    End Sub

    <Fact>
    Public Sub ABankTransferIsSavedWithItsAccountAndRefusedWithoutAnAccountOrAnAmount()
        Dim itAuto = Admit("T87T16")
        Dim acct = New With {.code = "50T87"}
        ' REPLACE INTO so a row left by an earlier run doesn't stop the insert; it is deleted
        ' again in Finally.
        DpExecute(myCon, "REPLACE INTO br (br_code, br_myung, br_username, br_toyak) VALUES (@code, '시험은행', '배치시험', '111-222')", acct, WSREC.DBDir)
        Dim frm = WorkOn("T87T16", Nov)
        Try
            Said(Sub() Fire(frm, "btnOneGaesan_Click"))
            frm.chkBank.Checked = True
            frm.txtCashKumak.Text = "1000000"
            Fire(frm, "txtCashKumak_Leave", sender:=frm.txtCashKumak)
            ' With the bank box ticked, leaving the cash box copies the amount into the transfer
            ' amount.
            Assert.Equal("1,000,000", frm.txtBankKumak.Text)
            Assert.Equal({"통장수납시에는 입금통장을 선택하셔야 합니다.!!"}, Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap)))
            ' Run before picking, as the user entering the combo would run it.
            Fire(frm, "cmbBank_Enter", sender:=frm.cmbBank)
            frm.cmbBank.SelectedIndex = Enumerable.Range(0, frm.cmbBank.Items.Count).First(Function(i) frm.cmbBank.Items(i).ToString.StartsWith("T87"))
            ' A transfer amount keyed as 0 is refused; the amount the cash box set goes through.
            frm.txtBankKumak.Text = "0"
            Assert.Equal({"통장수납 입금금액을 입력하세요.!!"}, Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap)))
            frm.txtBankKumak.Text = "1,000,000"
            Assert.Empty(Said(Sub() Fire(frm, "btnSunap_Click", sender:=frm.btnSunap)))
            ' The receipt is marked as a transfer (Y) to the chosen account, holding the whole
            ' 1,000,000.
            Assert.Equal("Y|T87|1000000", Scalar("SELECT CONCAT(sn_tongyn, '|', sn_tongjang, '|', sn_cash + sn_cashyongkumak) FROM sn2026 WHERE sn_jauto = @itAuto", New With {itAuto}))
        Finally
            frm.Close() : Forget("T87T16")
            DpExecute(myCon, "DELETE FROM br WHERE br_code = @code", acct, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub TheLookupMenuOpensTheReceiptScreensForThePatient()
        Admit("T87T17")
        Dim frm = WorkOn("T87T17", Nov)
        Try
            ' The three buttons share btnAccounting_Click; the sender tells it which screen to
            ' open.
            For Each b In {frm.btnAccounting, frm.btnAccountDetail, frm.btnPayList}
                Dim before = Application.OpenForms.Cast(Of Form).ToList()
                Said(Sub() Fire(frm, "btnAccounting_Click", sender:=b))
                Application.DoEvents()
                ' The forms open now but not before are the ones this button opened.
                Dim opened = Application.OpenForms.Cast(Of Form).Except(before).ToList()
                Assert.True(opened.Count = 1, b.Text)
                ' 영수증/납입확인서 open the receipt screen on the patient, 세부내역서 the plug-in's 진료비내역서 headed with the patient.
                If TypeOf opened(0) Is frmYongsu Then Assert.Equal("T87T17", CType(opened(0), frmYongsu).billR.Chart) Else Assert.Contains("환자: T87T17", Find(Of Label)(opened(0)).Single().Text)
                ' Only the payment-list button opens the receipt screen with chkNapbu ticked.
                Assert.Equal(b Is frm.btnPayList, TypeOf opened(0) Is frmYongsu AndAlso CType(opened(0), frmYongsu).chkNapbu.Checked)
                opened(0).Close()
            Next
        Finally
            frm.Close() : Forget("T87T17")
        End Try
    End Sub

End Class

Imports System.Reflection
Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' The modules loaded by file name, reached as the screens and modBill reach them.
Public Class PluginScreenTests

    ' Runs the handler a screen's button or menu item runs on a click.
    Private Shared Sub Click(frm As Form, handler As String)
        ' Handlers are private instance methods, so reflection calls them with a null sender and
        ' empty args; this works only for handlers that do not read sender.
        frm.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})
    End Sub

    ' Answers a message box with its button text.
    Private Shared Function Press(text As String) As Action(Of Form)
        ' The & is stripped so a mnemonic text such as "&Yes" matches "Yes". First throws when no
        ' such button exists, and Answering reports that as a failed answer.
        Return Sub(f) Find(Of Button)(f).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    <Fact>
    Public Sub TheCardListMenuOfTheBatchScreenListsTheDaysCardAndCashReceiptRows()
        Start()
        ' p is the parameter object of every query here, so ymd and chart bind by name.
        Dim p = New With {.ymd = Format(Now, "yyyyMMdd"), .chart = "T83CL"}
        DpExecute(myCon, "INSERT INTO card (ca_ymd, ca_number, ca_cancel, ca_chart, ca_suname, ca_amount, ca_authnum) VALUES (@ymd, 98301, '0', @chart, '카드', 15000, 'T83A1')", p, WSREC.DBDir)
        ' Cash rows keep their amount in ca_kumak, card rows in ca_amount.
        DpExecute(myCon, "INSERT INTO cash (ca_gubun, ca_ymd, ca_number, ca_cancel, ca_chart, ca_suname, ca_kumak, ca_authnum) VALUES ('0', @ymd, 98301, '0', @chart, '현금', 7000, 'T83A2')", p, WSREC.DBDir)
        Dim usr As New userRecord, work As Form = Nothing
        modStart.SignIn("admin", usr)
        Try
            work = modStart.OpenScreen(New List(Of String), usr)
            work.Show() : Application.DoEvents()
            Click(work, "btnCardList_Click")
            ' The list window is found by its title; Single requires exactly one such window.
            Dim frm = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "카드 / 현금영수증 내역")
            ' The grid's DataSource is the DataTable it shows, so rows can be read by column name.
            Dim dt As DataTable = Find(Of DataGridView)(frm).Single().DataSource
            ' Only the test chart's rows are compared, and sorted, so other payments of the day
            ' and the row order do not matter.
            Assert.Equal({"카드|15000|T83A1", "현금영수증|7000|T83A2"}, dt.Select("차트 = 'T83CL'").Select(Function(r) r("구분") & "|" & r("금액") & "|" & r("승인번호")).OrderBy(Function(x) x))
            frm.Close()
        Finally
            ' work stays Nothing if OpenScreen threw, hence the ?. call.
            work?.Close()
            DpExecute(myCon, "DELETE FROM card WHERE ca_chart = @chart", p, WSREC.DBDir)
            DpExecute(myCon, "DELETE FROM cash WHERE ca_chart = @chart", p, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub ACardAndACashReceiptPaymentAreApprovedStoredAndCancelledOnTheReceiptScreen()
        Start()
        ' ibymd is the first of this month, the same admission day the Admit below uses.
        Dim p = New With {.chart = "T83AU", .ibymd = Format(Now, "yyyyMM") & "01"}, ymd As String = Format(Now, "yyyyMMdd")
        ' Year tables are named by the current year; setup99 is kept so the Finally can restore
        ' it.
        Dim sn As String = "sn" & Now.Year, setup99 As String = WSREC.Setup99
        Admit("T83AU")
        DpExecute(myCon, "INSERT INTO trustlist (tl_saup, tl_chart, tl_yuhyung, tl_jinchal, tl_ymd, tl_ibymd, tl_dc) VALUES ('01', @chart, '04', '01', @ibymd, @ibymd, '')", p, WSREC.DBDir)
        ' LAST_INSERT_ID ties the 200,000 treatment to the trust list row just inserted; this is
        ' what the receipt charges.
        DpExecute(myCon, "INSERT INTO trusttreatment (tt_tlauto, tt_chart, tt_ymd, tt_dup, tt_seq, tt_yscode, tt_ysmyung, tt_gu, tt_ilto, tt_haesu, tt_chongto, tt_danga, tt_hcode, tt_mcode, tt_dc) VALUES (LAST_INSERT_ID(), @chart, @ibymd, 1, 1, 'T83R1', 'T83R1', '0', 1, 1, 1, 200000, '01', '01', '')", p, WSREC.DBDir)
        WSREC.Setup99 = "NNY"   ' card approval on (the third character)
        ' Amounts on the screen are formatted and parsed in this culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")   ' the start's culture
        Dim f As New frmYongsu
        Try
            ' The receipt of the admission, as frmReceipInjuk sets it up; 계산 gives the patient's share, 40,000.
            With f.billR
                .Initialize()
                .Saup = "01" : .Weibgu = "1" : .Chart = "T83AU" : .Yuhyung = "04" : .Jinchal = "01" : .Ymd = ymd : .Jinch = True
                .Kwamok = "01" : .Ibymd = p.ibymd : .FIbymd = p.ibymd
            End With
            f.firstSetting(0)
            f.Show() : Application.DoEvents()
            ' 계산 ends with a message, answered with OK.
            Answering(Press("OK"), Sub() f.cmdCalculation.PerformClick())
            Dim sheet As SheetView = f.sprKumak.ActiveSheet
            ' Card 25,000 + cash receipt 15,000 = 40,000, the patient's share, with plain cash 0,
            ' so the whole share goes through the two approvals.
            pelnodexModComSpread.modComSpread.CellX(sheet, "카드", "양방").Value = 25000
            pelnodexModComSpread.modComSpread.CellX(sheet, "현금영수증", "양방").Value = 15000
            pelnodexModComSpread.modComSpread.CellX(sheet, "현금", "양방").Value = 0
            ' The cash receipt needs an identification number before it can be approved.
            f.txtCheckNO.Text = "0100001234"
            ' 승인+저장: both approved through the terminal, the receipt and its card and cash rows stored.
            Answering(Press("OK"), Sub() f.cmdCashCardAuth.PerformClick())
            ' Each approval number is read from the active row (cancel '0') with its amount; an
            ' empty result means no row was stored.
            Dim cardAuth As String = Scalar("SELECT ca_authnum FROM card WHERE ca_chart = @chart AND ca_cancel = '0' AND ca_amount = 25000", p)
            Dim cashAuth As String = Scalar("SELECT ca_authnum FROM cash WHERE ca_chart = @chart AND ca_cancel = '0' AND ca_kumak = 15000", p)
            Assert.NotEqual("", cardAuth) : Assert.NotEqual("", cashAuth)
            ' The receipt row keeps both amounts and the cash receipt's approval number.
            Assert.Equal("25000|15000|" & cashAuth, Scalar("SELECT CONCAT(sn_card, '|', sn_cashyongkumak, '|', sn_cashyongnum) FROM " & sn & " WHERE sn_chart = @chart", p))
            ' The receipt picked from its list, each approval cancelled (승인내역 tab's 승인취소): the rows marked, the amounts moved to cash.
            Dim pick = Sub() f.GetType().GetMethod("yongsuLoadStart", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {0})
            pick()
            ' The card cancel asks for confirmation, answered Yes.
            Answering(Press("Yes"), Sub() Click(f, "cmdCardCancel_Click"))
            ' The card row is read as cancel flag and previous approval number: 1 and the original
            ' approval.
            Assert.Equal("1|" & cardAuth, Scalar("SELECT CONCAT(ca_cancel, '|', ca_prevauthnum) FROM card WHERE ca_chart = @chart", p))
            pick()
            ' The cash cancel can show a dialog with a text box, answered OK, and a question,
            ' answered Yes.
            Answering(Sub(d) If Find(Of TextBox)(d).Any() Then Press("OK")(d) Else Press("Yes")(d), Sub() Click(f, "cmdCashCancel_Click"))
            ' Ordered by cancel flag there are two cash rows: the original, marked 1 and carrying
            ' its approval, and a new row flagged 2 with no previous number.
            Assert.Equal("1|" & cashAuth & ",2|", Scalar("SELECT GROUP_CONCAT(ca_cancel, '|', ca_prevauthnum ORDER BY ca_cancel) FROM cash WHERE ca_chart = @chart", p))
            ' Both approvals move into sn_cash: 25,000 + 15,000 = 40,000, with card and cash
            ' receipt back to 0.
            Assert.Equal("0|0|40000", Scalar("SELECT CONCAT(sn_card, '|', sn_cashyongkumak, '|', sn_cash) FROM " & sn & " WHERE sn_chart = @chart", p))
        Finally
            f.Close()
            ' Setup99 is shared state, so it is restored even when an assert failed.
            WSREC.Setup99 = setup99
            Leave("T83AU")
            ' The st and sl rows are deleted before the sn rows, because their subqueries find
            ' them through sn_chart.
            For Each q In {"DELETE FROM trusttreatment WHERE tt_chart = @chart", "DELETE FROM trustlist WHERE tl_chart = @chart",
                           "DELETE FROM card WHERE ca_chart = @chart", "DELETE FROM cash WHERE ca_chart = @chart",
                           "DELETE FROM cardlog WHERE ca_chart = @chart", "DELETE FROM cashlog WHERE ca_chart = @chart",
                           "DELETE FROM st" & Now.Year & " WHERE st_snauto IN (SELECT sn_auto FROM " & sn & " WHERE sn_chart = @chart)",
                           "DELETE FROM sl" & Now.Year & " WHERE sl_snauto IN (SELECT sn_auto FROM " & sn & " WHERE sn_chart = @chart)",
                           "DELETE FROM " & sn & " WHERE sn_chart = @chart", "DELETE FROM snlog" & Now.Year & " WHERE sn_chart = @chart"}
                DpExecute(myCon, q, p, WSREC.DBDir)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ADiscountReasonRegisteredFromTheReceiptAppearsInItsCombo()
        Start()
        Dim p = New With {.code = "2383"}
        ' Rows with the code are removed first, so the registration starts from a list without it.
        DpExecute(myCon, "DELETE FROM kt WHERE kt_code = @code", p, WSREC.DBDir)
        Dim frm As New frmYongsu
        Try
            frm.Show() : Application.DoEvents()
            Dim sheet As SheetView = frm.sprKumak.ActiveSheet
            ' The button cell is addressed by the row named 할인사유 and the column named 적요.
            Dim row As Integer = sheet.Rows("할인사유").Index, col As Integer = sheet.Columns("적요").Index
            Dim added = Sub(f As Form)
                            Find(Of DataGridView)(f).Single().Rows.Add("83", "T83할인", "5")
                            Find(Of Button)(f).Single(Function(b) b.Text.StartsWith("저장")).PerformClick()
                            f.Close()
                        End Sub
            ' The registration dialog, the one with a grid, gets the row 83, T83할인, 5 and is saved
            ' and closed; any other dialog is answered OK.
            Answering(Sub(f) If Find(Of DataGridView)(f).Any() Then added(f) Else Press("OK")(f),
                      Sub() frm.GetType().GetMethod("sprKumak_ButtonClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {Nothing, New EditorNotifyEventArgs(row, col)}))
            Dim combo = TryCast(sheet.Cells(row, sheet.Columns("양방").Index).CellType, CellType.ComboBoxCellType)
            ' The new reason appears in the 양방 cell's combo as code and name joined by a space.
            Assert.Contains("83 T83할인", combo.Items)
        Finally
            frm.Close()
            DpExecute(myCon, "DELETE FROM kt WHERE kt_code = @code", p, WSREC.DBDir)
        End Try
    End Sub

    ' An admission of chart T83xx from the 1st of this month (it, ich, wj), for the screens that open one.
    Private Shared Sub Admit(chart As String)
        Dim p = New With {chart, .ibymd = Format(Now, "yyyyMM") & "01"}
        ' Leave removes earlier rows of the chart first, so the insert starts clean.
        Leave(chart)
        DpExecute(myCon, "INSERT INTO it (it_chart, it_ibymd, it_fymd, it_suname, it_sex, it_birthday, it_bscode, it_jinchal, it_gubun) VALUES (@chart, @ibymd, @ibymd, '시험환자', '1', '19500101', '101', '01', '1')", p, WSREC.DBDir)
        ' LAST_INSERT_ID ties the coverage row to the it row just inserted.
        DpExecute(myCon, "INSERT INTO ich (ch_chart, ch_ibymd, ch_itauto, ch_saup, ch_yuhyung, ch_kwamok, ch_jabo, ch_startymd) VALUES (@chart, @ibymd, LAST_INSERT_ID(), '01', '04', '01', '0', @ibymd)", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_suname, wj_sex, wj_birthday) VALUES (@chart, '시험환자', '1', '19500101')", p, WSREC.DBDir)
    End Sub

    Private Shared Sub Leave(chart As String)
        ' Each string ends with the chart column, so " = @chart" completes its WHERE.
        For Each t In {"it WHERE it_chart", "ich WHERE ch_chart", "wj WHERE wj_chart"}
            DpExecute(myCon, "DELETE FROM " & t & " = @chart", New With {chart}, WSREC.DBDir)
        Next
    End Sub

    <Fact>
    Public Sub TheInstitutionSearchOfTheTrustScreenFillsItsInstitution()
        Start()
        Dim p = New With {.code = "T83"}, ymd As String = Format(Now, "yyyyMMdd")
        Admit("T83TR")
        DpExecute(myCon, "DELETE FROM dp WHERE dp_gubun = '04' AND dp_code = @code", p, WSREC.DBDir)
        ' An institution row with gubun '04', its name starting with the text the search dialog
        ' types below.
        DpExecute(myCon, "INSERT INTO dp (dp_gubun, dp_code, dp_myung, dp_yoyangkiho) VALUES ('04', @code, 'T83요양기관', '99998301')", p, WSREC.DBDir)
        Dim usr As New userRecord, frm As frmTrustTreatment = Nothing
        modStart.SignIn("admin", usr)
        Try
            ' TrustScreen opens the trust screen for the admission, from the first of the month to
            ' today.
            frm = modStart.TrustScreen(usr, "T83TR", Format(Now, "yyyyMM") & "01", ymd)
            frm.Show() : Application.DoEvents()
            Answering(Sub(f)
                          ' The dialog's only text box, grid and button are used: the name is
                          ' typed, the first row selected and the button pressed.
                          Find(Of TextBox)(f).Single().Text = "T83요양"
                          Dim grd = Find(Of DataGridView)(f).Single()
                          grd.CurrentCell = grd.Rows(0).Cells(0)
                          Find(Of Button)(f).Single().PerformClick()
                      End Sub, Sub() Click(frm, "btnDpCode_Click"))
            ' Picking the institution sets the combo's selected value to its code.
            Assert.Equal("T83", pelnodexModCommon.csCombo.SelectedValue(frm.cmbDpCode, 0))
        Finally
            frm?.Close()
            Leave("T83TR")
            DpExecute(myCon, "DELETE FROM dp WHERE dp_gubun = '04' AND dp_code = @code", p, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub TheStatementOfChargesOpensFromTheReceiptScreen()
        Start()
        Dim db As String = WSREC.DBDir, ymd As String = Format(Now, "yyyyMMdd"), sn As String = "sn" & Now.Year, sl As String = "sl" & Now.Year
        Admit("T83AD")
        ' True creates the year tables if missing, so the inserts below have a table to go into.
        TableExist(myCon, "", db, sn, True) : TableExist(myCon, "", db, sl, True)
        Dim usr As New userRecord, frm As Form = Nothing, detail As Form = Nothing
        modStart.SignIn("admin", usr)
        Try
            DpExecute(myCon, "INSERT INTO " & sn & " (sn_saup, sn_weibgu, sn_chart, sn_yuhyung, sn_ymd, sn_etc6) VALUES ('01', '1', 'T83AD', '04', @ymd, '')", New With {ymd}, db)
            ' LAST_INSERT_ID gives the receipt's sn_auto, linking this detail line to it.
            DpExecute(myCon, "INSERT INTO " & sl & " (sl_snauto, sl_seq, sl_yscode, sl_kumak, sl_bonkumak) VALUES (LAST_INSERT_ID(), 1, 'AA157', 12000, 3600)", Nothing, db)
            modPaymentBatchWork.callAccounting(usr, "01", "1", "T83AD", "04", "01", Format(Now, "yyyyMM") & "01", ymd)
            ' callAccounting opens frmYongsu for the admission; Single requires exactly one open.
            frm = Application.OpenForms.OfType(Of frmYongsu).Single()
            Application.DoEvents()
            Click(frm, "btnAccountDetail_Click")
            detail = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "진료비내역서")
            Assert.Contains("T83AD 시험환자", Find(Of Label)(detail).Single().Text)
            ' The total is the detail line's 12,000, with its patient share of 3,600.
            Assert.Contains("합계 12,000 (본인부담 3,600", Find(Of Label)(detail).Single().Text)
            detail.Close()
            ' The batch screen's 조회 ▾ 진료비세부내역서, for the admission's period (its discharge day "" = today).
            modPaymentBatchWork.callAccountDetail(usr, "01", "1", "T83AD", "04", Format(Now, "yyyyMM") & "01", "")
            detail = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "진료비내역서")
            ' The one detail row is the single sl line inserted above.
            Assert.Equal(1, Find(Of DataGridView)(detail).Single().Rows.Count)
        Finally
            detail?.Close() : frm?.Close()
            Leave("T83AD")
            ' sl rows are deleted through their join with sn before the sn rows themselves.
            DpExecute(myCon, "DELETE " & sl & " FROM " & sl & " JOIN " & sn & " ON sl_snauto = sn_auto WHERE sn_chart = 'T83AD'", Nothing, db)
            DpExecute(myCon, "DELETE FROM " & sn & " WHERE sn_chart = 'T83AD'", Nothing, db)
        End Try
    End Sub

    <Fact>
    Public Sub TheMediHomeListSendsThePaymentSMSOfTheRowsTicked()
        Start()
        Dim p = New With {.chart = "T83MH", .ymd = Format(Now, "yyyyMMdd"), .ibymd = Format(Now, "yyyyMM") & "01"}
        Admit("T83MH")
        DpExecute(myCon, "DELETE FROM mhmessage WHERE mm_chart = @chart", p, WSREC.DBDir)
        ' The subquery links the batch row to the admission. snb_restkumak, 50,000, is the amount
        ' the message must carry.
        DpExecute(myCon, "INSERT INTO snbatch (snb_itauto, snb_chart, snb_suname, snb_jinchal, snb_ymd, snb_ibymd, snb_fymd, snb_lymd, snb_check, snb_dc, snb_restkumak) VALUES ((SELECT it_auto FROM it WHERE it_chart = @chart), @chart, '시험환자', '01', @ymd, @ibymd, @ibymd, @ymd, '0', '', 50000)", p, WSREC.DBDir)
        Dim frm As New frmPaymentBatchMHsmsList
        Try
            frm.Show() : Application.DoEvents()
            frm.chkQR.Checked = False
            Dim sheet = frm.sprSnB.Sheets(0)
            ' The row is found by chart, and its "C" cell ticked, so only this row is sent.
            Dim row As Integer = Enumerable.Range(0, sheet.RowCount).Single(Function(r) pelnodexModComSpread.modComSpread.CellX(sheet, r, "차트번호").Value & "" = "T83MH")
            pelnodexModComSpread.modComSpread.CellX(sheet, row, "C").Value = True
            Click(frm, "btnSend_Click")
            ' mm_text is '|'-separated. SUBSTRING_INDEX(..., 3) keeps the first three fields, and
            ' the nested pair takes field 6, expected 50000.
            Assert.Equal("MHMidSunapSMSsend|시험환자|1|01|50000", Scalar("SELECT CONCAT(mm_kind, '|', SUBSTRING_INDEX(mm_text, '|', 3), '|', SUBSTRING_INDEX(SUBSTRING_INDEX(mm_text, '|', 6), '|', -1)) FROM mhmessage WHERE mm_chart = @chart", p))
        Finally
            frm.Close()
            Leave("T83MH")
            ' snbatch and mhmessage rows are removed by chart along with the admission.
            DpExecute(myCon, "DELETE FROM snbatch WHERE snb_chart = @chart", p, WSREC.DBDir)
            DpExecute(myCon, "DELETE FROM mhmessage WHERE mm_chart = @chart", p, WSREC.DBDir)
        End Try
    End Sub

End Class

Imports System.Reflection
Imports FarPoint.Win.Spread
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' The modules loaded by file name, reached as the screens and modBill reach them.
Public Class PluginScreenTests

    ' Runs the handler a screen's button or menu item runs on a click.
    Private Shared Sub Click(frm As Form, handler As String)
        frm.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})
    End Sub

    ' Answers a message box with its button text.
    Private Shared Function Press(text As String) As Action(Of Form)
        Return Sub(f) Find(Of Button)(f).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    <Fact>
    Public Sub TheCardListMenuOfTheBatchScreenListsTheDaysCardAndCashReceiptRows()
        Start()
        Dim p = New With {.ymd = Format(Now, "yyyyMMdd"), .chart = "T83CL"}
        DpExecute(myCon, "INSERT INTO card (ca_ymd, ca_number, ca_cancel, ca_chart, ca_suname, ca_amount, ca_authnum) VALUES (@ymd, 98301, '0', @chart, '카드', 15000, 'T83A1')", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO cash (ca_gubun, ca_ymd, ca_number, ca_cancel, ca_chart, ca_suname, ca_kumak, ca_authnum) VALUES ('0', @ymd, 98301, '0', @chart, '현금', 7000, 'T83A2')", p, WSREC.DBDir)
        Dim usr As New userRecord, work As Form = Nothing
        modStart.SignIn("admin", usr)
        Try
            work = modStart.OpenScreen(New List(Of String), usr)
            work.Show() : Application.DoEvents()
            Click(work, "btnCardList_Click")
            Dim frm = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "카드 / 현금영수증 내역")
            Dim dt As DataTable = Find(Of DataGridView)(frm).Single().DataSource
            Assert.Equal({"카드|15000|T83A1", "현금영수증|7000|T83A2"}, dt.Select("차트 = 'T83CL'").Select(Function(r) r("구분") & "|" & r("금액") & "|" & r("승인번호")).OrderBy(Function(x) x))
            frm.Close()
        Finally
            work?.Close()
            DpExecute(myCon, "DELETE FROM card WHERE ca_chart = @chart", p, WSREC.DBDir)
            DpExecute(myCon, "DELETE FROM cash WHERE ca_chart = @chart", p, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub ACardAndACashReceiptPaymentAreApprovedStoredAndCancelledThroughModBill()
        Start()
        Dim ymd As String = Format(Now, "yyyyMMdd"), p = New With {.chart = "T83AU"}
        Dim sn As New snRecord
        sn.Initialize()
        sn.Saup = "01" : sn.Weibgu = "1" : sn.Chart = "T83AU" : sn.Yuhyung = "04" : sn.Jinchal = "01" : sn.Ymd = ymd : sn.Number = 98302
        sn.Card = 30000 : sn.CashYongKumak = 11000 : sn.cashAuth = 1 : sn.sinbunNum = "0100001234"
        With sn.cardR
            .Ymd = ymd : .Cancel = "0" : .Saup = sn.Saup : .Weibgu = sn.Weibgu : .Chart = sn.Chart : .Yuhyung = sn.Yuhyung : .Jinchal = sn.Jinchal : .Amount = 30000 : .Halbu = "00"
        End With
        With sn.cashR
            .Gubun = "0" : .Ymd = ymd : .Cancel = "0" : .Saup = sn.Saup : .Weibgu = sn.Weibgu : .Chart = sn.Chart : .Yuhyung = sn.Yuhyung : .Jinchal = sn.Jinchal
            .Kumak = 11000 : .Vat = 1000 : .Fymd = ymd : .Lymd = ymd : .vanGu = WSREC.Setup95
        End With
        Try
            ' Saving a receipt: the approvals (saveTable's order), then the rows they are stored in.
            Assert.True(modBill.cashAuthSend(sn, True))
            Assert.True(modBill.cardAuthSend(sn))
            modBill.cashTableInsert(sn) : modBill.cardTableInsert(sn)
            Dim cardAuth As String = sn.cardR.AuthNum, cashAuth As String = sn.cashR.AuthNum
            Assert.NotEqual("", cardAuth) : Assert.NotEqual("", cashAuth)
            Assert.Equal("0|" & cardAuth & "|30000", Scalar("SELECT CONCAT(ca_cancel, '|', ca_authnum, '|', ca_amount) FROM card WHERE ca_chart = @chart", p))
            Assert.Equal("0|" & cashAuth & "|11000", Scalar("SELECT CONCAT(ca_cancel, '|', ca_authnum, '|', ca_kumak) FROM cash WHERE ca_chart = @chart", p))
            ' Deleting it (frmYongsu): each approval cancelled with its number, the rows marked.
            Assert.True(modBill.cardAuthCancel(sn, "", True))
            Assert.Equal("1|" & cardAuth, Scalar("SELECT CONCAT(ca_cancel, '|', ca_prevauthnum) FROM card WHERE ca_chart = @chart", p))
            Assert.True(modBill.cashAuthCancel(sn, "", True))
            Assert.Equal("1|" & cashAuth & ",2|", Scalar("SELECT GROUP_CONCAT(ca_cancel, '|', ca_prevauthnum ORDER BY ca_cancel) FROM cash WHERE ca_chart = @chart", p))
        Finally
            DpExecute(myCon, "DELETE FROM card WHERE ca_chart = @chart", p, WSREC.DBDir)
            DpExecute(myCon, "DELETE FROM cash WHERE ca_chart = @chart", p, WSREC.DBDir)
            DpExecute(myCon, "DELETE FROM cardlog WHERE ca_chart = @chart", p, WSREC.DBDir)
            DpExecute(myCon, "DELETE FROM cashlog WHERE ca_chart = @chart", p, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub ADiscountReasonRegisteredFromTheReceiptAppearsInItsCombo()
        Start()
        Dim p = New With {.code = "2383"}
        DpExecute(myCon, "DELETE FROM kt WHERE kt_code = @code", p, WSREC.DBDir)
        Dim frm As New frmYongsu
        Try
            frm.Show() : Application.DoEvents()
            Dim sheet As SheetView = frm.sprKumak.ActiveSheet
            Dim row As Integer = sheet.Rows("할인사유").Index, col As Integer = sheet.Columns("적요").Index
            Dim added = Sub(f As Form)
                            Find(Of DataGridView)(f).Single().Rows.Add("83", "T83할인", "5")
                            Find(Of Button)(f).Single(Function(b) b.Text.StartsWith("저장")).PerformClick()
                            f.Close()
                        End Sub
            Answering(Sub(f) If Find(Of DataGridView)(f).Any() Then added(f) Else Press("OK")(f),
                      Sub() frm.GetType().GetMethod("sprKumak_ButtonClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {Nothing, New EditorNotifyEventArgs(row, col)}))
            Dim combo = TryCast(sheet.Cells(row, sheet.Columns("양방").Index).CellType, CellType.ComboBoxCellType)
            Assert.Contains("83 T83할인", combo.Items)
        Finally
            frm.Close()
            DpExecute(myCon, "DELETE FROM kt WHERE kt_code = @code", p, WSREC.DBDir)
        End Try
    End Sub

End Class

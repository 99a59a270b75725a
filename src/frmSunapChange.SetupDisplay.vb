' Shows an existing payment record in a change form and saves the changed payment. firstSetting
' must run first: it reads the record into _originalRecord, fills the combo boxes, and then fills
' the patient fields and both amount grids from that record. The patient fields depend on comboSet
' having run, because injukDisplay searches cmbSunapgu's items. On save, the record goes through
' changeTypeSet, sunapChange and optional printing, and the form closes only if every step
' succeeds.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmSunapChange
    Inherits DevComponents.DotNetBar.OfficeForm

    '최초 준비
    Function firstSetting(ByVal snAuto As Double, ByVal snYmd As String) As Boolean
        ' If the record cannot be read, this returns False before any control is filled, so the
        ' caller should not show the form.
        If sunapTableRead(snAuto, snYmd, _originalRecord, "", "", "", False, True) = False Then
            Return False
        End If
        ' The third character of Setup99, in either case, decides whether the manual card option
        ' is shown.
        If UCase(Mid(WSREC.Setup99, 3, 1)) = "Y" Then
            chkCardManual.Visible = True
        End If
        SpreadSetCursor(Me)
        comboSet()
        injukDisplay(_originalRecord)
        ' Both grids start with the same stored amounts. onAfter is left False, so "수납확인" shows
        ' the stored user name in each.
        kumakDisplay(sprBefore, _originalRecord)
        kumakDisplay(sprAfter, _originalRecord)
        Return True
    End Function
    '콤보박스 설정
    Private Sub comboSet()
        bankComboSet(cmbBank)
        SunapComboSet(cmbSunapgu, _originalRecord.Weibgu, True)
        ' When Weibgu is "2", the type is forced to "1" and locked. injukDisplay later changes it
        ' only if the stored type is found in the list.
        If Trim(_originalRecord.Weibgu) = "2" Then
            cmbSunapgu.SelectedValue = "1" : cmbSunapgu.Enabled = False
        End If
        bankComboSet(cmbBank)
        MagamComboSet(cmbMagamgu)
        With Me.sprAfter.ActiveSheet
            ' Both reason cells sit in the "금액" column of their own rows, with code groups "23"
            ' for discounts and "24" for unpaid amounts.
            sayuComboSet(sprAfter, .Rows("할인사유").Index, .Columns("금액").Index, "23")
            sayuComboSet(sprAfter, .Rows("미수사유").Index, .Columns("금액").Index, "24")
        End With
    End Sub
    '환자인적사항에 보여줌
    Private Sub injukDisplay(ByVal osnR As snRecord)
        Dim strPCode As String = "", strWCode As String = ""
        Dim strCheckNO As String
        txtChart.Text = osnR.Chart
        txtYuhyung.Text = osnR.Yuhyung
        txtSuname.Text = osnR.Suname
        ' Sex and age come from billR, which sunapChange doesn't hand over: read from the patient.
        billR.Sex = sexSeek(wjJuminSeek(osnR.Chart)) : billR.Age = myVal(Strings.Left(NaiGaesan(osnR.Ymd, wjJuminSeek(osnR.Chart)), 3))
        txtSex.Text = billR.Sex & "/" & billR.Age
        txtSaup.Text = osnR.Saup & " 사업자"
        If Trim(osnR.Weibgu) = "1" Then
            optIb.Checked = True
        Else
            optWe.Checked = True
        End If
        txtJinchal.Text = osnR.Jinchal & " " & doctorNameSeek(osnR.Jinchal, osnR.Ymd)
        txtNumber.Text = osnR.Number
        txtTerm.Text = Format(myVal(osnR.Fymd), "0000-00-00") & " ~ " & Format(myVal(osnR.Lymd), "0000-00-00")
        ' The pickers take text in their own short-date form (ko-KR yyyy-MM-dd), as Mono parses it exactly.
        SunapDatePicker.Text = Format(myVal(osnR.Ymd), "0000-00-00")
        ' The stored type is shown (an outpatient refund stays "5"). An outpatient type that is not
        ' listed keeps the "1" fixed by comboSet, as the combo is disabled there.
        Dim lngFind As Integer = cmbSunapgu.FindString(osnR.sunapGu)
        ' FindString matches the start of an item's text and returns -1 when nothing matches.
        If lngFind >= 0 Then
            cmbSunapgu.SelectedIndex = lngFind
        ElseIf Trim(osnR.Weibgu) <> "2" Then
            cmbSunapgu.SelectedIndex = -1
        End If
        With cmbMagamgu
            ' The closing type is locked to "2 정  상" unless the business's kSetup10 is "M" or
            ' Setup173 is "Y".
            If UCase(WKSREC(osnR.Saup).kSetup10) <> "M" And UCase(WSREC.Setup173) <> "Y" Then
                .Text = "2 정  상"
                .Enabled = False
            Else
                .Text = osnR.magamGu & " " & CodeMyungSeek("마감구분", osnR.magamGu, False, "", False)
            End If
        End With
        ' Bank details are filled only for a positive deposit amount. Otherwise the bank date
        ' defaults to the receipt date.
        If osnR.tjR.inKumak > 0 Then
            chkBank.Checked = True
            cmbBank.Text = bankNameSeek(osnR.Tongjang)
            dtpBankDate.Text = Format(myVal(osnR.tjR.inDate), "0000-00-00")
            txtPerson.Text = osnR.tjR.inName
        Else
            dtpBankDate.Text = Format(myVal(osnR.Ymd), "0000-00-00")
        End If
        ' A stored cash-receipt approval number means the stored ID number and codes are used.
        ' Without one, the number is looked up by chart, with the two code variables passed to
        ' wjCheckNoSeek.
        If Trim(osnR.cashR.AuthNum) <> "" Then
            strCheckNO = Trim(osnR.cashR.Jumin)
            strPCode = Trim(osnR.cashR.cashYongGubun)
            strWCode = Trim(osnR.cashR.spinYn)
            txtAuthNum.Text = osnR.cashR.AuthNum
        Else
            strCheckNO = wjCheckNoSeek(osnR.Chart, strPCode, strWCode)
        End If
        ' A code of "1" selects the second option of each cash-receipt group. Any other value
        ' leaves the form's default choice.
        If Trim(strPCode) = "1" Then
            optCashGubun1_2.Checked = True
        End If
        If Trim(strWCode) = "1" Then
            optCashGubun2_2.Checked = True
        End If
        txtCheckNO.Text = strCheckNO
        ' Card fields are filled only when a card approval number is stored.
        If Trim(osnR.cardR.AuthNum) <> "" Then
            txtCardNm.Text = osnR.cardR.cardNm
            txtCardAuth.Text = osnR.cardR.AuthNum
            txtHalbu.Text = osnR.cardR.Halbu
        End If
        txtChamgoB.Text = osnR.Chamgo
        txtChamgoA.Text = osnR.Chamgo
    End Sub
    '금액을 표시
    Private Sub kumakDisplay(ByVal sprObj As FarPoint.Win.Spread.FpSpread, ByVal osnR As snRecord, Optional onAfter As Boolean = False)
        Dim sheet As FarPoint.Win.Spread.SheetView = sprObj.ActiveSheet
        ' CellX finds each cell by its row label and column label, so every label used here must
        ' exist in both grids.
        CellX(sheet, "진료총액", "금액").Value = osnR.ChongKumak
        CellX(sheet, "환자부담", "금액").Value = osnR.boninKumak
        CellX(sheet, "장애인의료비", "금액").Value = osnR.JangKumak
        CellX(sheet, "지원금", "금액").Value = osnR.jiwonKumak
        CellX(sheet, "카드", "금액").Value = osnR.Card
        CellX(sheet, "현금영수증", "금액").Value = osnR.CashYongKumak
        CellX(sheet, "현금", "금액").Value = osnR.Cash
        CellX(sheet, "계", "금액").Value = osnR.snKumak
        CellX(sheet, "할인금액", "금액").Value = osnR.dcKumak
        CellX(sheet, "할인사유", "금액").Text = osnR.DcSayu & " " & ktMyungSeek("23" & osnR.DcSayu)
        CellX(sheet, "미수금액", "금액").Value = osnR.misuKumak
        CellX(sheet, "미수사유", "금액").Text = osnR.MisuSayu & " " & ktMyungSeek("24" & osnR.MisuSayu)
        CellX(sheet, "영수금액", "금액").Value = osnR.wonSunapKumak

        ' When onAfter is True, the current USERNAME is shown instead of the user stored with the
        ' record.
        CellX(sheet, "수납확인", "금액").Value = If(onAfter = True, USERNAME, osnR.Username)

        CellX(sheet, "공급가액", "금액").Value = osnR.gongKumak
        CellX(sheet, "부가세액", "금액").Value = osnR.vatKumak
        ' This is the total settled. For example, 계 10000, discount 2000, unpaid 3000 and notNapbu
        ' 0 give 15000.
        CellX(sheet, "수납금액", "금액").Value = osnR.snKumak + osnR.dcKumak + osnR.misuKumak + osnR.notNapbu
        CellX(sheet, "기수납액", "금액").Value = osnR.kiTotal
        ' The remaining amount shows the same value as 환자부담.
        CellX(sheet, "남은금액", "금액").Value = osnR.boninKumak
        sheet = Nothing
    End Sub
    Private Sub chkBank_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBank.CheckedChanged
        If chkBank.Checked = True Then
            grpBank.Enabled = True
        Else
            grpBank.Enabled = False
        End If
    End Sub
    Private Sub chkChange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If chkChange.Checked = True Then
            txtCheckNO.Enabled = True
        Else
            txtCheckNO.Enabled = False
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' If changeTypeSet or sunapChange returns False, the method exits without printing or
        ' closing, so the form stays open.
        Dim osnR As snRecord = _originalRecord
        If changeTypeSet(osnR, 3) = False Then
            Exit Sub
        End If
        ' The record is handed over with change type "5". Printing uses the same osnR after
        ' sunapChange has finished with it.
        If sunapChange(osnR, "5") = False Then
            Exit Sub
        End If
        If chkPrint.Checked = True Then
            Call printSet(osnR, 0, 0, 0, 0, False, "", False)
        End If
        Me.Close()
    End Sub
End Class

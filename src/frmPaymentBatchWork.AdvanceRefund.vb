' Handles deposit and advance work for the payment batch form, all keyed on the currently selected
' chart in _chartInfo. Double-clicking the advance amount box finds the date span of open deposit
' rows in snbatchmoney and opens a list form over that span. Double-clicking the advance label
' refunds the whole shown amount through 선납금환불, which builds a payment record, passes it to
' youngsuCall and, only on success, records the outflow and refreshes the box. The rest keeps the
' bank amount in step with the cash boxes and opens related forms and reports.
Imports pelnodexModCommon

Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Per-chart fields, with itAuto used as the numeric key that pairs with the chart in queries
    ''' and in the refund record.
    ''' </summary>
    Private Structure snChartInfoRecord
        Dim itAuto As Double
        Dim Check As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Suname As String
        Dim Sex As String
        Dim Age As String
        Dim Ibymd As String
        Dim bsCode As String
        Dim Jumin As String

        Dim checkNO As String
        Dim cashYongGubun As String
        Dim sPinYn As String

        Dim Teymd As String

        Dim depositKumak As Double
        Dim advanceKumak As Double
        Dim restKumak As Double

        Dim careRest As Double

        Dim itChamgo As String

        Dim Jongbl As String
    End Structure

    Private Structure PrintRecord
        Dim Num As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Suname As String
        Dim Jongbl As String
        Dim Sex As String
        Dim BsCode As String
        Dim Kumak As Double
        Dim YoungsuName As String

        Dim Header As String

        Dim ListMemo As List(Of String)
        Dim Logo As Image
    End Structure

    ''' <summary>
    ''' Amount breakdown for one payment, kept as Double values.
    ''' </summary>
    Private Structure snKumakRecord
        Dim orestKumak As Double

        Dim snKumak As Double
        Dim cashKumak As Double
        Dim cashYongKumak As Double
        Dim cardKumak As Double

        Dim dcKumak As Double
        Dim restKumak As Double
        Dim advanceRest As Double

        Dim advanceMinusKumak As Double
        Dim sdcKumak As Double
    End Structure

    Private Sub txtAdvanceKumak_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtAdvanceKumak.DoubleClick
        ' Without a selected chart nothing is queried and no list opens.
        If _chartInfo.Chart = "" Then Exit Sub

        Dim SqlStr As String
        Dim dt As DataTable

        Dim dList As List(Of String) = New List(Of String)

        SqlStr = " SELECT snbm_ymd FROM snbatchmoney "
        SqlStr += " WHERE snbm_section = '0' "
        SqlStr += " AND snbm_kind = '1' "
        ' Backslashes and single quotes are doubled so the chart value stays inside the quoted SQL
        ' literal.
        SqlStr += " AND snbm_chart = '" & Replace(Replace(_chartInfo.Chart, "\", "\\"), "'", "''") & "'"
        SqlStr += " AND snbm_itauto = " & _chartInfo.itAuto
        ' Only rows that still have a positive remaining deposit and whose snbm_dc is not '1' are
        ' counted.
        SqlStr += " AND snbm_depositrest > 0 "
        SqlStr += " AND snbm_dc <> '1' "
        dt = modCommon.My_SELECT(myCon, SqlStr, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dsRow As DataRow In dt.Rows
                Dim cYmd As String = Trim(dsRow("snbm_ymd") & "")
                ' Stored dates are digit strings; formatting them as 0000-00-00 gives
                ' dash-separated text, and any value that does not form a real date, such as an
                ' empty one that becomes all zeros, is skipped.
                If IsDate(Format(Val(cYmd), "0000-00-00")) Then
                    dList.Add(Format(Val(cYmd), "0000-00-00"))
                End If
            Next
        End If
        dt = Nothing

        If dList.Count > 0 Then
            ' Because the text is in year-month-day order, the string minimum and maximum are also
            ' the earliest and latest dates.
            Dim sDate As String = dList.Min
            Dim eDate As String = dList.Max

            Dim pForm As New frmPaymentBatchAdvanceList(_currentUser)
            With pForm
                .txtChart.Text = _chartInfo.Chart
                .dtpSymd.Value = sDate
                .dtpEymd.Value = eDate
                ' The form is shown with its chart and date range already set, and then ListLoad
                ' fills it.
                .Show()
                .ListLoad()
            End With
        End If
    End Sub

    Private Sub cmbSunapgu_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSunapgu.TextChanged
        ' Ignored until the form has finished loading; payment code 5 unchecks and locks the
        ' advance-minus option, and every other code unlocks it without changing its check.
        If FormLoadChk = False Then Exit Sub
        Select Case Strings.Left(cmbSunapgu.Text, 1)
            Case "5"
                chkAdvanceMinus.Checked = False
                chkAdvanceMinus.Enabled = False
            Case Else
                chkAdvanceMinus.Enabled = True
        End Select
    End Sub

    Private Sub CheckCare()
        ' Only a setting of Y, in any letter case, hides the column; any other value leaves it as
        ' it is.
        If UCase(WSREC.Setup251) = "Y" Then
            With sprList.ActiveSheet
                .Columns("케어미납금").Visible = False
            End With
        Else

        End If
    End Sub

    '선납금환불
    Friend Function 선납금환불(Kumak As Double) As Boolean
        Dim snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord

        snR = New pelnodexCalculateStructure.clsCalculateStructure.snRecord
        snR.jobGubun = 12
        ' Yes gives btnGubun 2 and No gives 3, per the inline notes.
        If modCommon.Msg("영수증을 출력하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.Yes Then
            snR.btnGubun = 2 '영수증 미리보기 출력
        Else
            snR.btnGubun = 3 '영수증 출력 안 함
        End If
        snR.Saup = _chartInfo.Saup
        snR.Weibgu = "1" '외/입원 구분
        snR.Chart = _chartInfo.Chart
        snR.Suname = _chartInfo.Suname
        snR.Yuhyung = _chartInfo.Yuhyung
        snR.Jinchal = _chartInfo.Jinchal
        snR.bsCode = _chartInfo.bsCode
        snR.Ymd = Format(SettlementDateInput.Value, "yyyyMMdd") '수납일자 
        snR.sunapGu = "5" '수납구분
        snR.magamGu = "2" '마감구분(0:일마감 미완료, 1:일마감, 2:최종마감, 3:진행중인 마감)
        snR.Jymd = _chartInfo.Ibymd '마감일자 
        snR.jAuto = _chartInfo.itAuto '접수 Auto
        snR.Cash = Kumak '수납금액

        If snR.sunapGu = "5" Then '선수금 반환..수납금액 환자에게 돌려줌..따라서 -금액
            ' The cash amount is made positive whatever sign the caller passes.
            snR.Cash = Math.Abs(snR.Cash)
        End If

        If snR.sunapGu = "5" Then
            snR.dcKumak = 0
        End If

        Dim MoneyTot As Double
        ' With dcKumak forced to zero, the total is the cash plus any cash-Yong and card amounts
        ' the record already holds.
        MoneyTot = snR.Cash + snR.CashYongKumak + snR.Card + snR.dcKumak
        ' A zero total asks whether to go on, and answering No returns False before anything is
        ' sent.
        If MoneyTot = 0 Then
            If modCommon.Msg("수납할 금액이 없습니다.!!" & vbCrLf & "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                Return False
            End If
        End If

        snR.Username = _currentUser.ID
        snR.Chamgo = "선납금 환불"
        snR.ComputerName = COMNAME
        snR.notNapbu = 0

        Dim cR As modPaymentBatchWork.stbRecord
        cR = New modPaymentBatchWork.stbRecord
        ' The hkR array holds 36 entries (indices 0 to 35), and slR holds a single entry.
        cR.hkR = New pelnodexCalculateStructure.clsCalculateStructure.stSubRecord(35) {}
        Dim slR(0) As modPaymentBatchWork.slbRecord

        ' Start and end dates both equal the payment date, so the record covers one day.
        snR.Symd = snR.Ymd
        snR.Eymd = snR.Ymd
        snR.wonSunapKumak = MoneyTot

        Dim tAuto As Double
        ' If youngsuCall fails, the method returns False and nothing is added to the batch money
        ' data.
        If youngsuCall(snR, cR, slR, _currentUser, tAuto) = False Then
            Return False
        Else
            ' The outflow is recorded with the caller's original Kumak, not the absolute value,
            ' together with the tAuto passed through youngsuCall.
            snbmOutAdd(snR.Ymd, Kumak, tAuto, "1", True)
            ' The box is refilled from depositRestSeek so it shows the remaining balance after the
            ' refund.
            txtAdvanceKumak.Text = modPaymentBatchWork.depositRestSeek("1", _chartInfo.Chart, 0, "", False)
            Return True
        End If

    End Function

    Private Sub lblAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAdvance.DoubleClick
        ' The shown text is parsed with tVal; a refund runs only when the chart has a positive
        ' itAuto, the amount is above zero and the user confirms, and its Boolean result is
        ' ignored.
        Dim Kumak As Double = Convert.ToDouble(modPaymentBatchWork.tVal(txtAdvanceKumak.Text))
        If _chartInfo.itAuto > 0 Then
            If Kumak > 0 Then
                If modCommon.Msg("선납금액을 전부 환불하겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.Yes Then
                    선납금환불(Kumak)
                End If
            End If
        End If
    End Sub

    Private Sub btnMediHomeList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMediHomeList.Click
        Dim pForm As New frmPaymentBatchMHsmsList
        pForm.Show()
    End Sub

    Private Sub SetBankKuamk()
        ' When checked, the bank amount is the sum of the two cash boxes, for example 10000 and
        ' 5000 give "15,000"; text that fails to parse counts as 0, and a zero sum formats as an
        ' empty string.
        If chkBank.Checked Then
            Dim dbl1 As Decimal
            Dim dbl2 As Decimal

            Decimal.TryParse(txtCashKumak.Text, dbl1)
            Decimal.TryParse(txtCashYongKumak.Text, dbl2)
            txtBankKumak.Text = String.Format("{0:#,###}", (dbl1 + dbl2))
        Else
            ' Unchecking clears the bank amount.
            txtBankKumak.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Both cash boxes call the same routine so the bank amount follows every edit.
    ''' </summary>
    Private Sub txtCashKumak_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCashKumak.TextChanged
        SetBankKuamk()
    End Sub

    Private Sub txtCashYongKumak_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCashYongKumak.TextChanged
        SetBankKuamk()
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        Dim sFrm = New frmPaymentBatchSetting
        sFrm.Show()
    End Sub

    Private Sub btnAccounting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccounting.Click, btnAccountDetail.Click, btnPayList.Click
        ' Each of the three report buttons needs a selected chart first.
        If Trim(_chartInfo.Chart) = "" Then
            MsgBox("환자를 선택하세요.!!", MsgBoxStyle.Information, "한 빛 의 료 (주)")
            Exit Sub
        End If

        ' The three buttons share this handler, and the branch is chosen by the trimmed text of
        ' sender.ToString, so text that matches none of the cases does nothing.
        Select Case Trim(sender.ToString)
            Case "영수증"
                '수납창 호출..
                callAccounting(_currentUser, _chartInfo.Saup, _chartInfo.Weibgu, _chartInfo.Chart,
                               _chartInfo.Yuhyung, _chartInfo.Jinchal, _chartInfo.Ibymd, _chartInfo.Teymd)
            Case "진료비세부내역서"
                callAccountDetail(_currentUser, _chartInfo.Saup, _chartInfo.Weibgu, _chartInfo.Chart,
                                  _chartInfo.Yuhyung, _chartInfo.Ibymd, _chartInfo.Teymd)
            Case "진료비납입확인서"
                callPayList(_currentUser, _chartInfo.Chart, _chartInfo.Yuhyung)
        End Select
    End Sub

End Class

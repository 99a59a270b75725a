' Cancels a card payment on an existing receipt and can re-collect a smaller amount through card,
' cash-receipt cash or plain cash. The caller fills SunapRecord (the original receipt) and
' NewSunapRecord (the recalculated one) and then calls firstSetting, which returns False unless
' the original has an Auto key. Then kumakDisplay fills the refund and remaining amounts. The
' text-box handlers keep amounts formatted and balanced. cmdRefund_Click validates the input,
' cancels any card approval or manual slip, and saves a cancellation row. If anything is
' re-collected, it also saves a new receipt row.
Imports MySql.Data.MySqlClient
Imports ThoughtWorks.QRCode.Codec
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread


''' <summary>
''' The form reads both receipt records, which must be set before firstSetting. The refund is
''' derived from NewSunapRecord.snKumak, and the cancellation row is built from SunapRecord.
''' </summary>
Public Class frmAccRefund
    Friend NewSunapRecord As pelnodexCalculateStructure.clsCalculateStructure.snRecord
    Friend SunapRecord As pelnodexCalculateStructure.clsCalculateStructure.snRecord
    Dim kumakChange As Boolean
    Friend billR As New modBill.billRecord
    Dim wjR As pelnodexCalculateStructure.clsCalculateStructure.wjtRecord

    ''' <summary>
    ''' The manual-card checkbox is shown only when the third character of Setup99 is "Y". The
    ''' closing division is chosen from today's date and time.
    ''' </summary>
    Public Function firstSetting() As Boolean
        If SunapRecord.Auto = 0 Then Return False
        If UCase(Mid(WSREC.Setup99, 3, 1)) = "Y" Then chkCardManual.Visible = True
        modComSpread.SpreadSetCursor(Me)
        PaymentDatePicker.Value = Format(Now, "yyyy-MM-dd")
        comboSet()
        magamGubunSetting(SunapRecord.Saup, Format(PaymentDatePicker.Value, "yyyyMMdd"))
        kumakDisplay(SunapRecord)
        TxtSelectALL(txtRefundKumak, txtCardKumak, txtCashYongKumak, txtCashKumak)
        Return True
    End Function

    Private Sub kumakDisplay(osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord)
        Dim rfKumak As Double
        Dim cashYongGubun As String = "", spinYn As String = ""

        ' The refund is what the recalculation owes back, at most the card amount. The Tag holds
        ' it as the upper bound that txtRefundKumak_Leave checks.
        rfKumak = -NewSunapRecord.snKumak
        If rfKumak > osnR.Card Then rfKumak = osnR.Card
        txtPrevKumak.Text = Format(osnR.Card, "#,###")
        txtRefundKumak.Text = Format(rfKumak, "#,###")
        txtRefundKumak.Tag = rfKumak
        txtSnKumak.Text = Format(osnR.Card - rfKumak, "#,###")

        ' The patient's stored ID and options, mapped as checkNOInjukUpdate maps them back.
        txtCheckNO.Text = wjCheckNoSeek(osnR.Chart, cashYongGubun, spinYn)
        If Val(cashYongGubun) = 1 Then optCashGubun1_2.Checked = True Else optCashGubun1_1.Checked = True
        If Val(spinYn) = 1 Then optCashGubun2_1.Checked = True Else optCashGubun2_2.Checked = True
    End Sub

    Private Sub comboSet()
        MagamComboSet(cmbMagamgu)

    End Sub

    ''' <summary>
    ''' The closing times are kept as "HH:mm" text and compared as strings. This works because
    ''' zero-padded times sort in clock order.
    ''' </summary>
    Private Sub magamGubunSetting(Saup As String, Ymd As String)
        Dim nWeek As String

        Dim pMagam As String, sMagam As String, MNow As String
        ' When neither setting enables time-based closing, the second entry is always selected.
        If Not (UCase(WKSREC(Saup).kSetup10) = "M" Or UCase(WSREC.Setup173) = "Y") Then
            cmbMagamgu.SelectedIndex = 1
            Exit Sub
        End If

        ' With vbSunday as the first day, 7 is Saturday. Saturday takes its end time from SMagam
        ' (default 13:00), and other days take theirs from PMagam (default 18:00).
        nWeek = Weekday(CDate(Format(Val(Ymd), "0000-00-00")), vbSunday)
        pMagam = Mid(WSREC.PMagam, 1, 5)
        If Trim(pMagam) = "" Then pMagam = "09:00"

        If nWeek = 7 Then
            sMagam = Mid(WSREC.SMagam, 13, 5)
            If Trim(sMagam) = "" Then sMagam = "13:00"
        Else
            sMagam = Mid(WSREC.PMagam, 7, 5)
            If Trim(sMagam) = "" Then sMagam = "18:00"
        End If

        MNow = Format(Now, "HH:mm")
        ' The index follows the clock. For example, on a weekday at 19:30, "18:00" <= "19:30" <
        ' "24:00" selects index 2. At 08:00 the time is before "09:00", so index 0 is selected.
        ' Anything in between selects index 1.
        If pMagam <= MNow And MNow < sMagam Then
            cmbMagamgu.SelectedIndex = 1
        ElseIf Trim(sMagam) <= MNow And MNow < "24:00" Then
            cmbMagamgu.SelectedIndex = 2
        ElseIf "00:00" <= MNow And MNow < pMagam Then
            cmbMagamgu.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdRefund_Click(sender As Object, e As EventArgs) Handles cmdRefund.Click
        Dim nsdR As New pelnodexCalculateStructure.clsCalculateStructure.snRecord
        Dim rsCard As Double
        Dim rfKumak As Double
        Dim Temp As Double
        Dim ymd As String
        Dim tblName As String
        Dim magamgu As String = ""
        Dim cardKumak As Double
        Dim cashYongKumak As Double
        Dim cashKumak As Double
        Dim totalKumak As Double
        Dim cashAuth As Integer = 0
        Dim AnswerDonation As Integer
        Dim CashType As String = ""
        Dim CashGubun As String = ""
        Dim sinbunNum As String = ""
        Dim wonSunapStr As String


        ' Reloads the cash, card and unpaid sub-records of the original receipt. This gives the
        ' card-cancel step below the current approval data.
        SunapRecord.cashExist = cashReadFromChart(SunapRecord.Ymd, SunapRecord.Number, "0", SunapRecord.sunapGu, SunapRecord.Saup, SunapRecord.Weibgu, SunapRecord.Chart, SunapRecord.Yuhyung, SunapRecord.Jinchal, SunapRecord.cashR)
        SunapRecord.cardExist = cardReadFromChart(SunapRecord.Ymd, SunapRecord.Number, "0", SunapRecord.sunapGu, SunapRecord.Saup, SunapRecord.Weibgu, SunapRecord.Chart, SunapRecord.Yuhyung, SunapRecord.Jinchal, SunapRecord.cardR)
        SunapRecord.misuExist = misuReadFromSnAuto(SunapRecord.Chart, SunapRecord.Auto, SunapRecord.Ymd, SunapRecord.misuR)

        ymd = Format(PaymentDatePicker.Value, "yyyyMMdd")


        rsCard = CDbl(Val(Replace(txtPrevKumak.Text, ",", "")))
        rfKumak = CDbl(Val(Replace(txtRefundKumak.Text, ",", "")))
        ' The refund must be non-zero and no larger than the original card amount.
        If rfKumak = 0 Then
            MsgBox("환불금액을 입력하세요.!!", vbInformation, "가온정보 (주)")
            Exit Sub
        ElseIf rfKumak > SunapRecord.Card Then
            MsgBox("카드환불금액이 카드수납금액보다 큽니다.!!", vbInformation, "가온정보 (주)")
            Exit Sub
        End If


        ' Only the combo text's leading digit is used as the closing code, and it must be 1 to 3.
        magamgu = Mid(cmbMagamgu.Text, 1, 1)
        If Val(magamgu) < 1 Or Val(magamgu) > 3 Then
            MsgBox("마감구분을 확인하세요.!!", vbInformation, "가온정보 (주)")
            Exit Sub
        End If

        cardKumak = CDbl(Val(Replace(txtCardKumak.Text, ",", "")))
        cashYongKumak = CDbl(Val(Replace(txtCashYongKumak.Text, ",", "")))
        cashKumak = CDbl(Val(Replace(txtCashKumak.Text, ",", "")))

        totalKumak = cardKumak + cashYongKumak + cashKumak

        ' The new payments must fit in what stays after the refund. For example, with a card of
        ' 50,000 and a refund of 20,000, entering card 10,000 plus cash 25,000 (35,000 in total)
        ' exceeds 30,000 and is rejected.
        Temp = SunapRecord.Card - rfKumak
        If totalKumak > Temp Then
            MsgBox("수납금액을 확인하세요.!!", vbInformation, "가온정보 (주)")
            Exit Sub
        End If

        ' Cash-receipt handling runs only when Setup230 is not "Y". When it applies, plain cash
        ' can be moved into the cash-receipt amount.
        If (cashKumak > 0 Or cashYongKumak > 0) And UCase(WSREC.Setup230) <> "Y" Then
            If cashKumak > 0 Then
                ' Under Weibgu "2" with Setup3 "Y", all plain cash becomes cash-receipt cash with
                ' cashAuth 3.
                If Trim(NewSunapRecord.Weibgu) = "2" And UCase(WSREC.Setup3) = "Y" Then
                    cashYongKumak += cashKumak
                    cashKumak = 0
                    cashAuth = 3
                Else
                    ' At 100,000 or more, the user chooses between the patient's ID and the fixed
                    ' general number, or cancels. Choosing either fixes the type to "0" and the
                    ' kind to "1", with cashAuth 2.
                    If (NewSunapRecord.ChongKumak >= 100000 Or NewSunapRecord.boninKumak >= 100000) Then
                        AnswerDonation = MsgBox("2014년 7월 1일 부터 진료총액 10만원이상 금액은 현금영수증 발행 의무화 대상입니다." &
                                    vbCrLf & "환자의 신분확인번호로 현금영수증을 발행하시겠습니까?" & vbCrLf & vbCrLf &
                                    " ( `Yes` => 환자 주민번호로 승인 " & vbCrLf & "  `No` => 국세청 대표 번호(010-000-1234)로 승인" & vbCrLf _
                                    & "  `Cancel` => 수납취소 )", vbYesNoCancel, "가온정보 (주)")
                        If AnswerDonation = DialogResult.Cancel Then Exit Sub
                        cashYongKumak += cashKumak
                        cashKumak = 0
                        If AnswerDonation = DialogResult.No Then txtCheckNO.Text = "0100001234"

                        CashType = "0"
                        CashGubun = "1"

                        cashAuth = 2
                    Else
                        If cashYongKumak > 0 Then cashAuth = 1

                    End If
                End If

            Else
                If cashYongKumak > 0 Then cashAuth = 1
            End If

            ' Any cash-receipt case needs an ID number. The type and kind are taken from the
            ' option buttons only if the branch above did not already set them.
            If cashAuth > 0 Then
                sinbunNum = Trim(txtCheckNO.Text)
                If Trim(sinbunNum) = "" Then
                    MsgBox("현금영수증인경우 신분확인번호를 입력하셔야합니다.!!", vbInformation, "가온정보 (주)")
                    Exit Sub
                End If
                If Trim(CashType) = "" Then
                    CashType = 0
                    If optCashGubun1_2.Checked Then CashType = 1
                End If
                If Trim(CashGubun) = "" Then
                    CashGubun = "1"
                    If optCashGubun2_2.Checked Then CashGubun = 0
                End If
            End If


        End If


        ' Receipt rows are stored in a per-year table named "sn" plus the first four characters of
        ' the payment date.
        tblName = "sn" + Microsoft.VisualBasic.Left(ymd, 4)
        TableExist(myCon, "sunap", WSREC.DBDir, tblName, True)

        nsdR = SunapRecord
        With nsdR
            ' An approved card on the original must be undone first. The default button is No, and
            ' declining or a failed cancel leaves without saving anything.
            If Trim(.cardR.AuthNum) <> "" And .cardExist Then
                If Trim(.cardManual) = "1" Then
                    If MsgBox("해당 수납건에 대한 카드 수기전표가 존재합니다.!!" & vbCrLf & vbCrLf & _
                              " 카드 수기전표를 삭제하시겠습니까?", vbYesNo + vbDefaultButton2, "가온정보 (주)") = vbNo Then Exit Sub
                    If Not cardManualCancel(nsdR, tblName, True) Then Exit Sub
                Else
                    If MsgBox("해당 수납건에 대한 카드 승인내역이 존재합니다.!!" & vbCrLf & vbCrLf & _
                              " 카드 승인내역을 취소하시겠습니까?", vbYesNo + vbDefaultButton2, "가온정보 (주)") = vbNo Then Exit Sub
                    If Not cardAuthCancel(nsdR, tblName, True) Then Exit Sub

                End If
            End If


        End With


        ' The cancellation row is a new record (Auto 0) with sunapGu "5". It carries only the
        ' previous card amount shown on the form, with every other amount zeroed.
        nsdR = SunapRecord
        With nsdR
            .Auto = 0
            .Ymd = ymd
            .magamGu = magamgu
            .Card = rsCard
            .Cash = 0
            .CashYongKumak = 0
            .dcKumak = 0
            .misuKumak = 0
            .sunapGu = "5"

            .jobGubun = CInt("15")

            saveTable(nsdR, "15", False, False)
            If Trim(.Weibgu) = "2" Then sdUpdate(nsdR, 0)
        End With


        ' When nothing is re-collected, the form closes after the cancellation alone.
        If totalKumak = 0 Then GoTo Close_Label


        ' The new receipt starts from the recalculated record and carries only the amounts typed
        ' on this form.
        nsdR = NewSunapRecord
        With nsdR
            .Auto = 0
            .Ymd = ymd
            .sunapGu = SunapRecord.sunapGu
            .magamGu = magamgu
            .Card = cardKumak
            .Cash = cashKumak
            .CashYongKumak = cashYongKumak
            .dcKumak = 0
            .misuKumak = 0
            .wonSunapKumak = .Cash + .Card + .CashYongKumak
            .cashAuth = cashAuth
            If .cashAuth > 0 Then
                .sinbunNum = sinbunNum
                ' The type and kind worked out from the options above (they were saved fixed as "0"/"1").
                .cashYongGubun = CashType
                .spinYn = CashGubun
                cashRecordSetting(nsdR)
            End If
            .cardAuth = False
            .cardManual = "0"
            ' Card approval or a manual slip is prepared only when there is a card amount and the
            ' third character of Setup99 is "Y". The checkbox picks which one.
            If .Card > 0 And UCase(Mid(WSREC.Setup99, 3, 1)) = "Y" Then
                If chkCardManual.Checked Then
                    .cardManual = "1"
                Else
                    .cardAuth = True
                End If
                cardRecordSetting(nsdR, "00")
            End If
            .jobGubun = CInt("15")

            saveTable(nsdR, "15", False, True)

            ' The stored ID is updated only for cash-receipt payments, and only when the change
            ' box is ticked.
            If .cashAuth > 0 AndAlso chkChange.Checked Then checkNOInjukUpdate(.Chart)


        End With

Close_Label:
        Me.Close()

    End Sub

    ''' <summary>
    ''' Option buttons map to codes ("1" for the second type option, "0" for the second kind
    ''' option). Anything unset falls back to "0" and "1".
    ''' </summary>
    Private Sub checkNOInjukUpdate(Chart As String)
        Dim checkNO As String
        Dim cashGubun As String = ""
        Dim cashType As String = ""
        checkNO = Trim(txtCheckNO.Text)

        If optCashGubun1_1.Checked Then cashType = "0"
        If optCashGubun1_2.Checked Then cashType = "1"
        If optCashGubun2_1.Checked Then cashGubun = "1"
        If optCashGubun2_2.Checked Then cashGubun = "0"

        If Trim(checkNO) = "" Then Exit Sub
        ' The fixed general number is never written back as the patient's own ID.
        If Trim(checkNO) = "0100001234" Then Exit Sub

        If Trim(cashType) <> "1" Then cashType = "0"
        If Trim(cashGubun) <> "0" Then cashGubun = "1"

        checkNOUpdate(Chart, checkNO, cashType, cashGubun)


    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Reformats with thousands separators and keeps the caret at the end. Zero formats as an empty
    ''' box, which Val reads back as 0.
    ''' </summary>
    Private Sub txtRefundKumak_TextChanged(sender As Object, e As EventArgs) Handles txtRefundKumak.TextChanged
        txtRefundKumak.Text = Format(Val(Replace(txtRefundKumak.Text, ",", "")), "#,###")
        txtRefundKumak.SelectionStart = txtRefundKumak.TextLength
        txtRefundKumak.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Two upper bounds apply: the refund limit stored in the Tag by kumakDisplay and the previous
    ''' card amount. Going over either restores the limit, and otherwise the remaining amount is
    ''' recomputed.
    ''' </summary>
    Private Sub txtRefundKumak_Leave(sender As Object, e As EventArgs) Handles txtRefundKumak.Leave
        Dim rsCard As Double
        Dim rfKumak As Double
        Dim Temp As Double

        rsCard = CDbl(Val(Replace(txtPrevKumak.Text, ",", "")))
        rfKumak = CDbl(Val(Replace(txtRefundKumak.Tag, ",", "")))
        Temp = CDbl(Val(Replace(txtRefundKumak.Text, ",", "")))
        If Temp > rfKumak OrElse Temp > rsCard Then
            MsgBox("카드환불금액이 카드수납금액보다 클수는 없습니다.!!")
            txtRefundKumak.Text = Format(rfKumak, "#,###")
            Exit Sub
        End If
        txtSnKumak.Text = Format(rsCard - Temp, "#,###")
    End Sub

    Private Sub txtCardKumak_TextChanged(sender As Object, e As EventArgs) Handles txtCardKumak.TextChanged
        txtCardKumak.Text = Format(Val(Replace(txtCardKumak.Text, ",", "")), "#,###")
        txtCardKumak.SelectionStart = txtCardKumak.TextLength
        txtCardKumak.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Shared by the three payment boxes. Each box's Tag selects how kumakCalculate rebalances.
    ''' </summary>
    Private Sub txtCardKumak_Leave(sender As Object, e As EventArgs) Handles txtCardKumak.Leave, txtCashYongKumak.Leave, txtCashKumak.Leave
        kumakCalculate(sender.Tag)
    End Sub

    Private Sub txtCashYongKumak_TextChanged(sender As Object, e As EventArgs) Handles txtCashYongKumak.TextChanged
        txtCashYongKumak.Text = Format(Val(Replace(txtCashYongKumak.Text, ",", "")), "#,###")
        txtCashYongKumak.SelectionStart = txtCashYongKumak.TextLength
        txtCashYongKumak.ScrollToCaret()
    End Sub

    Private Sub txtCashKumak_TextChanged(sender As Object, e As EventArgs) Handles txtCashKumak.TextChanged
        txtCashKumak.Text = Format(Val(Replace(txtCashKumak.Text, ",", "")), "#,###")
        txtCashKumak.SelectionStart = txtCashKumak.TextLength
        txtCashKumak.ScrollToCaret()
    End Sub
    ''' <summary>
    ''' For tags "1" and "2", plain cash becomes the remainder. For example, remaining 30,000, card
    ''' 10,000 and cash-receipt 5,000 give cash 15,000. Tag "3" keeps the typed cash.
    ''' </summary>
    Private Sub kumakCalculate(nIndex As String)
        Dim sKumak As Double
        Dim cardKumak As Double
        Dim cashKumak As Double
        Dim cashyongKumak As Double

        sKumak = CDbl(Val(Replace(txtSnKumak.Text, ",", "")))
        cardKumak = CDbl(Val(Replace(txtCardKumak.Text, ",", "")))
        cashyongKumak = CDbl(Val(Replace(txtCashYongKumak.Text, ",", "")))
        cashKumak = CDbl(Val(Replace(txtCashKumak.Text, ",", "")))

        If Trim(nIndex) = "1" Then
            cashKumak = sKumak - (cardKumak + cashyongKumak)
        ElseIf Trim(nIndex) = "2" Then
            cashKumak = sKumak - (cardKumak + cashyongKumak)
        ElseIf Trim(nIndex) = "3" Then

        End If

        txtCashKumak.Text = Format(cashKumak, "#,###")

    End Sub

    Private Sub frmAccRefund_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward, and Up moves it back, through the listed inputs.
    ''' </summary>
    Private Sub txtRefundKumak_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRefundKumak.KeyDown, txtCardKumak.KeyDown, txtCashYongKumak.KeyDown, txtCashKumak.KeyDown, cmbMagamgu.KeyDown, PaymentDatePicker.KeyDown
        Select Case e.KeyCode
            Case Keys.Down, Keys.Enter
                SendKeys.Send("{TAB}")
                Exit Sub
            Case Keys.Up
                SendKeys.Send("+{TAB}")
        End Select

    End Sub

End Class

' Collects cash, cash-receipt, card and discount amounts against an outstanding balance, and shows
' the balance left and an advance deduction. firstSetting fills the outstanding and advance boxes
' that restKumakCalculate reads. Leaving any amount box runs restKumakCalculate again. Add copies
' the box values into the Friend fields, sets inAdded and closes the form, so the fields hold
' entered amounts only when inAdded is True.
Imports pelnodexModCommon

Public Class frmPaymentBatchAdd
    ''' <summary>
    ''' Set True only in btnAdd_Click; Cancel or any other close leaves it False.
    ''' </summary>
    Friend inAdded As Boolean
    Friend cashKumak As Double
    Friend cashYongKumak As Double
    Friend cardKumak As Double
    Friend dcKumak As Double
    Friend advanceMinusKumak As Double
    Friend restKumak As Double

    Sub New(Minus As Boolean)

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        If Minus Then
            txtCashYongKumak.Enabled = False
            txtCardKumak.Enabled = False
            txtDcKumak.Enabled = False
        End If
        ' With Minus the first argument becomes -1000000000 instead of 0, and the same setup is
        ' applied to all eight boxes.
        TxtCashEvent(If(Minus, -(1000000000), 0), 1000000000, txtAdvanceKumak, txtAdvanceMinusKumak, txtCardKumak, txtCashKumak, txtCashYongKumak, txtDcKumak, txtORestKumak, txtRestKumak)
        TxtSelectALL(txtAdvanceKumak, txtAdvanceMinusKumak, txtCardKumak, txtCashKumak, txtCashYongKumak, txtDcKumak, txtORestKumak, txtRestKumak)
    End Sub
    ''' <summary>
    ''' Both the outstanding and rest boxes start at orestKumak, so the rest shows the full balance
    ''' until an amount is entered. With advanceMinus the card box is enabled, even if the
    ''' constructor disabled it.
    ''' </summary>
    Sub firstSetting(orestKumak As Double, advanceMinus As Boolean, advanceRest As Double)
        txtORestKumak.Text = orestKumak
        txtRestKumak.Text = orestKumak
        If advanceMinus Then
            chkAdvanceMinus.Checked = True
            txtCashYongKumak.ReadOnly = True
            txtCardKumak.Enabled = True
        End If
        txtAdvanceKumak.Text = advanceRest
    End Sub
    ''' <summary>
    ''' Returns False and writes nothing when the amounts are refused; otherwise it writes the rest
    ''' and advance deduction boxes and returns True.
    ''' </summary>
    Private Function restKumakCalculate() As Boolean
        Dim orestKumak As Double = Convert.ToDouble(tVal(txtORestKumak.Text))
        Dim cashKumak As Double = Convert.ToDouble(tVal(txtCashKumak.Text))
        Dim cashYongKumak As Double = Convert.ToDouble(tVal(txtCashYongKumak.Text))
        Dim cardKumak As Double = Convert.ToDouble(tVal(txtCardKumak.Text))
        Dim dcKumak As Double = Convert.ToDouble(tVal(txtDcKumak.Text))
        Dim advanceKumak As Double = Convert.ToDouble(tVal(txtAdvanceKumak.Text))
        Dim tou As Double
        Dim advanceMinus As Double
        Dim restKumak As Double


        tou = cashKumak + cashYongKumak + cardKumak + dcKumak
        ' The check follows the sign of the balance. For 50000, cash 30000 plus card 30000 gives
        ' 60000 and is refused. For -50000, a total of -60000 is refused. A zero balance refuses
        ' only negative totals.
        If orestKumak > 0 Then
            If tou > orestKumak Then
                Msg("수납금액이 미납금액보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "")
                Return Not (True)
            End If
        Else
            If tou < orestKumak Then
                Msg("수납금액이 미납금액보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "")
                Return Not (True)
            End If
        End If

        '현금영수증 카드 금액 차감금액 처리
        If chkAdvanceMinus.Checked Then
            ' Zeroed only for the advance step below; tou already includes them, so the rest still
            ' subtracts them.
            cashYongKumak = 0
            cardKumak = 0

        End If

        restKumak = orestKumak - tou

        If chkAdvanceMinus.Checked And advanceKumak > 0 Then
            ' With advance 20000 and cash 15000, advanceMinus is 15000; with cash 25000 it is
            ' 20000. Unchecked, or with no positive advance, it stays 0.
            If cashKumak + cashYongKumak + cardKumak >= advanceKumak Then
                advanceMinus = advanceKumak
            Else

                advanceMinus = cashKumak

            End If
        End If

        restKumak = orestKumak - tou
        txtRestKumak.Text = restKumak
        txtAdvanceMinusKumak.Text = advanceMinus
        Return True
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub frmPaymentBatchAdd_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs when focus leaves any of the four amount boxes. A refused amount clears the box just
    ''' left, and the difference is worked out again without it.
    ''' </summary>
    Private Sub txtCashKumak_Leave(sender As Object, e As EventArgs) Handles txtCardKumak.Leave, txtCashKumak.Leave, txtCashYongKumak.Leave, txtDcKumak.Leave
        If Not (restKumakCalculate()) Then
            sender.Text = ""
            ' The retry's result is not checked.
            restKumakCalculate()
        End If
    End Sub

    ''' <summary>
    ''' Uses the rest and advance values last written by restKumakCalculate; nothing is recalculated
    ''' here.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        '금액을 최종적으로 체크하고 전달함
        Dim orestKumak As Double = Convert.ToDouble(tVal(txtORestKumak.Text))
        Dim cashKumak As Double = Convert.ToDouble(tVal(txtCashKumak.Text))
        Dim cashYongKumak As Double = Convert.ToDouble(tVal(txtCashYongKumak.Text))
        Dim cardKumak As Double = Convert.ToDouble(tVal(txtCardKumak.Text))
        Dim dcKumak As Double = Convert.ToDouble(tVal(txtDcKumak.Text))
        Dim restKumak As Double = Convert.ToDouble(tVal(txtRestKumak.Text))
        Dim advanceMinusKumak As Double = Convert.ToDouble(tVal(txtAdvanceMinusKumak.Text))


        Me.cashKumak = cashKumak
        Me.cashYongKumak = cashYongKumak
        Me.cardKumak = cardKumak
        Me.dcKumak = dcKumak
        Me.advanceMinusKumak = advanceMinusKumak
        Me.restKumak = restKumak
        Me.inAdded = True
        Me.Close()
    End Sub

    Private Sub frmPaymentBatchAdd_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Enter and Down move focus forward like Tab; Up moves it back like Shift+Tab.
            Case Keys.Enter, Keys.Down
                SendKeys.Send("{TAB}")
            Case Keys.Up
                SendKeys.Send("+{TAB}")
            Case Else

        End Select
    End Sub

    Private Sub frmPaymentBatchAdd_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtCashKumak.Focus()
    End Sub
End Class

' Runs a dialog that takes three outstanding amounts, one per row (0, 1, 2), and lets the user
' enter cash, card and Hal amounts against each row. Whenever an entry box is left, Gaesan
' recomputes that row's Rest box as the outstanding amount minus the three entries. If the entries
' exceed the outstanding amount, the box just left is reset to 0 and the row is recomputed. Add
' copies all twelve values into SettlementRecord and closes, and the caller reads SettlementRecord
' and Ok once the form has closed.
Imports pelnodexModCommon

Public Class frmPaymentBatchCareAdd
    Inherits DevComponents.DotNetBar.OfficeForm
    Friend SettlementRecord As New modPaymentBatchWork.snblRecord
    Friend Ok As Boolean
    Sub New(ByVal oRest0 As Decimal, ByVal oRest1 As Decimal, ByVal oRest2 As Decimal)

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤 초기화 코드를 추가하세요.
        Call TxtCashEvent(0, 9999999999D, {txtoRest0, txtoRest1, txtoRest2,
                                       txtCash0, txtCash1, txtCash2,
                                       txtCard0, txtCard1, txtCard2,
                                       txtHal0, txtHal1, txtHal2,
                                       txtRest0, txtRest1, txtRest2})
        ' Each Rest box starts equal to its outstanding amount, so a row with no entries shows its
        ' full balance.
        txtoRest0.Text = oRest0
        txtRest0.Text = oRest0

        txtoRest1.Text = oRest1
        txtRest1.Text = oRest1

        txtoRest2.Text = oRest2
        txtRest2.Text = oRest2
        ' Ok stays False unless Add finds a positive entry, so Cancel or the window's close box
        ' reports nothing to settle.
        Ok = False
    End Sub

    ''' <summary>
    ''' Index must be 0, 1 or 2, because any other value leaves the boxes Nothing. For example,
    ''' outstanding 100000 with cash 30000, card 50000 and Hal 10000 gives Rest 10000. Card 80000
    ''' would give -10000, which shows the message, returns False and leaves Rest unchanged.
    ''' </summary>
    Private Function Gaesan(ByVal Index As Integer) As Boolean
        Dim oRest As DevComponents.DotNetBar.Controls.TextBoxX = Nothing
        Dim Cash As DevComponents.DotNetBar.Controls.TextBoxX = Nothing
        Dim Card As DevComponents.DotNetBar.Controls.TextBoxX = Nothing
        Dim Hal As DevComponents.DotNetBar.Controls.TextBoxX = Nothing
        Dim Rest As DevComponents.DotNetBar.Controls.TextBoxX = Nothing

        Select Case Index
            Case 0
                oRest = txtoRest0
                Cash = txtCash0
                Card = txtCard0
                Hal = txtHal0
                Rest = txtRest0
            Case 1
                oRest = txtoRest1
                Cash = txtCash1
                Card = txtCard1
                Hal = txtHal1
                Rest = txtRest1
            Case 2
                oRest = txtoRest2
                Cash = txtCash2
                Card = txtCard2
                Hal = txtHal2
                Rest = txtRest2
        End Select
        Dim oV As Decimal = tVal(oRest.Text)
        Dim cV As Decimal = tVal(Cash.Text)
        Dim dV As Decimal = tVal(Card.Text)
        Dim hV As Decimal = tVal(Hal.Text)
        Dim rV As Decimal = oV - (cV + dV + hV)
        If rV < 0 Then
            Msg("수납금액이 미납금액보다 더 큽니다.!!")
            Return False
        Else
            Rest.Text = rV
            Return True
        End If
    End Function

    Private Sub txtCash0_Leave(sender As Object, e As EventArgs) Handles txtCash0.Leave, txtCard0.Leave, txtHal0.Leave
        If Gaesan(0) = False Then
            ' Zeroing only the box just left, then recomputing, takes the offending amount out of
            ' the row.
            sender.text = 0
            Gaesan(0)
        End If
    End Sub

    Private Sub txtCash1_Leave(sender As Object, e As EventArgs) Handles txtCash1.Leave, txtCard1.Leave, txtHal1.Leave
        If Gaesan(1) = False Then
            sender.text = 0
            Gaesan(1)
        End If
    End Sub

    Private Sub txtCash2_Leave(sender As Object, e As EventArgs) Handles txtCash2.Leave, txtCard2.Leave, txtHal2.Leave
        If Gaesan(2) = False Then
            sender.text = 0
            Gaesan(2)
        End If
    End Sub

    Private Sub txtCash0_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCash2.KeyDown,
        txtCard2.KeyDown, txtHal2.KeyDown, txtCash1.KeyDown, txtCard1.KeyDown, txtHal1.KeyDown,
        txtCash0.KeyDown, txtCard0.KeyDown, txtHal0.KeyDown

        ' Enter moves focus to the next control, which fires Leave on this box and so recalculates
        ' its row.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        SettlementRecord.careKumak = tVal(txtCash0.Text)
        SettlementRecord.careCardKumak = tVal(txtCard0.Text)
        SettlementRecord.careDcKumak = tVal(txtHal0.Text)
        SettlementRecord.careRest = tVal(txtRest0.Text)

        SettlementRecord.daiperKumak = tVal(txtCash1.Text)
        SettlementRecord.daiperCardKumak = tVal(txtCard1.Text)
        SettlementRecord.daiperDcKumak = tVal(txtHal1.Text)
        SettlementRecord.daiperRest = tVal(txtRest1.Text)

        SettlementRecord.etcKumak = tVal(txtCash2.Text)
        SettlementRecord.etcCardKumak = tVal(txtCard2.Text)
        SettlementRecord.etcDcKumak = tVal(txtHal2.Text)
        SettlementRecord.etcRest = tVal(txtRest2.Text)

        ' The Rest values are stored but not tested here. Ok needs at least one positive cash,
        ' card or Hal entry, so an all-zero form closes the same way as Cancel.
        If SettlementRecord.careKumak > 0 Or
            SettlementRecord.careCardKumak > 0 Or
            SettlementRecord.careDcKumak > 0 Or SettlementRecord.daiperKumak > 0 Or
            SettlementRecord.daiperCardKumak > 0 Or
            SettlementRecord.daiperDcKumak > 0 Or
            SettlementRecord.etcKumak > 0 Or
            SettlementRecord.etcCardKumak > 0 Or
            SettlementRecord.etcDcKumak > 0 Then
            Ok = True
        End If
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class

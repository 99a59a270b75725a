' Spreads one payment total and its cash, cash-receipt, card and discount amounts over the unpaid
' rows of the batch grid, and wires up the entry controls that feed the payment. spreadCalculate
' walks the grid from the bottom row upward, drawing each row's share from running totals in a
' local record, and writes the shares back into the row cells. The key handlers move focus through
' the amount boxes in a fixed order that ends at the pay button. btnSunap_Click picks a payment
' routine by the selected tab and, only on success, clears the chart and reloads the list.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Imports pelnodexCalculateStructure.modCalculateStructure


Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon

Imports pelnodexModComSpread
Imports pelnodexModComSpread.modComSpread


Imports pelnodexRefInterface
Imports pelnodexDrawPrint.modDrawPrint
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports csKioskPrint.modKioskPrint

Imports ConvenientLib.CovFunc
Imports ConvenientLib.CalcFunc

Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Works on a copy so the caller's record is left unchanged; restKumak starts at the total paid
    ''' (snKumak) and drops as each row takes its share.
    ''' </summary>
    Private Sub spreadCalculate(osnkR As snKumakRecord)
        Dim snkR As New snKumakRecord
        snkR.restKumak = osnkR.snKumak
        snkR.cashKumak = osnkR.cashKumak
        snkR.cashYongKumak = osnkR.cashYongKumak
        snkR.cardKumak = osnkR.cardKumak
        snkR.dcKumak = osnkR.dcKumak

        With sprBatch0.Sheets(0)
            Dim surow As Integer
            Dim srdc As Double
            Dim dcKumak As Double
            srdc = 0
            ' Rows are filled from the last row upward, so lower rows are paid first. Example: a
            ' total of 150,000 over rows owing 100,000 (bottom) and 80,000. The bottom row is
            ' fully paid, leaving 50,000. The next row gets 50,000 with a difference of 30,000.
            ' Any row above that is unchecked and cleared.
            For surow = .RowCount - 1 To 0 Step -1
                Dim snkR1 As New snKumakRecord
                snkR1.orestKumak = tVal(.Cells(surow, .Columns("미납금액").Index).Value)
                dcKumak = tVal(.Cells(surow, .Columns("선할인금액").Index).Value)
                ' Once the total is used up, a row that is already unchecked is skipped untouched;
                ' a checked row is unchecked and its amount cells are blanked.
                If snkR.restKumak <= 0 Then
                    If .Cells(surow, 0).Value = True Then .Cells(surow, 0).Value = False Else Continue For
                    .Cells(surow, .Columns("현금").Index).Value = ""
                    .Cells(surow, .Columns("현금영수증").Index).Value = ""
                    .Cells(surow, .Columns("카드").Index).Value = ""
                    .Cells(surow, .Columns("할인금액").Index).Value = ""
                    ' With nothing allocated, the difference shown is the row's whole unpaid
                    ' amount.
                    .Cells(surow, .Columns("수납차액").Index).Value = Format(snkR1.orestKumak, "#,###")

                Else
                    ' Full-payment branch: the row takes its whole unpaid amount. The method types
                    ' are drawn in a fixed order (cash, cash receipt, card, discount), each capped
                    ' by what the row still owes.
                    If snkR.restKumak >= snkR1.orestKumak Then
                        snkR1.snKumak = snkR1.orestKumak
                        snkR1.restKumak = snkR1.orestKumak
                        ' Each block takes min(row remaining, pool remaining) and subtracts it
                        ' from both. Example: cash pool 120,000 and a row owing 100,000 gives the
                        ' row 100,000 cash and leaves 20,000 for the next row.
                        If snkR.cashKumak > 0 Then
                            If snkR1.restKumak >= snkR.cashKumak Then
                                snkR1.cashKumak = snkR.cashKumak
                                snkR.cashKumak = 0
                            Else
                                snkR1.cashKumak = snkR1.restKumak
                                snkR.cashKumak -= snkR1.cashKumak
                            End If
                            snkR1.restKumak -= snkR1.cashKumak
                        End If
                        If snkR1.restKumak > 0& And snkR.cashYongKumak > 0 Then
                            If snkR1.restKumak >= snkR.cashYongKumak Then
                                snkR1.cashYongKumak = snkR.cashYongKumak
                                snkR.cashYongKumak = 0
                            Else
                                snkR1.cashYongKumak = snkR1.restKumak
                                snkR.cashYongKumak -= snkR1.cashYongKumak
                            End If
                            snkR1.restKumak -= snkR1.cashYongKumak
                        End If
                        If snkR1.restKumak > 0& And snkR.cardKumak > 0 Then
                            If snkR1.restKumak >= snkR.cardKumak Then
                                snkR1.cardKumak = snkR.cardKumak
                                snkR.cardKumak = 0
                            Else
                                snkR1.cardKumak = snkR1.restKumak
                                snkR.cardKumak -= snkR1.cardKumak
                            End If
                            snkR1.restKumak -= snkR1.cardKumak
                        End If
                        If snkR1.restKumak > 0& And snkR.dcKumak > 0 Then
                            If snkR1.restKumak >= snkR.dcKumak Then
                                snkR1.dcKumak = snkR.dcKumak
                                snkR.dcKumak = 0
                            Else
                                snkR1.dcKumak = snkR1.restKumak
                                snkR.dcKumak -= snkR1.dcKumak
                            End If
                            snkR1.restKumak -= snkR1.dcKumak
                        End If
                        ' Only rows that are fully paid add their pre-discount to the sum shown
                        ' after the loop.
                        If dcKumak > 0 Then
                            srdc += dcKumak
                        End If

                        ' A fully paid row shows no difference, whatever was left after the method
                        ' blocks.
                        snkR1.restKumak = 0
                    Else
                        ' Partial branch: the row takes only what is left of the total. The method
                        ' blocks still cap against the row's full unpaid amount, not that smaller
                        ' share.
                        snkR1.snKumak = snkR.restKumak
                        snkR1.restKumak = snkR1.orestKumak
                        If snkR.cashKumak > 0 Then
                            If snkR1.restKumak >= snkR.cashKumak Then
                                snkR1.cashKumak = snkR.cashKumak
                                snkR.cashKumak = 0
                            Else
                                snkR1.cashKumak = snkR1.restKumak
                                snkR.cashKumak -= snkR1.cashKumak
                            End If
                            snkR1.restKumak -= snkR1.cashKumak
                        End If
                        If snkR1.restKumak > 0& And snkR.cashYongKumak > 0 Then
                            If snkR1.restKumak >= snkR.cashYongKumak Then
                                snkR1.cashYongKumak = snkR.cashYongKumak
                                snkR.cashYongKumak = 0
                            Else
                                snkR1.cashYongKumak = snkR1.restKumak
                                snkR.cashYongKumak -= snkR1.cashYongKumak
                            End If
                            snkR1.restKumak -= snkR1.cashYongKumak
                        End If
                        If snkR1.restKumak > 0& And snkR.cardKumak > 0 Then
                            If snkR1.restKumak >= snkR.cardKumak Then
                                snkR1.cardKumak = snkR.cardKumak
                                snkR.cardKumak = 0
                            Else
                                snkR1.cardKumak = snkR1.restKumak
                                snkR.cardKumak -= snkR1.cardKumak
                            End If
                            snkR1.restKumak -= snkR1.cardKumak
                        End If
                        If snkR1.restKumak > 0& And snkR.dcKumak > 0 Then
                            If snkR1.restKumak >= snkR.dcKumak Then
                                snkR1.dcKumak = snkR.dcKumak
                                snkR.dcKumak = 0
                            Else
                                snkR1.dcKumak = snkR1.restKumak
                                snkR.dcKumak -= snkR1.dcKumak
                            End If
                            snkR1.restKumak -= snkR1.dcKumak
                        End If
                        ' The difference shown is unpaid minus the share taken. With 80,000 owed
                        ' and 50,000 left, it shows 30,000.
                        snkR1.restKumak = snkR1.orestKumak - snkR.restKumak

                    End If

                    ' After the full branch the total drops by the row's unpaid amount; after the
                    ' partial branch it reaches zero, so every row above goes to the cleared path.
                    snkR.restKumak = snkR.restKumak - snkR1.snKumak

                    ' A row that receives a share is always left checked.
                    If .Cells(surow, 0).Value = False Then .Cells(surow, 0).Value = True
                    ' With the "#,###" pattern, a zero amount formats as an empty string, so
                    ' unused methods show blank cells.
                    .Cells(surow, .Columns("현금").Index).Value = Format(snkR1.cashKumak, "#,###")
                    .Cells(surow, .Columns("현금영수증").Index).Value = Format(snkR1.cashYongKumak, "#,###")
                    .Cells(surow, .Columns("카드").Index).Value = Format(snkR1.cardKumak, "#,###")
                    .Cells(surow, .Columns("할인금액").Index).Value = Format(snkR1.dcKumak, "#,###")
                    .Cells(surow, .Columns("수납차액").Index).Value = Format(snkR1.restKumak, "#,###")

                End If
            Next
            ' Sum of pre-discount amounts over the rows that were paid in full in this pass.
            txtSDcKumak.Text = srdc
        End With

    End Sub

    ''' <summary>
    ''' Adds up one care-type unpaid column of the second grid, picked by building the header text
    ''' from CareName. Cells that are not numeric count as zero, and an empty sheet returns 0. The
    ''' loop order does not change the sum.
    ''' </summary>
    Private Function spreadRestKumakSeekCare(CareName As String) As Double
        Dim rest As Double
        With sprBatch1.Sheets(0)
            Dim col As Integer
            col = .Columns("미납(" & CareName & ")").Index
            Dim srow As Integer
            Dim restKumak As Double
            For srow = .RowCount - 1 To 0 Step -1

                restKumak = 0
                If IsNumeric(.Cells(srow, col).Value) Then restKumak = .Cells(srow, col).Value
                rest += restKumak
            Next

        End With
        Return rest
    End Function

    Private Sub chkBank_CheckedChanged(sender As Object, e As EventArgs) Handles chkBank.CheckedChanged
        ' Ignored while the form is still loading and when no chart is entered, so the panel state
        ' only follows the box during real use.
        If Not FormLoadChk Then Exit Sub
        If Trim(txtChart.Text) = "" Then Exit Sub
        pnlBank.Enabled = chkBank.Checked

        ' SetBankKuamk runs on both check and uncheck, after the panel's enabled state has been
        ' set.
        SetBankKuamk()
        If pnlBank.Enabled Then
            Dim cashKumak As Double = tVal(txtCashKumak.Text)
            Dim cashyongKumak As Double = tVal(txtCashYongKumak.Text)

        Else
            ' Unchecking clears the chosen bank and the depositor so no stale transfer details
            ' stay on the form.
            cmbBank.Text = "" : txtPerson.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' The check number, cash type and card panels are enabled or disabled together, following the
    ''' checkbox.
    ''' </summary>
    Private Sub chkChange_CheckedChanged(sender As Object, e As EventArgs) Handles chkChange.CheckedChanged
        If Not FormLoadChk Then Exit Sub
        txtCheckNO.Enabled = chkChange.Checked
        CashTypePanel.Enabled = chkChange.Checked
        pnlCardGu.Enabled = chkChange.Checked
    End Sub

    ''' <summary>
    ''' The bank list is rebuilt from the database each time the combo gets focus. The typed text is
    ''' saved and put back around Items.Clear so the current entry survives the rebuild.
    ''' </summary>
    Private Sub cmbBank_Enter(sender As Object, e As EventArgs) Handles cmbBank.Enter
        With cmbBank
            Dim tmps As String = .Text
            .Items.Clear()
            .Text = tmps
        End With
        Dim strsql As String
        ' Only br rows whose code starts with "50" are bank entries; MID from position 3 drops
        ' that two-character prefix, leaving the bank code.
        strsql = " SELECT MID(br_code, 3) AS bankcode, br_myung, br_username , br_toyak FROM br "
        strsql &= " WHERE LEFT(br_code, 2) = '50' "
        strsql &= " ORDER BY br_code ASC "


        Dim dt As DataTable = My_SELECT(myCon, strsql, WSREC.DBDir)
        ' With no matching rows the list stays empty and the restored text is kept.
        If dt.Rows.Count = 0 Then dt = Nothing : Exit Sub
        Dim acode As String
        For Each dr As DataRow In dt.Rows
            acode = Trim(dr("bankCode") & "")
            ' Each item reads "code | name (toyak - username ) ", so the bank code is the text
            ' before the first " | ".
            cmbBank.Items.Add(Trim(dr("bankCode") & "") & " | " & Trim(dr("br_myung") & "") &
                              " (" & Trim(dr("br_toyak") & "") & " - " & Trim(dr("br_username") & "") & " ) ")
        Next
        dt = Nothing
    End Sub


    ''' <summary>
    ''' Enter moves focus from cash to cash receipt, then card, then discount, and finally to the
    ''' discount reason combo. Other keys are ignored.
    ''' </summary>
    Private Sub txtCashKumak_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCashKumak.KeyDown, txtCashYongKumak.KeyDown, txtCardKumak.KeyDown, txtDcKumak.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Late-bound access to the sender's Name relies on Option Strict Off.
        Dim sname = sender.name
        If sname = txtCashKumak.Name Then
            txtCashYongKumak.Focus()
        ElseIf sname = txtCashYongKumak.Name Then
            txtCardKumak.Focus()
        ElseIf sname = txtCardKumak.Name Then
            txtDcKumak.Focus()
        ElseIf sname = txtDcKumak.Name Then
            DiscountReasonCombo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter steps through the care, diaper and other amount boxes in that order, three of each,
    ''' ending on the pay button.
    ''' </summary>
    Private Sub txtCareKumak0_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCareKumak0.KeyDown, txtCareKumak1.KeyDown, txtCareKumak2.KeyDown,
                                                                                   txtDaiperKumak0.KeyDown, txtDaiperKumak1.KeyDown, txtDaiperKumak2.KeyDown,
                                                                                   txtEtcKumak0.KeyDown, txtEtcKumak1.KeyDown, txtEtcKumak2.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim sname = sender.name
        If sname = txtCareKumak0.Name Then
            txtCareKumak1.Focus()
        ElseIf sname = txtCareKumak1.Name Then
            txtCareKumak2.Focus()
        ElseIf sname = txtCareKumak2.Name Then
            txtDaiperKumak0.Focus()
        ElseIf sname = txtDaiperKumak0.Name Then
            txtDaiperKumak1.Focus()
        ElseIf sname = txtDaiperKumak1.Name Then
            txtDaiperKumak2.Focus()
        ElseIf sname = txtDaiperKumak2.Name Then
            txtEtcKumak0.Focus()
        ElseIf sname = txtEtcKumak0.Name Then
            txtEtcKumak1.Focus()
        ElseIf sname = txtEtcKumak1.Name Then
            txtEtcKumak2.Focus()
        ElseIf sname = txtEtcKumak2.Name Then
            btnSunap.Focus()
        End If

    End Sub



    ''' <summary>
    ''' Shared by the pay button and the pay-and-print button; the sender picks PrtChk as 3 for
    ''' btnSunap and 2 for btnSunapPrt.
    ''' </summary>
    Private Sub btnSunap_Click(sender As Object, e As EventArgs) Handles btnSunap.Click, btnSunapPrt.Click
        Dim sunapOK As Boolean = False
        Dim PrtChk As Integer = If(sender.Name = btnSunap.Name, 3, 2)
        Select Case tabBatch.SelectedTabIndex
            ' On tab 1 the care routine gets a Boolean that is True only for the print button.
            ' Every other tab passes PrtChk through to paymentChartAdd.
            Case 1
                sunapOK = paymentChartCareAdd(If(PrtChk = 2, True, False))
            Case Else
                sunapOK = paymentChartAdd(PrtChk)
        End Select
        ' The chart is cleared and the list reloaded only when the payment routine reports
        ' success; on failure the entered data stays on screen.
        If sunapOK Then
            chartClear()
            listLoad()

        End If
    End Sub


End Class

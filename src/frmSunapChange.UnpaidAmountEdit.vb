' Edits how one receipt's amount is split among the card, cash-receipt, cash, discount and unpaid
' rows of the sprAfter sheet, and spreads payments over the linked misu rows in the database.
' Pressing Enter, leaving a cell or clicking a row button in the 금액 column runs kumakCalculate or
' kumakReset. kumakCalculate reads the named cells, rebalances them through sunapKumakCalculate
' and writes them back formatted. misuUpdate reads a record's misu rows oldest first and passes
' running payment pools through misuKumakCalculate, so each row uses up what earlier rows left.
' Navigation and the fixed row numbers in kumakCalculate both depend on the sheet's row order.
Imports pelnodexModCommon.modCommon
Imports FarPoint.Win.Spread
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexVarSetup.clsVarSetup
Imports System.ComponentModel
Imports pelnodexControls.ctrBarSpd.barcodeReadEvent
Imports pelnodexControls.ctrBarSpd
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Imports pelnodexControls

Partial Public Class frmSunapChange
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Spreads the record's cash, cash-receipt, card and discount amounts over its misu rows and
    ''' writes each row's new split back to the database.
    ''' </summary>
    Private Sub misuUpdate(ByVal osnR As snRecord)
        Dim Rs As DataTable
        Dim SQL As String
        Dim sMS As misuRecord
        Dim scash, sCashYong, scard, sdcKumak As Double
        Dim ocash, ocashYong, ocard As Double
        Dim ncash, ncashYong, ncard, ndcKumak As Double

        ' These four values are running pools that misuKumakCalculate lowers by reference on each
        ' pass of the loop below.
        scash = osnR.Cash
        sCashYong = osnR.CashYongKumak
        scard = osnR.Card

        '미수감액을 해야하는 사람 : (마지막 미수감액에 따라가야한다)
        '첫번째 미수감액은 받은 금액대로 처리
        '첫번째 미수가 마지막 미수가 되는 경우

        sdcKumak = osnR.dcKumak

        ' Sorting by ms_ymd and then ms_prevauto lets the earliest misu rows draw on the pools
        ' first.
        SQL = " SELECT * FROM misu "
        SQL = SQL + " WHERE ms_chart = '" + MySqlHelper.EscapeString(If(osnR.Chart, "")) + "' "
        SQL = SQL & " AND ms_snauto = " & osnR.Auto & " "
        SQL = SQL + " AND ms_snymd = " + osnR.Ymd + " "
        SQL += " ORDER BY ms_ymd ASC, ms_prevauto ASC "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)

        ' If the record has no misu rows, nothing is updated.
        If Rs.Rows.Count < 1 Then
            Rs.Dispose()
            Rs = Nothing
            Exit Sub
        End If
        ' The pools are not reset between rows, so a later row gets only what earlier rows left.
        For Each R As System.Data.DataRow In Rs.Rows
            sMS = misuReadFromRs(R)
            ncash = sMS.Cash
            ncashYong = sMS.Cashyong
            ncard = sMS.Card
            misuKumakCalculate(scash, sCashYong, scard, sdcKumak, ncash, ncashYong, ncard, sMS.dcKumak, ocash, ocashYong, ocard, ndcKumak)

            ' The WHERE clause picks out one misu row by chart, snauto, ymd, prevauto and prevymd,
            ' the values read from the selected row.
            SQL = " UPDATE misu SET "
            SQL = SQL & " ms_cash = " & ocash & ", "
            SQL = SQL & " ms_cashyong = " & ocashYong & ", "
            SQL = SQL & " ms_card = " & ocard & ", "
            SQL = SQL & " ms_dckumak = " & ndcKumak & " "
            SQL = SQL + " WHERE ms_chart = '" + MySqlHelper.EscapeString(If(osnR.Chart, "")) + "' "
            SQL = SQL & " AND ms_snauto = " & osnR.Auto & " "
            SQL = SQL + " AND ms_ymd = '" + MySqlHelper.EscapeString(If(sMS.Ymd, "")) + "' "
            SQL = SQL & " AND ms_prevauto = " & sMS.prevAuto & " "
            SQL = SQL + " AND ms_prevymd = '" + MySqlHelper.EscapeString(If(sMS.prevYmd, "")) + "' "
            My_SELECT(myCon, SQL, WSREC.DBDir)
        Next
        Rs.Dispose()
        Rs = Nothing
    End Sub

    ''' <summary>
    ''' Fills one misu row's need from four pools in a fixed order: cash, cash receipt, card, then
    ''' discount. The pools are passed by reference and shrink as they are used; the four output
    ''' amounts are zeroed first. For example, with pools cash 5000 and card 3000 and a row needing
    ''' 6000, cash gives 5000, card gives 1000, and the card pool keeps 2000.
    ''' </summary>
    Private Sub misuKumakCalculate(ByRef scashKumak As Double, ByRef sCashYongKumak As Double, ByRef scardKumak As Double, ByRef sdcKumak As Double, ByVal ocashKumak As Double, ByVal ocashYongKumak As Double, ByVal ocardKumak As Double, ByVal odcKumak As Double, ByRef cashKumak As Double, ByRef cashYongKumak As Double, ByRef cardKumak As Double, ByRef dcKumak As Double)

        Dim needKumak As Double
        cashKumak = 0
        cashYongKumak = 0
        cardKumak = 0
        dcKumak = 0

        ' The need is the row's own total over all four of its stored amounts.
        needKumak = ocashKumak + ocashYongKumak + ocardKumak + odcKumak
        ' The method returns early only when a pool is strictly larger than what is still needed.
        ' A pool equal to the need is used up completely, which leaves a need of zero for the
        ' pools after it. If every pool runs out, the output total stays below the need.
        If scashKumak > 0 Then
            If scashKumak > needKumak Then
                cashKumak = cashKumak + needKumak
                scashKumak = scashKumak - needKumak
                Exit Sub
            Else
                cashKumak = cashKumak + scashKumak
                needKumak = needKumak - scashKumak
                scashKumak = 0
            End If
        End If

        If sCashYongKumak > 0 Then
            If sCashYongKumak > needKumak Then
                cashYongKumak = cashYongKumak + needKumak
                sCashYongKumak = sCashYongKumak - needKumak
                Exit Sub
            Else
                cashYongKumak = cashYongKumak + sCashYongKumak
                needKumak = needKumak - sCashYongKumak
                sCashYongKumak = 0
            End If
        End If

        If scardKumak > 0 Then
            If scardKumak > needKumak Then
                cardKumak = cardKumak + needKumak
                scardKumak = scardKumak - needKumak
                Exit Sub
            Else
                cardKumak = cardKumak + scardKumak
                needKumak = needKumak - scardKumak
                scardKumak = 0
            End If
        End If

        If sdcKumak > 0 Then
            If sdcKumak > needKumak Then
                dcKumak = dcKumak + needKumak
                sdcKumak = sdcKumak - needKumak
                Exit Sub
            Else
                dcKumak = dcKumak + sdcKumak
                needKumak = needKumak - sdcKumak
                sdcKumak = 0
            End If
        End If

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only clicks in column 0 on the two reason rows act. After the user confirms, the reason code
    ''' list is maintained ("23" for discount, "24" for unpaid), and then that row's combo is
    ''' rebuilt with the same code.
    ''' </summary>
    Private Sub sprAfter_CellClick(sender As Object, e As CellClickEventArgs) Handles sprAfter.CellClick
        Dim Col As Integer

        Col = e.Column
        If Col <> 0 Then Exit Sub
        With sprAfter.ActiveSheet
            Select Case True
                Case e.Row = .Rows("할인사유").Index
                    If MsgBox("할인사유를 등록하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim sRec As Object

                        ' The class is loaded by reflection and held as Object, so the Kt call
                        ' that follows is late bound.
                        sRec = DllReflection("pelnodexKicho.dll", "clsKicho")

                        sRec.Kt(WSREC, myCon, "23", "", CurrentUser)

                        sRec = Nothing

                        sayuComboSet(sprAfter, .Rows("할인사유").Index, .Columns("금액").Index, "23")
                    End If
                Case e.Row = .Rows("미수사유").Index
                    If MsgBox("미수사유를 등록하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim sRec As Object

                        sRec = DllReflection("pelnodexKicho.dll", "clsKicho")

                        sRec.Kt(WSREC, myCon, "24", "", CurrentUser)

                        sRec = Nothing

                        sayuComboSet(sprAfter, .Rows("미수사유").Index, .Columns("금액").Index, "24")
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Both this handler and KeyDown send Enter to spreadEnterKeyEvent.
    ''' </summary>
    Private Sub sprAfter_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprAfter.DialogKey
        Dim curRow As Integer
        Dim curCol As Integer

        curRow = 0
        curCol = 0
        With sprAfter.ActiveSheet
            Select Case e.KeyCode
                Case Keys.Enter
                    spreadEnterKeyEvent()
            End Select
        End With
    End Sub

    Private Sub sprAfter_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAfter.KeyDown
        Dim curRow As Integer
        Dim curCol As Integer

        curRow = 0
        curCol = 0
        With sprAfter.ActiveSheet
            Select Case e.KeyCode
                Case Keys.Enter
                    spreadEnterKeyEvent()
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Moves the active cell after Enter, recalculating first when the cell was a payment, discount
    ''' or unpaid amount. Every other position sends the cursor back to the card amount.
    ''' </summary>
    Private Sub spreadEnterKeyEvent()
        Dim curRow As Integer
        Dim curCol As Integer

        curRow = 0
        curCol = 0
        With sprAfter.ActiveSheet
            curRow = .ActiveRowIndex
            curCol = .ActiveColumnIndex
            Select Case True
                Case curCol = .Columns("항목1").Index, curCol = .Columns("항목2").Index, curCol = .Columns("항목3").Index
                    .SetActiveCell(.Rows("카드").Index, .Columns("금액").Index)
                Case curCol = .Columns("금액").Index
                    Select Case True
                        Case curRow >= .Rows("진료총액").Index AndAlso curRow <= .Rows("지원금").Index
                            .SetActiveCell(.Rows("카드").Index, .Columns("금액").Index)
                        Case (curRow >= .Rows("카드").Index AndAlso curRow <= .Rows("현금").Index) OrElse curRow = .Rows("할인금액").Index OrElse curRow = .Rows("미수금액").Index
                            Call kumakCalculate(curRow, curCol)

                            If curRow = .Rows("현금").Index Then
                                ' From the 현금 row the cursor moves down two rows, skipping the row
                                ' just below it.
                                .SetActiveCell(curRow + 2, .Columns("금액").Index)
                            Else
                                .SetActiveCell(curRow + 1, .Columns("금액").Index)
                            End If
                        Case curRow = .Rows("계").Index OrElse curRow = .Rows("할인사유").Index OrElse curRow = .Rows("미수사유").Index
                            .SetActiveCell(curRow + 1, .Columns("금액").Index)
                        Case Else
                            .SetActiveCell(.Rows("카드").Index, .Columns("금액").Index)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Recalculates when the user leaves an amount row by mouse or Tab as well, so edits are
    ''' balanced even without Enter.
    ''' </summary>
    Private Sub sprAfter_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles sprAfter.LeaveCell
        With sprAfter.ActiveSheet
            Select Case True
                Case (e.Row >= .Rows("카드").Index AndAlso e.Row <= .Rows("현금").Index) OrElse e.Row = .Rows("할인금액").Index OrElse e.Row = .Rows("미수금액").Index
                    Call kumakCalculate(e.Row, e.Column)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Returns the received total after capping the other two payments to what srcKumak leaves of
    ''' bonKumak. srcKumak itself is never capped. For example, need 10000, source 6000, Kumak1
    ''' 3000, Kumak2 2000: 4000 is left, Kumak1 stays 3000, Kumak2 becomes 1000, and the result is
    ''' 10000.
    ''' </summary>
    Private Function sunapKumakCalculate(ByVal bonKumak As Double, ByRef srcKumak As Double, ByRef Kumak1 As Double, ByRef Kumak2 As Double) As Double
        Dim lastKumak As Double

        lastKumak = 0
        lastKumak = bonKumak - srcKumak

        If lastKumak > 0 Then
            If lastKumak >= Kumak1 Then
                lastKumak = lastKumak - Kumak1
            Else
                Kumak1 = lastKumak
                lastKumak = 0
            End If
            If lastKumak > 0 Then
                If lastKumak >= Kumak2 Then
                    lastKumak = lastKumak - Kumak2
                Else
                    Kumak2 = lastKumak
                    lastKumak = 0
                End If
            End If
        Else
            ' When the source already meets or exceeds the need, both other payments are cleared.
            Kumak1 = 0 : Kumak2 = 0
        End If

        sunapKumakCalculate = srcKumak + Kumak1 + Kumak2

    End Function

    ''' <summary>
    ''' Rebalances the amount column after an edit on row Row. The edited payment keeps its value,
    ''' the other payments are trimmed, and the discount absorbs whatever payments and unpaid do not
    ''' cover.
    ''' </summary>
    Private Sub kumakCalculate(Row As Integer, Col As Integer)
        Dim 진료총액 As Double
        Dim 카드 As Double
        Dim 새병원 As Double
        Dim 현금 As Double
        Dim 계 As Double
        Dim 할인금액 As Double
        Dim 미수금액 As Double
        Dim NeedKumak As Double
        Dim 기납액 As Double
        Dim 공급가액 As Double
        Dim 부가세액 As Double
        Dim Kumak As Double

        진료총액 = 0 : 카드 = 0 : 새병원 = 0 : 현금 = 0 : 계 = 0 : 할인금액 = 0 : 미수금액 = 0 : NeedKumak = 0 : 기납액 = 0 : 공급가액 = 0 : 부가세액 = 0 : Kumak = 0
        With sprAfter.ActiveSheet
            If IsNumeric(.CellX("환자부담", "금액").Value) Then
                진료총액 = .CellX("환자부담", "금액").Value
            End If
            If IsNumeric(.CellX("카드", "금액").Value) Then
                카드 = .CellX("카드", "금액").Value
            End If
            If IsNumeric(.CellX("현금영수증", "금액").Value) Then
                새병원 = .CellX("현금영수증", "금액").Value
            End If
            If IsNumeric(.CellX("현금", "금액").Value) Then
                현금 = .CellX("현금", "금액").Value
            End If
            If IsNumeric(.CellX("할인금액", "금액").Value) Then
                할인금액 = .CellX("할인금액", "금액").Value
            End If
            If IsNumeric(.CellX("미수금액", "금액").Value) Then
                미수금액 = .CellX("미수금액", "금액").Value
            End If
            If IsNumeric(.CellX("기수납액", "금액").Value) Then
                기납액 = .CellX("기수납액", "금액").Value
            End If
        End With

        ' The amount to settle is the patient share less what has already been paid.
        NeedKumak = 진료총액 - 기납액
        ' These fixed numbers must match the sheet positions of 카드, 현금영수증, 현금, 할인금액 and 미수금액. For
        ' any other row Kumak stays 0.
        Select Case Row
            Case 4 '카드
                Kumak = sunapKumakCalculate(NeedKumak, 카드, 새병원, 현금)
                ' An unpaid amount is kept only if it covers the whole remainder, and is then cut
                ' down to it; a smaller unpaid amount is cleared.
                If 미수금액 > 0 Then
                    If 미수금액 >= NeedKumak - Kumak Then
                        미수금액 = NeedKumak - Kumak
                    Else
                        미수금액 = 0
                    End If
                End If
                할인금액 = NeedKumak - Kumak - 미수금액
            Case 5 '현금영수증
                Kumak = sunapKumakCalculate(NeedKumak, 새병원, 카드, 현금)
                If 미수금액 > 0 Then
                    If 미수금액 >= NeedKumak - Kumak Then
                        미수금액 = NeedKumak - Kumak
                    Else
                        미수금액 = 0
                    End If
                End If
                할인금액 = NeedKumak - Kumak - 미수금액
            Case 6 '현금
                Kumak = sunapKumakCalculate(NeedKumak, 현금, 카드, 새병원)
                If 미수금액 > 0 Then
                    If 미수금액 >= NeedKumak - Kumak Then
                        미수금액 = NeedKumak - Kumak
                    Else
                        미수금액 = 0
                    End If
                End If
                할인금액 = NeedKumak - Kumak - 미수금액
            ' An edited discount makes the unpaid amount take up the rest, never going below zero.
            Case 8 '할인금액
                Kumak = 현금 + 새병원 + 카드
                미수금액 = NeedKumak - (Kumak + 할인금액)
                If 미수금액 < 0 Then
                    미수금액 = 0
                End If
            ' An edited unpaid amount is kept as typed. Only the payment total is computed, and
            ' the discount read from its cell is not changed.
            Case 10 '미수금액
                Kumak = 현금 + 새병원 + 카드
        End Select

        계 = NeedKumak - (Kumak + 할인금액 + 미수금액)

        ' Tax is split out only when the original record's Duty is "1". For example, 11000
        ' received gives 11000 / 1.1 = 10000 as the supply value and 1000 as the tax.
        If Trim(_originalRecord.Duty) = "1" Then
            Dim Qty As Double

            Qty = Kumak
            부가세액 = Qty - Round(Kumak / 1.1, 0, False, "")
            공급가액 = Kumak - 부가세액
        End If

        ' The "#,###" format has no required digit, so zero amounts show as blank cells. The 계
        ' cell shows the payment total Kumak.
        With sprAfter.ActiveSheet
            .CellX("카드", "금액").Value = Format(카드, "#,###")
            .CellX("현금영수증", "금액").Value = Format(새병원, "#,###")
            .CellX("현금", "금액").Value = Format(현금, "#,###")
            .CellX("계", "금액").Value = Format(Kumak, "#,###")
            .CellX("할인금액", "금액").Value = Format(할인금액, "#,###")
            .CellX("미수금액", "금액").Value = Format(미수금액, "#,###")
            .CellX("공급가액", "금액").Value = Format(공급가액, "#,###")
            .CellX("부가세액", "금액").Value = Format(부가세액, "#,###")
        End With

    End Sub
    ''' <summary>
    ''' The check number can be typed only while the box is checked.
    ''' </summary>
    Private Sub chkChange_CheckValueChanged(sender As Object, e As EventArgs) Handles chkChange.CheckValueChanged
        If chkChange.CheckState = CheckState.Checked Then
            txtCheckNO.ReadOnly = False
        Else
            txtCheckNO.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' A button on one of the three payment rows moves the whole payment total onto that row.
    ''' </summary>
    Private Sub sprAfter_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprAfter.ButtonClicked
        With sprAfter.ActiveSheet
            Select Case True
                Case e.Row >= .Rows("카드").Index AndAlso e.Row <= .Rows("현금").Index
                    Call kumakReset(e.Row)

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Reads the total from the 계 cell, clears all three payment cells and puts the total into row
    ''' Row. For example, 10,000 split as card 6,000 and cash 4,000 becomes cash 10,000 when cash is
    ''' clicked. Nothing is recalculated here.
    ''' </summary>
    Private Sub kumakReset(Row As Integer)
        Dim 계 As Double

        계 = 0
        With sprAfter.ActiveSheet
            If IsNumeric(.CellX("계", "금액").Value) Then
                계 = .CellX("계", "금액").Value
            End If

            .CellX("카드", "금액").Value = ""
            .CellX("현금영수증", "금액").Value = ""
            .CellX("현금", "금액").Value = ""
            .CellX(Row, "금액").Value = Format(계, "#,###")
        End With
    End Sub
End Class

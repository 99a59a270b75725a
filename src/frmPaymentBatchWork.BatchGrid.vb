' Loads and edits two payment grids on the batch payment form. snBatchReadFromIt queries snbatch
' for one itAuto and chart pair and writes one sprBatch0 row per record, keeping the record object
' in the Tag of column 0. Double-clicking a sprBatch0 row may first run restSpreadCalculate, then
' opens frmPaymentBatchAdd modally and writes the returned cash, receipt, card and discount split
' back to that row and to the form's entry boxes. Double-clicking a sprBatch1 row does the same
' for three sub-amount groups through frmPaymentBatchCareAdd. juminSeek reads and decrypts the wj
' record for a chart.
Imports FarPoint.Win
Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.CalculateClass
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports priveVik.modPaymentBatchWork

Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Clears the grid first, so an empty result leaves zero rows. Only snb_check '0' or '1' rows
    ''' with snb_dc other than '1' are read, newest snb_ymd first. Rows whose snb_restkumak is zero
    ''' are dropped unless BaseListData.입원수납.본인부담0저장 is set. The chart value doubles backslashes
    ''' before doubling quotes, so a\b'c becomes a\\b''c.
    ''' </summary>
    Private Sub snBatchReadFromIt(ByVal itAuto As Double, ByVal Chart As String)
        sprBatch0.Sheets(0).RowCount = 0

        Dim sql As String
        Dim dt As DataTable

        sql = " SELECT * FROM snbatch "
        sql = sql & " WHERE snb_itauto = " & CStr(itAuto) & " "
        sql = sql & " AND snb_chart = '" & Replace(Replace(Chart, "\", "\\"), "'", "''") & "' "
        sql = sql & " AND snb_check IN ( '0', '1' ) "
        If Not BaseListData.입원수납.본인부담0저장 Then
            sql = sql & " AND snb_restkumak <> 0 "
        End If
        sql = sql & " AND snb_dc <> '1' "
        sql = sql & " ORDER BY snb_ymd DESC, snb_fymd DESC "

        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then Exit Sub

        Dim SS As FarPoint.Win.Spread.SheetView
        SS = sprBatch0.Sheets(0)

        ' The row count is set once from the result, and i starts at the Integer default of 0 and
        ' advances once per DataRow, so grid row i always holds DataTable row i.
        SS.RowCount = dt.Rows.Count
        Dim i As Integer
        For Each DR As DataRow In dt.Rows
            Dim r As snbRecord
            r = New snbRecord
            ' The object created on the line above is replaced by the record that snbReadFromRs
            ' returns.
            r = snbReadFromRs(DR)

            ' Keeping the whole record in column 0's Tag makes fields that are not shown in any
            ' cell reachable from the grid row.
            SS.Cells(i, 0).Tag = r

            SS.Cells(i, SS.Columns("미납금액").Index).Value = Format(r.restKumak, "#,##0")
            ' 수납차액 starts equal to 미납금액, and the double-click handler later overwrites it with the
            ' dialog's remaining amount.
            SS.Cells(i, SS.Columns("수납차액").Index).Value = Format(r.restKumak, "#,##0")
            SS.Cells(i, SS.Columns("선할인금액").Index).Value = Format(r.dcKumak, "#,##0")
            ' Val turns a stored date string into a number, and the mask then inserts dashes, so
            ' 12345678 is shown as 1234-56-78.
            SS.Cells(i, SS.Columns("시작일자").Index).Value = Format(Val(r.Fymd), "####-##-##")
            SS.Cells(i, SS.Columns("종료일자").Index).Value = Format(Val(r.Lymd), "####-##-##")
            SS.Cells(i, SS.Columns("수납종류").Index).Value = r.Kind & " " & baseKindNameSeek(r.Kind)
            SS.Cells(i, SS.Columns("약정금액").Index).Value = Format(r.engageKumak, "#,##0")
            SS.Cells(i, SS.Columns("수납예정일").Index).Value = Format(Val(r.Ymd), "0000-00-00")

            SS.Cells(i, SS.Columns("수진자총액").Index).Value = Format(r.sChong, "#,##0")
            SS.Cells(i, SS.Columns("요양비용" & vbCrLf & "총액").Index).Value = Format(r.chongKumak, "#,##0")
            SS.Cells(i, SS.Columns("청구액").Index).Value = Format(r.chungKumak, "#,##0")
            SS.Cells(i, SS.Columns("본인부담금").Index).Value = Format(r.bonKumak, "#,##0")
            SS.Cells(i, SS.Columns("비급여금액").Index).Value = Format(r.bigupKumak, "#,##0")
            SS.Cells(i, SS.Columns("장애인기금").Index).Value = Format(r.jangKumak, "#,##0")
            SS.Cells(i, SS.Columns("지원금액").Index).Value = Format(r.jiwonKumak, "#,##0")
            SS.Cells(i, SS.Columns("산전지원금").Index).Value = Format(r.pregKumak, "#,##0")
            SS.Cells(i, SS.Columns("산전지원" & vbCrLf & "비급여").Index).Value = Format(r.pregBigup, "#,##0")
            SS.Cells(i, SS.Columns("대불금").Index).Value = Format(r.daebulKumak, "#,##0")
            SS.Cells(i, SS.Columns("상한초과금").Index).Value = Format(r.sangKumak, "#,##0")
            SS.Cells(i, SS.Columns("보험100/100" & vbCrLf & "총액").Index).Value = Format(r.all100, "#,##0")
            SS.Cells(i, SS.Columns("보훈진료비" & vbCrLf & "총액").Index).Value = Format(r.Chong, "#,##0")
            SS.Cells(i, SS.Columns("보훈청구액").Index).Value = Format(r.bChung, "#,##0")
            SS.Cells(i, SS.Columns("보훈100/100" & vbCrLf & "총액").Index).Value = Format(r.aChong, "#,##0")
            SS.Cells(i, SS.Columns("보훈비급여" & vbCrLf & "총액").Index).Value = Format(r.bChong, "#,##0")
            SS.Cells(i, SS.Columns("약제상한" & vbCrLf & "차액총액").Index).Value = Format(r.drugMargin, "#,##0")

            SS.Cells(i, SS.Columns("과세여부").Index).Value = Trim(r.Duty)

            ' These four columns receive raw values, unlike the amount columns above, which hold
            ' formatted strings.
            SS.Cells(i, SS.Columns("snbAuto").Index).Value = r.Auto
            SS.Cells(i, SS.Columns("입원일자").Index).Value = r.Ibymd
            SS.Cells(i, SS.Columns("수납금액").Index).Value = r.snKumak
            SS.Cells(i, SS.Columns("snbIndex").Index).Value = r.Index

            ' Check "1" colours columns 1 to 10 blue, while "2" colours them red and also replaces
            ' column 0's cell type with a text cell. Any other value keeps the default colours.
            Select Case Trim(r.Check)
                Case "2"
                    SS.Cells(i, 1, i, 10).ForeColor = Color.Red
                    SS.Cells(i, 0).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                Case "1"
                    SS.Cells(i, 1, i, 10).ForeColor = Color.Blue
            End Select

            ' The background shading is applied independently of the foreground colour chosen
            ' above, so a row can carry both.
            If Trim(r.Initial) = "1" Then
                SS.Cells(i, 1, i, 10).BackColor = Color.FromArgb(232, 217, 253)
            End If
            i += 1
        Next

        SS = Nothing
        dt = Nothing

    End Sub

    ''' <summary>
    ''' Returns the decrypted wj_jumin for the chart, or "" when no wj row matches. The ByRef
    ''' outputs come from wj_etc10 split on "|": field 0 gives checkNO, which falls back to the
    ''' decrypted value when blank; field 1 gives cashYongGubun, which becomes "1" when blank; field
    ''' 2 gives sPinYn, which becomes 1 when blank. Defaults of "", 0 and 1 are assigned first, so
    ''' absent fields keep them. For example, "|2" yields checkNO equal to the decrypted value,
    ''' cashYongGubun "2" and sPinYn 1.
    ''' </summary>
    Private Function juminSeek(ByVal Chart As String, _
                               Optional ByRef checkNO As String = "", _
                               Optional ByRef cashYongGubun As String = "", _
                               Optional ByRef sPinYn As String = "") As String
        checkNO = ""
        cashYongGubun = 0
        sPinYn = 1

        Dim sql As String
        Dim dt As DataTable
        ' wj_enctype is selected together with the Decryptsql column expression so that
        ' DecryptValue can decode wj_jumin below.
        sql = " SELECT " & Decryptsql("wj_jumin", "wj_jumin") & ", wj_etc9, wj_etc10, wj_enctype FROM wj "
        sql = sql & " WHERE wj_chart = '" & Replace(Replace(Chart, "\", "\\"), "'", "''") & "' "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return ""
        Else
            Dim dc As String
            dc = DecryptValue(Trim(dt.Rows(0)("wj_jumin") & " "), Trim(dt.Rows(0)("wj_enctype") & " "))
            Dim vwj_etc10 As String
            Dim strVal() As String
            vwj_etc10 = Trim(dt.Rows(0)("wj_etc10") & " ")

            ' Splitting an empty string yields one empty element, so strVal(0) exists, and checkNO
            ' then falls back to dc.
            strVal = Split(vwj_etc10, "|")
            checkNO = strVal(0)
            If Trim(checkNO) = "" Then checkNO = dc

            If strVal.Length > 1 Then
                cashYongGubun = strVal(1)
                If Trim(cashYongGubun) = "" Then cashYongGubun = "1"
            End If

            If strVal.Length > 2 Then
                sPinYn = strVal(2)
                If Trim(sPinYn) = "" Then sPinYn = 1
            End If

            dt = Nothing
            Return dc
        End If
    End Function

    ''' <summary>
    ''' A negative 미납금액 marks the row as a refund. In that case restSpreadCalculate is skipped, the
    ''' dialog is built with minus set to True, and on confirmation cmbSunapgu is set to "5 환불금".
    ''' </summary>
    Private Sub sprBatch0_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBatch0.CellDoubleClick
        With sprBatch0.Sheets(0)
            If Trim(txtChart.Text) = "" Then
                Msg("환자를 선택하시고 작업하세요.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            If Msg("해당건만 수납하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            txtCashKumak.Text = ""
            txtCashYongKumak.Text = ""
            txtCardKumak.Text = ""
            txtDcKumak.Text = ""

            Dim cashKumak As Double
            Dim cashYongKumak As Double
            Dim cardKumak As Double
            Dim dcKumak As Double
            Dim advanceMinusKumak As Double
            Dim pKumak As Double
            Dim pDcKumak As Double
            Dim rKumak As Double
            rKumak = tVal(.Cells(e.Row, .Columns("미납금액").Index).Value)
            pKumak = tVal(.Cells(e.Row, .Columns("수납차액").Index).Value)
            pDcKumak = tVal(.Cells(e.Row, .Columns("선할인금액").Index).Value)

        Dim minus As Boolean = If(rKumak < 0, True, False)

        If Not minus Then
            ' The Boolean result is ignored, so a rejected total does not stop the dialog from
            ' opening.
            restSpreadCalculate()
        End If

        ' The entry boxes are re-enabled only when the dialog is cancelled, so after a confirmed
        ' split they stay disabled.
        textBoxEnabled(False)

        Dim advRest As Double = 0
        Dim advMinus As Boolean = True


            Dim addForm As frmPaymentBatchAdd
            ' The advance balance and the deduction flag are passed to firstSetting together with
            ' the row's 미납금액.
            advRest = tVal(txtAdvanceKumak.Text)
            advMinus = chkAdvanceMinus.Checked

            addForm = New frmPaymentBatchAdd(minus)
            With addForm


                ' The outputs are reset before the dialog is shown, so a closed or cancelled
                ' dialog leaves inAdded False and the handler exits.
                .inAdded = False

                .cashKumak = 0
                .cashYongKumak = 0
                .cardKumak = 0
                .dcKumak = 0
                .advanceMinusKumak = 0
                .restKumak = 0

                .firstSetting(rKumak, advMinus, advRest)
                .ShowDialog()

                If .inAdded Then
                    cashKumak = .cashKumak
                    cashYongKumak = .cashYongKumak
                    cardKumak = .cardKumak
                    dcKumak = .dcKumak
                    advanceMinusKumak = .advanceMinusKumak
                    pKumak = .restKumak
                    If minus Then
                        cmbSunapgu.Text = "5 환불금"
                    End If
                Else
                    textBoxEnabled(True)
                    .Dispose()
                    Exit Sub
                End If

            End With
            addForm.Dispose()
            addForm = Nothing

            With sprBatch0.Sheets(0)
                If .Cells(e.Row, 0).Value = False Then
                    .Cells(e.Row, 0).Value = True
                End If
                ' "#,###" renders 0 as an empty string, so a payment method that was not used
                ' leaves a blank cell, unlike the "#,##0" columns.
                .Cells(e.Row, .Columns("현금").Index).Value = Format(cashKumak, "#,###")
                .Cells(e.Row, .Columns("현금영수증").Index).Value = Format(cashYongKumak, "#,###")
                .Cells(e.Row, .Columns("카드").Index).Value = Format(cardKumak, "#,###")
                .Cells(e.Row, .Columns("할인금액").Index).Value = Format(dcKumak, "#,###")
                .Cells(e.Row, .Columns("수납차액").Index).Value = Format(pKumak, "#,###")
            End With
            txtCashKumak.Text = cashKumak
            txtCashYongKumak.Text = cashYongKumak
            txtCardKumak.Text = cardKumak
            txtDcKumak.Text = dcKumak
            ' 선할인금액 is read from the row before the dialog opens and is copied into txtSDcKumak
            ' unchanged.
            txtSDcKumak.Text = pDcKumak
            txtAdvanceMinusKumak.Text = advanceMinusKumak

        End With
    End Sub

    ''' <summary>
    ''' Uses the active row rather than e.Row and exits when there is none (-1). The three 미납
    ''' amounts are passed to frmPaymentBatchCareAdd, and when Ok is set the row is filled from the
    ''' returned snblRecord.
    ''' </summary>
    Private Sub sprBatch1_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBatch1.CellDoubleClick
        Dim i As Integer

        With sprBatch1.Sheets(0)
            i = .ActiveRowIndex
            If i < 0 Then Exit Sub

            Dim oCare As Decimal
            Dim oDaiper As Decimal
            Dim oEtc As Decimal

            Dim pCare As Decimal
            Dim pDaiper As Decimal
            Dim pEtc As Decimal

            oCare = tVal(.Cells(i, .Columns("미납(간병비)").Index).Value)
            oDaiper = tVal(.Cells(i, .Columns("미납(기저귀)").Index).Value)
            oEtc = tVal(.Cells(i, .Columns("미납(기타)").Index).Value)

            ' These box values are captured before the dialog opens and go into the 선할인 columns as
            ' they are, not from the returned record.
            pCare = tVal(txtCareKumak3.Text)
            pDaiper = tVal(txtDaiperKumak3.Text)
            pEtc = tVal(txtEtcKumak3.Text)

            Dim addForm As frmPaymentBatchCareAdd
            addForm = New frmPaymentBatchCareAdd(oCare, oDaiper, oEtc)
            addForm.ShowDialog()
            If Not addForm.Ok Then
                addForm.Dispose()
                Exit Sub
            End If

            Dim R As snblRecord
            R = addForm.SettlementRecord
            addForm.Dispose()

            ' The row is ticked regardless of its previous value.
            .Cells(i, 0).Value = True
            .Cells(i, .Columns("현금(간병비)").Index).Value = Format(R.careKumak, "#,###")
            .Cells(i, .Columns("카드(간병비)").Index).Value = Format(R.careCardKumak, "#,###")
            .Cells(i, .Columns("할인(간병비)").Index).Value = Format(R.careDcKumak, "#,###")
            .Cells(i, .Columns("선할인(간병비)").Index).Value = Format(pCare, "#,##0")
            .Cells(i, .Columns("수납차액(간병비)").Index).Value = Format(R.careRest, "#,##0")

            .Cells(i, .Columns("현금(기저귀)").Index).Value = Format(R.daiperKumak, "#,###")
            .Cells(i, .Columns("카드(기저귀)").Index).Value = Format(R.daiperCardKumak, "#,###")
            .Cells(i, .Columns("할인(기저귀)").Index).Value = Format(R.daiperDcKumak, "#,###")
            .Cells(i, .Columns("선할인(기저귀)").Index).Value = Format(pDaiper, "#,##0")
            .Cells(i, .Columns("수납차액(기저귀)").Index).Value = Format(R.daiperRest, "#,##0")

            .Cells(i, .Columns("현금(기타)").Index).Value = Format(R.etcKumak, "#,###")
            .Cells(i, .Columns("카드(기타)").Index).Value = Format(R.etcCardKumak, "#,###")
            .Cells(i, .Columns("할인(기타)").Index).Value = Format(R.etcDcKumak, "#,###")
            .Cells(i, .Columns("선할인(기타)").Index).Value = Format(pEtc, "#,##0")
            .Cells(i, .Columns("수납차액(기타)").Index).Value = Format(R.etcRest, "#,##0")

        End With
    End Sub

    ''' <summary>
    ''' Toggles the four manual entry boxes together; the double-click handler calls it with False
    ''' before the dialog and with True on cancel.
    ''' </summary>
    Private Sub textBoxEnabled(ByVal nEnabled As Boolean)
        txtCashKumak.Enabled = nEnabled
        txtCashYongKumak.Enabled = nEnabled
        txtCardKumak.Enabled = nEnabled
        txtDcKumak.Enabled = nEnabled
    End Sub

    ''' <summary>
    ''' Returns False when no chart is selected or when the entered payment exceeds the total
    ''' outstanding. It returns True at once, without calling spreadCalculate, when the first
    ''' character of cmbSunapgu is 4 or 7. Otherwise it sums 미납금액 over all rows, subtracts cash plus
    ''' receipt plus card plus discount, and may apply the advance deduction before passing R to
    ''' spreadCalculate. For example, rows of 30,000 and 20,000 with cash 10,000 and card 5,000 give
    ''' snKumak 15,000 and restKumak 35,000.
    ''' </summary>
    Private Function restSpreadCalculate() As Boolean

        restSpreadCalculate = False

        If Trim(txtChart.Text) = "" Then
            Exit Function
        End If


        Dim R As snKumakRecord
        R = New snKumakRecord


        Dim AAmtKumak As Double
        Dim PAmtKumak As Double

        Dim mKumak As String

        mKumak = Microsoft.VisualBasic.Left(cmbSunapgu.Text, 1)

        Select Case Trim(mKumak)
            Case "4", "7"
                Return True
        End Select

        With sprBatch0.Sheets(0)
            Dim fKumak As Integer
            fKumak = .Columns("미납금액").Index

            Dim i As Integer
            For i = .RowCount - 1 To 0 Step -1
                ' Blank or non-numeric cells are skipped rather than passed to CDbl.
                If IsNumeric(.Cells(i, fKumak).Value) Then
                    R.orestKumak += CDbl(.Cells(i, fKumak).Value)
                End If
            Next
        End With

        R.cashKumak = tVal(txtCashKumak.Text)
        R.cashYongKumak = tVal(txtCashYongKumak.Text)
        R.cardKumak = tVal(txtCardKumak.Text)
        R.dcKumak = tVal(txtDcKumak.Text)
        R.advanceRest = tVal(txtAdvanceKumak.Text)

        R.snKumak = R.cashKumak + R.cashYongKumak + R.cardKumak + R.dcKumak

        If R.snKumak > R.orestKumak Then
            Msg("수납금액이 미납금액보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Function
        End If

        R.restKumak = R.orestKumak - R.snKumak

        ' Runs only when deduction is ticked and the balance is positive. If cash plus receipt
        ' plus card is below the balance, any receipt or card entry is rejected with a message;
        ' with cash alone, the deduction equals the entered cash.
        If chkAdvanceMinus.Checked And R.advanceRest > 0 Then
            If R.cashKumak + R.cashYongKumak + R.cardKumak >= R.advanceRest Then

                If R.cashKumak >= R.advanceRest Then
                Else
                    If R.cashYongKumak > 0 Then
                        Msg("선납차감시에는 현금영수증으로 입력할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                        If R.cardKumak > 0 Then
                            If R.cashKumak + R.cashYongKumak >= R.advanceRest Then
                                R.advanceMinusKumak = R.advanceRest

                                ' Trace: cash 3,000, receipt 5,000, card 2,000, advance 6,000.
                                ' Cash plus receipt is 8,000 and covers the advance, so AAmt is
                                ' 2,000. Cash becomes 3,000+3,000+2,000=8,000, receipt becomes
                                ' 2,000 and card becomes 0.
                                AAmtKumak = R.cashKumak + R.cashYongKumak - R.advanceRest
                                R.cashKumak = R.cashKumak + (R.cashYongKumak - AAmtKumak) + R.cardKumak
                                R.cashYongKumak = AAmtKumak
                                R.cardKumak = 0
                            Else
                                R.advanceMinusKumak = R.advanceRest

                                ' Trace: cash 1,000, receipt 2,000, card 5,000, advance 6,000.
                                ' PAmt is 8,000-6,000=2,000. Cash becomes 1,000+2,000+3,000=6,000,
                                ' card becomes 2,000 and receipt becomes 0.
                                PAmtKumak = R.cashKumak + R.cashYongKumak + R.cardKumak - R.advanceRest

                                R.cashKumak = R.cashKumak + R.cashYongKumak + (R.cardKumak - PAmtKumak)
                                R.cardKumak = PAmtKumak
                                R.cashYongKumak = 0
                            End If
                        Else
                            If R.cashKumak + R.cashYongKumak >= R.advanceRest Then
                                R.advanceMinusKumak = R.advanceRest

                                AAmtKumak = R.cashKumak + R.cashYongKumak - R.advanceRest
                                R.cashKumak = R.cashKumak + (R.cashYongKumak - AAmtKumak)
                                R.cashYongKumak = AAmtKumak
                            End If
                        End If
                    Else
                        If R.cardKumak > 0 Then
                            Msg("선납차감시에는 카드수납으로 입력할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                            If R.cashKumak + R.cardKumak >= R.advanceRest Then
                                R.advanceMinusKumak = R.advanceRest

                                ' Trace: cash 2,000, card 7,000, advance 5,000. PAmt is 4,000, so
                                ' cash becomes 5,000 and card becomes 4,000.
                                PAmtKumak = R.cashKumak + R.cardKumak - R.advanceRest
                                R.cashKumak = R.cashKumak + (R.cardKumak - PAmtKumak)
                                R.cardKumak = PAmtKumak
                            End If
                        End If
                    End If
                End If

                ' Whichever covered branch ran above, the deduction ends equal to the full advance
                ' balance.
                R.advanceMinusKumak = R.advanceRest
            Else
                If R.cashYongKumak > 0 Then
                    Msg("선납차감시에는 현금영수증으로 입력할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Function
                Else
                    If R.cardKumak > 0 Then
                        Msg("선납차감시에는 카드수납으로 입력할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                        Exit Function
                    Else
                        R.advanceMinusKumak = R.cashKumak + R.cashYongKumak + R.cardKumak
                    End If
                End If
            End If

            ' Each reshuffle above keeps the sum of cash, receipt and card unchanged, so
            ' restKumak, computed before the reshuffle, still matches these written-back values.
            txtCashKumak.Text = R.cashKumak
            txtCashYongKumak.Text = R.cashYongKumak
            txtCardKumak.Text = R.cardKumak
            txtAdvanceMinusKumak.Text = R.advanceMinusKumak
        End If

        Call spreadCalculate(R)
        Return True

    End Function

End Class

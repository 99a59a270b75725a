' Saves a payment for the selected patient from the batch payment screen. paymentChartAdd
' validates the form, builds one snRecord of amounts, and passes it, with merged statement and
' item data, to youngsuCall. For receipt types other than 4 and 7, it walks the checked rows of
' sprBatch0. Column 0 holds each row's check flag and an snbRecord in its Tag. For each row it
' rechecks the stored balance with minapKumakChanged, adds the batch totals through MergeSnbIntoSn
' and MergeStbIntoSt, and gathers item lines through LoadSlbRecords and slAdd. cashLimitKumakSeek
' and spreadCashReset read and rewrite the same grid, so the cash-receipt rule reaches both the
' totals and the rows.
Imports pelnodexModCommon
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports FarPoint.Win.Spread

Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns False on any failed check, a declined prompt or a stale row, and True only after
    ''' youngsuCall succeeds. btnGubun 2 sets AuthPrint and asks for a reprint after the save.
    ''' </summary>
    Private Function paymentChartAdd(btnGubun As Integer) As Boolean
        Dim ii As Integer
        Dim newAuto As Double
        Dim sn As New snRecord
        Dim sunap As Double
        Dim restKumak As Double
        Dim cardAuthGubun As String
        Dim cashDcKumak As Double
        Dim spreadIndex As Integer
        Dim advanceMinusGubun As Boolean

        Dim cashLimitKumak As Double

        ' Read once here and passed unchanged to spreadToSnbl for every checked row.
        advanceMinusGubun = chkAdvanceMinus.Checked

        If Trim(_chartInfo.Chart) = "" Then
            MsgBox("환자를 선택하세요.!!", MsgBoxStyle.Information, "샘 플 회 사 (주)")
            Return False
        End If

        sn.jobGubun = 12
        sn.btnGubun = btnGubun

        If sn.btnGubun = 2 Then sn.AuthPrint = True

        sn.Saup = _chartInfo.Saup
        sn.Weibgu = _chartInfo.Weibgu
        sn.Chart = _chartInfo.Chart
        sn.Suname = _chartInfo.Suname
        sn.Yuhyung = _chartInfo.Yuhyung

        sn.Jinchal = _chartInfo.Jinchal
        sn.bsCode = _chartInfo.bsCode

        ' Dates are kept as fixed-width yyyyMMdd text, which MergeSnbIntoSn later orders by plain
        ' string comparison.
        sn.Ymd = Format(SettlementDateInput.Value, "yyyyMMdd")
        sn.Gonghyu = ""
        ' The code is the first character of the combo text, and only 2, 3, 4, 5 and 7 are
        ' accepted.
        sn.sunapGu = Strings.Left(cmbSunapgu.Text, 1)

        Select Case Trim(sn.sunapGu)
            Case "2", "3", "4", "5", "7"
            Case Else
                Msg("수납구분을 선택하셔야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
        End Select

        sn.magamGu = Strings.Left(cmbMagamgu.Text, 1)

        Select Case Trim(sn.magamGu)
            Case "1", "2", "3"
            Case Else
                Msg("마감구분은 `심야2`, `정상`, `심야1`중 하나를 선택하셔야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
        End Select

        sn.Jymd = _chartInfo.Ibymd
        sn.jAuto = _chartInfo.itAuto
        sn.Cash = tVal(txtCashKumak.Text)
        ' For type 5 a negative cash entry is made positive, so -30000 becomes 30000. The discount
        ' for this type is cleared further down.
        If sn.sunapGu = "5" Then sn.Cash = Math.Abs(sn.Cash)
        sn.CashYongKumak = tVal(txtCashYongKumak.Text)
        sn.Card = tVal(txtCardKumak.Text)

        sn.dcKumak = tVal(txtDcKumak.Text)
        sn.DcSayu = Strings.Left(DiscountReasonCombo.Text, 2)

        cashDcKumak = tVal(txtSDcKumak.Text)

        sn.gongKumak = tVal(txtSupplyKumak.Text)
        sn.vatKumak = tVal(txtVAT.Text)
        ' Duty is set only when the supply amount or the VAT is positive. Otherwise it is left as
        ' it was.
        If sn.gongKumak > 0 Or sn.vatKumak > 0 Then sn.Duty = "Y"

        sn.advanceMinusKumak = tVal(txtAdvanceMinusKumak.Text)

        ' The cash discount is folded into dcKumak, so the total below counts both discounts.
        If cashDcKumak > 0 Then
            sn.dcKumak = sn.dcKumak + cashDcKumak
        End If

        ' With Setup230 set to Y, no cash is moved into the cash-receipt amount and cashAuth stays
        ' 0.
        If UCase(WSREC.Setup230) = "Y" Then
            sn.cashAuth = 0
        Else
            sn.cashAuth = 0
            Select Case Trim(sn.sunapGu)
                ' Types 4 and 7 move any positive cash into the cash-receipt amount without
                ' checking the 100,000 threshold.
                Case "4", "7"
                    If sn.Cash > 0 Then
                        Msg("총진료비가 10만원 이상이면 현금영수증을 발행하여야 합니다.!!" + Chr(13) + Chr(10) + "현금금액이 현금영수증금액에 합해집니다.!!", MessageBoxButtons.OK, 1, "")
                        sn.CashYongKumak = sn.CashYongKumak + sn.Cash
                        sn.Cash = 0
                        txtCashKumak.Text = Format(sn.Cash, "#,###")
                        txtCashYongKumak.Text = Format(sn.CashYongKumak, "#,###")
                    End If
                    If sn.CashYongKumak > 0 Then sn.cashAuth = 1
                ' Type 5 moves no cash, and cashAuth stays 0.
                Case "5"
                Case Else
                    ' A nonzero limit means the checked bills total at least 100,000. Cash is moved
                    ' only when it exceeds the advance being deducted.
                    cashLimitKumak = cashLimitKumakSeek()

                    ' Example: with a limit of 120000, cash of 50000 and a deduction of 20000, the
                    ' difference is 30000, so all 50000 moves and cash becomes 0. With cash of
                    ' 20000 the difference is 0 and nothing moves.
                    If (cashLimitKumak > 0 And (sn.Cash - sn.advanceMinusKumak) > 0) Then
                        Msg("총진료비가 10만원 이상이면 현금영수증을 발행하여야 합니다.!!" + Chr(13) + Chr(10) + "현금금액이 현금영수증금액에 합해집니다.!!", MessageBoxButtons.OK, 1, "")
                        sn.CashYongKumak = sn.CashYongKumak + sn.Cash
                        sn.Cash = 0
                        txtCashKumak.Text = Format(sn.Cash, "#,###")
                        txtCashYongKumak.Text = Format(sn.CashYongKumak, "#,###")
                        ' Repeats the same move on each checked grid row, so the row amounts match
                        ' the new totals.
                        spreadCashReset()

                    End If

                    If sn.CashYongKumak > 0 Then sn.cashAuth = 1

            End Select
        End If

        If sn.sunapGu = "5" Then sn.dcKumak = 0

        ' Example: cash 0, cash receipt 50000, card 30000 and discount 5000 give 85000. A total of
        ' 0 needs the user's confirmation to go on.
        sunap = sn.Cash + sn.CashYongKumak + sn.Card + sn.dcKumak

        If sunap = 0 Then
            If Msg("수납할 금액이 없습니다.!!" + Chr(13) + Chr(10) + "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                Return False
            End If
        End If

        ' A cash receipt needs an ID number. cashYongGubun becomes 1 and spinYn becomes 0 only
        ' when their option buttons are checked.
        If sn.cashAuth > 0 Then
            sn.sinbunNum = Trim(txtCheckNO.Text)
            If Trim(sn.sinbunNum) = "" Then
                Msg("현금영수증인경우 신분확인번호를 입력하셔야합니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
            sn.cashYongGubun = 0

            If optCashGubun1.Checked Then sn.cashYongGubun = 1

            sn.spinYn = 1
            If optCardGubun1.Checked = True Then sn.spinYn = 0

            ' When chkChange is checked, the entered number is written back for the patient before
            ' the payment is saved.
            If chkChange.Checked Then checkNOUpdate(sn.Chart, sn.sinbunNum, sn.cashYongGubun, sn.spinYn)
        End If

        If chkBank.Checked = True Then

            sn.tongYn = "Y"
            ' The account number is the text before the first "|" in the bank combo. An empty
            ' selection gives an empty number and is rejected.
            sn.TongJangNum = Trim(Split(cmbBank.Text, "|")(0))

            If Trim(sn.TongJangNum) = "" Then
                Msg("통장수납시에는 입금통장을 선택하셔야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
            If bankSeek(sn.TongJangNum, sn.TongBank, sn.TongAccount, sn.TongAcctName) = False Then
                Msg("등록되지 않은 통장입니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If

            sn.TongInymd = Format(dtiBankDate.Value, "yyyyMMdd")
            sn.TongInname = Trim(txtPerson.Text)
            sn.TongKumak = 0
            ' A non-numeric deposit amount leaves TongKumak at 0 without a message. Only a numeric
            ' 0 is refused.
            If IsNumeric(txtBankKumak.Text) Then
                sn.TongKumak = tVal(txtBankKumak.Text)
                If sn.TongKumak = 0 Then
                    Msg("통장수납 입금금액을 입력하세요.!!", MessageBoxButtons.OK, 1, "")
                    Return False
                End If
            End If

        End If

        If sn.Card > 0 Then
            sn.cardAuth = False

            ' The third character of Setup99 decides whether card approval is requested.
            cardAuthGubun = UCase(Mid(WSREC.Setup99, 3, 1))
            If cardAuthGubun = "Y" Then sn.cardAuth = True
        End If

        sn.Username = _currentUser.ID
        sn.Chamgo = GetStr(txtMemo.Text, 0)
        sn.ComputerName = COMNAME
        sn.notNapbu = 0.0#       '미납금
        sn.Ending = "0"         '마감구분

        ' Ending becomes "1" only when the closing feature is on, the user's part is "9" and
        ' chkEnd is checked.
        If BaseListR.수납마감.사용 Then
            If Trim(_currentUser.Part) = "9" Then '경리담당
                If chkEnd.Checked Then
                    sn.Ending = "1"
                End If
            End If
        End If

        ' The patient's remaining deposit is read once here and handed to every row's spreadToSnbl
        ' call.
        restKumak = depositRestSeek("1", sn.Chart, 0, "", False)

        Dim stbR As New stbRecord
        Dim slbR() As slbRecord

        ' MergeStbIntoSt fills slots 1 to 35 and never touches slot 0.
        stbR.hkR = New stSubRecord(35) {}  '1회~35회
        ' Slot 0 is a placeholder, because slAdd searches and appends from index 1.
        slbR = New slbRecord(0) {}

        Dim snblR() As snblRecord = Nothing

        ' Types 4 and 7 skip the grid. Their period is the settlement date, and the original
        ' amount is the total entered.
        Select Case Trim(sn.sunapGu)
            Case "4", "7"

                sn.Symd = sn.Ymd
                sn.Eymd = sn.Ymd
                sn.wonSunapKumak = sunap
            Case Else

                ' snblR(0) stays empty, because spreadIndex is raised before each row is stored,
                ' so rows fill from index 1.
                ReDim snblR(0)
                ' The deduction entered is shared by the rows, not taken again by each one.
                Dim advanceLeft As Double = sn.advanceMinusKumak

                With sprBatch0.Sheets(0)

                    ' Rows are read from the bottom up, and that order decides which row's values
                    ' win in the last-wins fields of the merges.
                    For ii = .RowCount - 1 To 0 Step -1

                        If .Cells(ii, 0).Value = False Then Continue For

                        Dim snbR As New snbRecord

                        ' A Tag that is not an snbRecord leaves a new record whose Auto is 0,
                        ' which ends the save on the next line.
                        If TypeOf (.Cells(ii, 0).Tag) Is snbRecord Then
                            snbR = CType(.Cells(ii, 0).Tag, snbRecord)
                        End If

                        If snbR.Auto = 0 Then Return False

                        ' Stops the whole save when another user has already changed this batch's
                        ' balance since the grid was loaded.
                        If minapKumakChanged(snbR.restKumak, snbR.Auto) = True Then Return False

                        sn.notNapbu += tVal(.Cells(ii, .Columns("수납차액").Index).Value)    '미납금

                        ' A failed re-read means the batch changed, so the patient list is
                        ' reloaded and nothing is saved.
                        If MergeSnbIntoSn(sn, snbR.Auto) = False Then
                            Msg("계산이 다시 되었습니다. 환자의 정보를 다시 조회합니다.!!", MessageBoxButtons.OK, 1, "")
                            ReCellClickOnList(sn.Chart)
                            Return False
                        End If

                        ' Index "2" rows add only their dates and balance to sn. Kind "1" rows
                        ' also skip the statement merge but still add their item lines.
                        If snbR.Index <> "2" Then
                            If snbR.Kind <> "1" Then
                                MergeStbIntoSt(stbR, snbR.Auto)
                            End If

                            LoadSlbRecords(slbR, snbR.Auto)
                        End If

                        spreadIndex += 1

                        ReDim Preserve snblR(spreadIndex)

                        ' Each row gets only the deduction still left. Example: 50000 entered and
                        ' a first-row deposit of 30000 leave 20000 for the next row.
                        Dim snRow = sn : snRow.advanceMinusKumak = advanceLeft
                        spreadToSnbl(ii, snblR(spreadIndex), snRow, snbR.Auto, restKumak, advanceMinusGubun)
                        advanceLeft -= snblR(spreadIndex).depositKumak

                        ' The prior amounts reported by each row are summed into the ki totals
                        ' saved with the payment.
                        sn.kiCash += snblR(spreadIndex).prevCashKumak
                        sn.kiCashYong += snblR(spreadIndex).prevCashYongKumak
                        sn.kiCard += snblR(spreadIndex).prevCardKumak
                        sn.kiDc += snblR(spreadIndex).prevDcKumak
                    Next

                End With

                ' If no row set a start or end date, the settlement date is used.
                If Trim(sn.Symd) = "" Then sn.Symd = sn.Ymd
                If Trim(sn.Eymd) = "" Then sn.Eymd = sn.Ymd

                slSort(slbR)
        End Select

        ' youngsuCall saves the payment and returns its new key in newAuto. On failure, no detail
        ' records are written.
        If youngsuCall(sn, stbR, slbR, _currentUser, newAuto) = False Then
            Return False
        Else

            ' Types 4 and 7 store a single record, and the other types store the per-row records
            ' built in the loop.
            Select Case Trim(sn.sunapGu)
                Case "4", "7"
                    snbmInAdd(sn, newAuto, _currentUser)
                Case Else
                    snblAdd(snblR, newAuto)
            End Select

            If btnGubun = 2 Then
                ' Type 4 is never reprinted here.
                If sn.sunapGu <> "4" Then yongsuRePrint(newAuto, sn.Ymd, False, False, False, "", True)
            End If

            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns True, and shows a message, only when the batch row exists and its stored balance
    ''' differs from the grid's. Example: grid 50000 against stored 20000 gives True. A missing row
    ''' keeps the -1 marker and gives False.
    ''' </summary>
    Friend Function minapKumakChanged(restKumak As Double, snbAuto As Double) As Boolean

        Dim snbRestKumak As Double = -1

        Dim sql As String = String.Format("
        SELECT snb_restkumak FROM snbatch WHERE snb_auto = {0}", snbAuto)

        With modCommon.My_SELECT(modCommon.myCon, sql, modCommon.WSREC.DBDir)

            If .Rows.Count > 0 Then
                snbRestKumak = .Rows(0)("snb_restkumak")
            End If

            .Dispose()
        End With

        minapKumakChanged = IIf(snbRestKumak > -1 AndAlso restKumak <> snbRestKumak, True, False)

        If minapKumakChanged Then
            modCommon.Msg("다른 사용자가 이미 수납한 기록이 있습니다. 다시 조회하여 진행하세요.", MessageBoxButtons.OK, 1, "")
        End If

    End Function

    ''' <summary>
    ''' Sums the total and patient-share amounts of checked rows that have a nonzero itAuto. The
    ''' total is used, or the patient share when the total is 0. Example: totals 0 and shares 120000
    ''' give 120000, while totals of 90000 give 0 because they are under 100000.
    ''' </summary>
    Private Function cashLimitKumakSeek() As Double
        Dim tK, bK As Double
        Dim tR As Double

        With sprBatch0.Sheets(0)

            For ii As Integer = 0 To .RowCount - 1
                If .Cells(ii, 0).Value = False Then Continue For

                Dim snbR As New snbRecord

                If TypeOf (.Cells(ii, 0).Tag) Is snbRecord Then
                    snbR = CType(.Cells(ii, 0).Tag, snbRecord)
                End If

                If snbR.itAuto = 0 Then Continue For

                tK = tK + snbR.chongKumak
                bK = bK + snbR.bonKumak

            Next

        End With

        tR = tK

        If tR = 0 Then tR = bK

        If tR < 100000 Then tR = 0

        cashLimitKumakSeek = tR

    End Function

    ''' <summary>
    ''' On every checked row with a nonzero itAuto, cash moves into the cash-receipt column.
    ''' Example: 10000 cash and 5000 receipt become 0 and 15000. Rows with no cash are left
    ''' untouched.
    ''' </summary>
    Private Sub spreadCashReset()
        Dim buho As Integer
        Dim bi, ci As Double

        With sprBatch0.Sheets(0)
            For buho = 0 To .RowCount - 1
                If .Cells(buho, 0).Value = False Then Continue For

                Dim snbR As New snbRecord

                If TypeOf (.Cells(buho, 0).Tag) Is snbRecord Then
                    snbR = CType(.Cells(buho, 0).Tag, snbRecord)
                End If

                If snbR.itAuto = 0 Then Continue For

                bi = tVal(.Cells(buho, .Columns("현금").Index).Value)
                ci = tVal(.Cells(buho, .Columns("현금영수증").Index).Value)

                If bi > 0 Then
                    ci += bi
                    bi = 0

                    .Cells(buho, .Columns("현금").Index).Value = bi
                    .Cells(buho, .Columns("현금영수증").Index).Value = ci

                End If


            Next

        End With
    End Sub

    ''' <summary>
    ''' Re-reads the batch by its key and adds it into snR. Returns False only when that read fails,
    ''' which the caller treats as a recalculated batch.
    ''' </summary>
    Private Function MergeSnbIntoSn(ByRef snR As snRecord, snbAuto As Double) As Boolean
        Dim snbR As New snbRecord

        If snbReadFromAuto(snbR, snbAuto) = False Then
            Return False
        End If

        ' Symd keeps the earliest Fymd and Eymd the latest Lymd, both compared as yyyyMMdd text.
        If Trim(snR.Symd) = "" Then
            snR.Symd = snbR.Fymd
        Else
            If Trim(snR.Symd) > Trim(snbR.Fymd) Then
                snR.Symd = snbR.Fymd
            End If
        End If

        If Trim(snR.Eymd) = "" Then
            snR.Eymd = snbR.Lymd
        Else
            If Trim(snR.Eymd) < Trim(snbR.Lymd) Then
                snR.Eymd = snbR.Lymd
            End If
        End If

        ' The last merged row's Jongbl is the one kept.
        snR.Jongbl = snbR.Jongbl

        ' Index "2" batches add no amounts or days, only their balance to wonSunapKumak below.
        Select Case Trim(snbR.Index)
            Case "2"
            Case Else
                snR.Ilsu = Val(snR.Ilsu) + snbR.Ilsu

                snR.ChongKumak = snR.ChongKumak + snbR.chongKumak
                snR.chungKumak = snR.chungKumak + snbR.chungKumak
                snR.boninKumak = snR.boninKumak + snbR.bonKumak
                snR.bigupKumak = snR.bigupKumak + snbR.bigupKumak
                snR.JangKumak = snR.JangKumak + snbR.jangKumak
                snR.DaebulKumak = snR.DaebulKumak + snbR.daebulKumak
                snR.sanghanKumak = snR.sanghanKumak + snbR.sangKumak

                snR.All100 = snR.All100 + snbR.all100
                snR.Chong = snR.Chong + snbR.Chong
                snR.BChung = snR.BChung + snbR.bChung
                snR.AChong = snR.AChong + snbR.aChong
                snR.BChong = snR.BChong + snbR.bChong
                snR.jiwonKumak = snR.jiwonKumak + snbR.jiwonKumak
                snR.pregKumak = snR.pregKumak + snbR.pregKumak
                snR.pregBigup = snR.pregBigup + snbR.pregBigup
                snR.drugMargin = snR.drugMargin + snbR.drugMargin
                snR.Schong = snR.Schong + snbR.sChong
                ' The add amount is counted as a non-covered charge only for Kind "1" batches.
                If Trim(snbR.Kind) = "1" Then
                    snR.addBigup = snR.addBigup + snbR.addKumak
                End If
                snR.notPayKumak += snbR.notPayKumak
        End Select

        ' Every merged batch adds its remaining balance, so wonSunapKumak ends as the sum over all
        ' checked rows.
        snR.wonSunapKumak = snR.wonSunapKumak + snbR.restKumak

        Return True

    End Function

    ''' <summary>
    ''' Adds a batch's stored statement into stbR, slot by slot for slots 1 to 35 and then field by
    ''' field. The last merged batch's bonIndex is kept.
    ''' </summary>
    Private Function MergeStbIntoSt(ByRef stbR As stbRecord, snbAuto As Double) As Boolean
        Dim ii As Integer
        Dim stbR2 As New stbRecord

        If stbReadFromAuto(stbR2, snbAuto) = False Then
            Return False
        End If

        For ii = 1 To 35
            stbR.hkR(ii).Bon = stbR.hkR(ii).Bon + stbR2.hkR(ii).Bon
            stbR.hkR(ii).Chung = stbR.hkR(ii).Chung + stbR2.hkR(ii).Chung
            stbR.hkR(ii).All100 = stbR.hkR(ii).All100 + stbR2.hkR(ii).All100
            stbR.hkR(ii).Bigup = stbR.hkR(ii).Bigup + stbR2.hkR(ii).Bigup

        Next

        stbR.bonIndex = stbR2.bonIndex
        stbR.Ilsu = stbR.Ilsu + stbR2.Ilsu
        stbR.sChong = stbR.sChong + stbR2.sChong
        stbR.chongKumak = stbR.chongKumak + stbR2.chongKumak
        stbR.bonKumak = stbR.bonKumak + stbR2.bonKumak
        stbR.chungKumak = stbR.chungKumak + stbR2.chungKumak
        stbR.bigupKumak = stbR.bigupKumak + stbR2.bigupKumak
        stbR.jangKumak = stbR.jangKumak + stbR2.jangKumak
        stbR.jiwonKumak = stbR.jiwonKumak + stbR2.jiwonKumak
        stbR.allKumak = stbR.allKumak + stbR2.allKumak
        stbR.allChongKumak = stbR.allChongKumak + stbR2.allChongKumak
        stbR.aChongKumak = stbR.aChongKumak + stbR2.aChongKumak
        stbR.bChongKumak = stbR.bChongKumak + stbR2.bChongKumak
        stbR.bChungKumak = stbR.bChungKumak + stbR2.bChungKumak
        stbR.pregKumak = stbR.pregKumak + stbR2.pregKumak
        stbR.pregBigup = stbR.pregBigup + stbR2.pregBigup
        stbR.daebulKumak = stbR.daebulKumak + stbR2.daebulKumak
        stbR.sangKumak = stbR.sangKumak + stbR2.sangKumak
        stbR.drugMargin = stbR.drugMargin + stbR2.drugMargin

        Return True
    End Function

    ''' <summary>
    ''' Reads the batch's item lines in slb_seq order and merges each into slR through slAdd. With
    ''' no lines it returns False and leaves slR as it was.
    ''' </summary>
    Private Function LoadSlbRecords(ByRef slR() As slbRecord, snbAuto As Double) As Boolean
        Dim dt As DataTable
        Dim sql As String
        Dim slbR As slbRecord

        sql = " SELECT * FROM slbatch "
        sql = sql + " WHERE slb_snbauto = " & snbAuto & " "
        sql = sql + " ORDER BY slb_seq ASC "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return False
        End If

        For Each dr As DataRow In dt.Rows

            slbR = slbReadFromRs(dr)

            slAdd(slR, slbR)
        Next

        dt = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Lines match when their codes, category, position code, daily dose, count, dose days and unit
    ''' price all agree. A match adds the quantity and amount into the existing line, and anything
    ''' else is appended. Example: two matching lines with Chongto 3 and 2 become one line with 5.
    ''' </summary>
    Private Sub slAdd(ByRef slR() As slbRecord, slbR As slbRecord)
        Dim ii As Integer
        Dim k As Integer
        Dim s1, s2 As String
        Dim find1 As Boolean

        find1 = False

        ' String fields join with +, and the numeric fields that follow join with & and a "|"
        ' separator, which converts them to text.
        s1 = slbR.ysCode + slbR.Yakgu + slbR.hCode + slbR.mCode + slbR.Gasan + slbR.Gu + slbR.Wecode & "|" & slbR.Ilto & "|" & slbR.Haesu & "|" & slbR.hToyak & "|" & slbR.Danga

        ' The search starts at 1 because slot 0 is the placeholder made by the caller.
        For ii = 1 To UBound(slR)
            With slR(ii)
                s2 = .ysCode + .Yakgu + .hCode + .mCode + .Gasan + .Gu + .Wecode & "|" & .Ilto & "|" & .Haesu & "|" & .hToyak & "|" & .Danga

                ' Both keys are trimmed before comparing, so differences only at the ends are
                ' ignored.
                If Trim(s1) = Trim(s2) Then
                    slR(ii).Chongto = slR(ii).Chongto + slbR.Chongto
                    slR(ii).Kumak = slR(ii).Kumak + slbR.Kumak
                    find1 = True
                    Exit For
                End If
            End With
        Next

        If find1 = False Then
            k = UBound(slR) + 1

            ReDim Preserve slR(k)

            slR(k) = slbR
        End If

    End Sub

End Class

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports GrapeCity.Win.PluginInputMan
Imports DevComponents.DotNetBar
Imports pelnodexModCommon


Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Spreads one category's payment over the grid rows, working out per-row cash, card, discount
    ''' and remaining balance. CareName picks the category and must match the text inside the grid's
    ''' column headers. snCareKumak is cash plus card, and careDcKumak is added on top and handed
    ''' out as discount. restSpreadCalculateCare calls this only after its balance check has passed.
    ''' </summary>
    Private Sub spreadCalculateCare(CareName As String, snCareKumak As Double, careCashKumak As Double, careCardKumak As Double, careDcKumak As Double)
        Dim myCareName As String = CareName
        Dim siksaData As snKumakRecord
        siksaData = New snKumakRecord
        ' The pool to hand out is payment plus discount. Each row that receives money takes its
        ' share from this pool.
        siksaData.restKumak = snCareKumak + careDcKumak
        siksaData.cashKumak = careCashKumak
        siksaData.cardKumak = careCardKumak
        siksaData.dcKumak = careDcKumak
        ' Only rows whose whole unpaid amount is covered add their pre-discount to this sum. Rows
        ' that are partly covered or skipped add nothing.
        Dim sdcKumak As Double = 0

        With sprBatch1.Sheets(0)
            Dim i As Integer
            ' Rows are filled from the last row upward, so the bottom rows are settled first and
            ' the top rows get whatever is left.
            For i = .RowCount - 1 To 0 Step -1
                Dim wonData As snKumakRecord
                wonData = New snKumakRecord
                ' Builds the header for this category, so cWon("미납") looks up the column "미납(간병비)"
                ' when the category is 간병비.
                Dim cWon = Function(colName As String) .Columns($"{colName}({myCareName})").Index
                wonData.orestKumak = tVal(.Cells(i, cWon("미납")).Value)
                wonData.sdcKumak = tVal(.Cells(i, cWon("선할인")).Value)

                ' Once the pool is used up, the remaining rows only have this category's earlier
                ' allocation undone. They are not given new amounts.
                If siksaData.restKumak <= 0 Then
                    Dim cKumak As Double = 0
                    ' Adds the unpaid amounts of the other two categories. A row that still owes
                    ' in another category keeps its tick and its cells unchanged.
                    If myCareName <> "간병비" Then cKumak += tVal(.Cells(i, .Columns($"미납(간병비)").Index).Value)
                    If myCareName <> "기저귀" Then cKumak += tVal(.Cells(i, .Columns($"미납(기저귀)").Index).Value)
                    If myCareName <> "기타" Then cKumak += tVal(.Cells(i, .Columns($"미납(기타)").Index).Value)

                    ' A row with nothing unpaid in the other categories is unticked and its cells
                    ' for this category are reset. A row that was already unticked is skipped, so
                    ' its cells stay as they were.
                    If cKumak <= 0 Then
                        '전체 항목이 0 이면 체크해제 한다.
                        If .Cells(i, 0).Value = True Then
                            .Cells(i, 0).Value = False
                        Else
                            Continue For
                        End If
                        .Cells(i, cWon("현금")).Value = ""
                        .Cells(i, cWon("카드")).Value = ""
                        .Cells(i, cWon("할인")).Value = ""
                        ' With nothing paid, the difference shown is the row's full unpaid amount.
                        .Cells(i, cWon("수납차액")).Value = Format(wonData.orestKumak, "#,##0")
                    End If
                Else
                    ' The pool covers this row's full unpaid amount. The row is settled, and the
                    ' tender is applied in the order cash, then card, then discount, each capped
                    ' at what the row still owes.
                    If siksaData.restKumak >= wonData.orestKumak Then
                        wonData.snKumak = wonData.orestKumak
                        wonData.restKumak = wonData.orestKumak
                        '현금처리
                        If siksaData.cashKumak > 0 Then
                            ' Takes as much of the remaining cash as the row still owes. Any cash
                            ' left over stays in the pool for the rows above.
                            If wonData.restKumak >= siksaData.cashKumak Then
                                wonData.cashKumak = siksaData.cashKumak
                                siksaData.cashKumak = 0
                            Else
                                wonData.cashKumak = wonData.restKumak
                                siksaData.cashKumak = siksaData.cashKumak - wonData.cashKumak
                            End If
                            wonData.restKumak = wonData.restKumak - wonData.cashKumak
                        End If
                        '카드처리
                        If wonData.restKumak > 0 And siksaData.cardKumak > 0 Then
                            If wonData.restKumak >= siksaData.cardKumak Then
                                wonData.cardKumak = siksaData.cardKumak
                                siksaData.cardKumak = 0
                            Else
                                wonData.cardKumak = wonData.restKumak
                                siksaData.cardKumak = siksaData.cardKumak - wonData.cardKumak
                            End If
                            wonData.restKumak = wonData.restKumak - wonData.cardKumak
                        End If
                        '할인금액처리
                        If wonData.restKumak > 0 And siksaData.dcKumak > 0 Then
                            If wonData.restKumak >= siksaData.dcKumak Then
                                wonData.dcKumak = siksaData.dcKumak
                                siksaData.dcKumak = 0
                            Else
                                wonData.dcKumak = wonData.restKumak
                                siksaData.dcKumak = siksaData.dcKumak - wonData.dcKumak
                            End If
                            wonData.restKumak = wonData.restKumak - wonData.dcKumak
                        End If

                        ' The pre-discount is added only for rows that are settled in full.
                        If wonData.sdcKumak > 0 Then
                            sdcKumak += wonData.sdcKumak
                        End If
                        ' A settled row shows a difference of 0, whatever tender was applied to
                        ' it.
                        wonData.restKumak = 0
                    Else
                        ' The pool is smaller than this row's unpaid amount. For example, a pool
                        ' of 10000 with 10000 card left and a row owing 40000 gives card 10000 and
                        ' a difference of 40000 - 10000 = 30000.
                        wonData.snKumak = siksaData.restKumak
                        wonData.restKumak = wonData.orestKumak
                        '현금처리
                        If siksaData.cashKumak > 0 Then
                            If wonData.restKumak >= siksaData.cashKumak Then
                                wonData.cashKumak = siksaData.cashKumak
                                siksaData.cashKumak = 0
                            Else
                                wonData.cashKumak = wonData.restKumak
                                siksaData.cashKumak = siksaData.cashKumak - wonData.cashKumak
                            End If
                            wonData.restKumak = wonData.restKumak - wonData.cashKumak
                        End If
                        '카드처리
                        If wonData.restKumak > 0 And siksaData.cardKumak > 0 Then
                            If wonData.restKumak >= siksaData.cardKumak Then
                                wonData.cardKumak = siksaData.cardKumak
                                siksaData.cardKumak = 0
                            Else
                                wonData.cardKumak = wonData.restKumak
                                siksaData.cardKumak = siksaData.cardKumak - wonData.cardKumak
                            End If
                            wonData.restKumak = wonData.restKumak - wonData.cardKumak
                        End If
                        '할인금액처리
                        If wonData.restKumak > 0 And siksaData.dcKumak > 0 Then
                            If wonData.restKumak >= siksaData.dcKumak Then
                                wonData.dcKumak = siksaData.dcKumak
                                siksaData.dcKumak = 0
                            Else
                                wonData.dcKumak = wonData.restKumak
                                siksaData.dcKumak = siksaData.dcKumak - wonData.dcKumak
                            End If
                            wonData.restKumak = wonData.restKumak - wonData.dcKumak
                        End If

                        ' The row's difference is its unpaid amount minus the pool that reached
                        ' it. It does not depend on the cash, card and discount split above.
                        wonData.restKumak = wonData.orestKumak - siksaData.restKumak
                    End If
                    ' After a partial row the pool reaches 0, so every row above it goes through
                    ' the exhausted branch.
                    siksaData.restKumak = siksaData.restKumak - wonData.snKumak
                    ' Any row that took part in the allocation is ticked.
                    If .Cells(i, 0).Value = False Then .Cells(i, 0).Value = True
                    .Cells(i, cWon("현금")).Value = Format(wonData.cashKumak, "#,##0")
                    .Cells(i, cWon("카드")).Value = Format(wonData.cardKumak, "#,##0")
                    .Cells(i, cWon("할인")).Value = Format(wonData.dcKumak, "#,##0")
                    .Cells(i, cWon("수납차액")).Value = Format(wonData.restKumak, "#,##0")
                End If
            Next i
        End With

        ' Shows the summed pre-discount in the fourth box of the category, which is index 3. The
        ' Double value is turned into its text form when assigned.
        Select Case myCareName
            Case "간병비"
                txtCareKumak(3).Text = sdcKumak
            Case "기저귀"
                txtDaiperKumak(3).Text = sdcKumak
            Case "기타"
                txtEtcKumak(3).Text = sdcKumak
        End Select
    End Sub

    Private Sub cmbSection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSection.SelectedIndexChanged
        ' These handlers do nothing until FormLoadChk is True, so changing these controls before
        ' then does not reload the list.
        If FormLoadChk = False Then Exit Sub
        listLoad()
    End Sub

    Private Sub dtiYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtiYmd.ValueChanged
        If FormLoadChk = False Then Exit Sub
        listLoad()
    End Sub

    Private Sub tabBatch_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles tabBatch.SelectedTabChanged
        If FormLoadChk = False Then Exit Sub
        ' The two tab strips are kept on the same index, and the list is reloaded for that tab.
        tabBatchSpr.SelectedTabIndex = tabBatch.SelectedTabIndex
        listLoad()
    End Sub

    Private Sub tabBatchSpr_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles tabBatchSpr.SelectedTabChanged
        If FormLoadChk = False Then Exit Sub
        tabBatch.SelectedTabIndex = tabBatchSpr.SelectedTabIndex
        listLoad()
    End Sub


    Private Sub txtCareKumak0_Leave(sender As Object, e As EventArgs) Handles txtCareKumak0.Leave, txtCareKumak1.Leave, txtCareKumak2.Leave
        ' Any of the three amount boxes triggers the check when it loses focus. If the check
        ' fails, only the box that lost focus is emptied and the grid is left unchanged.
        If restSpreadCalculateCare("간병비") = False Then sender.Text = ""
    End Sub

    Private Sub txtDaiperKumak0_Leave(sender As Object, e As EventArgs) Handles txtDaiperKumak0.Leave, txtDaiperKumak1.Leave, txtDaiperKumak2.Leave
        If restSpreadCalculateCare("기저귀") = False Then sender.Text = ""
    End Sub

    Private Sub txtEtcKumak0_Leave(sender As Object, e As EventArgs) Handles txtEtcKumak0.Leave, txtEtcKumak1.Leave, txtEtcKumak2.Leave
        If restSpreadCalculateCare("기타") = False Then sender.Text = ""
    End Sub

    Private Sub cmbDcSayu_Enter(sender As Object, e As EventArgs) Handles DiscountReasonCombo.Enter
        With DiscountReasonCombo
            Dim stv As String
            stv = .Text
            ' The item list is rebuilt each time the combo is entered, and the typed text is put
            ' back after the list is cleared.
            .Items.Clear()
            .Text = stv
        End With
        Dim sSql As String
        ' Reads codes that begin with 23, leaving out the entry whose code from position 3 onward
        ' is 00. The sayu value is characters 3 and 4 of the code.
        sSql = " SELECT MID(kt_code, 3, 2) AS sayu, kt_myung FROM kt "
        sSql += " WHERE LEFT(kt_code,  2) = '23' "
        sSql += " AND MID(kt_code, 3) <> '00' "
        sSql += " ORDER BY kt_code ASC "

        Dim oDS As DataTable
        oDS = My_SELECT(myCon, sSql, WSREC.DBDir)
        ' When no rows are found, the list stays empty and only the typed text remains.
        If oDS.Rows.Count = 0 Then
            oDS = Nothing
            Exit Sub
        End If

        For Each r As DataRow In oDS.Rows
            ' Each item is the two-character code, a space, then the name, with both parts
            ' trimmed.
            DiscountReasonCombo.Items.Add(Trim(r("sayu")) & " " & Trim(r("kt_myung")))
        Next
        oDS = Nothing
    End Sub

    Private Sub txtCashKumak_Leave(sender As Object, e As EventArgs) Handles txtDcKumak.Leave, txtCardKumak.Leave, txtCashYongKumak.Leave, txtCashKumak.Leave
        ' Same pattern as the care boxes. A failed restSpreadCalculate check empties the box that
        ' lost focus.
        If restSpreadCalculate() = False Then sender.Text = ""
    End Sub

    Private Sub 환자내역_Click(sender As Object, e As EventArgs) Handles 환자내역.Click
        With sprList.ActiveSheet
            Dim populData As snbRecord
            populData = New snbRecord(True)
            ' The patient record is taken from the Tag on column 0 of the active row. When that
            ' Tag holds something else, the blank record is used, its Chart is blank, and nothing
            ' opens.
            If TypeOf (.Cells(.ActiveRowIndex, 0).Tag) Is snbRecord Then
                populData = .Cells(.ActiveRowIndex, 0).Tag
            End If
            If populData.Chart = "" Then
                Exit Sub
            Else
                ' No new window is opened when FormActing returns True for this form name.
                If FormActing("frmPaymentBatchChart", True) = True Then Exit Sub
                Dim child As frmPaymentBatchChart
                child = New frmPaymentBatchChart
                child.pUsrR = _currentUser
                With child
                    .firstSetting(populData.Chart, populData.Suname, populData.Sex, populData.Age)
                    .Show()
                End With
            End If
        End With
    End Sub

    Private Sub btnPatientBase_Click(sender As Object, e As EventArgs) Handles btnPatientBase.Click
        If FormActing("frmPaymentBatchBase", True) = True Then Exit Sub
        Dim child As frmPaymentBatchBase
        child = New frmPaymentBatchBase
        child.pUsrR = _currentUser
        child.Show()
    End Sub

    Private Sub btnInitial_Click(sender As Object, e As EventArgs) Handles btnInitial.Click
        If FormActing("frmPaymentBatchInitial", True) = True Then Exit Sub
        Dim child As frmPaymentBatchInitial
        child = New frmPaymentBatchInitial
        child.pUsrR = _currentUser
        child.Show()
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        If FormActing("frmPaymentBatchExcelLoad", True) = True Then Exit Sub
        Dim child As frmPaymentBatchExcelLoad
        child = New frmPaymentBatchExcelLoad
        child.pUsrR = _currentUser
        child.Show()
    End Sub

    Private Sub btnBatch_Click(sender As Object, e As EventArgs) Handles btnBatch.Click
        If FormActing("frmPaymentBatchCalculate", True) = True Then Exit Sub
        Dim child As frmPaymentBatchCalculate
        child = New frmPaymentBatchCalculate
        child.pUsrR = _currentUser
        child.Show()
    End Sub

    Private Sub btnBatchList_Click(sender As Object, e As EventArgs) Handles btnBatchList.Click
        If FormActing("frmPaymentBatchList", True) = True Then Exit Sub
        Dim child As frmPaymentBatchList
        child = New frmPaymentBatchList
        child.Show()
    End Sub

    Private Sub btnBatchCareList_Click(sender As Object, e As EventArgs) Handles btnBatchCareList.Click
        If FormActing("frmPaymentBatchCareList", True) = True Then Exit Sub
        Dim child As frmPaymentBatchCareList
        child = New frmPaymentBatchCareList
        With child
            .Show()
        End With
    End Sub

    Private Sub btnCardList_Click(sender As Object, e As EventArgs) Handles btnCardList.Click
        Dim objClass As Object

        ' The class is loaded by reflection from the DLL and called late-bound. A missing DLL or
        ' method shows up only at run time.
        objClass = DllReflection("pelnodexCashAuth.dll", "clsCashAuth")
        objClass.CashList(_currentUser)
        objClass = Nothing
    End Sub

    Private Sub chkAdvanceMinus_CheckedChanged(sender As Object, e As EventArgs) Handles chkAdvanceMinus.CheckedChanged
        If chkAdvanceMinus.Checked = True Then
            ' A tick is turned off again when the advance amount is 0 or less. restSpreadCalculate
            ' still runs in that case.
            If tVal(txtAdvanceKumak.Text) <= 0 Then chkAdvanceMinus.CheckValue = False
            Call restSpreadCalculate()
        Else
            ' Unticked, the payment takes nothing off the advance.
            txtAdvanceMinusKumak.Text = ""
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnOneGaesan_Click(sender As Object, e As EventArgs) Handles btnOneGaesan.Click
        ' A patient must be selected, which means a nonzero itAuto and a nonblank chart.
        If _chartInfo.itAuto = 0 Or _chartInfo.Chart = "" Then
            Msg("선택된 환자가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim itList As List(Of snBaseInfoRecord)
        itList = New List(Of snBaseInfoRecord)
        With _chartInfo
            Dim sinfoR As snBaseInfoRecord
            sinfoR = New snBaseInfoRecord(True)
            ' The calculation start date is the date chosen in dtiYmd, in yyyyMMdd form.
            Dim tempStartymd As String = Format(dtiYmd.Value, "yyyyMMdd")
            If baseInfoReadFromChart(.itAuto, .Chart, .Ibymd, tempStartymd, sinfoR) = False Then
                Msg("해당기간에 등록된 환자기본정보가 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            ' Both values are yyyyMMdd strings, so comparing them as text matches comparing them
            ' as dates.
            If tempStartymd < Trim(sinfoR.Ibymd) Then
                Msg("시작일자가 입원일자보다 작습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            '시작일자 기준으로 이미 계산되었는지 확인한다.
            If GaesanCheck(_chartInfo) = True Then
                Exit Sub
            End If

            ' Every base-info period for the chart that overlaps the month is calculated in the
            ' order the query returns them. Each list of snbatch rows is then reloaded.
            If snBaseInfoDataRead(.Chart, itList) = False Then Exit Sub
            For i As Integer = 0 To itList.Count - 1
                Call OneCalculate(itList.Item(i))
            Next
            Msg("계산이 완료되었습니다.", MessageBoxButtons.OK, 1, "")
            Call snBatchReadFromIt(_chartInfo.itAuto, _chartInfo.Chart)
            Call snBatchReadFromItCare(_chartInfo.itAuto, _chartInfo.Chart)
        End With

    End Sub

    ''' <summary>
    ''' Returns True, after showing a message, when snbatch already has a row for this stay in the
    ''' month of dtiYmd. Rows flagged as index 2, initial 1 or dc 1 do not count.
    ''' </summary>
    Private Function GaesanCheck(tscR As snChartInfoRecord) As Boolean
        Dim sSql As String
        sSql = " SELECT 1 FROM snbatch "
        sSql += " WHERE snb_itauto = " & tscR.itAuto
        sSql += " AND snb_chart = '" & tscR.Chart & "' "
        sSql += " AND snb_ibymd = '" & tscR.Ibymd & "' "
        sSql += " AND snb_ym = '" & Format(dtiYmd.Value, "yyyyMM") & "' "
        sSql += " AND snb_index <> '2' "
        sSql += " AND snb_initial <> '1' "
        sSql += " AND snb_dc <> '1' "
        Dim oDS As DataTable
        oDS = My_SELECT(myCon, sSql, WSREC.DBDir)
        If oDS.Rows.Count > 0 Then
            Msg("해당월에 계산된 내역이 이미 존재합니다.", MessageBoxButtons.OK, 1, "")
            GaesanCheck = True
        Else
            GaesanCheck = False
        End If
        oDS = Nothing
    End Function

    ''' <summary>
    ''' Adds to ListSinfoR one record for each base-info period of the chart that overlaps the month
    ''' of dtiYmd. The list is not cleared first. Returns False with a message when nothing matches.
    ''' </summary>
    Private Function snBaseInfoDataRead(Chart As String, ByRef ListSinfoR As List(Of snBaseInfoRecord)) As Boolean
        Dim bvDate As Date = dtiYmd.Value
        Dim firstYmd As String = Format(bvDate, "yyyyMM01")
        ' Every day of a month in yyyyMMdd form sorts at or before yyyyMM31, so the 31 works as an
        ' upper bound even for shorter months.
        Dim endYmd As String = Format(bvDate, "yyyyMM31")

        Dim sSql As String
        sSql = " SELECT it_auto, it_chart, it_ibymd, it_teymd, it_tetime, it_suname, it_sex, it_birthday, it_bscode, it_gongsang, ch_saup, ch_yuhyung, "
        sSql += " ch_etc2 AS ch_jongbl, ch_jabo, sinfo_ymd, sinfo_lastymd, sinfo_kind, sinfo_engagekumak, sinfo_engagedaykumak, sinfo_calday, sinfo_snday, sinfo_carekumak, "
        sSql += " sinfo_caredaykumak, sinfo_daiperkumak, sinfo_daiperdaykumak, sinfo_etckumak, sinfo_etcdaykumak, sinfo_guardianname, sinfo_guardiantel, sinfo_guardianname2, "
        sSql += " sinfo_guardiantel2, sinfo_calmethod, sinfo_notcalculate, sinfo_addbigup, sinfo_dcper, sinfo_dcbigupper, sinfo_dccareper, sinfo_dcdaiperper, sinfo_dcetcper, sinfo_etc1 "
        sSql += " FROM it, ich, snbaseinfo "
        sSql += " WHERE it_auto = ch_itauto "
        sSql += " AND it_auto = sinfo_itauto "
        sSql += " AND it_chart = sinfo_chart "
        sSql += " AND it_ibymd = sinfo_ibymd "
        ' Each condition here keeps a row only if its period overlaps the month: admitted by the
        ' month's end, not discharged or discharged on or after the first day, and base info and
        ' ich spans that reach into the month.
        sSql += " AND it_ibymd <= '" & endYmd & "' "
        sSql += " AND ( it_gubun <> '2' OR  ( it_gubun = '2' AND it_teymd >= '" & firstYmd & "' )) "
        sSql += " AND sinfo_ymd <= '" & endYmd & "' "
        sSql += " AND sinfo_lastymd >= '" & firstYmd & "' "
        sSql += " AND sinfo_chart = '" & Chart & "' "
        sSql += " AND ch_jabo IN ( '0', '1' )"
        sSql += " AND ch_startymd <= '" & endYmd & "' AND ( ch_gubun = '0' OR ( ch_gubun <> '0' AND ch_endymd >= '" & firstYmd & "')) "
        ' Rows that repeat the same stay, ch_jabo and sinfo_ymd are reduced to one.
        sSql += " GROUP BY it_auto, it_chart, it_ibymd, ch_jabo, sinfo_ymd "
        sSql += " ORDER BY it_chart ASC, it_ibymd ASC, ch_startymd ASC, ch_jabo ASC, sinfo_ymd ASC "

        Dim oDs As DataTable
        oDs = My_SELECT(myCon, sSql, WSREC.DBDir)
        If oDs.Rows.Count > 0 Then


            For Each r As DataRow In oDs.Rows
                Dim sinfoR As snBaseInfoRecord
                ' The record is built from the row with dtiYmd as the reference date.
                sinfoR = frmPaymentBatchCalculate.baseInfoReadFromIt(r, bvDate)

                ListSinfoR.Add(sinfoR)

                '실제 입원일자가 퇴원일자 이전인데 중간에 퇴원이 있었던 경우
                '입원비를 일자계산으로 나눈다.
                If Trim(sinfoR.Teymd) <> "" And Microsoft.VisualBasic.Left(sinfoR.lastYmd, 6) > Microsoft.VisualBasic.Left(sinfoR.Teymd, 6) Then
                    ' When the discharge falls in the same month as Eymd but after it, a second
                    ' record is added. It covers the day after Eymd through the discharge date,
                    ' and its Snymd is the discharge date.
                    If Trim(sinfoR.Eymd) < Trim(sinfoR.Teymd) And Microsoft.VisualBasic.Left(sinfoR.Eymd, 6) = Microsoft.VisualBasic.Left(sinfoR.Teymd, 6) Then
                        With sinfoR
                            ' Val then the "0000-00-00" format turn yyyyMMdd into yyyy-MM-dd for
                            ' DateAdd, so an Eymd of yyyyMM15 gives a Symd of yyyyMM16.
                            .Symd = Format(DateAdd("d", 1, Format(Val(.Eymd), "0000-00-00")), "yyyyMMdd")
                            .Eymd = sinfoR.Teymd
                            .Snymd = .Eymd
                        End With
                        ListSinfoR.Add(sinfoR)
                    End If
                End If
            Next
            snBaseInfoDataRead = True
        Else
            Msg("해당 환자의 입원수납 기본데이터가 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
            snBaseInfoDataRead = False
        End If
        oDs = Nothing
    End Function

    Private Sub OneCalculate(osinfoR As snBaseInfoRecord)
        ' A record whose start date is after its end date is skipped. Both are compared as
        ' yyyyMMdd text.
        If Trim(osinfoR.Symd) > Trim(osinfoR.Eymd) Then Exit Sub

        Dim sinfoR As snBaseInfoRecord
        sinfoR = osinfoR
        '진찰료 급여여부 가져오기
        sinfoR.Jinchal = ibwonJinchalSeek(sinfoR.itAuto, sinfoR.Chart, sinfoR.Ibymd, sinfoR.Symd, sinfoR.bsCode)

        '본인부담율 및 종별가져오기
        Call ibwonYuhyungSeek(sinfoR)
        Dim snbR As snbRecord
        snbR = frmPaymentBatchCalculate.snbDataMake(sinfoR)
        ' Kind 1 with notCalculate 1 stores the agreed amount as the payment without running the
        ' day-based calculation. Every other record goes through yongsuGaesan.
        If Trim(snbR.Kind) = "1" And Trim(snbR.notCalculate) = "1" Then
            ' The day count includes both ends when it was not already set. Fymd on day 01 and
            ' Lymd on day 10 give 9 + 1 = 10.
            If snbR.Ilsu = 0 Then snbR.Ilsu = DateDiff("d", Format(Val(snbR.Fymd), "0000-00-00"), Format(Val(snbR.Lymd), "0000-00-00")) + 1
            snbR.snKumak = snbR.engageKumak
            Call snbTableAdd(snbR, _currentUser)
        Else
            Call frmPaymentBatchCalculate.yongsuGaesan(snbR, _currentUser)
        End If
    End Sub

    ''' <summary>
    ''' Calculates a single day, the dtiYmd date, for the selected stay. It refuses when that day
    ''' comes before admission, when the month already has a calculation, or when the day overlaps
    ''' an existing period.
    ''' </summary>
    Private Sub btnExceptGaesan_Click(sender As Object, e As EventArgs) Handles btnExceptGaesan.Click
        Dim sinfoR As snBaseInfoRecord
        sinfoR = New snBaseInfoRecord(True)
        Dim tempStartymd As String
        tempStartymd = Format(dtiYmd.Value, "yyyyMMdd")
        Dim chkPart As String
        ' Part 2 is handed to both snbTermSeek and snbDataMake, so the overlap check and the
        ' record that is built use the same part.
        chkPart = "2"
        If baseInfoReadFromChart(_chartInfo.itAuto, _chartInfo.Chart, _chartInfo.Ibymd, tempStartymd, sinfoR) = False Then
            Msg("입원환자 정보가 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If tempStartymd < Trim(sinfoR.Ibymd) Then
            Msg("시작일자가 입원일자보다 작습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        '시작일자 기준으로 이미 계산되었는지 확인한다.
        If GaesanCheck(_chartInfo) = True Then
            Exit Sub
        End If
        ' The discharge date, sex and age are filled in before the type lookup and record building
        ' below.
        sinfoR.Teymd = teymdSeek(sinfoR.Chart, sinfoR.Ibymd, sinfoR.Suname, sinfoR.bsCode, sinfoR.Jumin, sinfoR.teTime)
        sinfoR.Sex = sexSeek(sinfoR.Jumin)
        sinfoR.Symd = tempStartymd
        sinfoR.Eymd = tempStartymd
        sinfoR.Snymd = tempStartymd
        sinfoR.Age = Val(NaiGaesan(sinfoR.Symd, sinfoR.Jumin))
        sinfoR.Ym = Microsoft.VisualBasic.Left(sinfoR.Eymd, 6)
        '종별구하기
        Call ibwonYuhyungSeek(sinfoR)
        ' The overlap check uses the same day for both the start and the end.
        If frmPaymentBatchChartCalculate.snbTermSeek(sinfoR.itAuto, sinfoR.Chart, sinfoR.Ibymd, tempStartymd, tempStartymd, chkPart) = True Then
            Msg("입력한 기간( " & Format(Val(tempStartymd), "0000-00-00") & ")에 등록된 기간이 존재합니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim snbR As snbRecord
        snbR = frmPaymentBatchChartCalculate.snbDataMake(sinfoR, tempStartymd, tempStartymd, tempStartymd, chkPart)
        Call oneChartCalculate(snbR)
        Msg("계산이 완료되었습니다.", MessageBoxButtons.OK, 1, "")
        Call snBatchReadFromIt(_chartInfo.itAuto, _chartInfo.Chart)
        Call snBatchReadFromItCare(_chartInfo.itAuto, _chartInfo.Chart)

    End Sub

    Private Sub oneChartCalculate(snbR As snbRecord)
        ' Only a record whose Auto is 0 is calculated and stored. Any other record is left alone.
        If snbR.Auto <> 0 Then Exit Sub
        If Trim(snbR.Kind) = "1" And Trim(snbR.notCalculate) = "1" Then
            If snbR.Ilsu = 0 Then snbR.Ilsu = DateDiff("d", Format(Val(snbR.Fymd), "0000-00-00"), Format(Val(snbR.Lymd), "0000-00-00")) + 1
            snbR.snKumak = snbR.engageKumak
            Call snbTableAdd(snbR, _currentUser)
        Else
            Call frmPaymentBatchCalculate.yongsuGaesan(snbR, _currentUser)
        End If
    End Sub

    ''' <summary>
    ''' No FormActing check is made here, so each click opens a new advance list window.
    ''' </summary>
    Private Sub btnAdvanceKumakList_Click(sender As Object, e As EventArgs) Handles btnAdvanceKumakList.Click
        Dim child As frmPaymentBatchAdvanceList
        child = New frmPaymentBatchAdvanceList(_currentUser)
        child.Show()

    End Sub

End Class

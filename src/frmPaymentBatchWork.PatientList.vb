' Builds the inpatient list for the batch payment form and loads one patient's payment details
' when a row is clicked. ibwonList picks a query from the section combo, the selected tab and the
' active sheet, then fills the grid, storing an snbRecord in each row's first cell tag.
' sprList_CellClick reads that tag back, copies it into the shared _chartInfo record, adds lookups
' and fills the detail controls. chartClear and scRecordClear reset those controls and _chartInfo,
' and the search, sheet-change and reload paths call them before the list is rebuilt.
Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports priveVik.modPaymentBatchWork
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports pelnodexControls

Partial Public Class frmPaymentBatchWork
    Inherits OfficeForm

    ''' <summary>
    ''' Fills the active sheet of sprList. nMagam is the trimmed first character of cmbSection, and
    ''' anything outside 1 to 4 becomes "0". Tab 0 filters on snb_check and other tabs on
    ''' snb_carecheck. Sheet 0 lists rows whose check is '0' or '1', and other sheets list rows
    ''' whose check is '2'.
    ''' </summary>
    Private Sub ibwonList()
        Dim strQuery As String = ""

        Dim nSpdIndex As Integer = sprList.ActiveSheetIndex
        Dim nTabIndex As Integer = tabBatch.SelectedTabIndex

        Dim ymd As String = Format(dtiYmd.Value, "yyyyMMdd")
        Dim nMagam As String = Trim(Microsoft.VisualBasic.Strings.Left(cmbSection.Text, 1))
        ' Val of a non-numeric or empty first character is 0, so such a section falls back to "0"
        ' and takes the final Else filter below.
        If Val(nMagam) < 1 Or Val(nMagam) > 4 Then nMagam = "0"

        Dim mgfield As String = If(nTabIndex = 0, "snb_check", "snb_carecheck")

        ' The later cell writes find columns by name, so swapping the tags and headers of columns
        ' 4 and 6 moves the discharge date into column 4 for section 2, which is ordered by
        ' discharge date.
        With sprList.Sheets(nSpdIndex)
            .RowCount = 0
            If nMagam = "2" Then
                .Columns(4).Tag = "퇴원일자"
                .ColumnHeader.Cells(0, 4).Value = "퇴원일자"

                .Columns(6).Tag = "입원일자"
                .ColumnHeader.Cells(0, 6).Value = "입원일자"
            Else
                .Columns(4).Tag = "입원일자"
                .ColumnHeader.Cells(0, 4).Value = "입원일자"

                .Columns(6).Tag = "퇴원일자"
                .ColumnHeader.Cells(0, 6).Value = "퇴원일자"
            End If
        End With

        ' Section 4 reads from it and ich instead of snbatch and selects no check column, so
        ' rcdArray.Check keeps its default and those rows get no colouring below.
        If nMagam = "4" Then
            strQuery = " SELECT it_teymd, it_auto AS itauto, ch_saup AS saup, it_chart AS chart, ch_yuhyung AS yuhyung, it_jinchal AS jinchal, it_ibymd AS ibymd, it_suname AS suname, it_bscode AS bscode, ch_etc2 AS jongbl, it_sex, it_birthday, it_enctype FROM it, ich "
            strQuery &= " WHERE it_auto = ch_itauto "
            ' Dates are yyyyMMdd strings, so string comparison orders them chronologically.
            strQuery &= " AND it_ibymd <= '" & ymd & "' "
            strQuery &= " AND ch_startymd <= '" & ymd & "' "
            ' An empty ch_endymd counts as open-ended, so the row matches when the end date is
            ' blank or on or after ymd.
            strQuery &= " AND ( ch_endymd = '' OR ( ch_endymd <> '' AND ch_endymd >= '" & ymd & "' )) "
            strQuery &= " AND ch_jabo < '1' "
            strQuery &= " GROUP BY it_auto, it_chart, it_ibymd "

            strQuery &= " ORDER BY it_chart ASC, it_ibymd ASC, ch_startymd DESC "
        Else
            ' sJugumYmd is the first day of ymd's month. eJugumYmd is its last day: for a ymd in a
            ' 30-day month it ends in "30", and DaysInMonth gives the correct last day for
            ' February in leap years.
            Dim sJugumYmd As String = Microsoft.VisualBasic.Left(ymd, 6) & "01"
            Dim eJugumYmd As String = Microsoft.VisualBasic.Left(ymd, 6) & DateTime.DaysInMonth(CInt(Val(Microsoft.VisualBasic.Left(ymd, 4))), CInt(Val(Microsoft.VisualBasic.Mid(ymd, 5, 2))))

            ' The snbcheck alias is taken from the same tab choice as mgfield, so the value that
            ' colours a row is the same field the filter used.
            strQuery = " SELECT it_teymd, snb_itauto AS itauto, " & If(nTabIndex = 0, "snb_check", "snb_carecheck") & " AS snbcheck, snb_saup AS saup, snb_weibgu AS weibgu, snb_chart AS chart, snb_yuhyung AS yuhyung, snb_jinchal AS jinchal, snb_ibymd AS ibymd, snb_suname AS suname, snb_sex AS sex, snb_age AS age, snb_bscode AS bscode, snb_jongbl AS jongbl FROM it, snbatch "
            strQuery &= " WHERE it_auto = snb_itauto "
            ' Sheet 0 also drops rows with nothing left to pay. On tab 0 this applies only when
            ' the 본인부담0저장 setting is off. Other tabs keep a row if any of the care, diaper or
            ' other balances is non-zero.
            If nSpdIndex = 0 Then
                strQuery &= " AND " & mgfield & " IN ('0', '1') "

                If nTabIndex = 0 Then
                    If BaseListData.입원수납.본인부담0저장 = False Then
                        strQuery &= " AND snb_restkumak <> 0 "
                    End If
                Else
                    strQuery &= " AND ( snb_carerest <> 0 OR snb_daiperrest <> 0 OR snb_etcrest <> 0 ) "
                End If
            Else
                strQuery &= " AND " & mgfield & " = '2' "
            End If

            ' Section 2 keeps rows where it_gubun is '2'. Section 1 keeps payments dated inside
            ' ymd's month. Section 3 keeps admissions up to ymd. Section 0 keeps payments dated
            ' exactly ymd for admissions up to month end.
            If nMagam = "2" Then
                strQuery &= " AND it_gubun = '2' "
            ElseIf nMagam = "1" Then
                strQuery &= " AND snb_ibymd <= '" & eJugumYmd & "' "
                strQuery &= " AND snb_ymd >= '" & sJugumYmd & "' "       '수납일자가 수진월초보다 크거나 같고
                strQuery &= " AND snb_ymd <= '" & eJugumYmd & "' "       '수납일자가 수진월말보다 같거나 작은
            ElseIf nMagam = "3" Then
                strQuery &= " AND snb_ibymd <= '" & ymd & "' "           '입원일자 <= 배치수납일자
            Else
                strQuery &= " AND snb_ibymd <= '" & eJugumYmd & "' "     '입원일자 <= 해당월말
                strQuery &= " AND snb_ymd = '" & ymd & "' "
            End If

            strQuery &= " AND snb_dc <> '1' "
            ' Grouping by patient key, chart and admission date gives one list row per admission.
            strQuery &= " GROUP BY snb_itauto, snb_chart, snb_ibymd"

            If nMagam = "2" Then
                strQuery &= " ORDER BY it_teymd DESC, snb_chart ASC, snb_ibymd ASC, snb_ymd ASC "
            Else
                strQuery &= " ORDER BY snb_chart ASC, snb_ibymd ASC, snb_ymd ASC "
            End If
        End If

        Dim dt As DataTable = My_SELECT(myCon, strQuery, WSREC.DBDir)

        ' RowCount was already set to 0 above, so an empty result leaves an empty sheet.
        If dt.Rows.Count = 0 Then Return

        With sprList.Sheets(nSpdIndex)
            .RowCount = dt.Rows.Count
            Dim nRow As Integer
            For Each dr As DataRow In dt.Rows
                ' Each row's values are gathered into an snbRecord, which is kept in the row's
                ' first cell tag for sprList_CellClick to read back.
                Dim rcdArray As New snbRecord(True)

                Select Case Trim(nMagam)
                    Case "4"
                        ' In section 4 Weibgu is fixed to "1", Jinchal comes from ibwonJinchalSeek
                        ' instead of the row, and bsCode is passed to that call rather than read
                        ' from the row.
                        With rcdArray
                            .itAuto = dr.Item("itAuto")
                            .Saup = Trim(dr.Item("Saup") & "")
                            .Weibgu = "1"
                            .Chart = Trim(dr.Item("Chart") & "")
                            .Yuhyung = Trim(dr.Item("Yuhyung") & "")
                            .Ibymd = Trim(dr.Item("Ibymd") & "")
                            .Suname = Trim(dr.Item("Suname") & "")
                            .Jinchal = ibwonJinchalSeek(.itAuto, .Chart, .Ibymd, ymd, .bsCode)
                            .Sex = Trim(dr.Item("it_sex") & "")
                            ' Only the first three characters of the AgeCalculate result go to
                            ' Val, which keeps their leading numeric part.
                            .Age = Val(Microsoft.VisualBasic.Left(AgeCalculate(ymd, Trim(dr.Item("it_birthday") & "")), 3))
                            .Jongbl = Trim(dr.Item("Jongbl") & "")

                        End With
                    Case Else
                        With rcdArray
                            .itAuto = dr.Item("itAuto")
                            .Check = Trim(dr.Item("snbCheck") & "")
                            .Saup = Trim(dr.Item("Saup") & "")
                            .Weibgu = Trim(dr.Item("Weibgu") & "")
                            .Chart = Trim(dr.Item("Chart") & "")
                            .Yuhyung = Trim(dr.Item("Yuhyung") & "")
                            .Jinchal = Trim(dr.Item("Jinchal") & "")
                            .Ibymd = Trim(dr.Item("Ibymd") & "")
                            .Suname = Trim(dr.Item("Suname") & "")
                            .Sex = Trim(dr.Item("Sex") & "")
                            .Age = Trim(dr.Item("Age") & "")
                            .bsCode = Trim(dr.Item("bsCode") & "")
                            .Jongbl = Trim(dr.Item("Jongbl") & "")
                        End With
                End Select
                With rcdArray
                    .Teymd = Trim(dr.Item("it_teymd") & "")
                    ' Slashes are removed from bsCode before it is stored and passed to BscodeStr,
                    ' for both query shapes.
                    .bsCode = Replace(.bsCode, "/", "")
                End With
                .Cells(nRow, 0).Tag = rcdArray

                .Cells(nRow, .Columns("차트번호").Index).Value = rcdArray.Chart
                .Cells(nRow, .Columns("수진자명").Index).Value = rcdArray.Suname
                .Cells(nRow, .Columns("성").Index).Value = rcdArray.Sex
                .Cells(nRow, .Columns("나이").Index).Value = rcdArray.Age
                ' Val then the "0000-00-00" pattern turns an eight-digit yyyyMMdd into dashed
                ' form. An empty discharge date is left blank instead of being formatted.
                .Cells(nRow, .Columns("입원일자").Index).Value = Format(Val(rcdArray.Ibymd), "0000-00-00")
                .Cells(nRow, .Columns("퇴원일자").Index).Value = If(rcdArray.Teymd = "", "", Format(Val(rcdArray.Teymd), "0000-00-00"))
                .Cells(nRow, .Columns("병실").Index).Value = BscodeStr(rcdArray.bsCode)

                ' carekumak starts at 0 and is displayed after restKumakSeek, so it shows 0 unless
                ' that call writes to it.
                Dim carekumak As Decimal = 0, mKumak As Decimal

                mKumak = restKumakSeek(rcdArray.Chart, carekumak, "", 0, False, 0, 0)

                ' The "#,###" pattern shows an empty cell for a zero amount.
                .Cells(nRow, .Columns("진료미납금").Index).Value = Format(mKumak, "#,###")

                .Cells(nRow, .Columns("케어미납금").Index).Value = Format(carekumak, "#,###")

                Dim snbCheck As String = Trim(rcdArray.Check)
                ' A check value of "2" paints the whole row red and "1" paints it blue. Other
                ' values, including the empty check of section 4, keep the default colour.
                Select Case snbCheck
                    Case "2"
                        .Cells(nRow, 0, nRow, .ColumnCount - 1).ForeColor = Color.Red
                    Case "1"
                        .Cells(nRow, 0, nRow, .ColumnCount - 1).ForeColor = Color.Blue
                End Select


                nRow += 1
            Next
        End With

    End Sub

    ''' <summary>
    ''' The toolbar buttons stay disabled while the list query and grid fill run, so no second load
    ''' or batch action can start mid-fill.
    ''' </summary>
    Private Sub listLoad()
        buttonEnabled(False)
        ibwonList()
        buttonEnabled(True)
    End Sub

    Private Sub buttonEnabled(nEnabled As Boolean)
        btnSearch.Enabled = nEnabled
        btnBatch.Enabled = nEnabled
        btnBase.Enabled = nEnabled
        btnEtc.Enabled = nEnabled
        btnExit.Enabled = nEnabled
    End Sub

    ''' <summary>
    ''' Search and Cancel both clear the patient detail panel and then reload the list.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click, btnCancel.Click
        chartClear()
        listLoad()
    End Sub

    ''' <summary>
    ''' Resets every detail control to its starting state. The cash panel is enabled, the bank panel
    ''' is disabled, check number boxes are disabled, and the payment and closing types get their
    ''' default texts. The batch grids are emptied and _chartInfo is reset.
    ''' </summary>
    Private Sub chartClear()
        txtChart.Text = ""
        txtSuname.Text = ""
        txtSexNai.Text = ""
        txtIbYmd.Text = ""
        txtBscode.Text = ""
        txtItChamgo.Text = ""

        SettlementDateInput.Value = Date.Now

        txtDepositKumak.Text = ""
        txtAdvanceKumak.Text = ""
        txtRestKumak.Text = ""
        txtCareRest.Text = ""

        txtCashKumak.Enabled = True
        txtCashYongKumak.Enabled = True
        txtCardKumak.Enabled = True
        txtDcKumak.Enabled = True

        chkAdvanceMinus.Checked = False

        txtAdvanceMinusKumak.Text = ""
        txtCashKumak.Text = ""
        txtCashYongKumak.Text = ""
        txtCardKumak.Text = ""
        txtDcKumak.Text = ""
        DiscountReasonCombo.Text = ""
        txtSDcKumak.Text = ""
        txtSupplyKumak.Text = ""
        txtVAT.Text = ""
        cmbBank.Text = ""

        dtiBankDate.Value = Date.Now

        txtPerson.Text = ""
        txtBankKumak.Text = ""

        chkBank.Checked = False
        pnlBank.Enabled = False
        pnlCash.Enabled = True

        optCashGubun0.Checked = True
        optCardGubun0.Checked = True

        txtCheckNO.Text = ""
        txtCheckNO.Enabled = False
        txtCheckNoCare.Text = ""
        txtCheckNoCare.Enabled = False

        txtMemo.Text = ""
        chkChange.Checked = False

        ' These are the default combo texts. sprList_CellClick switches the first one to the
        ' discharge text when the patient has a discharge date.
        cmbSunapgu.Text = "3 중간수납"
        cmbMagamgu.Text = "2 정상"

        chkAdvanceMinusCare.Checked = False

        For nRow As Integer = 0 To 3
            txtCareKumak(nRow).Text = ""
            txtDaiperKumak(nRow).Text = ""
            txtEtcKumak(nRow).Text = ""
        Next

        For nRow As Integer = 0 To 2
            txtCareKumak(nRow).Text = ""
            txtDaiperKumak(nRow).Text = ""
            txtEtcKumak(nRow).Text = ""
        Next


        txtBigo.Text = ""
        chkEnd.Checked = False

        sprBatch0.Sheets(0).RowCount = 0
        sprBatch1.Sheets(0).RowCount = 0

        scRecordClear(_chartInfo)
    End Sub

    ''' <summary>
    ''' Assigning Nothing resets the record, after which cashYongGubun gets "0" and sPinYn gets "1".
    ''' sprList_CellClick reads these back to set the cash and card option buttons.
    ''' </summary>
    Private Sub scRecordClear(ByRef oscR As snChartInfoRecord)
        oscR = Nothing
        oscR.cashYongGubun = "0"
        oscR.sPinYn = "1"
    End Sub


    ''' <summary>
    ''' A new array of the four boxes is built on each access, so index must be 0 to 3 or the array
    ''' access throws.
    ''' </summary>
    Default Friend ReadOnly Property txtCareKumak(index As Integer) As TextBoxX
        Get
            Return (New TextBoxX() {txtCareKumak0, txtCareKumak1, txtCareKumak2, txtCareKumak3})(index)
        End Get
    End Property


    Private ReadOnly Property txtDaiperKumak(index As Integer) As TextBoxX
        Get
            Return (New TextBoxX() {txtDaiperKumak0, txtDaiperKumak1, txtDaiperKumak2, txtDaiperKumak3})(index)
        End Get
    End Property


    Private ReadOnly Property txtEtcKumak(index As Integer) As TextBoxX
        Get
            Return (New TextBoxX() {txtEtcKumak0, txtEtcKumak1, txtEtcKumak2, txtEtcKumak3})(index)
        End Get
    End Property


    ''' <summary>
    ''' FormLoadChk keeps this from running while the form is still loading. After that, a sheet
    ''' switch refreshes the care state, clears the details and reloads the newly active sheet.
    ''' </summary>
    Private Sub sprList_ActiveSheetChanged(sender As Object, e As EventArgs) Handles sprList.ActiveSheetChanged
        If Not FormLoadChk Then Return

        CheckCare()
        chartClear()
        listLoad()
    End Sub

    ''' <summary>
    ''' A right click on a header sorts that column ascending and opens the column search. A right
    ''' click on a cell activates it and shows the context menu. A left click sorts through
    ''' SpreadSort and, on a data cell, loads that row's patient into _chartInfo and the detail
    ''' controls.
    ''' </summary>
    Private Sub sprList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellClick
        With sprList.ActiveSheet
            If .RowCount = 0 Then Return
        End With

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.ColumnHeader Then
                With sprList.ActiveSheet
                    .SortRows(e.Column, True, False)
                    SprSearchShow(sprList, sprList.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Value)
                End With
            Else
                SetActiveCell_RClick(sender, e)
                RightClickMenu.Show(Cursor.Position)
            End If
        Else
            SpreadSort(sender, e)

            If e.ColumnHeader Then Return

            chartClear()
            scRecordClear(_chartInfo)

            With sprList.ActiveSheet
                Dim rcdArray As New snbRecord
                ' A row without an snbRecord tag leaves the default record with itAuto 0. The
                ' method then returns with the panel already cleared.
                If TypeOf .Cells(e.Row, 0).Tag Is snbRecord Then
                    rcdArray = .Cells(e.Row, 0).Tag
                End If

                If rcdArray.itAuto = 0 Then Return

                Dim strQuery As String
                Dim dt As DataTable

                With _chartInfo
                    .Saup = rcdArray.Saup
                    .Chart = rcdArray.Chart
                    .Suname = rcdArray.Suname
                    .Sex = rcdArray.Sex
                    .Age = rcdArray.Age
                    .Ibymd = rcdArray.Ibymd
                    .Teymd = rcdArray.Teymd
                    .bsCode = rcdArray.bsCode

                    .Weibgu = rcdArray.Weibgu
                    .Yuhyung = rcdArray.Yuhyung
                    .Jinchal = rcdArray.Jinchal

                    .itAuto = rcdArray.itAuto
                    .Check = rcdArray.Check
                    .Jongbl = rcdArray.Jongbl

                    ' juminSeek is given checkNO, cashYongGubun and sPinYn. Those fields are read
                    ' afterwards to fill the check number boxes and choose the option buttons.
                    .Jumin = juminSeek(.Chart, .checkNO, .cashYongGubun, .sPinYn)

                    Dim itJinchal As String = "", str As String = "", yadokYmd As String = "", yadokJongbl As String = ""
                    ' Only the call itself is used here: its four output arguments are locals that
                    ' are not read again.
                    Call teymdSeek(.Chart, .Ibymd, itJinchal, str, yadokYmd, yadokJongbl)

                    ' depositRestSeek is called with "0" for depositKumak and "1" for
                    ' advanceKumak. restKumakSeek gives restKumak and is passed careRest, which is
                    ' displayed afterwards.
                    .depositKumak = depositRestSeek("0", .Chart)
                    .advanceKumak = depositRestSeek("1", .Chart)
                    .restKumak = restKumakSeek(.Chart, .careRest, "", 0, False, 0, 0)

                    strQuery = " SELECT it_chamgo FROM it "
                    strQuery &= " WHERE it_auto = " & .itAuto & " "
                    strQuery &= " AND it_chart = '" & .Chart & "' "
                    strQuery &= " AND it_ibymd = '" & .Ibymd & "' "

                    dt = My_SELECT(myCon, strQuery, WSREC.DBDir)
                    If dt.Rows.Count > 0 Then
                        .itChamgo = Trim(dt.Rows(0).Item("it_chamgo") & "")
                    End If

                    dt = Nothing
                End With

                txtChart.Text = _chartInfo.Chart
                txtSuname.Text = _chartInfo.Suname
                txtSexNai.Text = _chartInfo.Sex & "/" & _chartInfo.Age
                txtIbYmd.Text = Format(Val(_chartInfo.Ibymd), "0000-00-00")
                txtBscode.Text = BscodeStr(_chartInfo.bsCode)

                txtCheckNO.Text = _chartInfo.checkNO
                txtCheckNoCare.Text = _chartInfo.checkNO

                ' The cash option is only switched to 1 here. Otherwise it stays at optCashGubun0,
                ' which chartClear set.
                If Val(_chartInfo.cashYongGubun) = 1 Then
                    optCashGubun1.Checked = True
                End If

                If Val(_chartInfo.sPinYn) = 0 Then
                    optCardGubun1.Checked = True
                Else
                    optCardGubun0.Checked = True
                End If

                txtDepositKumak.Text = Format(_chartInfo.depositKumak, "#,##0")
                txtAdvanceKumak.Text = Format(_chartInfo.advanceKumak, "#,##0")
                txtRestKumak.Text = Format(_chartInfo.restKumak, "#,##0")
                txtCareRest.Text = Format(_chartInfo.careRest, "#,##0")

                txtItChamgo.Text = _chartInfo.itChamgo
                txtBaseChamgo.Text = ""

                ' Unless the 선납금자동체크X setting is on, the advance deduction box is ticked exactly
                ' when the advance balance is above zero.
                If BaseListData.입원수납.선납금자동체크X = False Then
                    chkAdvanceMinus.Checked = If(_chartInfo.advanceKumak > 0, True, False)
                End If

                ' Non-empty notes for this admission are appended newest first. Each note is shown
                ' as a dashed date line followed by the note indented three spaces.
                strQuery = " SELECT * FROM snbaseinfo "
                strQuery &= " WHERE sinfo_itauto = " & _chartInfo.itAuto
                strQuery &= " AND sinfo_chart = '" & _chartInfo.Chart & "' "
                strQuery &= " AND sinfo_ibymd = '" & _chartInfo.Ibymd & "' "
                strQuery &= " AND sinfo_chamgo <> '' "
                strQuery &= " ORDER BY sinfo_ymd DESC "

                dt = My_SELECT(myCon, strQuery, WSREC.DBDir)
                If dt.Rows.Count > 0 Then
                    For Each dr As DataRow In dt.Rows
                        Dim str As String = Trim(dr.Item("sinfo_ymd") & "")
                        Dim chamgo As String = Trim(dr.Item("sinfo_chamgo") & "")

                        txtBaseChamgo.Text &= "-" & Format(Val(str), "0000-00-00") & "-" & vbCrLf
                        txtBaseChamgo.Text &= Space(3) & chamgo & vbCrLf

                    Next
                End If

                If Trim(_chartInfo.Teymd) <> "" Then
                    cmbSunapgu.Text = "2 퇴원수납"
                Else
                    cmbSunapgu.Text = "3 중간수납"
                End If

                ' These two calls come last, after _chartInfo and the detail controls are filled.
                snBatchReadFromIt(_chartInfo.itAuto, _chartInfo.Chart)
                snBatchReadFromItCare(_chartInfo.itAuto, _chartInfo.Chart)

            End With

        End If
    End Sub

    ''' <summary>
    ''' Reloads the list and loads the patient of that chart again, as a left click on its row does.
    ''' </summary>
    Private Sub ReCellClickOnList(Chart As String)
        ' The list is rebuilt first, so the row is looked up among the reloaded records.
        listLoad()
        With sprList.ActiveSheet
            For r As Integer = 0 To .RowCount - 1
                ' Only the first row whose stored record has this chart is selected. If none
                ' matches, nothing is clicked and the detail panel keeps its current contents.
                If TypeOf .Cells(r, 0).Tag Is snbRecord AndAlso CType(.Cells(r, 0).Tag, snbRecord).Chart = Chart Then
                    .SetActiveCell(r, 0)
                    ' A left-button click event is built for column 0 of the matched row, so it
                    ' takes the data-cell branch of sprList_CellClick.
                    sprList_CellClick(sprList, New FarPoint.Win.Spread.CellClickEventArgs(r, 0, 0, 0, MouseButtons.Left, False, False))
                    Exit For
                End If
            Next
        End With
    End Sub

End Class

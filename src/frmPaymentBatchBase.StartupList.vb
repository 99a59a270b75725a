' Sets up a batch payment form that lists current inpatients and edits each one's stored billing
' terms. The constructor fills the combos and empties the sheets, and Load then fills the patient
' list. Each list row's first cell holds its ibwonRecord in Tag; GetIbwonStruct_FromSpread reads
' it back for the click handlers, and an itAuto of 0 means no usable record. On tab 0 a double
' click loads a patient into the inputs, while the context menu can instead copy in terms from an
' earlier admission.
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Partial Public Class frmPaymentBatchBase
    Inherits DevComponents.DotNetBar.OfficeForm

    Public Sub New()
        MyBase.New()
        ' FormLoadChk stays False until Load has finished filling the list.
        Me.FormLoadChk = False
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        Call SpreadSetCursor(Me)
        DateInput.Value = Date.Now
        dtpDate.Value = Date.Now
        DayComboSet(cmbCalDay)
        DayComboSet(cmbSnDay)
        tabBase.SelectedTabIndex = 0
        cmbKind.Items.AddRange(New String() {"0 실비", "1 약정"})
        cmbCalMethod.Items.AddRange(New String() {"0 입원일자", "1 월말기준", "2 특정일자"})
        sprList.Sheets(0).RowCount = 0
        sprInfo.Sheets(0).RowCount = 0
        sprChart.Sheets(0).RowCount = 0
        ' The amount boxes share the bounds 0 and 999999999999, and the discount boxes share 0 and
        ' 100.
        Call TxtCashEvent(0, 999999999999, txtEngageKumak, txtEngageDayKumak, txtCareKumak, txtCareDayKumak, txtDaiperKumak, txtDaiperDayKumak, txtEtcKumak, txtEtcDayKumak)
        Call TxtCashEvent(0, 100, txtDc, txtDcBigup, txtDcCare, txtDcDaiper, txtDcEtc)
        Call CheckCare()
    End Sub

    Private Sub frmPaymentBatchBase_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call Me.Dispose()
    End Sub

    Private Sub frmPaymentBatchBase_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Showing the form before the query lets the list fill in view, since listLoad yields with
        ' DoEvents on every row.
        Call Me.Show()
        USERNAME = pUsrR.ID
        Call listLoad()
        Me.FormLoadChk = True
    End Sub

    Private Sub listLoad()
        ' The date picker is disabled while rows load so theDate cannot change partway through.
        ' Both exit paths turn it back on.
        dtpDate.Enabled = False
        Dim theDate As String = Format(dtpDate.Value, "yyyyMMdd")
        sprList.Sheets(0).RowCount = 0
        Dim SQL As String = " SELECT it_auto, it_chart, it_ibymd, it_suname, it_bscode, it_birthday, it_sex FROM it "
        SQL += " WHERE it_ibymd <= '" & theDate & "' "
        ' A patient qualifies if admitted on or before theDate, and a patient with it_gubun '2'
        ' also needs it_teymd on or after theDate. Because the dates are yyyyMMdd strings, plain
        ' string comparison orders them correctly.
        SQL += " AND ( it_gubun <> '2' OR  ( it_gubun = '2' AND it_teymd >= '" & theDate & "' ) ) "
        SQL += " ORDER BY it_ibymd DESC, it_chart ASC"
        Dim mDt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If mDt.Rows.Count = 0 Then
            mDt = Nothing
            dtpDate.Enabled = True
            Exit Sub
        End If
        With sprList.Sheets(0)
            .RowCount = mDt.Rows.Count
            ' iRow starts at 0 and rises in step with the DataRow loop, so sheet rows follow the
            ' query order: newest admission first, then by chart.
            Dim iRow As Integer
            For Each dR As DataRow In mDt.Rows
                Dim iR As ibwonRecord = Nothing
                iR.itAuto = dR.Item("it_auto")
                iR.Chart = Trim(dR.Item("it_chart") & "")
                iR.AdmitDate = Trim(dR.Item("it_ibymd") & "")
                iR.Suname = Trim(dR.Item("it_suname") & "")
                iR.bsCode = Trim(dR.Item("it_bscode") & "")
                iR.Sex = Trim(dR.Item("it_sex") & "")
                ' Val reads only leading digits. If AgeCalculate returned "45세…", the first three
                ' characters "45세" would give 45.
                iR.Age = Val(Strings.Left(AgeCalculate(theDate, Trim(dR.Item("it_birthday") & "")), 3))
                SpreadChartListDisp(sprList.Sheets(0), iR, iRow)
                If baseInfoSeek(iR.itAuto, iR.Chart, iR.AdmitDate) = True Then
                    ' A blue row marks a patient who already has a matching snbaseinfo record.
                    .Cells(iRow, 0, iRow, .ColumnCount - 1).ForeColor = Color.Blue
                End If
                iRow += 1
                Application.DoEvents()
            Next
        End With
        mDt = Nothing
        dtpDate.Enabled = True
    End Sub

    Private Sub SpreadChartListDisp(ByVal Sheetview As FarPoint.Win.Spread.SheetView, ByVal ibR As ibwonRecord, ByVal Row As Integer)
        With Sheetview
            ' The whole record goes into Tag, and GetIbwonStruct_FromSpread later reads it back
            ' from here.
            .Cells(Row, 0).Tag = ibR
            .Cells(Row, 0).Value = ibR.Chart
            .Cells(Row, 1).Value = ibR.Suname
            .Cells(Row, 2).Value = ibR.Sex
            .Cells(Row, 3).Value = ibR.Age
            ' Val drops any non-digits and the pattern inserts dashes, so "12345678" is shown as
            ' "1234-56-78".
            .Cells(Row, 4).Value = Format(Val(ibR.AdmitDate), "0000-00-00")
            .Cells(Row, 5).Value = BscodeStr(ibR.bsCode)
            .Cells(Row, 6).Value = ibR.itAuto
        End With
    End Sub

    Private Function baseInfoSeek(ByVal itAuto As Double, ByVal Chart As String, ByVal Ibymd As String) As Boolean
        Dim SQL As String = " SELECT 1 FROM snbaseinfo "
        SQL += " WHERE sinfo_itauto = " & itAuto & " "
        SQL += " AND sinfo_chart = '" & Chart & "' "
        SQL += " AND sinfo_ibymd = '" & Ibymd & "' "
        ' When Setup251 is "Y" in any letter case, records flagged sinfo_notcalculate = '1' do not
        ' count as existing base info.
        If UCase(WSREC.Setup251) = "Y" Then
            SQL += " AND sinfo_notcalculate <> '1' "
        End If
        Dim mDt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If mDt.Rows.Count = 0 Then
            baseInfoSeek = False
        Else
            baseInfoSeek = True
        End If
        mDt = Nothing
    End Function

    Private Sub baseClear(Optional ByVal SubClear As Boolean = True)
        txtChart.Text = ""
        txtSuname.Text = ""
        txtSex.Text = ""
        txtBsCode.Text = ""
        txtIbYmd.Text = ""
        sprInfo.Sheets(0).RowCount = 0
        sprChart.Sheets(0).RowCount = 0
        tabBase.SelectedTabIndex = 0
        ' Passing False keeps the entered terms and clears only the patient header and the two
        ' detail sheets.
        If SubClear = True Then
            Call baseSubClear(True)
        End If
    End Sub

    Private Sub baseSubClear(Optional ByVal bohojaClear As Boolean = True)
        DateInput.Value = Format(Date.Now, "yyyy-MM-dd")
        txtLastYmd.Text = ""
        txtEngageKumak.Text = ""
        txtEngageKumak.WatermarkText = ""
        txtEngageDayKumak.Text = ""
        grpKind.Enabled = False
        cmbCalDay.Text = ""
        cmbCalDay.Enabled = False
        chkDay.Checked = False
        chkNotCalculate.Checked = False
        chkAddBigup.Checked = False
        txtCareKumak.Text = ""
        txtCareKumak.WatermarkText = ""
        txtCareDayKumak.Text = ""
        txtDaiperKumak.Text = ""
        txtDaiperKumak.WatermarkText = ""
        txtDaiperDayKumak.Text = ""
        txtEtcKumak.Text = ""
        txtEtcKumak.WatermarkText = ""
        txtEtcDayKumak.Text = ""
        If bohojaClear = True Then
            With sprBohoja.Sheets(0)
                .RowCount = 0
                ' Setting the count to 0 and then to 10 drops the old guardian rows and leaves ten
                ' blank ones.
                .RowCount = 10
            End With
        End If
        grpDC.Enabled = True
        txtDc.Text = ""
        txtDcBigup.Text = ""
        txtDcCare.Text = ""
        txtDcDaiper.Text = ""
        txtDcEtc.Text = ""
        txtChamgo.Text = ""
        ' These defaults match entries that the constructor adds to cmbKind and cmbCalMethod.
        cmbKind.Text = "0 실비"
        cmbCalMethod.Text = "1 월말기준"
        cmbSnDay.Text = "01 일"
    End Sub

    Private Sub sprList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellClick
        Call SpreadSort(sender, e)
        Call SetActiveCell_RClick(sender, e)
        If e.Button = MouseButtons.Right Then
            If e.ColumnHeader = True Then
                With sprList.Sheets(0)
                    ' A right click on a header sorts that column ascending and then opens a
                    ' search on it.
                    .SortRows(e.Column, True, False)
                    Call SprSearchShow(sprList, sprList.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Text)
                End With
            Else
                삭제.Visible = False
                ' The menu offers 이전입원수납 only on tab 0, the same tab that handler requires, and
                ' 선택추가 only on tab 1. 삭제 is always hidden here.
                Select Case tabBase.SelectedTabIndex
                    Case 0
                        선택추가.Visible = False
                        이전입원수납.Visible = True
                    Case 1
                        선택추가.Visible = True
                        이전입원수납.Visible = False
                End Select
                ContextMenu.Show(Cursor.Position)
            End If
        End If
    End Sub

    Private Function GetIbwonStruct_FromSpread(ByVal Sheetview As FarPoint.Win.Spread.SheetView, ByVal Row As Integer) As ibwonRecord
        With Sheetview
            Dim iR As New ibwonRecord
            ' If Tag holds no ibwonRecord, the default record is returned with itAuto 0, which
            ' callers treat as "no patient".
            If TypeOf (.Cells(Row, 0).Tag) Is ibwonRecord Then
                iR = CType(.Cells(Row, 0).Tag, ibwonRecord)
            End If
            Return iR
        End With
    End Function

    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick
        With sprList.Sheets(0)
            If e.ColumnHeader = True Or .RowCount = 0 Then
                Exit Sub
            End If
            Dim iR As ibwonRecord = GetIbwonStruct_FromSpread(sprList.Sheets(0), e.Row)
            If iR.itAuto = 0 Then
                Exit Sub
            End If
            ' Tab 0 replaces the whole edit area with this patient. Tab 1 skips the clearing and
            ' the header and only calls ChartSpreadADD.
            If tabBase.SelectedTabIndex = 0 Then
                Call baseClear(True)
                ' The admission date becomes the start date only when the formatted string is a
                ' valid date. Otherwise DateInput keeps today's date, which baseClear set.
                If IsDate(Format(Val(iR.AdmitDate), "0000-00-00")) = True Then
                    DateInput.Value = Format(Val(iR.AdmitDate), "0000-00-00")
                End If
            End If
            Call ChartSpreadADD(iR, True)
            If tabBase.SelectedTabIndex = 0 Then
                txtChart.Text = iR.Chart
                txtIbYmd.Text = Format(Val(iR.AdmitDate), "0000-00-00")
                txtSuname.Text = iR.Suname
                txtSex.Text = iR.Sex & "/" & iR.Age
                txtBsCode.Text = BscodeStr(iR.bsCode)
                Call baseInfoLoad(iR)
                Call BohojaDisplay(iR.Chart)
            End If
        End With
    End Sub

    Private Function PrevBaseInfoLoad(ByVal ibR As ibwonRecord, ByRef siR As snBaseInfoRecord) As Boolean
        Dim strSQL As String = " SELECT * FROM snbaseinfo "
        strSQL += " WHERE sinfo_chart = '" & ibR.Chart & "' "
        strSQL += " AND sinfo_ibymd < '" & ibR.AdmitDate & "' "
        ' Among the earlier admissions of the same chart, the record with the latest sinfo_ymd
        ' wins. siR is changed only when a row is found.
        strSQL += " ORDER BY sinfo_ymd DESC LIMIT 1"
        Dim mDt As DataTable = My_SELECT(myCon, strSQL, WSREC.DBDir)
        If mDt.Rows.Count > 0 Then
            siR = baseInfoReadFromDR(mDt.Rows(0))
            PrevBaseInfoLoad = True
        Else
            PrevBaseInfoLoad = False
        End If
    End Function

    ''' <summary>
    ''' Loads the right-clicked patient as a double click on tab 0 does, then puts the terms of the
    ''' patient's previous admission into the inputs, dated from this admission. 저장 saves them.
    ''' </summary>
    Private Sub 이전입원수납_Click(sender As Object, e As EventArgs) Handles 이전입원수납.Click
        Dim iR As ibwonRecord = GetIbwonStruct_FromSpread(sprList.Sheets(0), sprList.Sheets(0).ActiveRowIndex)
        ' ActiveRowIndex is used because this runs from the context menu and not from a cell
        ' event.
        If tabBase.SelectedTabIndex <> 0 Or iR.itAuto = 0 Then Exit Sub
        Dim siR As New snBaseInfoRecord(True)
        If PrevBaseInfoLoad(iR, siR) = False Then
            Msg("이전 입원정보가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        ' Clearing happens only after a previous record is found, so a failed lookup leaves the
        ' current inputs untouched.
        Call baseClear(True)
        Call ChartSpreadADD(iR, True)
        txtChart.Text = iR.Chart
        txtIbYmd.Text = Format(Val(iR.AdmitDate), "0000-00-00")
        txtSuname.Text = iR.Suname
        txtSex.Text = iR.Sex & "/" & iR.Age
        txtBsCode.Text = BscodeStr(iR.bsCode)
        Call BohojaDisplay(iR.Chart)
        ' Overwriting Ymd makes the copied terms take effect from this admission instead of the
        ' old one. Unlike a double click, this path skips baseInfoLoad.
        siR.Ymd = iR.AdmitDate
        Call MainDataLoad(siR)
    End Sub
End Class

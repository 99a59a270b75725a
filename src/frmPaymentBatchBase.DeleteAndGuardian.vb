' Deletes patient base-payment settings and loads or saves the guardian list on the payment batch
' form. The Delete button removes every snbaseinfo row for the selected admission. The Delete key
' or the context menu on sprInfo removes a single dated row, then sinfoUpdate rewrites the lastymd
' of the latest earlier row. Double-clicking a settings row fills the edit controls through
' MainDataLoad and fills the guardian grid through BohojaDisplay. Guardian rows carry a
' bohojaRecord in their column-0 tag, and BohojaSave later turns the grid into one batch of DELETE
' and upsert statements.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmPaymentBatchBase
    Inherits DevComponents.DotNetBar.OfficeForm

#Region " Spread Function "

    ''' <summary>
    ''' Row data read from the chart and list grids. An empty Chart is treated as "no patient
    ''' selected", and an itAuto of 0 marks a row that 선택추가 skips.
    ''' </summary>
    Friend Structure ibwonRecord
        Dim itAuto As Double
        Dim Chart As String
        Dim AdmitDate As String
        Dim Suname As String
        Dim Sex As String
        Dim Age As String
        Dim bsCode As String
        Dim TeYmd As String
        Dim oCheck As Boolean
    End Structure

#End Region

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Dim ibR As ibwonRecord

        ' Tab index 1 is the batch registration tab, where deletion is refused.
        If tabBase.SelectedTabIndex = 1 Then
            Msg("일괄등록상태에서는 삭제할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Row 0 of the chart grid holds the patient the delete applies to.
        ibR = SprChartOne_GetStruct(0)
        If ibR.Chart = "" Then
            Msg("환자를 선택하고 삭제하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' The clear and reload steps run even when the user answers No inside baseDelete, so the
        ' screen is refreshed either way.
        baseDelete(ibR)
        baseSubClear(True)
        baseInfoLoad(ibR)
        listLoad()
    End Sub

    Private Sub baseDelete(ibR As ibwonRecord)

        Dim strSQL As String

        ' The prompt tells users that pressing Delete in the registration list (oneDelete) removes
        ' a single effective date instead of everything.
        If Msg(ibR.Suname & "(" & ibR.Chart & ")님의 등록된 정보 전체를 삭제하시겠습니까?" + vbCrLf + vbCrLf +
               " 해당 적용일자를 삭제하시려면 등록내역에서 `Delete`를 누르세요.!!", MessageBoxButtons.YesNo, 1, "") = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' The key is itauto, chart and admit date only, with no sinfo_ymd filter, so every dated
        ' settings row of this admission is removed.
        strSQL = " DELETE FROM snbaseinfo "
        strSQL = strSQL & " WHERE sinfo_itauto = " & ibR.itAuto & " "
        strSQL = strSQL & " AND sinfo_chart = '" & SqlText(ibR.Chart) & "' "
        strSQL = strSQL & " AND sinfo_ibymd = '" & SqlText(ibR.AdmitDate) & "' "

        My_EXECUTE(myCon, strSQL, WSREC.DBDir)
    End Sub

    Private Sub oneDelete(ByVal Row As Integer)

        Dim ibR As ibwonRecord
        Dim snR As snBaseInfoRecord
        Dim chkDate As Date
        Dim strSQL As String

        ' The patient is needed only to reload the info grid through baseInfoLoad after the row is
        ' deleted.
        ibR = SprChartOne_GetStruct(0)
        If ibR.Chart = "" Then
            Msg("[오류] 환자를 다시 선택해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If


        With sprInfo.Sheets(0)

            ' The row's record comes from its column-0 tag. Ymd is an 8-digit yyyyMMdd string,
            ' which Format(Val(...), "0000-00-00") turns into yyyy-MM-dd for IsDate. A blank or
            ' non-date Ymd makes the method exit without deleting.
            snR = .Cells(Row, 0).Tag

            If IsDate(Format(Val(snR.Ymd), "0000-00-00")) = True Then
                chkDate = Format(Val(snR.Ymd), "0000-00-00")
            Else
                Exit Sub
            End If

            If Msg(snR.Suname & "(" & snR.Chart & ")님의 " &
                   Format(Val(snR.Ymd), "0000년 00월 00일") & "자의 정보를 " &
                   "삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' Adding sinfo_ymd to the key limits the delete to this one effective-date row.
            strSQL = " DELETE FROM snbaseinfo "
            strSQL = strSQL & " WHERE sinfo_itauto = " & snR.itAuto & " "
            strSQL = strSQL & " AND sinfo_chart = '" & SqlText(snR.Chart) & "' "
            strSQL = strSQL & " AND sinfo_ibymd = '" & SqlText(snR.Ibymd) & "' "
            strSQL = strSQL & " AND sinfo_ymd = '" & SqlText(snR.Ymd) & "' "

            My_EXECUTE(myCon, strSQL, WSREC.DBDir)
            ' Prev is False, so the latest remaining row dated before the deleted one gets its
            ' lastymd from sinfoLastYmdSeek rather than from the deleted date minus one day.
            sinfoUpdate(snR.itAuto, snR.Chart, snR.Ibymd, chkDate, False)
        End With
        baseInfoLoad(ibR)
    End Sub

    ''' <summary>
    ''' Finds the single row with the greatest sinfo_ymd strictly before tDate for the same
    ''' admission and sets its sinfo_lastymd. Because the dates are stored as yyyyMMdd, string
    ''' comparison and DESC ordering match calendar order. When Prev is True the value is tDate
    ''' minus one day, so an earlier period ending on the 14th is closed right before a new period
    ''' starting on the 15th.
    ''' </summary>
    Private Sub sinfoUpdate(ByVal oitAuto As Double,
                            ByVal oChart As String,
                            ByVal oIbymd As String,
                            ByVal tDate As DateTime,
                            Optional ByVal Prev As Boolean = True)
        Dim dt As DataTable
        Dim rec As DataRow
        Dim preYmd As String
        Dim sVal As String
        Dim nitAuto As Double
        Dim nChart As String
        Dim nIbymd As String
        Dim nYmd As String

        '// 순번 찾기
        sVal = " SELECT sinfo_itauto, sinfo_chart, sinfo_ibymd, sinfo_ymd FROM snbaseinfo "
        sVal = sVal & " WHERE sinfo_itauto = " & oitAuto & " "
        sVal = sVal & " AND sinfo_chart = '" & SqlText(oChart) & "' "
        sVal = sVal & " AND sinfo_ibymd = '" & SqlText(oIbymd) & "' "
        sVal = sVal & " AND sinfo_ymd < '" & Format(tDate, "yyyyMMdd") & "' "
        sVal = sVal & " ORDER BY sinfo_ymd DESC "

        dt = My_SELECT(myCon, sVal, WSREC.DBDir)
        ' With no earlier row there is nothing to close, so no update runs.
        If dt.Rows.Count = 0 Then
            dt = Nothing
        Else
            rec = dt.Rows(0)
            ' The found row's own key values form the UPDATE's WHERE clause, so only that one row
            ' changes.
            nitAuto = rec("sinfo_itauto")
            nChart = Trim(rec("sinfo_chart") & "")
            nIbymd = Trim(rec("sinfo_ibymd") & "")
            nYmd = Trim(rec("sinfo_ymd") & "")
            dt = Nothing
            If Prev = True Then
                '// 전 자료 마지막 수납번호를 현재일-1day로 설정
                preYmd = Format(tDate.AddDays(-1), "yyyyMMdd")
            Else '// 장기외출같은 경우
                '// 이전날짜의 LastYmd를 세팅
                preYmd = sinfoLastYmdSeek(oitAuto, oChart, oIbymd, tDate)
            End If
            sVal = " UPDATE snbaseinfo SET "
            sVal = sVal & " sinfo_lastymd = '" & SqlText(preYmd) & "' "
            sVal = sVal & " WHERE sinfo_itauto = " & nitAuto & " "
            sVal = sVal & " AND sinfo_chart = '" & SqlText(nChart) & "' "
            sVal = sVal & " AND sinfo_ibymd = '" & SqlText(nIbymd) & "' "
            sVal = sVal & " AND sinfo_ymd = '" & SqlText(nYmd) & "' "
            My_EXECUTE(myCon, sVal, WSREC.DBDir)
        End If
    End Sub

    Private Sub sprInfo_KeyDown(ByVal sender As System.Object,
                                ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprInfo.KeyDown
        ' The Delete key and the context-menu item both send the active row to oneDelete.
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            oneDelete(sprInfo.Sheets(0).ActiveRowIndex)
        End If
    End Sub

    Private Sub 삭제_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 삭제.Click
        oneDelete(sprInfo.Sheets(0).ActiveRowIndex)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' When FormActing returns True, no new list form is created.
        If FormActing("frmPaymentBatchBaseList", True) = True Then Exit Sub
        Dim f = New frmPaymentBatchBaseList
        f.Show()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDate.ValueChanged
        ' Reloading is skipped until FormLoadChk is set, so value changes during form setup do not
        ' trigger listLoad.
        If FormLoadChk = False Then Exit Sub

        listLoad()

    End Sub


    Private Sub sprInfo_CellClick(sender As Object, e As CellClickEventArgs) Handles sprInfo.CellClick
        If e.ColumnHeader = True Then Exit Sub


        SetActiveCell_RClick(sender, e)

        ' The context menu is shared; on this grid only the delete item is shown.
        If e.Button = MouseButtons.Right Then
            삭제.Visible = True
            선택추가.Visible = False
            이전입원수납.Visible = False
            ContextMenu.Show(Cursor.Position)
        End If

    End Sub

    Private Sub 선택추가_Click(sender As Object, e As EventArgs) Handles 선택추가.Click
        Dim ibR As ibwonRecord
        Dim i As Integer

        ' Adding patients is allowed only on the batch registration tab.
        If tabBase.SelectedTabIndex <> 1 Then Exit Sub

        With sprList.Sheets(0)

            ' With a block selection, every selected row is added with False, and rows with itAuto
            ' 0 are skipped. Otherwise only the active row is added, with True.
            If IsBlocked_Spread(sprList, 0) = True Then
                For i = 0 To .RowCount - 1
                    If .IsSelected(i, 0) = True Then
                        ibR = GetIbwonStruct_FromSpread(sprList.Sheets(0), i)
                        If ibR.itAuto = 0 Then Continue For
                        ChartSpreadADD(ibR, False)
                    End If
                Next
            Else
                ibR = GetIbwonStruct_FromSpread(sprList.Sheets(0), .ActiveRowIndex)
                If ibR.itAuto = 0 Then Exit Sub
                ChartSpreadADD(ibR, True)
            End If
        End With
    End Sub

    Private Sub sprChart_KeyDown(sender As System.Object,
                                ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprChart.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            With sprChart.Sheets(0)
                If .RowCount = 0 Then Exit Sub
                ' Removes the row from the chart grid only; the database is not touched.
                .RemoveRows(.ActiveRowIndex, 1)
            End With
        End If
    End Sub


    Private Sub sprInfo_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprInfo.CellDoubleClick
        Dim siR As snBaseInfoRecord
        With sprInfo.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            siR = .Cells(.ActiveRowIndex, 0).Tag
        End With

        MainDataLoad(siR)
        BohojaDisplay(siR.Chart)

    End Sub

    Private Sub MainDataLoad(siR As snBaseInfoRecord)

        ' The editor is cleared first. A record with an empty Ymd therefore leaves the form blank.
        baseSubClear(False)

        If siR.Ymd = "" Then Exit Sub

        DateInput.Value = Format(Val(siR.Ymd), "0000-00-00")
        ' An empty lastYmd becomes Val 0, which formats as "0000-00-00".
        txtLastYmd.Text = Format(Val(siR.lastYmd), "0000-00-00")

        cmbKind.Text = siR.Kind & " " & baseKindNameSeek(siR.Kind)

        ' Kind "1" enables the engagement group. The two check boxes here are only ever checked,
        ' never unchecked.
        If Trim(siR.Kind) = "1" Then
            grpKind.Enabled = True

            txtEngageKumak.Text = siR.engageKumak
            txtEngageKumak.WatermarkText = siR.engageKumak
            txtEngageDayKumak.Text = siR.engageDayKumak
            If Trim(siR.notCalculate) = "1" Then chkNotCalculate.Checked = True
            If Trim(siR.addBigup) = "1" Then chkAddBigup.Checked = True
        Else
            grpKind.Enabled = False
        End If

        If siR.Etc1 = "1" Then chkDay.Checked = True

        cmbCalMethod.Text = siR.calMethod & " " & baseMethodNameSeek(siR.calMethod)
        ' Only calculation method "2" uses a calculation day, so the combo is filled by
        ' DayComboSet and enabled; any other method blanks and disables it.
        Select Case Trim(siR.calMethod)
            Case "2"
                cmbCalDay.Enabled = True
                DayComboSet(cmbCalDay)
                cmbCalDay.Text = siR.calDay & " 일"
            Case Else
                cmbCalDay.Text = ""
                cmbCalDay.Enabled = False
        End Select

        cmbSnDay.Text = siR.snDay & " 일"

        txtCareKumak.Text = siR.careKumak
        txtCareKumak.WatermarkText = siR.careKumak
        txtCareDayKumak.Text = siR.careDayKumak

        '// 기저귀
        txtDaiperKumak.Text = siR.daiperKumak
        txtDaiperKumak.WatermarkText = siR.daiperKumak
        txtDaiperDayKumak.Text = siR.daiperDayKumak

        '// 기타
        txtEtcKumak.Text = siR.etcKumak
        txtEtcKumak.WatermarkText = siR.etcKumak
        txtEtcDayKumak.Text = siR.etcDayKumak

        txtDc.Text = siR.dcPer
        txtDcBigup.Text = siR.dcBigupPer
        txtDcCare.Text = siR.dcCarePer
        txtDcDaiper.Text = siR.dcDaiperPer
        txtDcEtc.Text = siR.dcEtcPer
        txtChamgo.Text = siR.Chamgo

    End Sub

    ''' <summary>
    ''' Stored in the column-0 tag of each guardian row. Auto holds bo_auto, and a row with no
    ''' record, or with Auto 0, is handled as unsaved by BohojaSave and by the Delete key.
    ''' </summary>
    Private Structure bohojaRecord
        Dim Auto As Integer
        Dim Seq As Integer  '//보호자관련 Seq
        Dim Name As String  '//이름
        Dim Tel As String   '//전화번호
        Dim Kwange As String   '//관계
        Dim Sms As String
    End Structure

    Private Sub CheckCare()

        ' Unless Setup251 is "Y", nothing is hidden. Otherwise the care groups are hidden, along
        ' with every sprInfo column from 월금액(간병비) through 일당금액(기타) and from 간병비할인율 through 기타할인율,
        ' taken by index range.
        If UCase(WSREC.Setup251) <> "Y" Then Exit Sub

        grpCare0.Visible = False
        grpCare1.Visible = False
        grpCare2.Visible = False
        chkNotCalculate.Visible = False

        With sprInfo.Sheets(0)
            .Columns(.Columns("월금액(간병비)").Index, .Columns("일당금액(기타)").Index).Visible = False
            .Columns("진료비계산안함").Visible = False
            .Columns(.Columns("간병비할인율").Index, .Columns("기타할인율").Index).Visible = False
        End With

    End Sub

    Private Sub BohojaDisplay(ByVal Chart As String)
        Dim dt As DataTable
        Dim sVal As String

        With sprBohoja.Sheets(0)

            ' Setting RowCount to 0 first discards the old rows and their tags. The grid then
            ' restarts with 10 blank rows and grows by 5 whenever the guardians outnumber the
            ' rows.
            .RowCount = 0

            .RowCount = 10

            sVal = " SELECT bo_auto, bo_seq, bo_name, bo_tel, bo_kwange, bo_sms FROM bohojalist "
            sVal = sVal & String.Format(" WHERE bo_chart = '{0}'", SqlText(Chart))
            sVal = sVal & "  ORDER BY bo_seq "

            dt = My_SELECT(myCon, sVal, WSREC.DBDir)
            If dt.Rows.Count > 0 Then
                Dim bj As bohojaRecord
                Dim i2 As Integer = -1
                For Each Row As DataRow In dt.Rows
                    bj = New bohojaRecord
                    bj.Auto = Row("bo_auto")
                    bj.Seq = Row("bo_seq")
                    bj.Name = Row("bo_name")
                    bj.Tel = Row("bo_tel")
                    bj.Kwange = Row("bo_kwange")
                    bj.Sms = Row("bo_sms")
                    i2 = i2 + 1
                    If i2 >= .RowCount Then .RowCount += 5
                    .Cells(i2, 0).Tag = bj
                    .Cells(i2, .Columns("이름").Index).Value = bj.Name
                    .Cells(i2, .Columns("전화번호").Index).Value = bj.Tel
                    .Cells(i2, .Columns("관계").Index).Value = bj.Kwange
                Next
            End If
            dt.Dispose()

        End With

    End Sub

    Private Sub BohojaSave(Chart As String)

        Dim i As Integer
        Dim seqNum As Integer = 0
        Dim vList As New List(Of String)
        Dim sVal As String

        With sprBohoja.Sheets(0)
            For i = 0 To .RowCount - 1
                ' Rows whose tag is not a bohojaRecord get autoNum 0, meaning they are not yet in
                ' the database.
                Dim autoNum As Integer = If(TypeOf .Cells(i, 0).Tag Is bohojaRecord, CType(.Cells(i, 0).Tag, bohojaRecord).Auto, 0)
                Dim Name As String = Trim(.Cells(i, .Columns("이름").Index).Value)
                Dim Tel As String = Trim(.Cells(i, .Columns("전화번호").Index).Value)
                Dim Kwange As String = Trim(.Cells(i, .Columns("관계").Index).Value)

                ' A saved row that is hidden (by the Delete key) or whose name was blanked becomes
                ' a DELETE. New rows with a blank name are skipped. seqNum renumbers the kept rows
                ' in grid order, so names on rows 0 and 3 get seq 1 and 2.
                If autoNum > 0 AndAlso (.Rows(i).Visible = False Or Name = "") Then
                    vList.Add(String.Format("DELETE FROM bohojalist WHERE bo_auto = {0}", autoNum)) '// 삭제
                Else
                    If Name = "" Then Continue For
                    seqNum += 1
                    ' ON DUPLICATE KEY UPDATE makes an existing bo_auto an update. bo_sms is not
                    ' written, so a stored sms value survives the update.
                    sVal = " INSERT bohojalist SET "
                    sVal = sVal & String.Format(" bo_auto = {0},", autoNum)
                    sVal = sVal & String.Format(" bo_chart = '{0}',", SqlText(Chart))
                    sVal = sVal & String.Format(" bo_seq = {0},", seqNum)
                    sVal = sVal & String.Format(" bo_name = '{0}',", SqlText(Name))
                    sVal = sVal & String.Format(" bo_tel = '{0}',", SqlText(Tel))
                    sVal = sVal & String.Format(" bo_kwange = '{0}' ", SqlText(Kwange))
                    sVal = sVal & " ON DUPLICATE KEY UPDATE "
                    sVal = sVal & " bo_seq = VALUES(bo_seq), "
                    sVal = sVal & " bo_name = VALUES(bo_name), "
                    sVal = sVal & " bo_tel = VALUES(bo_tel), "
                    sVal = sVal & " bo_kwange = VALUES(bo_kwange) "
                    vList.Add(sVal)
                End If
            Next

            If vList.Count > 0 Then
                ' All statements are joined with ";" and sent in one My_EXECUTE call.
                My_EXECUTE(myCon, Join(vList.ToArray, ";"), WSREC.DBDir)
            End If

        End With


    End Sub

    Private Sub sprBohoja_KeyDown(sender As Object, e As KeyEventArgs) Handles sprBohoja.KeyDown

        With sprBohoja.Sheets(0)
            Dim ar As Integer = .ActiveRowIndex
            If ar < 0 Then Exit Sub

            Select Case e.KeyCode
                Case Keys.Delete
                    ' A saved guardian is only hidden, so BohojaSave can issue its DELETE, and the
                    ' cursor moves to the next visible row. An unsaved row is removed outright and
                    ' a blank row is appended, which keeps the row count unchanged.
                    Dim autoNum As Integer = If(TypeOf .Cells(ar, 0).Tag Is bohojaRecord, CType(.Cells(ar, 0).Tag, bohojaRecord).Auto, 0)
                    If autoNum > 0 Then
                        .Rows(ar).Visible = False
                        For i As Integer = ar + 1 To .RowCount - 1
                            If .Rows(i).Visible = True Then
                                .SetActiveCell(i, .ActiveColumnIndex)
                                Exit For
                            End If
                        Next
                    Else
                        .RemoveRows(ar, 1)
                        .RowCount += 1
                    End If

                Case Keys.Insert
                    ' The inserted row has no tag, so BohojaSave treats it as new.
                    .AddRows(ar, 1)

            End Select

        End With
    End Sub

End Class

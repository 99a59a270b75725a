' Adds billing-period rows for one patient's stay to the sprListM grid and runs the batch
' calculation over the checked rows. btnAdd_Click fills a base-info record and derives its end
' date, sex, age, billing date and type. It then checks the dates against the stay and the
' registration window (sinfoR), and rejects any overlap found by snbTermSeek in the database or by
' spreadTermSeek in the grid. Only then does snbDataMake build the row. btnCalc runs
' batchCalculate, which sends each row through oneChartCalculate and then reloads the list.
' nCaculated records whether anything was calculated or cancelled, so that closing the form
' refreshes frmPaymentBatchCalc.
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmPaymentBatchChartCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Dates are kept as yyyyMMdd strings so that plain string comparison orders them in time;
        ' every date check below depends on this.
        Dim Symd As String = Format(StartDatePicker.Value, "yyyyMMdd")
        Dim Eymd As String = Format(EndDatePicker.Value, "yyyyMMdd")


        If Symd > Eymd Then
            Msg("시작일자가 종료일자보다 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If


        Dim ibR As New snBaseInfoRecord(True)
        ' The billing month is taken from the registration end date, and ndxMday is the length of
        ' that month (202302 gives 28); it is used to clamp the billing day.
        Dim ibym As String = Microsoft.VisualBasic.Left(sinfoR.Eymd, 6)
        Dim ndxMday As Integer = DateTime.DaysInMonth(Val(Microsoft.VisualBasic.Left(ibym, 4)), Val(Mid(ibym, 5, 2)))


        ' baseInfoReadFromChart fills ibR for the stay as of the start date; the add stops when it
        ' returns False.
        If baseInfoReadFromChart(sinfoR.itAuto, sinfoR.Chart, sinfoR.Ibymd, Symd, ibR) = False Then
            Msg("해당기간에 등록된 환자기본정보가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Symd < Trim(ibR.Ibymd) Then
            Msg("시작일자가 입원일자보다 작습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' A non-empty Teymd caps both the period end and the billing date below.
        ibR.Teymd = teymdSeek(ibR.Chart, ibR.Ibymd, ibR.Suname, ibR.bsCode, ibR.Jumin, ibR.teTime)
        ibR.Sex = sexSeek(ibR.Jumin)

        ibR.Symd = Symd
        ibR.Eymd = Eymd
        If Trim(ibR.Teymd) <> "" And Trim(ibR.Eymd) > Trim(ibR.Teymd) Then ibR.Eymd = ibR.Teymd

        If Trim(ibR.Symd) < Trim(ibR.Ibymd) Then ibR.Symd = ibR.Ibymd

        Dim Kind As String
        Dim snbR As snbRecord

        ' The century is chosen from the 7th character of Jumin: 0/9 gives 18xx and 3/4 gives
        ' 20xx. For 5–8 the YYMMDD birthday is compared as a string with the YYMM of the start
        ' date, so "850312" > "2303" gives 1985 and "050312" gives 2005. Anything else gives 19xx.
        Dim tbirthday As String = Microsoft.VisualBasic.Left(ibR.Jumin, 6)
        Dim sb As String = Mid(ibR.Jumin, 7, 1)
        Select Case Trim(sb)
            Case "0", "9"
                tbirthday = "18" & tbirthday
            Case "3", "4"
                tbirthday = "20" & tbirthday
            Case "5", "6", "7", "8"
                If Trim(tbirthday) > Mid(ibR.Symd, 3, 4) Then
                    tbirthday = "19" & tbirthday
                Else
                    tbirthday = "20" & tbirthday
                End If
            Case Else
                tbirthday = "19" & tbirthday
        End Select

        ' Only the first three characters of the AgeCalculate result are parsed as the age.
        ibR.Age = CInt(Microsoft.VisualBasic.Left(AgeCalculate(ibR.Symd, tbirthday), 3))

        ' The billing date is the billing month plus snDay, clamped to the month's length: snDay
        ' 31 in 202302 gives 20230228.
        If Val(ibR.snDay) > ndxMday Then
            ibR.Snymd = ibym & CStr(ndxMday)
        Else
            ibR.Snymd = ibym & Format(Val(ibR.snDay), "00")
        End If

        ' When snDay is before calDay, the billing date moves one month ahead, e.g. 20230205
        ' becomes 20230305.
        If Val(ibR.snDay) < Val(ibR.calDay) Then
            ibR.Snymd = Format(DateAdd("m", 1, Format(Val(ibR.Snymd), "0000-00-00")), "yyyyMMdd")
        End If

        ' The billing date is never later than a known Teymd.
        If Trim(ibR.Teymd) <> "" AndAlso Trim(ibR.Teymd) < Trim(ibR.Snymd) Then ibR.Snymd = ibR.Teymd

        ibR.Ym = Microsoft.VisualBasic.Left(ibR.Eymd, 6)

        ibwonYuhyungSeek(ibR)

        ' The local Eymd is also capped, so the checks below and the stored period use the capped
        ' end.
        If Trim(ibR.Teymd) <> "" Then
            If Trim(Eymd) > Trim(ibR.Teymd) Then Eymd = ibR.Teymd
        End If

        ' These three checks keep the period inside the registration window: start not before
        ' sinfoR.Symd, end month not after sinfoR.Ym, end not after sinfoR.Eymd.
        If Trim(Symd) < Trim(sinfoR.Symd) Then
            Msg("시작일자가 등록시작일자보다 작습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Microsoft.VisualBasic.Left(Eymd, 6) > Trim(sinfoR.Ym) Then
            Msg(Format(Val(Microsoft.VisualBasic.Left(Eymd, 6)), "0000년 00월") & " 자료는 해당일자를 이동하셔서 작업하셔야 합니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Trim(Eymd) > Trim(sinfoR.Eymd) Then
            Msg("종료일자가 등록종료일자보다 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Kind is the first character of the combo text; any value other than "2" is treated as
        ' "1".
        Kind = Microsoft.VisualBasic.Left(cmbIndex.Text, 1)
        If Trim(Kind) <> "2" Then Kind = "1"

        ' The overlap check runs first against saved batches, then against rows already in the
        ' grid but not yet saved.
        If snbTermSeek(ibR.itAuto, ibR.Chart, ibR.Ibymd, Symd, Eymd, Kind) Then
            Msg("입력한 기간( " & Format(Val(Symd), "0000-00-00") & "~" & Format(Val(Eymd), "0000-00-00") & " )에 등록된 기간이 존재합니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If sprListM.Sheets(0).RowCount > 0 Then
            If spreadTermSeek(Symd, Eymd, Kind) = True Then
                Msg("입력한 기간( " & Format(Val(Symd), "0000-00-00") & "~" & Format(Val(Eymd), "0000-00-00") & " )은 이미 중복 입력되어 있습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
        End If


        snbR = snbDataMake(ibR, Symd, Eymd, sinfoR.Eymd, Kind)
        frmPaymentBatchCalculate.snbSpreadAdd(sprListM.Sheets(0), snbR, False)
        ' The row count is trimmed to the last row holding data, which drops trailing blank rows
        ' left after the append.
        sprListM.Sheets(0).RowCount = sprListM.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
    End Sub

    ''' <summary>
    ''' Builds an unsaved batch record from the base info, charging amounts either per day or per
    ''' month depending on the period length.
    ''' </summary>
    Friend Shared Function snbDataMake(osinfoR As snBaseInfoRecord, Symd As String, Eymd As String, sinfoEymd As String, nIndex As Integer) As snbRecord
        Dim snbR As New snbRecord(True)

        snbR.itAuto = osinfoR.itAuto
        snbR.Index = nIndex
        snbR.Saup = osinfoR.Saup
        snbR.Weibgu = osinfoR.Weibgu

        snbR.Chart = osinfoR.Chart
        snbR.Yuhyung = osinfoR.Yuhyung
        snbR.Jinchal = osinfoR.Jinchal
        snbR.Jabo = osinfoR.Jabo
        snbR.Jongbl = osinfoR.Jongbl

        ' The record date is the billing date only when the period ends exactly at the
        ' registration end; otherwise it is the period end.
        If Trim(sinfoEymd) = Trim(Eymd) Then
            snbR.Ymd = osinfoR.Snymd
        Else
            snbR.Ymd = Eymd
        End If

        snbR.Ibymd = osinfoR.Ibymd
        snbR.Ym = Microsoft.VisualBasic.Left(osinfoR.Eymd, 6)

        snbR.Fymd = Symd
        snbR.Lymd = Eymd

        snbR.Suname = osinfoR.Suname
        snbR.Sex = osinfoR.Sex
        snbR.Age = osinfoR.Age
        snbR.bsCode = osinfoR.bsCode

        snbR.Kind = osinfoR.Kind
        snbR.calMethod = osinfoR.calMethod
        snbR.calDay = osinfoR.calDay
        snbR.snDay = osinfoR.snDay
        snbR.notCalculate = osinfoR.notCalculate
        snbR.addBigup = osinfoR.addBigup
        snbR.Teymd = osinfoR.Teymd

        ' Jinchal is looked up again as of the period start, replacing the value copied above.
        snbR.Jinchal = ibwonJinchalSeek(snbR.itAuto, snbR.Chart, snbR.Ibymd, snbR.Fymd, snbR.bsCode)

        Dim sdays As Integer
        Dim mdays As Integer

        Dim ibym As String
        Dim ndxMday As Integer

        ' sdays is the inclusive day count: 20230301–20230310 gives 10.
        sdays = DateDiff("d", Format(Val(snbR.Fymd), "0000-00-00"), Format(Val(snbR.Lymd), "0000-00-00"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1

        ibym = Microsoft.VisualBasic.Left(snbR.Fymd, 6)
        ndxMday = DateTime.DaysInMonth(Val(Microsoft.VisualBasic.Left(ibym, 4)), Val(Mid(ibym, 5, 2)))
        ' mdays is the length of the start month, capped at 30 (February gives 28 or 29).
        mdays = ndxMday

        If mdays > 30 Then mdays = 30

        ' A period shorter than mdays, or Etc1 = "1", is charged per day × sdays (10 days × 50000
        ' = 500000). Otherwise the monthly amounts are used, so a full 31-day March is charged the
        ' monthly rate.
        If sdays < mdays Or osinfoR.Etc1 = "1" Then
            snbR.engageKumak = sdays * osinfoR.engageDayKumak
            snbR.careKumak = sdays * osinfoR.careDayKumak
            snbR.daiperKumak = sdays * osinfoR.daiperDayKumak
            snbR.etcKumak = sdays * osinfoR.etcDayKumak
        Else
            snbR.engageKumak = osinfoR.engageKumak
            snbR.careKumak = osinfoR.careKumak
            snbR.daiperKumak = osinfoR.daiperKumak
            snbR.etcKumak = osinfoR.etcKumak
        End If

        ' Index "2" rows keep only the engage amount.
        If Trim(snbR.Index) = "2" Then
            snbR.careKumak = 0
            snbR.daiperKumak = 0
            snbR.etcKumak = 0
        End If

        snbR.baseEngageKumak = osinfoR.engageKumak
        snbR.baseEngageDayKumak = osinfoR.engageDayKumak
        snbR.baseCareKumak = osinfoR.careKumak
        snbR.baseCareDayKumak = osinfoR.careDayKumak
        snbR.baseDaiperKumak = osinfoR.daiperKumak
        snbR.baseDaiperDayKumak = osinfoR.daiperDayKumak
        snbR.baseEtcKumak = osinfoR.etcKumak
        snbR.baseEtcDayKumak = osinfoR.etcDayKumak

        snbR.guardianName = osinfoR.guardianName
        snbR.guardianTel = osinfoR.guardianTel
        snbR.guardianName2 = osinfoR.guardianName2
        snbR.guardianTel2 = osinfoR.guardianTel2

        snbR.dcPer = osinfoR.dcPer
        snbR.dcBigupPer = osinfoR.dcBigupPer
        snbR.dcCarePer = osinfoR.dcCarePer
        snbR.dcDaiperPer = osinfoR.dcDaiperPer
        snbR.dcEtcPer = osinfoR.dcEtcPer

        ' The remaining balances start equal to the charged amounts, since nothing has been
        ' received yet.
        snbR.careTotal = snbR.careKumak + snbR.daiperKumak + snbR.etcKumak
        snbR.careRest = snbR.careKumak
        snbR.daiperRest = snbR.daiperKumak
        snbR.etcRest = snbR.etcKumak

        Return snbR
    End Function

    ''' <summary>
    ''' Returns True when a saved batch for the same stay intersects [Symd, Eymd] (snb_fymd &lt;=
    ''' Eymd and snb_lymd &gt;= Symd). Rows marked snb_initial '1' or snb_dc '1' are excluded. Index
    ''' "2" is compared only with index "2", and any other index only with non-"2" rows.
    ''' </summary>
    Public Shared Function snbTermSeek(itAuto As Double, Chart As String, Ibymd As String, Symd As String, Eymd As String, nIndex As String) As Boolean
        Dim strSQL As String = " SELECT 1 FROM snbatch "
        strSQL = strSQL & " WHERE snb_itauto = " & CStr(itAuto) & " "
        strSQL = strSQL & " AND snb_chart = '" & SqlText(Chart) & "' "
        strSQL = strSQL & " AND snb_ibymd = '" & SqlText(Ibymd) & "' "
        strSQL = strSQL & " AND snb_initial <> '1' "
        strSQL = strSQL & " AND ( snb_fymd <= '" & SqlText(Eymd) & "' AND snb_lymd >= '" & SqlText(Symd) & "' ) "
        Select Case Trim(nIndex)
            Case "2"
                strSQL = strSQL & " AND snb_index = '" & SqlText(nIndex) & "' "
            Case Else
                strSQL = strSQL & " AND snb_index <> '2' "
        End Select
        strSQL = strSQL & " AND snb_dc <> '1' "

        ' Only the row count of the result is used.
        Dim snbTmp As DataTable = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If snbTmp.Rows.Count = 0 Then
            snbTermSeek = False
        Else
            snbTermSeek = True
        End If

        snbTmp = Nothing
    End Function

    ''' <summary>
    ''' Doubles single quotes and backslashes so values can be embedded in quoted SQL literals;
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Applies the same interval-overlap test to grid rows. Rows without an snbRecord tag or with
    ''' empty dates are skipped. For index 2 only index-"2" rows are compared; for any other index
    ''' every row is compared.
    ''' </summary>
    Private Function spreadTermSeek(sSymd As String, sEymd As String, nIndex As String) As Boolean
        Dim ii As Integer
        Dim uSuR As snbRecord

        spreadTermSeek = False

        With sprListM.Sheets(0)
            For ii = 0 To .RowCount - 1
                If TypeOf .Cells(ii, 0).Tag Is snbRecord = False Then
                    Continue For
                End If
                uSuR = CType(.Cells(ii, 0).Tag, snbRecord)

                If Trim(uSuR.Fymd) <> "" And Trim(uSuR.Lymd) <> "" Then
                    Select Case Val(nIndex)
                        Case 2
                            If Trim(uSuR.Index) <> "2" Then Continue For
                        Case Else

                    End Select

                    If Trim(uSuR.Fymd) <= Trim(sEymd) And Trim(uSuR.Lymd) >= Trim(sSymd) Then
                        spreadTermSeek = True
                        Exit For
                    End If
                End If

            Next
        End With
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposes the form, then reloads frmPaymentBatchCalc's list if a calculation or cancellation
    ''' happened here.
    ''' </summary>
    Private Sub frmPaymentBatchChartCalculate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        If nCaculated = True Then
            frmPaymentBatchCalc.listLoad()
        End If
    End Sub

    ''' <summary>
    ''' On a right click below the header in a non-empty grid, moves the active cell to the clicked
    ''' cell before showing the context menu, so the menu acts on that row.
    ''' </summary>
    Private Sub sprListM_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprListM.CellClick
        If e.ColumnHeader = True Then Exit Sub
        If e.Button <> MouseButtons.Right Then Exit Sub

        With sprListM.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            Call SetActiveCell_RClick(sprListM, e)

            CellContextMenu.Show(Cursor.Position)
        End With
    End Sub

    ''' <summary>
    ''' Cancels the active row's calculation. A saved row (Auto &gt; 0) is refused when
    ''' snblSunapKumakSeek reports a received amount; otherwise it is removed and nCaculated is set.
    ''' The list is reloaded in either case.
    ''' </summary>
    Private Sub 계산취소_Click(sender As Object, e As EventArgs) Handles 계산취소.Click
        Dim uSuR As snbRecord

        With sprListM.Sheets(0)
            Dim curY As Integer = .ActiveRowIndex
            If TypeOf .Cells(curY, 0).Tag Is snbRecord = False Then Exit Sub

            uSuR = CType(.Cells(.ActiveRowIndex, 0).Tag, snbRecord)

            If uSuR.Auto > 0 Then
                If snblSunapKumakSeek(uSuR.Auto, False) > 0 Then
                    Msg(CStr(curY + 1) & "번 줄의 " & uSuR.Suname & "님의 계산내역은 취소할 수 없습니다.!!" & vbCrLf & " 수납된 금액이 존재합니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                snbTableRemove(_currentUser.ID, uSuR, True)
                nCaculated = True
            End If

            Call listLoad()
        End With
    End Sub

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        Call batchCalculate()
        Call listLoad()
    End Sub

    ''' <summary>
    ''' Controls stay disabled while the loop runs, so DoEvents can repaint the form without btnAdd,
    ''' btnCalc or btnExit being clicked mid-batch.
    ''' </summary>
    Private Sub batchCalculate()
        Dim reCalculate As Boolean = ChkReCalculate.Checked
        Dim sToday As String = Format(BatchMonthPicker.Value, "yyyyMM")

        Call EnabledControls(False)
        ProgressBar.Value = 0

        With sprListM.Sheets(0)
            For ii As Integer = 0 To .RowCount - 1
                Application.DoEvents()

                Call oneChartCalculate(ii, reCalculate)
                ' Progress is (ii + 1) / RowCount × 100 rounded to an integer: row 3 of 8 gives
                ' 38.
                ProgressBar.Value = CType(((ii + 1) / .RowCount) * 100, Integer)
                ProgressBar.Text = ProgressBar.Value & "%"
            Next
        End With

        Call EnabledControls(True)
        nCaculated = True

        Msg("계산이 완료되었습니다.!!", MessageBoxButtons.OK, 1, "")
    End Sub

    ''' <summary>
    ''' True hides the progress bar and enables the buttons; False shows the bar and disables them.
    ''' </summary>
    Private Sub EnabledControls(bool As Boolean)
        ProgressBar.Value = 0
        ProgressBar.Text = ""
        ProgressBar.Visible = If(bool = True, False, True)
        btnAdd.Enabled = bool
        btnCalc.Enabled = bool
        btnExit.Enabled = bool
    End Sub

    ''' <summary>
    ''' Calculates one grid row. Saved rows are skipped unless reCalculate is on, and rows whose
    ''' Check is "1" or whose check box is cleared are also skipped.
    ''' </summary>
    Private Sub oneChartCalculate(Row As Integer, reCalculate As Boolean)
        Dim uSuR As snbRecord

        With sprListM.Sheets(0)
            If TypeOf .Cells(Row, 0).Tag Is snbRecord = False Then Exit Sub
            uSuR = CType(.Cells(Row, 0).Tag, snbRecord)

            If uSuR.Auto <> 0 And reCalculate = True = False Then Exit Sub
            If uSuR.Check = "1" Then Exit Sub

            uSuR.Checked = CType(.Cells(Row, 0).Value, Boolean)
            If uSuR.Checked = False Then Exit Sub

            ' A saved row being recalculated is removed first, so the result is stored again
            ' rather than added twice.
            If uSuR.Auto <> 0 And reCalculate = True Then snbTableRemove(_currentUser.ID, uSuR, False)

            ' Kind "1" rows with notCalculate "1" store the engage amount directly, with Ilsu
            ' defaulting to the inclusive day count; all other rows go through yongsuGaesan.
            If Trim(uSuR.Kind) = "1" And Trim(uSuR.notCalculate) = "1" Then
                If uSuR.Ilsu = 0 Then
                    uSuR.Ilsu = DateDiff("d", Format(Val(uSuR.Fymd), "0000-00-00"), Format(Val(uSuR.Lymd), "0000-00-00"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                End If
                uSuR.snKumak = uSuR.engageKumak
                snbTableAdd(uSuR, _currentUser)
            Else
                frmPaymentBatchCalculate.yongsuGaesan(uSuR, _currentUser)
            End If
        End With
    End Sub

    ''' <summary>
    ''' When Setup251 is "Y", hides the care-related amount and rate columns in both grids. Each
    ''' range is located by its header labels, so renaming a header breaks the lookup.
    ''' </summary>
    Private Sub CheckCare()
        If UCase(WSREC.Setup251) = "Y" Then
            With sprList.Sheets(0)
                .Columns(.Columns("미납금액(케어)").Index, .Columns("기타(케어)").Index).Visible = False
            End With

            With sprListM.Sheets(0)
                .Columns(.Columns("간병비(약정)").Index, .Columns("합계(선할인)").Index).Visible = False
                .Columns(.Columns("월간병비(기본)").Index, .Columns("일기타(기본)").Index).Visible = False
                .Columns(.Columns("간병비할인율").Index, .Columns("기타할인율").Index).Visible = False
            End With
        Else

        End If
    End Sub
End Class

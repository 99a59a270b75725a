' Loads, edits and saves a patient's payment base-information periods in the snbaseinfo table
' through this form. baseInfoLoad shows one admission's periods in sprInfo. baseSave builds one
' snBaseInfoRecord from the entry controls and writes one row for each patient listed in sprChart;
' for each, it closes the earlier period with sinfoUpdate and takes the end date from
' sinfoLastYmdSeek. btnSave_Click then reloads the history or clears the form, and always calls
' listLoad. The control handlers return at once until FormLoadChk is set, so filling controls
' during loading does not fire them.
Imports System.Data
Imports System.Windows.Forms
Imports priveVik.modPaymentBatchWork
Imports pelnodexCalculateStructure.modCalculateStructure
Imports pelnodexCalculateStructure.modInterface
Imports pelnodexDrawPrint
Imports pelnodexModCommon.DataConvert
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modFarPoint
Imports pelnodexVarSetup.varSetup
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports DevExpress.XtraEditors
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class frmPaymentBatchBase
    Inherits DevComponents.DotNetBar.OfficeForm
    ''' <summary>
    ''' Fills sprInfo with every stored period of the admission, newest sinfo_ymd first, and keeps
    ''' each snBaseInfoRecord in the Tag of column 0. If no period exists but PrevBaseInfoLoad finds
    ''' data from an earlier admission, the user may copy it into the entry controls through
    ''' MainDataLoad, dated at this admission; the grid then stays empty.
    ''' </summary>
    Private Sub baseInfoLoad(ibR As ibwonRecord)
        sprInfo.Sheets(0).RowCount = 0
        Dim SQL As String = " SELECT a.*, b.wj_hptel FROM snbaseinfo a, wj b "
        SQL &= " WHERE sinfo_chart = wj_chart AND sinfo_itauto = " & ibR.itAuto & " "
        SQL &= " AND sinfo_chart = '" & SqlText(ibR.Chart) & "' "
        SQL &= " AND sinfo_ibymd = '" & SqlText(ibR.AdmitDate) & "' "
        ' When Setup251 is "Y", periods flagged sinfo_notcalculate = '1' are left out of the list.
        If UCase(WSREC.Setup251) = "Y" Then
            SQL &= " AND sinfo_notcalculate <> '1' "
        End If
        SQL &= " ORDER BY sinfo_ymd DESC "

        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)

        Dim i As Integer
        Dim sR As New snBaseInfoRecord
        If dt.Rows.Count = 0 Then
            sR = New snBaseInfoRecord(True)
            If PrevBaseInfoLoad(ibR, sR) = True Then
                If Msg("이전 입원정보가 존재합니다. 데이터를 불러오시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                    sR.Ymd = ibR.AdmitDate
                    MainDataLoad(sR)
                End If
                ' This return happens whether or not the user accepts; if PrevBaseInfoLoad returns
                ' False, the code goes on with zero rows and the grid stays empty.
                dt = Nothing
                Return
            End If
        End If
        With sprInfo.Sheets(0)
            .RowCount = dt.Rows.Count
            If .RowCount = 0 Then
            Else
                For Each r As DataRow In dt.Rows
                    sR = baseInfoReadFromDR(r)
                    .Cells(i, 0).Tag = sR
                    ' Val turns the eight-digit yyyyMMdd text into a number, and the format mask
                    ' inserts the dashes.
                    .Cells(i, .Columns("적용일자").Index).Value = Format(Val(sR.Ymd), "0000-00-00")
                    .Cells(i, .Columns("수납종류").Index).Value = sR.Kind & " " & baseKindNameSeek(sR.Kind)
                    ' The "#,###" mask shows a zero amount as an empty cell.
                    .Cells(i, .Columns("월금액(진료비)").Index).Value = Format(sR.engageKumak, "#,###")
                    .Cells(i, .Columns("일당금액(진료비)").Index).Value = Format(sR.engageDayKumak, "#,###")
                    .Cells(i, .Columns("마감일자").Index).Value = sR.calDay
                    .Cells(i, .Columns("수납일자").Index).Value = sR.snDay
                    .Cells(i, .Columns("종료일자").Index).Value = Format(Val(sR.lastYmd), "0000-00-00")
                    .Cells(i, .Columns("월금액(간병비)").Index).Value = Format(sR.careKumak, "#,###")
                    .Cells(i, .Columns("일당금액(간병비)").Index).Value = Format(sR.careDayKumak, "#,###")
                    .Cells(i, .Columns("월금액(기저귀)").Index).Value = Format(sR.daiperKumak, "#,###")
                    .Cells(i, .Columns("일당금액(기저귀)").Index).Value = Format(sR.daiperDayKumak, "#,###")
                    .Cells(i, .Columns("월금액(기타)").Index).Value = Format(sR.etcKumak, "#,###")
                    .Cells(i, .Columns("일당금액(기타)").Index).Value = Format(sR.etcDayKumak, "#,###")
                    .Cells(i, .Columns("이름(주보호자)").Index).Value = sR.guardianName
                    .Cells(i, .Columns("연락처(주보호자)").Index).Value = sR.guardianTel
                    .Cells(i, .Columns("이름(부보호자)").Index).Value = sR.guardianName2
                    .Cells(i, .Columns("연락처(부보호자)").Index).Value = sR.guardianTel2
                    .Cells(i, .Columns("마감방법").Index).Value = sR.calMethod
                    .Cells(i, .Columns("진료비계산안함").Index).Value = sR.notCalculate
                    .Cells(i, .Columns("전체비급여추가금액").Index).Value = sR.addBigup
                    .Cells(i, .Columns("급여할인율").Index).Value = sR.dcPer
                    .Cells(i, .Columns("비급여할인율").Index).Value = sR.dcBigupPer
                    .Cells(i, .Columns("참고사항").Index).Value = sR.Chamgo
                    .Cells(i, .Columns("간병비할인율").Index).Value = sR.dcCarePer
                    .Cells(i, .Columns("기저귀할인율").Index).Value = sR.dcDaiperPer
                    .Cells(i, .Columns("기타할인율").Index).Value = sR.dcEtcPer
                    i += 1
                Next
            End If
        End With
        dt = Nothing
    End Sub
    ''' <summary>
    ''' Adds a patient row to sprChart unless a row with the same Chart already exists. On a
    ''' duplicate it returns False, with a message unless MsgShow is False. Each existing row's Tag
    ''' must hold an ibwonRecord.
    ''' </summary>
    Private Function ChartSpreadADD(ibR As ibwonRecord, Optional MsgShow As Boolean = True) As Boolean
        Dim T As SheetView = sprChart.Sheets(0)
        Dim LastRow As Integer
        For r As Integer = 0 To T.RowCount - 1
            Dim S As ibwonRecord = T.Cells(r, 0).Tag
            If S.Chart = ibR.Chart Then
                If MsgShow = True Then Msg(ibR.Suname & "(" & ibR.Chart & ")님은 이미 추가된 환자입니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
        Next
        LastRow = T.RowCount
        ' The row count grows first so that SpreadChartListDisp can fill the new last row at index
        ' LastRow.
        T.RowCount += 1
        SpreadChartListDisp(sprChart.Sheets(0), ibR, LastRow)
        T = Nothing
        Return True
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        baseClear(True)
        listLoad()
    End Sub
    ''' <summary>
    ''' Reads the first character of the kind text. A value of 1 or more enables the monthly/daily
    ''' amount group and disables the discount group; anything else does the reverse. This matches
    ''' baseSave, which keeps amounts only for kind 1 and general discounts only for kind 0.
    ''' </summary>
    Private Sub cmbKind_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKind.SelectedIndexChanged
        Dim kindText As String
        Dim Numbr As Double
        If FormLoadChk = False Then Return
        kindText = Microsoft.VisualBasic.Left(cmbKind.Text, 1)
        ' Assigning the number 0 to the string gives "0", so any non-numeric prefix counts as kind
        ' 0.
        If Val(kindText) < 1 Then kindText = 0

        Numbr = Val(kindText)
        If Numbr >= 1 Then
            grpKind.Enabled = True
            grpDC.Enabled = False
            txtEngageKumak.Focus()
        Else
            grpKind.Enabled = False
            grpDC.Enabled = True
            cmbCalMethod.Focus()
        End If
    End Sub
    Private Sub cmbCalMethod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCalMethod.SelectedIndexChanged
        Dim n As String
        Dim aa As String
        If FormLoadChk = False Then Return
        ' Only method code "2" lets the user pick a closing day; for every other code the day is
        ' cleared and locked, and baseSave derives it instead.
        n = Microsoft.VisualBasic.Left(cmbCalMethod.Text, 1)
        aa = Trim(n)
        Select Case aa
            Case "2" : cmbCalDay.Enabled = True
                DayComboSet(cmbCalDay)
            Case Else
                cmbCalDay.Text = ""
                cmbCalDay.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the combo with "01 일" up to the last day of DateInput's month, so a 30-day month
    ''' gives 30 items. baseSave reads the day back from the first two characters of the item.
    ''' </summary>
    Private Sub DayComboSet(Cmb As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim DaysInMonth As Integer = Date.DaysInMonth(DateInput.Value.Year, DateInput.Value.Month)
        Cmb.Items.Clear()
        For i As Integer = 1 To DaysInMonth
            Cmb.Items.Add(Format(i, "00") & " 일")
        Next
    End Sub
    Private Sub dtpYmd_ValueChanged(sender As Object, e As EventArgs) Handles DateInput.ValueChanged
        If FormLoadChk = False Then Return
        ' Both day lists are rebuilt whenever the date changes, because month lengths differ;
        ' clearing Items drops the current selection.
        DayComboSet(cmbCalDay)
        DayComboSet(cmbSnDay)
    End Sub
    Private Sub tabBase_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles tabBase.SelectedTabChanged
        If FormLoadChk = False Then Return
        Dim TIndex As Integer
        Dim s As FarPoint.Win.Spread.SheetView
        TIndex = tabBase.SelectedTabIndex
        ' On tab 0 the guardian grid is enabled and the form is partly cleared. On tab 1 the grid
        ' is disabled and reset to ten blank rows. baseSave reads guardians only on tab 0.
        Select Case TIndex
            Case 0 : sprBohoja.Enabled = True
                baseClear(False)
            Case 1 : sprBohoja.Enabled = False
                s = sprBohoja.Sheets(0)
                s.RowCount = 0
                s.RowCount = 10
                s = Nothing
        End Select
    End Sub
    ''' <summary>
    ''' Derives the daily amount as the monthly amount divided by 30, passed through RoundD; for
    ''' example, 900000 gives 30000. The monthly box's WatermarkText stores the last monthly value
    ''' used, so leaving the box without a change keeps a daily amount the user typed by hand.
    ''' </summary>
    Private Sub dayKumakCheck(txtMonth As DevComponents.DotNetBar.Controls.TextBoxX, txtDay As DevComponents.DotNetBar.Controls.TextBoxX)
        Dim MonKumak As Double
        Dim DayKumak As Double
        Dim OldMonKumak As Double
        MonKumak = tVal(txtMonth.Text)
        If MonKumak = 0 Then
            txtDay.Text = 0
            txtMonth.WatermarkText = MonKumak
        Else
            OldMonKumak = tVal(txtMonth.WatermarkText)
            DayKumak = tVal(txtDay.Text)
            ' If the monthly amount equals the stored value, the daily box is left as it is.
            If MonKumak = OldMonKumak Then Return

            DayKumak = RoundD(MonKumak / 30, 0, True, "")
            txtDay.Text = DayKumak
            txtMonth.WatermarkText = MonKumak
        End If
    End Sub
    ''' <summary>
    ''' Pairs each monthly amount box with its daily box by control name; any other sender is
    ''' ignored.
    ''' </summary>
    Private Sub txtMonth_Leave(sender As Object, e As EventArgs) Handles txtEngageKumak.Leave, txtCareKumak.Leave,
            txtDaiperKumak.Leave, txtEtcKumak.Leave
        Dim txtMonth As DevComponents.DotNetBar.Controls.TextBoxX = CType(sender, DevComponents.DotNetBar.Controls.TextBoxX)
        Dim txtDay As DevComponents.DotNetBar.Controls.TextBoxX = Nothing
        Select Case txtMonth.Name
            Case txtEngageKumak.Name : txtDay = txtEngageDayKumak
            Case txtCareKumak.Name : txtDay = txtCareDayKumak
            Case txtDaiperKumak.Name : txtDay = txtDaiperDayKumak
            Case txtEtcKumak.Name : txtDay = txtEtcDayKumak
        End Select
        If txtDay Is Nothing Then Return

        dayKumakCheck(txtMonth, txtDay)

    End Sub

    ''' <summary>
    ''' Checks the entry controls and stops at the first failure, showing a message and returning
    ''' False. Otherwise it writes the same settings for every patient in sprChart and returns True.
    ''' </summary>
    Private Function baseSave() As Boolean
        Dim sR As New snBaseInfoRecord(True)
        Dim i As Integer
        Dim ymd As Date
        If sprChart.Sheets(0).RowCount = 0 Then
            Msg("환자를 선택하고 저장하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        ymd = DateInput.Value
        sR.Kind = Microsoft.VisualBasic.Left(cmbKind.Text, 1)
        ' Every kind other than 1 is stored as "0", so the ">= 1" checks below apply only to kind
        ' 1.
        If Val(sR.Kind) <> 1 Then sR.Kind = "0"

        ' "05 일" gives Val 5, so snDay is "05". An empty selection gives "00", which the range
        ' check rejects.
        sR.snDay = Format(Val(Microsoft.VisualBasic.Left(cmbSnDay.Text, 2)), "00")
        If Val(sR.snDay) < 1 Or Val(sR.snDay) > 31 Then
            Msg("수납일자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        sR.engageKumak = tVal(txtEngageKumak.Text)
        sR.engageDayKumak = tVal(txtEngageDayKumak.Text)
        If Val(sR.Kind) >= 1 And sR.engageKumak = 0 Then
            Msg("진료비 약정수납인경우는 약정금액(월약정금액)을 입력하여야 합니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        If Val(sR.Kind) >= 1 And sR.engageDayKumak = 0 Then
            Msg("진료비 약정수납인경우는 약정금액(일당금액)을 입력하여야 합니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        ' For kind 1, the monthly agreed amount must be at least the daily amount.
        If Val(sR.Kind) >= 1 And (sR.engageKumak < sR.engageDayKumak) Then
            Msg("진료비 월약정금액이 일약정금액보다 더 적습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        If Val(sR.Kind) < 1 Then
            '간헐적 수납인 경우는 수납금액에 의해 모든것을 계산한다.
            sR.engageKumak = 0
            sR.engageDayKumak = 0
        End If

        ' These flags are set only for kind 1; other kinds keep the values from the record's
        ' constructor.
        If Val(sR.Kind) = 1 Then
            If chkNotCalculate.Checked = True Then sR.notCalculate = "1"
            If chkAddBigup.Checked = True Then sR.addBigup = "1"
        End If

        If chkDay.Checked = True Then sR.Etc1 = "1"

        ' The care, diaper and other amounts are read and checked only when Setup251 is "N";
        ' otherwise they keep the record's default values.
        If UCase(WSREC.Setup251) = "N" Then
            sR.careKumak = CDbl(tVal(txtCareKumak.Text))
            sR.careDayKumak = CDbl(tVal(txtCareDayKumak.Text))
            If sR.careKumak > 0 And sR.careDayKumak = 0 Then
                Msg("간병비 월약정금액이 존재하는 경우는 간병비 일당금액을 입력하여야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
            ' This check also rejects a daily amount entered while the monthly amount is zero.
            If sR.careKumak < sR.careDayKumak Then
                Msg("간병비 월약정금액이 일약정금액보다 더 적습니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If

            sR.daiperKumak = tVal(txtDaiperKumak.Text)
            sR.daiperDayKumak = tVal(txtDaiperDayKumak.Text)
            If sR.daiperKumak > 0 And sR.daiperDayKumak = 0 Then
                Msg("기저귀 월약정금액이 존재하는 경우는 기저귀 일당금액을 입력하여야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
            If sR.daiperKumak < sR.daiperDayKumak Then
                Msg("기저귀 월약정금액이 일약정금액보다 더 적습니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If

            sR.etcKumak = tVal(txtEtcKumak.Text)
            sR.etcDayKumak = tVal(txtEtcDayKumak.Text)
            If sR.etcKumak > 0 And sR.etcDayKumak = 0 Then
                Msg("기타 월약정금액이 존재하는 경우는 기타 일당금액을 입력하여야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
            If sR.etcKumak < sR.etcDayKumak Then
                Msg("기타 월약정금액이 일약정금액보다 더 적습니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
        End If

        sR.calMethod = Microsoft.VisualBasic.Left(cmbCalMethod.Text, 1)
        sR.calMethod = Trim(sR.calMethod)

        ' Method "0" gets its closing day later, for each patient. Method "2" uses the chosen day.
        ' Every other value is forced to method "1" with day 31.
        Select Case sR.calMethod
            Case "0"
            Case "2" '특정일
                sR.calDay = Format(Val(Microsoft.VisualBasic.Left(cmbCalDay.Text, 2)), "00")
                If IsNumeric(sR.calDay) = True Then
                    ' An empty day selection is formatted as "00", and this range check rejects
                    ' it.
                    If Val(sR.calDay) < 1 Or Val(sR.calDay) > 31 Then
                        Msg(" 특정일자인경우 마감일자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
                        Return False
                    End If
                End If
            Case Else
                sR.calMethod = "1"
                sR.calDay = "31"
        End Select
        Dim ab As SheetView
        Dim E As Integer
        Dim c As Integer
        Dim t As String
        Dim TT As String
        ' Only the first two visible guardian rows that have a name are kept, as main and
        ' secondary guardian; later rows are ignored. The scan stops at the last row that holds
        ' data.
        If tabBase.SelectedTabIndex = 0 Then
            ab = sprBohoja.Sheets(0)
            E = 0
            c = ab.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            For i = 0 To c
                TT = Trim(CType(ab.Cells(i, ab.Columns("이름").Index).Value, String))
                t = Trim(CType(ab.Cells(i, ab.Columns("전화번호").Index).Value, String))
                If TT = "" Or Not ab.Rows(i).Visible Then Continue For
                E += 1
                Select Case E
                    Case 1 : sR.guardianName = TT
                        sR.guardianTel = t
                    Case 2 : sR.guardianName2 = TT
                        sR.guardianTel2 = t
                End Select
            Next
            ab = Nothing
        End If
        ' The general and non-covered discount rates are read only for kind 0 and are clamped to
        ' 0–100. The care, diaper and other rates below are clamped for every kind.
        If Val(sR.Kind) < 1 Then
            sR.dcPer = CLng(tVal(txtDc.Text))
            sR.dcBigupPer = CLng(tVal(txtDcBigup.Text))
            If sR.dcPer < 0 Then sR.dcPer = 0
            If sR.dcPer > 100 Then sR.dcPer = 100
            If sR.dcBigupPer < 0 Then sR.dcBigupPer = 0
            If sR.dcBigupPer > 100 Then sR.dcBigupPer = 100
        End If
        sR.dcCarePer = CLng(tVal(txtDcCare.Text))
        sR.dcDaiperPer = CLng(tVal(txtDcDaiper.Text))
        sR.dcEtcPer = CLng(tVal(txtDcEtc.Text))

        If sR.dcCarePer < 0 Then sR.dcCarePer = 0
        If sR.dcCarePer > 100 Then sR.dcCarePer = 100
        If sR.dcDaiperPer < 0 Then sR.dcDaiperPer = 0
        If sR.dcDaiperPer > 100 Then sR.dcDaiperPer = 100
        If sR.dcEtcPer < 0 Then sR.dcEtcPer = 0
        If sR.dcEtcPer > 100 Then sR.dcEtcPer = 100
        sR.Chamgo = GetStr(txtChamgo.Text, 0)
        ' The same sR is reused for every patient; the patient fields and, for method "0", the
        ' closing day are overwritten on each pass.
        For i = 0 To sprChart.Sheets(0).RowCount - 1
            Dim ibR As ibwonRecord = sprChart.Sheets(0).Cells(i, 0).Tag
            sR.itAuto = ibR.itAuto
            sR.Chart = ibR.Chart
            sR.Suname = ibR.Suname
            sR.Ibymd = ibR.AdmitDate
            sR.Sex = ibR.Sex
            sR.Age = ibR.Age
            sR.bsCode = ibR.bsCode
            sinfoUpdate(sR.itAuto, sR.Chart, sR.Ibymd, ymd, True)
            sR.Ymd = Format(ymd, "yyyyMMdd")
            ' Fixed-width yyyyMMdd strings compare correctly as text, so a period never starts
            ' before the admission date.
            If sR.Ymd < Trim(sR.Ibymd) Then
                sR.Ymd = sR.Ibymd
            End If
            ' The end date is the day before the next later period of the same admission, or
            ' "99991231" when there is none.
            sR.lastYmd = sinfoLastYmdSeek(sR.itAuto, sR.Chart, sR.Ibymd, ymd)
            ' For method "0", the closing day is the day before the admission's day of the month:
            ' an admission on the 15th gives "14", and one on the 1st gives 31.
            If sR.calMethod = "0" Then
                sR.calDay = Mid(sR.Ibymd, 7, 2)
                If Val(sR.calDay) = 1 Then
                    sR.calDay = 31
                Else
                    sR.calDay = Format(Val(sR.calDay) - 1, "00")
                End If
            End If

            Dim SQL As String

            ' REPLACE INTO overwrites any existing row that clashes on a unique key, so saving the
            ' same period again updates it.
            SQL = " REPLACE INTO snbaseinfo "
            SQL &= " ( sinfo_itauto, sinfo_chart, sinfo_ibymd, sinfo_ymd, sinfo_lastymd, sinfo_kind, sinfo_engagekumak, sinfo_engagedaykumak, sinfo_calmethod, sinfo_calday, "
            SQL &= " sinfo_snday, sinfo_notcalculate, sinfo_addbigup, sinfo_carekumak, sinfo_caredaykumak, sinfo_daiperkumak, sinfo_daiperdaykumak, sinfo_etckumak, sinfo_etcdaykumak, "
            SQL &= " sinfo_guardianname, sinfo_guardiantel, sinfo_guardianname2, sinfo_guardiantel2, sinfo_dcper, sinfo_dcbigupper, sinfo_dccareper, sinfo_dcdaiperper, "
            SQL &= " sinfo_dcetcper, sinfo_chamgo, sinfo_etc1, sinfo_etc2, "
            SQL &= " sinfo_etc3, sinfo_etc4, sinfo_etc5 ) "
            SQL &= " VALUES ( "
            SQL &= " " & sR.itAuto & ", '" & SqlText(sR.Chart) & "', '" & SqlText(sR.Ibymd) & "', '" & sR.Ymd & "', '" & sR.lastYmd & "', '" & sR.Kind & "', " & sR.engageKumak & ", " & sR.engageDayKumak & ", '" & sR.calMethod & "', "
            SQL &= " '" & sR.calDay & "', '" & sR.snDay & "', '" & sR.notCalculate & "', '" & sR.addBigup & "', " & sR.careKumak & ", " & sR.careDayKumak & ", " & sR.daiperKumak & ", "
            SQL &= " " & sR.daiperDayKumak & ", " & sR.etcKumak & ", " & sR.etcDayKumak & ", '" & SqlText(sR.guardianName) & "', '" & SqlText(sR.guardianTel) & "', '" & SqlText(sR.guardianName2) & "', "
            SQL &= " '" & SqlText(sR.guardianTel2) & "', " & sR.dcPer & ", " & sR.dcBigupPer & ", " & sR.dcCarePer & ", " & sR.dcDaiperPer & ", " & sR.dcEtcPer & ", '" & SqlText(sR.Chamgo) & "', '" & sR.Etc1 & "', "
            SQL &= " '" & sR.Etc2 & "', '" & sR.Etc3 & "', '" & sR.Etc4 & "', '" & sR.Etc5 & "' ) "

            My_EXECUTE(myCon, SQL, WSREC.DBDir)
            ' Guardians are saved through BohojaSave only when exactly one patient is listed.
            If sprChart.Sheets(0).RowCount = 1 Then BohojaSave(sR.Chart)

            '보호자정보 등록
        Next i

        Return True
    End Function
    ''' <summary>
    ''' Finds the earliest period of the same admission that starts after tDate and returns the day
    ''' before its start, as yyyyMMdd. A start on day 10 gives day 9; a start on the 1st rolls back
    ''' to the last day of the previous month. It returns "99991231" when there is no later period
    ''' or its date cannot be parsed.
    ''' </summary>
    Private Function sinfoLastYmdSeek(itAuto As Double, Chart As String, Ibymd As String, tDate As Date) As String
        Dim SQL As String
        Dim DT As DataTable
        Dim Str As String
        Dim RtnStr As String
        Dim As1 As String
        RtnStr = "99991231"
        SQL = " SELECT * FROM snbaseinfo "
        SQL &= " WHERE sinfo_itauto = " & itAuto & " "
        SQL &= " AND sinfo_chart = '" & SqlText(Chart) & "' "
        SQL &= " AND sinfo_ibymd = '" & SqlText(Ibymd) & "' "
        SQL &= " AND sinfo_ymd > '" & Format(tDate, "yyyyMMdd") & "' "
        SQL &= " ORDER BY sinfo_ymd ASC "

        DT = My_SELECT(myCon, SQL, WSREC.DBDir)
        If DT.Rows.Count > 0 Then
            As1 = Trim(DT.Rows(0)("sinfo_ymd") & "")
            ' The dashed form lets IsDate and the Date conversion parse the stored eight-digit
            ' value.
            If IsDate(Format(Val(As1), "0000-00-00")) = True Then
                Str = Format(CType(Format(Val(As1), "0000-00-00"), Date).AddDays(-1), "yyyyMMdd")
                RtnStr = Str
            End If
        End If
        DT = Nothing
        Return RtnStr
    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim iTab As Integer
        iTab = tabBase.SelectedTabIndex
        ' After a save on tab 0 the history is reloaded for the single listed patient; after a
        ' save on tab 1 the form is fully cleared. listLoad runs even when the save fails.
        Select Case iTab
            Case 0
                If baseSave() = True Then
                    Dim ibR As ibwonRecord = SprChartOne_GetStruct(0)
                    baseSubClear(True)
                    baseInfoLoad(ibR)
                End If
            Case 1
                If baseSave() = True Then
                    baseClear(True)
                End If
            Case Else
        End Select
        listLoad()
    End Sub
    ''' <summary>
    ''' Escapes text for a MySQL string literal with MySqlHelper.EscapeString and turns Nothing into
    ''' an empty string. Numeric values are joined into SQL without it.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function
    ''' <summary>
    ''' Returns the ibwonRecord in the Tag of the given row only when sprChart has exactly one row;
    ''' otherwise it returns Nothing.
    ''' </summary>
    Private Function SprChartOne_GetStruct(Optional Row As Integer = 0) As ibwonRecord
        Dim iR As ibwonRecord = Nothing
        Dim s As SheetView = sprChart.Sheets(0)
        If s.RowCount <> 1 Then Return Nothing
        iR = CType(s.Cells(Row, 0).Tag, ibwonRecord)
        Return iR
    End Function

End Class

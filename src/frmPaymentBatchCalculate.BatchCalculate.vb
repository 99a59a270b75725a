' Builds monthly inpatient billing rows and saves their calculations. baseInfoReadFromIt turns a
' patient's settings row into a billing period, and newRecordInsert either shows the rows already
' stored for that period or builds a new row through snbDataMake and adds it to sprList. Each grid
' row carries its snbRecord in the first cell's Tag. batchCalculate walks the grid and hands each
' row to oneChartCalculate, which removes, skips or saves it. snBatchQuery is shared by the
' overlap lookup and the exact-period existence check.
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

Partial Public Class frmPaymentBatchCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' The period ends on calDay and starts the day after calDay of the previous month; if calDay
    ''' is at or past the month's last day, the whole calendar month is used. Dates are yyyyMMdd
    ''' strings, so the plain string comparisons below order them by date.
    ''' </summary>
    Friend Shared Function baseInfoReadFromIt(dR As DataRow, tDate As Date) As snBaseInfoRecord
        Dim osinfoR As snBaseInfoRecord = New snBaseInfoRecord(True)

        ' Holds the month's day count as a string, so the comparisons below go through Val.
        Dim tDay As String = DateTime.DaysInMonth(tDate.Year, tDate.Month)
        Dim Ym As String = Format(tDate, "yyyyMM")

        osinfoR.itAuto = dR.Item("it_auto")
        osinfoR.Chart = Trim(dR.Item("it_chart") & "")
        osinfoR.Ibymd = Trim(dR.Item("it_ibymd") & "")
        osinfoR.Yuhyung = Trim(dR.Item("ch_yuhyung") & "")
        osinfoR.Jabo = Trim(dR.Item("ch_jabo") & "")
        osinfoR.Ymd = Trim(dR.Item("sinfo_ymd") & "")
        osinfoR.lastYmd = Trim(dR.Item("sinfo_lastymd") & "")
        osinfoR.Kind = Trim(dR.Item("sinfo_kind") & "")
        ' Kind "1" combined with Jabo "1" is stored as Kind 0.
        If Trim(osinfoR.Kind) = "1" And Trim(osinfoR.Jabo) = "1" Then
            osinfoR.Kind = 0
        End If
        osinfoR.engageKumak = dR.Item("sinfo_engagekumak")
        osinfoR.engageDayKumak = dR.Item("sinfo_engagedaykumak")
        osinfoR.calMethod = Trim(dR.Item("sinfo_calmethod") & "")
        osinfoR.calDay = Trim(dR.Item("sinfo_calday") & "")
        osinfoR.snDay = Trim(dR.Item("sinfo_snday") & "")
        osinfoR.notCalculate = Trim(dR.Item("sinfo_notcalculate") & "")
        osinfoR.addBigup = Trim(dR.Item("sinfo_addbigup") & "")

        osinfoR.careKumak = dR.Item("sinfo_carekumak")
        osinfoR.careDayKumak = dR.Item("sinfo_caredaykumak")
        osinfoR.daiperKumak = dR.Item("sinfo_daiperkumak")
        osinfoR.daiperDayKumak = dR.Item("sinfo_daiperdaykumak")
        osinfoR.etcKumak = dR.Item("sinfo_etckumak")
        osinfoR.etcDayKumak = dR.Item("sinfo_etcdaykumak")

        osinfoR.guardianName = Trim(dR.Item("sinfo_guardianname") & "")
        osinfoR.guardianTel = Trim(dR.Item("sinfo_guardiantel") & "")
        osinfoR.guardianName2 = Trim(dR.Item("sinfo_guardianname2") & "")
        osinfoR.guardianTel2 = Trim(dR.Item("sinfo_guardiantel2") & "")

        osinfoR.dcPer = dR.Item("sinfo_dcper")
        osinfoR.dcBigupPer = dR.Item("sinfo_dcbigupper")
        osinfoR.dcCarePer = dR.Item("sinfo_dccareper")
        osinfoR.dcDaiperPer = dR.Item("sinfo_dcdaiperper")
        osinfoR.dcEtcPer = dR.Item("sinfo_dcetcper")

        osinfoR.Suname = Trim(dR.Item("it_suname") & "")
        osinfoR.bsCode = Trim(dR.Item("it_bscode") & "")
        osinfoR.Sex = Trim(dR.Item("it_sex") & "")
        osinfoR.Teymd = Trim(dR.Item("it_teymd") & "")
        osinfoR.teTime = Trim(dR.Item("it_tetime") & "")
        osinfoR.Etc1 = Trim(dR.Item("sinfo_etc1") & "")
        osinfoR.Jongbl = Trim(dR.Item("ch_jongbl") & "")
        osinfoR.Gongsang = Trim(dR.Item("it_gongsang") & "")
        Dim Ibirth As String = Trim(dR.Item("it_birthday") & "")

        ' Example: tDate in March 2023 (31 days) with calDay 20 gives Eymd 20230320 and Symd
        ' 20230221. With calDay 31 it gives 20230301 through 20230331.
        If Val(tDay) <= Val(osinfoR.calDay) Then
            osinfoR.Eymd = Ym & tDay
        Else
            osinfoR.Eymd = Ym & Format(Val(osinfoR.calDay), "00")
        End If
        If Val(tDay) <= Val(osinfoR.calDay) Then
            osinfoR.Symd = Strings.Left(osinfoR.Eymd, 6) & "01"
        Else
            osinfoR.Symd = Format(DateAdd("d", 1, DateAdd("m", -1, Format(Val(osinfoR.Eymd), "0000-00-00"))), "yyyyMMdd")
        End If

        ' The period is clamped in this order: end to the discharge date, start to Ymd, end to
        ' lastYmd, then start to the admission date Ibymd.
        If Trim(osinfoR.Teymd) <> "" And Trim(osinfoR.Eymd) > Trim(osinfoR.Teymd) Then
            osinfoR.Eymd = osinfoR.Teymd
        End If
        If Trim(osinfoR.Symd) < Trim(osinfoR.Ymd) Then
            osinfoR.Symd = osinfoR.Ymd
        End If
        If Trim(osinfoR.lastYmd) < Trim(osinfoR.Eymd) Then
            osinfoR.Eymd = osinfoR.lastYmd
        End If
        '====2013.11.06 발령정보에 따른 시작일자 변경
        If Trim(osinfoR.Symd) < Trim(osinfoR.Ibymd) Then
            osinfoR.Symd = osinfoR.Ibymd
        End If
        ' Takes the first three characters of AgeCalculate's result as the age, measured at the
        ' period start.
        osinfoR.Age = Val(Strings.Left(AgeCalculate(osinfoR.Symd, Ibirth), 3))
        ' The payment date uses snDay, capped at the month's last day. If snDay falls before
        ' calDay, it moves to the next month. Example: snDay 10 with calDay 20 in March gives
        ' 20230410, while snDay 25 stays 20230325.
        If Val(osinfoR.snDay) > Val(tDay) Then
            osinfoR.Snymd = Ym & tDay
        Else
            osinfoR.Snymd = Ym & Format(Val(osinfoR.snDay), "00")
        End If
        If Val(osinfoR.snDay) < Val(osinfoR.calDay) Then
            osinfoR.Snymd = Format(DateAdd("m", 1, Format(Val(osinfoR.Snymd), "0000-00-00")), "yyyyMMdd")
        End If

        If Trim(osinfoR.Teymd) <> "" Then
            '퇴원일과 수납일자가 같을수 있음
            If Trim(osinfoR.Teymd) < Trim(osinfoR.Snymd) Then
                osinfoR.Snymd = osinfoR.Teymd
            End If
        End If

        ' Ym follows the clamped end date, not tDate.
        osinfoR.Ym = Strings.Left(osinfoR.Eymd, 6)

        ' For Jabo "1" or "4", every monthly and daily amount is zeroed, so snbDataMake produces
        ' zero charges for these rows.
        If Trim(osinfoR.Jabo) = "1" Or Trim(osinfoR.Jabo) = "4" Then
            osinfoR.engageKumak = 0
            osinfoR.engageDayKumak = 0
            osinfoR.careKumak = 0
            osinfoR.careDayKumak = 0
            osinfoR.daiperKumak = 0
            osinfoR.daiperDayKumak = 0
            osinfoR.etcKumak = 0
            osinfoR.etcDayKumak = 0
        End If

        Return osinfoR
    End Function
    ''' <summary>
    ''' Does nothing when clamping has left the start after the end. Lymd and snbIndex return the
    ''' values of the last stored row that snbReadFromCharts found.
    ''' </summary>
    Private Sub newRecordInsert(osinfoR As snBaseInfoRecord, Optional ByRef Lymd As String = Nothing, Optional ByRef snbIndex As Integer = 0)
        If Trim(osinfoR.Symd) > Trim(osinfoR.Eymd) Then Exit Sub
        osinfoR.Jinchal = ibwonJinchalSeek(osinfoR.itAuto, osinfoR.Chart, osinfoR.Ibymd, osinfoR.Eymd, osinfoR.bsCode)
        ' If stored rows cover the period (any row other than Index "2"), or chkYear is checked,
        ' those rows have already been shown and no new row is built.
        If snbReadFromCharts(osinfoR, Nothing, Lymd, snbIndex) Or chkYear.Checked Then Exit Sub

        Call ibwonYuhyungSeek(osinfoR)

        Dim snbR As snbRecord = snbDataMake(osinfoR)

        snbSpreadAdd(sprList.Sheets(0), snbR, False)
    End Sub
    ''' <summary>
    ''' Copies the settings into a billing row, looks up the discharge date, and sets each amount
    ''' either per day or as a flat monthly sum. The base* fields keep the full monthly and daily
    ''' settings for later reference.
    ''' </summary>
    Friend Shared Function snbDataMake(osinfoR As snBaseInfoRecord) As snbRecord
        Dim snbR As snbRecord = New snbRecord(True)
        snbR.itAuto = osinfoR.itAuto
        snbR.Saup = osinfoR.Saup
        snbR.Weibgu = osinfoR.Weibgu
        snbR.Chart = osinfoR.Chart
        snbR.Yuhyung = osinfoR.Yuhyung
        snbR.Jinchal = osinfoR.Jinchal
        snbR.Ymd = osinfoR.Snymd
        snbR.Ibymd = osinfoR.Ibymd
        snbR.Jabo = osinfoR.Jabo
        snbR.Ym = osinfoR.Ym
        snbR.Fymd = osinfoR.Symd
        snbR.Lymd = osinfoR.Eymd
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
        snbR.Jongbl = osinfoR.Jongbl
        snbR.Gongsang = osinfoR.Gongsang

        Dim Chart As String = snbR.Chart
        Dim Ibymd As String = snbR.Ibymd
        Dim navigate As String = ""
        Dim navi As String = ""
        Dim Bigup As String = ""
        snbR.Teymd = teymdSeek(Chart, Ibymd, navigate, navi, Bigup, snbR.teTime)

        ' Looks up Jinchal against the period start Fymd, whereas newRecordInsert looked it up
        ' against the period end.
        snbR.Jinchal = ibwonJinchalSeek(snbR.itAuto, snbR.Chart, snbR.Ibymd, snbR.Fymd, snbR.bsCode)

        Dim Etc1 As String = osinfoR.Etc1
        ' Ilsu counts both ends inclusively: 20230301 to 20230310 gives 10.
        Dim Ilsu As Integer = DateDiff("d", Format(Val(snbR.Fymd), "0000-00-00"), Format(Val(snbR.Lymd), "0000-00-00")) + 1
        ' Reads the month from the start date; the day count is capped at 30 below.
        Dim tDay As Integer = DateTime.DaysInMonth(Val(Strings.Left(snbR.Fymd, 4)), CInt(Strings.Mid(Val(snbR.Fymd), 5, 2)))
        If tDay > 30 Then tDay = 30 '최종계산에서도 사용함
        '=1이면 일별입력
        If Etc1 = "1" Then
            '계산할 대상구간 일수

            snbR.engageKumak = (Ilsu * osinfoR.engageDayKumak)
            snbR.careKumak = (Ilsu * osinfoR.careDayKumak)
            snbR.daiperKumak = (Ilsu * osinfoR.daiperDayKumak)
            snbR.etcKumak = (Ilsu * osinfoR.etcDayKumak)

        Else
            ' The charge is prorated when the admission day is the period start and not the 1st,
            ' when discharge falls on the period end before the 30th, or when the period is
            ' shorter than the capped month length. Otherwise the flat monthly amounts apply.
            If (Trim(snbR.Ibymd) = Trim(snbR.Fymd) And Mid(snbR.Ibymd, 7, 2) <> "01") Or
                (Trim(snbR.Teymd) = Trim(snbR.Lymd) And Val(Mid(snbR.Teymd, 7, 2)) < 30) Or
                Ilsu < tDay Then
                If Ilsu > 30 Then Ilsu = 30
                ' A discharge with a recorded time on the last day does not charge that day,
                ' unless the patient was admitted that same day. Example: 10 days ending on such a
                ' discharge charge 9 days.
                If Trim(snbR.Lymd) = Trim(snbR.Teymd) And _
                    Trim(snbR.teTime) <> "" And _
                    Trim(snbR.Ibymd) <> Trim(snbR.Teymd) Then
                    Ilsu -= 1
                End If
                If Ilsu < 1 Then Ilsu = 0

                snbR.engageKumak = (Ilsu * osinfoR.engageDayKumak)
                snbR.careKumak = (Ilsu * osinfoR.careDayKumak)
                snbR.daiperKumak = (Ilsu * osinfoR.daiperDayKumak)
                snbR.etcKumak = (Ilsu * osinfoR.etcDayKumak)
            Else
                snbR.engageKumak = osinfoR.engageKumak
                snbR.careKumak = osinfoR.careKumak
                snbR.daiperKumak = osinfoR.daiperKumak
                snbR.etcKumak = osinfoR.etcKumak
            End If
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

        ' careTotal adds care, diaper and etc, but leaves out the engage amount. Each *Rest field
        ' starts equal to its full amount.
        snbR.careTotal = snbR.careKumak + snbR.daiperKumak + snbR.etcKumak
        snbR.careRest = snbR.careKumak
        snbR.daiperRest = snbR.daiperKumak
        snbR.etcRest = snbR.etcKumak

        Return snbR
    End Function

    ''' <summary>
    ''' With Column "1", matches only a row whose period is exactly Symd..Eymd. Any other Column
    ''' matches rows whose period overlaps it (lymd &gt;= Symd and fymd &lt;= Eymd). In both cases,
    ''' rows with initial or dc set to '1' are left out.
    ''' </summary>
    Private Function snBatchQuery(itAuto As Integer,
                                  Chart As String,
                                  Ibymd As String,
                                  Ym As String,
                                  Symd As String,
                                  Eymd As String,
                                  Jabo As String,
                                  Optional Column As String = "*") As String
        ' Text values pass through SqlText, and itAuto is inserted as a number.
        Dim Sql$ = String.Format("
        SELECT {0} FROM snbatch 
        WHERE snb_itauto = {1}
        AND snb_chart = '{2}' 
        AND snb_ibymd = '{3}' 
        AND snb_ym = '{4}' 
        {5}   
        AND snb_jabo = '{6}' 
        AND snb_initial <> '1' 
        AND snb_dc <> '1' ", Column,
                              itAuto,
                              SqlText(Chart),
                              SqlText(Ibymd),
                              SqlText(Ym),
                              If(Column = "1",
                                 String.Format("
        AND snb_fymd = '{0}' 
        AND snb_lymd = '{1}' ", SqlText(Symd), SqlText(Eymd)),
                                 String.Format("
        AND snb_lymd >= '{0}' 
        AND snb_fymd <= '{1}' 
        ", SqlText(Symd), SqlText(Eymd))),
                              SqlText(Jabo))

        Return Sql
    End Function
    ''' <summary>
    ''' Adds every overlapping stored row to the grid. Returns True if at least one has an Index
    ''' other than "2".
    ''' </summary>
    Private Function snbReadFromCharts(osinfoR As snBaseInfoRecord, ByRef Row As Integer, Optional ByRef Lymd As String = Nothing, Optional ByRef snbIndex As Integer = 0) As Boolean
        Dim Sql As String = snBatchQuery(osinfoR.itAuto, osinfoR.Chart, osinfoR.Ibymd, osinfoR.Ym, osinfoR.Symd, osinfoR.Eymd, osinfoR.Jabo)
        ' Sorts the rows so that Lymd and snbIndex end up holding the last period in fymd order.
        Sql &= " ORDER BY snb_ibymd DESC, snb_ym DESC, snb_fymd ASC "
        Dim dt As DataTable = My_SELECT(myCon, Sql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then dt = Nothing : Return False

        Dim okay As Boolean = False
        For Each dr As DataRow In dt.Rows
            Dim R As snbRecord = snbReadFromRs(dr)
            snbSpreadAdd(sprList.Sheets(0), R, False)
            Lymd = R.Lymd
            snbIndex = CInt(R.Index)
            If Not Trim(R.Index) = "2" Then okay = True
        Next dr
        dt = Nothing : Return okay
    End Function
    Private Sub btnCalculate_Click(sender As Object, e As EventArgs) Handles btnCalculate.Click
        ' Clears the stop flag before the run so that an earlier stop does not end this one at
        ' once.
        CalculateCancel = False
        Call batchCalculate()
        Call Me.listLoad()
    End Sub
    Private Sub EnabledControls(bool As Boolean)
        ctms.Enabled = bool
        chkYear.Enabled = bool
        btnSearch.Enabled = bool
        btnCalculate.Enabled = bool

        pnlTop2.Enabled = bool

        bar.Value = 0
        bar.Text = ""
        ' The progress bar shows only while the controls are disabled; the integer becomes a
        ' Boolean (0 False, 1 True).
        bar.Visible = If(bool, 0, 1)
    End Sub
    Private Sub batchCalculate()
        Dim reCalculate As Boolean = chkReCalculate.Checked
        Call EnabledControls(False)
        LogoutTimerMessage = "입원수납 계산중입니다. 로그아웃 타이머를 일시 중지합니다."
        With sprList.Sheets(0)
            Dim i As Integer = 0
            Dim snbR As New snbRecord
            ' Example: the 5th of 10 rows gives Int(5 / 10 * 100) = 50%.
            For i = 0 To .RowCount - 1
                snbR = Nothing
                snbR = .Cells(i, 0).Tag

                bar.Value = Int((i + 1) / .RowCount * 100)
                bar.Text = snbR.Chart & "(" & snbR.Suname & ") " & "계산중.. " & bar.Value & "% (" & i + 1 & "/" & .RowCount & ")"
                ' Processing pending window messages lets CalculateCancel change between rows.
                ' Both the stop path and normal completion reach CalculateEnd, which clears the
                ' logout message and re-enables the controls.
                Application.DoEvents()
                If CalculateCancel Then
                    Call Msg("계산이 중지되었습니다.", MessageBoxButtons.OK, 1, "")
                    GoTo CalculateEnd
                End If
                Call oneChartCalculate(i, reCalculate)
            Next i
            Call Msg("일괄계산이 완료되었습니다.!!", MessageBoxButtons.OK, 1, "")
        End With
CalculateEnd:
        LogoutTimerMessage = ""
        Call EnabledControls(True)
    End Sub

    ''' <summary>
    ''' Uses the exact-period form of snBatchQuery, so only a stored row with the same Fymd and Lymd
    ''' counts.
    ''' </summary>
    Private Function snbatchExists(snbR As snbRecord) As Boolean
        Dim Sql$ = snBatchQuery(snbR.itAuto, snbR.Chart, snbR.Ibymd, snbR.Ym, snbR.Fymd, snbR.Lymd, snbR.Jabo, "1")
        Dim rs As DataTable = My_SELECT(myCon, Sql, WSREC.DBDir)
        Dim Result = rs.Rows.Count > 0
        rs.Dispose()
        Return Result
    End Function
    Private Sub oneChartCalculate(Row As Integer, reCalculate As Boolean)
        Dim snbR As New snbRecord
        With sprList.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            If Not TypeOf .Cells(Row, 0).Tag Is snbRecord Then Exit Sub
            snbR = .Cells(Row, 0).Tag
            ' The checkbox in the first cell decides whether a new row is calculated.
            snbR.Checked = .Cells(Row, 0).Value

            ' A checked row that has not been saved yet (Auto 0) is skipped when an identical
            ' period is already stored, to avoid a duplicate.
            If snbR.Checked AndAlso snbR.Auto = 0 Then
                If snbatchExists(snbR) Then Exit Sub
            End If
            snbR.reCalculate = reCalculate
            ' Without reCalculate, calculated initial rows, saved rows and rows with Check at "1"
            ' or above (string comparison) are left alone. With reCalculate, the stored record is
            ' removed first and then rebuilt.
            Select Case Trim(snbR.Initial)
                Case "1"
                    If Trim(snbR.Calculated) = "1" And Not reCalculate Then Exit Sub
                    If Trim(snbR.Calculated) = "1" And reCalculate Then snbTableRemove(pUsrR.ID, snbR, False)
                Case Else
                    If snbR.Auto <> 0 And Not reCalculate Then Exit Sub
                    If Trim(snbR.Check) >= "1" And Not reCalculate Then Exit Sub
                    ' Non-initial rows are calculated only when checked, whatever reCalculate is.
                    If Not snbR.Checked Then Exit Sub
                    If snbR.Auto <> 0 And reCalculate Then snbTableRemove(pUsrR.ID, snbR, False)

            End Select

            '=====================================================================
            '수납일까지 생성된 수납 본인부담금이 0 이면서 비급여인 경우
            '=====================================================================
            If Trim(snbR.Kind) = "1" And Trim(snbR.notCalculate) = "1" Then
                If snbR.Ilsu = 0 Then
                    snbR.Ilsu = DateDiff("d", Format(Val(snbR.Fymd), "0000-00-00"), Format(Val(snbR.Lymd), "0000-00-00")) + 1
                End If

                snbR.snKumak = snbR.engageKumak

                snbTableAdd(snbR, pUsrR)
            Else
                yongsuGaesan(snbR, pUsrR)
            End If
        End With
    End Sub

End Class

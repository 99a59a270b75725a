' Lists inpatient payment-batch accounts in a spread sheet, one month at a time. ibwonList walks
' the months of the chosen date or year and runs the query built by GetQuery_Ibwonlist for main
' accounts (ch_jabo '0'). Each row is turned into base info by baseInfoReadFromIt and passed to
' newRecordInsert, along with extra periods split off at discharge or at a returned end date. It
' then does one more pass for a matching secondary account (ch_jabo '1' or '4'). snbSpreadAdd is
' the shared routine that writes one snbRecord, with its colours, into the next free sheet row.
' Strings placed in the query text go through SqlLiteral or are reformatted as numbers or dates
' first.
Imports FarPoint.Win.Spread
Imports System.Drawing
Imports pelnodexModCommon

Partial Public Class frmPaymentBatchCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Appends one record below the last row holding data, keeping the record itself in the Tag of
    ''' column 0 so later code can recover it from the grid. Columns are addressed by header name,
    ''' so the sheet must already define every name used here, or .Columns(...) will not resolve.
    ''' </summary>
    Friend Shared Sub snbSpreadAdd(sv As SheetView,
                                   snbR As modPaymentBatchWork.snbRecord,
                                   Optional nInitial As Boolean = False)

        With sv
            ' Rows are reserved in blocks of 100 when the next free index reaches RowCount;
            ' ibwonList trims the spare rows again after each month.
            Dim nRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            If .RowCount <= nRow Then
                .RowCount += 100
            End If

            .Cells(nRow, 0).Tag = snbR
            ' Column 0 is the selection checkbox. On the initial load it is ticked for records
            ' whose Calculated flag is "0". Otherwise it is ticked for records with Auto = 0.
            ' Records failing the test are left unticked.
            If nInitial Then
                If snbR.Calculated = "0" Then .Cells(nRow, 0).Value = True
            Else
                If snbR.Auto = 0 Then .Cells(nRow, 0).Value = True
            End If

            .Cells(nRow, .Columns("차트번호").Index).Value = snbR.Chart
            .Cells(nRow, .Columns("수진자명").Index).Value = snbR.Suname
            .Cells(nRow, .Columns("성").Index).Value = snbR.Sex
            .Cells(nRow, .Columns("나이").Index).Value = snbR.Age
            ' Stored dates are yyyyMMdd text; Val then the mask adds dashes, e.g. "20240105"
            ' becomes 20240105 and then "2024-01-05".
            .Cells(nRow, .Columns("입원일자").Index).Value = Format(Val(snbR.Ibymd), "0000-00-00")
            .Cells(nRow, .Columns("병실").Index).Value = modPaymentBatchWork.BscodeStr(snbR.bsCode)
            .Cells(nRow, .Columns("마감일자").Index).Value = snbR.calDay
            .Cells(nRow, .Columns("시작일자").Index).Value = Format(Val(snbR.Fymd), "0000-00-00")
            .Cells(nRow, .Columns("종료일자").Index).Value = Format(Val(snbR.Lymd), "0000-00-00")
            .Cells(nRow, .Columns("수납예정일자").Index).Value = Format(Val(snbR.Ymd), "0000-00-00")
            .Cells(nRow, .Columns("수납종류").Index).Value = snbR.Kind + " " + modPaymentBatchWork.baseKindNameSeek(snbR.Kind)

            ' With the "#,###" pattern a zero amount formats as an empty string, so unpaid or
            ' unused amounts show as blank cells rather than 0.
            .Cells(nRow, .Columns("수납예정금액(진료)").Index).Value = Format(snbR.snKumak, "#,###")
            .Cells(nRow, .Columns("미납금액(진료)").Index).Value = Format(snbR.restKumak, "#,###")

            .Cells(nRow, .Columns("약정금액(진료)").Index).Value = Format(snbR.engageKumak, "#,###")
            .Cells(nRow, .Columns("추가금액(진료)").Index).Value = Format(snbR.addKumak, "#,###")
            .Cells(nRow, .Columns("선할인금액(진료)").Index).Value = Format(snbR.dcKumak, "#,###")

            .Cells(nRow, .Columns("간병비(약정)").Index).Value = Format(snbR.careKumak, "#,###")
            .Cells(nRow, .Columns("기저귀(약정)").Index).Value = Format(snbR.daiperKumak, "#,###")
            .Cells(nRow, .Columns("기타(약정)").Index).Value = Format(snbR.etcKumak, "#,###")
            ' The agreed-amount total comes from careTotal on the record, while the unpaid and
            ' pre-discount totals below are summed here from their three parts.
            .Cells(nRow, .Columns("합계(약정)").Index).Value = Format(snbR.careTotal, "#,###")
            .Cells(nRow, .Columns("간병비(미납)").Index).Value = Format(snbR.careRest, "#,###")
            .Cells(nRow, .Columns("기저귀(미납)").Index).Value = Format(snbR.daiperRest, "#,###")
            .Cells(nRow, .Columns("기타(미납)").Index).Value = Format(snbR.etcRest, "#,###")
            .Cells(nRow, .Columns("합계(미납)").Index).Value = Format(snbR.careRest + snbR.daiperRest + snbR.etcRest, "#,###")
            .Cells(nRow, .Columns("간병비(선할인)").Index).Value = Format(snbR.dcCareKumak, "#,###")
            .Cells(nRow, .Columns("기저귀(선할인)").Index).Value = Format(snbR.dcDaiperKumak, "#,###")
            .Cells(nRow, .Columns("기타(선할인)").Index).Value = Format(snbR.dcEtcKumak, "#,###")
            .Cells(nRow, .Columns("합계(선할인)").Index).Value = Format(snbR.dcCareKumak + snbR.dcDaiperKumak + snbR.dcEtcKumak, "#,###")

            .Cells(nRow, .Columns("유형").Index).Value = modCommon.yuhyungCategorySeek(snbR.Yuhyung, snbR.Jongbl, snbR.Gongsang, "", 2)

            .Cells(nRow, .Columns("수진자총액").Index).Value = Format(snbR.sChong, "#,###")
            .Cells(nRow, .Columns("요양비용총액").Index).Value = Format(snbR.chongKumak, "#,###")
            .Cells(nRow, .Columns("청구액").Index).Value = Format(snbR.chungKumak, "#,###")
            .Cells(nRow, .Columns("본인부담금").Index).Value = Format(snbR.bonKumak, "#,###")
            .Cells(nRow, .Columns("비급여금액").Index).Value = Format(snbR.bigupKumak, "#,###")
            .Cells(nRow, .Columns("장애인기금").Index).Value = Format(snbR.jangKumak, "#,###")
            .Cells(nRow, .Columns("지원금액").Index).Value = Format(snbR.jiwonKumak, "#,###")
            .Cells(nRow, .Columns("산전지원금").Index).Value = Format(snbR.pregKumak, "#,###")
            .Cells(nRow, .Columns("산전지원비급여").Index).Value = Format(snbR.pregBigup, "#,###")
            .Cells(nRow, .Columns("대불금").Index).Value = Format(snbR.daebulKumak, "#,###")
            .Cells(nRow, .Columns("상한초과금").Index).Value = Format(snbR.sangKumak, "#,###")

            .Cells(nRow, .Columns("보험100/100총액").Index).Value = Format(snbR.all100, "#,###")
            .Cells(nRow, .Columns("보훈진료비총액").Index).Value = Format(snbR.Chong, "#,###")
            .Cells(nRow, .Columns("보훈청구액").Index).Value = Format(snbR.bChung, "#,###")
            .Cells(nRow, .Columns("보훈100/100총액").Index).Value = Format(snbR.aChong, "#,###")
            .Cells(nRow, .Columns("보훈비급여총액").Index).Value = Format(snbR.bChong, "#,###")
            .Cells(nRow, .Columns("약제상한차액총액").Index).Value = Format(snbR.drugMargin, "#,###")

            .Cells(nRow, .Columns("과세여부").Index).Value = snbR.Duty
            .Cells(nRow, .Columns("참고사항").Index).Value = snbR.Chamgo
            .Cells(nRow, .Columns("DRG코드").Index).Value = snbR.drgCode
            .Cells(nRow, .Columns("snbAuto").Index).Value = snbR.Auto
            .Cells(nRow, .Columns("해당년월").Index).Value = snbR.Ym

            .Cells(nRow, .Columns("주보호자이름").Index).Value = snbR.guardianName
            .Cells(nRow, .Columns("주보호자연락처").Index).Value = snbR.guardianTel
            .Cells(nRow, .Columns("부보호자이름").Index).Value = snbR.guardianName2
            .Cells(nRow, .Columns("부보호자연락처").Index).Value = snbR.guardianTel2

            .Cells(nRow, .Columns("월약정금액(기본)").Index).Value = Format(snbR.baseEngageKumak, "#,###")
            .Cells(nRow, .Columns("일약정금액(기본)").Index).Value = Format(snbR.baseEngageDayKumak, "#,###")
            .Cells(nRow, .Columns("월간병비(기본)").Index).Value = Format(snbR.baseCareKumak, "#,###")
            .Cells(nRow, .Columns("일간병비(기본)").Index).Value = Format(snbR.baseCareDayKumak, "#,###")

            .Cells(nRow, .Columns("케어체크").Index).Value = snbR.careCheck

            .Cells(nRow, .Columns("월기저귀(기본)").Index).Value = Format(snbR.baseDaiperKumak, "#,###")
            .Cells(nRow, .Columns("일기저귀(기본)").Index).Value = Format(snbR.baseDaiperDayKumak, "#,###")
            .Cells(nRow, .Columns("월기타(기본)").Index).Value = Format(snbR.baseEtcKumak, "#,###")
            .Cells(nRow, .Columns("일기타(기본)").Index).Value = Format(snbR.baseEtcDayKumak, "#,###")
            .Cells(nRow, .Columns("전체비급여추가금액").Index).Value = snbR.addBigup
            .Cells(nRow, .Columns("급여할인율").Index).Value = snbR.dcPer
            .Cells(nRow, .Columns("비급여할인율").Index).Value = snbR.dcBigupPer
            .Cells(nRow, .Columns("간병비할인율").Index).Value = snbR.dcCarePer
            .Cells(nRow, .Columns("기저귀할인율").Index).Value = snbR.dcDaiperPer
            .Cells(nRow, .Columns("퇴원일자").Index).Value = snbR.Teymd
            .Cells(nRow, .Columns("퇴원시간").Index).Value = snbR.teTime

            .Cells(nRow, .Columns("제외기간본인부담합계").Index).Value = Format(snbR.exceptionKumak, "#,###")
            .Cells(nRow, .Columns("진료실").Index).Value = snbR.Jinchal + " " + modCommon.jinchalMyungSeek(snbR.Jinchal, snbR.Fymd, "")

            ' Colouring applies only to rows with a nonzero Auto. Foreground: Check "2" is red and
            ' "1" is blue. Any other Check value is green, except that on the initial load it is
            ' green only when Calculated is "1".
            If snbR.Auto <> 0 Then
                Select Case Trim(snbR.Check)
                    Case "2"
                        .Cells(nRow, 0, nRow, .ColumnCount - 1).ForeColor = Color.Red
                    Case "1"
                        .Cells(nRow, 0, nRow, .ColumnCount - 1).ForeColor = Color.Blue
                    Case Else
                        If nInitial Then
                            If Trim(snbR.Calculated) = "1" Then
                                .Cells(nRow, 0, nRow, .ColumnCount - 1).ForeColor = Color.Green
                            End If
                        Else
                            .Cells(nRow, 0, nRow, .ColumnCount - 1).ForeColor = Color.Green
                        End If
                End Select

                ' Index "2" and "1" give the whole row one of two pale background tints; any other
                ' Index leaves the background as it is.
                Select Case Trim(snbR.Index)
                    Case "2"
                        .Cells(nRow, 0, nRow, .ColumnCount - 1).BackColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(206, Byte), Integer))
                    Case "1"
                        .Cells(nRow, 0, nRow, .ColumnCount - 1).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(254, Byte), Integer))
                    Case Else
                End Select
            End If

            ' Jabo "1" or "4" rows get a magenta background from column 2 onward. This runs after
            ' the Index tint, so it overrides it there while columns 0 and 1 keep the Index
            ' colour.
            If Trim(snbR.Jabo) = "1" Or Trim(snbR.Jabo) = "4" Then
                .Cells(nRow, 2, nRow, .ColumnCount - 1).BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
            End If

        End With

    End Sub

    ''' <summary>
    ''' Escapes a value with MySqlHelper.EscapeString before it is placed between quotes in the
    ''' query text. Nothing is passed through unchanged.
    ''' </summary>
    Private Shared Function SqlLiteral(value As String) As String
        If value Is Nothing Then Return Nothing
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Builds the listing query. It joins admissions (it), accounts (ich) and base info
    ''' (snbaseinfo) on admission key, chart and admission date. Only rows whose admission, account
    ''' and base-info periods overlap Symd..Eymd are kept. Extra filters depend on the form
    ''' checkboxes and on the optional arguments. ibwonList calls it once per month for main
    ''' accounts, and again per row for secondary ones.
    ''' </summary>
    Private Function GetQuery_Ibwonlist(Symd As String, Eymd As String, cDt As Date, scalDay As String, ecalDay As String, Chart As String,
                                        Optional Ibymd As String = Nothing, Optional notYuhyung As String = Nothing,
                                        Optional notMain As Boolean = False) As String

        Dim sQry As String = " SELECT it_auto, it_chart, it_ibymd, it_teymd, it_tetime, it_suname, it_sex, it_birthday, it_bscode, ch_saup, ch_yuhyung, it_gongsang, "
        sQry &= " ch_etc2 AS ch_jongbl, ch_jabo, sinfo_ymd, sinfo_lastymd, sinfo_kind, sinfo_engagekumak, sinfo_engagedaykumak, sinfo_calday, sinfo_snday, sinfo_carekumak, "
        sQry &= " sinfo_caredaykumak, sinfo_daiperkumak, sinfo_daiperdaykumak, sinfo_etckumak, sinfo_etcdaykumak, sinfo_guardianname, sinfo_guardiantel, sinfo_guardianname2, "
        sQry &= " sinfo_guardiantel2, sinfo_calmethod, sinfo_notcalculate, sinfo_addbigup, sinfo_dcper, sinfo_dcbigupper, sinfo_dccareper, sinfo_dcdaiperper, sinfo_dcetcper, sinfo_etc1 "
        sQry &= " FROM it, ich, snbaseinfo "

        sQry &= " WHERE it_auto = ch_itauto "
        sQry &= " AND it_auto = sinfo_itauto "
        sQry &= " AND it_chart = sinfo_chart "
        sQry &= " AND it_ibymd = sinfo_ibymd "
        sQry &= " AND it_ibymd <= '" + SqlLiteral(Eymd) + "' "
        ' Admissions with it_gubun '2' are kept only if their it_teymd is on or after the period
        ' start; all others need no such test.
        sQry &= " AND ( it_gubun <> '2' OR  ( it_gubun = '2' AND it_teymd >= '" + SqlLiteral(Symd) + "' )) "

        ' With chkTewon the list is limited to discharges on cDt. Otherwise, unless the all or
        ' year box is ticked, the closing day must lie in scalDay..ecalDay, padded to two digits
        ' so the text comparison works: 5 becomes "05".
        If chkTewon.Checked Then
            sQry &= " AND it_teymd = '" + Format(cDt, "yyyyMMdd") + "' "
        Else
            If chkAll.Checked = False And chkYear.Checked = False Then
                sQry &= " AND sinfo_calday >= '" + Format(Val(scalDay), "00") + "' "
                sQry &= " AND sinfo_calday <= '" + Format(Val(ecalDay), "00") + "' "
            End If
        End If
        ' Overlap test: base info starting on or before the period end and ending on or after its
        ' start.
        sQry &= " AND sinfo_ymd <= '" + SqlLiteral(Eymd) + "' "
        sQry &= " AND sinfo_lastymd >= '" + SqlLiteral(Symd) + "' "

        If Trim(Chart) <> "" Then
            sQry &= " AND sinfo_chart = '" + SqlLiteral(Chart) + "' "
        End If

        ' In VB a Nothing string compares equal to "", so the optional filters are skipped whether
        ' the arguments are omitted or empty.
        If Ibymd <> "" Then
            sQry &= " AND sinfo_ibymd = '" + SqlLiteral(Ibymd) + "' "
        End If

        If notYuhyung <> "" Then
            sQry &= " AND ch_yuhyung <> '" + SqlLiteral(notYuhyung) + "' "
        End If

        ' notMain selects secondary accounts (ch_jabo '1' or '4') instead of the main account
        ' (ch_jabo '0').
        If notMain = True Then
            sQry &= " AND ch_jabo IN ( '1', '4' )"
        Else
            sQry &= " AND ch_jabo IN ( '0' )"
        End If

        ' The account must start by the period end and either have ch_gubun '0' or end on or after
        ' the period start.
        sQry &= " AND ch_startymd <= '" + SqlLiteral(Eymd) + "' AND ( ch_gubun = '0' OR ( ch_gubun <> '0' AND ch_endymd >= '" + SqlLiteral(Symd) + "')) "
        ' When setup option 251 is "Y", base info flagged as not to be calculated is excluded.
        If UCase(WSREC.Setup251) = "Y" Then
            sQry &= " AND sinfo_notcalculate = '0' "
        End If

        sQry &= " GROUP BY it_auto, it_chart, it_ibymd, ch_jabo, sinfo_ymd "
        If notMain = True Then
            sQry &= " ORDER BY ch_jabo ASC, ch_startymd ASC, sinfo_ymd ASC "
        Else
            sQry &= " ORDER BY it_chart ASC, it_ibymd ASC, ch_startymd ASC, ch_jabo ASC, sinfo_ymd ASC "
        End If
        Return sQry

    End Function

    ''' <summary>
    ''' Fills sprList for the date in dtpYmd, or for a whole year when chkYear is ticked, optionally
    ''' for one chart only. Inserting each period through newRecordInsert is what adds rows to the
    ''' sheet.
    ''' </summary>
    Private Sub ibwonList(Optional sChart As String = "")
        ' 일단 현재 DB에 있는 데이터로 청구 자동계산 먼저

        Dim SQL As String

        Dim pDt As Date = dtpYmd.Value
        Dim sDt As Date = pDt
        Dim eDt As Date = pDt

        ' Year mode runs from January 1. It ends on December 31 for a past year, or at the end of
        ' the current month for the current year. The formatted strings convert implicitly to
        ' Date.
        If chkYear.Checked Then
            sDt = Format(pDt, "yyyy-01-01")
            If pDt.Year < DateTime.Now.Year Then
                eDt = Format(pDt, "yyyy-12-31")
            Else
                eDt = Format(DateTime.Now, "yyyy-MM") & "-" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)
            End If
        End If

        Dim nDt As Date = sDt

        Dim dt As DataTable
        Dim nCount As Integer = 0, nEnd As Integer = 0

        With sprList.Sheets(0)
            ' The grid is emptied once before the month loop, so rows build up across all months
            ' processed.
            .RowCount = 0
        End With

        ' One pass per month. nDt moves by AddMonths(1), and the loop stops once its yyyyMM passes
        ' eDt's.
        Do
            nCount = 0
            nEnd = 0

            ' First and last day of nDt's month, used as the query's Symd and Eymd.
            Dim tmpScal As String = Format(nDt, "yyyMM01")
            Dim tmpElal As String = Format(nDt, "yyyMM") & DateTime.DaysInMonth(nDt.Year, nDt.Month)

            Dim Sday As Integer = nDt.Day
            Dim Days As Integer = DateTime.DaysInMonth(nDt.Year, nDt.Month)

            Dim sCalDay As Integer, eCalDay As Integer

            ' A date before the month end selects only that closing day, e.g. the 15th gives
            ' 15..15. On the month's last day the range runs to 31, so accounts closing on days
            ' the month lacks are included: Feb 28, 2023 gives 28..31.
            If Days > Sday Then
                sCalDay = Sday
                eCalDay = Sday
            Else
                sCalDay = Days
                eCalDay = 31
            End If

            bar.Value = 0
            bar.Text = ""
            bar.Visible = True

            SQL = GetQuery_Ibwonlist(tmpScal, tmpElal, nDt, sCalDay, eCalDay, sChart)

            dt = My_SELECT(myCon, SQL, WSREC.DBDir)

            ' A month with no rows moves straight to the next one; Continue Do still evaluates the
            ' Loop Until test.
            If dt.Rows.Count = 0 Then
                dt = Nothing
                nDt = nDt.AddMonths(1)
                Continue Do
            End If

            nEnd = dt.Rows.Count

            For ir As Integer = 0 To dt.Rows.Count - 1
                Dim row As DataRow = dt.Rows(ir)
                ' DoEvents lets the form repaint and react during the long loop. The form can be
                ' closed meanwhile, so disposal is checked at once and the method returns.
                Application.DoEvents()
                If IsDisposed Then Exit Sub
                Dim tmpdt As DataTable = Nothing

                Dim baseinfo As modPaymentBatchWork.snBaseInfoRecord = baseInfoReadFromIt(row, nDt)

                ' Runs at most twice: first for the main account row, then for the first matching
                ' secondary account, if any.
                Do
                    ' 현재 기준정보 insert
                    Dim Msgstring As String = Nothing
                    Dim chkFlag As Integer = 0

                    newRecordInsert(baseinfo, Msgstring, chkFlag)

                    Dim baseinfoTe As modPaymentBatchWork.snBaseInfoRecord = Nothing
                    ' If the patient is discharged in the same month as the current period's end,
                    ' and the base info runs past that month, the days up to discharge become
                    ' their own period. Example: Eymd 20240115, Teymd 20240120, lastYmd 20240331
                    ' gives an extra period 20240116–20240120.
                    If Trim(baseinfo.Teymd) <> "" And Microsoft.VisualBasic.Left(baseinfo.lastYmd, 6) > Microsoft.VisualBasic.Left(baseinfo.Teymd, 6) And Trim(baseinfo.Eymd) < Trim(baseinfo.Teymd) And Microsoft.VisualBasic.Left(baseinfo.Eymd, 6) = Microsoft.VisualBasic.Left(baseinfo.Teymd, 6) Then
                        baseinfoTe = baseinfo
                        baseinfoTe.Symd = Format(DateAdd("d", 1, Format(Val(baseinfoTe.Eymd), "0000-00-00")), "yyyyMMdd")
                        baseinfoTe.Eymd = baseinfo.Teymd
                        baseinfoTe.Snymd = baseinfoTe.Eymd
                        newRecordInsert(baseinfoTe, Msgstring, 0)
                    End If
                    ' 기준정보 종료시점 처리

                    If chkFlag <> 2 Then
                        ' A nonempty Msgstring is read as a yyyyMMdd end date unless chkFlag is 2.
                        ' The following period then starts the day after it.
                        If Msgstring <> "" Then
                            Dim tmpEymd As String = Format(Val(Msgstring), "0000-00-00")

                            If IsDate(tmpEymd) Then
                                Dim exitDt As Date = CDate(tmpEymd)
                                baseinfoTe = baseinfo
                                baseinfoTe.Symd = Format(exitDt.AddDays(1), "yyyyMMdd")

                                Dim exeDays As Integer = DateTime.DaysInMonth(exitDt.Year, exitDt.Month)
                                ' The new period ends on the closing day in that month, capped at
                                ' the month length. With no positive calDay it ends at the month's
                                ' end. Example: end 2024-02-10 with calDay 30 gives 29, so
                                ' 20240229.
                                If Val(baseinfo.calDay) > 0 Then
                                    exeDays = If(Val(baseinfo.calDay) > exeDays, exeDays, Format(Val(baseinfo.calDay), "00"))
                                End If

                                baseinfoTe.Eymd = Format(exitDt, "yyyyMM") & Format(exeDays, "00")
                                ' The period is then capped at the base info's last date and at
                                ' the discharge date. yyyyMMdd strings compare correctly as text.
                                If Len(baseinfoTe.lastYmd) = 8 Then
                                    If baseinfoTe.Eymd > baseinfoTe.lastYmd Then
                                        baseinfoTe.Eymd = baseinfoTe.lastYmd
                                    End If
                                End If

                                If Trim(baseinfo.Teymd) <> "" Then
                                    If baseinfoTe.Eymd >= baseinfo.Teymd Then
                                        baseinfoTe.Eymd = baseinfo.Teymd
                                    End If
                                End If
                                baseinfoTe.Snymd = baseinfoTe.Eymd

                                ' The trailing period is inserted only when the next result row is
                                ' for another chart, or there is none; a following row of the same
                                ' chart supplies that span itself.
                                Dim bnext As Boolean = True
                                If ir < dt.Rows.Count - 1 Then
                                    ' 다음건이 다른 환자면
                                    Dim rowN As DataRow = dt.Rows(ir + 1)
                                    Dim baseinfoN As modPaymentBatchWork.snBaseInfoRecord = baseInfoReadFromIt(rowN, nDt)

                                    If baseinfo.Chart = baseinfoN.Chart Then
                                        bnext = False
                                    End If
                                End If

                                If bnext Then
                                    ' Capping can leave the start after the end, and then nothing
                                    ' is inserted.
                                    If baseinfoTe.Symd <= baseinfoTe.Eymd Then
                                        newRecordInsert(baseinfoTe, Nothing, 0)
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' After the main pass, looks up secondary accounts for the same chart,
                    ' admission date and period with a different yuhyung, and repeats the loop
                    ' with the first one. The second time through, tmpdt is set, so the loop ends.
                    If tmpdt Is Nothing Then
                        SQL = GetQuery_Ibwonlist(baseinfo.Symd, baseinfo.Eymd, nDt, sCalDay, eCalDay, baseinfo.Chart, baseinfo.Ibymd, baseinfo.Yuhyung, True)
                        tmpdt = My_SELECT(myCon, SQL, WSREC.DBDir)

                        If tmpdt.Rows.Count <= 0 Then
                            Exit Do
                        Else
                            baseinfo = baseInfoReadFromIt(tmpdt.Rows(0), nDt)
                        End If
                    Else
                        tmpdt.Dispose()
                        tmpdt = Nothing
                        Exit Do
                    End If
                Loop

                nCount += 1
                ' Percent of this month's rows done, truncated: 3 of 8 gives 37.
                bar.Value = CInt(Int(nCount / nEnd * 100))
                bar.Text = bar.Value & "%" & If(chkYear.Checked, Format(nDt, "(yyyy년 MM월 데이터)"), "")
            Next

            With sprList.Sheets(0)
                ' Drops empty spare rows, such as the 100-row blocks snbSpreadAdd reserves,
                ' leaving only filled rows.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With

            nDt = nDt.AddMonths(1)

        Loop Until Format(nDt, "yyyyMM") > Format(eDt, "yyyyMM")

        dt = Nothing

    End Sub

End Class

' Lists snbaseinfo records whose period overlaps the chosen date range and fills one sprList row
' per record, skipping any record that injukSeek or ibwonSeek rejects. A search runs ListLoad
' between two ControlsEnables calls, which lock the inputs and show the progress bar. SearchCancel
' is shared state: Cancel and closing the form set it, and the load loop checks it after each
' DoEvents. When WSREC.Setup251 is "Y", the query leaves out rows with sinfo_notcalculate '1' and
' CheckCare hides the 간병비-to-기타 column groups.
Imports pelnodexModCommon.modCommon
Imports priveVik.modPaymentBatchWork
Imports pelnodexModComSpread.modComSpread

Public Class frmPaymentBatchBaseList
    ''' <summary>
    ''' Reset to False at the start of each load; read once per record in the ListLoad loop.
    ''' </summary>
    Private SearchCancel As Boolean

    Sub New()

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        dtpSymd.Value = Date.Now
        dtpEymd.Value = Date.Now

        sprList.Sheets(0).RowCount = 0

        '간병비등 컬럼 숨김/보임 처리
        CheckCare()

        '화살표 커서를 보이게 함
        SpreadSetCursor(Me)
    End Sub

    ''' <summary>
    ''' False means loading: the bar is shown and search, export and the date pickers are locked;
    ''' True reverses this. btnCancel and btnExit stay enabled so the user can stop the loop.
    ''' </summary>
    Private Sub ControlsEnables(ByVal bool As Boolean)

        bar.Value = 0
        bar.Text = ""

        bar.Visible = If(bool = True, False, True)

        btnSearch.Enabled = bool
        btnExcel.Enabled = bool
        dtpSymd.Enabled = bool
        dtpEymd.Enabled = bool
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ControlsEnables(False)

        ' ListLoad's early exits also return here, so the controls are always unlocked again.
        Call ListLoad()

        ControlsEnables(True)
    End Sub

    Private Sub ListLoad()

        Dim sql As String
        Dim dt As DataTable
        Dim dr As DataRow
        Dim iBwon As snBaseInfoRecord '입원 정보

        Dim r As Int32
        Dim totCnt As Int32
        Dim i As Int32


        Dim FromDate As String

        Dim startDate As DateTime
        Dim endDate As DateTime

        FromDate = Format(dtpSymd.Value, "yyyyMMdd")

        SearchCancel = False

        With sprList.Sheets(0)
            .RowCount = 0
        End With

        ' Converting through a short date string drops the time of day, so two pickers set to the
        ' same day compare as equal.
        startDate = dtpSymd.Value.ToShortDateString()
        endDate = dtpEymd.Value.ToShortDateString()

        ' The grid has already been cleared at this point, so an invalid range leaves it empty.
        If startDate > endDate Then
            Msg("검색일자를 확인하세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        sql = " SELECT * FROM snbaseinfo "
        ' Keeps records whose start is on or before the range end and whose last day is on or
        ' after the range start, which is any overlap. yyyyMMdd strings sort in date order.
        sql = sql & " WHERE sinfo_ymd <= '" & Format(endDate, "yyyyMMdd") & "' "
        sql = sql & " AND sinfo_lastymd >= '" & Format(startDate, "yyyyMMdd") & "' "
        If UCase(WSREC.Setup251) = "Y" Then
            sql = sql & " AND sinfo_notcalculate <> '1' "
        End If

        sql = sql & " ORDER BY sinfo_chart ASC, sinfo_ymd DESC "

        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        ' With no matches the grid stays at zero rows.
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        With sprList.Sheets(0)
            ' Sized for every fetched row up front; rows left over by skipped records are trimmed
            ' after the loop.
            .RowCount = dt.Rows.Count
        End With


        totCnt = dt.Rows.Count
        i = 0
        r = 0
        For Each dr In dt.Rows
            ' Lets a Cancel click or a form close run inside this loop so that SearchCancel can
            ' change.
            Application.DoEvents()

            If SearchCancel = True Then
                Msg("조회가 취소되었습니다.", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            iBwon = baseInfoReadFromDR(dr)

            ' r advances only after a row is written, so a skipped record uses no grid row.
            If injukSeek(iBwon.Chart, iBwon.Ymd, iBwon.Suname, iBwon.Sex, iBwon.Age) = False Then
                GoTo nextRecord
            End If

            If ibwonSeek(iBwon.itAuto, iBwon.Chart, iBwon.Ibymd, iBwon.Ymd, iBwon.Saup, iBwon.Weibgu, iBwon.Yuhyung, iBwon.Jongbl) = False Then
                GoTo nextRecord
            End If

            iBwon.Jinchal = ibwonJinchalSeek(iBwon.itAuto, iBwon.Chart, iBwon.Ibymd, iBwon.Ymd, iBwon.bsCode)

            With sprList.Sheets(0)
                .Cells(r, .Columns("차트번호").Index).Value = Trim(iBwon.Chart)
                .Cells(r, .Columns("수진자명").Index).Value = Trim(iBwon.Suname)
                .Cells(r, .Columns("성").Index).Value = Trim(iBwon.Sex)
                .Cells(r, .Columns("나이").Index).Value = Trim(iBwon.Age)
                ' Val strips the string and the mask inserts dashes, e.g. 12345678 becomes
                ' "1234-56-78".
                .Cells(r, .Columns("입원일자").Index).Value = Format(Val(iBwon.Ibymd), "0000-00-00")
                .Cells(r, .Columns("유형").Index).Value = yuhyungNameSeek(iBwon.Yuhyung)

                ' 종별 is filled only for type "05"; for other types the cell stays blank.
                If Trim(iBwon.Yuhyung) = "05" Then
                    .Cells(r, .Columns("종별").Index).Value = jongblNameSeek(iBwon.Jongbl)
                End If

                .Cells(r, .Columns("병실").Index).Value = BscodeStr(iBwon.bsCode)

                .Cells(r, .Columns("적용일자").Index).Value = Format(Val(iBwon.Ymd), "0000-00-00")  '적용일자
                .Cells(r, .Columns("종료일자").Index).Value = Format(Val(iBwon.lastYmd), "0000-00-00")  '마지막일자
                .Cells(r, .Columns("수납종류").Index).Value = iBwon.Kind & " " & baseKindNameSeek(iBwon.Kind)
                .Cells(r, .Columns("마감구분").Index).Value = iBwon.calMethod & " " & baseMethodNameSeek(iBwon.calMethod)
                .Cells(r, .Columns("마감일자").Index).Value = iBwon.calDay  '마감일자
                .Cells(r, .Columns("수납일자").Index).Value = iBwon.snDay  '수납일자

                ' With "#,###", 1500000 shows as "1,500,000" and zero shows as an empty cell.
                .Cells(r, .Columns("진료비(월)").Index).Value = Format(iBwon.engageKumak, "#,###")
                .Cells(r, .Columns("간병비(월)").Index).Value = Format(iBwon.careKumak, "#,###")
                .Cells(r, .Columns("기저귀(월)").Index).Value = Format(iBwon.daiperKumak, "#,###")
                .Cells(r, .Columns("기타(월)").Index).Value = Format(iBwon.etcKumak, "#,###")

                .Cells(r, .Columns("진료비(일당)").Index).Value = Format(iBwon.engageDayKumak, "#,###")
                .Cells(r, .Columns("간병비(일당)").Index).Value = Format(iBwon.careDayKumak, "#,###")
                .Cells(r, .Columns("기저귀(일당)").Index).Value = Format(iBwon.daiperDayKumak, "#,###")
                .Cells(r, .Columns("기타(일당)").Index).Value = Format(iBwon.etcDayKumak, "#,###")

                ' With "###", a zero rate also shows as an empty cell.
                .Cells(r, .Columns("급여(할인율)").Index).Value = Format(iBwon.dcPer, "###")
                .Cells(r, .Columns("비급여(할인율)").Index).Value = Format(iBwon.dcBigupPer, "###")
                .Cells(r, .Columns("간병비(할인율)").Index).Value = Format(iBwon.dcCarePer, "###")
                .Cells(r, .Columns("기저귀(할인율)").Index).Value = Format(iBwon.dcDaiperPer, "###")
                .Cells(r, .Columns("기타(할인율)").Index).Value = Format(iBwon.dcEtcPer, "###")

                .Cells(r, .Columns("이름(주보호자)").Index).Value = iBwon.guardianName
                .Cells(r, .Columns("연락처(주보호자)").Index).Value = iBwon.guardianTel
                .Cells(r, .Columns("이름(부보호자)").Index).Value = iBwon.guardianName2
                .Cells(r, .Columns("연락처(부보호자)").Index).Value = iBwon.guardianTel2

                .Cells(r, .Columns("참고사항").Index).Value = iBwon.Chamgo

                r = r + 1
            End With

' Skipped records still count toward progress, e.g. 3 of 8 records gives Int(37.5) = 37%.
nextRecord:
            i = i + 1
            bar.Value = Int(i / totCnt * 100)
            bar.Text = bar.Value & "%"
        Next

        '높이 조절을 먼저 해주지않으면 데이터를 읽는동안 퍼포먼스가 심하게 저하됨
        With sprList.Sheets(0)
            ' Cuts the grid back to the last row that holds data, removing the unused rows sized
            ' earlier.
            r = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            .RowCount = r + 1

            bar.Value = 0

            totCnt = .RowCount
            For i = 0 To .RowCount - 1
                ' Each row is fitted to its content, so long notes or names are not clipped.
                .Rows(i).Height = .GetPreferredRowHeight(i)
                bar.Value = Int((i + 1) / totCnt * 100)
                bar.Text = "Height조정 중(" & bar.Value & ")%"
            Next
        End With
        dt = Nothing

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The row clear happens right away; the running loop stops at its next check and shows the
        ' cancel message.
        SearchCancel = True
        sprList.Sheets(0).RowCount = 0
    End Sub

    Private Sub frmPaymentBatchBaseList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stops a running load before the form is disposed.
        SearchCancel = True
        Dispose()
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        SaveExcel("환자별기본정보리스트", sprList, True)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    '간병비등 컬럼 숨김/보임 처리
    Private Sub CheckCare()
        If UCase(WSREC.Setup251) = "Y" Then
            With sprList.Sheets(0)
                .Columns(.Columns("간병비(월)").Index, .Columns("기타(월)").Index).Visible = False
                .Columns(.Columns("간병비(일당)").Index, .Columns("기타(일당)").Index).Visible = False
                .Columns(.Columns("간병비(할인율)").Index, .Columns("기타(할인율)").Index).Visible = False

                .Columns("진료비(월)").Width = 90
                .Columns("진료비(일당)").Width = 90

            End With
        Else

        End If
    End Sub
End Class

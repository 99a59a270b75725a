' Lists batch payment lines for care, diaper and other charges within a date range, optionally for
' one chart, in the sprList sheet. listLoad checks the inputs, shows the progress bar and sets the
' Searching guard, then calls batchCareList. batchCareList queries the joined batch tables, turns
' each row into a careSunapRecord through typeMerge, and writes it to one sheet row. The fill loop
' yields with DoEvents on every row and then checks SearchCancel, so the cancel button and form
' closing can stop it between rows.
Imports Newtonsoft.Json
Imports DevComponents.DotNetBar
Imports pelnodexModCommon
Imports pelnodexModComSpread
Public Class frmPaymentBatchCareList
    ''' <summary>
    ''' One group of amounts. In typeMerge, Kumak comes from the batch header (snbR) and the cash,
    ''' card, dc and sdc values come from the line (snblR). snKumak, depositKumak, depositRest and
    ''' restKumak are filled only on totalR.
    ''' </summary>
    Private Structure careKumakRecord
        Public Kumak As Double
        Public cashKumak As Double
        Public cardKumak As Double
        Public dcKumak As Double
        Public sdcKumak As Double
        Public snKumak As Double
        Public depositKumak As Double
        Public depositRest As Double
        Public restKumak As Double
    End Structure
    ''' <summary>
    ''' One sheet row. Ymd, Ibymd, Fymd and Lymd are digit strings that batchCareList formats with
    ''' Val and "0000-00-00", and Ym with "0000-00". An empty string becomes 0 and shows as
    ''' 0000-00-00.
    ''' </summary>
    Private Structure careSunapRecord
        Public Ymd As String
        Public Chart As String
        Public Suname As String
        Public Sex As String
        Public Age As String
        Public Ibymd As String
        Public bsCode As String
        '-------------------------------------------------
        Public careR As careKumakRecord
        Public daiperR As careKumakRecord
        Public etcR As careKumakRecord
        Public totalR As careKumakRecord
        '-------------------------------------------------
        Public Ym As String
        Public Fymd As String
        Public Lymd As String
        Public Chamgo As String
        Public Username As String
    End Structure
    ''' <summary>
    ''' Set by btnCancel and FormClosed, read after each DoEvents in the fill loop, and reset to
    ''' False by listLoad before every search.
    ''' </summary>
    Dim SearchCancel As Boolean = False
    ''' <summary>
    ''' True while batchCareList is filling the sheet. A search started meanwhile (from a DoEvents
    ''' pass) is ignored, so it cannot clear the sheet under the running fill.
    ''' </summary>
    Dim Searching As Boolean = False
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        SpreadSetCursor(Me)

        txtChartEvent_Set(txtChart)

        ' The sheet starts empty and is first filled when the Load event runs listLoad.
        With sprList.Sheets(0)
            .RowCount = 0
        End With

        ' Both pickers start at today, so the first search covers only the current day.
        dtpSymd.Value = Date.Now
        dtpEymd.Value = Date.Now

    End Sub

    ''' <summary>
    ''' Setting the flag lets a fill loop that is paused in DoEvents stop at its next check instead
    ''' of writing to a disposed form.
    ''' </summary>
    Private Sub frmPaymentBatchCareList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SearchCancel = True
        Me.Dispose()
    End Sub

    Private Sub frmPaymentBatchCareList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call listLoad()
    End Sub

    Private Sub listLoad()
        If Searching Then Return
        ' Uses only the first space-separated token of the chart box, so "123 abc" searches chart
        ' "123", and an empty box searches all charts.
        Dim mChart As String = Trim(Split(Trim(txtChart.Text), " ")(0))
        Dim mSymd As String = Format(dtpSymd.Value, "yyyyMMdd")
        Dim mEymd As String = Format(dtpEymd.Value, "yyyyMMdd")

        ' Comparing the strings works because both are fixed-width yyyyMMdd digits.
        If mSymd > mEymd Then
            Call Msg("시작일자가 종료일자보더 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Return
        End If

        SearchCancel = False
        bar.Value = 0
        bar.Text = ""
        bar.Visible = True
        Searching = True
        ' The Finally clears Searching even if the fill throws, so later searches are not blocked
        ' for good.
        Try
            Call batchCareList(mSymd, mEymd, mChart)
        Finally
            Searching = False
        End Try
        bar.Visible = False

    End Sub
    Private Sub batchCareList(Symd As String, Eymd As String, Chart As String)
        Dim RecCount As Integer = 0
        Dim ReadCount As Integer = 0
        Dim strSQL As String = ""
        Dim dt As DataTable = Nothing
        Dim overLapCheck As Boolean = chkOverLap.Checked

        ' Clearing first means an empty result or an early return leaves no stale rows.
        sprList.Sheets(0).RowCount = 0
        strSQL = " SELECT * FROM snbatch, snbatchlist "
        strSQL = strSQL & " WHERE snb_auto = snbl_snbauto "
        strSQL = strSQL & " AND snbl_section = '1' "
        strSQL = strSQL & " AND snbl_snymd >= '" & Symd & "' "
        strSQL = strSQL & " AND snbl_snymd <= '" & Eymd & "' "
        If Not Trim(Chart) = "" Then
            ' Backslashes are doubled and quotes are doubled so the chart text stays inside the
            ' SQL literal. Symd and Eymd come from Format and hold only digits.
            strSQL = strSQL & " AND snb_chart = '" & Replace(Replace(Chart, "\", "\\"), "'", "''") & "' "
        End If

        ' Rows whose dc flag is '1' in either the header or the line are left out.
        strSQL = strSQL & " AND snb_dc <> '1' "
        strSQL = strSQL & " AND snbl_dc <> '1' "

        ' The date-change border and the date-column logic below depend on ascending snbl_snymd,
        ' so this ordering must stay.
        strSQL = strSQL & " ORDER BY snbl_snymd ASC, snb_chart ASC, snb_auto ASC, snbl_seq ASC "

        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return
        End If

        With sprList.Sheets(0)
            RecCount = dt.Rows.Count
            ' The row count is set once up front, and ReadCount is the index of the next row to
            ' fill.
            .RowCount = RecCount

            Dim ymd As String = ""

            For Each dr1 As DataRow In dt.Rows
                ' DoEvents lets cancel and close clicks run mid-fill. The Searching flag stops a
                ' search button click from restarting listLoad meanwhile.
                DoEvents(50)
                If SearchCancel = True Then
                    Call Msg("검색이 취소되었습니다", MessageBoxButtons.OK, 1, "")
                    ' Rows already written stay visible unless btnCancel has cleared the sheet.
                    Return
                End If
                Dim snbR As snbRecord = snbReadFromRs(dr1)
                Dim snblR As snblRecord = snblReadFromDR(dr1)

                Dim myR As careSunapRecord = typeMerge(snbR, snblR)

                Dim overLapDisp As Boolean = False
                ' On each new date, a thick DeepSkyBlue border is drawn on the row that starts the
                ' group. The first group gets none because ymd is still empty.
                If ymd <> myR.Ymd Then
                    If ymd <> "" Then
                        BorderSet(sprList.Sheets(0), ReadCount, 0, ReadCount, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThickFlat, Color.DeepSkyBlue), False, True, False, False)
                    End If
                    overLapDisp = True

                    ymd = myR.Ymd
                End If
                ' The payment date shows only on the first row of each date, unless chkOverLap
                ' asks for it on every row.
                If overLapCheck = True Or overLapDisp = True Then
                    .Cells(ReadCount, .Columns("수납일자").Index).Value = Format(Val(myR.Ymd), "0000-00-00")
                End If
                .Cells(ReadCount, .Columns("차트번호").Index).Value = myR.Chart
                .Cells(ReadCount, .Columns("수진자명").Index).Value = myR.Suname
                .Cells(ReadCount, .Columns("성").Index).Value = myR.Sex
                .Cells(ReadCount, .Columns("나이").Index).Value = myR.Age
                .Cells(ReadCount, .Columns("입원일자").Index).Value = Format(Val(myR.Ibymd), "0000-00-00")

                .Cells(ReadCount, .Columns("병실").Index).Value = BscodeStr(myR.bsCode)

                ' The "#,###" format turns 0 into an empty string, so zero amounts show as blank
                ' cells.
                .Cells(ReadCount, .Columns("대상금액(간병비)").Index).Value = Format(myR.careR.Kumak, "#,###")
                .Cells(ReadCount, .Columns("현금금액(간병비)").Index).Value = Format(myR.careR.cashKumak, "#,###")
                .Cells(ReadCount, .Columns("카드수납(간병비)").Index).Value = Format(myR.careR.cardKumak, "#,###")
                .Cells(ReadCount, .Columns("할인금액(간병비)").Index).Value = Format(myR.careR.dcKumak, "#,###")
                .Cells(ReadCount, .Columns("선할인금액(간병비)").Index).Value = Format(myR.careR.sdcKumak, "#,###")

                .Cells(ReadCount, .Columns("대상금액(기저귀)").Index).Value = Format(myR.daiperR.Kumak, "#,###")
                .Cells(ReadCount, .Columns("현금금액(기저귀)").Index).Value = Format(myR.daiperR.cashKumak, "#,###")
                .Cells(ReadCount, .Columns("카드수납(기저귀)").Index).Value = Format(myR.daiperR.cardKumak, "#,###")
                .Cells(ReadCount, .Columns("할인금액(기저귀)").Index).Value = Format(myR.daiperR.dcKumak, "#,###")
                .Cells(ReadCount, .Columns("선할인금액(기저귀)").Index).Value = Format(myR.daiperR.sdcKumak, "#,###")

                .Cells(ReadCount, .Columns("대상금액(기타)").Index).Value = Format(myR.etcR.Kumak, "#,###")
                .Cells(ReadCount, .Columns("현금금액(기타)").Index).Value = Format(myR.etcR.cashKumak, "#,###")
                .Cells(ReadCount, .Columns("카드수납(기타)").Index).Value = Format(myR.etcR.cardKumak, "#,###")
                .Cells(ReadCount, .Columns("할인금액(기타)").Index).Value = Format(myR.etcR.dcKumak, "#,###")
                .Cells(ReadCount, .Columns("선할인금액(기타)").Index).Value = Format(myR.etcR.sdcKumak, "#,###")

                .Cells(ReadCount, .Columns("대상금액(합계)").Index).Value = Format(myR.totalR.Kumak, "#,###")
                .Cells(ReadCount, .Columns("현금금액(합계)").Index).Value = Format(myR.totalR.cashKumak, "#,###")
                .Cells(ReadCount, .Columns("카드금액(합계)").Index).Value = Format(myR.totalR.cardKumak, "#,###")
                .Cells(ReadCount, .Columns("수납총액(합계)").Index).Value = Format(myR.totalR.snKumak, "#,###")
                .Cells(ReadCount, .Columns("할인금액(합계)").Index).Value = Format(myR.totalR.dcKumak, "#,###")
                .Cells(ReadCount, .Columns("선할인금액(합계)").Index).Value = Format(myR.totalR.sdcKumak, "#,###")
                .Cells(ReadCount, .Columns("선납차감금(합계)").Index).Value = Format(myR.totalR.depositKumak, "#,###")
                .Cells(ReadCount, .Columns("미납금액(합계)").Index).Value = Format(myR.totalR.restKumak, "#,###")

                .Cells(ReadCount, .Columns("해당년월(대상)").Index).Value = Format(Val(myR.Ym), "0000-00")
                .Cells(ReadCount, .Columns("시작일자(대상)").Index).Value = Format(Val(myR.Fymd), "0000-00-00")
                ' An empty Lymd stays blank, unlike Fymd and Ibymd, which show 0000-00-00 when
                ' empty.
                .Cells(ReadCount, .Columns("종료일자(대상)").Index).Value = If(myR.Lymd = "", "", Format(Val(myR.Lymd), "0000-00-00"))

                .Cells(ReadCount, .Columns("참고사항(대상)").Index).Value = myR.Chamgo
                .Cells(ReadCount, .Columns("사용자").Index).Value = myR.Username

                ' The row height is fitted to its content after every cell is set, so wrapped text
                ' such as the remark column shows fully.
                .Rows(ReadCount).Height = .GetPreferredRowHeight(ReadCount)
                ReadCount = ReadCount + 1

                ' Progress is truncated to a whole percent. For example, 37 of 200 rows gives
                ' Int(18.5) = 18.
                bar.Value = Int(ReadCount / RecCount * 100)
                bar.Text = bar.Value & "%"
            Next
        End With
        dt = Nothing


    End Sub
    ''' <summary>
    ''' Builds the display record from one joined row. Target amounts come per category from the
    ''' header and paid amounts from the line, then totalR sums the three categories field by field.
    ''' </summary>
    Private Function typeMerge(snbR As snbRecord, snblR As snblRecord) As careSunapRecord
        typeMerge = New careSunapRecord

        typeMerge.Ymd = snblR.Snymd
        typeMerge.Chart = snbR.Chart
        typeMerge.Suname = snbR.Suname
        typeMerge.Sex = snbR.Sex
        typeMerge.Age = snbR.Age
        typeMerge.Ibymd = snbR.Ibymd
        typeMerge.bsCode = snbR.bsCode

        typeMerge.careR.Kumak = snbR.careKumak
        typeMerge.careR.cashKumak = snblR.careCashKumak
        typeMerge.careR.cardKumak = snblR.careCardKumak
        typeMerge.careR.dcKumak = snblR.careDcKumak
        typeMerge.careR.sdcKumak = snblR.careSDcKumak

        typeMerge.daiperR.Kumak = snbR.daiperKumak
        typeMerge.daiperR.cashKumak = snblR.daiperCashKumak
        typeMerge.daiperR.cardKumak = snblR.daiperCardKumak
        typeMerge.daiperR.dcKumak = snblR.daiperDcKumak
        typeMerge.daiperR.sdcKumak = snblR.daiperSDcKumak

        typeMerge.etcR.Kumak = snbR.etcKumak
        typeMerge.etcR.cashKumak = snblR.etcCashKumak
        typeMerge.etcR.cardKumak = snblR.etcCardKumak
        typeMerge.etcR.dcKumak = snblR.etcDcKumak
        typeMerge.etcR.sdcKumak = snblR.etcSDcKumak

        typeMerge.totalR.Kumak = typeMerge.careR.Kumak + typeMerge.daiperR.Kumak + typeMerge.etcR.Kumak
        typeMerge.totalR.cashKumak = typeMerge.careR.cashKumak + typeMerge.daiperR.cashKumak + typeMerge.etcR.cashKumak
        typeMerge.totalR.cardKumak = typeMerge.careR.cardKumak + typeMerge.daiperR.cardKumak + typeMerge.etcR.cardKumak
        typeMerge.totalR.dcKumak = typeMerge.careR.dcKumak + typeMerge.daiperR.dcKumak + typeMerge.etcR.dcKumak
        typeMerge.totalR.sdcKumak = typeMerge.careR.sdcKumak + typeMerge.daiperR.sdcKumak + typeMerge.etcR.sdcKumak
        ' The received total is cash plus card only. Cash 30,000 and card 20,000 give 50,000, and
        ' discounts and the deposit deduction are not included.
        typeMerge.totalR.snKumak = typeMerge.totalR.cashKumak + typeMerge.totalR.cardKumak
        typeMerge.totalR.depositKumak = snblR.depositKumak
        typeMerge.totalR.depositRest = snblR.depositRest
        ' The unpaid total is the sum of the three per-category rest values from the line, not
        ' something computed from the amounts above.
        typeMerge.totalR.restKumak = snblR.careRest + snblR.daiperRest + snblR.etcRest

        typeMerge.Ym = snbR.Ym
        typeMerge.Fymd = snbR.Fymd
        typeMerge.Lymd = snbR.Lymd
        typeMerge.Chamgo = snbR.Chamgo

        typeMerge.Username = snblR.inUser

    End Function

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' Exports sprList as currently filled, so blank zero cells and the hidden repeated dates
        ' carry over.
        SaveExcel("케어금액수납리스트", sprList, True)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Call Me.Close()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Call listLoad()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' If a fill is running, the loop sees the flag right after its current DoEvents and
        ' returns before writing to the cleared sheet. Otherwise this only empties the sheet.
        SearchCancel = True
        With sprList.Sheets(0)
            .RowCount = 0
        End With
    End Sub
End Class

Option Strict Off
Option Explicit On

Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.CsLog
Imports pelnodexModCommon.CsDateTime
Imports pelnodexVarSetup.clsVarSetup

Imports pelnodexModComSpread.modComSpread

Imports priveVik.modPaymentBatchWork
Imports priveVik.modPaymentBatchWork.PaymentBatchWork


''' <summary>
''' Form for registering each patient's initial unpaid balances. The left grid, sprList, lists the
''' inpatients for the date in dtpYmd. The right grid, sprInitial, lists the existing initial
''' snbatch rows plus rows the user adds from the left grid. Saving writes the edited or new rows
''' back to snbatch.
''' </summary>
Public Class frmPaymentBatchInitial
    ''' <summary>
    ''' Must be assigned before the form is shown. Its ID is copied to USERNAME on load and is
    ''' written as the insert user and the cancel user.
    ''' </summary>
    Public pUsrR As userRecord

    ''' <summary>
    ''' Left True when initialSave stops on a validation error, so btnSave_Click skips the reload
    ''' and the user's edits stay in the grid.
    ''' </summary>
    Private saveFailed As Boolean

    Public Sub New()

        ' Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        dtpYmd.Value = Date.Now


        ' Runs in the constructor, so the grid cursor setup and the column hiding in CheckCare are
        ' applied before the first display.
        SpreadSetCursor(Me)

        CheckCare()

    End Sub

    Private Sub frmPaymentBatchInitial_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub frmPaymentBatchInitial_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' pUsrR is dereferenced here, so a caller that never set it gets an exception on load.
        USERNAME = pUsrR.ID

        listLoad()
    End Sub

    ''' <summary>
    ''' Rebuilds both grids from the database. It runs on load and after a successful save, and it
    ''' discards any grid rows that were added but not saved.
    ''' </summary>
    Private Sub listLoad()

        ibwonList()
        initialList()

    End Sub


#Region " 입원자 리스트 "
    Private Sub ibwonList()
        Dim dt As DataTable
        Dim strSql As String
        Dim i As Integer
        ' The chosen date as yyyyMMdd text. Every date column compared below is stored in this
        ' form, so plain string comparison orders the dates correctly.
        Dim Ymd As String = Format(dtpYmd.Value, "yyyyMMdd")

        sprList.Sheets(0).RowCount = 0

        ' Patients admitted on or before the chosen date. Rows whose it_gubun is '2' are kept only
        ' if their it_teymd is on or after that date.
        strSql = " SELECT it_auto, it_chart, it_ibymd, it_teymd, it_suname, it_bscode, it_sex, it_birthday FROM it "
        strSql += " WHERE it_ibymd <= '" + Ymd + "' "
        strSql += " AND ( it_gubun <> '2' OR " + _
                  " ( it_gubun = '2' AND it_teymd >= '" + Ymd + "' ) ) "

        strSql += " ORDER BY it_chart ASC, it_ibymd ASC "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        ' With no rows the grid stays at zero rows, as cleared above.
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        With sprList.Sheets(0)

            .RowCount = dt.Rows.Count

            For Each dr As DataRow In dt.Rows
                ' Holds the row's data, so oneChartAdd can read it back from the cell tag without
                ' re-querying.
                Dim ibwonR As frmPaymentBatchBase.ibwonRecord = New frmPaymentBatchBase.ibwonRecord

                ibwonR.itAuto = dr("it_auto")
                ibwonR.Chart = Trim(dr("it_chart") & "")
                ibwonR.AdmitDate = Trim(dr("it_ibymd") & "")
                ibwonR.TeYmd = Trim(dr("it_teymd") & "")
                ibwonR.Suname = Trim(dr("it_suname") & "")
                ibwonR.bsCode = Trim(dr("it_bscode") & "")
                ibwonR.Sex = Trim(dr("it_sex") & "")
                ' Only the first three characters returned by AgeCalculate are kept. Val then
                ' reads their leading digits as the numeric age.
                ibwonR.Age = Val(Strings.Left(AgeCalculate(Ymd, Trim(dr("it_birthday") & "")), 3))

                ' True when this chart already has an active initial snbatch row. oneChartAdd
                ' refuses such patients, and the row is drawn in blue below.
                ibwonR.oCheck = batchInitialExist(ibwonR.Chart)

                ' Column 0's tag is the record store for the row. oneChartAdd checks this tag's
                ' type before using it.
                .Cells(i, 0).Tag = ibwonR

                .Cells(i, .Columns("차트번호").Index).Value = ibwonR.Chart
                .Cells(i, .Columns("수진자명").Index).Value = ibwonR.Suname
                .Cells(i, .Columns("성").Index).Value = ibwonR.Sex
                .Cells(i, .Columns("나이").Index).Value = ibwonR.Age
                ' The digit mask inserts dashes into the eight-digit yyyyMMdd value, for example
                ' 20240301 becomes 2024-03-01.
                .Cells(i, .Columns("입원일자").Index).Value = Format(Val(ibwonR.AdmitDate), "0000-00-00")
                .Cells(i, .Columns("병실").Index).Value = modPaymentBatchWork.BscodeStr(ibwonR.bsCode)
                ' An empty discharge date stays blank instead of being formatted as 0000-00-00.
                .Cells(i, .Columns("퇴원일자").Index).Value = If(ibwonR.TeYmd = "", "", Format(Val(ibwonR.TeYmd), "0000-00-00"))
                .Cells(i, .Columns("Auto").Index).Value = ibwonR.itAuto

                If ibwonR.oCheck Then
                    ' Colours every column of the row, marking patients that already have an
                    ' initial registration.
                    .Cells(i, 0, i, .ColumnCount - 1).ForeColor = Color.Blue
                End If

                i = i + 1
            Next

        End With

        dt = Nothing

    End Sub

    ''' <summary>
    ''' Returns True when at least one active (snb_dc not '1') initial snbatch row exists for the
    ''' chart. It uses the same Setup251 filter as initialList, so the blue marking matches what the
    ''' right grid shows.
    ''' </summary>
    Private Function batchInitialExist(Chart As String) As Boolean

        Dim dt As DataTable
        Dim strSql As String
        Dim i As Integer

        strSql = " SELECT * FROM snbatch "
        strSql += " WHERE snb_initial = '1' "
        strSql += " AND snb_chart = '" + Chart + "' "

        ' With Setup251 set to Y, only rows that still have an outstanding treatment balance
        ' count. Fully paid ones are ignored here and in initialList.
        If UCase(WSREC.Setup251) = "Y" Then
            strSql += " AND snb_restkumak > 0 "
        End If

        ' snb_dc = '1' marks rows cancelled by the Delete key handler, so cancelled registrations
        ' are excluded.
        strSql += " AND snb_dc <> '1' "

        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            batchInitialExist = False
        Else
            batchInitialExist = True
        End If

        dt = Nothing

    End Function

#End Region


#Region " 초과금액 등록 리스트 "

    ''' <summary>
    ''' Loads every active initial registration into sprInitial, newest registration date first,
    ''' then by chart and admission date.
    ''' </summary>
    Private Sub initialList()

        sprInitial.Sheets(0).RowCount = 0

        Dim dt As DataTable
        Dim strSql As String
        Dim i As Integer
        Dim snbR As modPaymentBatchWork.snbRecord

        strSql = " SELECT * FROM snbatch "
        strSql += " WHERE snb_initial = '1' "
        strSql += " AND snb_dc <> '1' "
        If UCase(WSREC.Setup251) = "Y" Then
            strSql += " AND snb_restkumak > 0 "
        End If
        strSql += " ORDER BY snb_ymd DESC, snb_chart ASC, snb_ibymd ASC "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        For Each dr As DataRow In dt.Rows

            ' Maps the data row into an snbRecord, then appends it through the same routine used
            ' for rows added by hand.
            snbR = modPaymentBatchWork.snbReadFromRs(dr)

            initialSpreadAdd(snbR)

        Next

        dt = Nothing

    End Sub

    ''' <summary>
    ''' Appends one record as a new last row of sprInitial and stores it in column 0's tag.
    ''' spreadToRecord and the Delete handler later read that tag back.
    ''' </summary>
    Private Sub initialSpreadAdd(snbR As modPaymentBatchWork.snbRecord)

        With sprInitial.Sheets(0)

            ' New row index is one past the last row holding data, so repeated calls keep
            ' appending even after RowCount was reset to 0.
            Dim i As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

            .RowCount = i + 1

            .Cells(i, 0).Tag = snbR

            .Cells(i, .Columns("차트번호").Index).Value = snbR.Chart
            .Cells(i, .Columns("수진자명").Index).Value = snbR.Suname
            .Cells(i, .Columns("성").Index).Value = snbR.Sex
            .Cells(i, .Columns("나이").Index).Value = snbR.Age
            .Cells(i, .Columns("입원일자").Index).Value = Format(Val(snbR.Ibymd), "0000-00-00")
            .Cells(i, .Columns("등록일자").Index).Value = Format(Val(snbR.Ymd), "0000-00-00")
            ' In .NET formatting, "#,###" renders zero as an empty string, so zero amounts show as
            ' blank cells.
            .Cells(i, .Columns("진료비").Index).Value = Format(snbR.snKumak, "#,###")
            .Cells(i, .Columns("간병비").Index).Value = Format(snbR.careKumak, "#,###")
            .Cells(i, .Columns("기저귀").Index).Value = Format(snbR.daiperKumak, "#,###")
            .Cells(i, .Columns("기타금액").Index).Value = Format(snbR.etcKumak, "#,###")
            .Cells(i, .Columns("시작일자").Index).Value = Format(Val(snbR.Fymd), "0000-00-00")
            ' An empty end date leaves the cell empty.
            .Cells(i, .Columns("종료일자").Index).Value = If(snbR.Lymd = "", Nothing, Format(Val(snbR.Lymd), "0000-00-00"))
            .Cells(i, .Columns("itAuto").Index).Value = snbR.itAuto
            .Cells(i, .Columns("사업").Index).Value = snbR.Saup
            .Cells(i, .Columns("외/입").Index).Value = snbR.Weibgu
            .Cells(i, .Columns("유형").Index).Value = snbR.Yuhyung
            .Cells(i, .Columns("진찰").Index).Value = snbR.Jinchal
            .Cells(i, .Columns("마감일자").Index).Value = snbR.calDay
            .Cells(i, .Columns("수납일자").Index).Value = snbR.snDay
            .Cells(i, .Columns("병실").Index).Value = modPaymentBatchWork.BscodeStr(snbR.bsCode)
            .Cells(i, .Columns("snbAuto").Index).Value = snbR.Auto
            .Cells(i, .Columns("일수").Index).Value = snbR.Ilsu
            ' Only rows already stored in snbatch (Auto above 0) show the registered values and
            ' the outstanding balances. A newly added row leaves these columns blank.
            If snbR.Auto > 0 Then
                .Cells(i, .Columns("체크").Index).Value = snbR.Check
                .Cells(i, .Columns("케어체크").Index).Value = snbR.careCheck
                .Cells(i, .Columns("수납일자(등록)").Index).Value = Format(Val(snbR.Ymd), "0000-00-00")
                .Cells(i, .Columns("진료비(등록)").Index).Value = Format(snbR.snKumak, "#,###")
                .Cells(i, .Columns("간병비(등록)").Index).Value = Format(snbR.careKumak, "#,###")
                .Cells(i, .Columns("기저귀(등록)").Index).Value = Format(snbR.daiperKumak, "#,###")
                .Cells(i, .Columns("기타금액(등록)").Index).Value = Format(snbR.etcKumak, "#,###")

                .Cells(i, .Columns("진료비미납금액").Index).Value = Format(snbR.restKumak, "#,###")
                .Cells(i, .Columns("간병비미납금액").Index).Value = Format(snbR.careRest, "#,###")
                .Cells(i, .Columns("기저귀미납금액").Index).Value = Format(snbR.daiperRest, "#,###")
                .Cells(i, .Columns("기타미납금액").Index).Value = Format(snbR.etcRest, "#,###")
            End If
            .Cells(i, .Columns("종별").Index).Value = snbR.Jongbl
            .Cells(i, .Columns("해당월").Index).Value = Format(Val(snbR.Ym), "0000-00")

        End With

    End Sub

    Private Sub sprList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellClick
        With sprList.Sheets(0)
            ' Ignores clicks on an empty grid.
            If .RowCount = 0 Then Exit Sub

            SpreadSort(sender, e)

            ' Right-clicking a column header sorts by that column and opens the search box.
            ' Right-clicking a cell opens the ctms context menu at the pointer.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If e.ColumnHeader Then
                    With sprList.Sheets(0)
                        .SortRows(e.Column, True, False)
                        SprSearchShow(sprList, sprList.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Text)
                    End With
                Else
                    ctms.Show(Cursor.Position)
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds patients from the left grid to the registration grid. With a block selection, every row
    ''' selected in the active column is added with messages suppressed. Otherwise only the active
    ''' row is added.
    ''' </summary>
    Private Sub 환자추가_Click(sender As Object, e As EventArgs) Handles 환자추가.Click
        With sprList.Sheets(0)
            If IsBlocked_Spread(sprList, 0) Then
                For i As Integer = 0 To .RowCount - 1
                    ' NotMsg True keeps one message box per rejected row from popping up during a
                    ' multi-row add.
                    If .IsSelected(i, .ActiveColumnIndex) Then oneChartAdd(i, True)
                Next
            Else
                oneChartAdd(.ActiveRowIndex)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Double-clicking a row adds that single patient, with messages shown.
    ''' </summary>
    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick

        With sprList.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            oneChartAdd(e.Row)
        End With
    End Sub

    ''' <summary>
    ''' Builds a new initial record from the left grid's row and appends it to sprInitial. Nothing
    ''' is written to the database until btnSave. It exits quietly or with a message at the first
    ''' failed check.
    ''' </summary>
    Private Sub oneChartAdd(Row As Integer, Optional NotMsg As Boolean = False)
        Dim Ymd As String = Format(dtpYmd.Value, "yyyyMMdd")

        ' All rejections go through this, so NotMsg silences them in one place.
        Dim showMsg = Sub(MsgStr As String)
                          If NotMsg = False Then Msg(MsgStr, MessageBoxButtons.OK, 1, "")
                      End Sub

        With sprList.Sheets(0)
            If .RowCount = 0 Then Exit Sub

            Dim snbR As modPaymentBatchWork.snbRecord = New modPaymentBatchWork.snbRecord(True)
            Dim ibwonR As frmPaymentBatchBase.ibwonRecord


            If TypeOf .Cells(Row, 0).Tag Is frmPaymentBatchBase.ibwonRecord Then

                ibwonR = .Cells(Row, 0).Tag

                ' Patient already has an active initial row in the database.
                If ibwonR.oCheck Then
                    '이미 추가된 환자
                    showMsg((Row + 1) & "번째 줄 " & ibwonR.Suname & "님은 이미 추가된 환자입니다.!!")
                    Exit Sub
                End If

                snbR.Chart = ibwonR.Chart
                snbR.Suname = ibwonR.Suname
                snbR.Sex = ibwonR.Sex
                snbR.Age = ibwonR.Age
                snbR.Ibymd = ibwonR.AdmitDate
                snbR.bsCode = ibwonR.bsCode
                snbR.itAuto = ibwonR.itAuto
                snbR.Teymd = ibwonR.TeYmd

                ' A zero itAuto means the row has no inpatient key, so it is skipped without a
                ' message.
                If snbR.itAuto = 0 Then
                    Exit Sub
                End If

                ' Also rejects a chart already present in sprInitial, whether loaded from the
                ' database or added earlier in this session.
                If SpreadExist(snbR.Chart) Then
                    '이미 추가된 환자
                    showMsg((Row + 1) & "번째 줄 " & snbR.Suname & "님은 이미 추가된 환자입니다.!!")
                    Exit Sub
                End If

                ' String comparison of yyyyMMdd values. An admission after the registration date
                ' cannot have an initial balance up to that date.
                If snbR.Ibymd > Ymd Then
                    showMsg(snbR.Suname & "님의 입원일자(" & Format(Val(snbR.Ibymd), "0000년 00월 00일") & ") 가" & vbCrLf &
                            " 등록일자(" & Format(Val(Ymd), "0000년 00월 00일") & ")보다 더 큽니다.!!" & vbCrLf & vbCrLf &
                            "입원일자(" & Format(Val(snbR.Ibymd), "0000년 00월 00일") & ") 이후로 입력하셔야합니다.!!")
                    Exit Sub
                End If

                ' The default period runs from admission to the registration date. It is cut back
                ' to the discharge date when the patient left earlier, for example a discharge on
                ' the 5th with registration on the 20th gives an end date of the 5th.
                snbR.Initial = "1"
                snbR.Fymd = snbR.Ibymd
                snbR.Lymd = Ymd

                If Trim(snbR.Teymd) <> "" Then
                    If Trim(snbR.Teymd) < Trim(Ymd) Then
                        snbR.Lymd = snbR.Teymd
                    End If
                End If

                ' A False result means the admission record could not be found, and the add stops
                ' with a request to check admission registration.
                If Not modPaymentBatchWork.ibwonSeek(snbR.itAuto, snbR.Chart, snbR.Ibymd, snbR.Ibymd, snbR.Saup, snbR.Weibgu, snbR.Yuhyung, snbR.Jongbl) Then
                    showMsg((Row + 1) & "번째 줄 " & snbR.Suname & "님 입퇴원 등록을 확인하세요.!!")
                    Exit Sub
                End If

                snbR.Jinchal = modPaymentBatchWork.ibwonJinchalSeek(snbR.itAuto, snbR.Chart, snbR.Ibymd, snbR.Ibymd, snbR.bsCode)

                snbR.Ymd = Ymd
                ' The month is taken from the end date, for example an end date of 20240315 gives
                ' 202403.
                snbR.Ym = Strings.Left(snbR.Lymd, 6)
                ' Inclusive day count. A start on the 1st and an end on the 10th of the same month
                ' differ by 9 days, plus 1 gives 10.
                snbR.Ilsu = DateDiff("d", Format(Val(snbR.Fymd), "0000-00-00"), Format(Val(snbR.Lymd), "0000-00-00")) + 1

                ' Fixed defaults for closing day 31 and payment day 10 on every hand-added row.
                snbR.calDay = "31"
                snbR.snDay = "10"

                initialSpreadAdd(snbR)

            End If

        End With

    End Sub

    ''' <summary>
    ''' Linear scan of sprInitial's tags. It returns True on the first record with the same chart
    ''' number.
    ''' </summary>
    Public Function SpreadExist(Chart As String) As Boolean
        With sprInitial.Sheets(0)
            Dim snbR As modPaymentBatchWork.snbRecord
            For Row As Integer = 0 To .RowCount - 1
                If TypeOf .Cells(Row, 0).Tag Is modPaymentBatchWork.snbRecord Then
                    snbR = .Cells(Row, 0).Tag

                    If snbR.Chart = Chart Then Return True
                End If
            Next

        End With

        Return False
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        initialSave()
        ' On a validation failure the grids are not reloaded, so the user can correct the
        ' offending row.
        If saveFailed Then Exit Sub
        listLoad()
    End Sub

    ''' <summary>
    ''' Validates every grid row first and only then writes. A bad row aborts the save before any
    ''' database write. Rows with nothing new are skipped.
    ''' </summary>
    Private Sub initialSave()
        Dim notInsert As Boolean
        Dim chulSaveY As Boolean = False
        Dim saveList As New System.Collections.Generic.List(Of modPaymentBatchWork.snbRecord)
        saveFailed = False

        With sprInitial.Sheets(0)

            ' An empty grid is reported and leaves saveFailed False, so the caller still reloads.
            If .RowCount = 0 Then
                Msg("등록된 초기 미납금액이 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            ' Stays True through every early Exit Sub below and is cleared only after all writes
            ' are done.
            saveFailed = True

            Dim snbR As modPaymentBatchWork.snbRecord



            For Row As Integer = 0 To .RowCount - 1


                snbR = spreadToRecord(Row, notInsert)
                ' Unchanged stored rows and new rows with all amounts zero are skipped without
                ' validation.
                If notInsert Then Continue For

                ' Records that at least one row needs writing, which chooses between the saved
                ' message and the no-changes message.
                chulSaveY = True

                ' Val strips non-digits before the mask is applied. An impossible date such as
                ' month 13 fails IsDate.
                If Not IsDate(Format(Val(snbR.Fymd), "0000-00-00")) Then
                    Msg((Row + 1) & "줄 " & snbR.Suname & "님의 시작일자를 잘 못 입력하였습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                If Not IsDate(Format(Val(snbR.Lymd), "0000-00-00")) Then
                    Msg((Row + 1) & "줄 " & snbR.Suname & "님의 종료일자를 잘 못 입력하였습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                ' The three checks rely on yyyyMMdd string ordering: start and end must not be
                ' before admission, and start must not be after end.
                If Trim(snbR.Fymd) < Trim(snbR.Ibymd) Then
                    Msg((Row + 1) & "줄 " & snbR.Suname & "님의 시작일자가 입원일자보다 작습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                If Trim(snbR.Lymd) < Trim(snbR.Ibymd) Then
                    Msg((Row + 1) & "줄 " & snbR.Suname & "님의 종료일자가 입원일자보다 작습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                If Trim(snbR.Fymd) > Trim(snbR.Lymd) Then
                    Msg((Row + 1) & "줄 " & snbR.Suname & "님의 시작일자가 종료일자보다 큽니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                saveList.Add(snbR)


            Next

        End With


        ' Writes happen only after every row passed, in grid order.
        For Each saveR As modPaymentBatchWork.snbRecord In saveList
            snbTableAdd(saveR)
        Next
        saveFailed = False

        If chulSaveY = True Then
            Msg("저장 되었습니다.", MessageBoxButtons.OK, 1, "")
        Else
            Msg("변경된 사항이 없습니다.", MessageBoxButtons.OK, 1, "")
        End If
    End Sub

    ''' <summary>
    ''' Turns one sprInitial row into the record to save. Amounts and dates come from the edited
    ''' cells, and everything else comes from the record in the row's tag. notInsert tells the
    ''' caller to skip the row.
    ''' </summary>
    Private Function spreadToRecord(Row As Integer, ByRef notInsert As Boolean) As modPaymentBatchWork.snbRecord
        Dim snbR As modPaymentBatchWork.snbRecord = New modPaymentBatchWork.snbRecord(True)
        Dim snbO As modPaymentBatchWork.snbRecord = New modPaymentBatchWork.snbRecord(True)

        With sprInitial.Sheets(0)

            ' A row without a record tag yields a fresh empty record.
            If Not TypeOf .Cells(Row, 0).Tag Is modPaymentBatchWork.snbRecord Then Return snbR

            snbR = .Cells(Row, 0).Tag
            snbO = .Cells(Row, 0).Tag

            ' tVal converts the displayed text, including thousands separators or blank cells, to
            ' a number.
            snbR.snKumak = tVal(.Cells(Row, .Columns("진료비").Index).Value)
            snbR.careKumak = tVal(.Cells(Row, .Columns("간병비").Index).Value)
            snbR.daiperKumak = tVal(.Cells(Row, .Columns("기저귀").Index).Value)
            snbR.etcKumak = tVal(.Cells(Row, .Columns("기타금액").Index).Value)
            ' Removes the dashes shown in the grid to get back yyyyMMdd text, and doubles
            ' backslashes and single quotes before the text is placed in SQL.
            snbR.Fymd = Replace(Replace(Replace(.Cells(Row, .Columns("시작일자").Index).Value, "-", ""), "\", "\\"), "'", "''")
            snbR.Lymd = Replace(Replace(Replace(.Cells(Row, .Columns("종료일자").Index).Value, "-", ""), "\", "\\"), "'", "''")

            ' Blank or zero check flags are normalised to "0".
            If Val(snbR.Check) < 1 Then snbR.Check = "0"
            If Val(snbR.careCheck) < 1 Then snbR.careCheck = "0"
            snbR.Initial = "1"
            snbR.Kind = "1"

        End With

        notInsert = False

        ' Existing row: it is skipped when the registration date, all four amounts and both dates
        ' match the tagged values. Otherwise the balances are adjusted.
        If snbR.Auto > 0 Then
            If Trim(snbR.Ymd) = Trim(snbO.Ymd) And
               snbR.snKumak = snbO.snKumak And
               snbR.careKumak = snbO.careKumak And
               snbR.daiperKumak = snbO.daiperKumak And
               snbR.etcKumak = snbO.etcKumak And
               Trim(snbR.Fymd) = Trim(snbO.Fymd) And
               Trim(snbR.Lymd) = Trim(snbO.Lymd) Then

                notInsert = True

                Return snbR
            End If

            ' Each outstanding balance moves by the change in its amount, so payments already
            ' applied are preserved. For example, an old amount of 100,000 with 40,000 outstanding
            ' raised to 120,000 gives 60,000 outstanding.
            snbR.restKumak = snbO.restKumak + (snbR.snKumak - snbO.snKumak)
            snbR.careRest = snbO.careRest + (snbR.careKumak - snbO.careKumak)
            snbR.daiperRest = snbO.daiperRest + (snbR.daiperKumak - snbO.daiperKumak)
            snbR.etcRest = snbO.etcRest + (snbR.etcKumak - snbO.etcKumak)

            ' The flag becomes "2" when the treatment balance reaches zero and "1" when a settled
            ' row gets a balance again. For example, "2" with a new rest of 20,000 becomes "1".
            Select Case Trim(snbR.Check)
                Case "1"
                    If snbR.restKumak = 0 Then
                        snbR.Check = "2"
                    End If

                Case "2"
                    If snbR.restKumak <> 0 Then
                        snbR.Check = "1"
                    End If

                Case Else
                    If snbR.restKumak = 0 Then
                        snbR.Check = "2"
                    End If
            End Select

            ' Same rule for the care flag, driven by careRest instead of restKumak.
            Select Case Trim(snbR.careCheck)
                Case "1"
                    If snbR.careRest = 0 Then
                        snbR.careCheck = "2"
                    End If

                Case "2"
                    If snbR.careRest <> 0 Then
                        snbR.careCheck = "1"
                    End If

                Case Else
                    If snbR.careRest = 0 Then
                        snbR.careCheck = "2"
                    End If

            End Select

        Else
            ' A new row with all four amounts zero has nothing to register and is skipped.
            If snbR.snKumak = 0 And
                snbR.careKumak = 0 And
                snbR.daiperKumak = 0 And
                snbR.etcKumak = 0 Then

                notInsert = True

                Return snbR
            End If

            snbR.Check = "0"
            snbR.careCheck = "0"

            ' A new row has no payments yet, so each outstanding balance equals its full amount.
            snbR.restKumak = snbR.snKumak
            snbR.careRest = snbR.careKumak
            snbR.daiperRest = snbR.daiperKumak
            snbR.etcRest = snbR.etcKumak
        End If

        ' The care total is the sum of care, diaper and other amounts. Treatment cost is not part
        ' of it.
        snbR.careTotal = snbR.careKumak + snbR.daiperKumak + snbR.etcKumak

        Return snbR

    End Function

    ''' <summary>
    ''' Writes one record to snbatch. A nonzero Auto updates that row's flags, dates, amounts and
    ''' balances. Otherwise all columns are written with REPLACE INTO. The change is logged either
    ''' way.
    ''' </summary>
    Private Sub snbTableAdd(snbR As modPaymentBatchWork.snbRecord)

        Dim strSql As String
        Dim logKind As SaveLogKind = SaveLogKind.Insert

        If snbR.Auto <> 0 Then
            logKind = SaveLogKind.Update
            strSql = " UPDATE snbatch SET "
            strSql += " snb_check = '" & snbR.Check & "', "
            strSql += " snb_carecheck = '" & snbR.careCheck & "', "

            strSql += " snb_ymd = '" & snbR.Ymd & "', "
            strSql += " snb_fymd = '" & snbR.Fymd & "', "
            strSql += " snb_lymd = '" & snbR.Lymd & "', "
            strSql += " snb_snkumak = " & snbR.snKumak & ", "
            strSql += " snb_restkumak = " & snbR.restKumak & ", "
            strSql += " snb_carekumak = " & snbR.careKumak & ", "
            strSql += " snb_daiperkumak = " & snbR.daiperKumak & ", "
            strSql += " snb_etckumak = " & snbR.etcKumak & ", "
            strSql += " snb_caretotal = " & snbR.careTotal & ", "
            strSql += " snb_carerest = " & snbR.careRest & ", "
            strSql += " snb_daiperrest = " & snbR.daiperRest & ", "
            strSql += " snb_etcrest = " & snbR.etcRest & " "
            strSql += " WHERE snb_auto = " & snbR.Auto & " "
            My_EXECUTE(myCon, strSql, WSREC.DBDir)

        Else
            'Insert
            strSql = " REPLACE INTO snbatch "
            strSql += " ( snb_auto, snb_itauto, snb_initial, snb_check, snb_carecheck, snb_saup, snb_weibgu, snb_chart, snb_yuhyung, snb_jinchal, snb_ymd, snb_ibymd, snb_ym, snb_fymd, "
            strSql += " snb_lymd, snb_suname, snb_sex, snb_age, snb_bscode, snb_gonghyu, snb_kwamok, snb_drgcode, snb_jongbl, snb_ilsu, snb_chongkumak, snb_chungkumak, snb_bonkumak, "
            strSql += " snb_bigupkumak, snb_jangkumak, snb_jiwonkumak, snb_pregkumak, snb_pregbigup, snb_daebulkumak, snb_sangkumak, snb_all100, snb_chong, snb_bchung, snb_achong, "
            strSql += " snb_bchong, snb_drugmargin, snb_schong, snb_bbonkumak, snb_duty, snb_chamgo, snb_dc, snb_inuser, snb_dcuser, snb_indate, snb_dcdate, snb_kind, snb_engagekumak, "
            strSql += " snb_calday, snb_snday, snb_carekumak, snb_daiperkumak, snb_etckumak, snb_snkumak, snb_restkumak, snb_caretotal, snb_carerest, snb_daiperrest, snb_etcrest, "
            strSql += " snb_guardianname, snb_guardiantel, snb_guardianname2, snb_guardiantel2, snb_baseengagekumak, snb_baseengagedaykumak, snb_basecarekumak, snb_basecaredaykumak, "
            strSql += " snb_basedaiperkumak, snb_basedaiperdaykumak, snb_baseetckumak, snb_baseetcdaykumak, snb_etc1, snb_etc2, snb_etc3, snb_etc4, snb_etc5 ) "

            strSql += " VALUES ( "
            ' Insert user is pUsrR.ID, cancel user and cancel date are empty, and the insert
            ' timestamp comes from the database clock as yyyyMMddHHmmss.
            strSql += " " & snbR.Auto & ", " & snbR.itAuto & ", '" & snbR.Initial & "', '" & snbR.Check & "', '" & snbR.careCheck & "', '" & snbR.Saup & "', '" & snbR.Weibgu & "', '" & snbR.Chart & "', '" & snbR.Yuhyung & "', " +
                     " '" & snbR.Jinchal & "', '" & snbR.Ymd & "', '" & snbR.Ibymd & "', " & snbR.Ym & ", '" & snbR.Fymd & "', '" & snbR.Lymd & "', '" & snbR.Suname & "', '" & snbR.Sex & "', '" & snbR.Age & "', " +
                     " '" & snbR.bsCode & "', '" & snbR.Gonghyu & "', '" & snbR.Kwamok & "', '" & snbR.drgCode & "', '" & snbR.Jongbl & "', " & snbR.Ilsu & ", " & snbR.chongKumak & ", " & snbR.chungKumak & ", " +
                     " " & snbR.bonKumak & ", " & snbR.bigupKumak & ", " & snbR.jangKumak & ", " & snbR.jiwonKumak & ", " & snbR.pregKumak & ", " & snbR.pregBigup & ", " & snbR.daebulKumak & ", " & snbR.sangKumak & ", " +
                     " " & snbR.all100 & ", " & snbR.Chong & ", " & snbR.bChung & ", " & snbR.aChong & ", " & snbR.bChong & ", " & snbR.drugMargin & ", " & snbR.sChong & ", " & snbR.bbonKumak & ", '" & snbR.Duty & "', " +
                     " '" & snbR.Chamgo & "', '" & snbR.Dc & "', '" & pUsrR.ID & "', '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '" & snbR.Kind & "', " & snbR.engageKumak & ", '" & snbR.calDay & "', " +
                     " '" & snbR.snDay & "', " & snbR.careKumak & ", " & snbR.daiperKumak & ", " & snbR.etcKumak & ", " & snbR.snKumak & ", " & snbR.restKumak & ", " & snbR.careTotal & ", " & snbR.careRest & ", " +
                     " " & snbR.daiperRest & ", " & snbR.etcRest & ", '" & snbR.guardianName & "', '" & snbR.guardianTel & "', '" & snbR.guardianName2 & "', '" & snbR.guardianTel2 & "', " +
                     " " & snbR.baseEngageKumak & ", " & snbR.baseEngageDayKumak & ", " & snbR.baseCareKumak & ", " & snbR.baseCareDayKumak & ", " & snbR.baseDaiperKumak & ", " & snbR.baseDaiperDayKumak & ", " +
                     " " & snbR.baseEtcKumak & ", " & snbR.baseEtcDayKumak & ", '" & snbR.Etc1 & "', '" & snbR.Etc2 & "', '" & snbR.Etc3 & "', '" & snbR.Etc4 & "', '" & snbR.Etc5 & "' ) "

            My_EXECUTE(myCon, strSql, WSREC.DBDir, snbR.Auto)
        End If

        ' The log entry names the table and a filter on snb_auto, using snbR.Auto as it stands
        ' after the write call.
        CsLog.Save(WSREC.DBDir, "snbatch", logKind, pUsrR.ID, String.Format("AND snb_auto = {0}", snbR.Auto))

    End Sub

#End Region


    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim Tdate As String = Format(Date.Now, "yyyy-MM-dd")

        ' Title and body fonts are written as Spread print-header codes.
        Dim TFont As String = "/fn""돋움""/fz""20""/fb0/fi0/fu0/fk0/fs1"
        Dim BFont As String = "/fn""돋움""/fz""10""/fb0/fi0/fu0/fk0/fs2"

        ' Header is the centred title, followed by blank lines.
        Dim Header As String = "/c" & TFont & "환자별 초기 미납금액/n /n "
        ' Footer shows the print date on the left and the page number on the right.
        Dim Footer As String = "/l" & BFont & "출력일자 : " & Tdate & "/r#Page : /p/n "

        ' Prints only the registration grid, with column and row headers shown.
        SpreadPrint(sprInitial, 0, Header, Footer, True, FarPoint.Win.Spread.PrintHeader.Show, FarPoint.Win.Spread.PrintHeader.Show)
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' Exports the registration grid to Excel under the given file name.
        SaveExcel("환자별초기미납금액", sprInitial, True)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Enter moves one cell right across the first three amount columns. From the last amount
    ''' column it moves to the first amount column of the next row, and on the last row it stays
    ''' put. This relies on the amount columns being adjacent and in this order.
    ''' </summary>
    Private Sub sprInitial_DialogKey(sender As Object, e As FarPoint.Win.Spread.DialogKeyEventArgs) Handles sprInitial.DialogKey
        If e.KeyCode = Keys.Enter Then
            With sprInitial.Sheets(0)

                Dim SelCol As Integer = .ActiveColumnIndex

                If SelCol = .Columns("진료비").Index _
                    OrElse SelCol = .Columns("간병비").Index _
                    OrElse SelCol = .Columns("기저귀").Index Then

                    .SetActiveCell(.ActiveRowIndex, .ActiveColumnIndex + 1)

                ElseIf SelCol = .Columns("기타금액").Index Then

                    If .ActiveRowIndex = .RowCount - 1 Then Exit Sub

                    .SetActiveCell(.ActiveRowIndex + 1, .Columns("진료비").Index)

                End If

            End With
        End If

    End Sub

    Private Sub sprInitial_KeyDown(sender As Object, e As KeyEventArgs) Handles sprInitial.KeyDown
        If e.KeyCode = Keys.Delete Then
            With sprInitial.Sheets(0)
                If .RowCount = 0 Then Exit Sub

                If e.KeyCode = Keys.Delete Then

                    ' Only rows whose tag is a record can be deleted.
                    If Not TypeOf .Cells(.ActiveRowIndex, 0).Tag Is modPaymentBatchWork.snbRecord Then Exit Sub

                    Dim snbR As modPaymentBatchWork.snbRecord
                    snbR = .Cells(.ActiveRowIndex, 0).Tag

                    ' Answering No leaves both the grid and the database untouched.
                    If Msg(snbR.Suname & "님의 초기미납등록을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

                    ' Only stored rows touch the database. A row added but not saved is just
                    ' removed from the grid.
                    If snbR.Auto > 0 Then
                        Dim chkSnblSunap As Double = modPaymentBatchWork.snblSunapKumakSeek(snbR.Auto, False)

                        ' A registration with any recorded payment cannot be cancelled.
                        If chkSnblSunap > 0 Then
                            Msg(snbR.Suname & "님의 계산내역은 취소할 수 없습니다.!!" & vbCrLf & " 수납된 금액이 존재합니다.!!", MessageBoxButtons.OK, 1, "")
                            Exit Sub
                        End If

                        ' Cancellation is a soft delete that sets snb_dc to '1', the user and a
                        ' timestamp. All the queries above filter such rows out.
                        Dim strSql As String = " UPDATE snbatch SET "
                        strSql += " snb_dc = '1', "
                        strSql += " snb_dcuser = '" & pUsrR.ID & "', "
                        strSql += " snb_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
                        strSql += " WHERE snb_auto = " & snbR.Auto & " "
                        My_EXECUTE(myCon, strSql, WSREC.DBDir)

                        CsLog.Save(WSREC.DBDir, "snbatch", SaveLogKind.Delete, pUsrR.ID, String.Format("AND snb_auto = {0}", snbR.Auto))

                    End If

                    ' Removes the active row after either path.
                    .RemoveRows(.ActiveRowIndex, 1)
                End If

            End With
        End If
    End Sub

    Private Sub sprInitial_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprInitial.CellClick
        With sprInitial.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            SpreadSort(sender, e)
            ' Only a right-click on a header sorts the grid and opens the search box. Other clicks
            ' go only through SpreadSort.
            If e.ColumnHeader And e.Button = Windows.Forms.MouseButtons.Right Then
                With sprInitial.Sheets(0)
                    .SortRows(e.Column, True, False)
                    SprSearchShow(sprInitial, sprList.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Text)
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' With Setup251 set to Y, all care, diaper and other amount columns and the care check column
    ''' are hidden, leaving only treatment-cost columns. Otherwise every column stays visible.
    ''' </summary>
    Private Sub CheckCare()
        If UCase(WSREC.Setup251) = "Y" Then
            With sprInitial.Sheets(0)
                ' Hides the range of columns from 간병비 to 기타금액, so these columns must stay
                ' contiguous in the sheet layout.
                .Columns(.Columns("간병비").Index, .Columns("기타금액").Index).Visible = False
                .Columns("케어체크").Visible = False
                .Columns(.Columns("간병비(등록)").Index, .Columns("기타금액(등록)").Index).Visible = False
                .Columns(.Columns("간병비미납금액").Index, .Columns("기타미납금액").Index).Visible = False
            End With
        Else

        End If
    End Sub
End Class

' Runs the diagnosis grid, the memo grid of reference notes, the inpatient and discharged patient
' lists and the visit date picker of the trust treatment form. It also copies an earlier visit's
' diagnoses and treatments forward. The current patient lives in the shared ttlR record. A list
' double-click or a date change clears the form, rebuilds ttlR and reloads it, and memo and
' history rows take their chart, date and record id from it. Rows in both grids carry an Auto
' column: deleting a row with a positive Auto hides it, and any other row is removed.
Imports pelnodexCalculateStructure.clsTrustCalculate
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports pelnodexVarSetup.clsVarSetup
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient

Partial Public Class frmTrustTreatment
    Inherits OfficeForm

#Region "진단명 스프레드"
    ''' <summary>
    ''' Moves the cursor through a diagnosis row on Enter. Columns are found by header tag through
    ''' CI, so the jumps follow the tags rather than fixed positions. Code, date, injury flag and
    ''' special symbol are read once, before the column switch, for the special-symbol branch.
    ''' </summary>
    Private Sub sprDisease_KeyDown(sender As Object, e As KeyEventArgs) Handles sprDisease.KeyDown
        Dim sheet = sprDisease.ActiveSheet
        Dim aRow = sheet.ActiveRowIndex
        Dim aCol = sheet.ActiveColumnIndex

        Dim CI = Function(ColHeaderTag As String) sheet.Columns(ColHeaderTag).Index

        Select Case e.KeyCode
            Case Keys.Enter
                Dim Code As String = UCase(sheet.Cells(aRow, CI("코드")).Value)
                ' Dashes are stripped so a shown date becomes plain digits; below, the injury flag
                ' is cut to one character and the special symbol to four.
                Dim ymd = Replace(sheet.Cells(aRow, CI("개시일자")).Text, "-", "")
                Dim Sang = Strings.Left(Trim(sheet.Cells(aRow, CI("상해외인")).Value), 1)
                Dim [Char] = Strings.Left(Trim(sheet.Cells(aRow, CI("특정기호")).Value), 4)

                Select Case aCol
                    Case CI("코드")   '코드칼럼
                        sheet.Cells(aRow, CI("코드")).Value = UCase(Code)
                        If Trim(Code) <> "" Then
                            Dim Myung As String : Myung = Trim(sheet.Cells(aRow, CI("명칭")).Value)
                            If Trim(Myung) <> "" Then
                                diseaseInsert(Code, aRow, False, "")
                            Else
                                diseaseInsert(Code, aRow, False, "")
                            End If

                            ' The code is read again after diseaseInsert so the choice uses what
                            ' the cell holds once the lookup has run; if it is empty the cursor
                            ' stays on the code column.
                            Code = UCase(sheet.Cells(aRow, CI("코드")).Value)
                            If Trim(Code) = "" Then
                                sheet.SetActiveCell(aRow, CI("코드"))
                            Else
                                ' If the name cell is a combo box, Alt+Down is sent to open its
                                ' list for a pick; otherwise the cursor skips straight to the P
                                ' column.
                                If Not sheet.Cells(aRow, CI("명칭")).CellType Is Nothing AndAlso TypeOf sheet.Cells(aRow, CI("명칭")).CellType Is ComboBoxCellType Then
                                    sheet.SetActiveCell(aRow, CI("명칭"))
                                    SendKeys.Send("%{Down}")
                                Else
                                    sheet.SetActiveCell(aRow, CI("P"))
                                End If
                            End If
                        End If
                    Case CI("명칭"), CI("P")   '명칭칼럼,P칼럼
                        sheet.SetActiveCell(aRow, aCol + 1)
                    Case CI("개시일자"), CI("결과"), CI("상해외인")
                        sheet.SetActiveCell(aRow, CI("특정기호"))
                    Case CI("과목")
                        ' Val then Format pads the subject to two digits, so 3 becomes 03; text
                        ' that is not a number gives Val 0 and becomes 00.
                        sheet.Cells(aRow, CI("과목")).Value = Format(Val(sheet.Cells(aRow, CI("과목")).Value), "00")
                        sheet.SetActiveCell(aRow, aCol + 1)
                    Case CI("특정기호")
                        ' The last column commits the row through skLeaveRow. When the next row
                        ' would be past the end, the grid grows by 100 rows, so the move to the
                        ' next row's first column always has a row to land on.
                        skLeaveRow(Code, aRow, ymd, [Char], Sang)
                        If aRow + 1 >= sheet.RowCount Then
                            sheet.RowCount += 100
                        End If
                        sheet.SetActiveCell(aRow + 1, 0)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Commits a diagnosis row through skLeaveRow only when the cursor leaves for another row and
    ''' both code and start date are filled. Moves within the row do nothing, since the two column
    ''' cases are empty.
    ''' </summary>
    Private Sub sprDisease_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles sprDisease.LeaveCell
        With sprDisease.Sheets(0)
            Dim ColIn = Function(ColHeaderTag As String) sprDisease.Sheets(0).Columns(ColHeaderTag).Index
            Select Case e.Column
                Case ColIn("과목")
                Case ColIn("특정기호")
            End Select

            If e.Row <> e.NewRow Then
                Dim Code = UCase(Trim(.Cells(e.Row, ColIn("코드")).Value))
                Dim ymd = Replace(.Cells(e.Row, ColIn("개시일자")).Text, "-", "")
                If Code = "" Or ymd = "" Then
                Else
                    Dim Sang = Strings.Left(Trim(.Cells(e.Row, ColIn("상해외인")).Value), 1)
                    Dim [Char] = Strings.Left(Trim(.Cells(e.Row, ColIn("특정기호")).Value), 4)
                    skLeaveRow(Code, e.Row, ymd, [Char], Sang)
                End If
            End If
        End With
    End Sub
    Private Sub sprDisease_TextTipFetch(sender As Object, e As TextTipFetchEventArgs) Handles sprDisease.TextTipFetch
        With sprDisease
            ' Tooltips show only over data cells of the name column on the first sheet; header
            ' cells and other columns get none.
            If .ActiveSheetIndex = 0 AndAlso e.Column = .Sheets(0).Columns("명칭").Index And e.ColumnHeader = False Then
                e.ShowTip = True
            Else
                e.ShowTip = False
            End If
        End With
    End Sub
#End Region

#Region "진단명행삭제,전체삭제"
    Private Sub mnuSkDelete_Click(sender As Object, e As EventArgs) Handles mnuSkDelete.Click
        ' Deleting needs aDelete to be 1 on the user record; anyone else gets the message and
        ' nothing changes.
        If Trim(nusrR.aDelete) <> "1" Then
            Msg(nusrR.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        With sprDisease.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            ' A row counts as part of the block when its cell in the active column is selected, so
            ' a selection that misses that column picks up no rows.
            If IsBlockedSpread(sprDisease, 0) = True Then
                Dim arList As New List(Of Integer)()
                For n = 0 To .RowCount - 1
                    If .IsSelected(n, .ActiveColumnIndex) = True Then
                        arList.Add(n)
                    End If
                Next n

                ' Indexes were all collected in ascending order before any deletion. Processing
                ' them from the last one keeps earlier indexes valid whether a row is removed or hidden.
                ' For selected rows 3 and 5, the calls go to row 5 and then row 3.
                For n = arList.Count - 1 To 0 Step -1
                    skOneDelete(arList(n))
                Next
            Else
                ' Without a block selection, only the active row is deleted.
                skOneDelete(.ActiveRowIndex)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Deletes one diagnosis row. A numeric Auto above 0 marks a stored row, which is only hidden
    ''' and so stays in the grid. A blank or non-numeric Auto counts as 0, and that row is removed
    ''' outright, shifting the rows below it up by one.
    ''' </summary>
    Private Sub skOneDelete(Row As Integer)
        With sprDisease.Sheets(0)
            Dim Auto As Double
            Dim ColIn = Function(ColHeaderTag As String) .Columns(ColHeaderTag).Index
            Auto = 0
            If IsNumeric(.Cells(Row, ColIn("Auto")).Value) Then
                Auto = .Cells(Row, ColIn("Auto")).Value
            End If
            If Auto > 0 Then
                .Rows(Row).Visible = False
            Else
                .RemoveRows(Row, 1)
            End If
        End With
    End Sub
    Private Sub mnuSkAllDelete_Click(sender As Object, e As EventArgs) Handles mnuSkAllDelete.Click
        With sprDisease.Sheets(0)
            ' Saved rows are hidden (the save deletes them) and the others removed, from the bottom up;
            ' then the grid is padded back to 100 rows.
            For r As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) To 0 Step -1
                skOneDelete(r)
            Next
            If .RowCount < 100 Then .RowCount = 100
        End With
    End Sub
#End Region

#Region "진단명수진자검색 DoubleClick"
    ''' <summary>
    ''' A code picked in the disease search control goes to diseaseInsert with row -1 instead of a
    ''' grid row; a blank code is ignored.
    ''' </summary>
    Private Sub uctlSkSeek_CellDoubleClick(sk As pelnodexControls.UserSkSearch.skStruct) Handles uctlSkSeek.CellDoubleClick
        If Trim(sk.Code) = "" Then Exit Sub
        diseaseInsert(sk.Code, -1, False, "")
    End Sub
#End Region

#Region "진료일"
    ''' <summary>
    ''' Reloads the selected patient for the newly picked date, then refreshes the lists. Changes
    ''' raised before the form has finished loading are ignored.
    ''' </summary>
    Private Sub dtpYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtpYmd.ValueChanged
        If formLoaded = False Then Exit Sub
        If Trim(ttlR.Chart) = "" Then
        Else
            Dim tlR As trustListRecord = ttlR
            With tlR
                ' Auto is set to 0 and Ymd to the picked date as yyyyMMdd before the form is
                ' cleared and trustChartDateLoad runs with the copy.
                .Auto = 0
                .Ymd = Format(dtpYmd.Value, "yyyyMMdd")
                trustClear()
                trustChartDateLoad(tlR)
            End With
        End If
        ' The lists reload even when no patient is selected.
        listLoad()
    End Sub
#End Region

#Region "입원환자 리스트 입원일자"
    ''' <summary>
    ''' Looks in ich for rows with the same chart, admission date and type whose start date is on or
    ''' before Ymd. Sorting ascending makes the earliest such start date win, with ties ordered by
    ''' ch_jabo. With no row, or a blank value, Ymd itself is returned.
    ''' </summary>
    Private Function ichStartymdSeek(Chart As String, Ibymd As String, Yuhyung As String, Ymd As String) As String
        ichStartymdSeek = ""
        Dim sSql = " SELECT ch_startymd FROM ich "
        sSql = sSql & " WHERE ch_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        sSql = sSql & " AND ch_ibymd = '" & MySqlHelper.EscapeString(Ibymd & "") & "' "
        sSql = sSql & " AND ch_yuhyung = '" & MySqlHelper.EscapeString(Yuhyung & "") & "' "
        sSql = sSql & " AND ch_startymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        sSql = sSql & " ORDER BY ch_startymd ASC, ch_jabo ASC "
        Dim dt As DataTable = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            ichStartymdSeek = Trim(dt.Rows(0)("ch_startymd") & "")
        End If
        dt.Dispose() : dt = Nothing
        If Trim(ichStartymdSeek) = "" Then ichStartymdSeek = Ymd
    End Function
#End Region

#Region "입원환자리스트 스프레드 이벤트"
    ''' <summary>
    ''' Only header clicks act here. A right-click sorts the column ascending and opens the column
    ''' search box; any other button is passed to SpreadSort.
    ''' </summary>
    Private Sub sprIbwonList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprIbwonList.CellClick
        If e.ColumnHeader = False Then Exit Sub
        With sprIbwonList.Sheets(0)
            If e.Button = MouseButtons.Right Then
                Dim colName = .ColumnHeader.Cells(0, e.Column).Text
                .SortRows(e.Column, True, False)
                SprSearchShow(sprIbwonList, 0, e.Column, colName)
            Else
                SpreadSort(sprIbwonList, e)
            End If
        End With
    End Sub
#End Region
#Region "입원환자리스트 더블클릭"
    Private Sub sprIbwonList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprIbwonList.CellDoubleClick
        If (e.ColumnHeader) Then Exit Sub

        ' The form is cleared before the row is read, so a row without a chart number leaves the
        ' form empty.
        trustClear()
        ttlR = listSpreadToStucture(sprIbwonList, 0, e.Row)
        If Trim(ttlR.Chart) = "" Then Exit Sub
        trustChartLoad(ttlR)
    End Sub
#End Region

#Region "퇴원환자리스트 스프레드 이벤트"
    Private Sub sprEndList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprEndList.CellClick
        If e.ColumnHeader = False Then Exit Sub
        With sprEndList.Sheets(0)
            If e.Button = MouseButtons.Right Then
                Dim colName = .ColumnHeader.Cells(0, e.Column).Text
                .SortRows(e.Column, True, False)
                SprSearchShow(sprEndList, 0, e.Column, colName)
            Else
                SpreadSort(sprEndList, e)
            End If
        End With
    End Sub
#End Region
#Region "퇴원환자리스트 더블클릭"
    Private Sub sprEndList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprEndList.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        ' Same flow as the inpatient list: clear first, then load only when the row yields a chart
        ' number.
        trustClear()
        ttlR = listSpreadToStucture(sprEndList, 0, e.Row)
        If Trim(ttlR.Chart) = "" Then Exit Sub
        trustChartLoad(ttlR)
    End Sub
#End Region

    ''' <summary>
    ''' Builds a trustListRecord from one list row. A blank chart returns an initialized record,
    ''' which callers test by its Chart. Auto 0 means no stored record, so fields come from the
    ''' cells and the date from the picker. Otherwise the stored record is read by its Auto.
    ''' </summary>
    Private Function listSpreadToStucture(sprList As FpSpread, nSheet As Integer, Row As Integer) As trustListRecord
        With sprList.Sheets(nSheet)
            Dim ttlR As New trustListRecord
            Dim spAuto As Double = 0
            Dim spChart = ""
            ttlR.Initialize()
            Dim ColIn = Function(ColTag As String) .Columns(ColTag).Index
            spChart = Trim(.Cells(Row, ColIn("차트번호")).Value)
            If Trim(spChart) = "" Then Return ttlR
            spAuto = 0
            If IsNumeric(.Cells(Row, ColIn("Auto")).Value) Then
                spAuto = .Cells(Row, ColIn("Auto")).Value
            End If

            If spAuto = 0 Then
                ttlR.Initialize()
                ttlR.Saup = .Cells(Row, ColIn("사업")).Value
                ttlR.Chart = spChart
                ttlR.Yuhyung = .Cells(Row, ColIn("유형")).Value
                ttlR.Jinchal = .Cells(Row, ColIn("진찰")).Value
                ttlR.Suname = .Cells(Row, ColIn("수진자명")).Value
                ttlR.Sex = .Cells(Row, ColIn("성")).Value
                ttlR.Age = .Cells(Row, ColIn("나이")).Value
                ttlR.Ibymd = Replace(.Cells(Row, ColIn("입원일자")).Value, "-", "")
                ttlR.bsCode = Replace(.Cells(Row, ColIn("병실")).Value, "/", "")
                ' Saup and Jinchal are set again with dashes removed, replacing the raw values
                ' above; a business cell of 12-3 ends up as 123.
                ttlR.Saup = Replace(.Cells(Row, ColIn("사업")).Value, "-", "")
                ttlR.Jinchal = Replace(.Cells(Row, ColIn("진찰")).Value, "-", "")
                ttlR.Ymd = Format(dtpYmd.Value, "yyyyMMdd")
            Else
                ttlR = tlReadFromAuto(spAuto)
            End If
            Return ttlR
        End With
    End Function

    ''' <summary>
    ''' Adds or overwrites one memo row for the current patient; a blank code adds nothing. Chart,
    ''' date and record id come from ttlR, and jyDup becomes the row's sequence number. When prevRow
    ''' names a grid row, that row's Auto is carried over, so an edited stored memo keeps its id.
    ''' </summary>
    Private Sub memoInsert(spGubun As String, spCode As String, spChamgo As String, Optional ysCode As String = "", Optional jyDup As Integer = 0, Optional prevRow As Integer = -1)
        With ttlR
            Dim otmR As New trustMemoRecord
            If Trim(spCode) = "" Then Exit Sub
            otmR.Initialize()
            otmR.tlAuto = .Auto
            otmR.Chart = .Chart
            otmR.Ymd = .Ymd
            otmR.Dup = 0
            otmR.spGubun = spGubun
            otmR.spCode = spCode
            otmR.ysCode = ysCode
            otmR.Seq = jyDup '순번
            otmR.Chamgo = spChamgo '참고사항
            If prevRow >= 0 Then otmR.Auto = NumericV(sprMemo.Sheets(0).Cells(prevRow, sprMemo.Sheets(0).Columns("Auto").Index), 0)

            memoSpreadInsert(otmR, prevRow)
        End With
    End Sub
    ''' <summary>
    ''' Writes a memo record into a grid row. Row -1 appends after the last row holding data, and
    ''' RowCount grows to fit. With data through row 4, the memo goes to row 5 and RowCount becomes
    ''' at least 6.
    ''' </summary>
    Private Sub memoSpreadInsert(otmR As trustMemoRecord, Optional Row As Integer = -1)
        With sprMemo.Sheets(0)
            Dim ColIn = Function(ColTag As String) .Columns(ColTag).Index
            If Row < 0 Then Row = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            If .RowCount < Row + 1 Then
                .RowCount = Row + 1
            End If
            ' Gubun 2 shows as 진료내역참고 and any other value as 명세서참고; the raw gubun goes into the
            ' cell Tag, which the double-click handler reads back.
            .Cells(Row, ColIn("구분")).Value = If(Trim(otmR.spGubun) = "2", "진료내역참고", "명세서참고")
            .Cells(Row, ColIn("구분")).Tag = otmR.spGubun
            .Cells(Row, ColIn("코드")).Value = otmR.spCode
            .Cells(Row, ColIn("참고사항")).Value = otmR.Chamgo
            .Cells(Row, ColIn("약수가코드")).Value = otmR.ysCode
            .Cells(Row, ColIn("약수가명칭")).Value = otmR.ysMyung
            .Cells(Row, ColIn("순번")).Value = otmR.Seq
            .Cells(Row, ColIn("User")).Value = otmR.inUser
            .Cells(Row, ColIn("tlAuto")).Value = otmR.tlAuto
            .Cells(Row, ColIn("Auto")).Value = otmR.Auto
        End With
    End Sub
#Region "참고사항"
    Private Sub btnChamgo_Click(sender As Object, e As EventArgs) Handles btnChamgo.Click
        If Trim(ttlR.Chart) = "" Then
            Msg("환자를 선택하시고 작업하세요!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        ' Opens the note dialog for a new entry: gubun 1, empty code and text, sequence 0 and row
        ' -1.
        chamgoShow("1", "", 0, "", "", "", -1)
    End Sub

    ''' <summary>
    ''' Reopens the note dialog filled from the clicked row and passes the row index along. The
    ''' gubun is taken from the cell Tag, not from the text shown.
    ''' </summary>
    Private Sub sprMemo_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprMemo.CellDoubleClick
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub
        With sprMemo.ActiveSheet
            Dim ColIn = Function(ColHeaderTag As String) .Columns(ColHeaderTag).Index
            Dim spGubun As String = .Cells(e.Row, ColIn("구분")).Tag
            Dim spCode As String = Trim(.Cells(e.Row, ColIn("코드")).Value)
            Dim spChamgo As String = Trim(.Cells(e.Row, ColIn("참고사항")).Value)
            Dim ysCode As String = Trim(.Cells(e.Row, ColIn("약수가코드")).Value)
            Dim ysMyung As String = Trim(.Cells(e.Row, ColIn("약수가명칭")).Value)
            Dim Seq As String = Val(Trim(.Cells(e.Row, ColIn("순번")).Value))
            chamgoShow(spGubun, ysCode, Seq, ysMyung, spCode, spChamgo, e.Row)
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Follows the same rule as skOneDelete for the memo grid: a row with a positive Auto is
    ''' hidden, and any other row is removed.
    ''' </summary>
    Private Sub memoOneDelete(Row As Integer)
        With sprMemo.Sheets(0)
            Dim Auto As Double
            Dim ColIn = Function(ColHeaderTag As String) .Columns(ColHeaderTag).Index
            Auto = 0
            If IsNumeric(.Cells(Row, ColIn("Auto")).Value) Then
                Auto = .Cells(Row, ColIn("Auto")).Value
            End If
            If Auto > 0 Then
                .Rows(Row).Visible = False
            Else
                .RemoveRows(Row, 1)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Delete acts on the active memo row only, after the same aDelete check as the diagnosis menu.
    ''' </summary>
    Private Sub sprMemo_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprMemo.DialogKey
        With sprMemo.ActiveSheet
            Dim rowIndex = .ActiveRowIndex
            Dim colIndex = .ActiveColumnIndex
            Dim ColIn = Function(ColHeaderTag As String) .Columns(ColHeaderTag).Index
            Select Case e.KeyCode
                Case Keys.Delete
                    If Trim(nusrR.aDelete) <> "1" Then
                        MsgBox(modBill.CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
                    Else
                        memoOneDelete(rowIndex)
                    End If
            End Select
        End With
    End Sub
    Private Sub sprMemo_KeyDown(sender As Object, e As KeyEventArgs) Handles sprMemo.KeyDown
    End Sub

    ''' <summary>
    ''' Copies the treatments stored under record tlAuto on date Ymd for the current chart into the
    ''' treatment grid as new rows, in dup order. Rows with tt_dc 1 are skipped. Returns False when
    ''' nothing matches and True after copying.
    ''' </summary>
    Private Function historyTreatmentRepeat(tlAuto As Double, Ymd As String, dpGubun As String, dpCode As String, dpYoyangkiho As String)

        Dim sSql As String = " SELECT * FROM trusttreatment "
        sSql &= vbCrLf & "LEFT OUTER JOIN ys ON ys_code = tt_yscode  "
        ' For each code, the jk join takes the row with the latest jk_ymd not after Ymd, so the
        ' rates come from the entry in effect on that date.
        sSql &= vbCrLf & "LEFT OUTER JOIN jk ON jk_code = tt_yscode AND jk_ymd = ( SELECT jk_ymd FROM jk WHERE jk_code = tt_yscode AND jk_ymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' ORDER BY jk_ymd DESC LIMIT 1 )  "
        sSql &= vbCrLf & "WHERE tt_tlauto = " & tlAuto & " "
        sSql &= vbCrLf & "AND tt_chart = '" & MySqlHelper.EscapeString(ttlR.Chart & "") & "' "
        sSql &= vbCrLf & "AND tt_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        sSql &= vbCrLf & "AND tt_dc <> '1' "
        sSql &= vbCrLf & "ORDER BY tt_dup ASC "
        Dim dt As DataTable = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            Return False
        End If

        For Each dr As System.Data.DataRow In dt.Rows
            Dim ttR As trustTreatmentRecord = ttReadFromDr(dr)
            ttR.Yakgu = Trim(dr("ys_yakgu") & "")
            ' The rate column follows the patient type: 07 uses jk_jbgasan, 08 uses jk_sjgasan,
            ' and all others use jk_bogasan.
            Select Case ttlR.Yuhyung
                Case "07"
                    ttR.Gasan = Trim(dr("jk_jbgasan") & "")
                Case "08"
                    ttR.Gasan = Trim(dr("jk_sjgasan") & "")
                Case Else
                    ttR.Gasan = Trim(dr("jk_bogasan") & "")
            End Select
            ' Ilto keeps the copied dose; baseIlto is the code's own (ys_ilto), 1 when not numeric.
            ttR.baseIlto = 1
            If IsNumeric(Trim(dr("ys_ilto") & "")) Then
                ttR.baseIlto = Trim(dr("ys_ilto") & "")
            End If
            ' Zeroing Auto, tlAuto and Dup makes each copy a new row. Sequence numbers continue
            ' from ttlR.ttSeq: with ttSeq at 5 and three rows, the copies get 6, 7 and 8, and
            ' ttSeq ends at 8.
            ttR.Auto = 0
            ttR.tlAuto = 0
            ttR.Dup = 0
            ttlR.ttSeq += 1 : ttR.Seq = ttlR.ttSeq
            ' The dp fields from the arguments are stamped on every copied row.
            ttR.dpGubun = dpGubun
            ttR.dpCode = dpCode
            ttR.dpYoyangkiho = dpYoyangkiho

            treatmentSpreadInsert(ttR, -1)
        Next
        dt.Dispose() : dt = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Copies the diagnoses stored under record tlAuto on date Ymd for the current chart into the
    ''' diagnosis grid, in dup order, skipping td_dc 1. Ids are zeroed so each row is new, and
    ''' docKind and docMeonheo come from the current record rather than the copied one. Returns
    ''' False when nothing matches.
    ''' </summary>
    Private Function historyDiseaseRepeat(tlAuto As Double, Ymd As String)
        Dim sSql As String = " SELECT * FROM trustdisease "
        sSql &= " WHERE td_tlauto = " & tlAuto & " "
        sSql &= " AND td_chart = '" & MySqlHelper.EscapeString(ttlR.Chart & "") & "' "
        sSql &= " AND td_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        sSql &= " AND td_dc <> '1' "
        sSql &= " ORDER BY td_dup ASC "
        Dim dt As DataTable = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            Return False
        End If
        For Each dr As System.Data.DataRow In dt.Rows
            Dim tdR As trustDiseaseRecord = tdReadFromDr(dr)
            tdR.Auto = 0
            tdR.tlAuto = 0
            tdR.Dup = 0
            tdR.docKind = ttlR.docKind
            tdR.docMeonheo = ttlR.docMeonheo
            diseaseSpreadInsert(tdR, -1)
        Next
        dt.Dispose() : dt = Nothing
        Return True
    End Function

End Class

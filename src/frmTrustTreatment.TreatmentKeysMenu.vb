' Handles keyboard entry, row deletion and context-menu actions on the treatment grid, plus
' name-combo setup and duplicate-row removal on the disease grid. KeyDownEvent moves the cursor on
' Enter through a fixed column order: code, G, daily dose, D (only for code types above "2"),
' total, unit price, amount, then the next row's code. Most of these steps recompute the row
' through kumakCalculate. The shared flag ysChange is set by the edit handler when a priced column
' changes, and cleared as Enter moves on; it decides whether the code lookup or guChange runs
' again. Every delete path first requires nusrR.aDelete to be "1".
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports priveVik.modBill
Imports pelnodexControls.UserYsSearch

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Treatment Event"
    ''' <summary>
    ''' The key event arrives as Object, so KeyCode is read late-bound. An empty sheet ignores every
    ''' key.
    ''' </summary>
    Private Sub KeyDownEvent(e As Object, Optional ByVal EventOut As Boolean = False)
        Dim Sheet As FarPoint.Win.Spread.SheetView = sprTreatment.ActiveSheet
        ' Looks up each column by its header tag on every call, so the code does not depend on
        ' fixed column positions.
        Dim nCol As New Func(Of String, Integer)(Function(ColumnHeaderTagString As String) ColumnIndex(Sheet, ColumnHeaderTagString))
        With Sheet
            If .RowCount = 0 Then Exit Sub
            Dim spr2Row As Integer, spr2Col As Integer

            ' With EventOut set, Delete, Insert, F5 and F9 return at once, while Enter still goes
            ' through the full handling.
            If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Insert Or e.KeyCode = Keys.F5 Or e.KeyCode = Keys.F9 Then
                If EventOut Then Exit Sub
            End If

            spr2Row = .ActiveRowIndex
            spr2Col = .ActiveColumnIndex

            ' Key codes 190 and 110 are the main-keyboard period and the keypad decimal. Typing
            ' one into an empty code cell switches the grid's input mode to Hangul.
            If spr2Col = nCol("코드") Then
                If (e.KeyCode = 190 Or e.KeyCode = 110) AndAlso Trim(.Cells(spr2Row, spr2Col).Value) = "" Then
                    sprTreatment.ImeMode = Windows.Forms.ImeMode.Hangul
                End If
            End If

            Select Case e.KeyCode
                Case Keys.Enter
                    sprTreatment.Focus()
                    sprTreatment.Refresh()

                    Dim chartNo As String = Trim(ttlR.Chart), Ymd As String = Format(dtpYmd.Value, "yyyyMMdd")
                    Select Case spr2Col
                        Case nCol("코드")
                            Dim myCode As String = Trim(GetStrNew(.Cells(spr2Row, spr2Col).Value, 0))

                            ' An empty code moves one column right unless Setup60 is "Y", in which
                            ' case the cursor stays on the code cell.
                            If Trim(myCode) = "" Then
                                If Trim(UCase(WSREC.Setup60)) <> "Y" Then
                                    .SetActiveCell(spr2Row, spr2Col + 1)
                                End If
                                Exit Sub
                            End If

                            ' A lone "." is cleared and nothing else runs.
                            If Trim(myCode) = "." Then
                                .Cells(spr2Row, spr2Col).Value = ""
                                Exit Sub
                            End If

                            ' A lone "+" is handled the same way: the cell is cleared and the
                            ' handler returns.
                            If Trim(myCode) = "+" Then
                                .Cells(spr2Row, spr2Col).Value = ""
                                Exit Sub
                            End If

                            ' TotCell marks a row whose name, daily dose and total are all blank.
                            ' Such a row gets the code lookup even when ysChange was never set.
                            Dim TotCell As Boolean = False
                            If Trim(.Cells(spr2Row, nCol("명칭")).Value) = "" Then
                                If Trim(.Cells(spr2Row, nCol("일투")).Value) = "" AndAlso Trim(.Cells(spr2Row, nCol("총")).Value) = "" Then
                                    TotCell = True
                                End If
                            End If

                            If ysChange = True Or TotCell = True Then
                                ' The lookup uses at most the first 20 characters of the code
                                ' cell, uppercased and passed through NumFormat.
                                myCode = NumFormat(UCase(Strings.Left(.Cells(spr2Row, nCol("코드")).Value, 20)))

                                Dim insertExit As Boolean = False
                                ' If the typed code cannot be inserted and treatmentInsert did not
                                ' ask to stop, hiraCodeSeek resolves a replacement code for the
                                ' chosen date. That code is written into the cell and inserted
                                ' again. Only when an insert succeeds does the cursor reach G.
                                If treatmentInsert(myCode, spr2Row, "", 0, 0, 0, insertExit) = False Then
                                    If insertExit Then Exit Sub

                                    Dim newCode As String = ""
                                    If hiraCodeSeek(myCode, Ymd, newCode) = False Then Exit Sub

                                    .Cells(spr2Row, spr2Col).Value = newCode

                                    If treatmentInsert(newCode, spr2Row, "", 0, 0, 0, False) = False Then Exit Sub
                                End If

                                .SetActiveCell(spr2Row, nCol("G"))
                            Else
                                ' A row that already has content and an unedited code skips
                                ' straight to the total column.
                                .SetActiveCell(spr2Row, nCol("총"))
                            End If

                            ysChange = False
                        Case nCol("명칭")
                            .SetActiveCell(spr2Row, nCol("G"))
                        Case nCol("G")
                            ' guChange runs only when this row was edited, using the code, the
                            ' first character of G, the surcharge type and the current unit price.
                            If ysChange = True Then
                                ysChange = False

                                Dim myCode As String = Strings.Left(.Cells(spr2Row, nCol("코드")).Value, 20),
                                        myG As String = Strings.Left(.Cells(spr2Row, nCol("G")).Value, 1),
                                        GasanGb As String = Trim(.Cells(spr2Row, nCol("가산구분")).Value),
                                        Danga As Double = Val(.Cells(spr2Row, nCol("단가")).Value)

                                guChange(myCode, spr2Row, myG, Danga, GasanGb)

                            End If

                            kumakCalculate(spr2Row)

                            .SetActiveCell(spr2Row, nCol("일투"))
                        Case nCol("일투")
                            Dim numDose As Double

                            numDose = NumericV(.Cells(spr2Row, nCol("일투")), 0)

                            ' A dose of 1000 or more only asks for confirmation. If the user
                            ' confirms, the value is left exactly as typed, because the rounding
                            ' below sits in the other branch.
                            If numDose >= 1000 Then
                                If Msg("일투여량이 너무 큽니다.!!" & vbCrLf &
                                       "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.No Then
                                    Exit Sub
                                End If
                            Else
                                ' Zero or negative doses are rejected, and the cursor stays put.
                                If numDose <= 0 Then
                                    Msg("일투여량 입력이 잘못되었습니다.!!!", MessageBoxButtons.OK, 1, "")
                                    Exit Sub
                                Else
                                    Dim tRtn As Single
                                    ' Precision depends on ttlR.Ymd, compared as a yyyyMMdd
                                    ' string. From "20110901" on, the dose is rounded to four
                                    ' decimals, and a result under 0.0001 is rejected; for
                                    ' example, 0.00004 rounds to 0. For earlier dates the dose is
                                    ' rounded to two decimals, and 0.004 becomes 0.00 and is
                                    ' rejected. Only one of the two checks can apply to a given
                                    ' date.
                                    tRtn = modCommon.Round(numDose, 4, False, "")

                                    If tRtn < 0.0001 And Trim(ttlR.Ymd) >= "20110901" Then
                                        Msg("일투여량 입력을 확인하세요.!!!" & vbCrLf &
                                            "일투여량은 소숫점다섯째자리에서 반올림합니다.!!", MessageBoxButtons.OK, 1, "")
                                        Exit Sub
                                    End If

                                    tRtn = modCommon.Round(numDose, 2, False, "")

                                    If tRtn < 0.01 And Trim(ttlR.Ymd) < "20110901" Then
                                        Msg("일투여량 입력을 확인하세요.!!!" & vbCrLf &
                                            "일투여량은 소숫점셋째자리에서 반올림합니다.!!", MessageBoxButtons.OK, 1, "")
                                        Exit Sub
                                    End If
                                End If

                                ' The rounded dose is written back. For example, 1.23456 becomes
                                ' 1.2346 from 20110901 on, or 1.23 before.
                                .Cells(spr2Row, nCol("일투")).Value = IIf(Trim(ttlR.Ymd) < "20110901", modCommon.Round(numDose, 2, False, ""), modCommon.Round(numDose, 4, False, ""))
                            End If

                            kumakCalculate(spr2Row)

                            ' The code-type cell is compared as a string, so only values sorting
                            ' after "2" visit column D. All others jump to total.
                            If Trim(.Cells(spr2Row, nCol("코드구분")).Value) > "2" Then
                                .SetActiveCell(spr2Row, nCol("D"))
                            Else
                                .SetActiveCell(spr2Row, nCol("총"))
                            End If

                            If ysChange = True Then ysChange = False
                        Case nCol("D")
                            Dim myHang As String = Trim(.Cells(spr2Row, nCol("항")).Value),
                                myMok As String = Trim(.Cells(spr2Row, nCol("목")).Value)

                            kumakCalculate(spr2Row)
                            .SetActiveCell(spr2Row, nCol("총"))

                            If ysChange = True Then ysChange = False
                        Case nCol("총")
                            kumakCalculate(spr2Row)
                            .SetActiveCell(spr2Row, nCol("단가"))

                            If ysChange = True Then ysChange = False
                        Case nCol("단가")
                            kumakCalculate(spr2Row)
                            .SetActiveCell(spr2Row, nCol("금액"))

                            If ysChange = True Then ysChange = False
                        ' Enter on the amount column or any column to its right moves to the next
                        ' row's code cell. On the last row, the sheet first grows by one row.
                        Case Is >= nCol("금액")
                            If spr2Row + 1 >= .RowCount Then .RowCount += 1

                            .SetActiveCell(spr2Row + 1, nCol("코드"))

                            If ysChange = True Then ysChange = False
                    End Select
                Case Keys.Delete
                    If Trim(nusrR.aDelete) <> "1" Then
                        MsgBox(CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf &
                               "권한관리자에게 문의하세요.!!")
                        Exit Sub
                    End If

                    ' Delete acts only while the cursor is on the code column. It removes every
                    ' selected row when a block is selected, otherwise just the active row, and
                    ' then recomputes totals.
                    If spr2Col = nCol("코드") Then
                        If IsBlockedSpread(sprTreatment, 0) Then
                            MultiBlockDelete()
                        Else
                            oneDelete(spr2Row)
                        End If

                        totalCalculate()
                    End If
                Case Keys.Insert
                    ' Insert adds one blank row at the active row and pushes the rows below it
                    ' down.
                    .AddRows(spr2Row, 1)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Returns, in ascending order, the rows up to the last data row that are selected in the
    ''' active column. MultiBlockDelete relies on this order.
    ''' </summary>
    Private Function Get_BlockedRowList(ByVal Sv As FarPoint.Win.Spread.SheetView) As List(Of Integer)
        Dim Items As New List(Of Integer)
        With Sv
            Dim lastRow As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            For i As Integer = 0 To lastRow
                If Sv.IsSelected(i, Sv.ActiveColumnIndex) Then
                    Items.Add(i)
                End If
            Next
        End With
        Return Items
    End Function
    ''' <summary>
    ''' With ContextClick, every row up to the last data row is deleted; otherwise only the
    ''' block-selected rows are. RemoveCount counts the rows physically removed so far, and each
    ''' later index is shifted up by that count. Example: selected rows 2, 3 and 5 are deleted as 2,
    ''' then 2, then 3. Rows that are only hidden do not add to the count, because their indices do
    ''' not move.
    ''' </summary>
    Private Sub MultiBlockDelete(Optional ContextClick As Boolean = False)
        With sprTreatment.Sheets(0)
            Dim delRowList As New List(Of Integer)
            If ContextClick Then
                Dim lastRow As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                For i As Integer = 0 To lastRow
                    delRowList.Add(i)
                Next
            Else
                delRowList = Get_BlockedRowList(sprTreatment.Sheets(0))
            End If
            Dim RemoveCount As Integer = 0
            For i As Integer = 0 To delRowList.Count - 1
                Dim delRow As Integer = delRowList(i) - RemoveCount
                oneDelete(delRow, True, RemoveCount)
            Next
        End With
    End Sub
    ''' <summary>
    ''' A row with no code and no name, or with Auto not above 0, is removed. One row is then
    ''' appended so that RowCount stays the same, and RemoveCount grows by one. A row with Auto
    ''' above 0 stays in the sheet: it is marked Dc "1" and hidden.
    ''' </summary>
    Private Sub oneDelete(ByVal Row As Integer,
                          Optional ByVal blockDelete As Boolean = False,
                          Optional ByRef RemoveCount As Integer = 0)
        Dim Ymd As String = Format(dtpYmd.Value, "yyyyMMdd")
        With sprTreatment.Sheets(0)
            Dim nCol As New Func(Of String, Integer)(Function(ColumnHeaderTagString As String) ColumnIndex(sprTreatment.Sheets(0), ColumnHeaderTagString))
            Dim myCode As String = Trim(.Cells(Row, nCol("코드")).Value)
            Dim myMyung As String = Trim(.Cells(Row, nCol("명칭")).Value)
            Dim myAuto As Double = NumericV(.Cells(Row, nCol("Auto")), 0)

            If Trim(myCode) = "" And Trim(myMyung) = "" Then
                .RemoveRows(Row, 1)
                .RowCount += 1
                RemoveCount = RemoveCount + 1
            Else
                If myAuto > 0 Then
                    .Cells(Row, nCol("Dc")).Value = "1"
                    .Rows(Row).Visible = False
                Else
                    .RemoveRows(Row, 1)
                    .RowCount += 1
                    RemoveCount = RemoveCount + 1
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Fires for both text edits and combo selections, on the first sheet only. Only the code, G,
    ''' daily dose, D, total and unit price columns raise ysChange; name and amount edits do not.
    ''' </summary>
    Private Sub sprTreatment_EditChange(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprTreatment.EditChange, sprTreatment.ComboSelChange
        If sprTreatment.ActiveSheetIndex <> 0 Then Exit Sub

        With sprTreatment.Sheets(0)
            Dim nCol As New Func(Of String, Integer)(Function(ColumnHeaderTagString As String) ColumnIndex(sprTreatment.Sheets(0), ColumnHeaderTagString))
            Select Case e.Column
                Case nCol("코드"), nCol("G"), nCol("일투"), nCol("D"), nCol("총"), nCol("단가")
                    ysChange = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Puts the cursor in the code column of the first row after the last data row. If that row is
    ''' past the end, 100 rows are added. The view is scrolled so that this row sits about fifteen
    ''' rows below the top.
    ''' </summary>
    Public Sub LastFocus(Optional ByVal Sv As FarPoint.Win.Spread.SheetView = Nothing,
                         Optional ByVal SprFocus As Boolean = False)
        If Sv Is Nothing Then
            Sv = sprTreatment.ActiveSheet
        End If

        If SprFocus Then
            sprTreatment.Focus()
        End If

        With Sv
            Dim SetRow As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            If SetRow >= .RowCount Then .RowCount += 100
            .SetActiveCell(SetRow, .Columns("코드").Index)
            sprTreatment.SetViewportTopRow(0, SetRow - 15)
            sprTreatment.SetViewportLeftColumn(0, 0)
        End With
    End Sub
    ''' <summary>
    ''' Same permission check as the Delete key. Unlike the key, it works from any column and does
    ''' not call totalCalculate.
    ''' </summary>
    Private Sub mnuYsDelete_Click(sender As Object, e As EventArgs) Handles mnuYsDelete.Click
        If Trim(nusrR.aDelete) <> "1" Then
            MsgBox(CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf &
                   "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If

        If IsBlockedSpread(sprTreatment, 0) Then
            MultiBlockDelete()
        Else
            Dim Row As Integer = sprTreatment.Sheets(0).ActiveRowIndex

            oneDelete(Row)
        End If
    End Sub
    ''' <summary>
    ''' Deletes every row up to the last data row, then returns the cursor to the first empty row.
    ''' </summary>
    Private Sub mnuYsAllDelete_Click(sender As Object, e As EventArgs) Handles mnuYsAllDelete.Click
        If Trim(nusrR.aDelete) <> "1" Then
            MsgBox(CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf &
                   "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If

        MultiBlockDelete(True)
        LastFocus()
    End Sub
    Private Sub mnuYsChamgoAdd_Click(sender As Object, e As EventArgs) Handles mnuYsChamgoAdd.Click
        Dim nRow As Integer, Hcode As String, Sch As Integer
        Dim Ymd As String
        With sprTreatment.Sheets(0)
            Dim nCol As New Func(Of String, Integer)(Function(ColumnHeaderTagString As String) ColumnIndex(sprTreatment.Sheets(0), ColumnHeaderTagString))
            nRow = .ActiveRowIndex

            ' Rows without a code are ignored. Otherwise chamgoShow receives "2", the code, the
            ' Seq number and the text of the 명칭 cell.
            Hcode = Trim(.Cells(nRow, nCol("코드")).Value)

            If Hcode = "" Then Exit Sub

            Ymd = Trim(.Cells(nRow, nCol("명칭")).Value)
            Sch = NumericV(.Cells(nRow, nCol("Seq")), 0)
            chamgoShow("2", Hcode, Sch, Ymd, "", "", -1)
        End With
    End Sub
    Private Sub mnuYsOtherAdd_Click(sender As Object, e As EventArgs) Handles mnuYsOtherAdd.Click
    End Sub
    Private Sub mnuYsOtherCancel_Click(sender As Object, e As EventArgs) Handles mnuYsOtherCancel.Click
    End Sub
    Private Sub mnuYsChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuYsChange.Click
        LicenseConv()
    End Sub
    ''' <summary>
    ''' Collects rows for which AcUnitCheck, given the row's code, its Seq and Ymd, returns False.
    ''' With a block selection, every row in RowCount is scanned, not only those up to the last data
    ''' row. Without a block, only the active row is checked.
    ''' </summary>
    Private Function GetRow_MeonheoBatch(ByVal Ymd As String) As List(Of Integer)
        Dim Items As New List(Of Integer)
        Dim Sheet As FarPoint.Win.Spread.SheetView = sprTreatment.Sheets(0)
        Dim AddRow As New Action(Of Integer)(Sub(i As Integer)
                                                 Dim Code As String = Trim(Sheet.Cells(i, ColumnIndex(Sheet, "코드")).Value)
                                                 Dim Sch As String = Trim(Sheet.Cells(i, ColumnIndex(Sheet, "Seq")).Value)
                                                 If Not AcUnitCheck(Code, Sch, Ymd) Then
                                                     Items.Add(i)
                                                 End If
                                             End Sub)
        With Sheet
            If IsBlockedSpread(sprTreatment, 0) Then
                For i As Integer = 0 To .RowCount - 1
                    If .IsSelected(i, .ActiveColumnIndex) Then
                        AddRow(i)
                    End If
                Next
            Else
                AddRow(.ActiveRowIndex)
            End If
        End With
        Return Items
    End Function
    ''' <summary>
    ''' A double-clicked search result with a blank code is ignored. Otherwise the code is inserted
    ''' with row -1.
    ''' </summary>
    Private Sub uctlYsSeek_CellDoubleClick(ByVal ys As ysStruct) Handles uctlYsSeek.CellDoubleClick
        If Trim(ys.Code) = "" Then Exit Sub
        Dim Code As String = ys.Code
        treatmentInsert(Code, -1, "", 0, 0, 0, False)
    End Sub
    ''' <summary>
    ''' Queries sknames for the code with its dots removed, on entries dated on or before Ymd,
    ''' newest first. Backslashes and single quotes in the values are escaped before they are placed
    ''' in the SQL text.
    ''' </summary>
    Public Sub skNameComboSet(ByVal Code As String, ByVal Ymd As String, ByVal Row As Integer, Col As Integer)
        Dim OKunso As String = "", k As Integer
        Dim sknReturn As String = ""
        Dim eCombo As New ComboBoxCellType With {.Editable = True}
        Dim Names As New List(Of String) From {""},
            myName As String
        Dim sQuery As String, iRow As DataTable
        sQuery = " SELECT skn_code, skn_ymd, skn_kormyung, skn_engmyung FROM sknames "
        sQuery += " WHERE skn_code = '" + Replace(Replace(Replace(Code, ".", ""), "\", "\\"), "'", "''") + "' "
        sQuery += " AND skn_ymd <= '" + Replace(Replace(Ymd, "\", "\\"), "'", "''") + "' "
        sQuery += " ORDER BY skn_ymd DESC, skn_ilyun ASC "

        iRow = modCommon.My_SELECT(modCommon.myCon, sQuery, WSREC.DBDir)
        ' With fewer than two matching rows, the cell's type is left unchanged.
        If iRow.Rows.Count < 2 Then
            iRow = Nothing
            Exit Sub
        End If

        With sprDisease.Sheets(0)
            ' Only rows sharing the first, newest skn_ymd are taken; the loop stops at the first
            ' older date. Example: dates 20200101, 20200101, 20150101 give two names.
            For Each idr As DataRow In iRow.Rows
                sknReturn = Trim(idr("skn_ymd") & "")
                If Trim(OKunso) <> "" And Trim(sknReturn) <> Trim(OKunso) Then
                    Exit For
                End If

                OKunso = Trim(sknReturn)

                ' Setup84 set to "Y" selects the English names; otherwise the Korean names are
                ' used.
                If Trim(UCase(WSREC.Setup84)) = "Y" Then
                    myName = Trim(idr("skn_engmyung") & "")
                Else
                    myName = Trim(idr("skn_kormyung") & "")
                End If
                Names.Add(myName)
            Next

            ' The list starts with one blank entry, so a count of 1 means no names were added.
            ' Otherwise the cell becomes an editable combo that offers a blank choice followed by
            ' the names.
            If Names.Count = 1 Then
                .Cells(Row, Col).CellType = New TextCellType
            Else
                eCombo.Items = Names.ToArray
                eCombo.ListWidth = 250
                .Cells(Row, Col).CellType = eCombo
            End If

        End With
        iRow = Nothing
    End Sub
    ''' <summary>
    ''' Uses Hangul input in the disease grid's name column and Alpha input in every other column.
    ''' </summary>
    Private Sub HangulSet()
        With sprDisease.Sheets(0)
            If .ActiveColumnIndex = .Columns("명칭").Index Then
                sprDisease.ImeMode = Windows.Forms.ImeMode.Hangul
            Else
                sprDisease.ImeMode = Windows.Forms.ImeMode.Alpha
            End If
        End With
    End Sub
    Private Sub skLeaveRow(ByVal Code As String, ByVal Row As Integer, ByVal Ymd As String, ByVal spCode As String, ByVal oSanghae As String)
        ' The key joins the code without dots, spCode and oSanghae. A blank key or Setup72 set to
        ' "Y" skips the check.
        Dim Ykey As String = Replace(Code, ".", "") + spCode + oSanghae
        If Trim(Ykey) = "" Then Exit Sub

        Dim nCol As New Func(Of String, Integer)(Function(ColHeaderTag As String) sprDisease.Sheets(0).Columns(ColHeaderTag).Index)

        If Trim(UCase(WSREC.Setup72)) = "Y" Then Exit Sub

        With sprDisease.Sheets(0)
            Dim myCode As String, myYmd As String, myIlt As String,
                myOsanghae As String, myTeug As String,
                Deol As Boolean = False, dRow As Integer

            ' Looks for another row, other than Row, whose dotless code matches and whose code,
            ' first four characters of 특정기호 and first character of 상해외인 form the same key. The
            ' first match ends the search.
            For i As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                myCode = Trim(.Cells(i, nCol("코드")).Value)
                If Trim(myCode) = "" Then Continue For

                If Row = i Then
                Else
                    myYmd = Replace(.Cells(i, nCol("개시일자")).Text, "-", "")
                    myOsanghae = Strings.Left(Trim(.Cells(i, nCol("상해외인")).Text), 1)
                    myTeug = Strings.Left(Trim(.Cells(i, nCol("특정기호")).Text), 4)
                    myIlt = Replace(myCode, ".", "") + myTeug + myOsanghae

                    If Replace(myCode, ".", "") = Replace(Code, ".", "") And Trim(Ykey) = Trim(myIlt) Then
                        dRow = i
                        Deol = True
                        Exit For
                    End If
                End If
            Next

            If Deol Then
                Code = ""
                ' Of the two duplicates, the one further down is removed, so the earlier row is
                ' kept.
                If Row > dRow Then
                    .RemoveRows(Row, 1)
                Else
                    .RemoveRows(dRow, 1)
                End If
                Row -= 1
            End If
        End With
    End Sub
#End Region
End Class

Imports System.Runtime.CompilerServices
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports NPOI.XSSF.UserModel

Namespace pelnodexModComSpread
    ''' <summary>
    ''' Helpers the screens share for their grids (FarPoint spreads): cursor, sort, right-click,
    ''' block tests, tick-all, row drag, borders, cells by tag, Excel export and printing.
    ''' </summary>
    Public Module modComSpread
        ' The last sort of each sheet: column and direction, so a second click on a header reverses it.
        Private ReadOnly lastSort As New ConditionalWeakTable(Of SheetView, Integer())

        ''' <summary>The arrow cursor on every spread of the form.</summary>
        Public Sub SpreadSetCursor(frm As Control)
            For Each c As Control In frm.Controls
                If TypeOf c Is FpSpread Then c.Cursor = Cursors.Arrow
                SpreadSetCursor(c)
            Next
        End Sub

        ''' <summary>A left click on a column header sorts the rows by it, ascending, then descending on the next click.</summary>
        Public Sub SpreadSort(sender As Object, e As CellClickEventArgs)
            If Not e.ColumnHeader OrElse e.Button <> MouseButtons.Left Then Exit Sub
            Dim sh As SheetView = CType(sender, FpSpread).ActiveSheet
            If sh.RowCount = 0 Then Exit Sub
            Dim st As Integer() = lastSort.GetValue(sh, Function(k) New Integer() {-1, 0})
            Dim asc As Boolean = Not (st(0) = e.Column AndAlso st(1) = 1)
            sh.SortRows(e.Column, asc, True)
            st(0) = e.Column : st(1) = If(asc, 1, 0)
        End Sub

        ''' <summary>A right click on a cell makes it the active cell, unless it lies in the current selection.</summary>
        Public Sub SetActiveCell_RClick(sender As Object, e As CellClickEventArgs)
            If e.Button <> MouseButtons.Right OrElse e.ColumnHeader OrElse e.Row < 0 Then Exit Sub
            Dim sh As SheetView = CType(sender, FpSpread).ActiveSheet
            If Not sh.IsSelected(e.Row, e.Column) Then sh.SetActiveCell(e.Row, e.Column, True)
        End Sub

        ''' <summary>True when more than one row of the sheet is selected.</summary>
        Public Function IsBlockedSpread(spr As FpSpread, sheet As Integer) As Boolean
            Dim rows As New HashSet(Of Integer)
            For Each cr In spr.Sheets(sheet).GetSelections()
                For r As Integer = Math.Max(cr.Row, 0) To If(cr.Row < 0, spr.Sheets(sheet).RowCount, cr.Row + cr.RowCount) - 1
                    rows.Add(r)
                Next
            Next
            Return rows.Count > 1
        End Function

        ''' <summary>A click on the header of a check-box column ticks every row, or clears them all when all are ticked.</summary>
        Public Sub CheckAll_SpreadHeader(sender As Object, e As CellClickEventArgs)
            If Not e.ColumnHeader Then Exit Sub
            Dim sh As SheetView = CType(sender, FpSpread).ActiveSheet
            Dim all As Boolean = True
            For r As Integer = 0 To sh.RowCount - 1
                If Not True.Equals(sh.Cells(r, e.Column).Value) Then all = False : Exit For
            Next
            For r As Integer = 0 To sh.RowCount - 1
                sh.Cells(r, e.Column).Value = Not all
            Next
        End Sub

        ''' <summary>Moves the dragged rows (values, tags and cell types) to the row they were dropped on.</summary>
        Public Sub SpreadDragDrop(sheet As SheetView, e As DragDropBlockEventArgs)
            Dim row As Integer = e.Row, n As Integer = e.RowCount, cc As Integer = sheet.ColumnCount
            If row < 0 OrElse n < 1 OrElse e.ToRow = row Then Exit Sub
            Dim keep(n - 1, cc - 1) As Object
            For r As Integer = 0 To n - 1
                For c As Integer = 0 To cc - 1
                    With sheet.Cells(row + r, c)
                        keep(r, c) = New Object() {.Value, .Tag, .CellType}
                    End With
                Next
            Next
            sheet.RemoveRows(row, n)
            Dim toRow As Integer = Math.Min(e.ToRow, sheet.RowCount)
            sheet.AddRows(toRow, n)
            For r As Integer = 0 To n - 1
                For c As Integer = 0 To cc - 1
                    Dim v As Object() = keep(r, c)
                    With sheet.Cells(toRow + r, c)
                        .CellType = v(2) : .Value = v(0) : .Tag = v(1)
                    End With
                Next
            Next
            sheet.SetActiveCell(toRow, Math.Max(e.Column, 0), True)
        End Sub

        ''' <summary>Draws side on the chosen edges (left, top, right, bottom) of every cell of the range.</summary>
        Public Sub BorderSet(sheet As SheetView, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer, side As ComplexBorderSide, left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            For r As Integer = row1 To row2
                For c As Integer = col1 To col2
                    Dim b As ComplexBorder = sheet.Cells(r, c).Border
                    sheet.Cells(r, c).Border = New ComplexBorder(If(left, side, b?.Left), If(top, side, b?.Top), If(right, side, b?.Right), If(bottom, side, b?.Bottom))
                Next
            Next
        End Sub

        ''' <summary>The cell at row and col, each an index or a Tag (a row or column whose Tag is that text).</summary>
        <Extension>
        Public Function CellX(sheet As SheetView, row As Object, col As Object) As Cell
            Dim r As Integer = If(TypeOf row Is String, sheet.Rows(CStr(row)).Index, CInt(row))
            Dim c As Integer = If(TypeOf col Is String, sheet.Columns(CStr(col)).Index, CInt(col))
            Return sheet.Cells(r, c)
        End Function

        ''' <summary>Saves the spread's active sheet as an .xlsx the user names (headers first when withHeader).</summary>
        Public Sub SaveExcel(title As String, spr As FpSpread, withHeader As Boolean)
            Dim sh As SheetView = spr.ActiveSheet
            Using dlg As New SaveFileDialog With {.Filter = "Excel 통합 문서 (*.xlsx)|*.xlsx", .FileName = title & "_" & Format(Now, "yyyyMMdd") & ".xlsx"}
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dim wb As New XSSFWorkbook()
                Dim ws = wb.CreateSheet(Left(If(sh.SheetName, "Sheet1"), 31))
                Dim cols = Enumerable.Range(0, sh.ColumnCount).Where(Function(c) sh.Columns(c).Visible).ToList()
                Dim xr As Integer = 0
                If withHeader Then
                    For h As Integer = 0 To sh.ColumnHeader.RowCount - 1
                        Dim hr = ws.CreateRow(xr) : xr += 1
                        For i As Integer = 0 To cols.Count - 1
                            hr.CreateCell(i).SetCellValue(sh.ColumnHeader.Cells(h, cols(i)).Text)
                        Next
                    Next
                End If
                For r As Integer = 0 To sh.RowCount - 1
                    If Not sh.Rows(r).Visible Then Continue For
                    Dim xrow = ws.CreateRow(xr) : xr += 1
                    For i As Integer = 0 To cols.Count - 1
                        Dim v As Object = sh.Cells(r, cols(i)).Value
                        If v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v) Then
                            xrow.CreateCell(i).SetCellValue(CDbl(v))
                        Else
                            xrow.CreateCell(i).SetCellValue(sh.Cells(r, cols(i)).Text)
                        End If
                    Next
                Next
                For i As Integer = 0 To cols.Count - 1
                    ws.SetColumnWidth(i, CInt(Math.Min(255, sh.Columns(cols(i)).Width / 7 + 1) * 256))
                Next
                Using fs As New IO.FileStream(dlg.FileName, IO.FileMode.Create)
                    wb.Write(fs)
                End Using
                MsgBox("엑셀로 저장하였습니다." & vbCrLf & dlg.FileName, MsgBoxStyle.Information, title)
            End Using
        End Sub

        ''' <summary>Prints sheet of spr with the page header and footer (FarPoint /l /c /r /n /p /pc /fn /fz /fb codes).</summary>
        Public Sub SpreadPrint(spr As FpSpread, sheet As Integer, header As String, footer As String, preview As Boolean, colHeader As PrintHeader, rowHeader As PrintHeader)
            With spr.Sheets(sheet).PrintInfo
                .Header = header : .Footer = footer
                .ShowColumnHeader = colHeader : .ShowRowHeader = rowHeader
                .Preview = preview
            End With
            SafePrint(spr, spr, sheet)
        End Sub

        ''' <summary>Prints sheet of spr as its PrintInfo says; a printer error is shown, not thrown.</summary>
        <Extension>
        Public Sub SafePrint(this As FpSpread, spr As FpSpread, sheet As Integer)
            Try
                SheetPrinter.Print(spr.Sheets(sheet))
            Catch ex As Exception
                MsgBox("인쇄 중 오류가 발생하였습니다." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End Sub
    End Module
End Namespace

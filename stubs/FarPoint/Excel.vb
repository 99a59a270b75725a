' Stands in for FarPoint Spread's Excel import (FarPoint.Win.Spread.FpSpread.OpenExcel), reading .xls and
' .xlsx workbooks through NPOI: each worksheet becomes a sheet of the spread holding the cells' values.
Imports NPOI.SS.UserModel

Namespace FarPoint.Win.Spread
    Partial Public Class FpSpread
        ' Replaces the spread's sheets with the workbook's worksheets; numbers come as Double,
        ' dates as Date, text as String, formulas as their last result.
        Public Function OpenExcel(fileName As String) As Boolean
            Dim wb As IWorkbook
            Using fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                wb = WorkbookFactory.Create(fs)
            End Using
            EndEdit(False)
            Sheets.Clear()
            activeIndex = 0
            For i = 0 To wb.NumberOfSheets - 1
                Dim ws = wb.GetSheetAt(i)
                Dim sv As New SheetView With {.SheetName = ws.SheetName}
                Dim lastRow = ws.LastRowNum, lastCol = 0
                For r = 0 To lastRow
                    Dim xr = ws.GetRow(r)
                    If xr IsNot Nothing Then lastCol = Math.Max(lastCol, CInt(xr.LastCellNum))
                Next
                sv.RowCount = If(ws.PhysicalNumberOfRows = 0, 0, lastRow + 1)
                sv.ColumnCount = lastCol
                For r = 0 To sv.RowCount - 1
                    Dim xr = ws.GetRow(r)
                    If xr Is Nothing Then Continue For
                    If xr.Height > 0 Then sv.Rows(r).Height = CSng(xr.HeightInPoints * 96 / 72)
                    For Each xc As ICell In xr.Cells
                        Dim v = CellValue(xc, xc.CellType)
                        ' Only cell values come across: fonts, colours, borders and number formats
                        ' stay behind, whereas Spread's OpenExcel also brings in cell formatting.
                        If v IsNot Nothing Then sv.Cells(r, xc.ColumnIndex).Value = v
                    Next
                Next
                For c = 0 To lastCol - 1
                    sv.Columns(c).Width = CSng(ws.GetColumnWidth(c) / 256.0 * 7 + 5)
                    sv.Columns(c).Visible = Not ws.IsColumnHidden(c)
                Next
                For Each m In ws.MergedRegions
                    sv.AddSpanCell(m.FirstRow, m.FirstColumn, m.LastRow - m.FirstRow + 1, m.LastColumn - m.FirstColumn + 1)
                Next
                Sheets.Add(sv)
            Next
            SheetChanged()
            RaiseEvent ActiveSheetChanged(Me, EventArgs.Empty)
            Return True
        End Function

        Private Shared Function CellValue(xc As ICell, type As NPOI.SS.UserModel.CellType) As Object
            Select Case type
                Case NPOI.SS.UserModel.CellType.Numeric
                    If DateUtil.IsCellDateFormatted(xc) Then Return xc.DateCellValue
                    Return xc.NumericCellValue
                Case NPOI.SS.UserModel.CellType.String : Return If(xc.StringCellValue = "", Nothing, xc.StringCellValue)
                Case NPOI.SS.UserModel.CellType.Boolean : Return xc.BooleanCellValue
                ' A formula cell gets only its cached result here, whereas Spread's OpenExcel
                ' keeps the formula itself.
                Case NPOI.SS.UserModel.CellType.Formula : Return CellValue(xc, xc.CachedFormulaResultType)
            End Select
            Return Nothing
        End Function
    End Class
End Namespace

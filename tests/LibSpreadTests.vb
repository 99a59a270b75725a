Imports System.Drawing.Drawing2D
Imports FarPoint.Win.Spread
Imports pelnodexDrawPrint
Imports pelnodexModComSpread
Imports pelnodexModCommon.modCommon

' pelnodexModComSpread on the screens' grids, and pelnodexDrawPrint's page drawing.
Public Class LibSpreadTests

    ''' <summary>
    ''' Builds a one-sheet grid named 목록; the row count comes from the rows given and the column
    ''' count from the first row.
    ''' </summary>
    Private Shared Function Grid(ParamArray rows()() As Object) As FpSpread
        Dim spr As New FpSpread
        Dim sh As New SheetView With {.SheetName = "목록", .RowCount = rows.Length, .ColumnCount = rows(0).Length}
        spr.Sheets.Add(sh)
        For r As Integer = 0 To rows.Length - 1
            For c As Integer = 0 To rows(r).Length - 1
                sh.Cells(r, c).Value = rows(r)(c)
            Next
        Next
        Return spr
    End Function

    Private Shared Function Column(sh As SheetView, c As Integer) As String
        ' A column's values from top to bottom, comma-joined. & "" turns Nothing into "" and 20.0
        ' into "20".
        Return String.Join(",", Enumerable.Range(0, sh.RowCount).Select(Function(r) sh.Cells(r, c).Value & ""))
    End Function

    <Fact>
    Public Sub AHeaderClickSortsByItsColumnAscendingThenDescending()
        Dim spr = Grid({"박", 300.0}, {"김", 20.0}, {"이", 1000.0})
        ' Row 0, column c, with the column-header flag True: a click on that column's header with
        ' the given button.
        Dim header = Function(c As Integer, b As MouseButtons) New FarPoint.Win.Spread.CellClickEventArgs(0, c, 0, 0, b, True, False)
        SpreadSort(spr, header(1, MouseButtons.Left))
        ' Amounts sort as numbers, 20,300,1000; as text they would come out 1000,20,300.
        Assert.Equal("20,300,1000", Column(spr.ActiveSheet, 1))
        ' A second click on the same header reverses the order.
        SpreadSort(spr, header(1, MouseButtons.Left))
        Assert.Equal("1000,300,20", Column(spr.ActiveSheet, 1))
        ' A click on another column starts that column ascending.
        SpreadSort(spr, header(0, MouseButtons.Left))
        Assert.Equal("김,박,이", Column(spr.ActiveSheet, 0))
        ' A click on a cell, or a right click on a header, sorts nothing.
        SpreadSort(spr, New FarPoint.Win.Spread.CellClickEventArgs(0, 1, 0, 0, MouseButtons.Left, False, False))
        SpreadSort(spr, header(1, MouseButtons.Right))
        Assert.Equal("김,박,이", Column(spr.ActiveSheet, 0))
    End Sub

    <Fact>
    Public Sub SprSearchShowMovesToTheFirstRowHoldingTheTextTyped()
        Dim spr = Grid({"김철수"}, {"이영희"}, {"박영희"})
        ' notFound is set when the dialog has no text box, that is, when it is the not-found
        ' message.
        Dim typed As String = "영희", notFound As Boolean = False
        Dim answer = Sub(f As Form)
                         Dim box = Find(Of TextBox)(f)
                         If box.Count = 0 Then notFound = True : f.Close() : Exit Sub
                         box.Single().Text = typed
                         CType(f.AcceptButton, Button).PerformClick()
                     End Sub
        Answering(answer, Sub() SprSearchShow(spr, 0, 0, "성명"))
        ' 이영희 in row 1 is the first match; 박영희 in row 2 also holds the text but comes later.
        Assert.Equal(1, spr.ActiveSheet.ActiveRowIndex)
        Assert.False(notFound)
        typed = "최"
        Answering(answer, Sub() SprSearchShow(spr, 0, 0, "성명"))
        Assert.True(notFound)
        ' A failed search leaves the active row where the last hit put it.
        Assert.Equal(1, spr.ActiveSheet.ActiveRowIndex)
    End Sub

    <Fact>
    Public Sub SaveExcelWritesTheHeaderAndVisibleCellsThatOpenExcelReadsBack()
        Dim spr = Grid({"김", 20.0, "x"}, {"이", 1000.0, "y"}, {"박", 5.0, "z"})
        Dim sh = spr.ActiveSheet
        sh.ColumnHeader.Cells(0, 0).Value = "성명" : sh.ColumnHeader.Cells(0, 1).Value = "금액"
        ' Hidden column 2 and hidden row 2 (박) must be left out of the file.
        sh.Columns(2).Visible = False : sh.Rows(2).Visible = False
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "libtests_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim said As Boolean = False
        Answering(Sub(f)
                      Dim names = Find(Of ComboBox)(f)
                      If names.Count = 0 Then said = True : f.Close() : Exit Sub
                      ' The save dialog's combo holds a default name made of the sheet name and an
                      ' underscore; it is replaced with the temp path.
                      names.Single(Function(c) c.Text.StartsWith("목록_")).Text = file
                      CType(f.AcceptButton, Button).PerformClick()
                  End Sub, Sub() SaveExcel("목록", spr, True))
        Assert.True(said)
        Try
            Dim back As New FpSpread
            Assert.True(back.OpenExcel(file))
            Dim b = back.Sheets(0)
            ' 3 rows are the header plus the two visible rows; 2 columns because the hidden one
            ' was dropped.
            Assert.Equal({3, 2}, {b.RowCount, b.ColumnCount})
            Assert.Equal("성명,김,이", Column(b, 0))
            Assert.Equal("금액,20,1000", Column(b, 1))
            ' Amounts come back as numeric cells, not text.
            Assert.IsType(Of Double)(b.Cells(1, 1).Value)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SpreadPrintPutsTheSheetWithItsHeaderOnThePrinter()
        ' A short unique mark printed in the header lets the test find its own PDF among others in
        ' the folder.
        Dim mark As String = "T7P" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim spr = Grid({"KIM", 20.0}, {"LEE", 1000.0})
        ' Output is looked for in the PDF folder under the user profile, so the printer in use
        ' must write its PDFs there.
        Dim dir As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim start As Date = Now
        Dim shown As String = Nothing
        Answering(Sub(f)
                      shown = f.Text : f.Close()
                  End Sub, Sub() SpreadPrint(spr, 0, "/c/fb1" & mark & "/n", "/r/p / /pc", False, PrintHeader.Show, PrintHeader.Hide))
        ' No dialog may appear during printing.
        Assert.Null(shown)
        Dim text As String = ""
        ' The file appears some time after printing, so the folder is polled every 500 ms for up
        ' to 30 seconds.
        Do While Not text.Contains(mark) AndAlso Now < start.AddSeconds(30)
            Threading.Thread.Sleep(500)
            ' Only non-empty PDFs written since one second before the start are read, which skips
            ' older files and files not yet written.
            For Each pdf In New IO.DirectoryInfo(dir).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= start.AddSeconds(-1) AndAlso x.Length > 0)
                ' pdftotext with "-" writes the text to standard output, which is read here; the
                ' tool must be on the PATH.
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim t = p.StandardOutput.ReadToEnd() : p.WaitForExit()
                If t.Contains(mark) Then text = t
            Next
        Loop
        Assert.Contains(mark, text)
        Assert.Contains("LEE", text)
        ' Spaces are removed because the extracted text can split "1/1", the page number of the
        ' single page.
        Assert.Contains("1/1", text.Replace(" ", ""))
    End Sub

    <Fact>
    Public Sub ADrawnPageHasItsBoxAndItsRightAlignedTextInTheirCells()
        Dim d As New clsDrawPrint
        ' The assertions below treat the page as 10 by 10 cells, matching the 10, 10 given here;
        ' cw and ch are one cell's size in pixels.
        d.Set_Position_Bmp(clsDrawPrint.KindOfPrintPage.Print, 10, 10)
        d.Pen(Brushes.Black, 2, DashStyle.Solid)
        d.myDrawBox(1, 1, 3, 2)
        d.Font("돋움체", 20, FontStyle.Bold)
        d.myText_ForVB("가나다", 5, 6, 5, 9, "R")
        Dim bmp = d.Bmp, cw As Single = bmp.Width / 10.0F, ch As Single = bmp.Height / 10.0F
        ' dark counts the pixels with brightness under 0.5 in a rectangle; its right and bottom
        ' edges are excluded.
        Dim dark = Function(x1 As Single, y1 As Single, x2 As Single, y2 As Single)
                       Dim n As Integer = 0
                       For x As Integer = CInt(x1) To CInt(x2) - 1
                           For y As Integer = CInt(y1) To CInt(y2) - 1
                               If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then n += 1
                           Next
                       Next
                       Return n
                   End Function
        ' The box: its left edge at column 1, rows 1..2; white inside.
        Assert.True(dark(cw - 2, ch * 1.2F, cw + 3, ch * 1.8F) > ch * 0.5)
        Assert.Equal(0, dark(cw * 1.2F, ch * 1.2F, cw * 2.8F, ch * 1.8F))
        ' The text: in row 5, in the right half of columns 5..9, nothing in the left half.
        Assert.True(dark(cw * 7, ch * 5, cw * 9, ch * 6) > 50)
        Assert.Equal(0, dark(cw * 5, ch * 5, cw * 7, ch * 6))
    End Sub

End Class

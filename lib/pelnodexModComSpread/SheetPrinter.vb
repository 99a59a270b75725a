Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports FarPoint.Win.Spread

Namespace pelnodexModComSpread
    ''' <summary>
    ''' Prints a sheet as its PrintInfo says: page header, column headers on every page, the rows in
    ''' grid lines (scaled down to the page width when wider), page footer. Header and footer take
    ''' FarPoint's codes: /l /c /r (left, centre, right), /n (new line), /p (page), /pc (pages),
    ''' /d (date), /t (time), /fn"font" /fz"size" /fb1 /fi1 /fu1 /fk1 (bold, italic, underline, strike), // (a slash).
    ''' </summary>
    Friend Class SheetPrinter
        Private ReadOnly sh As SheetView
        Private ReadOnly pi As PrintInfo
        ''' <summary>
        ''' Indexes of the visible columns and rows, fixed when the printer is built; rows keeps
        ''' sheet order, so the row labels show sheet numbers: with row 2 hidden, sheet rows 0, 1, 3
        ''' print as 1, 2, 4.
        ''' </summary>
        Private ReadOnly cols As New List(Of Integer), rows As New List(Of Integer)
        ''' <summary>
        ''' Index into rows where each page begins; Nothing until the first PrintPage lays out the
        ''' whole job, after which its Count is the page total that /pc prints.
        ''' </summary>
        Private pageStarts As List(Of Integer)
        ''' <summary>
        ''' 1-based number of the page being drawn, raised in PrintPage after layout and header
        ''' measuring; 0 before the first page.
        ''' </summary>
        Private page As Integer
        ''' <summary>
        ''' fitScale is recomputed on every page from the grid width; textScale is set once per job
        ''' in BeginPrint.
        ''' </summary>
        Private fitScale As Single = 1, textScale As Single = 1
        ''' <summary>
        ''' PrintDocument works in 1/100 inch, so a 96-pixel column becomes 100 units, one inch.
        ''' </summary>
        Private Const Px As Single = 100 / 96.0F ' a spread pixel in 1/100 inch

        ''' <summary>
        ''' One of the three sections of a header or footer line; Font stays Nothing until text
        ''' lands in it, which is how LineHeight and DrawLines skip empty sections.
        ''' </summary>
        Private Class Part
            Public Text As String = ""
            Public Font As Font
        End Class

        Private Sub New(sheet As SheetView)
            sh = sheet : pi = sheet.PrintInfo
            cols.AddRange(Enumerable.Range(0, sh.ColumnCount).Where(Function(c) sh.Columns(c).Visible))
            rows.AddRange(Enumerable.Range(0, sh.RowCount).Where(Function(r) sh.Rows(r).Visible))
        End Sub

        ''' <summary>
        ''' Page settings and handlers are set before any dialog; a cancelled print dialog returns
        ''' without printing, and the preview window runs the document through the same handlers.
        ''' </summary>
        Friend Shared Sub Print(sheet As SheetView)
            Dim p As New SheetPrinter(sheet)
            Using doc As New PrintDocument With {.DocumentName = sheet.SheetName}
                With doc.DefaultPageSettings
                    .Landscape = (p.pi.Orientation = PrintOrientation.Landscape)
                    With p.pi.Margin ' no margin set keeps the printer's default (1 inch)
                        ' Margins only replace the printer's when at least one side adds to a
                        ' positive sum.
                        If .Left + .Right + .Top + .Bottom > 0 Then doc.DefaultPageSettings.Margins = New Margins(.Left, .Right, .Top, .Bottom)
                    End With
                End With
                AddHandler doc.BeginPrint, Sub(o, e)
                                               ' Resetting here lets a later run start again at
                                               ' page 1, with a fresh layout.
                                               p.page = 0 : p.pageStarts = Nothing
                                               ' textScale only shrinks text on the Mono runtime
                                               ' when output goes to a printer; previews draw at 1.
                                               p.textScale = If(Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not doc.PrintController.IsPreview, 0.72F, 1)
                                           End Sub
                AddHandler doc.PrintPage, AddressOf p.PrintPage
                If p.pi.ShowPrintDialog Then
                    Using d As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                        If d.ShowDialog() <> DialogResult.OK Then Exit Sub
                    End Using
                End If
                If p.pi.Preview Then
                    Using pv As New PrintPreviewDialog With {.Document = doc, .WindowState = FormWindowState.Maximized}
                        pv.ShowDialog()
                    End Using
                Else
                    doc.Print()
                End If
            End Using
        End Sub

        Private ReadOnly Property RowHeaderWidth As Single
            Get
                ' Only the first row-header column's width counts; 0 when hidden makes DrawRow
                ' leave out the label cell.
                Return If(pi.ShowRowHeader = PrintHeader.Show AndAlso sh.RowHeader.ColumnCount > 0, sh.RowHeader.Columns(0).Width, 0)
            End Get
        End Property

        Private Function HeaderRows() As IEnumerable(Of Integer)
            ' An empty range when column headers are hidden, so no header row is drawn or given
            ' height.
            Return Enumerable.Range(0, If(pi.ShowColumnHeader = PrintHeader.Show, sh.ColumnHeader.RowCount, 0))
        End Function

        Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim g As Graphics = e.Graphics, m As Rectangle = e.MarginBounds
            ' Example: visible columns of 960 pixels give 1000 units; with a 650-unit margin
            ' width, fitScale is 0.65, which then shrinks every width, height and font.
            Dim gridW As Single = (RowHeaderWidth + cols.Sum(Function(c) sh.Columns(c).Width)) * Px
            fitScale = If(gridW > m.Width, m.Width / gridW, 1)
            Dim headH As Single = LinesHeight(g, pi.Header), footH As Single = LinesHeight(g, pi.Footer)
            Dim colHeadH As Single = HeaderRows().Sum(Function(h) sh.ColumnHeader.Rows(h).Height) * Px * fitScale
            If pageStarts Is Nothing Then ' the first page splits the rows into pages, for /pc
                pageStarts = New List(Of Integer) From {0}
                Dim y As Single = 0, room As Single = m.Height - headH - footH - colHeadH
                For i As Integer = 0 To rows.Count - 1
                    Dim h As Single = sh.Rows(rows(i)).Height * Px * fitScale
                    ' The y > 0 test keeps at least one row on each page, even one taller than
                    ' room. With room 800 and rows of 300: 300, 600, then 900 overflows, so the
                    ' third row starts page 2.
                    If y + h > room AndAlso y > 0 Then pageStarts.Add(i) : y = 0
                    y += h
                Next
            End If
            page += 1
            DrawLines(g, pi.Header, m.Left, m.Top, m.Width)
            Dim top As Single = m.Top + headH
            For Each h As Integer In HeaderRows()
                Dim rh As Single = sh.ColumnHeader.Rows(h).Height * Px * fitScale
                DrawRow(g, m.Left, top, rh, "", Function(c) sh.ColumnHeader.Cells(h, c).Text, Function(c) StringAlignment.Center, True)
                top += rh
            Next
            ' The row before the next page's start, or the last row on the final page. With
            ' pageStarts {0, 2, 4} and 5 rows, page 3 prints row 4 alone; with no visible rows
            ' last is -1 and only headers print.
            Dim last As Integer = If(page < pageStarts.Count, pageStarts(page), rows.Count) - 1
            For i As Integer = pageStarts(page - 1) To last
                Dim r As Integer = rows(i), rh As Single = sh.Rows(r).Height * Px * fitScale
                DrawRow(g, m.Left, top, rh, CStr(r + 1), Function(c) CellText(r, c), Function(c) Align(r, c), False)
                top += rh
            Next
            DrawLines(g, pi.Footer, m.Left, m.Bottom - footH, m.Width)
            ' Pages continue until page reaches the number of page starts.
            e.HasMorePages = page < pageStarts.Count
        End Sub

        Private Function CellText(r As Integer, c As Integer) As String
            Dim v As Object = sh.Cells(r, c).Value
            ' Booleans print as V when true and blank when false, in place of the cell's text.
            If TypeOf v Is Boolean Then Return If(CBool(v), "V", "")
            Return sh.Cells(r, c).Text
        End Function

        ''' <summary>
        ''' An explicit cell alignment wins; otherwise numeric values go right and the rest left,
        ''' with strings and booleans kept left even when they read as numbers.
        ''' </summary>
        Private Function Align(r As Integer, c As Integer) As StringAlignment
            Select Case sh.Cells(r, c).HorizontalAlignment
                Case CellHorizontalAlignment.Left : Return StringAlignment.Near
                Case CellHorizontalAlignment.Center : Return StringAlignment.Center
                Case CellHorizontalAlignment.Right : Return StringAlignment.Far
            End Select
            Dim v As Object = sh.Cells(r, c).Value
            Return If(v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v), StringAlignment.Far, StringAlignment.Near)
        End Function

        ' One line of cells from the left margin; the row header (rowLabel) first when it is printed.
        Private Sub DrawRow(g As Graphics, left As Single, top As Single, height As Single, rowLabel As String, text As Func(Of Integer, String), align As Func(Of Integer, StringAlignment), isHeader As Boolean)
            If RowHeaderWidth > 0 Then
                ' Column-header rows get an empty box in the row-header slot so their columns line
                ' up with the body.
                Cell(g, New RectangleF(left, top, RowHeaderWidth * Px * fitScale, height), If(isHeader, "", rowLabel), StringAlignment.Center, True)
                left += RowHeaderWidth * Px * fitScale
            End If
            For Each c As Integer In cols
                Dim w As Single = sh.Columns(c).Width * Px * fitScale
                Cell(g, New RectangleF(left, top, w, height), text(c), align(c), isHeader)
                left += w
            Next
        End Sub

        Private Sub Cell(g As Graphics, r As RectangleF, text As String, align As StringAlignment, isHeader As Boolean)
            ' Header cells are always outlined and filled only with ShowColor; body cells are
            ' outlined only with ShowGrid.
            If isHeader AndAlso pi.ShowColor Then g.FillRectangle(Brushes.Gainsboro, r)
            If pi.ShowGrid OrElse isHeader Then g.DrawRectangle(Pens.DimGray, r.X, r.Y, r.Width, r.Height)
            Dim f As Font = If(sh.DefaultStyle.Font, Control.DefaultFont)
            ' Leaves 2 units of padding on each side, so text stays off the grid lines.
            r.Inflate(-2, 0)
            Using ft As New Font(f.FontFamily, f.SizeInPoints * fitScale, If(isHeader, FontStyle.Bold, FontStyle.Regular))
                DrawText(g, text, ft, r, align, StringAlignment.Center)
            End Using
        End Sub

        ' Text at a point inside r (cut to its width), aligned as asked. Mono's printer Graphics draws text
        ' 100/72 too large and too far from the origin, and nothing in a layout rectangle; textScale undoes the first.
        Private Sub DrawText(g As Graphics, text As String, f As Font, r As RectangleF, align As StringAlignment, lineAlign As StringAlignment)
            Dim sz As SizeF = g.MeasureString(text, f)
            ' Drops one trailing character at a time until the text fits; an empty string stops
            ' the loop.
            Do While sz.Width > r.Width AndAlso text.Length > 0
                text = text.Substring(0, text.Length - 1) : sz = g.MeasureString(text, f)
            Loop
            ' Near, Center and Far are 0, 1 and 2, so halving gives none, half or all of the free
            ' space: width 100, text 40, Far puts x at left + 60.
            Dim x As Single = r.Left + (r.Width - sz.Width) * CInt(align) / 2
            Dim y As Single = r.Top + (r.Height - sz.Height) * CInt(lineAlign) / 2
            ' Save and Restore keep the text scale off the grid lines drawn afterwards.
            Dim st = g.Save()
            g.ScaleTransform(textScale, textScale)
            g.DrawString(text, f, Brushes.Black, x, y)
            g.Restore(st)
        End Sub

        ' The header or footer as lines of three parts (left, centre, right).
        Private Function Lines(spec As String) As List(Of Part())
            Dim result As New List(Of Part())
            ' Nothing or blank text yields no lines, so the band takes no height and draws
            ' nothing.
            If Trim(spec & "") = "" Then Return result
            ' Font settings carry across sections and lines; /fb1 stays in force until /fb0.
            Dim name As String = "돋움", size As Single = 10, style As FontStyle = FontStyle.Regular
            For Each line As String In Regex.Split(spec, "/n")
                Dim parts() As Part = {New Part, New Part, New Part}, sec As Integer = 0
                ' /pc is tried before /p, so it is not read as a page number followed by c.
                ' Example: "/lPage /p of /pc" fills the left section with "Page 3 of 5".
                For Each t As Match In Regex.Matches(line, "/f([nz])""([^""]*)""|/f([biuks])(\d)|/(pc|p|l|c|r|d|t|/)|[^/]+|/")
                    Dim add As String = Nothing
                    If t.Groups(1).Success Then
                        ' The size goes through Val, so text that is not a number gives size 0.
                        If t.Groups(1).Value = "n" Then name = t.Groups(2).Value Else size = CSng(Val(t.Groups(2).Value))
                    ElseIf t.Groups(3).Success Then
                        ' InStr gives 1 to 4 for b, i, u, k; s is not found, so it picks Regular,
                        ' which leaves the style unchanged.
                        Dim fs As FontStyle = Choose(InStr("biuk", t.Groups(3).Value) + 1, FontStyle.Regular, FontStyle.Bold, FontStyle.Italic, FontStyle.Underline, FontStyle.Strikeout)
                        ' The digit 1 sets the flag; any other digit clears it.
                        style = If(t.Groups(4).Value = "1", style Or fs, style And Not fs)
                    ElseIf t.Groups(5).Success Then
                        Select Case t.Groups(5).Value
                            Case "l" : sec = 0
                            Case "c" : sec = 1
                            Case "r" : sec = 2
                            ' During the measuring in PrintPage, page still holds the previous
                            ' number, and /pc gives 0 before the first layout; only heights come
                            ' from that pass.
                            Case "p" : add = CStr(page)
                            Case "pc" : add = CStr(If(pageStarts Is Nothing, 0, pageStarts.Count))
                            Case "d" : add = Format(Now, "yyyy-MM-dd")
                            Case "t" : add = Format(Now, "HH:mm:ss")
                            Case "/" : add = "/"
                        End Select
                    Else
                        add = t.Value
                    End If
                    If add IsNot Nothing Then
                        parts(sec).Text &= add
                        ' A section's font is the one in force when its last piece of text was
                        ' added.
                        parts(sec).Font = New Font(pelnodexDrawPrint.clsDrawPrint.FontName(name), size, style)
                    End If
                Next
                result.Add(parts)
            Next
            Return result
        End Function

        Private Function LineHeight(g As Graphics, parts() As Part) As Single
            ' A sample character at 10 points sets the minimum, so short or small-font lines still
            ' get a standard height.
            Return Math.Max(g.MeasureString("가", New Font(pelnodexDrawPrint.clsDrawPrint.FontName("돋움"), 10)).Height,
                            parts.Where(Function(p) p.Font IsNot Nothing).Select(Function(p) g.MeasureString(p.Text, p.Font).Height).DefaultIfEmpty(0).Max())
        End Function

        Private Function LinesHeight(g As Graphics, spec As String) As Single
            Return Lines(spec).Sum(Function(l) LineHeight(g, l))
        End Function

        Private Sub DrawLines(g As Graphics, spec As String, left As Single, top As Single, width As Single)
            For Each parts() As Part In Lines(spec)
                Dim h As Single = LineHeight(g, parts)
                For i As Integer = 0 To 2
                    If parts(i).Font Is Nothing Then Continue For
                    ' Section 0, 1, 2 maps to Near, Center, Far (left, centre, right); Far as the
                    ' line alignment sets text on the bottom of its line box.
                    DrawText(g, parts(i).Text, parts(i).Font, New RectangleF(left, top, width, h), CType(i, StringAlignment), StringAlignment.Far)
                Next
                top += h
            Next
        End Sub
    End Class
End Namespace

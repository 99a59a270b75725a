' Stands in for FarPoint Spread's drawing (FarPoint.Win.Spread.FpSpread): headers, the cells on screen with
' their styles, cell types, spans, grid lines and borders, the selection, the active cell and the sheet tabs.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Partial Public Class FpSpread
        Private Shared ReadOnly SelectBrush As New SolidBrush(Color.FromArgb(70, 51, 153, 255))
        Private Shared ReadOnly HeaderBack As Color = Color.FromArgb(240, 240, 240)
        Private Shared ReadOnly HeaderLine As Color = Color.FromArgb(171, 171, 171)

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, s = ActiveSheet
            If layoutDirty Then UpdateScrollBars()
            ' a transparent gray area shows the spread's own back colour
            g.Clear(If(s Is Nothing OrElse s.GrayAreaBackColor.A < 255, BackColor, s.GrayAreaBackColor))
            If s Is Nothing Then Exit Sub
            Dim cols = ColumnLayout(), rows = RowLayout(), a = CellArea
            ' cells
            g.SetClip(a)
            Dim done As New HashSet(Of Long)
            For Each sp In s.Spans
                DrawSpan(g, Area.Data, sp, rows, cols, done)
            Next
            For Each r In rows
                For Each c In cols
                    If Not done.Contains(CellKey(r.Row, c.Col)) Then DrawCell(g, Area.Data, r.Row, c.Col, New Rectangle(c.X, r.Y, c.W, r.H))
                Next
            Next
            ' the active cell
            If s.ActiveRowIndex < s.RowCount AndAlso s.ActiveColumnIndex < s.ColumnCount Then
                Dim ar = rows.FirstOrDefault(Function(r) r.Row = s.ActiveRowIndex), ac = cols.FirstOrDefault(Function(c) c.Col = s.ActiveColumnIndex)
                If ar.H > 0 AndAlso s.RowSelecting Then
                    Using p As New Pen(Color.FromArgb(51, 102, 204)) With {.DashStyle = Drawing2D.DashStyle.Dot}
                        g.DrawRectangle(p, a.Left, ar.Y, Math.Min(a.Width, cols.Sum(Function(c) c.W)) - 1, ar.H - 1)
                    End Using
                ElseIf ar.H > 0 AndAlso ac.W > 0 Then
                    Using p As New Pen(Color.FromArgb(33, 115, 70), 2)
                        g.DrawRectangle(p, ac.X + 1, ar.Y + 1, ac.W - 2, ar.H - 2)
                    End Using
                End If
            End If
            ' column header
            If s.HdrVisible AndAlso HeaderHeight > 0 Then
                g.SetClip(New Rectangle(a.Left, 0, a.Width, HeaderHeight))
                Dim hrows As New List(Of (Row As Integer, Y As Integer, H As Integer)), y = 0
                For i = 0 To s.HdrRows.Count - 1
                    If s.HdrRows(i).Visible Then hrows.Add((i, y, CInt(s.HdrRows(i).Height))) : y += CInt(s.HdrRows(i).Height)
                Next
                Dim hdone As New HashSet(Of Long)
                For Each sp In s.HdrSpans
                    DrawSpan(g, Area.ColumnHeader, sp, hrows, cols, hdone)
                Next
                For Each r In hrows
                    For Each c In cols
                        If Not hdone.Contains(CellKey(r.Row, c.Col)) Then DrawCell(g, Area.ColumnHeader, r.Row, c.Col, New Rectangle(c.X, r.Y, c.W, r.H))
                    Next
                Next
            End If
            ' row header
            If s.RowHdrVisible AndAlso RowHeaderWidth > 0 Then
                g.SetClip(New Rectangle(0, a.Top, RowHeaderWidth, a.Height))
                For Each r In rows
                    Dim x = 0
                    For i = 0 To s.RowHeaderCols.Count - 1
                        If Not s.RowHeaderCols(i).Visible Then Continue For
                        DrawCell(g, Area.RowHeader, r.Row, i, New Rectangle(x, r.Y, CInt(s.RowHeaderCols(i).Width), r.H))
                        x += CInt(s.RowHeaderCols(i).Width)
                    Next
                Next
            End If
            g.ResetClip()
            If HeaderHeight > 0 AndAlso RowHeaderWidth > 0 Then DrawHeaderBox(g, New Rectangle(0, 0, RowHeaderWidth, HeaderHeight))
            ' sheet tabs
            If ShowTabs Then
                Dim ty = ClientSize.Height - hScroll.Height, x = 2, tabsW = CInt(ClientSize.Width * TabStripRatio)
                g.FillRectangle(SystemBrushes.Control, 0, ty, tabsW, hScroll.Height)
                For i = 0 To Sheets.Count - 1
                    Dim w = TextRenderer.MeasureText(Sheets(i).SheetName, Font).Width + 12
                    Dim r As New Rectangle(x, ty, w, hScroll.Height - 1)
                    g.FillRectangle(If(i = activeIndex, Brushes.White, SystemBrushes.ControlLight), r)
                    g.DrawRectangle(SystemPens.ControlDark, r)
                    TextRenderer.DrawText(g, Sheets(i).SheetName, Font, r, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
                    x += w
                Next
            End If
            If BorderStyle <> BorderStyle.None Then g.DrawRectangle(SystemPens.ControlDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        End Sub

        Friend Shared Function CellKey(r As Integer, c As Integer) As Long
            Return CLng(r) * 1000000L + c
        End Function

        ' Draws a span over the part of it that is on screen, and marks its cells as drawn.
        Private Sub DrawSpan(g As Graphics, area As Area, sp As Rectangle, rows As List(Of (Row As Integer, Y As Integer, H As Integer)), cols As List(Of (Col As Integer, X As Integer, W As Integer)), done As HashSet(Of Long))
            Dim rs = rows.Where(Function(r) r.Row >= sp.Y AndAlso r.Row < sp.Bottom).ToList()
            Dim cs = cols.Where(Function(c) c.Col >= sp.X AndAlso c.Col < sp.Right).ToList()
            If rs.Count = 0 OrElse cs.Count = 0 Then Exit Sub
            For Each r In rs
                For Each c In cs : done.Add(CellKey(r.Row, c.Col)) : Next
            Next
            Dim rect = Rectangle.FromLTRB(cs.Min(Function(c) c.X), rs.Min(Function(r) r.Y), cs.Max(Function(c) c.X + c.W), rs.Max(Function(r) r.Y + r.H))
            DrawCell(g, area, sp.Y, sp.X, rect)
        End Sub

        Private Sub DrawHeaderBox(g As Graphics, r As Rectangle)
            Using b As New SolidBrush(HeaderBack) : g.FillRectangle(b, r) : End Using
            Using p As New Pen(HeaderLine)
                g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
                g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
            End Using
        End Sub

        Private Sub DrawCell(g As Graphics, area As Area, r As Integer, c As Integer, rect As Rectangle)
            Dim s = ActiveSheet
            Dim back = s.Style(area, r, c, Function(x) x.BackColor, Function(x) Not x.BackColor.IsEmpty, Color.Empty)
            Dim fore = s.Style(area, r, c, Function(x) x.ForeColor, Function(x) Not x.ForeColor.IsEmpty, Color.Black)
            Dim font = s.Style(area, r, c, Function(x) x.Font, Function(x) x.Font IsNot Nothing, Me.Font)
            Dim ha = s.Style(area, r, c, Function(x) x.HorizontalAlignment, Function(x) x.HorizontalAlignment <> CellHorizontalAlignment.General, CellHorizontalAlignment.General)
            Dim va = s.Style(area, r, c, Function(x) x.VerticalAlignment, Function(x) x.VerticalAlignment <> CellVerticalAlignment.General, CellVerticalAlignment.General)
            Dim text = s.GetText(area, r, c)
            If area <> Area.Data Then
                DrawHeaderBox(g, rect)
                If Not back.IsEmpty Then Using b As New SolidBrush(back) : g.FillRectangle(b, rect.Left, rect.Top, rect.Width - 1, rect.Height - 1) : End Using
                If ha = CellHorizontalAlignment.General Then ha = CellHorizontalAlignment.Center
                If area = Area.ColumnHeader AndAlso c = s.SortColumn AndAlso r = s.HdrRows.Count - 1 Then text &= If(s.SortAscending, " ▲", " ▼")
                DrawText(g, text, font, fore, rect, ha, va, True)
                Exit Sub
            End If
            Using b As New SolidBrush(If(back.IsEmpty, If(s.DefaultStyle.BackColor.IsEmpty, Color.White, s.DefaultStyle.BackColor), back)) : g.FillRectangle(b, rect) : End Using
            If s.IsSelected(r, c) OrElse (s.RowSelecting AndAlso r = s.ActiveRowIndex AndAlso s.Sel.Count = 0) Then g.FillRectangle(SelectBrush, rect)
            Dim ct = s.GetCellType(area, r, c)
            Dim d = s.Data(area, r, c, False)
            If TypeOf ct Is CheckBoxCellType Then
                Dim box As New Rectangle(rect.Left + (rect.Width - 13) \ 2, rect.Top + (rect.Height - 13) \ 2, 13, 13)
                ' Only a centred checked or unchecked box is drawn, with no caption. Spread's
                ' check box cell can also show caption text and, when three-state, an
                ' indeterminate box.
                ControlPaint.DrawCheckBox(g, box, If(CheckBoxCellType.IsChecked(If(d Is Nothing, Nothing, d.Value)), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            ElseIf TypeOf ct Is ButtonCellType Then
                Dim bt = DirectCast(ct, ButtonCellType), br = Rectangle.Inflate(rect, -1, -1)
                ' The button is always drawn in its normal raised state. It never shows the
                ' pressed look that Spread's button cells give while being clicked.
                ControlPaint.DrawButton(g, br, ButtonState.Normal)
                If bt.Picture IsNot Nothing Then
                    Dim ph = Math.Min(bt.Picture.Height, br.Height - 2), pw = CInt(bt.Picture.Width * ph / Math.Max(1, bt.Picture.Height))
                    g.DrawImage(bt.Picture, br.Left + (br.Width - pw) \ 2, br.Top + (br.Height - ph) \ 2, pw, ph)
                Else
                    DrawText(g, If(bt.Text <> "", bt.Text, text), font, fore, br, CellHorizontalAlignment.Center, CellVerticalAlignment.Center, False)
                End If
            Else
                If ha = CellHorizontalAlignment.General Then
                    Dim v = If(d Is Nothing, Nothing, d.Value)
                    ha = If(TypeOf ct Is NumberCellType OrElse (ct Is Nothing AndAlso v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso IsNumeric(v)), CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
                End If
                Dim wrap = TypeOf ct Is TextCellType AndAlso (DirectCast(ct, TextCellType).WordWrap OrElse DirectCast(ct, TextCellType).Multiline)
                Dim tr = rect
                If TypeOf ct Is ComboBoxCellType AndAlso r = s.ActiveRowIndex AndAlso c = s.ActiveColumnIndex AndAlso s.CanEdit(r, c) Then
                    Dim ar As New Rectangle(rect.Right - 16, rect.Top + 1, 15, rect.Height - 2)
                    ControlPaint.DrawComboButton(g, ar, ButtonState.Flat)
                    tr.Width -= 16
                End If
                DrawText(g, text, font, fore, tr, ha, va, wrap)
            End If
            Dim hl = s.HorizontalGridLine, vl = s.VerticalGridLine
            ' Any grid line type other than None is drawn as a flat one-pixel line in the line's
            ' colour. Spread gives its raised and lowered types a 3-D look.
            If hl IsNot Nothing AndAlso hl.Type <> GridLineType.None Then Using p As New Pen(hl.Color) : g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1) : End Using
            If vl IsNot Nothing AndAlso vl.Type <> GridLineType.None Then Using p As New Pen(vl.Color) : g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1) : End Using
            Dim border = s.Style(area, r, c, Function(x) x.Border, Function(x) x.Border IsNot Nothing, Nothing)
            If border IsNot Nothing Then border.Draw(g, rect)
        End Sub

        Friend Shared Sub DrawText(g As Graphics, text As String, font As Font, fore As Color, rect As Rectangle, ha As CellHorizontalAlignment, va As CellVerticalAlignment, wrap As Boolean)
            If text = "" Then Exit Sub
            Dim f = TextFormatFlags.NoPrefix Or TextFormatFlags.LeftAndRightPadding
            ' Distributed alignment is only centred here. It is not spread across the cell's width
            ' as Spread draws it.
            f = f Or If(ha = CellHorizontalAlignment.Right, TextFormatFlags.Right, If(ha = CellHorizontalAlignment.Center OrElse ha = CellHorizontalAlignment.Distributed, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
            f = f Or If(va = CellVerticalAlignment.Top, TextFormatFlags.Top, If(va = CellVerticalAlignment.Bottom, TextFormatFlags.Bottom, TextFormatFlags.VerticalCenter))
            f = f Or If(wrap OrElse text.Contains(vbLf), TextFormatFlags.WordBreak, TextFormatFlags.SingleLine)
            TextRenderer.DrawText(g, text, font, rect, fore, f)
        End Sub
    End Class
End Namespace

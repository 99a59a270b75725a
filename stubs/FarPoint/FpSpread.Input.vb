' Stands in for FarPoint Spread's mouse and keyboard handling (FarPoint.Win.Spread.FpSpread): clicking selects
' and raises CellClick/LeaveCell/EnterCell, a text box edits a cell (EditModeOn, EditChange, EditModeOff,
' Change), check boxes tick and buttons press (ButtonClicked), a combo picks (ComboSelChange).
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread
    Partial Public Class FpSpread
        Private Enum HitArea
            None
            Cell
            ColumnHeader
            RowHeader
            Corner
            Tab
        End Enum

        ' What lies under a point: the area and the row and column (a header row or column in the headers).
        Private Function HitTest(p As Point, ByRef row As Integer, ByRef col As Integer) As HitArea
            Dim s = ActiveSheet, a = CellArea
            row = -1 : col = -1
            If s Is Nothing Then Return HitArea.None
            If ShowTabs AndAlso p.Y >= ClientSize.Height - hScroll.Height AndAlso p.X < ClientSize.Width * TabStripRatio Then
                Dim x = 2
                For i = 0 To Sheets.Count - 1
                    x += TextRenderer.MeasureText(Sheets(i).SheetName, Font).Width + 12
                    If p.X < x Then row = i : Return HitArea.Tab
                Next
                Return HitArea.None
            End If
            Dim cl = ColumnLayout().FirstOrDefault(Function(c) p.X >= c.X AndAlso p.X < c.X + c.W)
            Dim rl = RowLayout().FirstOrDefault(Function(r) p.Y >= r.Y AndAlso p.Y < r.Y + r.H)
            If p.Y < a.Top AndAlso p.X < a.Left Then Return HitArea.Corner
            If p.Y < a.Top Then
                If cl.W = 0 Then Return HitArea.None
                col = cl.Col
                Dim y = 0
                For i = 0 To s.HdrRows.Count - 1
                    If Not s.HdrRows(i).Visible Then Continue For
                    y += CInt(s.HdrRows(i).Height)
                    If p.Y < y Then row = i : Exit For
                Next
                Return HitArea.ColumnHeader
            End If
            If rl.H = 0 Then Return HitArea.None
            row = rl.Row
            If p.X < a.Left Then col = 0 : Return HitArea.RowHeader
            If cl.W = 0 OrElse Not a.Contains(p) Then Return HitArea.None
            col = cl.Col
            ' a click inside a span goes to its anchor cell
            For Each sp In s.Spans
                If sp.Contains(col, row) Then row = sp.Y : col = sp.X : Exit For
            Next
            Return HitArea.Cell
        End Function

        Private Function CellRect(row As Integer, col As Integer) As Rectangle
            Dim rl = RowLayout().FirstOrDefault(Function(r) r.Row = row), cl = ColumnLayout().FirstOrDefault(Function(c) c.Col = col)
            If rl.H = 0 OrElse cl.W = 0 Then Return Rectangle.Empty
            Return New Rectangle(cl.X, rl.Y, cl.W, rl.H)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Not Focused Then Focus()
            EndEdit(True)
            Dim row, col As Integer
            Dim hit = HitTest(e.Location, row, col)
            Dim s = ActiveSheet
            Select Case hit
                Case HitArea.Tab
                    ActiveSheetIndex = row
                Case HitArea.ColumnHeader, HitArea.RowHeader, HitArea.Cell
                    Dim args As New CellClickEventArgs(row, col, e.X, e.Y, e.Button, hit = HitArea.ColumnHeader, hit = HitArea.RowHeader)
                    RaiseEvent CellClick(Me, args)
                    ' A column-header click here only raises CellClick, then stops: the column is
                    ' not selected and the active cell stays put. In Spread, a click on a column
                    ' header selects that column.
                    If args.Cancel OrElse e.Button <> MouseButtons.Left OrElse hit = HitArea.ColumnHeader Then Exit Sub
                    If hit = HitArea.RowHeader Then col = s.ActiveColumnIndex
                    dragBlock = If(AllowDragDrop AndAlso hit = HitArea.Cell, s.Sel.FirstOrDefault(Function(x) x.Contains(row, col)), Nothing)
                    dragStart = New Point(col, row)
                    If Not MoveActiveCell(row, col) Then Exit Sub
                    Dim rowSel = s.RowSelecting OrElse hit = HitArea.RowHeader
                    Dim normal = s.OperationMode = OperationMode.Normal
                    Dim ctrl = (ModifierKeys And Keys.Control) <> 0 AndAlso (s.OperationMode = OperationMode.ExtendedSelect OrElse (normal AndAlso s.SelectionPolicy = Model.SelectionPolicy.MultiRange))
                    Dim shift = (ModifierKeys And Keys.Shift) <> 0 AndAlso (s.OperationMode = OperationMode.ExtendedSelect OrElse s.OperationMode = OperationMode.MultiSelect OrElse (normal AndAlso s.SelectionPolicy <> Model.SelectionPolicy.Single))
                    If shift Then
                        s.Sel.Clear()
                        s.Sel.Add(New CellRange(Math.Min(selAnchor.Y, row), If(rowSel, -1, Math.Min(selAnchor.X, col)), Math.Abs(row - selAnchor.Y) + 1, Math.Abs(col - selAnchor.X) + 1))
                    Else
                        If Not ctrl Then s.Sel.Clear()
                        s.Sel.Add(New CellRange(row, If(rowSel, -1, col), 1, 1))
                        selAnchor = New Point(col, row)
                    End If
                    Invalidate()
                    If hit = HitArea.Cell AndAlso s.CanEdit(row, col) Then
                        Dim ct = s.GetCellType(Area.Data, row, col)
                        If TypeOf ct Is CheckBoxCellType Then
                            s.Cells(row, col).Value = Not CheckBoxCellType.IsChecked(s.Cells(row, col).Value)
                            RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(row, col))
                        ElseIf TypeOf ct Is ButtonCellType Then
                            RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(row, col))
                        ElseIf TypeOf ct Is ComboBoxCellType Then
                            StartEdit(row, col, Nothing)
                        End If
                    End If
            End Select
        End Sub

        Private dragBlock As CellRange, dragStart As Point

        ' Letting go of a dragged block on another cell raises DragDropBlock; unless cancelled, the values move.
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim b = dragBlock, s = ActiveSheet
            dragBlock = Nothing
            If b Is Nothing OrElse e.Button <> MouseButtons.Left Then Exit Sub
            Dim row, col As Integer
            If HitTest(e.Location, row, col) <> HitArea.Cell OrElse (row = dragStart.Y AndAlso col = dragStart.X) Then Exit Sub
            Dim r0 = Math.Max(b.Row, 0), c0 = Math.Max(b.Column, 0)
            Dim rc = If(b.Row < 0, s.RowCount, b.RowCount), cc = If(b.Column < 0, s.ColumnCount, b.ColumnCount)
            Dim args As New DragDropBlockEventArgs(r0, c0, rc, cc, Math.Max(0, r0 + row - dragStart.Y), If(b.Column < 0, 0, Math.Max(0, c0 + col - dragStart.X)))
            RaiseEvent DragDropBlock(Me, args)
            If args.Cancel Then Exit Sub
            Dim vals = Enumerable.Range(0, rc).Select(Function(i) Enumerable.Range(0, cc).Select(Function(j) s.Cells(r0 + i, c0 + j).Value).ToArray()).ToArray()
            s.ClearRange(r0, c0, rc, cc, True)
            For i = 0 To rc - 1
                For j = 0 To cc - 1
                    s.Cells(args.ToRow + i, args.ToColumn + j).Value = vals(i)(j)
                Next
            Next
            s.SetActiveCell(args.ToRow, args.ToColumn)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim row, col As Integer
            Dim hit = HitTest(e.Location, row, col)
            If hit <> HitArea.Cell AndAlso hit <> HitArea.ColumnHeader AndAlso hit <> HitArea.RowHeader Then Exit Sub
            Dim args As New CellClickEventArgs(row, col, e.X, e.Y, e.Button, hit = HitArea.ColumnHeader, hit = HitArea.RowHeader)
            RaiseEvent CellDoubleClick(Me, args)
            If Not args.Cancel AndAlso hit = HitArea.Cell AndAlso editor Is Nothing AndAlso ActiveSheet.CanEdit(row, col) Then StartEdit(row, col, Nothing)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim s = ActiveSheet
            If s Is Nothing Then Exit Sub
            EndEdit(True)
            s.TopRow = Math.Max(0, Math.Min(s.RowCount - 1, s.TopRow - Math.Sign(e.Delta) * 3))
            SheetChanged()
        End Sub

        ''' <summary>
        ''' Mouse movement only drives text tips here. Dragging with the left button held does not
        ''' extend the selection, as it does in Spread.
        ''' </summary>
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If TextTipPolicy = TextTipPolicy.Off Then Exit Sub
            Dim row, col As Integer
            Dim hit = HitTest(e.Location, row, col)
            If tipCell = New Point(col, row) Then Exit Sub
            tipCell = New Point(col, row)
            tip.SetToolTip(Me, Nothing)
            If hit <> HitArea.Cell AndAlso hit <> HitArea.ColumnHeader AndAlso hit <> HitArea.RowHeader Then Exit Sub
            Dim args As New TextTipFetchEventArgs(row, col, hit = HitArea.ColumnHeader, hit = HitArea.RowHeader)
            RaiseEvent TextTipFetch(Me, args)
            ' The tip shows the cell's text.
            Dim t = ActiveSheet.GetText(If(hit = HitArea.ColumnHeader, Area.ColumnHeader, If(hit = HitArea.RowHeader, Area.RowHeader, Area.Data)), row, col)
            ' Only ShowTip is read from the handler's arguments. Any TipText the TextTipFetch
            ' handler sets is ignored, unlike Spread, which shows the handler's text.
            If args.ShowTip AndAlso t <> "" Then tip.SetToolTip(Me, t)
        End Sub

        ' Moves the active cell, raising LeaveCell (which may cancel) and EnterCell.
        Private Function MoveActiveCell(row As Integer, col As Integer) As Boolean
            Dim s = ActiveSheet
            If row < 0 OrElse col < 0 OrElse row >= s.RowCount OrElse col >= s.ColumnCount Then Return False
            If row <> s.ActiveRowIndex OrElse col <> s.ActiveColumnIndex Then
                Dim la As New LeaveCellEventArgs(s.ActiveRowIndex, s.ActiveColumnIndex, row, col)
                RaiseEvent LeaveCell(Me, la)
                If la.Cancel Then Return False
                s.ActiveRowIndex = row : s.ActiveColumnIndex = col
                ShowCell(row, col)
                RaiseEvent EnterCell(Me, New EnterCellEventArgs(row, col))
            End If
            Invalidate()
            Return True
        End Function

        ' ---- keyboard ----
        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Escape
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ' A key goes to DialogKey, then (unless it is one of the spread's own moving keys, Enter, Tab, the
        ' arrows, PageUp/PageDown, Home and End) to KeyDown, then to the sheet's own move; a handler that
        ' moves the active cell (or sets Handled) takes the key over.
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            Dim s = ActiveSheet
            If s Is Nothing Then MyBase.OnKeyDown(e) : Exit Sub
            Dim r0 = s.ActiveRowIndex, c0 = s.ActiveColumnIndex
            Dim moved = Function() r0 <> s.ActiveRowIndex OrElse c0 <> s.ActiveColumnIndex OrElse s IsNot ActiveSheet
            Dim dk As New DialogKeyEventArgs(e.KeyData)
            RaiseEvent DialogKey(Me, dk)
            If dk.Handled OrElse moved() Then e.Handled = True : Exit Sub
            If Array.IndexOf({Keys.Enter, Keys.Tab, Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End}, e.KeyCode) < 0 Then MyBase.OnKeyDown(e)
            If e.Handled OrElse moved() Then Exit Sub
            Select Case e.KeyCode
                Case Keys.F2
                    If s.CanEdit(r0, c0) Then StartEdit(r0, c0, Nothing)
                Case Keys.Space
                    If s.CanEdit(r0, c0) AndAlso TypeOf s.GetCellType(Area.Data, r0, c0) Is CheckBoxCellType Then
                        s.Cells(r0, c0).Value = Not CheckBoxCellType.IsChecked(s.Cells(r0, c0).Value)
                        RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(r0, c0))
                    End If
                Case Keys.Escape
                Case Else
                    Navigate(e.KeyCode)
            End Select
        End Sub

        Private Sub Navigate(key As Keys)
            Dim s = ActiveSheet, r = s.ActiveRowIndex, c = s.ActiveColumnIndex
            Dim nextRow = Function(from As Integer, dirn As Integer) As Integer
                              Dim i = from + dirn
                              While i >= 0 AndAlso i < s.RowCount AndAlso Not s.Rws(i).Visible : i += dirn : End While
                              Return If(i >= 0 AndAlso i < s.RowCount, i, from)
                          End Function
            Dim nextCol = Function(from As Integer, dirn As Integer) As Integer
                              Dim i = from + dirn
                              While i >= 0 AndAlso i < s.ColumnCount AndAlso Not s.Cols(i).Visible : i += dirn : End While
                              Return If(i >= 0 AndAlso i < s.ColumnCount, i, from)
                          End Function
            Select Case key
                Case Keys.Up : r = nextRow(r, -1)
                Case Keys.Down, Keys.Enter : r = nextRow(r, 1)
                Case Keys.Left : c = nextCol(c, -1)
                ' Modifier keys are not looked at. Shift+Tab moves right just like Tab, and
                ' Shift+arrow moves the active cell with a one-cell selection. In Spread,
                ' Shift+Tab moves back and Shift+arrow extends the selection.
                Case Keys.Right, Keys.Tab : c = nextCol(c, 1)
                Case Keys.PageUp : r = Math.Max(0, r - Math.Max(1, RowLayout().Count - 1))
                Case Keys.PageDown : r = Math.Min(s.RowCount - 1, r + Math.Max(1, RowLayout().Count - 1))
                Case Keys.Home : c = nextCol(-1, 1)
                Case Keys.End : c = nextCol(s.ColumnCount, -1)
                Case Else : Exit Sub
            End Select
            If MoveActiveCell(r, c) Then
                s.Sel.Clear()
                s.Sel.Add(New CellRange(r, If(s.RowSelecting, -1, c), 1, 1))
                selAnchor = New Point(c, r)
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim s = ActiveSheet
            If e.Handled OrElse s Is Nothing OrElse editor IsNot Nothing OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = " "c AndAlso TypeOf s.GetCellType(Area.Data, s.ActiveRowIndex, s.ActiveColumnIndex) Is CheckBoxCellType Then Exit Sub
            If s.ActiveRowIndex < s.RowCount AndAlso s.ActiveColumnIndex < s.ColumnCount AndAlso s.CanEdit(s.ActiveRowIndex, s.ActiveColumnIndex) Then
                StartEdit(s.ActiveRowIndex, s.ActiveColumnIndex, e.KeyChar.ToString())
                e.Handled = True
            End If
        End Sub

        ' ---- editing ----
        ' Puts a text box (or for a combo cell, a combo box) over the cell.
        Private Sub StartEdit(row As Integer, col As Integer, typed As String)
            Dim s = ActiveSheet, ct = s.GetCellType(Area.Data, row, col)
            If TypeOf ct Is CheckBoxCellType OrElse TypeOf ct Is ButtonCellType Then Exit Sub
            ShowCell(row, col)
            Dim rect = CellRect(row, col)
            If rect.IsEmpty Then Exit Sub
            editRow = row : editCol = col : editStartText = s.GetText(Area.Data, row, col)
            Dim font = s.Cells(row, col).Font
            If TypeOf ct Is ComboBoxCellType Then
                Dim cb = DirectCast(ct, ComboBoxCellType)
                Dim box As New ComboBox With {.DropDownStyle = If(cb.Editable, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList), .Font = If(font, Me.Font), .IntegralHeight = False}
                If cb.Items IsNot Nothing Then box.Items.AddRange(cb.Items)
                If cb.ListWidth > 0 Then box.DropDownWidth = Math.Max(cb.ListWidth, rect.Width)
                box.SelectedIndex = Math.Min(cb.IndexOf(s.Cells(row, col).Value), box.Items.Count - 1)
                If cb.Editable AndAlso box.SelectedIndex < 0 Then box.Text = editStartText
                AddHandler box.DropDown, Sub() RaiseEvent ComboDropDown(Me, New EditorNotifyEventArgs(editRow, editCol))
                AddHandler box.SelectedIndexChanged, Sub()
                                                             If box.SelectedIndex < 0 Then Exit Sub
                                                             s.Cells(editRow, editCol).Value = cb.ValueAt(box.SelectedIndex)
                                                             RaiseEvent ComboSelChange(Me, New EditorNotifyEventArgs(editRow, editCol))
                                                         End Sub
                AddHandler box.DropDownClosed, Sub() RaiseEvent ComboCloseUp(Me, New EditorNotifyEventArgs(editRow, editCol))
                editor = box
            Else
                Dim tb As New TextBox With {.BorderStyle = BorderStyle.None, .Font = If(font, Me.Font), .Text = If(typed, editStartText)}
                If TypeOf ct Is TextCellType Then
                    Dim t = DirectCast(ct, TextCellType)
                    tb.Multiline = t.Multiline : tb.MaxLength = t.MaxLength : tb.CharacterCasing = t.CharacterCasing
                ElseIf TypeOf ct Is NumberCellType AndAlso typed Is Nothing Then
                    Dim v = s.Cells(row, col).Value
                    tb.Text = If(v Is Nothing OrElse IsDBNull(v), "", Convert.ToString(v))
                End If
                If typed Is Nothing Then editStartText = tb.Text
                tb.TextAlign = If(TypeOf ct Is NumberCellType, System.Windows.Forms.HorizontalAlignment.Right, System.Windows.Forms.HorizontalAlignment.Left)
                AddHandler tb.TextChanged, Sub() RaiseEvent EditChange(Me, New EditorNotifyEventArgs(editRow, editCol, tb))
                editor = tb
            End If
            AddHandler editor.KeyDown, AddressOf EditorKeyDown
            AddHandler editor.PreviewKeyDown, Sub(o, e) If e.KeyCode = Keys.Tab OrElse e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then e.IsInputKey = True
            editor.ImeMode = s.Cols(col).ImeMode
            editor.SetBounds(rect.X + 1, rect.Y + 1, rect.Width - 2, rect.Height - 2)
            Controls.Add(editor)
            editor.Focus()
            If TypeOf editor Is TextBox Then DirectCast(editor, TextBox).SelectionStart = editor.Text.Length
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
            If TypeOf editor Is ComboBox Then DirectCast(editor, ComboBox).DroppedDown = True
            If typed IsNot Nothing Then RaiseEvent EditChange(Me, New EditorNotifyEventArgs(editRow, editCol, editor))
        End Sub

        ' Enter, Tab, Escape and the arrow keys end the edit (Escape dropping it) and go on as keys of the spread.
        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Tab, Keys.Escape, Keys.Up, Keys.Down
                    If TypeOf editor Is ComboBox AndAlso DirectCast(editor, ComboBox).DroppedDown AndAlso e.KeyCode <> Keys.Enter Then Exit Sub
                    If TypeOf editor Is TextBox AndAlso DirectCast(editor, TextBox).Multiline AndAlso e.KeyCode <> Keys.Escape AndAlso e.KeyCode <> Keys.Tab AndAlso e.KeyCode <> Keys.Enter Then Exit Sub
                    e.Handled = True : e.SuppressKeyPress = True
                    EndEdit(e.KeyCode <> Keys.Escape)
                    Focus()
                    OnKeyDown(New KeyEventArgs(e.KeyData))
            End Select
        End Sub

        ' Takes the editor away, storing its text in the cell when commit is set.
        Private Sub EndEdit(commit As Boolean, Optional deferRemove As Boolean = False)
            If editor Is Nothing Then Exit Sub
            Dim ed = editor, s = ActiveSheet
            editor = Nothing
            If commit AndAlso s IsNot Nothing AndAlso editRow < s.RowCount AndAlso editCol < s.ColumnCount Then
                If TypeOf ed Is ComboBox Then
                    Dim cb = DirectCast(s.GetCellType(Area.Data, editRow, editCol), ComboBoxCellType), box = DirectCast(ed, ComboBox)
                    If cb.Editable AndAlso box.SelectedIndex < 0 Then s.Cells(editRow, editCol).Text = box.Text
                ElseIf ed.Text <> editStartText Then
                    s.Cells(editRow, editCol).Text = ed.Text
                End If
            End If
            If deferRemove Then
                BeginInvoke(New Action(Sub()
                                           Controls.Remove(ed)
                                           ed.Dispose()
                                       End Sub))
            Else
                Controls.Remove(ed) : ed.Dispose()
            End If
            Invalidate()
        End Sub

        ' Focus going to another control of the screen (a button) ends the edit with its text kept.
        Protected Overrides Sub OnLeave(e As EventArgs)
            If editor IsNot Nothing Then EndEdit(True, True)
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace

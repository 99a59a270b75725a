' Stands in for FarPoint Spread's SheetView (FarPoint.Win.Spread.SheetView): the sheet itself, its size,
' active cell, selections, spans, sorting and the look-ups the screens make on it.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread.Model
    ' A selected block; Row or Column is -1 when whole columns or rows are selected.
    Public Class CellRange
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            _Row = row : _Column = column : _RowCount = rowCount : _ColumnCount = columnCount
        End Sub
        Friend Function Contains(r As Integer, c As Integer) As Boolean
            Return (Row = -1 OrElse (r >= Row AndAlso r < Row + RowCount)) AndAlso (Column = -1 OrElse (c >= Column AndAlso c < Column + ColumnCount))
        End Function
    End Class

End Namespace

Namespace FarPoint.Win.Spread
    Public Class FilterBar
        Public ReadOnly Property DefaultStyle As New NamedStyle
    End Class

    Public Class SheetView
        Implements ISupportInitialize
        Friend Owner As FpSpread
        Friend Rws As New List(Of Row), Cols As New List(Of Column)
        Friend DefRow As New Row, DefCol As New Column
        Friend HdrRows As New List(Of Row), FtrRows As New List(Of Row), HdrDefRow As New Row, FtrDefRow As New Row
        Friend RowHeaderCols As New List(Of Column), RowHeaderDefCol As New Column With {.Width = 35}
        Friend HdrStyle As New NamedStyle, RowHdrStyle As New NamedStyle, FtrStyle As New NamedStyle
        Friend HdrVisible As Boolean = True, RowHdrVisible As Boolean = True
        Friend Spans As New List(Of Rectangle), HdrSpans As New List(Of Rectangle)
        Friend Sel As New List(Of CellRange)
        Friend TopRow As Integer, LeftColumn As Integer
        Friend SortColumn As Integer = -1, SortAscending As Boolean

        Public Property SheetName As String = "Sheet1"
        Public Property DefaultStyle As New NamedStyle
        Public Property SheetCornerStyle As New NamedStyle
        Public Property ColumnFooterSheetCornerStyle As New NamedStyle
        Public Property FilterBarHeaderStyle As New NamedStyle
        Public ReadOnly Property FilterBar As New FilterBar
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ActiveSkin As SheetSkin
        Public Property DisplayZero As Boolean = True
        Public Property FrozenColumnCount As Integer
        Public Property GrayAreaBackColor As Color = SystemColors.ControlDark
        Public Property HorizontalGridLine As New GridLine(GridLineType.Flat)
        Public Property VerticalGridLine As New GridLine(GridLineType.Flat)
        Public Property OperationMode As OperationMode
        Public Property Protect As Boolean = True
        Public Property SelectionPolicy As Model.SelectionPolicy = Model.SelectionPolicy.MultiRange
        Public Property SelectionUnit As Model.SelectionUnit
        Public Property PrintInfo As New PrintInfo
        Public Property DataAutoCellTypes As Boolean = True
        Public Property ActiveRowIndex As Integer
        Public Property ActiveColumnIndex As Integer

        Public Sub New()
            Reset()
        End Sub

        Public Sub Reset()
            Rws.Clear() : Cols.Clear() : HdrRows.Clear() : FtrRows.Clear() : RowHeaderCols.Clear()
            Spans.Clear() : HdrSpans.Clear() : Sel.Clear()
            RowCount = 500 : ColumnCount = 500
            SetHeaderRowCount(Area.ColumnHeader, 1) : SetHeaderRowCount(Area.ColumnFooter, 1) : SetRowHeaderColumnCount(1)
            ActiveRowIndex = 0 : ActiveColumnIndex = 0 : TopRow = 0 : LeftColumn = 0
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub

        Friend Sub Changed()
            If Owner IsNot Nothing AndAlso Owner.ActiveSheet Is Me Then Owner.SheetChanged()
        End Sub

        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Me, Area.Data)
            End Get
        End Property
        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Me, Rws, DefRow)
            End Get
        End Property
        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Cols, DefCol)
            End Get
        End Property
        Public ReadOnly Property ColumnHeader As SheetHeader
            Get
                Return New SheetHeader(Me, Area.ColumnHeader)
            End Get
        End Property
        Public ReadOnly Property RowHeader As SheetHeader
            Get
                Return New SheetHeader(Me, Area.RowHeader)
            End Get
        End Property
        Public ReadOnly Property ColumnFooter As SheetHeader
            Get
                Return New SheetHeader(Me, Area.ColumnFooter)
            End Get
        End Property

        Public Property RowCount As Integer
            Get
                Return Rws.Count
            End Get
            Set(value As Integer)
                If value < Rws.Count Then Rws.RemoveRange(value, Rws.Count - value)
                While Rws.Count < value
                    Rws.Add(New Row With {.Owner = Rws, .Def = DefRow})
                End While
                Spans.RemoveAll(Function(s) s.Y >= value)
                Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Cols.Count
            End Get
            Set(value As Integer)
                If value < Cols.Count Then
                    Cols.RemoveRange(value, Cols.Count - value)
                    For Each r In Rws.Concat(HdrRows)
                        For Each k In r.Cells.Keys.Where(Function(c) c >= value).ToList() : r.Cells.Remove(k) : Next
                    Next
                End If
                While Cols.Count < value
                    Cols.Add(New Column With {.Owner = Cols, .Def = DefCol})
                End While
                Changed()
            End Set
        End Property

        Friend Sub SetHeaderRowCount(area As Area, n As Integer)
            Dim list = HeaderRows(area)
            If n < list.Count Then list.RemoveRange(n, list.Count - n)
            While list.Count < n
                list.Add(New Row With {.Owner = list, .Def = HeaderDefRow(area)})
            End While
            Changed()
        End Sub
        Friend Sub SetRowHeaderColumnCount(n As Integer)
            If n < RowHeaderCols.Count Then RowHeaderCols.RemoveRange(n, RowHeaderCols.Count - n)
            While RowHeaderCols.Count < n
                RowHeaderCols.Add(New Column With {.Owner = RowHeaderCols, .Def = RowHeaderDefCol})
            End While
            Changed()
        End Sub

        Friend Function HeaderRows(area As Area) As List(Of Row)
            Return If(area = Area.ColumnFooter, FtrRows, HdrRows)
        End Function
        Friend Function HeaderDefRow(area As Area) As Row
            Return If(area = Area.ColumnFooter, FtrDefRow, HdrDefRow)
        End Function
        Friend Function HeaderStyle(area As Area) As NamedStyle
            Select Case area
                Case Area.RowHeader : Return RowHdrStyle
                Case Area.ColumnFooter : Return FtrStyle
                Case Else : Return HdrStyle
            End Select
        End Function
        Friend Property HeaderVisible(area As Area) As Boolean
            Get
                Return If(area = Area.RowHeader, RowHdrVisible, area = Area.ColumnHeader AndAlso HdrVisible)
            End Get
            Set(value As Boolean)
                If area = Area.RowHeader Then RowHdrVisible = value Else If area = Area.ColumnHeader Then HdrVisible = value
            End Set
        End Property

        ' The stored data of a cell (made when create is set); Nothing outside the sheet.
        Friend Function Data(area As Area, r As Integer, c As Integer, create As Boolean) As CellData
            If r < 0 OrElse c < 0 Then Return Nothing
            Dim dict As Dictionary(Of Integer, CellData)
            Select Case area
                Case Area.Data
                    If r >= Rws.Count OrElse c >= Cols.Count Then Return Nothing
                    dict = Rws(r).Cells
                Case Area.RowHeader
                    If r >= Rws.Count Then Return Nothing
                    dict = Rws(r).HeaderCells
                Case Else
                    Dim list = HeaderRows(area)
                    If r >= list.Count Then Return Nothing
                    dict = list(r).Cells
            End Select
            Dim d As CellData = Nothing
            If Not dict.TryGetValue(c, d) AndAlso create Then d = New CellData : dict(c) = d
            Return d
        End Function

        ' Cell, then row, then column, then the sheet's or header's default style.
        Private Iterator Function Chain(area As Area, r As Integer, c As Integer) As IEnumerable(Of StyleInfo)
            Dim d = Data(area, r, c, False)
            If d IsNot Nothing Then Yield d
            Select Case area
                Case Area.Data
                    If r >= 0 AndAlso r < Rws.Count Then Yield Rws(r)
                    If c >= 0 AndAlso c < Cols.Count Then Yield Cols(c)
                    Yield DefaultStyle
                Case Area.RowHeader
                    Yield RowHdrStyle
                Case Else
                    Dim list = HeaderRows(area)
                    If r >= 0 AndAlso r < list.Count Then Yield list(r)
                    Yield HeaderStyle(area)
            End Select
        End Function

        Friend Function Style(Of T)(area As Area, r As Integer, c As Integer, getter As Func(Of StyleInfo, T), isSet As Func(Of StyleInfo, Boolean), dflt As T) As T
            For Each s In Chain(area, r, c)
                If isSet(s) Then Return getter(s)
            Next
            Return dflt
        End Function

        Friend Function GetCellType(area As Area, r As Integer, c As Integer) As BaseCellType
            If area <> Area.Data Then Return Nothing
            Return Style(area, r, c, Function(s) s.CellType, Function(s) s.CellType IsNot Nothing, Nothing)
        End Function

        Friend Function IsLocked(area As Area, r As Integer, c As Integer) As Boolean
            If area <> Area.Data Then Return True
            Return Style(area, r, c, Function(s) s.Locked, Function(s) s.LockedSet.HasValue, False)
        End Function

        ' Whether the user may change the cell.
        Friend Function CanEdit(r As Integer, c As Integer) As Boolean
            ' Only Normal and RowMode sheets take edits.
            If OperationMode <> OperationMode.Normal AndAlso OperationMode <> OperationMode.RowMode Then Return False
            If Protect AndAlso IsLocked(Area.Data, r, c) Then Return False
            Dim ct = GetCellType(Area.Data, r, c)
            Return ct Is Nothing OrElse Not ct.IsReadOnly OrElse TypeOf ct Is ButtonCellType
        End Function

        Friend Function ColumnLabel(c As Integer) As String
            If c < Cols.Count AndAlso Cols(c).Label IsNot Nothing Then Return Cols(c).Label
            If ReferenceStyle = Model.ReferenceStyle.R1C1 Then Return CStr(c + 1)
            Dim s = "", n = c + 1
            While n > 0
                s = Chr(65 + (n - 1) Mod 26) & s : n = (n - 1) \ 26
            End While
            Return s
        End Function

        Friend Function GetText(area As Area, r As Integer, c As Integer) As String
            Dim d = Data(area, r, c, False)
            Dim v = If(d Is Nothing, Nothing, d.Value)
            Select Case area
                Case Area.Data
                    Dim ct = GetCellType(area, r, c)
                    If Not DisplayZero AndAlso v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso IsNumeric(v) AndAlso Not TypeOf ct Is CheckBoxCellType AndAlso CDbl(v) = 0 Then Return ""
                    If ct Is Nothing Then
                        If v Is Nothing OrElse IsDBNull(v) Then Return ""
                        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd")
                        Return Convert.ToString(v)
                    End If
                    Return ct.Format(v)
                Case Area.ColumnHeader
                    If v IsNot Nothing Then Return Convert.ToString(v)
                    ' the letter shows in the last header row unless a span from above covers it
                    Return If(r = HdrRows.Count - 1 AndAlso Not HdrSpans.Any(Function(sp) sp.Contains(c, r)), ColumnLabel(c), "")
                Case Area.RowHeader
                    If v IsNot Nothing Then Return Convert.ToString(v)
                    Return If(c = RowHeaderCols.Count - 1, CStr(r + 1), "")
            End Select
            Return Convert.ToString(v)
        End Function

        Friend Sub SetText(area As Area, r As Integer, c As Integer, text As String)
            Dim d = Data(area, r, c, True)
            If d Is Nothing Then Exit Sub
            Dim ct = GetCellType(area, r, c)
            If ct Is Nothing Then d.Value = If(text = "", Nothing, text) Else d.Value = ct.Parse(text)
            Changed()
        End Sub

        Friend Function SpanList(area As Area) As List(Of Rectangle)
            Return If(area = Area.Data, Spans, HdrSpans)
        End Function
        Friend Function SpanAt(area As Area, r As Integer, c As Integer) As Rectangle
            Return SpanList(area).FirstOrDefault(Function(s) s.X = c AndAlso s.Y = r)
        End Function
        Friend Sub SetSpan(area As Area, r As Integer, c As Integer, rowCount As Integer, colCount As Integer)
            Dim list = SpanList(area)
            list.RemoveAll(Function(s) s.X = c AndAlso s.Y = r)
            If rowCount > 1 OrElse colCount > 1 Then list.Add(New Rectangle(c, r, Math.Max(colCount, 1), Math.Max(rowCount, 1)))
            Changed()
        End Sub

        Public Sub AddSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            SetSpan(Area.Data, row, column, rowCount, columnCount)
        End Sub
        Public Sub RemoveSpanCell(row As Integer, column As Integer)
            SetSpan(Area.Data, row, column, 1, 1)
        End Sub

        Public Sub AddRows(row As Integer, count As Integer)
            For i = 0 To count - 1
                Rws.Insert(row, New Row With {.Owner = Rws, .Def = DefRow})
            Next
            For i = 0 To Spans.Count - 1
                If Spans(i).Y >= row Then Spans(i) = New Rectangle(Spans(i).X, Spans(i).Y + count, Spans(i).Width, Spans(i).Height)
            Next
            Changed()
        End Sub

        Public Sub RemoveRows(row As Integer, count As Integer)
            Rws.RemoveRange(row, Math.Min(count, Rws.Count - row))
            Spans.RemoveAll(Function(s) s.Y >= row AndAlso s.Y < row + count)
            For i = 0 To Spans.Count - 1
                If Spans(i).Y >= row + count Then Spans(i) = New Rectangle(Spans(i).X, Spans(i).Y - count, Spans(i).Width, Spans(i).Height)
            Next
            Changed()
        End Sub

        ' Clears the values (and with dataOnly False, the styles too) of a block.
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            For r = Math.Max(row, 0) To Math.Min(row + rowCount, Rws.Count) - 1
                For c = column To column + columnCount - 1
                    Dim d = Data(Area.Data, r, c, False)
                    If d Is Nothing Then Continue For
                    If dataOnly Then d.Value = Nothing : d.Formula = Nothing Else Rws(r).Cells.Remove(c)
                Next
            Next
            Changed()
        End Sub

        Public Sub SortRows(column As Integer, ascending As Boolean, showIndicator As Boolean)
            Dim keyed = Rws.Select(Function(r) New KeyValuePair(Of Row, Object)(r, If(r.Cells.ContainsKey(column), r.Cells(column).Value, Nothing))).ToList()
            Dim cmp As Comparison(Of KeyValuePair(Of Row, Object)) = Function(a, b) CompareValues(a.Value, b.Value) * If(ascending, 1, -1)
            Dim sorted = keyed.Select(Function(k, i) New With {k, i}).OrderBy(Function(x) x.k, Comparer(Of KeyValuePair(Of Row, Object)).Create(cmp)).ThenBy(Function(x) x.i).Select(Function(x) x.k.Key).ToList()
            Rws.Clear() : Rws.AddRange(sorted)
            SortColumn = If(showIndicator, column, -1) : SortAscending = ascending
            Changed()
        End Sub

        Friend Shared Function CompareValues(a As Object, b As Object) As Integer
            Dim ea = a Is Nothing OrElse IsDBNull(a) OrElse Convert.ToString(a) = ""
            Dim eb = b Is Nothing OrElse IsDBNull(b) OrElse Convert.ToString(b) = ""
            If ea OrElse eb Then Return If(ea, 0, 1) - If(eb, 0, 1)
            If TypeOf a Is Date AndAlso TypeOf b Is Date Then Return Date.Compare(CDate(a), CDate(b))
            If Not TypeOf a Is String AndAlso Not TypeOf b Is String AndAlso IsNumeric(a) AndAlso IsNumeric(b) Then Return CDbl(a).CompareTo(CDbl(b))
            Return String.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture)
        End Function

        Public Function GetLastNonEmptyRow(flag As NonEmptyItemFlag) As Integer
            For r = Rws.Count - 1 To 0 Step -1
                If Rws(r).Cells.Values.Any(Function(d) HasData(d, flag)) Then Return r
            Next
            Return -1
        End Function

        Public Function GetLastNonEmptyColumn(flag As NonEmptyItemFlag) As Integer
            Dim last = -1
            For Each r In Rws
                For Each k In r.Cells
                    If k.Key > last AndAlso HasData(k.Value, flag) Then last = k.Key
                Next
            Next
            Return last
        End Function

        ''' <summary>
        ''' Only the Data and Tag flags are checked here, so a cell that holds nothing but a style
        ''' counts as empty even when the Style flag is passed; Spread's own GetLastNonEmptyRow and
        ''' GetLastNonEmptyColumn also count such cells when that flag is given.
        ''' </summary>
        Private Shared Function HasData(d As CellData, flag As NonEmptyItemFlag) As Boolean
            If (flag And NonEmptyItemFlag.Data) <> 0 AndAlso d.Value IsNot Nothing AndAlso Not IsDBNull(d.Value) AndAlso Convert.ToString(d.Value) <> "" Then Return True
            If (flag And NonEmptyItemFlag.Tag) <> 0 AndAlso d.Tag IsNot Nothing Then Return True
            Return False
        End Function

        ' The height that shows every line of the row's cells.
        Public Function GetPreferredRowHeight(row As Integer) As Single
            Dim h = 0
            For c = 0 To Cols.Count - 1
                If Not Cols(c).Visible Then Continue For
                Dim t = GetText(Area.Data, row, c)
                If t = "" Then Continue For
                Dim f = If(Style(Area.Data, row, c, Function(s) s.Font, Function(s) s.Font IsNot Nothing, Nothing), If(Owner IsNot Nothing, Owner.Font, Control.DefaultFont))
                Dim sz = TextRenderer.MeasureText(t, f, New Size(CInt(Cols(c).Width) - 4, 0), TextFormatFlags.WordBreak)
                h = Math.Max(h, sz.Height + 4)
            Next
            Return If(h = 0, Rws(row).Height, h)
        End Function

        Public Sub SetActiveCell(row As Integer, column As Integer)
            SetActiveCell(row, column, True)
        End Sub
        Public Sub SetActiveCell(row As Integer, column As Integer, clearSelection As Boolean)
            ActiveRowIndex = row : ActiveColumnIndex = column
            If clearSelection Then Sel.Clear()
            If Owner IsNot Nothing AndAlso Owner.ActiveSheet Is Me Then Owner.ShowCell(row, column)
            Changed()
        End Sub

        Friend ReadOnly Property RowSelecting As Boolean
            Get
                Return SelectionUnit = Model.SelectionUnit.Row OrElse OperationMode = OperationMode.RowMode OrElse OperationMode = OperationMode.SingleSelect OrElse OperationMode = OperationMode.MultiSelect OrElse OperationMode = OperationMode.ExtendedSelect
            End Get
        End Property

        Public Function IsSelected(row As Integer, column As Integer) As Boolean
            Return Sel.Any(Function(s) s.Contains(row, column))
        End Function
        Public Function GetSelections() As CellRange()
            Return Sel.ToArray()
        End Function

        Public Function Clone() As SheetView
            Dim s = DirectCast(MemberwiseClone(), SheetView)
            s.Owner = Nothing
            s.Rws = New List(Of Row) : s.DefRow = DirectCast(DefRow.CopyStyle(), Row)
            For Each r In Rws
                Dim n = r.CopyRow() : n.Owner = s.Rws : n.Def = s.DefRow : s.Rws.Add(n)
            Next
            s.Cols = New List(Of Column) : s.DefCol = DirectCast(DefCol.CopyStyle(), Column)
            For Each c In Cols
                Dim n = DirectCast(c.CopyStyle(), Column) : n.Owner = s.Cols : n.Def = s.DefCol : s.Cols.Add(n)
            Next
            s.HdrRows = New List(Of Row)
            For Each r In HdrRows
                Dim n = r.CopyRow() : n.Owner = s.HdrRows : n.Def = s.HdrDefRow : s.HdrRows.Add(n)
            Next
            s.FtrRows = New List(Of Row)
            For Each r In FtrRows
                Dim n = r.CopyRow() : n.Owner = s.FtrRows : s.FtrRows.Add(n)
            Next
            s.RowHeaderCols = New List(Of Column)
            For Each c In RowHeaderCols
                Dim n = DirectCast(c.CopyStyle(), Column) : n.Owner = s.RowHeaderCols : s.RowHeaderCols.Add(n)
            Next
            s.PrintInfo = DirectCast(PrintInfo.Copy(), PrintInfo)
            s.Spans = New List(Of Rectangle)(Spans) : s.HdrSpans = New List(Of Rectangle)(HdrSpans) : s.Sel = New List(Of CellRange)
            Return s
        End Function
    End Class
End Namespace

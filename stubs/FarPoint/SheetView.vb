' Stands in for FarPoint Spread's sheet model (FarPoint.Win.Spread.SheetView, Cell, Cells, Row, Rows, Column,
' Columns, the column and row headers, StyleInfo): a sheet of rows and columns holding cell values and styles.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    ' Style that a cell, row, column or named style may set; what is left unset comes from the level above.
    Public Class StyleInfo
        Friend LockedSet As Boolean?
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property CellType As BaseCellType
        Public Property Border As FarPoint.Win.ComplexBorder
        Public Property VisualStyles As FarPoint.Win.VisualStyles
        Public Property Tag As Object
        Public Property Locked As Boolean
            Get
                Return LockedSet.GetValueOrDefault
            End Get
            Set(value As Boolean)
                LockedSet = value
            End Set
        End Property
        Friend Function CopyStyle() As StyleInfo
            Return DirectCast(MemberwiseClone(), StyleInfo)
        End Function
    End Class

    Friend Class CellData
        Inherits StyleInfo
        Public Value As Object
        Public Formula As String
    End Class

    Friend Enum Area
        Data
        ColumnHeader
        RowHeader
        ColumnFooter
    End Enum

    Public Class Row
        Inherits StyleInfo
        Friend Owner As List(Of Row)
        Friend Cells As New Dictionary(Of Integer, CellData)
        Friend HeaderCells As New Dictionary(Of Integer, CellData)
        Friend Def As Row
        Private h As Single?
        Public Property Height As Single
            Get
                Return If(h, If(Def Is Nothing, 20.0F, Def.Height))
            End Get
            Set(value As Single)
                h = value
            End Set
        End Property
        Public Property Visible As Boolean = True
        Public Property Resizable As Boolean = True
        Public Property Label As String
        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property
        Friend Function CopyRow() As Row
            Dim r = DirectCast(MemberwiseClone(), Row)
            r.Cells = Cells.ToDictionary(Function(k) k.Key, Function(k) DirectCast(k.Value.CopyStyle(), CellData))
            r.HeaderCells = HeaderCells.ToDictionary(Function(k) k.Key, Function(k) DirectCast(k.Value.CopyStyle(), CellData))
            Return r
        End Function
    End Class

    Public Class Column
        Inherits StyleInfo
        Friend Owner As List(Of Column)
        Friend Def As Column
        Public Property ImeMode As ImeMode
        Private w As Single?
        Public Property Width As Single
            Get
                Return If(w, If(Def Is Nothing, 60.0F, Def.Width))
            End Get
            Set(value As Single)
                w = value
            End Set
        End Property
        Public Property Visible As Boolean = True
        Public Property Resizable As Boolean = True
        Public Property Label As String
        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property
    End Class

    ' The rows (or columns) of a sheet or header, by index or by Tag; Columns(a, b) sets a property on each of a range.
    Public Class Rows
        Private ReadOnly list As List(Of Row), sheet As SheetView
        Public ReadOnly Property [Default] As Row
        Friend Sub New(sheet As SheetView, list As List(Of Row), def As Row)
            Me.sheet = sheet : Me.list = list : _Default = def
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return list(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(tag As String) As Row
            Get
                Return list.FirstOrDefault(Function(r) Equals(Convert.ToString(r.Tag), tag))
            End Get
        End Property
        Public Function [Get](index As Integer) As Row
            Return list(index)
        End Function
        Public Sub Add(row As Integer, count As Integer)
            sheet.AddRows(row, count)
        End Sub
    End Class

    Public Class Columns
        Private ReadOnly list As List(Of Column)
        Public ReadOnly Property [Default] As Column
        Friend Sub New(list As List(Of Column), def As Column)
            Me.list = list : _Default = def
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return list(index)
            End Get
        End Property
        ' By Tag, as Spread does; a column whose Tag isn't set is found by its Label.
        Default Public ReadOnly Property Item(tag As String) As Column
            Get
                Return If(list.FirstOrDefault(Function(c) Equals(Convert.ToString(c.Tag), tag)),
                          list.FirstOrDefault(Function(c) c.Tag Is Nothing AndAlso c.Label = tag))
            End Get
        End Property
        ''' <summary>
        ''' Only Visible can be set on the range this gives; in Spread, Columns(a, b) gives a Column
        ''' whose properties, when set, apply to every column of the range.
        ''' </summary>
        Default Public ReadOnly Property Item(column As Integer, column2 As Integer) As ColumnRange
            Get
                Return New ColumnRange(list.GetRange(column, column2 - column + 1))
            End Get
        End Property
        Public Function [Get](index As Integer) As Column
            Return list(index)
        End Function
    End Class

    Public Class ColumnRange
        Private ReadOnly cs As List(Of Column)
        Friend Sub New(cs As List(Of Column))
            Me.cs = cs
        End Sub
        Public WriteOnly Property Visible As Boolean
            Set(value As Boolean)
                cs.ForEach(Sub(c) c.Visible = value)
            End Set
        End Property
    End Class

    Public Class Cells
        Private ReadOnly sheet As SheetView, area As Area
        Friend Sub New(sheet As SheetView, area As Area)
            Me.sheet = sheet : Me.area = area
        End Sub
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(sheet, area, row, column, row, column)
            End Get
        End Property
        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return New Cell(sheet, area, row, column, row2, column2)
            End Get
        End Property
        Public Function [Get](row As Integer, column As Integer) As Cell
            Return Item(row, column)
        End Function
    End Class

    ' One cell, or a block of cells: reading gives the first cell, setting sets every cell of the block.
    Public Class Cell
        Private ReadOnly sheet As SheetView, area As Area
        Private ReadOnly r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer
        Friend Sub New(sheet As SheetView, area As Area, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.sheet = sheet : Me.area = area : Me.r1 = r1 : Me.c1 = c1 : Me.r2 = r2 : Me.c2 = c2
        End Sub
        Private Function First() As CellData
            Return sheet.Data(area, r1, c1, False)
        End Function
        Private Sub SetAll(action As Action(Of CellData))
            For r = r1 To r2
                For c = c1 To c2
                    Dim d = sheet.Data(area, r, c, True)
                    If d IsNot Nothing Then action(d)
                Next
            Next
            sheet.Changed()
        End Sub
        Public Property Value As Object
            Get
                Dim d = First()
                ' A column header cell that holds nothing shows the column's label on the header's last row.
                If area = Area.ColumnHeader AndAlso (d Is Nothing OrElse d.Value Is Nothing) AndAlso r1 = sheet.HdrRows.Count - 1 AndAlso c1 < sheet.Cols.Count Then Return sheet.Cols(c1).Label
                Return If(d Is Nothing, Nothing, d.Value)
            End Get
            Set(value As Object)
                SetAll(Sub(d) d.Value = value)
            End Set
        End Property
        Public Property Text As String
            Get
                Return sheet.GetText(area, r1, c1)
            End Get
            Set(value As String)
                For r = r1 To r2
                    For c = c1 To c2
                        sheet.SetText(area, r, c, value)
                    Next
                Next
            End Set
        End Property
        Public Property Formula As String
            Get
                Dim d = First()
                Return If(d Is Nothing, "", d.Formula)
            End Get
            Set(value As String)
                SetAll(Sub(d) d.Formula = value)
            End Set
        End Property
        Public Property Tag As Object
            Get
                Dim d = First()
                Return If(d Is Nothing, Nothing, d.Tag)
            End Get
            Set(value As Object)
                SetAll(Sub(d) d.Tag = value)
            End Set
        End Property
        Public Property CellType As BaseCellType
            Get
                Return sheet.GetCellType(area, r1, c1)
            End Get
            Set(value As BaseCellType)
                SetAll(Sub(d) d.CellType = value)
            End Set
        End Property
        Public Property Locked As Boolean
            Get
                Return sheet.IsLocked(area, r1, c1)
            End Get
            Set(value As Boolean)
                SetAll(Sub(d) d.Locked = value)
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return sheet.Style(area, r1, c1, Function(s) s.BackColor, Function(s) Not s.BackColor.IsEmpty, Color.Empty)
            End Get
            Set(value As Color)
                SetAll(Sub(d) d.BackColor = value)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return sheet.Style(area, r1, c1, Function(s) s.ForeColor, Function(s) Not s.ForeColor.IsEmpty, Color.Empty)
            End Get
            Set(value As Color)
                SetAll(Sub(d) d.ForeColor = value)
            End Set
        End Property
        Public Property Font As Font
            Get
                Return sheet.Style(area, r1, c1, Function(s) s.Font, Function(s) s.Font IsNot Nothing, Nothing)
            End Get
            Set(value As Font)
                SetAll(Sub(d) d.Font = value)
            End Set
        End Property
        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return sheet.Style(area, r1, c1, Function(s) s.HorizontalAlignment, Function(s) s.HorizontalAlignment <> CellHorizontalAlignment.General, CellHorizontalAlignment.General)
            End Get
            Set(value As CellHorizontalAlignment)
                SetAll(Sub(d) d.HorizontalAlignment = value)
            End Set
        End Property
        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return sheet.Style(area, r1, c1, Function(s) s.VerticalAlignment, Function(s) s.VerticalAlignment <> CellVerticalAlignment.General, CellVerticalAlignment.General)
            End Get
            Set(value As CellVerticalAlignment)
                SetAll(Sub(d) d.VerticalAlignment = value)
            End Set
        End Property
        Public Property Border As FarPoint.Win.ComplexBorder
            Get
                Return sheet.Style(area, r1, c1, Function(s) s.Border, Function(s) s.Border IsNot Nothing, Nothing)
            End Get
            Set(value As FarPoint.Win.ComplexBorder)
                SetAll(Sub(d) d.Border = value)
            End Set
        End Property
        Public Property RowSpan As Integer
            Get
                Dim s = sheet.SpanAt(area, r1, c1)
                Return If(s.IsEmpty, 1, s.Height)
            End Get
            Set(value As Integer)
                sheet.SetSpan(area, r1, c1, value, ColumnSpan)
            End Set
        End Property
        Public Property ColumnSpan As Integer
            Get
                Dim s = sheet.SpanAt(area, r1, c1)
                Return If(s.IsEmpty, 1, s.Width)
            End Get
            Set(value As Integer)
                sheet.SetSpan(area, r1, c1, RowSpan, value)
            End Set
        End Property
    End Class

    ' ColumnHeader, RowHeader and ColumnFooter of a sheet.
    Public Class SheetHeader
        Private ReadOnly sheet As SheetView, area As Area
        Friend Sub New(sheet As SheetView, area As Area)
            Me.sheet = sheet : Me.area = area
        End Sub
        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(sheet, area)
            End Get
        End Property
        Public ReadOnly Property Rows As Rows
            Get
                Return If(area = Area.RowHeader, New Rows(sheet, sheet.Rws, sheet.DefRow), New Rows(sheet, sheet.HeaderRows(area), sheet.HeaderDefRow(area)))
            End Get
        End Property
        Public ReadOnly Property Columns As Columns
            Get
                Return If(area = Area.RowHeader, New Columns(sheet.RowHeaderCols, sheet.RowHeaderDefCol), New Columns(sheet.Cols, sheet.DefCol))
            End Get
        End Property
        Public ReadOnly Property DefaultStyle As NamedStyle
            Get
                Return sheet.HeaderStyle(area)
            End Get
        End Property
        Public Property Visible As Boolean
            Get
                Return sheet.HeaderVisible(area)
            End Get
            Set(value As Boolean)
                sheet.HeaderVisible(area) = value
                sheet.Changed()
            End Set
        End Property
        Public Property RowCount As Integer
            Get
                Return If(area = Area.RowHeader, sheet.RowCount, sheet.HeaderRows(area).Count)
            End Get
            Set(value As Integer)
                If area <> Area.RowHeader Then sheet.SetHeaderRowCount(area, value)
            End Set
        End Property
        Public Property ColumnCount As Integer
            Get
                Return If(area = Area.RowHeader, sheet.RowHeaderCols.Count, sheet.ColumnCount)
            End Get
            Set(value As Integer)
                If area = Area.RowHeader Then sheet.SetRowHeaderColumnCount(value)
            End Set
        End Property
    End Class
End Namespace

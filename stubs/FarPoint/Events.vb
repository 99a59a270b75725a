' Stands in for FarPoint Spread's event arguments and handlers (FarPoint.Win.Spread.*EventArgs).
Namespace FarPoint.Win.Spread
    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public Property Cancel As Boolean
        Public Sub New(row As Integer, column As Integer, x As Integer, y As Integer, button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            _Row = row : _Column = column : _X = x : _Y = y : _Button = button : _ColumnHeader = columnHeader : _RowHeader = rowHeader
        End Sub
    End Class


    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property EditingControl As Control
        Public Sub New(row As Integer, column As Integer, Optional editingControl As Control = Nothing)
            _Row = row : _Column = column : _EditingControl = editingControl
        End Sub
    End Class


    Public Class EnterCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Sub New(row As Integer, column As Integer)
            _Row = row : _Column = column
        End Sub
    End Class

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property NewRow As Integer
        Public Property Cancel As Boolean
        ''' <summary>
        ''' newColumn is dropped and there is no NewColumn property, unlike Spread's
        ''' LeaveCellEventArgs, which also reports the column being moved to.
        ''' </summary>
        Public Sub New(row As Integer, column As Integer, newRow As Integer, newColumn As Integer)
            _Row = row : _Column = column : _NewRow = newRow
        End Sub
    End Class

    Public Class DialogKeyEventArgs
        Inherits KeyEventArgs
        Public Sub New(keyData As Keys)
            MyBase.New(keyData)
        End Sub
    End Class

    Public Class DragDropBlockEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
        Public ReadOnly Property ToRow As Integer
        ''' <summary>
        ''' ToColumn is a Friend field here, so handlers outside this assembly cannot read it, while
        ''' Spread exposes it as a public property.
        ''' </summary>
        Friend ReadOnly ToColumn As Integer
        Public Property Cancel As Boolean
        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, toRow As Integer, toColumn As Integer)
            _Row = row : _Column = column : _RowCount = rowCount : _ColumnCount = columnCount : _ToRow = toRow : Me.ToColumn = toColumn
        End Sub
    End Class

    Public Class TextTipFetchEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        ''' <summary>
        ''' There is no TipText or TipWidth here, so a handler can only turn the tip on or off,
        ''' unlike Spread's TextTipFetchEventArgs, which also lets it set the tip's text.
        ''' </summary>
        Public Property ShowTip As Boolean
        Public Sub New(row As Integer, column As Integer, columnHeader As Boolean, rowHeader As Boolean)
            _Row = row : _Column = column : _ColumnHeader = columnHeader : _RowHeader = rowHeader
        End Sub
    End Class

    Public Class SubEditorOpeningEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Property Cancel As Boolean
        Public Sub New(row As Integer, column As Integer)
            _Row = row : _Column = column
        End Sub
    End Class

    Public Delegate Sub CellClickEventHandler(sender As Object, e As CellClickEventArgs)
    Public Delegate Sub EditorNotifyEventHandler(sender As Object, e As EditorNotifyEventArgs)
    Public Delegate Sub EnterCellEventHandler(sender As Object, e As EnterCellEventArgs)
    Public Delegate Sub LeaveCellEventHandler(sender As Object, e As LeaveCellEventArgs)
    Public Delegate Sub DialogKeyEventHandler(sender As Object, e As DialogKeyEventArgs)
    Public Delegate Sub DragDropBlockEventHandler(sender As Object, e As DragDropBlockEventArgs)
    Public Delegate Sub TextTipFetchEventHandler(sender As Object, e As TextTipFetchEventArgs)
    Public Delegate Sub SubEditorOpeningEventHandler(sender As Object, e As SubEditorOpeningEventArgs)
End Namespace

' Stand-in for GrapeCity's InputMan cell type for Spread, GcComboBoxCellType: a multi-column
' drop-down list for a sheet cell, holding its columns (header and width), its items (one value
' per column), which column gives the text shown and which the value kept, and the drop-down size.
' On the sheet it is a FarPoint combo cell whose items are the text column and whose item data
' the value column.
Imports System.Collections.ObjectModel

Namespace GrapeCity.Win.Spread.InputMan.CellType

    Public Class ListColumnInfo
        Public Property Header As String = ""
        Public Property Width As Integer = 100
    End Class

    Public Class ListColumnInfoCollection
        Inherits List(Of ListColumnInfo)

        Public Overloads Function Add(header As String) As ListColumnInfo
            Dim col As New ListColumnInfo With {.Header = header}
            Add(col)
            Return col
        End Function
    End Class

    Public Class ListItemInfo
        Public ReadOnly Property SubItems As New List(Of Object)

        Public Sub New(ParamArray values As Object())
            SubItems.AddRange(values)
        End Sub
    End Class

    Public Class ListItemInfoCollection
        Inherits Collection(Of ListItemInfo)

        Friend Changed As Action

        Protected Overrides Sub InsertItem(index As Integer, item As ListItemInfo)
            MyBase.InsertItem(index, item)
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed?.Invoke()
        End Sub
    End Class

    Public Class DropDownInfo
        Public Property Width As Integer
    End Class

    Public Class GcComboBoxCellType
        Inherits FarPoint.Win.Spread.CellType.ComboBoxCellType

        Private _textIndex As Integer, _valueIndex As Integer

        Public ReadOnly Property ListColumns As New ListColumnInfoCollection
        Public Shadows ReadOnly Property Items As New ListItemInfoCollection
        Public ReadOnly Property DropDown As New DropDownInfo
        Public Property DropDownMaxHeight As Integer

        Public Sub New()
            Items.Changed = AddressOf SyncList
            EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        End Sub

        Public Property TextSubItemIndex As Integer
            Get
                Return _textIndex
            End Get
            Set(value As Integer)
                _textIndex = value
                SyncList()
            End Set
        End Property

        Public Property ValueSubItemIndex As Integer
            Get
                Return _valueIndex
            End Get
            Set(value As Integer)
                _valueIndex = value
                SyncList()
            End Set
        End Property

        ' The sheet's combo lists the text column and keeps the value column.
        Private Sub SyncList()
            MyBase.Items = Items.Select(Function(i) SubItemText(i, _textIndex)).ToArray()
            ItemData = Items.Select(Function(i) SubItemText(i, _valueIndex)).ToArray()
            ListWidth = DropDown.Width
        End Sub

        Private Shared Function SubItemText(item As ListItemInfo, index As Integer) As String
            Return If(index < item.SubItems.Count, Convert.ToString(item.SubItems(index)), "")
        End Function
    End Class

End Namespace

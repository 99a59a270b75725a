' Stand-in for GrapeCity's InputMan cell type for Spread, GcComboBoxCellType: a multi-column
' drop-down list for a sheet cell, holding its columns (header and width), its items (one value
' per column), which column gives the text shown and which the value kept, and the drop-down size.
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

    Public Class DropDownInfo
        Public Property Width As Integer
    End Class

    Public Class GcComboBoxCellType
        Public ReadOnly Property ListColumns As New ListColumnInfoCollection
        Public ReadOnly Property Items As New List(Of ListItemInfo)
        Public ReadOnly Property DropDown As New DropDownInfo
        Public Property DropDownMaxHeight As Integer
        Public Property TextSubItemIndex As Integer
        Public Property ValueSubItemIndex As Integer
    End Class

End Namespace

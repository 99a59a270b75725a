Imports GrapeCity.Win.Spread.InputMan.CellType

Namespace pelnodexModCommon
    ''' <summary>Helpers for FarPoint sheets.</summary>
    Public Class clsSpread
        ''' <summary>
        ''' Builds a multi-column drop-down cell type (GcComboBoxCellType) column by column and row by row:
        ''' textColumn is the column shown in the cell, valueColumn the one kept as its value.
        ''' </summary>
        Public Class GcComboCellController
            Public ReadOnly Property gcComboCellType As New GcComboBoxCellType

            Public Sub New(dropWidth As Integer, dropMaxHeight As Integer, textColumn As Integer, valueColumn As Integer)
                gcComboCellType.DropDown.Width = dropWidth
                gcComboCellType.DropDownMaxHeight = dropMaxHeight
                gcComboCellType.TextSubItemIndex = textColumn
                gcComboCellType.ValueSubItemIndex = valueColumn
            End Sub

            Public Sub ColumnAdd(caption As String, width As Integer)
                gcComboCellType.ListColumns.Add(caption).Width = width
            End Sub

            ''' <summary>One row of the list, a value per column.</summary>
            Public Sub ItemsAdd(values As Object(), Optional a As Object = Nothing, Optional b As Object = Nothing)
                gcComboCellType.Items.Add(New ListItemInfo(values))
            End Sub
        End Class
    End Class
End Namespace

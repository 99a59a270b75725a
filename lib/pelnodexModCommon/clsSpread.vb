Imports GrapeCity.Win.Spread.InputMan.CellType

Namespace pelnodexModCommon
    ''' <summary>Grid helpers of the settings library.</summary>
    Public Class clsSpread
        ''' <summary>
        ''' Builds a multi-column drop-down cell type (GrapeCity GcComboBoxCellType) for a sheet cell:
        ''' its size, which column is shown and which kept, its columns and its items.
        ''' </summary>
        Public Class GcComboCellController
            Public ReadOnly Property gcComboCellType As New GcComboBoxCellType

            Public Sub New(dropWidth As Integer, dropMaxHeight As Integer, textColumn As Integer, valueColumn As Integer)
                With gcComboCellType
                    .DropDown.Width = dropWidth : .DropDownMaxHeight = dropMaxHeight
                    .TextSubItemIndex = textColumn : .ValueSubItemIndex = valueColumn
                End With
            End Sub

            Public Sub ColumnAdd(caption As String, width As Integer)
                gcComboCellType.ListColumns.Add(caption).Width = width
            End Sub

            ''' <summary>One item, a value per column (the callers pass Nothing for the last two).</summary>
            Public Sub ItemsAdd(values As Object(), Optional image As Object = Nothing, Optional tag As Object = Nothing)
                gcComboCellType.Items.Add(New ListItemInfo(values))
            End Sub
        End Class
    End Class
End Namespace

Namespace pelnodexControls
    ''' <summary>
    ''' What the code search panels share: a search box over a read-only list; typing narrows the
    ''' list to rows whose code or name holds the text, a double-click or Enter picks the row.
    ''' </summary>
    Public MustInherit Class SearchPanel
        Inherits UserControl

        Protected WithEvents txtSearch As New TextBox With {.Dock = DockStyle.Top}
        Protected WithEvents grdList As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .MultiSelect = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .BackgroundColor = Color.White}
        Private dv As DataView

        Protected Sub New()
            Controls.Add(grdList)
            Controls.Add(txtSearch)
        End Sub

        ''' <summary>Shows dt (first column the code, second the name) under the given headers.</summary>
        Protected Sub ShowList(dt As DataTable, ParamArray headers() As String)
            dv = dt.DefaultView
            grdList.DataSource = dv
            For i As Integer = 0 To Math.Min(headers.Length, grdList.Columns.Count) - 1
                grdList.Columns(i).HeaderText = headers(i)
            Next
            Filter()
        End Sub

        Private Sub Filter() Handles txtSearch.TextChanged
            If dv Is Nothing Then Exit Sub
            Dim t As String = System.Text.RegularExpressions.Regex.Replace(Trim(txtSearch.Text).Replace("'", "''"), "[\*%\[\]]", "[$0]")
            dv.RowFilter = If(t = "", "", String.Format("[{0}] LIKE '%{2}%' OR [{1}] LIKE '%{2}%'", dv.Table.Columns(0).ColumnName, dv.Table.Columns(1).ColumnName, t))
        End Sub

        ''' <summary>Raises the panel's pick event with the row.</summary>
        Protected MustOverride Sub Pick(row As DataRow)

        Private Sub grdList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdList.CellDoubleClick
            If e.RowIndex >= 0 Then Pick(CType(grdList.Rows(e.RowIndex).DataBoundItem, DataRowView).Row)
        End Sub

        Private Sub grdList_KeyDown(sender As Object, e As KeyEventArgs) Handles grdList.KeyDown, txtSearch.KeyDown
            If e.KeyCode <> Keys.Enter OrElse grdList.CurrentRow Is Nothing Then Exit Sub
            e.Handled = True
            Pick(CType(grdList.CurrentRow.DataBoundItem, DataRowView).Row)
        End Sub
    End Class
End Namespace

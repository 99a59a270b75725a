Imports FarPoint.Win.Spread

Namespace pelnodexModCommon
    ''' <summary>
    ''' A code search list on one column of a grid: typing two or more characters there lists the
    ''' charge codes (ys, hys for Korean medicine, with their jk name on the date) whose code starts
    ''' with the text or whose name holds it. Down moves into the list; Enter there raises SprKeyEnter,
    ''' a double-click SprComboCloseUp, each with the code and the grid row; Escape closes it.
    ''' </summary>
    Public Class Event_SpreadCodeSearch
        Public Structure DataStruct
            Public Code As String
            Public sprRow As Integer
        End Structure

        Public Event SprComboCloseUp(e As DataStruct)
        Public Event SprKeyEnter(e As DataStruct)

        Private WithEvents spr As FpSpread
        Private editor As Control
        Private WithEvents lst As New ListBox With {.Visible = False, .Width = 420, .Height = 200, .IntegralHeight = False}
        Private sheetIndex As Integer, col As Integer, Ymd As String, Hanbang As Boolean, row As Integer, picking As Boolean

        ''' <summary>Attaches the list to column col of sheet sheetIndex, for codes in force on Ymd.</summary>
        Public Sub Setting(spread As FpSpread, sheetIndex As Integer, col As Integer, Ymd As String, Hanbang As Boolean, Yuhyung As String)
            spr = spread : Me.sheetIndex = sheetIndex : Me.col = col : Me.Ymd = Ymd : Me.Hanbang = Hanbang
        End Sub

        Private Sub spr_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr.EditChange
            If picking OrElse spr.ActiveSheetIndex <> sheetIndex OrElse e.Column <> col Then Exit Sub
            editor = e.EditingControl : row = e.Row
            Dim t As String = Trim(editor.Text).TrimStart("."c)
            lst.Hide()
            If Len(t) < 2 Then Exit Sub
            Dim sql As String = ""
            sql &= " SELECT ys_code, jk_kormyung FROM " & If(Hanbang, "hys", "ys")
            sql &= " LEFT OUTER JOIN jk ON jk_code = ys_code AND jk_ymd = ( SELECT MAX(jk_ymd) FROM jk WHERE jk_code = ys_code AND jk_ymd <= @Ymd ) "
            sql &= " WHERE ys_code LIKE @code OR jk_kormyung LIKE @name ORDER BY ys_code LIMIT 100 "
            Dim dt As DataTable = DpTable(myCon, sql, New With {Ymd, .code = t & "%", .name = "%" & t & "%"}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Exit Sub
            lst.Items.Clear()
            For Each dr As DataRow In dt.Rows
                lst.Items.Add(Trim(dr("ys_code") & "").PadRight(12) & Trim(dr("jk_kormyung") & ""))
            Next
            Dim host As Form = spr.FindForm()
            If lst.Parent IsNot host Then host.Controls.Add(lst)
            lst.Location = host.PointToClient(editor.PointToScreen(New Point(0, editor.Height)))
            lst.BringToFront() : lst.Show()
        End Sub

        Private Sub spr_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles spr.DialogKey
            If e.KeyCode <> Keys.Down OrElse Not lst.Visible Then Exit Sub
            e.Handled = True
            lst.SelectedIndex = 0 : lst.Focus()
        End Sub

        Private Sub lst_KeyDown(sender As Object, e As KeyEventArgs) Handles lst.KeyDown
            If e.KeyCode = Keys.Enter AndAlso lst.SelectedIndex >= 0 Then
                e.Handled = True
                RaiseEvent SprKeyEnter(Pick())
            ElseIf e.KeyCode = Keys.Escape Then
                lst.Hide() : spr.Focus()
            End If
        End Sub

        Private Sub lst_DoubleClick(sender As Object, e As EventArgs) Handles lst.DoubleClick
            If lst.SelectedIndex >= 0 Then RaiseEvent SprComboCloseUp(Pick())
        End Sub

        Private Sub spr_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles spr.LeaveCell
            If Not lst.Focused Then lst.Hide()
        End Sub

        ' The picked code goes into the cell (and into an editor still open on it); the list closes and the grid takes the focus back.
        Private Function Pick() As DataStruct
            Dim code As String = Trim(Split(CStr(lst.SelectedItem), " ")(0))
            picking = True : editor.Text = code : picking = False
            lst.Hide()
            spr.Focus()
            spr.Sheets(sheetIndex).Cells(row, col).Value = code
            Return New DataStruct With {.Code = code, .sprRow = row}
        End Function
    End Class
End Namespace

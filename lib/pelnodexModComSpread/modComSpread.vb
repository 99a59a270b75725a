Namespace pelnodexModComSpread
    ''' <summary>
    ''' Helpers the screens share for their grids (FarPoint spreads) and amount boxes.
    ''' </summary>
    Public Module modComSpread

        ''' <summary>
        ''' Amount boxes: only digits (and a minus sign when minValue is below zero) can be typed, the
        ''' value is kept within minValue..maxValue and shown with thousands separators, and entering a
        ''' box selects its text.
        ''' </summary>
        Public Sub TxtCashEvent(minValue As Decimal, maxValue As Decimal, ParamArray boxes() As TextBox)
            For Each box As TextBox In boxes
                AddHandler box.KeyPress, Sub(s As Object, e As KeyPressEventArgs)
                                             If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse (e.KeyChar = "-"c AndAlso minValue < 0)) Then e.Handled = True
                                         End Sub
                AddHandler box.TextChanged, Sub(s As Object, e As EventArgs)
                                                Dim t As TextBox = CType(s, TextBox)
                                                Dim v As String = t.Text.Replace(",", "")
                                                If v = "" OrElse v = "-" Then Exit Sub
                                                Dim f As String = Format(Math.Min(maxValue, Math.Max(minValue, CDec(Val(v)))), "#,##0")
                                                If f <> t.Text Then t.Text = f : t.SelectionStart = t.TextLength
                                            End Sub
                AddHandler box.Enter, Sub(s As Object, e As EventArgs) CType(s, TextBox).SelectAll()
            Next
        End Sub

    End Module
End Namespace

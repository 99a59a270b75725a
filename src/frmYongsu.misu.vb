Partial Class frmYongsu
    ''' <summary>
    ''' 미수금액 더블클릭: the receipts that carry the patient's open unpaid balance are listed
    ''' (the list's date range spans their dates, as txtAdvanceKumak_DoubleClick does for
    ''' advances), and the total is read again.
    ''' </summary>
    Private Sub txtMisuKumak_DoubleClick(sender As Object, e As EventArgs) Handles txtMisuKumak.DoubleClick
        If Trim(billR.Chart) = "" Then Exit Sub

        Dim sql As String = ""
        sql &= " SELECT ms_ymd FROM misu "
        sql &= " WHERE ms_chart = @Chart AND ms_end <> '1' AND ms_restkumak > 0 "
        Dim dList As List(Of String) = DpQuery(Of String)(myCon, sql, New With {billR.Chart}, WSREC.DBDir).
            Where(Function(y) IsDate(Format(myVal(y), "0000-00-00"))).Select(Function(y) Format(myVal(y), "0000-00-00")).ToList()

        If dList.Count > 0 Then
            dtpFymd.Value = dList.Min
            dtpLymd.Value = dList.Max
            listLoad()
        End If
        misuTotalDisplay()
    End Sub
End Class

Partial Public Class frmPaymentBatchChart

    Private Delegate Sub Callback()

    ''' <summary>
    ''' Keeps the running amount of one 항 group on the item sheet (sprYongsu sheet 2) and writes
    ''' it as a subtotal row below the group.
    ''' </summary>
    Private Class SubtotalWriter
        Public Owner As frmPaymentBatchChart
        Public RowIndex As Integer
        Public Subtotal As Double

        Public Sub New(prev As SubtotalWriter)
            If prev IsNot Nothing Then Owner = prev.Owner : RowIndex = prev.RowIndex
        End Sub

        Public Sub WriteSubtotalRow()
            With Owner.sprYongsu.Sheets(2)
                .RowCount += 1
                RowIndex += 1
                .Cells(RowIndex, .Columns("명칭").Index).Value = "소          계"
                .Cells(RowIndex, .Columns("금액").Index).Value = Format(Subtotal, "#,###")
            End With
            Subtotal = 0
        End Sub
    End Class

End Class

Public Class clsMediCancel
    Public Function snDeleteRequest(ByVal snAuto As Double, ByVal snYmd As String)
        ' Forwards both arguments to modBill.snDelete with True as the third, returning True only
        ' when that call returns True.
        If modBill.snDelete(snAuto, snYmd, True) = True Then
            Return True
        Else
            Return False
        End If
    End Function


End Class

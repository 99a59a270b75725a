' Prints one page per PrintPage event: it bumps the page counter, labels the copy by page parity,
' draws heading then data, and asks for more pages until pPage reaches yPages.
Partial Module modYoungsuPrint

    Private Sub printTypeH_Print(Sender As Object, e As Drawing.Printing.PrintPageEventArgs)
        Dim iH As Integer = 6
        Dim iDX As Integer = 0
        _drawPrinter.Set_Position(e, 100, 140, 0.0F, 0.0F)
        pPage += 1
        ' Page 1 gets the second label and page 2 the first, so copies alternate.
        If pPage Mod 2 = 0 Then
            _printRecord.printMessage = "공급자보관용"
        Else
            _printRecord.printMessage = "공급받는자보관용"
        End If
        Call printHeadingTypeH(iDX, iH)
        Call printDataTypeH(iDX, iH)
        If pPage < _printRecord.yPages Then e.HasMorePages = True Else e.HasMorePages = False
    End Sub
End Module

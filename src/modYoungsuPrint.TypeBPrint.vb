' Prints type B pages by drawing a heading and data within one fixed frame per page, alternating a
' copy label stored on the shared record, while a helper writes a row of right-aligned amounts
' into adjacent cells.
Option Strict Off
Option Explicit On
Imports pelnodexDrawPrint
Partial Module modYoungsuPrint


    Private Sub typeSubPrint(psubR As printSubRecord, yPit1 As Integer, yPit2 As Integer, xPit1 As Integer, xPit2 As Integer, xPit3 As Integer, xPit4 As Integer, xPit5 As Integer, Optional xPit6 As Integer = 0)


        ' Each cell spans from one x boundary to the next, so the x values must ascend; yPit1 and
        ' yPit2 bound the row.
        _drawPrinter.myCelText(Trim(psubR.bonKumak), xPit1, yPit1, xPit2, yPit2, "R", 0, 0, Nothing, -1, False, 0.45)
        _drawPrinter.myCelText(Trim(psubR.chungKumak), xPit2, yPit1, xPit3, yPit2, "R", 0, 0, Nothing, -1, False, 0.45)
        _drawPrinter.myCelText(Trim(psubR.allKumak), xPit3, yPit1, xPit4, yPit2, "R", 0, 0, Nothing, -1, False, 0.45)
        ' Leaving xPit6 at 0 draws four cells; any other value inserts selectKumak before
        ' bigupKumak, with xPit6 as the last right edge.
        If xPit6 = 0 Then
            _drawPrinter.myCelText(Trim(psubR.bigupKumak), xPit4, yPit1, xPit5, yPit2, "R", 0, 0, Nothing, -1, False, 0.45)

        Else
            _drawPrinter.myCelText(Trim(psubR.selectKumak), xPit4, yPit1, xPit5, yPit2, "R", 0, 0, Nothing, -1, False, 0.45)
            _drawPrinter.myCelText(Trim(psubR.bigupKumak), xPit5, yPit1, xPit6, yPit2, "R", 0, 0, Nothing, -1, False, 0.45)

        End If



    End Sub
    Private Sub printTypeB(ypR As yongsuPrintRecord, Pages As Integer)

        ' These frame corners are passed unchanged to the heading and data drawing for every page.
        Dim xxPit1 As Integer = 15
        Dim yyPit1 As Integer = 25
        Dim xxPit2 As Integer = 200
        Dim yyPit2 As Integer = 285


        For i As Integer = 1 To Pages
            ' With Pages = 2, page 1 gets the recipient's copy label and page 2 the supplier's;
            ' the label is set before that page is drawn.
            If i Mod 2 = 0 Then
                ypR.printMessage = "공급자보관용"
            Else
                ypR.printMessage = "공급받는자보관용"
            End If

            printHeadingTypeB(xxPit1, yyPit1, xxPit2, yyPit2)
            printDataTypeB(ypR, xxPit1, yyPit1, xxPit2, yyPit2)
        Next
    End Sub
End Module

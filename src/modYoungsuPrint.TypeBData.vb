' Draws one fixed-layout receipt for a single yongsuPrintRecord through the shared _drawPrinter
' object. Every cell is placed by offsets from the caller's SX/SY origin, and the right-hand
' column stretches to EX. The body sets a font and then makes a long run of cell-text calls, so
' each call uses whichever Font call came last before it. Record fields fill the header rows, a
' check mark and the right-hand money column, while the grid cells get a literal "0". The yNumber
' and the payment rows are printed only when both napbuChecked and submitChecked are false.
Partial Module modYoungsuPrint
    ''' <summary>
    ''' Each myCelText call passes the text, then a box given as left, top, right and bottom
    ''' coordinates, then a one-letter alignment code. Rows are 4 units tall, so with SY = 20 the
    ''' grid row written as SY + 28 to SY + 32 lands between 48 and 52.
    ''' </summary>
    Private Sub printDataTypeB(ypR As yongsuPrintRecord, SX As Integer, SY As Integer, EX As Integer, EY As Integer)
        ' A font must be set before the first cell is drawn, because myCelText is given no font of
        ' its own.
        _drawPrinter.Font("돋음체", 8, FontStyle.Regular)
        ' The top is SY - 5 and the bottom is SY, so this label sits above the origin row rather
        ' than inside it. Its right edge is EX, so the caller must pass EX greater than SX + 150.
        _drawPrinter.myCelText("공급자보관용", SX + 150, SY - 5, EX, SY, "C")
        _drawPrinter.Font("돋음체", 8, FontStyle.Regular)
        ' The first header row runs from SY + 4 to SY + 8 and is split at SX + 35, SX + 80 and SX
        ' + 130. Chart and TreatmentType are joined untrimmed, so any padding in either field
        ' shows around the " - ".
        _drawPrinter.myCelText(ypR.Chart & " - " & ypR.TreatmentType, SX, SY + 4, SX + 35, SY + 8, "C")
        _drawPrinter.myCelText(Trim(ypR.Suname), SX + 35, SY + 4, SX + 80, SY + 8, "C")
        _drawPrinter.myCelText(Trim(ypR.Term), SX + 80, SY + 4, SX + 130, SY + 8, "C")

        ' The check mark is drawn at size 10, and size 8 is restored right afterwards, so the move
        ' to 10 covers only the mark.
        _drawPrinter.Font("돋음체", 10, FontStyle.Regular)
        ' Gonghyu is compared after Trim, so " 1 " still selects the first box. Any other value,
        ' including an empty one, draws no mark. Each mark box is only 2 units wide: for "1" with
        ' SX = 10 it spans x 159 to 161.
        If Trim(ypR.Gonghyu) = "1" Then
            _drawPrinter.myCelText("V", SX + 149, SY + 5, SX + 151, SY + 7, "C", , , , , , 0.45)
        ElseIf Trim(ypR.Gonghyu) = "2" Then
            _drawPrinter.myCelText("V", SX + 164, SY + 5, SX + 166, SY + 7, "C", , , , , , 0.45)
        End If
        ' Size 8 is restored here for the second header row and for everything drawn below it.
        _drawPrinter.Font("돋음체", 8, FontStyle.Regular)
        ' The second header row, from SY + 12 to SY + 16, reuses the column edges SX + 35 and SX +
        ' 80 and adds a split at SX + 105.
        _drawPrinter.myCelText(Trim(ypR.kwaMyung), SX, SY + 12, SX + 35, SY + 16, "C")
        _drawPrinter.myCelText(Trim(ypR.drgCode), SX + 35, SY + 12, SX + 80, SY + 16, "C")
        _drawPrinter.myCelText(Trim(ypR.bsCode), SX + 80, SY + 12, SX + 105, SY + 16, "C")
        ' The two names are trimmed separately and joined by a single space, so an empty
        ' jongblName leaves only a trailing space in the centred cell.
        _drawPrinter.myCelText(Trim(ypR.yuhyungName) & " " & Trim(ypR.jongblName), SX + 105, SY + 12, SX + 130, SY + 16, "C")
        ' The number is shown only when neither flag is set. If either napbuChecked or
        ' submitChecked is true, the cell is left blank. The same test gates the payment block
        ' further down.
        If ypR.napbuChecked = False And ypR.submitChecked = False Then
            _drawPrinter.myCelText(ypR.yNumber, SX + 130, SY + 12, SX + 195, SY + 16, "C")
        End If


        ' The first grid column runs from SX + 35 to SX + 57. It has 30 right-aligned cells
        ' stepping 4 units from SY + 28 down to SY + 148, all filled with "0".
        _drawPrinter.myCelText("0", SX + 35, SY + 28, SX + 57, SY + 32, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 32, SX + 57, SY + 36, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 36, SX + 57, SY + 40, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 40, SX + 57, SY + 44, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 44, SX + 57, SY + 48, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 48, SX + 57, SY + 52, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 52, SX + 57, SY + 56, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 56, SX + 57, SY + 60, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 60, SX + 57, SY + 64, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 64, SX + 57, SY + 68, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 68, SX + 57, SY + 72, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 72, SX + 57, SY + 76, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 76, SX + 57, SY + 80, "R")

        ' The run continues without a break from SY + 80. The blank line does not match any gap in
        ' the printed rows.
        _drawPrinter.myCelText("0", SX + 35, SY + 80, SX + 57, SY + 84, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 84, SX + 57, SY + 88, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 88, SX + 57, SY + 92, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 92, SX + 57, SY + 96, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 96, SX + 57, SY + 100, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 100, SX + 57, SY + 104, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 104, SX + 57, SY + 108, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 108, SX + 57, SY + 112, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 112, SX + 57, SY + 116, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 116, SX + 57, SY + 120, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 120, SX + 57, SY + 124, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 124, SX + 57, SY + 128, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 128, SX + 57, SY + 132, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 132, SX + 57, SY + 136, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 136, SX + 57, SY + 140, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 140, SX + 57, SY + 144, "R")
        _drawPrinter.myCelText("0", SX + 35, SY + 144, SX + 57, SY + 148, "R")

        ' The SY + 148 to SY + 152 band is skipped in every grid column. The next cells start at
        ' SY + 152, leaving one blank row before the subtotal-style row.
        _drawPrinter.myCelText("0", SX + 35, SY + 152, SX + 57, SY + 156, "R")
        ' sangKumak is the only record value in the grid columns. It sits in the first column's SY
        ' + 156 row, and the other columns get no cell at that height.
        _drawPrinter.myCelText(Trim(ypR.sangKumak), SX + 35, SY + 156, SX + 57, SY + 160, "R")

        ' The second column, from SX + 57 to SX + 80, repeats the first column's rows exactly,
        ' including the skipped SY + 148 band.
        _drawPrinter.myCelText("0", SX + 57, SY + 28, SX + 80, SY + 32, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 32, SX + 80, SY + 36, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 36, SX + 80, SY + 40, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 40, SX + 80, SY + 44, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 44, SX + 80, SY + 48, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 48, SX + 80, SY + 52, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 52, SX + 80, SY + 56, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 56, SX + 80, SY + 60, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 60, SX + 80, SY + 64, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 64, SX + 80, SY + 68, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 68, SX + 80, SY + 72, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 72, SX + 80, SY + 76, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 76, SX + 80, SY + 80, "R")

        _drawPrinter.myCelText("0", SX + 57, SY + 80, SX + 80, SY + 84, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 84, SX + 80, SY + 88, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 88, SX + 80, SY + 92, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 92, SX + 80, SY + 96, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 96, SX + 80, SY + 100, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 100, SX + 80, SY + 104, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 104, SX + 80, SY + 108, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 108, SX + 80, SY + 112, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 112, SX + 80, SY + 116, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 116, SX + 80, SY + 120, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 120, SX + 80, SY + 124, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 124, SX + 80, SY + 128, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 128, SX + 80, SY + 132, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 132, SX + 80, SY + 136, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 136, SX + 80, SY + 140, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 140, SX + 80, SY + 144, "R")
        _drawPrinter.myCelText("0", SX + 57, SY + 144, SX + 80, SY + 148, "R")

        _drawPrinter.myCelText("0", SX + 57, SY + 152, SX + 80, SY + 156, "R")

        ' The third column is narrower, from SX + 80 to SX + 95, with the same row set.
        _drawPrinter.myCelText("0", SX + 80, SY + 28, SX + 95, SY + 32, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 32, SX + 95, SY + 36, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 36, SX + 95, SY + 40, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 40, SX + 95, SY + 44, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 44, SX + 95, SY + 48, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 48, SX + 95, SY + 52, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 52, SX + 95, SY + 56, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 56, SX + 95, SY + 60, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 60, SX + 95, SY + 64, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 64, SX + 95, SY + 68, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 68, SX + 95, SY + 72, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 72, SX + 95, SY + 76, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 76, SX + 95, SY + 80, "R")

        _drawPrinter.myCelText("0", SX + 80, SY + 80, SX + 95, SY + 84, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 84, SX + 95, SY + 88, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 88, SX + 95, SY + 92, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 92, SX + 95, SY + 96, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 96, SX + 95, SY + 100, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 100, SX + 95, SY + 104, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 104, SX + 95, SY + 108, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 108, SX + 95, SY + 112, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 112, SX + 95, SY + 116, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 116, SX + 95, SY + 120, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 120, SX + 95, SY + 124, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 124, SX + 95, SY + 128, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 128, SX + 95, SY + 132, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 132, SX + 95, SY + 136, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 136, SX + 95, SY + 140, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 140, SX + 95, SY + 144, "R")
        _drawPrinter.myCelText("0", SX + 80, SY + 144, SX + 95, SY + 148, "R")

        _drawPrinter.myCelText("0", SX + 80, SY + 152, SX + 95, SY + 156, "R")

        ' The fourth column runs from SX + 95 to SX + 115, again with the same rows.
        _drawPrinter.myCelText("0", SX + 95, SY + 28, SX + 115, SY + 32, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 32, SX + 115, SY + 36, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 36, SX + 115, SY + 40, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 40, SX + 115, SY + 44, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 44, SX + 115, SY + 48, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 48, SX + 115, SY + 52, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 52, SX + 115, SY + 56, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 56, SX + 115, SY + 60, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 60, SX + 115, SY + 64, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 64, SX + 115, SY + 68, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 68, SX + 115, SY + 72, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 72, SX + 115, SY + 76, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 76, SX + 115, SY + 80, "R")

        _drawPrinter.myCelText("0", SX + 95, SY + 80, SX + 115, SY + 84, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 84, SX + 115, SY + 88, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 88, SX + 115, SY + 92, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 92, SX + 115, SY + 96, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 96, SX + 115, SY + 100, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 100, SX + 115, SY + 104, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 104, SX + 115, SY + 108, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 108, SX + 115, SY + 112, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 112, SX + 115, SY + 116, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 116, SX + 115, SY + 120, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 120, SX + 115, SY + 124, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 124, SX + 115, SY + 128, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 128, SX + 115, SY + 132, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 132, SX + 115, SY + 136, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 136, SX + 115, SY + 140, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 140, SX + 115, SY + 144, "R")
        _drawPrinter.myCelText("0", SX + 95, SY + 144, SX + 115, SY + 148, "R")

        _drawPrinter.myCelText("0", SX + 95, SY + 152, SX + 115, SY + 156, "R")

        ' The right-hand money column runs from SX + 150 to EX. ChongKumak takes the SY + 24 row,
        ' and SY + 28 to SY + 32 is skipped before bonKumak, so these rows do not line up
        ' one-to-one with the grid rows.
        _drawPrinter.myCelText(Trim(ypR.ChongKumak), SX + 150, SY + 24, EX, SY + 28, "R")
        _drawPrinter.myCelText(Trim(ypR.bonKumak), SX + 150, SY + 32, EX, SY + 36, "R")
        _drawPrinter.myCelText(Trim(ypR.JangKumak), SX + 150, SY + 36, EX, SY + 40, "R")
        _drawPrinter.myCelText(Trim(ypR.jiwonKumak), SX + 150, SY + 40, EX, SY + 44, "R")
        _drawPrinter.myCelText(Trim(ypR.kiTotal), SX + 150, SY + 44, EX, SY + 48, "R")
        ' yongsuKumak ends the block that is printed for every record; the rows below depend on
        ' the flags.
        _drawPrinter.myCelText(Trim(ypR.yongsuKumak), SX + 150, SY + 48, EX, SY + 52, "R")


        ' This is the same test as the one around yNumber, so the payment amounts and the number
        ' always appear or disappear together.
        If (ypR.napbuChecked = False And ypR.submitChecked = False) Then
            _drawPrinter.myCelText(Trim(ypR.cardKumak), SX + 150, SY + 52, EX, SY + 56, "R")
            _drawPrinter.myCelText(Trim(ypR.CashYongKumak), SX + 150, SY + 56, EX, SY + 60, "R")
            _drawPrinter.myCelText(Trim(ypR.cashKumak), SX + 150, SY + 60, EX, SY + 64, "R")
            ' sunapKumak fills the last record-driven row in this column, from SY + 64 to SY + 68.
            _drawPrinter.myCelText(Trim(ypR.sunapKumak), SX + 150, SY + 64, EX, SY + 68, "R")


            ' Below the record amounts the column is filled with literal "0" values, still inside
            ' the flag test.
            _drawPrinter.myCelText("0", SX + 150, SY + 68, EX, SY + 72, "R")
            _drawPrinter.myCelText("0", SX + 150, SY + 72, EX, SY + 76, "R")

            ' The SY + 76 to SY + 80 row is skipped, so the zeros resume at SY + 80 and continue
            ' to SY + 108.
            _drawPrinter.myCelText("0", SX + 150, SY + 80, EX, SY + 84, "R")
            _drawPrinter.myCelText("0", SX + 150, SY + 84, EX, SY + 88, "R")
            _drawPrinter.myCelText("0", SX + 150, SY + 88, EX, SY + 92, "R")
            _drawPrinter.myCelText("0", SX + 150, SY + 92, EX, SY + 96, "R")
            _drawPrinter.myCelText("0", SX + 150, SY + 96, EX, SY + 100, "R")
            _drawPrinter.myCelText("0", SX + 150, SY + 100, EX, SY + 104, "R")

            _drawPrinter.myCelText("0", SX + 150, SY + 104, EX, SY + 108, "R")
        End If
        ' This left-aligned block covers SX + 115 to EX and SY + 115 to SY + 156, overlapping the
        ' height of the last grid rows but lying to the right of the fourth column.
        _drawPrinter.myCelText("요양기관 임의의 활용공간", SX + 115, SY + 115, EX, SY + 156, "L")

        ' Each of these single characters is centred in a 2-unit-wide cell on the SY + 160 row, at
        ' x offsets 41, 76, 101 and 129.
        _drawPrinter.myCelText("의", SX + 41, SY + 160, SX + 43, SY + 164, "C")
        _drawPrinter.myCelText("병", SX + 76, SY + 160, SX + 78, SY + 164, "C")
        _drawPrinter.myCelText("종", SX + 101, SY + 160, SX + 103, SY + 164, "C")
        _drawPrinter.myCelText("상", SX + 129, SY + 160, SX + 131, SY + 164, "C")

        ' These two rows, at SY + 164 and SY + 168, print the same fixed text for every record,
        ' because no ypR field feeds them.
        _drawPrinter.myCelText("000-00-000000", SX + 35, SY + 164, SX + 70, SY + 168, "C")
        _drawPrinter.myCelText("예시기관", SX + 80, SY + 164, SX + 130, SY + 168, "L")
        _drawPrinter.myCelText("000-0000-0000", SX + 150, SY + 164, EX, SY + 168, "L")
        _drawPrinter.myCelText("전라북도 전주시", SX + 35, SY + 168, SX + 130, SY + 172, "L")
        _drawPrinter.myCelText("성명", SX + 150, SY + 168, EX, SY + 172, "L")
        ' This call reuses the exact box of the "성명" cell on the line above, with right alignment
        ' instead of left.
        _drawPrinter.myCelText("", SX + 150, SY + 168, EX, SY + 172, "R")

        ' This centred line spans SX + 35 to EX and ends at SY + 176, the lowest point anything in
        ' this procedure draws.
        _drawPrinter.myCelText("2017년 7월 14일", SX + 35, SY + 172, EX, SY + 176, "C")

    End Sub


End Module

' Draws the blank layout of a Korean medical fee statement and receipt form onto the module's
' shared _drawPrinter. It draws the ruled grid first, then the printed captions and the fine-print
' notes, and prints no patient or amount data. Every coordinate is an offset from the caller's
' corner (SX, SY), so the whole form moves as one block. EX sets where full-width rules end, and
' EY is used only for the bottom of the outer frame. Each caption uses whatever font the most
' recent Font call selected, so the order of the calls is part of the layout.
Partial Module modYoungsuPrint

    ''' <summary>
    ''' SX, SY is the top-left corner of the ruled grid. The title and small tick squares are drawn
    ''' above it, between SY - 7 and SY, so the caller must leave about 7 units of space above SY.
    ''' Units are whatever _drawPrinter uses.
    ''' </summary>
    Private Sub printHeadingTypeB(ByVal SX As Integer, ByVal SY As Integer, ByVal EX As Integer, ByVal EY As Integer)
        ' This is the outer frame. EY appears only here, while every inner rule sits at a fixed
        ' offset from SY down to SY + 257. EY must therefore be at least SY + 257 for the frame to
        ' enclose the notes section.
        Call _drawPrinter.myDrawBox(SX, SY, EX, EY)
        ' These four small squares above the frame share the title's band. They sit where the
        ' title string leaves runs of spaces, giving tick boxes beside its words. Moving the title
        ' text or its cell means moving these squares too.
        Call _drawPrinter.myDrawBox(SX + 30, SY - 6, SX + 35, SY - 1)
        Call _drawPrinter.myDrawBox(SX + 48, SY - 6, SX + 53, SY - 1)
        Call _drawPrinter.myDrawBox(SX + 67, SY - 5, SX + 71, SY - 1)
        Call _drawPrinter.myDrawBox(SX + 84, SY - 5, SX + 88, SY - 1)
        ' Two 2-by-2 squares sit inside the SY+4..SY+8 row of the right-hand block, next to the
        ' night and holiday words drawn there later.
        Call _drawPrinter.myDrawBox(SX + 149, SY + 5, SX + 151, SY + 7)
        Call _drawPrinter.myDrawBox(SX + 164, SY + 5, SX + 166, SY + 7)
        ' Vertical rules follow. A call with equal x coordinates describes a zero-width box, which
        ' reads as a vertical line. This one at SX + 5 fences off the narrow strip where the
        ' section captions are spelled one syllable per cell.
        Call _drawPrinter.myDrawBox(SX + 5, SY + 28, SX + 5, SY + 136)
        ' SX + 20 splits only rows SY+40..SY+56, the medication and injection rows, into a
        ' fee-type subcolumn and a caption column.
        Call _drawPrinter.myDrawBox(SX + 20, SY + 40, SX + 20, SY + 56)
        ' SX + 35 runs down to SY+176 and separates the item captions from the amount columns.
        Call _drawPrinter.myDrawBox(SX + 35, SY, SX + 35, SY + 176)
        Call _drawPrinter.myDrawBox(SX + 57, SY + 24, SX + 57, SY + 160)
        ' SX + 80 is drawn in two pieces with SY+16..SY+20 left open. This lets the insured-care
        ' heading span SX+35..SX+95 as one merged cell.
        Call _drawPrinter.myDrawBox(SX + 80, SY, SX + 80, SY + 16)
        Call _drawPrinter.myDrawBox(SX + 80, SY + 20, SX + 80, SY + 160)
        Call _drawPrinter.myDrawBox(SX + 95, SY + 16, SX + 95, SY + 160)
        ' SX+105 exists only in the SY+8..SY+16 band, where it splits the ward cell from the
        ' patient-type cell.
        Call _drawPrinter.myDrawBox(SX + 105, SY + 8, SX + 105, SY + 16)
        ' Below SY + 176, SX + 115 divides the notes into left and right columns. The piece on the
        ' next line separates the non-covered column from the totals block.
        Call _drawPrinter.myDrawBox(SX + 115, SY + 176, SX + 115, SY + 257)
        Call _drawPrinter.myDrawBox(SX + 115, SY + 16, SX + 115, SY + 160)
        ' Short ticks at SX+70 and SX+80 within the SY+164..SY+168 row box in the trade-name
        ' caption.
        Call _drawPrinter.myDrawBox(SX + 70, SY + 164, SX + 70, SY + 168)
        Call _drawPrinter.myDrawBox(SX + 130, SY, SX + 130, SY + 16)
        Call _drawPrinter.myDrawBox(SX + 80, SY + 164, SX + 80, SY + 168)
        ' SX + 130 is broken into pieces so the cells to its left (SX+115..SX+130) merge
        ' vertically wherever a multi-line caption sits, for example SY+56..SY+68 and
        ' SY+84..SY+108.
        Call _drawPrinter.myDrawBox(SX + 130, SY + 52, SX + 130, SY + 68)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 84, SX + 130, SY + 108)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 164, SX + 130, SY + 172)
        ' SX+150 separates the totals-block captions from their value cells. It stops at SY+108,
        ' where a free-text area spans the width down to SY+160.
        Call _drawPrinter.myDrawBox(SX + 150, SY + 20, SX + 150, SY + 108)
        Call _drawPrinter.myDrawBox(SX + 150, SY + 164, SX + 150, SY + 172)
        ' Horizontal rules follow, on a 4-unit row pitch. A rule ending at EX crosses every
        ' column, while one ending at SX + 115 stops short of the totals block. This lets the left
        ' and right sides be ruled independently.
        Call _drawPrinter.myDrawBox(SX, SY + 4, EX, SY + 4)
        Call _drawPrinter.myDrawBox(SX, SY + 8, EX, SY + 8)
        Call _drawPrinter.myDrawBox(SX, SY + 12, EX, SY + 12)
        Call _drawPrinter.myDrawBox(SX, SY + 16, EX, SY + 16)
        ' SY+20 covers only SX+35..SX+95 and SX+115..EX. The gap over SX+95..SX+115 lets the
        ' non-covered heading cell span SY+16..SY+28.
        Call _drawPrinter.myDrawBox(SX + 35, SY + 20, SX + 95, SY + 20)
        Call _drawPrinter.myDrawBox(SX + 115, SY + 20, EX, SY + 20)
        Call _drawPrinter.myDrawBox(SX + 35, SY + 24, SX + 80, SY + 24)
        Call _drawPrinter.myDrawBox(SX, SY + 28, EX, SY + 28)
        ' SX + +115 is a unary plus and equals SX + 115.
        Call _drawPrinter.myDrawBox(SX + 5, SY + 32, SX + +115, SY + 32)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 36, EX, SY + 36)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 40, EX, SY + 40)
        ' Rows SY+44 and SY+52 start at SX+20, not SX+5. As a result, the SX+5..SX+20 cells merge
        ' over SY+40..SY+48 and SY+48..SY+56, each holding one medication or injection caption.
        Call _drawPrinter.myDrawBox(SX + 20, SY + 44, EX, SY + 44)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 48, EX, SY + 48)
        Call _drawPrinter.myDrawBox(SX + 20, SY + 52, EX, SY + 52)
        ' From SY+56 to SY+108, most rows are drawn as two segments that skip SX+115..SX+130, so
        ' the totals block can merge cells there.
        Call _drawPrinter.myDrawBox(SX + 5, SY + 56, SX + 115, SY + 56)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 56, EX, SY + 56)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 60, SX + 115, SY + 60)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 60, EX, SY + 60)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 64, SX + 115, SY + 64)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 64, EX, SY + 64)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 68, EX, SY + 68)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 72, EX, SY + 72)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 76, EX, SY + 76)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 80, SX + 115, SY + 80)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 84, EX, SY + 84)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 88, SX + 115, SY + 88)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 88, EX, SY + 88)
        ' This rule starts at SX rather than SX + 5, so it also crosses the section strip. That
        ' splits the strip into the basic section (SY+28..SY+92) and the optional section
        ' (SY+92..SY+136).
        Call _drawPrinter.myDrawBox(SX, SY + 92, SX + +115, SY + 92)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 92, EX, SY + 92)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 96, EX, SY + 96)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 100, SX + 115, SY + 100)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 100, EX, SY + 100)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 104, SX + +115, SY + 104)
        Call _drawPrinter.myDrawBox(SX + 130, SY + 104, EX, SY + 104)
        ' SY+108 runs to EX and closes the totals block. Below it, the right side stays one open
        ' area until SY+160.
        Call _drawPrinter.myDrawBox(SX + 5, SY + 108, EX, SY + 108)

        ' Rows SY+112..SY+132 stop at SX+115. Of these, only SY+112 and SY+132 receive captions;
        ' the rows between are left empty here.
        Call _drawPrinter.myDrawBox(SX + 5, SY + 112, SX + 115, SY + 112)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 116, SX + 115, SY + 116)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 120, SX + 115, SY + 120)
        Call _drawPrinter.myDrawBox(SX + 5, SY + 124, SX + 115, SY + 124)
        '@@@남은칸
        Call _drawPrinter.myDrawBox(SX + 5, SY + 128, SX + 115, SY + 128) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX + 5, SY + 132, SX + 115, SY + 132) ' 계산서칸 좌/상 가로

        ' From SY+136 the rules start at SX again, because the SX + 5 strip ends at SY+136 and the
        ' summary captions below span SX..SX+35.
        Call _drawPrinter.myDrawBox(SX, SY + 136, SX + 115, SY + 136) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 140, SX + 115, SY + 140) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 144, SX + 115, SY + 144) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 148, SX + 115, SY + 148) ' 계산서칸 좌/상 가로

        ' No rule is drawn at SY+152, so the total row spans SY+148..SY+156 as a single cell.
        Call _drawPrinter.myDrawBox(SX, SY + 156, SX + 115, SY + 156) ' 계산서칸 좌/상 가로

        ' Rules from SY+160 to SY+180 cross the full width for the institution-details rows and
        ' the notes heading row. The rule at SY+257 closes the notes section.
        Call _drawPrinter.myDrawBox(SX, SY + 160, EX, SY + 160) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 164, EX, SY + 164) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 168, EX, SY + 168) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 172, EX, SY + 172) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 176, EX, SY + 176) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 180, EX, SY + 180) ' 계산서칸 좌/상 가로
        Call _drawPrinter.myDrawBox(SX, SY + 257, EX, SY + 257) ' 계산서칸 좌/상 가로

        ' Font sets the typeface and size for every caption that follows until the next Font call.
        ' The sizes used are 6 pt for this form-number tag, 14 pt bold for the title, 8 pt for the
        ' grid captions, and 6 pt again for the notes.
        Call _drawPrinter.Font("돋음체", 6, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        ' Drawn left-aligned above the frame, in the SY-5..SY band.
        Call _drawPrinter.myCelText("(별지 제6호서식)", SX + 3, SY - 5, SX + 25, SY, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.Font("돋음체", 14, FontStyle.Bold, GraphicsUnit.Point, 1, False)
        ' The leading and inner runs of spaces leave room for the tick squares drawn above.
        ' Changing this text, the 14 pt size or the SX+25..SX+155 cell moves the words off those
        ' squares.
        Call _drawPrinter.myCelText("       외래     입원(    퇴원     중간)진료비 계산서·영수증", SX + 25, SY - 7, SX + 155, SY, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.Font("돋음체", 8, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        ' Each caption gets a cell rectangle (left, top, right, bottom) and an alignment code of
        ' "L", "C" or "R"; the remaining arguments are the same on every call. Right-block
        ' captions end at SX+195 rather than EX, so they are centred on the grid only when EX
        ' equals SX+195.
        Call _drawPrinter.myCelText("환자등록번호", SX, SY, SX + 35, SY + 4, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("환 자  성 명", SX + 35, SY, SX + 80, SY + 4, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("진 료  기 간", SX + 80, SY, SX + 130, SY + 4, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("야간(공휴일)진료", SX + 130, SY, SX + 195, SY + 4, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("      야간          공휴일 ", SX + 130, SY + 4, SX + 195, SY + 8, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("진료과목", SX, SY + 8, SX + 35, SY + 12, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("질병군(DRG)번호", SX + 35, SY + 8, SX + 80, SY + 12, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("병    실", SX + 80, SY + 8, SX + 105, SY + 12, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("환자구분", SX + 105, SY + 8, SX + 130, SY + 12, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("영수증번호(연월 일련번호)", SX + 130, SY + 8, SX + 195, SY + 12, "C", 0, 0, Nothing, -1, False, 0.45F)

        ' Giving a caption the full height of a merged cell, here SY+16..SY+28, centres it across
        ' the rows that have no rule between them.
        Call _drawPrinter.myCelText("항    목", SX, SY + 16, SX + 35, SY + 28, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("급    여", SX + 35, SY + 16, SX + 95, SY + 20, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' The circled numbers tie captions to the formulas printed beside the totals. For example,
        ' the fee total is ①+②+③+④, and the patient total is (①-⑤)+③+④.
        Call _drawPrinter.myCelText("비 급 여④", SX + 95, SY + 16, SX + 115, SY + 28, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("금액산정내역", SX + 115, SY + 16, SX + 195, SY + 20, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("일부 본인 부담", SX + 35, SY + 20, SX + 80, SY + 24, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("전액 본인", SX + 80, SY + 20, SX + 95, SY + 24, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("⑥진료비 총액", SX + 115, SY + 20, SX + 150, SY + 24, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("본인부담금①", SX + 35, SY + 24, SX + 57, SY + 28, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("공단부담금②", SX + 57, SY + 24, SX + 80, SY + 28, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("부담③", SX + 80, SY + 24, SX + 95, SY + 28, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("(①+②+③+④)", SX + 115, SY + 24, SX + 150, SY + 28, "C", 0, 0, Nothing, -1, False, 0.45F)

        ' The basic-section caption is written one syllable per cell down the SX..SX+5 strip,
        ' spread over SY+46..SY+74 so it sits roughly centred in SY+28..SY+92.
        Call _drawPrinter.myCelText("기", SX, SY + 46, SX + 5, SY + 50, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("본", SX, SY + 54, SX + 5, SY + 58, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("항", SX, SY + 62, SX + 5, SY + 66, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("목", SX, SY + 70, SX + 5, SY + 74, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("진  찰  료", SX + 5, SY + 28, SX + 35, SY + 32, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("⑦환자부담 총액", SX + 115, SY + 28, SX + 150, SY + 32, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("입  원  료", SX + 5, SY + 32, SX + 35, SY + 36, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("(①-⑤)+③+④", SX + 115, SY + 32, SX + 150, SY + 36, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("식     대", SX + 5, SY + 36, SX + 35, SY + 40, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("장애의료비/생활유지비", SX + 115, SY + 36, SX + 150, SY + 40, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' These two captions fill the SX+5..SX+20 cell that is merged over SY+40..SY+48, one text
        ' line each.
        Call _drawPrinter.myCelText("투약및", SX + 5, SY + 40, SX + 20, SY + 44, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("행위료", SX + 20, SY + 40, SX + 35, SY + 44, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("지원금", SX + 115, SY + 40, SX + 150, SY + 44, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("조제료", SX + 5, SY + 44, SX + 20, SY + 48, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("약품비", SX + 20, SY + 44, SX + 35, SY + 48, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("⑧이미 납부한 금액", SX + 115, SY + 44, SX + 150, SY + 48, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("주사료", SX + 5, SY + 48, SX + 20, SY + 56, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("행위료", SX + 20, SY + 48, SX + 35, SY + 52, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("⑨납부할 금액(⑦-⑧)", SX + 115, SY + 48, SX + 150, SY + 52, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("약품비", SX + 20, SY + 52, SX + 35, SY + 56, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("카  드", SX + 130, SY + 52, SX + 150, SY + 56, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("마  취  료", SX + 5, SY + 56, SX + 35, SY + 60, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' The paid-amount caption is stacked in two cells at SY+56 and SY+60, inside the
        ' SX+115..SX+130 area merged by the broken SX+130 rule.
        Call _drawPrinter.myCelText("⑩납부한", SX + 115, SY + 56, SX + 130, SY + 60, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("현금영수증", SX + 130, SY + 56, SX + 150, SY + 60, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("처치및수술료", SX + 5, SY + 60, SX + 35, SY + 64, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("금  액", SX + 115, SY + 60, SX + 130, SY + 64, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("현  금", SX + 130, SY + 60, SX + 150, SY + 64, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("검  사  료", SX + 5, SY + 64, SX + 35, SY + 68, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("합  계", SX + 130, SY + 64, SX + 150, SY + 68, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("영상진단료", SX + 5, SY + 68, SX + 35, SY + 72, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("⑪할인금액", SX + 115, SY + 68, SX + 150, SY + 72, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("방사선치료료", SX + 5, SY + 72, SX + 35, SY + 76, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("⑫미수금액", SX + 115, SY + 72, SX + 150, SY + 76, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("치료재료대", SX + 5, SY + 76, SX + 35, SY + 80, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("납부하지 않은 금액", SX + 115, SY + 76, SX + 150, SY + 80, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("재활및물리치료료", SX + 5, SY + 80, SX + 35, SY + 84, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("(⑨-⑩-⑪-⑫)", SX + 115, SY + 80, SX + 150, SY + 84, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("정신요법료", SX + 5, SY + 84, SX + 35, SY + 88, "C", 0, 0, Nothing, -1, False, 0.45F)

        ' These two pieces are placed at SY+86 and SY+90, 2 units off the row grid. That centres
        ' them in the SX+115..SX+130 cell spanning SY+84..SY+92, which has no rule at SY+88.
        Call _drawPrinter.myCelText("현  금", SX + 115, SY + 86, SX + 130, SY + 90, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("용  도", SX + 130, SY + 84, SX + 150, SY + 88, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("전혈및혈액성분제재료", SX + 5, SY + 88, SX + 35, SY + 92, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("영수증", SX + 115, SY + 90, SX + 130, SY + 94, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("신분확인번호", SX + 130, SY + 88, SX + 150, SY + 92, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' The optional-section caption is written one syllable per cell over SY+102..SY+124,
        ' centred in SY+92..SY+136.
        Call _drawPrinter.myCelText("선", SX, SY + 102, SX + 5, SY + 106, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("택", SX, SY + 108, SX + 5, SY + 112, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("항", SX, SY + 114, SX + 5, SY + 118, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("목", SX, SY + 120, SX + 5, SY + 124, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("CT 진단료", SX + 5, SY + 92, SX + 35, SY + 96, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("현금승인번호", SX + 130, SY + 92, SX + 150, SY + 96, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("MRI 진단료", SX + 5, SY + 96, SX + 35, SY + 100, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' These three stacked pieces, SY+96 to SY+108, fill the merged card-approval cell to the
        ' left of SX+130.
        Call _drawPrinter.myCelText("카  드", SX + 115, SY + 96, SX + 130, SY + 100, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("카드사", SX + 130, SY + 96, SX + 150, SY + 100, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("PET 진단료", SX + 5, SY + 100, SX + 35, SY + 104, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("승  인", SX + 115, SY + 100, SX + 130, SY + 104, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("카드번호", SX + 130, SY + 100, SX + 150, SY + 104, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("초음파진단료", SX + 5, SY + 104, SX + 35, SY + 108, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("내  역", SX + 115, SY + 104, SX + 130, SY + 108, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("승인번호", SX + 130, SY + 104, SX + 150, SY + 108, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("보철·교정료", SX + 5, SY + 108, SX + 35, SY + 112, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' Left-aligned and running to EX, across the open area below the totals block.
        Call _drawPrinter.myCelText("* 요양기관 임의의 활용공간", SX + 115, SY + 108, EX, SY + 112, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("기     타", SX + 5, SY + 112, SX + 35, SY + 116, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("약제상한차액", SX + 5, SY + 132, SX + 35, SY + 136, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("65세 이상 등 정액", SX, SY + 136, SX + 35, SY + 140, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("정액수가(요양병원)", SX, SY + 140, SX + 35, SY + 144, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("포괄 수가 진료비", SX, SY + 144, SX + 35, SY + 148, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' Spans SY+148..SY+156, the two-row cell left by the missing rule at SY+152.
        Call _drawPrinter.myCelText("합              계", SX, SY + 148, SX + 35, SY + 156, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("상한액 초과금⑤", SX, SY + 156, SX + 35, SY + 160, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("요양기관 종류", SX, SY + 160, SX + 35, SY + 164, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' The bracket pairs are tick boxes for the institution type. The text starts at SX+38,
        ' just past the caption column.
        Call _drawPrinter.myCelText("[       ] 의원급·보건기관      [       ] 병원급          [       ] 종합병원          [       ] 상급종합병원", SX + 38, SY + 160, EX, SY + 164, "L", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("사업자등록번호", SX, SY + 164, SX + 35, SY + 168, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' Placed between the short ticks at SX+70 and SX+80 drawn in the grid section.
        Call _drawPrinter.myCelText("상  호", SX + 70, SY + 164, SX + 80, SY + 168, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("전화번호", SX + 130, SY + 164, SX + 150, SY + 168, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("사업장 소재지", SX, SY + 168, SX + 35, SY + 172, "C", 0, 0, Nothing, -1, False, 0.45F)

        Call _drawPrinter.myCelText("대표자", SX + 130, SY + 168, SX + 150, SY + 172, "C", 0, 0, Nothing, -1, False, 0.45F)
        ' Right-aligned to EX so the seal mark sits at the row's right edge.
        Call _drawPrinter.myCelText("(인)", SX + 150, SY + 168, EX, SY + 172, "R", 0, 0, Nothing, -1, False, 0.45F)

        ' These headings split at SX+110, while the ruled divider below them is at SX+115.
        Call _drawPrinter.myCelText("항목별 설명", SX, SY + 176, SX + 110, SY + 180, "C", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("일반사항 안내", SX + 110, SY + 176, EX, SY + 180, "C", 0, 0, Nothing, -1, False, 0.45F)

        ' Switching back to 6 pt here is what lets each long note line fit in its column.
        Call _drawPrinter.Font("돋음체", 6, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        ' The left notes use a 4-unit line pitch from SY+181 to SY+257 within SX+1..SX+115. Each
        ' string is one printed line, broken and space-padded by hand, so editing the wording
        ' means re-splitting the lines.
        Call _drawPrinter.myCelText("1. 일부 본인부담: 일반적으로 다음과 같이 본인부담률을 적용하나, 요양기관 지역, 요양기관의 종별, 환자,", SX + 1, SY + 181, SX + 115, SY + 185, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   자격,시행령 별표2 제4호에 따른 요양급여(선별급여) 여부, 병실종류 등에 따라 달라 질수 있습니다     ", SX + 1, SY + 185, SX + 115, SY + 189, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   - 외래 본인부담률: 요양기관 종별에 따라 30% ~ 60%(의료급여는 수급권자 종별 및 의료급여기관 유형등 ", SX + 1, SY + 189, SX + 115, SY + 193, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("     에 따라 0원~2500원, 0%~15%) 등                                                                  ", SX + 1, SY + 193, SX + 115, SY + 197, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   - 입원 본인부담률: 20% (의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0% ~ 10%)등       ", SX + 1, SY + 197, SX + 115, SY + 201, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   ※식대: 50%(의료급여는 20%)                                                                       ", SX + 1, SY + 201, SX + 115, SY + 205, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("     CT·MRI·PET: 외래 본인부담률 (의료급여는 입원 본인부담률과 동일)                               ", SX + 1, SY + 205, SX + 115, SY + 209, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("     시행령 별표2 제4호에 따른 요양급여(선별급여):보건복지부장관이 고시(요양 급여비용의 100/100 미만 ", SX + 1, SY + 209, SX + 115, SY + 213, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("     의 범위에서 본인부담률을 달리 적용하는 항목 및 부담률의 결정 등에 관한 기준 별표1)한 항목별 본  ", SX + 1, SY + 213, SX + 115, SY + 217, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("     인부담률                                                                                        ", SX + 1, SY + 217, SX + 115, SY + 221, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   ※상급종합병원의 4인실 입원료: 30%                                                                ", SX + 1, SY + 221, SX + 115, SY + 225, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("2. 전액 본인부담:「국민건강보험법 시행규칙」별표6 또는「의료급여법 시행규칙」별표1의2에 따라 적용    ", SX + 1, SY + 225, SX + 115, SY + 229, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("    되는 항목으로 건강보험(의료급여)에서 금액을 정하고 있으나 진료비 전액을 환자 본인이 부담합니다.  ", SX + 1, SY + 229, SX + 115, SY + 233, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("3. 상한액 초과금: 본인부담액 상한제에 따라 같은 의료기관에서 연간 500만원(2015년부터는「국민건강 보  ", SX + 1, SY + 233, SX + 115, SY + 237, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   험법 시행령」별표3 제2호에 따라 산정한 본인부담상한액의 최고금액, 환자가 내는 보험료등에 따라 다  ", SX + 1, SY + 237, SX + 115, SY + 241, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   를수 있음)                                                                                        ", SX + 1, SY + 241, SX + 115, SY + 245, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   이상 본인부담금이 발생한 경우 공단이 부담하는 초과분 중 사전 정산하는 금액을 말합니다.            ", SX + 1, SY + 245, SX + 115, SY + 249, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   ※전액본인부담 및 시행령 별표2 제4호에 따른 요양급여(선별급여)의 본인부담금등은 본인부담 상한액   ", SX + 1, SY + 249, SX + 115, SY + 253, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("     산정시 제외합니다.                                                                              ", SX + 1, SY + 253, SX + 115, SY + 257, "L", 0, 0, Nothing, -1, False, 0.45F)

        ' The right notes use a tighter 3-unit pitch from SY+181 to SY+217, starting at SX+116,
        ' one unit right of the divider.
        Call _drawPrinter.myCelText("1. 이 계산서·영수증에 대한 세부내용은 요양기관에 요구하여     ", SX + 116, SY + 181, EX, SY + 184, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("    제공 받을 수 있습니다.                                     ", SX + 116, SY + 184, EX, SY + 187, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("2.「국민건강보험법」 제43조의2 또는「의료급여법」제11조의      ", SX + 116, SY + 187, EX, SY + 190, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("    3에 따라 환자가 전액 부담한 비용과 비급여로 부담한 비      ", SX + 116, SY + 190, EX, SY + 193, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("    용의 타당성 여부를 건강보험 심사평가원(☏ 1644-2000,       ", SX + 116, SY + 193, EX, SY + 196, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("    홈페이지 www.hira.or.kr)에 확인 요청하실 수 있습니다.      ", SX + 116, SY + 196, EX, SY + 199, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("3. 계산서·영수증은「소득세법」에 따른 의료비 공제 신청 또는   ", SX + 116, SY + 199, EX, SY + 202, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   조세특례제한법」에 따른 현금영수증 공제 신청(현금영수증 승  ", SX + 116, SY + 202, EX, SY + 205, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   인번호가 적힌 경우만 해당 합니다)에 사용할수 있습니다.      ", SX + 116, SY + 205, EX, SY + 208, "L", 0, 0, Nothing, -1, False, 0.45F)
        ' Doubled quotation marks are Visual Basic's escape for a literal quote inside a string.
        Call _drawPrinter.myCelText("   다만, 지출증빙용으로 발급된""현금영수증(지출증빙)""은 공제  ", SX + 116, SY + 208, EX, SY + 211, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   신청에 사용할 수 없습니다.                                  ", SX + 116, SY + 211, EX, SY + 214, "L", 0, 0, Nothing, -1, False, 0.45F)
        Call _drawPrinter.myCelText("   (현금영수증 문의 126 인터넷 홈페이지 :http://현금영수증.kr) ", SX + 116, SY + 214, EX, SY + 217, "L", 0, 0, Nothing, -1, False, 0.45F)

    End Sub

End Module

' Draws the fixed, printed frame of a hanbang (oriental medicine) fee statement and receipt form
' onto a print surface: the title, an optional logo, the ruled grid, the row and column captions,
' and the explanatory notes at the bottom. A single private routine makes every call against the
' clsDrawPrint object it is given. Each element is placed as an offset from the X, Y origin, so
' changing the origin moves the whole form. The drawing object keeps its current font and pen
' width between calls, so the routine sets a font or pen before each group of calls, and the order
' of those switches decides how everything after them looks. Only the logo and two header flags
' come from the module-level _printRecord; no patient data or amounts are written here.
Partial Module modYoungsuPrint

#Region "인쇄 : 2019년진료비계산서임 "

    ''' <summary>
    ''' The calls follow a fixed shape. myText_ForVB takes the text, then the top and bottom Y, then
    ''' the left and right X, then an alignment code ("L" or "C"). myDrawBox takes two corner
    ''' points; when both X values match, or both Y values match, it draws a single vertical or
    ''' horizontal rule. The form spans X+2 to X+99 across and Y+1 to Y+130 down, and most rows are
    ''' 2 units tall.
    ''' </summary>
    Private Sub hprintHeadingType4(ByVal dPrt As pelnodexDrawPrint.clsDrawPrint, ByVal X As Integer, ByVal Y As Integer)

        ' The logo box, (X+92, Y+85) to (X+99, Y+92), lies inside the provider block at the lower
        ' right and overlaps the cell where "(인)" is printed.
        If _printRecord.logoExist Then
            dPrt.myDrawPic(_printRecord.imgLogo, X + 92, Y + 85, X + 99, Y + 92)
        End If


        ' The 12-point bold font applies to both optional markers. They share the span X+2..X+25
        ' but sit on different rows (Y+1..3 and Y+3..5), so both can print at once.
        dPrt.Font("돋움체", 12, FontStyle.Bold)

        If _printRecord.napbuChecked Then
            dPrt.myText_ForVB("< 납 부 용 >", Y + 1, Y + 3, X + 2, X + 25, "L")
        End If

        If _printRecord.rePrint Then
            dPrt.myText_ForVB("재발행", Y + 3, Y + 5, X + 2, X + 25, "L")
        End If

        dPrt.Font("돋움체", 8, FontStyle.Regular)
        dPrt.myText_ForVB("[별지 제6호서식]", Y + 5, Y + 8, X + 2, X + 16, "L")

        ' The outpatient/inpatient check boxes in the title are printed unmarked; nothing in this
        ' routine ticks them.
        dPrt.Font("돋움체", 14, FontStyle.Bold)
        dPrt.myText_ForVB("□외래□입원(□퇴원·□중간)한방진료비 계산서·영수증", Y + 4, Y + 8, X + 16, X + 78, "C")

        dPrt.Font("돋움체", 9, FontStyle.Regular)

        ' Width 2 draws the heavy outer frame from (X+2, Y+8) to (X+99, Y+130). Because the pen
        ' persists between calls, every heavy rule below is followed by a switch back to width 1;
        ' without it, the later thin rules would come out bold.
        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 8, X + 99, Y + 130)

        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)
        ' The header band Y+8..16 holds two caption rows (Y+8..10 and Y+12..14). Each is followed
        ' by a row left mostly empty, apart from the night/holiday check boxes.
        dPrt.myText_ForVB("환자등록번호", Y + 8, Y + 10, X + 2, X + 20, "C")
        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        ' This heavy vertical rule at X+20 runs from Y+8 to Y+90. It separates the label column
        ' from the header, fee table and provider block.
        dPrt.myDrawBox(X + 20, Y + 8, X + 20, Y + 90)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myText_ForVB("환자성명", Y + 8, Y + 10, X + 20, X + 41, "C")
        dPrt.myDrawBox(X + 41, Y + 8, X + 41, Y + 16)
        dPrt.myText_ForVB("진료기간", Y + 8, Y + 10, X + 41, X + 66, "C")
        dPrt.myText_ForVB("야간(공휴일)진료", Y + 8, Y + 10, X + 66, X + 99, "C")
        dPrt.myText_ForVB("□ 야간", Y + 10, Y + 12, X + 69, X + 79, "C")
        dPrt.myText_ForVB("□ 공휴일", Y + 10, Y + 12, X + 79, X + 99, "C")
        dPrt.myDrawBox(X + 66, Y + 8, X + 66, Y + 16)

        dPrt.myText_ForVB("진료과목", Y + 12, Y + 14, X + 2, X + 20, "C")
        dPrt.myText_ForVB("질병군(DRG)번호", Y + 12, Y + 14, X + 20, X + 41, "C")
        dPrt.myText_ForVB("병   실", Y + 12, Y + 14, X + 41, X + 54, "C")
        dPrt.myDrawBox(X + 54, Y + 12, X + 54, Y + 16)
        dPrt.myText_ForVB("환자구분", Y + 12, Y + 14, X + 54, X + 66, "C")
        dPrt.myText_ForVB("영수증번호(연월 일련번호)", Y + 12, Y + 14, X + 66, X + 99, "C")

        ' The rules at Y+10 and Y+14 are thin and split each caption from its value row. The rules
        ' at Y+12 and Y+16 are heavy and split the two caption/value pairs and close the band.
        dPrt.myDrawBox(X + 2, Y + 10, X + 99, Y + 10)
        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 12, X + 99, Y + 12)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 14, X + 99, Y + 14)
        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 16, X + 99, Y + 16)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        ' The fee table columns are X+2..20 for item names, 20..32 for ①, 32..45 for ②, 45..57 for
        ' ③ and 57..69 for ④. The headings stack over three rows, Y+16..22: 급여 spans ①–③ and 일부
        ' 본인부담 spans ①–②. For this reason the dividers at X+45 and X+32 start lower, at Y+18 and
        ' Y+20, so they don't cut through the spanning headings.
        dPrt.myText_ForVB("항      목", Y + 16, Y + 22, X + 2, X + 20, "C")
        dPrt.myText_ForVB("급    여", Y + 16, Y + 18, X + 20, X + 57, "C")
        dPrt.myText_ForVB("일부 본인부담", Y + 18, Y + 20, X + 20, X + 45, "C")
        dPrt.Font("돋움체", 8, FontStyle.Regular)
        dPrt.myText_ForVB("본인부담금①", Y + 20, Y + 22, X + 20, X + 32, "C")
        dPrt.myText_ForVB("공단부담금②", Y + 20, Y + 22, X + 32, X + 45, "C")
        dPrt.Font("돋움체", 9, FontStyle.Regular)

        dPrt.myText_ForVB("전액본인", Y + 18, Y + 20, X + 45, X + 57, "C")
        dPrt.myText_ForVB("부담③", Y + 20, Y + 22, X + 45, X + 57, "C")
        ' This rule stops at Y+82, and so does the one at X+45. As a result, the ⑤ row (Y+82..84)
        ' is divided only at X+32, into the cells X+20..32 and X+32..69.
        dPrt.myDrawBox(X + 57, Y + 16, X + 57, Y + 82)
        dPrt.myText_ForVB("비급여④", Y + 16, Y + 22, X + 57, X + 69, "C")

        ' A heavy rule at X+69, from Y+16 to Y+84, separates the fee table from the right-hand
        ' amount panel.
        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 69, Y + 16, X + 69, Y + 84)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.myDrawBox(X + 20, Y + 18, X + 57, Y + 18)
        dPrt.myDrawBox(X + 20, Y + 20, X + 45, Y + 20)

        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 22, X + 69, Y + 22)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)


        ' The rule at X+6 creates a narrow column, X+2..6, where single syllables placed in
        ' separate rows spell the vertical group labels 기본항목 (Y+26 to 38) and 선택항목 (Y+48 to 66).
        dPrt.myDrawBox(X + 6, Y + 22, X + 6, Y + 74)
        dPrt.myDrawBox(X + 32, Y + 20, X + 32, Y + 84)
        dPrt.myDrawBox(X + 45, Y + 18, X + 45, Y + 82)

        ' The right panel puts captions in X+69..86 and values in X+86..99, split by the rule at
        ' X+86 from Y+18 to Y+66. Its rules span only X+69..99, and the left table's rules start
        ' at X+6 or X+12 and end at X+69. This keeps the two sections' rows independent even where
        ' they share a Y.
        dPrt.myText_ForVB("금액산정내역", Y + 16, Y + 18, X + 69, X + 99, "C")
        dPrt.myDrawBox(X + 69, Y + 18, X + 99, Y + 18)
        dPrt.myText_ForVB("⑥진료비 총액", Y + 18, Y + 20, X + 69, X + 86, "C")
        dPrt.myText_ForVB("(①+②+③+④)", Y + 20, Y + 22, X + 69, X + 86, "C")

        dPrt.myDrawBox(X + 69, Y + 22, X + 99, Y + 22)
        dPrt.myDrawBox(X + 86, Y + 18, X + 86, Y + 66)
        dPrt.myText_ForVB("진  찰  료", Y + 22, Y + 24, X + 6, X + 20, "C")
        dPrt.myDrawBox(X + 6, Y + 24, X + 69, Y + 24)
        dPrt.myText_ForVB("⑦공단부담 총액", Y + 22, Y + 24, X + 69, X + 86, "C")
        dPrt.myText_ForVB("(②+⑤)", Y + 24, Y + 26, X + 69, X + 86, "C")

        dPrt.myDrawBox(X + 69, Y + 26, X + 99, Y + 26)
        ' The 입원료 caption covers three rows, Y+24..30, in X+6..12, with the room types in
        ' X+12..20. The rules at Y+26 and Y+28 start at X+12, so the 입원료 cell stays merged.
        dPrt.myText_ForVB("입원료", Y + 24, Y + 30, X + 6, X + 12, "C")
        dPrt.myText_ForVB("1인실", Y + 24, Y + 26, X + 12, X + 20, "C")
        dPrt.myText_ForVB("2·3인실", Y + 26, Y + 28, X + 12, X + 20, "C")
        dPrt.myText_ForVB("4인실이상", Y + 28, Y + 30, X + 12, X + 20, "C")

        dPrt.myDrawBox(X + 12, Y + 24, X + 12, Y + 30)
        dPrt.myDrawBox(X + 12, Y + 26, X + 69, Y + 26)
        dPrt.myDrawBox(X + 12, Y + 28, X + 69, Y + 28)
        dPrt.myDrawBox(X + 6, Y + 30, X + 69, Y + 30)
        ' The circled-number formulas are caption text only; no arithmetic happens here. For
        ' example, with ①=10000, ⑤=2000, ③=3000 and ④=5000, the ⑧ caption (①-⑤)+③+④ describes
        ' 8000+3000+5000=16000.
        dPrt.myText_ForVB("⑧환자부담 총액", Y + 26, Y + 28, X + 69, X + 86, "C")
        dPrt.myText_ForVB("(①-⑤)+③+④", Y + 28, Y + 30, X + 69, X + 86, "C")


        dPrt.myDrawBox(X + 69, Y + 30, X + 99, Y + 30)

        dPrt.myText_ForVB("기", Y + 26, Y + 28, X + 2, X + 6, "C")
        dPrt.myText_ForVB("식      대", Y + 30, Y + 32, X + 6, X + 20, "C")

        dPrt.myDrawBox(X + 6, Y + 32, X + 69, Y + 32)
        dPrt.myText_ForVB("장애의료비/생활유지비", Y + 30, Y + 32, X + 69, X + 86, "C")

        dPrt.myDrawBox(X + 69, Y + 32, X + 99, Y + 32)
        dPrt.myText_ForVB("지원금", Y + 32, Y + 34, X + 69, X + 86, "C")

        dPrt.myDrawBox(X + 69, Y + 34, X + 99, Y + 34)
        dPrt.myText_ForVB("⑨이미 납부한 금액", Y + 34, Y + 36, X + 69, X + 86, "C")

        dPrt.myDrawBox(X + 69, Y + 36, X + 99, Y + 36)

        dPrt.myText_ForVB("본", Y + 30, Y + 32, X + 2, X + 6, "C")
        dPrt.myText_ForVB("투약 및", Y + 32, Y + 34, X + 6, X + 12, "C")
        dPrt.myText_ForVB("조제료", Y + 34, Y + 36, X + 6, X + 12, "C")
        dPrt.myText_ForVB("행위료", Y + 32, Y + 34, X + 12, X + 20, "C")
        dPrt.myText_ForVB("약품비", Y + 34, Y + 36, X + 12, X + 20, "C")

        ' Here too, the vertical rule at X+12 and the Y+34 rule starting at X+12 keep the two-row
        ' 투약 및 조제료 cell merged across Y+32..36.
        dPrt.myDrawBox(X + 12, Y + 32, X + 12, Y + 36)
        dPrt.myDrawBox(X + 12, Y + 34, X + 69, Y + 34)
        dPrt.myDrawBox(X + 6, Y + 36, X + 69, Y + 36)

        dPrt.myText_ForVB("⑩납부할 금액(⑧-⑨)", Y + 36, Y + 38, X + 69, X + 86, "C")
        dPrt.myDrawBox(X + 69, Y + 38, X + 99, Y + 38)

        dPrt.myText_ForVB("항", Y + 34, Y + 36, X + 2, X + 6, "C")

        dPrt.myText_ForVB("시술및처치료", Y + 36, Y + 38, X + 6, X + 20, "C")
        dPrt.myDrawBox(X + 6, Y + 38, X + 69, Y + 38)
        dPrt.myText_ForVB("검  사  료", Y + 38, Y + 40, X + 6, X + 20, "C")
        dPrt.myDrawBox(X + 6, Y + 40, X + 69, Y + 40)


        ' The ⑪ caption is split into three text pieces at Y+39, 41 and 43, one unit below the
        ' sub-row grid. This centres it within the 8-unit block Y+38..46.
        dPrt.myText_ForVB("⑪납", Y + 39, Y + 41, X + 69, X + 75, "C")
        dPrt.myText_ForVB("부한", Y + 41, Y + 43, X + 69, X + 75, "C")
        dPrt.myText_ForVB("금액", Y + 43, Y + 45, X + 69, X + 75, "C")
        dPrt.myText_ForVB("카드", Y + 38, Y + 40, X + 75, X + 86, "C")
        dPrt.myText_ForVB("현금영수증", Y + 40, Y + 42, X + 75, X + 86, "C")
        dPrt.myText_ForVB("현금", Y + 42, Y + 44, X + 75, X + 86, "C")
        dPrt.myText_ForVB("합계", Y + 44, Y + 46, X + 75, X + 86, "C")


        ' The sub-row rules at Y+40, 42 and 44 start at X+75, not X+69, so the ⑪ caption cell is
        ' not crossed.
        dPrt.myDrawBox(X + 75, Y + 38, X + 75, Y + 46)
        dPrt.myDrawBox(X + 75, Y + 40, X + 99, Y + 40)
        dPrt.myDrawBox(X + 75, Y + 42, X + 99, Y + 42)
        dPrt.myDrawBox(X + 75, Y + 44, X + 99, Y + 44)

        dPrt.myDrawBox(X + 69, Y + 46, X + 99, Y + 46)

        dPrt.myText_ForVB("목", Y + 38, Y + 40, X + 2, X + 6, "C")
        dPrt.myText_ForVB("치료재료대", Y + 40, Y + 42, X + 6, X + 20, "C")

        dPrt.myDrawBox(X + 6, Y + 42, X + 69, Y + 42)

        ' The heavy rule at Y+44 closes the 기본항목 group; the 한방물리요법료 row below it opens the 선택항목
        ' group.
        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 44, X + 69, Y + 44)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.myText_ForVB("⑫할인금액", Y + 46, Y + 48, X + 69, X + 86, "C")
        dPrt.myDrawBox(X + 69, Y + 48, X + 99, Y + 48)

        dPrt.myText_ForVB("한방물리요법료", Y + 44, Y + 46, X + 6, X + 20, "C")

        dPrt.myDrawBox(X + 6, Y + 46, X + 69, Y + 46)
        dPrt.myText_ForVB("⑬미수금액", Y + 48, Y + 50, X + 69, X + 86, "C")
        dPrt.myDrawBox(X + 69, Y + 50, X + 99, Y + 50)

        dPrt.myText_ForVB("한약(첩약)", Y + 46, Y + 48, X + 6, X + 20, "C")
        dPrt.myDrawBox(X + 6, Y + 48, X + 69, Y + 48)
        dPrt.myText_ForVB("납부하지 않은 금액", Y + 50, Y + 52, X + 69, X + 86, "C")
        ' The 납부하지 않은 금액 caption and its formula fill two rows, Y+50..54, and only the Y+54 rule
        ' closes them.
        dPrt.myText_ForVB("(⑩-⑪-⑫-⑬)", Y + 52, Y + 54, X + 69, X + 86, "C")
        dPrt.myDrawBox(X + 69, Y + 54, X + 99, Y + 54)

        dPrt.myText_ForVB("선", Y + 48, Y + 50, X + 2, X + 6, "C")
        dPrt.myText_ForVB("제증명수수료", Y + 48, Y + 50, X + 6, X + 20, "C")

        dPrt.myDrawBox(X + 6, Y + 50, X + 69, Y + 50)
        dPrt.myText_ForVB("기타", Y + 50, Y + 52, X + 6, X + 20, "C")
        dPrt.myDrawBox(X + 6, Y + 52, X + 69, Y + 52)

        ' The cash receipt block, Y+54..60, and the card block, Y+60..66, share the single divider
        ' at X+75 drawn from Y+54 to Y+66. The two captions on the left are split into pieces, as
        ' with ⑪.
        dPrt.myText_ForVB("현금", Y + 55, Y + 57, X + 69, X + 75, "C")
        dPrt.myText_ForVB("영수증", Y + 57, Y + 59, X + 69, X + 75, "C")
        dPrt.myText_ForVB("용도", Y + 54, Y + 56, X + 75, X + 86, "C")
        dPrt.myText_ForVB("신분확인번호", Y + 56, Y + 58, X + 75, X + 86, "C")
        dPrt.myText_ForVB("현금승인번호", Y + 58, Y + 60, X + 75, X + 86, "C")

        dPrt.myDrawBox(X + 75, Y + 54, X + 75, Y + 66)
        dPrt.myDrawBox(X + 75, Y + 56, X + 99, Y + 56)
        dPrt.myDrawBox(X + 75, Y + 58, X + 99, Y + 58)
        dPrt.myDrawBox(X + 69, Y + 60, X + 99, Y + 60)

        dPrt.myDrawBox(X + 6, Y + 54, X + 69, Y + 54)
        dPrt.myText_ForVB("택", Y + 54, Y + 56, X + 2, X + 6, "C")
        dPrt.myDrawBox(X + 6, Y + 56, X + 69, Y + 56)
        dPrt.myDrawBox(X + 6, Y + 58, X + 69, Y + 58)

        dPrt.myText_ForVB("카드", Y + 60, Y + 62, X + 69, X + 75, "C")
        dPrt.myText_ForVB("승인", Y + 62, Y + 64, X + 69, X + 75, "C")
        dPrt.myText_ForVB("내역", Y + 64, Y + 66, X + 69, X + 75, "C")
        dPrt.myText_ForVB("카드사", Y + 60, Y + 62, X + 75, X + 86, "C")
        dPrt.myText_ForVB("카드번호", Y + 62, Y + 64, X + 75, X + 86, "C")
        dPrt.myText_ForVB("승인번호", Y + 64, Y + 66, X + 75, X + 86, "C")

        dPrt.myDrawBox(X + 75, Y + 62, X + 99, Y + 62)
        dPrt.myDrawBox(X + 75, Y + 64, X + 99, Y + 64)

        ' The heavy rule at Y+66 closes the ruled part of the right panel.
        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 69, Y + 66, X + 99, Y + 66)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.myDrawBox(X + 6, Y + 60, X + 69, Y + 60)
        dPrt.myText_ForVB("항", Y + 60, Y + 62, X + 2, X + 6, "C")
        dPrt.myDrawBox(X + 6, Y + 62, X + 69, Y + 62)
        dPrt.myDrawBox(X + 6, Y + 64, X + 69, Y + 64)
        ' Below Y+66, the right panel has no rules until Y+84, leaving an open area with only this
        ' left-aligned note.
        dPrt.myText_ForVB("* 요양기관 임의의 활용공간", Y + 66, Y + 68, X + 69, X + 99, "L")

        dPrt.myDrawBox(X + 6, Y + 66, X + 69, Y + 66)
        dPrt.myText_ForVB("목", Y + 66, Y + 68, X + 2, X + 6, "C")
        dPrt.myDrawBox(X + 6, Y + 68, X + 69, Y + 68)
        dPrt.myDrawBox(X + 6, Y + 70, X + 69, Y + 70)
        dPrt.myDrawBox(X + 6, Y + 72, X + 69, Y + 72)

        ' The heavy rules at Y+74, 76, 78 and 82 frame the single-row 선별급여 and 65세 rows and the
        ' two-row 합계 band.
        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.myDrawBox(X + 2, Y + 74, X + 69, Y + 74)

        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.myText_ForVB("선별급여", Y + 74, Y + 76, X + 1, X + 21, "C")


        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 76, X + 69, Y + 76)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.myText_ForVB("65세 이상 등 정액", Y + 76, Y + 78, X + 2, X + 20, "C")

        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.myDrawBox(X + 2, Y + 78, X + 69, Y + 78)

        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)
        ' 합계 alone uses 10 point, and the font returns to 9 point before the ⑤ caption.
        dPrt.Font("돋움체", 10, FontStyle.Regular)

        dPrt.myText_ForVB("합  계", Y + 78, Y + 82, X + 2, X + 20, "C")

        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 82, X + 69, Y + 82)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.Font("돋움체", 9, FontStyle.Regular)
        dPrt.myText_ForVB("상한액 초과금⑤", Y + 82, Y + 84, X + 2, X + 20, "C")

        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)
        ' This heavy rule runs the full width, X+2..99, ending both the fee table and the right
        ' panel at Y+84.
        dPrt.myDrawBox(X + 2, Y + 84, X + 99, Y + 84)
        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        ' The provider block, Y+84..92, starts with a row of unchecked institution-type boxes.
        ' Below it are two rows whose label and value cells are set off by short vertical rules at
        ' X+36/41 and X+69/82.
        dPrt.myText_ForVB("요양기관 종류", Y + 84, Y + 86, X + 2, X + 20, "C")

        dPrt.myText_ForVB("[  ] 의원급·보건기관", Y + 84, Y + 86, X + 20, X + 40, "L")
        dPrt.myText_ForVB("[  ] 병원급", Y + 84, Y + 86, X + 42, X + 53, "L")
        dPrt.myText_ForVB("[  ] 종합병원", Y + 84, Y + 86, X + 55, X + 70, "L")
        dPrt.myText_ForVB("[  ] 상급종합병원", Y + 84, Y + 86, X + 70, X + 99, "L")

        dPrt.myDrawBox(X + 2, Y + 86, X + 99, Y + 86)

        dPrt.myText_ForVB("사업자등록번호", Y + 86, Y + 88, X + 2, X + 20, "C")
        dPrt.myDrawBox(X + 2, Y + 88, X + 99, Y + 88)
        dPrt.myText_ForVB("상 호", Y + 86, Y + 88, X + 36, X + 41, "C")
        dPrt.myDrawBox(X + 36, Y + 86, X + 36, Y + 88)
        dPrt.myDrawBox(X + 41, Y + 86, X + 41, Y + 88)

        dPrt.myText_ForVB("전화번호", Y + 86, Y + 88, X + 69, X + 82, "C")
        dPrt.myDrawBox(X + 69, Y + 86, X + 69, Y + 88)
        dPrt.myDrawBox(X + 82, Y + 86, X + 82, Y + 88)

        dPrt.myText_ForVB("사업장 소재지", Y + 88, Y + 90, X + 2, X + 20, "C")
        dPrt.myDrawBox(X + 2, Y + 90, X + 99, Y + 90)
        dPrt.myText_ForVB("대 표 자", Y + 88, Y + 90, X + 69, X + 82, "C")
        dPrt.myDrawBox(X + 69, Y + 88, X + 69, Y + 90)
        dPrt.myDrawBox(X + 82, Y + 88, X + 82, Y + 90)
        dPrt.myText_ForVB("(인)", Y + 88, Y + 90, X + 94, X + 99, "C")

        ' Only the words 년, 월 and 일 are printed, padded with spaces so that blank gaps stand
        ' before each of them.
        dPrt.myText_ForVB(Space(4) + " 년   " + Space(2) + " 월    " + Space(2) + " 일", Y + 90, Y + 92, X + 2, X + 99, "C")

        dPrt.Pen(Nothing, 2, Drawing2D.DashStyle.Solid, Nothing)

        dPrt.myDrawBox(X + 2, Y + 92, X + 99, Y + 92)

        dPrt.Pen(Nothing, 1, Drawing2D.DashStyle.Solid, Nothing)

        ' The notes area, Y+92..127, is split by the rule at X+69: item explanations on the left,
        ' general guidance on the right. The text is hand-wrapped into fixed 2-unit rows at 6
        ' point, and a 1-unit gap separates numbered paragraphs, as from Y+113 to Y+114. Changing
        ' the wording therefore means rechecking the wrap and every following Y offset.
        dPrt.myText_ForVB("항목별 설명", Y + 92, Y + 94, X + 2, X + 69, "C")
        dPrt.myText_ForVB("일반사항 안내", Y + 92, Y + 94, X + 69, X + 99, "C")
        dPrt.Font("돋움체", 6, FontStyle.Regular)

        dPrt.myDrawBox(X + 2, Y + 94, X + 99, Y + 94)

        dPrt.myText_ForVB("1. 일부 본인부담: 일반적으로 다음과 같이 본인부담률을 적용하나, 요양기관 지역, 요양기관의 종별, 환자 자격, ", Y + 94, Y + 96, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   선별급여(국민건강보험법」제41조의4에 따른 요양급여) 여부, 병실종류 등에 따라 달라질 수 있습니다.", Y + 96, Y + 98, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   - 외래 본인부담률: 요양기관 종별에 따라 30%~60%(의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0원~2500원, 0%~15%) 등", Y + 98, Y + 100, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   - 입원 본인부담률: 20%(의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0% ~ 10%) 등", Y + 100, Y + 102, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   ※ 식대: 50%(의료급여는 20%) / CTㆍMRIㆍPET: 외래 본인부담률(의료급여는 입원 본인부담률과 동일) / ", Y + 102, Y + 104, X + 2, X + 69, "L")
        dPrt.myText_ForVB("     선별급여(「국민건강보험법」 제41조의4에 따른 요양급여): 보건복지부장관이 고시한 항목별 본인부담률(50%, 80%, 90%)", Y + 104, Y + 106, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   ※ 상급종합병원 입원료: 2인실 50%, 3인실 40%, 4인실 30% / 병원급 의료기관(치과병원 제외) 입원료: 2인실 40%, 3인실 30%", Y + 106, Y + 108, X + 2, X + 69, "L")

        dPrt.myText_ForVB("2. 전액 본인부담: 「국민건강보험법 시행규칙」 별표 6 또는 「의료급여법 시행규칙」 별표 1의2에 따라 적용되는 항목으로", Y + 109, Y + 111, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   건강보험(의료급여)에서 금액을 정하고 있으나 진료비 전액을 환자 본인이 부담합니다.", Y + 111, Y + 113, X + 2, X + 69, "L")

        dPrt.myText_ForVB("3. 상한액 초과금:「국민건강보험법 시행령」 별표 3 제1호에 따른 본인부담상한액의 최고 금액을 초과하는 본인부담금이 발생한 경우", Y + 114, Y + 116, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   [단, 「의료법」 제3조제2항제3호라목에 따른 요양병원(「장애인복지법」 제58조제1항제4호에 따른 장애인 의료재활시설로서", Y + 116, Y + 118, X + 2, X + 69, "L")
        dPrt.myText_ForVB("  「의료법」 제3조의2의 요건을 갖춘 의료기관인 요양병원은 제외)에입원한 기간이 같은 연도에 120일을 초과하는 경우는 제외],", Y + 118, Y + 120, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   공단이 부담하는 초과분 중 사전 정산하는 금액을 말합니다.", Y + 120, Y + 122, X + 2, X + 69, "L")
        dPrt.myText_ForVB("   ※ 전액 본인부담 및 선별급여(「국민건강보험법」제41조의4에 따른 요양급여)의 본인부담금 등은 본인부담상한액 산정시 제외합니다.", Y + 122, Y + 124, X + 2, X + 69, "L")

        ' This divider stops at Y+127, the rule above the footnotes, so the footnote lines run
        ' across the full width.
        dPrt.myDrawBox(X + 69, Y + 92, X + 69, Y + 127)

        dPrt.Font("돋움체", 6, FontStyle.Regular)

        dPrt.myText_ForVB("1. 이 계산서ㆍ영수증에 대한 세부내용은 요양기관에", Y + 94, Y + 96, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   요구하여 제공받을 수 있습니다.", Y + 96, Y + 98, X + 69, X + 99, "L")

        dPrt.myText_ForVB("2.「국민건강보험법 제48조 또는「의료급여법」제11조의3에", Y + 99, Y + 101, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   따라 환자가 전액 부담한 비용과 비급여로 부담한 비용의", Y + 101, Y + 103, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   타당성 여부를 건강보험심사평가원(☏1644-2000,", Y + 103, Y + 105, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   홈페이지: www.hira.or.kr)에 확인 요청하실 수 있습니다.", Y + 105, Y + 107, X + 69, X + 99, "L")

        dPrt.myText_ForVB("3. 계산서ㆍ영수증은「소득세법」에 따른 의료비 공제신청", Y + 108, Y + 110, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   또는「조세특례제한법」에 따른 현금영수증 공제신청", Y + 110, Y + 112, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   (현금영수증 승인번호가 적힌 경우만 해당)에", Y + 112, Y + 114, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   사용할 수 있습니다.", Y + 114, Y + 116, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   다만, 지출증빙용으로 발급된 `현금영수증(지출증빙)`은", Y + 116, Y + 118, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   공제신청에사용할 수 없습니다. ", Y + 118, Y + 120, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   (현금영수증 문의 126,", Y + 120, Y + 122, X + 69, X + 99, "L")
        dPrt.myText_ForVB("   인터넷 홈페이지: http://현금영수증.kr)", Y + 122, Y + 124, X + 69, X + 99, "L")
        dPrt.Font("돋움체", 6, FontStyle.Regular)

        ' The footnotes sit between this rule and the bottom of the outer frame at Y+130.
        dPrt.myDrawBox(X + 2, Y + 127, X + 99, Y + 127)
        dPrt.myText_ForVB("주(註): 1. 진료항목 중 선택항목은 요양기관의 특성에 따라 추가 또는 생략할 수 있으며, 야간(공휴일)진료시 진료비가 가산될 수 있습니다. ", Y + 127, Y + 129, X + 2, X + 99, "L")
        dPrt.myText_ForVB("        2. 환자가 「위기 임신 및 보호출산 지원과 아동 보호에 관한 특별법」 제2조제3호에 따른 비식별화된 가명을 부여받은 경우에는 환자의 성명 대신 가명을 기재할 수 있습니다.", Y + 128, Y + 130, X + 2, X + 99, "L")

    End Sub


#End Region


End Module

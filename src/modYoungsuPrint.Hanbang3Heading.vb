' Draws the blank frame of a Korean oriental-medicine fee statement and receipt form onto a
' clsDrawPrint surface. It covers the title, header fields, fee grid, payment summary, institution
' block and explanatory notes. Every position is an offset from the caller's X and Y, so the whole
' form moves as one block. Text calls take the vertical range before the horizontal range, while
' box and picture calls take X before Y. Only the module-level _printRecord changes the output: it
' adds the logo and the payment-copy and reissue stamps when their flags are set. Font is a
' setting held by dPrt, so each Font call governs every text call after it until the next one.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module modYoungsuPrint
    ''' <summary>
    ''' Prints labels, rules and notes only; no amounts or patient values are written here, so every
    ''' field cell is left blank. The outer frame starts at X+2, Y+8 and the last text band ends at
    ''' Y+130, so the layout needs about 97 by 130 units of space in dPrt's units below and right of
    ''' the anchor.
    ''' </summary>
    Private Sub hprintHeadingType3(ByVal dPrt As pelnodexDrawPrint.clsDrawPrint, ByVal X As Integer, ByVal Y As Integer)
        ' The logo is optional; when logoExist is false, imgLogo is not read at all. Its rectangle
        ' X+92..X+99 by Y+81..Y+88 sits at the right end of the representative row, over the cell
        ' where the seal mark is printed later at Y+84..Y+86, after the image.
        If _printRecord.logoExist = True Then
            dPrt.myDrawPic(_printRecord.imgLogo, X + 92, Y + 81, X + 99, Y + 88, 0, 0, 0, 0)
        End If

        ' 12-point bold applies to both stamps below. They sit in consecutive bands Y+1..3 and
        ' Y+3..5 of the same left strip, so a reissued payment copy shows both lines stacked.
        dPrt.Font("돋움체", 12, FontStyle.Bold, GraphicsUnit.Point, 1, False)

        If _printRecord.napbuChecked = True Then
            dPrt.myText_ForVB("< 납 부 용 >", Y + 1, Y + 3, X + 2, X + 25, "L", 0, 0, Nothing, 0, False, 0.45)
        End If
        If _printRecord.rePrint = True Then
            dPrt.myText_ForVB("재발행", Y + 3, Y + 5, X + 2, X + 25, "L", 0, 0, Nothing, 0, False, 0.45)
        End If

        ' The form number uses 8 point and the title then switches to 14 point bold. The title box
        ' X+16..X+78 starts where the form-number box ends, and both end at Y+8, the top edge of
        ' the outer frame.
        dPrt.Font("돋움체", 8, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dPrt.myText_ForVB("[별지 제6호서식]", Y + 5, Y + 8, X + 2, X + 16, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.Font("돋움체", 14, FontStyle.Bold, GraphicsUnit.Point, 1, False)
        dPrt.myText_ForVB("□외래□입원(□퇴원·□중간)한방진료비 계산서·영수증", Y + 4, Y + 8, X + 16, X + 78, "C", 0, 0, Nothing, 0, False, 0.45)

        ' 9 point is the base size for the grid; later size changes return to it where the base
        ' style resumes.
        dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        ' Outer frame X+2..X+99, Y+8..Y+130. Internal rules are drawn as boxes with equal X
        ' (vertical lines) or equal Y (horizontal lines). For example, the next vertical at X+20
        ' runs from Y+8 to Y+86 and separates the label column from the field cells down through
        ' the address row.
        dPrt.myDrawBox(X + 2, Y + 8, X + 99, Y + 130)
        ' The header uses four 2-unit rows: labels in Y+8..10, their blank value cells in
        ' Y+10..12, a second label row in Y+12..14 and its values in Y+14..16. The four full-width
        ' rules drawn further on separate these rows.
        dPrt.myText_ForVB("환자등록번호", Y + 8, Y + 10, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 20, Y + 8, X + 20, Y + 86)
        dPrt.myText_ForVB("환자성명", Y + 8, Y + 10, X + 20, X + 41, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 41, Y + 8, X + 41, Y + 16)
        dPrt.myText_ForVB("진료기간", Y + 8, Y + 10, X + 41, X + 66, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("야간(공휴일)진료", Y + 8, Y + 10, X + 66, X + 99, "C", 0, 0, Nothing, 0, False, 0.45)
        ' The night and holiday checkboxes are pre-printed into the value row under their shared
        ' label, splitting X+66..X+99 at X+79.
        dPrt.myText_ForVB("□ 야간", Y + 10, Y + 12, X + 69, X + 79, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("□ 공휴일", Y + 10, Y + 12, X + 79, X + 99, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 66, Y + 8, X + 66, Y + 16)
        dPrt.myText_ForVB("진료과목", Y + 12, Y + 14, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("질병군(DRG)번호", Y + 12, Y + 14, X + 20, X + 41, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("병   실", Y + 12, Y + 14, X + 41, X + 54, "C", 0, 0, Nothing, 0, False, 0.45)
        ' Short verticals span only the rows they separate: X+41 and X+66 run from Y+8 to Y+16,
        ' while X+54 starts at Y+12 because the first header row has no boundary there.
        dPrt.myDrawBox(X + 54, Y + 12, X + 54, Y + 16)
        dPrt.myText_ForVB("환자구분", Y + 12, Y + 14, X + 54, X + 66, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("영수증번호(연월 일련번호)", Y + 12, Y + 14, X + 66, X + 99, "C", 0, 0, Nothing, 0, False, 0.45)
        ' Moving any header row means editing both the text Y ranges above and these rules, since
        ' every boundary is a fixed offset.
        dPrt.myDrawBox(X + 2, Y + 10, X + 99, Y + 10)
        dPrt.myDrawBox(X + 2, Y + 12, X + 99, Y + 12)
        dPrt.myDrawBox(X + 2, Y + 14, X + 99, Y + 14)
        dPrt.myDrawBox(X + 2, Y + 16, X + 99, Y + 16)
        ' The fee grid header takes three rows, Y+16..22. Columns: item names X+2..20; the insured
        ' portion split into ① X+20..30, ② X+30..41 and ③ X+41..50; non-covered ④ X+50..59 and ⑤
        ' X+59..69; and the calculation summary X+69..99.
        dPrt.myText_ForVB("항      목", Y + 16, Y + 22, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("급    여", Y + 16, Y + 18, X + 20, X + 50, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("일부 본인부담", Y + 18, Y + 20, X + 20, X + 41, "C", 0, 0, Nothing, 0, False, 0.45)
        ' ① and ② get 8 point because their cells are only 10 and 11 units wide. The size goes
        ' back to 9 before ③ so the rest of the header keeps the base size.
        dPrt.Font("돋움체", 8, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dPrt.myText_ForVB("본인부담금①", Y + 20, Y + 22, X + 20, X + 30, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("공단부담금②", Y + 20, Y + 22, X + 30, X + 41, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dPrt.myText_ForVB("전액본인", Y + 18, Y + 20, X + 41, X + 50, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("부담③", Y + 20, Y + 22, X + 41, X + 50, "C", 0, 0, Nothing, 0, False, 0.45)
        ' Column verticals at X+30, X+41, X+50, X+59 and X+69 all stop at Y+80, the bottom of the
        ' cap-excess row, so the institution rows below are free of them.
        dPrt.myDrawBox(X + 50, Y + 16, X + 50, Y + 80)
        dPrt.myText_ForVB("비급여", Y + 16, Y + 18, X + 50, X + 69, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 50, Y + 18, X + 69, Y + 18)
        dPrt.myText_ForVB("선택", Y + 18, Y + 20, X + 50, X + 59, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("진료료④", Y + 20, Y + 22, X + 50, X + 59, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 59, Y + 18, X + 59, Y + 80)
        dPrt.myText_ForVB("선택진료", Y + 18, Y + 20, X + 59, X + 69, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("료 외⑤", Y + 20, Y + 22, X + 59, X + 69, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 16, X + 69, Y + 80)
        ' Rules under the group headings are clipped to their group: X+20..50 under the insured
        ' heading and X+20..41 under the partial-pay heading. This is why the X+30 vertical starts
        ' at Y+20 rather than Y+16.
        dPrt.myDrawBox(X + 20, Y + 18, X + 50, Y + 18)
        dPrt.myDrawBox(X + 20, Y + 20, X + 41, Y + 20)
        dPrt.myDrawBox(X + 2, Y + 22, X + 69, Y + 22)
        ' The X+6 vertical splits a narrow strip, X+2..6, from the item names over Y+22..Y+70.
        ' Group heading characters are stacked in that strip, one per placement, further down.
        dPrt.myDrawBox(X + 6, Y + 22, X + 6, Y + 70)
        dPrt.myDrawBox(X + 30, Y + 20, X + 30, Y + 80)
        dPrt.myDrawBox(X + 41, Y + 18, X + 41, Y + 80)
        dPrt.myText_ForVB("금액산정내역", Y + 16, Y + 18, X + 69, X + 99, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 18, X + 99, Y + 18)
        ' The summary block keeps the 2-unit pitch. X+86, from Y+18 to Y+62, divides summary
        ' labels on the left from value cells on the right. Two-line labels such as ⑦ put the
        ' formula on the second row.
        dPrt.myText_ForVB("⑦진료비 총액", Y + 18, Y + 20, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("(①+②+③+④+⑤)", Y + 20, Y + 22, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 22, X + 99, Y + 22)
        dPrt.myDrawBox(X + 86, Y + 18, X + 86, Y + 62)
        dPrt.myText_ForVB("진  찰  료", Y + 22, Y + 24, X + 6, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 24, X + 69, Y + 24)
        dPrt.myText_ForVB("⑧환자부담 총액", Y + 22, Y + 24, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("(①-⑥)+③+④+⑤", Y + 24, Y + 26, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 26, X + 99, Y + 26)
        ' The room-fee item spans three rows, Y+24..30, with its 1-bed, 2–3-bed and 4+-bed
        ' sub-rows in X+12..20. The rules at Y+26 and Y+28 start at X+12 so the merged room-fee
        ' cell stays open.
        dPrt.myText_ForVB("입원료", Y + 24, Y + 30, X + 6, X + 12, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("1인실", Y + 24, Y + 26, X + 12, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("2·3인실", Y + 26, Y + 28, X + 12, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("4인실이상", Y + 28, Y + 30, X + 12, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 12, Y + 24, X + 12, Y + 30)
        dPrt.myDrawBox(X + 12, Y + 26, X + 69, Y + 26)
        dPrt.myDrawBox(X + 12, Y + 28, X + 69, Y + 28)
        dPrt.myDrawBox(X + 6, Y + 30, X + 69, Y + 30)
        ' Single characters placed in the X+2..6 strip every four units (Y+26, 30, 34, 38) read
        ' downward as the heading of the first item group, which ends at the Y+44 rule. The second
        ' group repeats this at Y+48, 54, 60 and 66.
        dPrt.myText_ForVB("기", Y + 26, Y + 28, X + 2, X + 6, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("식      대", Y + 30, Y + 32, X + 6, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 32, X + 69, Y + 32)
        dPrt.myText_ForVB("장애의료비/생활유지비", Y + 26, Y + 28, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 28, X + 99, Y + 28)
        dPrt.myText_ForVB("지원금", Y + 28, Y + 30, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 30, X + 99, Y + 30)
        dPrt.myText_ForVB("⑨이미 납부한 금액", Y + 30, Y + 32, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 32, X + 99, Y + 32)
        dPrt.myText_ForVB("본", Y + 30, Y + 32, X + 2, X + 6, "C", 0, 0, Nothing, 0, False, 0.45)
        ' The dispensing item is a merged two-row cell, X+6..12, over its two sub-rows, mirroring
        ' the room-fee layout with the rule at Y+34 starting at X+12.
        dPrt.myText_ForVB("투약 및", Y + 32, Y + 34, X + 6, X + 12, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("조제료", Y + 34, Y + 36, X + 6, X + 12, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("행위료", Y + 32, Y + 34, X + 12, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("약품비", Y + 34, Y + 36, X + 12, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 12, Y + 32, X + 12, Y + 36)
        dPrt.myDrawBox(X + 12, Y + 34, X + 69, Y + 34)
        dPrt.myDrawBox(X + 6, Y + 36, X + 69, Y + 36)
        dPrt.myText_ForVB("⑩납부할 금액(⑧-⑨)", Y + 32, Y + 34, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 34, X + 99, Y + 34)
        dPrt.myText_ForVB("항", Y + 34, Y + 36, X + 2, X + 6, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("시술및처치료", Y + 36, Y + 38, X + 6, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 38, X + 69, Y + 38)
        dPrt.myText_ForVB("검  사  료", Y + 38, Y + 40, X + 6, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 40, X + 69, Y + 40)
        ' The three-line label ⑪ starts at Y+35 rather than Y+34. Its three 2-unit lines,
        ' Y+35..41, then sit centred in the four-row block Y+34..42 that holds card, cash receipt,
        ' cash and total.
        dPrt.myText_ForVB("⑪납", Y + 35, Y + 37, X + 69, X + 75, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("부한", Y + 37, Y + 39, X + 69, X + 75, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("금액", Y + 39, Y + 41, X + 69, X + 75, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("카드", Y + 34, Y + 36, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("현금영수증", Y + 36, Y + 38, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("현금", Y + 38, Y + 40, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("합계", Y + 40, Y + 42, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 75, Y + 34, X + 75, Y + 42)
        dPrt.myDrawBox(X + 75, Y + 36, X + 99, Y + 36)
        dPrt.myDrawBox(X + 75, Y + 38, X + 99, Y + 38)
        dPrt.myDrawBox(X + 75, Y + 40, X + 99, Y + 40)
        dPrt.myDrawBox(X + 69, Y + 42, X + 99, Y + 42)
        dPrt.myText_ForVB("목", Y + 38, Y + 40, X + 2, X + 6, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("치료재료대", Y + 40, Y + 42, X + 6, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 42, X + 69, Y + 42)
        ' This rule starts at X+2, not X+6, because it also closes the first vertical heading in
        ' the narrow strip. The item rules below return to X+6.
        dPrt.myDrawBox(X + 2, Y + 44, X + 69, Y + 44)
        dPrt.myText_ForVB("⑫할인금액", Y + 42, Y + 44, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 44, X + 99, Y + 44)
        dPrt.myText_ForVB("한방물리요법료", Y + 44, Y + 46, X + 6, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 46, X + 69, Y + 46)
        dPrt.myText_ForVB("⑬미수금액", Y + 44, Y + 46, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 46, X + 99, Y + 46)
        dPrt.myText_ForVB("한약(첩약)", Y + 46, Y + 48, X + 6, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 48, X + 69, Y + 48)
        ' The unpaid amount spans Y+46..50 with no rule at Y+48 in the summary block, giving a
        ' two-line label beside one tall value cell.
        dPrt.myText_ForVB("납부하지 않은 금액", Y + 46, Y + 48, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("(⑩-⑪-⑫-⑬)", Y + 48, Y + 50, X + 69, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 50, X + 99, Y + 50)
        dPrt.myText_ForVB("선", Y + 48, Y + 50, X + 2, X + 6, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("기타", Y + 48, Y + 50, X + 6, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 50, X + 69, Y + 50)
        dPrt.myDrawBox(X + 6, Y + 52, X + 69, Y + 52)
        ' As with ⑪, the two-line cash-receipt label starts one unit down, at Y+51..55, to centre
        ' it in the three-row block Y+50..56.
        dPrt.myText_ForVB("현금", Y + 51, Y + 53, X + 69, X + 75, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("영수증", Y + 53, Y + 55, X + 69, X + 75, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("용도", Y + 50, Y + 52, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("신분확인번호", Y + 52, Y + 54, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("현금승인번호", Y + 54, Y + 56, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 75, Y + 50, X + 75, Y + 62)
        dPrt.myDrawBox(X + 75, Y + 52, X + 99, Y + 52)
        dPrt.myDrawBox(X + 75, Y + 54, X + 99, Y + 54)
        dPrt.myDrawBox(X + 69, Y + 56, X + 99, Y + 56)
        dPrt.myDrawBox(X + 6, Y + 54, X + 69, Y + 54)
        dPrt.myText_ForVB("택", Y + 54, Y + 56, X + 2, X + 6, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 56, X + 69, Y + 56)
        dPrt.myDrawBox(X + 6, Y + 58, X + 69, Y + 58)
        ' The card-approval block fills exactly three rows, Y+56..62, so its three label lines
        ' need no offset. The Y+62 rule closes the summary columns where the X+75 and X+86
        ' verticals end.
        dPrt.myText_ForVB("카드", Y + 56, Y + 58, X + 69, X + 75, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("승인", Y + 58, Y + 60, X + 69, X + 75, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("내역", Y + 60, Y + 62, X + 69, X + 75, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("카드사", Y + 56, Y + 58, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("카드번호", Y + 58, Y + 60, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("승인번호", Y + 60, Y + 62, X + 75, X + 86, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 75, Y + 58, X + 99, Y + 58)
        dPrt.myDrawBox(X + 75, Y + 60, X + 99, Y + 60)
        dPrt.myDrawBox(X + 69, Y + 62, X + 99, Y + 62)
        dPrt.myDrawBox(X + 6, Y + 60, X + 69, Y + 60)
        dPrt.myText_ForVB("항", Y + 60, Y + 62, X + 2, X + 6, "C", 0, 0, Nothing, 0, False, 0.45)
        ' Rows Y+62..70 carry no item names and stay as spare lines. The right side from Y+62
        ' holds only a free-use caption instead of summary cells.
        dPrt.myDrawBox(X + 6, Y + 62, X + 69, Y + 62)
        dPrt.myDrawBox(X + 6, Y + 64, X + 69, Y + 64)
        dPrt.myText_ForVB("* 요양기관 임의의 활용공간", Y + 62, Y + 64, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 66, X + 69, Y + 66)
        dPrt.myText_ForVB("목", Y + 66, Y + 68, X + 2, X + 6, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 6, Y + 68, X + 69, Y + 68)
        dPrt.myDrawBox(X + 2, Y + 70, X + 69, Y + 70)
        ' The two special-rate rows, Y+70..74, lie below the X+6 divider's end, so their labels
        ' span the full label width.
        dPrt.myText_ForVB("「국민건강보험법」제41조의4에 따른 요양급여", Y + 70, Y + 72, X + 1, X + 21, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 2, Y + 72, X + 69, Y + 72)
        dPrt.myText_ForVB("65세 이상 등 정액", Y + 72, Y + 74, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 2, Y + 74, X + 69, Y + 74)
        ' The total row is two rows tall, Y+74..78, and printed in 10 point. 9 point is restored
        ' before the cap-excess row.
        dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dPrt.myText_ForVB("합  계", Y + 74, Y + 78, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 2, Y + 78, X + 99, Y + 78)
        dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dPrt.myText_ForVB("상한액 초과금 ⑥", Y + 78, Y + 80, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 2, Y + 80, X + 99, Y + 80)
        ' The elective-care request uses the right columns of the cap-excess row, with its own
        ' divider at X+80 and two empty checkbox labels.
        dPrt.myText_ForVB("선택진료 신청", Y + 78, Y + 80, X + 69, X + 80, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 80, Y + 78, X + 80, Y + 80)
        dPrt.myText_ForVB("[  ] 유", Y + 78, Y + 80, X + 81, X + 89, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("[  ] 무", Y + 78, Y + 80, X + 89, X + 97, "C", 0, 0, Nothing, 0, False, 0.45)
        ' The institution-type checkboxes are left-aligned in fixed slots. The rule at Y+82 below
        ' them runs full width because the column verticals stopped at Y+80.
        dPrt.myText_ForVB("요양기관 종류", Y + 80, Y + 82, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("[  ] 의원급·보건기관", Y + 80, Y + 82, X + 20, X + 40, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("[  ] 병원급", Y + 80, Y + 82, X + 42, X + 53, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("[  ] 종합병원", Y + 80, Y + 82, X + 55, X + 70, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("[  ] 상급종합병원", Y + 80, Y + 82, X + 70, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 2, Y + 82, X + 99, Y + 82)
        ' The two business-info rows pair labels with blank cells. Short verticals at X+36/X+41
        ' and X+69/X+82 span only their own row.
        dPrt.myText_ForVB("사업자등록번호", Y + 82, Y + 84, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 2, Y + 84, X + 99, Y + 84)
        dPrt.myText_ForVB("상 호", Y + 82, Y + 84, X + 36, X + 41, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 36, Y + 82, X + 36, Y + 84)
        dPrt.myDrawBox(X + 41, Y + 82, X + 41, Y + 84)
        dPrt.myText_ForVB("전화번호", Y + 82, Y + 84, X + 69, X + 82, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 82, X + 69, Y + 84)
        dPrt.myDrawBox(X + 82, Y + 82, X + 82, Y + 84)
        dPrt.myText_ForVB("사업장 소재지", Y + 84, Y + 86, X + 2, X + 20, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 2, Y + 86, X + 99, Y + 86)
        dPrt.myText_ForVB("대 표 자", Y + 84, Y + 86, X + 69, X + 82, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 84, X + 69, Y + 86)
        dPrt.myDrawBox(X + 82, Y + 84, X + 82, Y + 86)
        dPrt.myText_ForVB("(인)", Y + 84, Y + 86, X + 94, X + 99, "C", 0, 0, Nothing, 0, False, 0.45)
        ' Space padding leaves blank gaps before the year, month and day words, and the whole date
        ' line is centred across X+2..X+99.
        dPrt.myText_ForVB(Space(4) & " 년   " & Space(2) & " 월    " & Space(2) & " 일", Y + 86, Y + 88, X + 2, X + 99, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 2, Y + 88, X + 99, Y + 88)
        ' The lower section, Y+88..128, holds two columns of notes divided by the X+69 vertical
        ' drawn after the left column. The headings use the still-active 9 point before the switch
        ' to 5 point.
        dPrt.myText_ForVB("항목별 설명", Y + 88, Y + 90, X + 2, X + 69, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("일반사항 안내", Y + 88, Y + 90, X + 69, X + 99, "C", 0, 0, Nothing, 0, False, 0.45)
        dPrt.Font("돋움체", 5, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dPrt.myDrawBox(X + 2, Y + 90, X + 99, Y + 90)
        ' Each note line is a separate left-aligned call one 2-unit row below the previous.
        ' Continuation lines start with spaces to indent under their number, so rewording a note
        ' means re-splitting lines and shifting every following Y offset by hand.
        dPrt.myText_ForVB("1. 일부 본인부담: 일반적으로 다음과 같이 본인부담률을 적용하나, 요양기관 지역, 요양기관의 종별, 환자 자격, ", Y + 90, Y + 92, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   「국민건강보험법」제41조의4에 따른 요양급여 여부, 병실종류 등에 따라 달라질 수 있습니다.", Y + 92, Y + 94, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("  - 외래 본인부담률: 요양기관 종별에 따라 30% ~ 60%(의료급여는 수급권자 종별 및", Y + 94, Y + 96, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("                     의료급여기관 유형 등에 따라 0원 ~ 2500원, 0% ~ 15%) 등", Y + 96, Y + 98, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("  - 입원 본인부담률: 20%(의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0% ~ 10%) 등", Y + 98, Y + 100, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("  ※ 식대: 50%(의료급여는 20%), CTㆍMRIㆍPET: 외래 본인부담률(의료급여는 입원 본인부담률과 동일)", Y + 100, Y + 102, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   「국민건강보험법」 제41조의4에 따른 요양급여(선별급여): 보건복지부장관이 고시한 항목별 본인부담률", Y + 102, Y + 104, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("  ※ 상급종합병원의 4인실 입원료: 30%", Y + 104, Y + 106, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("2. 전액 본인부담: 「국민건강보험법 시행규칙」 별표 6 또는 「의료급여법 시행규칙」 별표 1의2에 따라", Y + 106, Y + 108, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   적용되는 항목으로 건강보험(의료급여)에서 금액을 정하고 있으나 진료비 전액을 환자 본인이 부담합니다.", Y + 108, Y + 110, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("3. 상한액 초과금: 본인부담액 상한제에 따라 같은 의료기관에서 연간 500만원 (2015년부터는 「국민건강보험법 시행령」", Y + 110, Y + 112, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   별표 3 제2호에 따라 산정한 본인부담상한액의 최고 금액,환자가 내는 보험료 등에 따라 다를 수 있음) ", Y + 112, Y + 114, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   이상 본인부담금이 발생한 경우 공단이 부담하는 초과분 중 사전 정산하는 금액을 말합니다", Y + 114, Y + 116, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("  ※ 전액 본인부담 및 「국민건강보험법」제41조의4에 따른 요양급여의 본인부담금 등은 본인부담상한액", Y + 116, Y + 118, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("     산정시 제외합니다.", Y + 118, Y + 120, X + 2, X + 76, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("4. `질병군 포괄수가`란 「국민건강보험법 시행령」 제21조제3항제2호 및 「국민건강보험 요양급여의 기준에 관한 규칙」", Y + 120, Y + 122, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   제8조제3항에 따라 보건복지부장관이 고시한 질병군 입원진료에 대하여 해당 입원진료와 관련되는 여러 의료행위를", Y + 122, Y + 124, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   하나의 행위로 정하여 요양급여비용을 결정한 것을 말합니다. 다만, 해당 질병군의 입원진료와 관련되는 의료행위라도", Y + 124, Y + 126, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   비급여대상이나 이송처치료 등 포괄수가에서 제외되는 항목은 위 표의 기본항목 및 선택항목란에 합산하여 표기됩니다.", Y + 126, Y + 128, X + 2, X + 69, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myDrawBox(X + 69, Y + 88, X + 69, Y + 128)
        ' The right column uses 6 point and the same manual line splitting. Its Y sequence starts
        ' again at Y+90 and wraps at X+99.
        dPrt.Font("돋움체", 6, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dPrt.myText_ForVB("1. 이 계산서ㆍ영수증에 대한 세부내용은", Y + 90, Y + 92, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   요양기관에 요구하여 제공받을 수 있습니다.", Y + 92, Y + 94, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("2. 「국민건강보험법」 제48조 또는 「의료급여법」", Y + 94, Y + 96, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   제11조의3에 따라 환자가 전액 부담한 비용과 ", Y + 96, Y + 98, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   비급여로 부담한 비용의 타당성 여부를 ", Y + 98, Y + 100, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   건강보험심사평가원(☏1644-2000, ", Y + 100, Y + 102, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   홈페이지: www.hira.or.kr)에", Y + 102, Y + 104, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   확인 요청하실 수 있습니다.", Y + 104, Y + 106, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("3. 계산서ㆍ영수증은 「소득세법」에 따른", Y + 106, Y + 108, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   의료비 공제신청 또는「조세특례제한법」에 따른 ", Y + 108, Y + 110, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   현금영수증 공제신청(현금영수증 승인번호가 적힌 경우만", Y + 110, Y + 112, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   해당합니다)에 사용할 수 있습니다.", Y + 112, Y + 114, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   다만, 지출증빙용으로 발급된 `현금영수증(지출증빙)`은", Y + 114, Y + 116, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   공제신청에사용할 수 없습니다. ", Y + 116, Y + 118, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("   (현금영수증 문의 126,", Y + 118, Y + 120, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.myText_ForVB("    인터넷 홈페이지: http://현금영수증.kr)", Y + 120, Y + 122, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
        dPrt.Font("돋움체", 6, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        ' The last rule at Y+128 and the footnote in Y+128..130 end exactly at the outer frame's
        ' bottom edge.
        dPrt.myDrawBox(X + 2, Y + 128, X + 99, Y + 128)
        dPrt.myText_ForVB("주(註): 진료항목 중 선택항목은 요양기관의 특성에 따라 추가 또는 생략할 수 있습니다. 야간(공휴일) 진료시 진료비가 가산될 수 있습니다.", Y + 128, Y + 130, X + 2, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
    End Sub

End Module

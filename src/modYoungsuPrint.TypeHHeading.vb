' Draws the fixed layout of a medical fee statement and receipt form (labels, rules, checkboxes
' and explanatory fine print) through the module-level _drawPrinter. Every coordinate is an offset
' from the origin (xPit, yPit), so one call places the whole form at any spot on the page. The
' outer box runs from x+2 to x+99 and y+8 to y+134, with the title and status marks above it. Each
' text row is two units tall. A few labels depend on outside state: flags on _printRecord, the
' WSREC setup switches and modBill.yongsuType. Font calls set the style that later text calls use,
' so the order of calls matters.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports DevComponents.DotNetBar
Imports pelnodexModCommon

Partial Module modYoungsuPrint

    ''' <summary>
    ''' Draws only the labels and grid lines, never amounts. xPit and yPit shift the whole form, so
    ''' moving it needs only different arguments. Any cell added by hand must use the same xPit/yPit
    ''' offsets, or it will drift when the origin changes.
    ''' </summary>
    Public Sub printHeadingTypeH(ByVal xPit As Integer, ByVal yPit As Integer)
        '등록번호 로고 누락문제 해결
        If _printRecord.logoExist Then
            ' Using disposes the Bitmap as soon as it has been drawn, even if the drawing throws,
            ' so the logo file or image is not held across repeated prints.
            Using logoBmp As New Bitmap(_printRecord.imgLogo)
                ' The logo rectangle (x+92..99, y+89..96) overlaps the representative's "(인)" cell
                ' at x+94..99, y+92..94, so the image sits over the seal area in the lower right
                ' of the business-details block.
                _drawPrinter.myDrawPic(logoBmp, xPit + 92, yPit + 89, xPit + 99, yPit + 96, 0, 0, 0, 0)
            End Using
        End If


        ' A 12-point bold font is set here. The two status marks below use it, and it stays in
        ' effect until the Font call before the form number.
        _drawPrinter.Font("돋움체", 12, FontStyle.Bold)
        ' The "납부용" mark and the "재발행" mark sit in stacked rows (y+1..3 and y+3..5) at the top
        ' left. They are independent flags, so either mark, both or neither may appear.
        If _printRecord.napbuChecked Then

            _drawPrinter.myCelText("< 납 부 용 >", xPit + 2, yPit + 1, xPit + 25, yPit + 3, , 0, 0)
        End If
        If _printRecord.rePrint Then
            _drawPrinter.myCelText("재발행", xPit + 2, yPit + 3, xPit + 25, yPit + 5, , 0, 0)
        End If

        ' The font must change before the form-number text, because the text calls draw with
        ' whatever font was set last.
        _drawPrinter.Font("돋움체", 8, FontStyle.Regular)
        _drawPrinter.myCelText("[별지 제6호서식]", xPit + 2, yPit + 5, xPit + 16, yPit + 8)

        _drawPrinter.Font("돋움체", 14, FontStyle.Bold)
        ' The title spans x+16..78 and is centred. It overlaps the form-number rows (y+5..8)
        ' vertically but not horizontally, since that text ends at x+16.
        _drawPrinter.myCelText("□외래□입원(□퇴원·□중간)진료비 계산서·영수증", xPit + 16, yPit + 4, xPit + 78, yPit + 8, "C", , 0)

        _drawPrinter.Font("돋움체", 9, FontStyle.Regular)

        ' Outer frame of the whole form. Later zero-width or zero-height myDrawBox calls (two
        ' equal x or two equal y values) act as the internal vertical and horizontal rules.
        _drawPrinter.myDrawBox(xPit + 2, yPit + 8, xPit + 99, yPit + 134)
        _drawPrinter.myCelText("환자등록번호", xPit + 2, yPit + 8, xPit + 20, yPit + 10, "C", , 0)
        ' This divider at x+20 runs from the header down to y+94, so one call separates the label
        ' column from the data area for the whole table and the business-details rows.
        _drawPrinter.myDrawBox(xPit + 20, yPit + 8, xPit + 20, yPit + 94)
        _drawPrinter.myCelText("환자성명", xPit + 20, yPit + 8, xPit + 41, yPit + 10, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 41, yPit + 8, xPit + 41, yPit + 16) '성명 있는 박스
        _drawPrinter.myCelText("진료기간", xPit + 41, yPit + 8, xPit + 66, yPit + 10, "C", , 0)
        _drawPrinter.myCelText("야간(공휴일)진료", xPit + 66, yPit + 8, xPit + 99, yPit + 10, "C", , 0)
        ' The night and holiday checkboxes take the value row (y+10..12) under their own heading.
        ' The other header columns leave that row empty to be filled.
        _drawPrinter.myCelText("□ 야간", xPit + 69, yPit + 10, xPit + 79, yPit + 12, "C", , 0)
        _drawPrinter.myCelText("□ 공휴일", xPit + 79, yPit + 10, xPit + 99, yPit + 12, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 66, yPit + 8, xPit + 66, yPit + 16)
        _drawPrinter.myCelText("진료과목", xPit + 2, yPit + 12, xPit + 20, yPit + 14, "C", , 0)
        _drawPrinter.myCelText("질병군(DRG)번호", xPit + 20, yPit + 12, xPit + 41, yPit + 14, "C", , 0)
        _drawPrinter.myCelText("병   실", xPit + 41, yPit + 12, xPit + 54, yPit + 14, "C", , 0)
        ' The divider at x+54 spans only y+12..16. It splits the second header band into room and
        ' patient type, while the first band keeps the wider 진료기간 cell.
        _drawPrinter.myDrawBox(xPit + 54, yPit + 12, xPit + 54, yPit + 16)
        _drawPrinter.myCelText("환자구분", xPit + 54, yPit + 12, xPit + 66, yPit + 14, "C", , 0)
        _drawPrinter.myCelText("영수증번호(연월 일련번호)", xPit + 66, yPit + 12, xPit + 99, yPit + 14, "C", , 0)

        ' Horizontal rules at y+10, 12 and 14 split the header into alternating label and value
        ' rows. The rule at y+16 closes the header and opens the fee table.
        _drawPrinter.myDrawBox(xPit + 2, yPit + 10, xPit + 99, yPit + 10)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 12, xPit + 99, yPit + 12)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 14, xPit + 99, yPit + 14)

        _drawPrinter.myDrawBox(xPit + 2, yPit + 16, xPit + 99, yPit + 16)

        ' The item heading spans three rows (y+16..22), matching the three-level column headings
        ' to its right: group, subgroup, and numbered column.
        _drawPrinter.myCelText("항      목", xPit + 2, yPit + 16, xPit + 20, yPit + 22, "C", , 0)
        _drawPrinter.myCelText("급    여", xPit + 20, yPit + 16, xPit + 50, yPit + 18, "C", , 0)
        ' This rule at y+18 runs only under the 급여 and 비급여 group headings (x+20..69). The
        ' amount-calculation panel to the right has its own rule at that height.
        _drawPrinter.myDrawBox(xPit + 20, yPit + 18, xPit + 69, yPit + 18)
        _drawPrinter.myCelText("일부 본인부담", xPit + 20, yPit + 18, xPit + 41, yPit + 20, "C", , 0)
        ' The font drops to 8 points because the ① and ② headings must fit cells only ten units
        ' wide. It is set back to 9 before the next heading.
        _drawPrinter.Font("돋움체", 8, FontStyle.Regular)
        _drawPrinter.myCelText("본인부담금①", xPit + 20, yPit + 20, xPit + 30, yPit + 22, "C", , 0)
        _drawPrinter.myCelText("공단부담금②", xPit + 30, yPit + 20, xPit + 41, yPit + 22, "C", , 0)
        ' The ①/② divider continues to y+88, through the 상한액 초과금⑥ row. The dividers at x+41, 50
        ' and 59 stop at y+86, so the ⑥ row is split at x+30 only.
        _drawPrinter.myDrawBox(xPit + 30, yPit + 20, xPit + 30, yPit + 88)

        _drawPrinter.myDrawBox(xPit + 41, yPit + 18, xPit + 41, yPit + 86)
        _drawPrinter.Font("돋움체", 9, FontStyle.Regular)
        _drawPrinter.myCelText("전액본인", xPit + 41, yPit + 18, xPit + 50, yPit + 20, "C", , 0)
        _drawPrinter.myCelText("부담③", xPit + 41, yPit + 20, xPit + 50, yPit + 22, "C", , 0)
        ' The 비급여 group (④ and ⑤) is bounded by x+50 and x+69, with x+59 between its two columns.
        ' These verticals end at the 합계 rule (y+86).
        _drawPrinter.myDrawBox(xPit + 50, yPit + 16, xPit + 50, yPit + 86)

        _drawPrinter.myCelText("비급여", xPit + 50, yPit + 16, xPit + 69, yPit + 18, "C", , 0)
        _drawPrinter.myCelText("선택", xPit + 50, yPit + 18, xPit + 59, yPit + 20, "C", , 0)
        _drawPrinter.myCelText("진료료④", xPit + 50, yPit + 20, xPit + 59, yPit + 22, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 59, yPit + 18, xPit + 59, yPit + 86)
        _drawPrinter.myCelText("선택진료", xPit + 59, yPit + 18, xPit + 69, yPit + 20, "C", , 0)
        _drawPrinter.myCelText("료 외⑤", xPit + 59, yPit + 20, xPit + 69, yPit + 22, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 16, xPit + 69, yPit + 86)
        ' This rule sits only under 일부 본인부담 (x+20..41), splitting it into ① and ②. 전액본인부담③ and the
        ' 비급여 columns use their two rows for a two-line heading instead.
        _drawPrinter.myDrawBox(xPit + 20, yPit + 20, xPit + 41, yPit + 20)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 22, xPit + 69, yPit + 22)
        ' The divider at x+4 creates a two-unit strip (x+2..4) from y+22 to y+74. Single letters
        ' drawn in it spell the vertical group names. Item rules in that range start at x+4 so
        ' they don't cross the strip.
        _drawPrinter.myDrawBox(xPit + 4, yPit + 22, xPit + 4, yPit + 74)

        ' The right panel (x+69..99) lists the totals. Labels fill x+69..86 and the divider at
        ' x+86 (y+18..62) separates them from the value area.
        _drawPrinter.myCelText("금액산정내역", xPit + 69, yPit + 16, xPit + 99, yPit + 18, "C", , 0)

        _drawPrinter.myDrawBox(xPit + 69, yPit + 18, xPit + 99, yPit + 18)
        _drawPrinter.myCelText("⑦진료비 총액", xPit + 69, yPit + 18, xPit + 86, yPit + 20, "C", , 0)
        _drawPrinter.myCelText("(①+②+③+④+⑤)", xPit + 69, yPit + 20, xPit + 86, yPit + 22, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 22, xPit + 99, yPit + 22)
        ' The label/value divider stops at y+62, where the panel turns into free space for the
        ' care institution.
        _drawPrinter.myDrawBox(xPit + 86, yPit + 18, xPit + 86, yPit + 62)

        _drawPrinter.myCelText("진  찰  료", xPit + 4, yPit + 22, xPit + 20, yPit + 24, "C", , 0)

        _drawPrinter.myDrawBox(xPit + 4, yPit + 24, xPit + 69, yPit + 24)
        _drawPrinter.myCelText("⑧환자부담 총액", xPit + 69, yPit + 22, xPit + 86, yPit + 24, "C", , 0)
        _drawPrinter.myCelText("(①-⑥)+③+④+⑤", xPit + 69, yPit + 24, xPit + 86, yPit + 26, "C", , 0)

        _drawPrinter.myDrawBox(xPit + 69, yPit + 26, xPit + 99, yPit + 26)
        _drawPrinter.myCelText("입  원  료", xPit + 4, yPit + 24, xPit + 20, yPit + 26, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 26, xPit + 69, yPit + 26)
        _drawPrinter.myCelText("식      대", xPit + 4, yPit + 26, xPit + 20, yPit + 28, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 28, xPit + 69, yPit + 28)
        ' "기", "본", "항" and "목" are placed one by one in the narrow strip at y+26, 32, 38 and 46,
        ' spelling the vertical label for the basic items. The rule at y+54 ends that group.
        _drawPrinter.myCelText("기", xPit + 2, yPit + 26, xPit + 4, yPit + 28, "C", , 0)

        _drawPrinter.myCelText("장애의료비/생활유지비", xPit + 69, yPit + 26, xPit + 86, yPit + 28, "C", , 0)

        _drawPrinter.myDrawBox(xPit + 69, yPit + 28, xPit + 99, yPit + 28)
        ' Val turns the amount text into a number, and text that does not start with a digit gives
        ' 0. For example, "15000" shows the prenatal-support label, while "abc" or "0" shows the
        ' generic 지원금 label.
        If Val(_printRecord.pregKumak) <> 0 Then
            _drawPrinter.myCelText("산전지원금", xPit + 69, yPit + 28, xPit + 86, yPit + 30, "C", , 0)
        Else
            _drawPrinter.myCelText("지원금", xPit + 69, yPit + 28, xPit + 86, yPit + 30, "C", , 0)
        End If
        _drawPrinter.myDrawBox(xPit + 69, yPit + 30, xPit + 99, yPit + 30)
        _drawPrinter.myCelText("⑨이미 납부한 금액", xPit + 69, yPit + 30, xPit + 86, yPit + 32, "C", , 0)

        _drawPrinter.myDrawBox(xPit + 69, yPit + 32, xPit + 99, yPit + 32)
        _drawPrinter.myCelText("투약 및", xPit + 4, yPit + 28, xPit + 12, yPit + 30, "C", , 0)
        _drawPrinter.myCelText("조제료", xPit + 4, yPit + 30, xPit + 12, yPit + 32, "C", , 0)
        _drawPrinter.myCelText("행위료", xPit + 12, yPit + 28, xPit + 20, yPit + 30, "C", , 0)
        _drawPrinter.myCelText("약품비", xPit + 12, yPit + 30, xPit + 20, yPit + 32, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 12, yPit + 28, xPit + 12, yPit + 32)
        _drawPrinter.myDrawBox(xPit + 12, yPit + 30, xPit + 69, yPit + 30)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 32, xPit + 69, yPit + 32)
        _drawPrinter.myCelText("⑩납부할 금액(⑧-⑨)", xPit + 69, yPit + 32, xPit + 86, yPit + 34, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 34, xPit + 99, yPit + 34)
        ' 주사료 spans two rows (y+32..36) and is split on the right into 행위료 and 약품비, like the 투약 및
        ' 조제료 block above it. The x+12 divider is drawn only over each block's height.
        _drawPrinter.myCelText("주사료", xPit + 4, yPit + 32, xPit + 12, yPit + 36, "C", , 0)
        _drawPrinter.myCelText("행위료", xPit + 12, yPit + 32, xPit + 20, yPit + 34, "C", , 0)
        _drawPrinter.myCelText("약품비", xPit + 12, yPit + 34, xPit + 20, yPit + 36, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 12, yPit + 32, xPit + 12, yPit + 36)
        _drawPrinter.myDrawBox(xPit + 12, yPit + 34, xPit + 69, yPit + 34)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 36, xPit + 69, yPit + 36)
        _drawPrinter.myCelText("본", xPit + 2, yPit + 32, xPit + 4, yPit + 34, "C", , 0)
        ' The ⑪ label is split over three lines starting at y+35, one unit below the block top.
        ' This centres it on the four payment rows (y+34..42) beside it.
        _drawPrinter.myCelText("⑪납", xPit + 69, yPit + 35, xPit + 75, yPit + 37, "C", , 0)
        _drawPrinter.myCelText("부한", xPit + 69, yPit + 37, xPit + 75, yPit + 39, "C", , 0)
        _drawPrinter.myCelText("금액", xPit + 69, yPit + 39, xPit + 75, yPit + 41, "C", , 0)
        _drawPrinter.myCelText("카드", xPit + 75, yPit + 34, xPit + 86, yPit + 36, "C", , 0)
        _drawPrinter.myCelText("현금영수증", xPit + 75, yPit + 36, xPit + 86, yPit + 38, "C", , 0)
        _drawPrinter.myCelText("현금", xPit + 75, yPit + 38, xPit + 86, yPit + 40, "C", , 0)
        _drawPrinter.myCelText("합계", xPit + 75, yPit + 40, xPit + 86, yPit + 42, "C", , 0)
        ' The x+75 divider (y+34..42) and the rules at y+36, 38 and 40 form the 카드, 현금영수증, 현금 and
        ' 합계 sub-rows. The y+42 rule spans the full panel to close the block.
        _drawPrinter.myDrawBox(xPit + 75, yPit + 34, xPit + 75, yPit + 42)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 36, xPit + 99, yPit + 36)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 38, xPit + 99, yPit + 38)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 40, xPit + 99, yPit + 40)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 42, xPit + 99, yPit + 42)
        _drawPrinter.myCelText("마  취  료", xPit + 4, yPit + 36, xPit + 20, yPit + 38, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 38, xPit + 69, yPit + 38)
        _drawPrinter.myCelText("처치및수술료", xPit + 4, yPit + 38, xPit + 20, yPit + 40, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 40, xPit + 69, yPit + 40)
        _drawPrinter.myCelText("항", xPit + 2, yPit + 38, xPit + 4, yPit + 40, "C", , 0)
        _drawPrinter.myCelText("검  사  료", xPit + 4, yPit + 40, xPit + 20, yPit + 42, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 42, xPit + 69, yPit + 42)
        _drawPrinter.myCelText("영상진단료", xPit + 4, yPit + 42, xPit + 20, yPit + 44, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 44, xPit + 69, yPit + 44)
        _drawPrinter.myCelText("⑫할인금액", xPit + 69, yPit + 42, xPit + 86, yPit + 44, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 44, xPit + 99, yPit + 44)
        _drawPrinter.myCelText("방사선치료료", xPit + 4, yPit + 44, xPit + 20, yPit + 46, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 46, xPit + 69, yPit + 46)
        _drawPrinter.myCelText("⑬미수금액", xPit + 69, yPit + 44, xPit + 86, yPit + 46, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 46, xPit + 99, yPit + 46)
        _drawPrinter.myCelText("목", xPit + 2, yPit + 46, xPit + 4, yPit + 48, "C", , 0)
        _drawPrinter.myCelText("치료재료대", xPit + 4, yPit + 46, xPit + 20, yPit + 48, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 48, xPit + 69, yPit + 48)
        _drawPrinter.myCelText("납부하지 않은 금액", xPit + 69, yPit + 46, xPit + 86, yPit + 48, "C", , 0)
        _drawPrinter.myCelText("(⑩-⑪-⑫-⑬)", xPit + 69, yPit + 48, xPit + 86, yPit + 50, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 50, xPit + 99, yPit + 50)
        _drawPrinter.myCelText("재활및물리치료료", xPit + 4, yPit + 48, xPit + 20, yPit + 50, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 50, xPit + 69, yPit + 50)
        _drawPrinter.myCelText("정신요법료", xPit + 4, yPit + 50, xPit + 20, yPit + 52, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 52, xPit + 69, yPit + 52)
        ' Same centring method: the two label lines start at y+51 to sit in the middle of the
        ' three rows y+50..56. The 카드 승인 내역 label below needs no offset because its three lines
        ' fill its three rows exactly.
        _drawPrinter.myCelText("현금", xPit + 69, yPit + 51, xPit + 75, yPit + 53, "C", , 0)
        _drawPrinter.myCelText("영수증", xPit + 69, yPit + 53, xPit + 75, yPit + 55, "C", , 0)
        _drawPrinter.myCelText("용도", xPit + 75, yPit + 50, xPit + 86, yPit + 52, "C", , 0)
        _drawPrinter.myCelText("신분확인번호", xPit + 75, yPit + 52, xPit + 86, yPit + 54, "C", , 0)
        _drawPrinter.myCelText("현금승인번호", xPit + 75, yPit + 54, xPit + 86, yPit + 56, "C", , 0)
        ' A single x+75 divider (y+50..62) serves both the cash-receipt block and the
        ' card-approval block. The rule at y+56 separates them across the full panel width.
        _drawPrinter.myDrawBox(xPit + 75, yPit + 50, xPit + 75, yPit + 62)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 52, xPit + 99, yPit + 52)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 54, xPit + 99, yPit + 54)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 56, xPit + 99, yPit + 56)
        ' 8-point text is used only for the longest item label so it fits the sixteen-unit cell.
        ' The next lines return to 9 points.
        _drawPrinter.Font("돋움체", 8, FontStyle.Regular)
        _drawPrinter.myCelText("전혈및혈액성분제제료", xPit + 4, yPit + 52, xPit + 20, yPit + 54, "C", , 0)
        ' Unlike the other item rules, this one starts at x+2 and crosses the letter strip. It
        ' closes the basic-item group and starts the optional-item group.
        _drawPrinter.myDrawBox(xPit + 2, yPit + 54, xPit + 69, yPit + 54)
        _drawPrinter.Font("돋움체", 9, FontStyle.Regular)
        _drawPrinter.myCelText("CT 진단료", xPit + 4, yPit + 54, xPit + 20, yPit + 56, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 56, xPit + 69, yPit + 56)
        ' "선", "택", "항" and "목" are drawn at y+56, 60, 64 and 68, spelling the vertical label for
        ' the optional items. The strip is closed by the short rule at y+74.
        _drawPrinter.myCelText("선", xPit + 2, yPit + 56, xPit + 4, yPit + 58, "C", , 0)
        _drawPrinter.myCelText("MRI 진단료", xPit + 4, yPit + 56, xPit + 20, yPit + 58, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 58, xPit + 69, yPit + 58)
        _drawPrinter.myCelText("카드", xPit + 69, yPit + 56, xPit + 75, yPit + 58, "C", , 0)
        _drawPrinter.myCelText("승인", xPit + 69, yPit + 58, xPit + 75, yPit + 60, "C", , 0)
        _drawPrinter.myCelText("내역", xPit + 69, yPit + 60, xPit + 75, yPit + 62, "C", , 0)
        _drawPrinter.myCelText("카드사", xPit + 75, yPit + 56, xPit + 86, yPit + 58, "C", , 0)
        _drawPrinter.myCelText("카드번호", xPit + 75, yPit + 58, xPit + 86, yPit + 60, "C", , 0)
        _drawPrinter.myCelText("승인번호", xPit + 75, yPit + 60, xPit + 86, yPit + 62, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 58, xPit + 99, yPit + 58)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 60, xPit + 99, yPit + 60)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 62, xPit + 99, yPit + 62)
        _drawPrinter.myCelText("PET 진단료", xPit + 4, yPit + 58, xPit + 20, yPit + 60, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 60, xPit + 69, yPit + 60)
        _drawPrinter.myCelText("택", xPit + 2, yPit + 60, xPit + 4, yPit + 62, "C", , 0)
        _drawPrinter.myCelText("초음파진단료", xPit + 4, yPit + 60, xPit + 20, yPit + 62, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 62, xPit + 69, yPit + 62)
        _drawPrinter.myCelText("보철·교정료", xPit + 4, yPit + 62, xPit + 20, yPit + 64, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 64, xPit + 69, yPit + 64)
        _drawPrinter.myCelText("* 요양기관 임의의 활용공간", xPit + 69, yPit + 62, xPit + 99, yPit + 64, , , 0)
        _drawPrinter.myCelText("항", xPit + 2, yPit + 64, xPit + 4, yPit + 66, "C", , 0)
        _drawPrinter.myCelText("기     타", xPit + 4, yPit + 64, xPit + 20, yPit + 66, "C", , 0)

        ' UCase makes the check ignore case, so "y" also counts. Both branches draw the same
        ' label, so it appears when either setup value is Y. Otherwise the y+66..68 row is still
        ' ruled but left unlabelled.
        If UCase(modCommon.WSREC.Setup238) = "Y" Then
            _drawPrinter.myCelText("정 액 수 가", xPit + 4, yPit + 66, xPit + 20, yPit + 68, "C", , 0)
        ElseIf UCase(modCommon.WSREC.Setup104) = "Y" Then
            _drawPrinter.myCelText("정 액 수 가", xPit + 4, yPit + 66, xPit + 20, yPit + 68, "C", , 0)
        End If
        _drawPrinter.myDrawBox(xPit + 4, yPit + 66, xPit + 69, yPit + 66)
        _drawPrinter.myCelText("목", xPit + 2, yPit + 68, xPit + 4, yPit + 70, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 68, xPit + 69, yPit + 68)

        ' Only yongsuType 4 fills rows y+68..74 with the three 한방 labels. For any other value
        ' those rows stay as empty ruled lines, because the rules below are drawn either way.
        If modBill.yongsuType = 4 Then
            _drawPrinter.myCelText("한방시술료", xPit + 4, yPit + 68, xPit + 20, yPit + 70, "C", , 0)
            _drawPrinter.myCelText("한방물리요법료", xPit + 4, yPit + 70, xPit + 20, yPit + 72, "C", , 0)
            _drawPrinter.myCelText("한약(첩약)", xPit + 4, yPit + 72, xPit + 20, yPit + 74, "C", , 0)
        End If
        ' These rules run whatever the branch above decided, so the table keeps the same number of
        ' rows for every form type.
        _drawPrinter.myDrawBox(xPit + 4, yPit + 70, xPit + 69, yPit + 70)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 72, xPit + 69, yPit + 72)
        _drawPrinter.myDrawBox(xPit + 4, yPit + 74, xPit + 69, yPit + 74)
        ' A short rule across only the letter strip (x+2..4) closes the vertical group label at
        ' the bottom of the item section.
        _drawPrinter.myDrawBox(xPit + 2, yPit + 74, xPit + 4, yPit + 74)

        ' This label starts at x+1, one unit left of the frame. Below it, the rows through 합계 span
        ' the full x+2..20 label width, because the letter strip ends at y+74.
        _drawPrinter.myCelText("「국민건강보험법」제41조의4에 따른 요양급여", xPit + 1, yPit + 74, xPit + 20, yPit + 76, "C", , 0, , 0)

        _drawPrinter.myDrawBox(xPit + 2, yPit + 76, xPit + 69, yPit + 76)
        _drawPrinter.myCelText("65세 이상 등 정액", xPit + 2, yPit + 76, xPit + 20, yPit + 78, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 78, xPit + 69, yPit + 78)
        _drawPrinter.myCelText("정액수가(장기요양)", xPit + 2, yPit + 78, xPit + 20, yPit + 80, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 80, xPit + 69, yPit + 80)
        _drawPrinter.myCelText("정액수가(완화의료)", xPit + 2, yPit + 80, xPit + 20, yPit + 82, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 82, xPit + 69, yPit + 82)

        _drawPrinter.myCelText("질병군 포괄수가", xPit + 2, yPit + 82, xPit + 20, yPit + 84, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 84, xPit + 69, yPit + 84)

        ' The total row alone uses 10 points. The font goes back to 9 right after, so later labels
        ' are unaffected.
        _drawPrinter.Font("돋움체", 10, FontStyle.Regular)
        _drawPrinter.myCelText("합  계", xPit + 2, yPit + 84, xPit + 20, yPit + 86, "C", , 0)
        _drawPrinter.Font("돋움체", 9, FontStyle.Regular)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 86, xPit + 99, yPit + 86)

        ' The ⑥ row is bounded by the rules at y+86 and y+88. Both run the full width, so they
        ' also close the 선택진료 신청 row in the right panel.
        _drawPrinter.myCelText("상한액 초과금⑥", xPit + 2, yPit + 86, xPit + 20, yPit + 88, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 88, xPit + 99, yPit + 88)

        ' Short verticals at x+69 and x+80 split that row into the selective-care label and its
        ' 유/무 checkboxes, since the table dividers above stop at y+86.
        _drawPrinter.myDrawBox(xPit + 69, yPit + 86, xPit + 69, yPit + 88)
        _drawPrinter.myCelText("선택진료 신청", xPit + 69, yPit + 86, xPit + 80, yPit + 88, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 80, yPit + 86, xPit + 80, yPit + 88)
        _drawPrinter.myCelText("[  ] 유", xPit + 81, yPit + 86, xPit + 89, yPit + 88, "C", , 0)
        _drawPrinter.myCelText("[  ] 무", xPit + 89, yPit + 86, xPit + 97, yPit + 88, "C", , 0)
        _drawPrinter.myCelText("요양기관 종류", xPit + 2, yPit + 88, xPit + 20, yPit + 90, "C", , 0)
        ' These are left-aligned checkbox labels at fixed x positions. Lengthening one may overlap
        ' the next label, because each box ends close to where the next begins.
        _drawPrinter.myCelText("[  ] 의원급·보건기관", xPit + 20, yPit + 88, xPit + 40, yPit + 90, "L", , 0)
        _drawPrinter.myCelText("[  ] 병원급", xPit + 42, yPit + 88, xPit + 53, yPit + 90, "L", , 0)
        _drawPrinter.myCelText("[  ] 종합병원", xPit + 55, yPit + 88, xPit + 70, yPit + 90, "L", , 0)
        _drawPrinter.myCelText("[  ] 상급종합병원", xPit + 70, yPit + 88, xPit + 99, yPit + 90, "L", , 0)

        _drawPrinter.myDrawBox(xPit + 2, yPit + 90, xPit + 99, yPit + 90)

        _drawPrinter.myCelText("사업자등록번호", xPit + 2, yPit + 90, xPit + 20, yPit + 92, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 92, xPit + 99, yPit + 92)
        _drawPrinter.myCelText("상 호", xPit + 36, yPit + 90, xPit + 41, yPit + 92, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 36, yPit + 90, xPit + 36, yPit + 92)
        _drawPrinter.myDrawBox(xPit + 41, yPit + 90, xPit + 41, yPit + 92)
        _drawPrinter.myCelText("전화번호", xPit + 69, yPit + 90, xPit + 82, yPit + 92, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 90, xPit + 69, yPit + 92)
        _drawPrinter.myDrawBox(xPit + 82, yPit + 90, xPit + 82, yPit + 92)
        _drawPrinter.myCelText("사업장 소재지", xPit + 2, yPit + 92, xPit + 20, yPit + 94, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 94, xPit + 99, yPit + 94)
        _drawPrinter.myCelText("대 표 자", xPit + 69, yPit + 92, xPit + 82, yPit + 94, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 92, xPit + 69, yPit + 94)
        _drawPrinter.myDrawBox(xPit + 82, yPit + 92, xPit + 82, yPit + 94)
        _drawPrinter.myCelText("(인)", xPit + 94, yPit + 92, xPit + 99, yPit + 94, "C", , 0)

        ' Space pads the year, month and day slots with blanks, giving a centred date line to be
        ' filled in.
        _drawPrinter.myCelText(Space(4) & " 년   " & Space(2) & " 월    " & Space(2) & " 일", xPit + 2, yPit + 94, xPit + 99, yPit + 96, "C", , 0)

        _drawPrinter.myDrawBox(xPit + 2, yPit + 96, xPit + 99, yPit + 96)
        _drawPrinter.myCelText("항목별 설명", xPit + 2, yPit + 96, xPit + 69, yPit + 98, "C", , 0)
        _drawPrinter.myCelText("일반사항 안내", xPit + 69, yPit + 96, xPit + 99, yPit + 98, "C", , 0)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 98, xPit + 99, yPit + 98)

        ' This divider at x+69 covers the business rows and the date row in one call, down to
        ' y+96. It overlaps the shorter x+69 segments drawn for each business row.
        _drawPrinter.myDrawBox(xPit + 69, yPit + 90, xPit + 69, yPit + 96)
        ' Six-point text is used for all the explanatory notes below. Each note line is a separate
        ' two-unit row, so adding or removing a line means moving every later y offset down or up
        ' by 2.
        _drawPrinter.Font("돋움체", 6, FontStyle.Regular)

        ' Item-by-item notes fill the left column (x+2..70), one fixed line per call. Text is not
        ' wrapped automatically, so long wording has to be split into more calls.
        _drawPrinter.myCelText("1.일부 본인부담: 일반적으로 다음과 같이 본인부담률을 적용하나, 요양기관 지역, 요양기관의 종별, 환자 자격, ", xPit + 2, yPit + 98, xPit + 70, yPit + 100, "L", , 0)
        _drawPrinter.myCelText(" 「국민건강보험법」제41조의4에 따른 요양급여 여부, 병실종류 등에 따라 달라질 수 있습니다.", xPit + 2, yPit + 100, xPit + 70, yPit + 102, "L", , 0)
        _drawPrinter.myCelText(" - 외래 본인부담률: 요양기관 종별에 따라 30% ~ 60%(의료급여는 종별 및 급여기관 유형 등에 따라 0원 ~ 2500원, 0% ~ 15%) 등", xPit + 2, yPit + 102, xPit + 70, yPit + 104, "L", , 0)
        _drawPrinter.myCelText(" - 입원 본인부담률: 20%(의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0% ~ 10%) 등", xPit + 2, yPit + 104, xPit + 70, yPit + 106, "L", , 0)
        _drawPrinter.myCelText(" ※ 식대: 50%(의료급여는 20%), CTㆍMRIㆍPET: 외래 본인부담률(의료급여는 입원 본인부담률과 동일)", xPit + 2, yPit + 106, xPit + 70, yPit + 108, "L", , 0)
        _drawPrinter.myCelText(" 국민건강보험법」 제41조의4에 따른 요양급여(선별급여): 보건복지부장관이 고시한 항목별 본인부담률", xPit + 2, yPit + 108, xPit + 70, yPit + 110, "L", , 0)
        _drawPrinter.myCelText(" ※ 상급종합병원의 4인실 입원료: 30%", xPit + 2, yPit + 110, xPit + 70, yPit + 112, "L", , 0)

        _drawPrinter.myCelText("2.전액 본인부담:「국민건강보험법 시행규칙」 별표 6 또는 「의료급여법 시행규칙」 별표 1의2에 따라", xPit + 2, yPit + 112, xPit + 70, yPit + 114, "L", , 0)
        _drawPrinter.myCelText(" 적용되는 항목으로 건강보험(의료급여)에서 금액을 정하고 있으나 진료비 전액을 환자 본인이 부담합니다.", xPit + 2, yPit + 114, xPit + 70, yPit + 116, "L", , 0)
        _drawPrinter.myCelText("3.상한액 초과금: 본인부담액 상한제에 따라 같은 의료기관에서 연간 500만원 (2015년부터는 「국민건강보험법 시행령」", xPit + 2, yPit + 116, xPit + 70, yPit + 118, "L", , 0)
        _drawPrinter.myCelText(" 별표 3 제2호에따라 산정한 본인부담상한액의 최고 금액,환자가 내는 보험료 등에 따라 다를 수 있음)", xPit + 2, yPit + 118, xPit + 70, yPit + 120, "L", , 0)
        _drawPrinter.myCelText(" 이상 본인부담금이 발생한 경우 공단이 부담하는 초과분 중 사전 정산하는 금액을 말합니다", xPit + 2, yPit + 120, xPit + 70, yPit + 122, "L", , 0)
        _drawPrinter.myCelText(" ※ 전액 본인부담 및「국민건강보험법」제41조의4에 따른 요양급여의 본인부담금 등은 본인부담상한액 산정시 제외합니다.", xPit + 2, yPit + 122, xPit + 70, yPit + 124, "L", , 0)
        _drawPrinter.myCelText("4.`질병군 포괄수가`란「국민건강보험법 시행령」제21조제3항제2호 및「국민건강보험 요양급여의 기준에 관한 규칙」", xPit + 2, yPit + 124, xPit + 70, yPit + 126, "L", , 0)
        _drawPrinter.myCelText(" 제8조제3항에 따라 보건복지부장관이 고시한 질병군 입원진료에 대하여 해당 입원진료와 관련되는 여러 의료행위를", xPit + 2, yPit + 126, xPit + 70, yPit + 128, "L", , 0)
        _drawPrinter.myCelText(" 하나의 행위로 정하여 요양급여비용을 결정한 것을 말합니다. 다만, 해당 질병군의 입원진료와 관련되는 의료행위라도", xPit + 2, yPit + 128, xPit + 70, yPit + 130, "L", , 0)
        _drawPrinter.myCelText(" 비급여대상이나 이송처치료 등 포괄수가에서 제외되는 항목은 위 표의 기본항목 및 선택항목란에 합산하여 표기됩니다.", xPit + 2, yPit + 130, xPit + 70, yPit + 132, "L", , 0)


        ' This vertical rule separates the item notes from the general-information column. Both
        ' columns run from the heading row down to y+132.
        _drawPrinter.myDrawBox(xPit + 70, yPit + 96, xPit + 70, yPit + 132)

        ' The right column starts at x+70 and has a narrow width, which is why its sentences are
        ' broken into short fragments across many rows.
        _drawPrinter.myCelText("1.이 계산서ㆍ영수증에 대한 세부내용은", xPit + 70, yPit + 98, xPit + 99, yPit + 100, "L", , 0)
        _drawPrinter.myCelText(" 요양기관에 요구하여 제공받을 수 있습니다.", xPit + 70, yPit + 100, xPit + 99, yPit + 102, "L", , 0)
        _drawPrinter.myCelText("2.「국민건강보험법」제48조,「의료급여법」", xPit + 70, yPit + 102, xPit + 99, yPit + 104, "L", , 0)
        _drawPrinter.myCelText(" 제11조의3에 따라 환자가 전액 부담한 비용과 ", xPit + 70, yPit + 104, xPit + 99, yPit + 106, "L", , 0)
        _drawPrinter.myCelText(" 비급여로 부담한 비용의 타당성 여부를 ", xPit + 70, yPit + 106, xPit + 99, yPit + 108, "L", , 0)
        _drawPrinter.myCelText(" 건강보험심사평가원(☏1644-2000, ", xPit + 70, yPit + 108, xPit + 99, yPit + 110, "L", , 0)
        _drawPrinter.myCelText(" 홈페이지: www.hira.or.kr)에", xPit + 70, yPit + 110, xPit + 99, yPit + 112, "L", , 0)
        _drawPrinter.myCelText(" 확인 요청하실 수 있습니다.", xPit + 70, yPit + 112, xPit + 99, yPit + 114, "L", , 0)
        _drawPrinter.myCelText("3.계산서ㆍ영수증은「소득세법」에 따른", xPit + 70, yPit + 114, xPit + 99, yPit + 116, "L", , 0)
        _drawPrinter.myCelText(" 의료비공제신청 또는「조세특례제한법」에 따른", xPit + 70, yPit + 116, xPit + 99, yPit + 118, "L", , 0)
        _drawPrinter.myCelText(" 현금영수증 공제신청(현금영수증 승인번호가 적힌", xPit + 70, yPit + 118, xPit + 99, yPit + 120, "L", , 0)
        _drawPrinter.myCelText(" 경우만 해당합니다)에 사용할 수 있습니다.", xPit + 70, yPit + 120, xPit + 99, yPit + 122, "L", , 0)
        _drawPrinter.myCelText(" 다만,지출증빙용으로 발급된 `현금영수증(지출증빙)`은", xPit + 70, yPit + 122, xPit + 99, yPit + 124, "L", , 0)
        _drawPrinter.myCelText(" 공제신청에사용할 수 없습니다.", xPit + 70, yPit + 124, xPit + 99, yPit + 126, "L", , 0)
        _drawPrinter.myCelText(" (현금영수증 문의 126,", xPit + 70, yPit + 126, xPit + 99, yPit + 128, "L", , 0)
        _drawPrinter.myCelText(" 인터넷 홈페이지:http://현금영수증.kr)", xPit + 70, yPit + 128, xPit + 99, yPit + 130, "L", , 0)

        _drawPrinter.Font("돋움체", 6, FontStyle.Regular)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 132, xPit + 99, yPit + 132)
        ' This footer note fills the last row (y+132..134), just inside the outer frame drawn at
        ' the start, so nothing may be added below it without enlarging that frame.
        _drawPrinter.myCelText("주(註): 진료항목 중 선택항목은 요양기관의 특성에 따라 추가 또는 생략할 수 있습니다. 야간(공휴일) 진료시 진료비가 가산될 수 있습니다.", xPit + 2, yPit + 132, xPit + 99, yPit + 134, "L", , 0)

    End Sub

End Module

' Draws the fixed, unfilled layout of a Korean-medicine bill and receipt form through the module's
' shared _drawPrinter, taking two flags and two images from the shared _printRecord. Nearly every
' rule and label is placed relative to xPit and yPit, so the whole form moves with those two
' arguments; the barcode block is the exception and uses fixed page coordinates. Font calls set
' state that stays in force for every later text call until the next Font call, so the order of
' calls decides which size each label gets. No amounts are filled in here: the formulas printed on
' the form are only static text.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Util
Imports ThoughtWorks.QRCode.Codec.Data
Imports ThoughtWorks.QRCode.Codec.Reader
Imports DevExpress.XtraSplashScreen
Imports System.Drawing
Imports System.Drawing.Imaging


Partial Module modYoungsuPrint

    ''' <summary>
    ''' Every layout coordinate below has xPit or yPit added. In this layout, myCelText_ForVB takes
    ''' the text, then the top and bottom row, then the left and right column, then an alignment
    ''' letter ("L", "C" or "R"). myDrawBox takes x1, y1, x2, y2. The frame spans columns 2 to 99
    ''' and rows 8 to 130, and most rows are 2 units tall.
    ''' </summary>
    Private Sub hprintHeadingType2(xPit As Integer, yPit As Integer)
        ' The logo is drawn only when the logoExist flag is set. A new Bitmap is built from
        ' _printRecord.imgLogo inside Using, so that bitmap is disposed right after drawing. It is
        ' placed in an 8 by 8 square at columns 89–97 and rows 76–84.
        If _printRecord.logoExist = True Then
            Using logoBmp As New Bitmap(_printRecord.imgLogo)
                _drawPrinter.myDrawPic(logoBmp, xPit + 89, yPit + 76, xPit + 97, yPit + 84)
            End Using
        End If

        ' The barcode image is not disposed here, because it belongs to _printRecord.
        If _printRecord.imgBarcode IsNot Nothing Then  ' 바코드

            ' These are fixed page coordinates, not shifted by xPit or yPit: columns 83 to 99 (91
            ' - 8) and rows 0 to 15 (11 + 4). The barcode therefore stays at the same spot on the
            ' page wherever the form itself is placed. The trailing -20 is passed through
            ' unchanged.
            _drawPrinter.myDrawPic(_printRecord.imgBarcode, 91 - 8, 0, 99, 11 + 4, , -20)

            ' In VB a Nothing string compares equal to "", so a missing number and an empty one
            ' both skip the caption. The caption can only appear when a barcode image exists.
            If _printRecord.barcodeNumber <> "" Then
                _drawPrinter.Font("돋움체", 9)
                ' The four caption pieces share rows 1–3 at fixed page positions. The first label
                ' is right-aligned in columns 2–20, with the number left-aligned in 20–38. The
                ' second label is right-aligned in 38–51, with the timestamp left-aligned in
                ' 51–74. This keeps each label flush against its value.
                _drawPrinter.myText_ForVB("바코드일련번호 : ", 1, 3, 2, 20, "R", , , , 0, , 0.45)
                _drawPrinter.myText_ForVB(_printRecord.barcodeNumber, 1, 3, 20, 38, "L", , , , 0, , 0.45)
                _drawPrinter.myText_ForVB("발행일시 : ", 1, 3, 38, 51, "R", , , , 0, , 0.45)
                ' This takes 12 characters starting at the 8th character, converts them with Val,
                ' and zero-pads them back to 12 digits through the pattern. For example,
                ' "012345678901" gives 12345678901, which formats as "01-23-45 67:89:01"; the next
                ' line then prefixes "20". If fewer than 19 characters exist, Mid returns only
                ' what is left. Val also stops at the first character it cannot read as a number.
                ' So a short or malformed number prints as a shortened, zero-padded value instead
                ' of raising an error.
                Dim barcodeDate As String = Format(Val(Mid(_printRecord.barcodeNumber, 8, 12)), "00-00-00 00:00:00")
                _drawPrinter.myText_ForVB("20" + barcodeDate, 1, 3, 51, 74, "L", , , , 0, , 0.45)
            End If
        End If

        ' This is bold 12 point for the status marks. The two flags are checked independently, so
        ' both marks can print together, stacked in rows 1–3 and 3–5 of the same left column.
        _drawPrinter.Font("돋움체", 12, FontStyle.Bold, , 1)
        If _printRecord.napbuChecked = True Then
            _drawPrinter.myCelText_ForVB("< 납 부 용 >", yPit + 1, yPit + 3, xPit + 2, xPit + 25, "L", , , , -1, , 0.45)
        End If
        If _printRecord.rePrint = True Then
            _drawPrinter.myCelText_ForVB("재발행", yPit + 3, yPit + 5, xPit + 2, xPit + 25, "L", , , , -1, , 0.45)
        End If

        ' The form-number caption uses 8 point at rows 5–8, left of the title. The title is
        ' centered across columns 16–78 in bold 14 point over rows 4–8, so both end on the frame's
        ' top edge at row 8.
        _drawPrinter.Font("돋움체", 8)
        _drawPrinter.myCelText_ForVB("[별지 제6호서식]", yPit + 5, yPit + 8, xPit + 2, xPit + 16, "L", , , , -1, , 0.45)

        _drawPrinter.Font("돋움체", 14, FontStyle.Bold, , 1)
        _drawPrinter.myCelText_ForVB("□외래□입원(□퇴원·□중간)한방진료비 계산서·영수증", yPit + 4, yPit + 8, xPit + 16, xPit + 78, "C", , , , -1, , 0.45)

        '1행
        _drawPrinter.Font("돋움체", 9)
        ' This is the outer frame: columns 2–99, rows 8–130. Every rule drawn after it lies inside
        ' these bounds.
        _drawPrinter.myDrawBox(xPit + 2, yPit + 8, xPit + 99, yPit + 130)
        _drawPrinter.myCelText_ForVB("환자등록번호", yPit + 8, yPit + 8 + 2, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)
        ' A box with equal x coordinates collapses to a vertical rule. This one, at column 20,
        ' runs from row 8 down to 86, so it also separates the label column of the summary table
        ' and of the issuer rows.
        _drawPrinter.myDrawBox(xPit + 20, yPit + 8, xPit + 20, yPit + 8 + 78)
        _drawPrinter.myCelText_ForVB("환자성명", yPit + 8, yPit + 8 + 2, xPit + 20, xPit + 41, "C", , , , -1, , 0.45)
        ' The rules at columns 41 and 66 cover only the first heading/value pair (rows 8–16). The
        ' rule at column 54 covers only rows 12–16, so each header pair has its own column split.
        _drawPrinter.myDrawBox(xPit + 41, yPit + 8, xPit + 41, yPit + 8 + 8)
        _drawPrinter.myCelText_ForVB("진료기간", yPit + 8, yPit + 8 + 2, xPit + 41, xPit + 66, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("야간(공휴일)진료", yPit + 8, yPit + 8 + 2, xPit + 66, xPit + 99, "C", , , , -1, , 0.45)
        ' The two checkbox options sit in the value row under the night/holiday heading. Columns
        ' 66–69 stay empty before the first option.
        _drawPrinter.myCelText_ForVB("□ 야간", yPit + 8 + 2, yPit + 8 + 4, xPit + 69, xPit + 79, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("□ 공휴일", yPit + 8 + 2, yPit + 8 + 4, xPit + 79, xPit + 99, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 66, yPit + 8, xPit + 66, yPit + 8 + 8)

        '2행
        _drawPrinter.myCelText_ForVB("진료과목", yPit + 12, yPit + 12 + 2, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("질병군(DRG)번호", yPit + 12, yPit + 12 + 2, xPit + 20, xPit + 41, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("병   실", yPit + 12, yPit + 12 + 2, xPit + 41, xPit + 54, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 54, yPit + 12, xPit + 54, yPit + 12 + 4)
        _drawPrinter.myCelText_ForVB("환자구분", yPit + 12, yPit + 12 + 2, xPit + 54, xPit + 66, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("영수증번호(연월 일련번호)", yPit + 12, yPit + 12 + 2, xPit + 66, xPit + 99, "C", , , , -1, , 0.45)

        '행사이존
        _drawPrinter.myDrawBox(xPit + 2, yPit + 8 + 2, xPit + 99, yPit + 8 + 2)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 8 + 4, xPit + 99, yPit + 8 + 4)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 8 + 6, xPit + 99, yPit + 8 + 6)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 8 + 8, xPit + 99, yPit + 8 + 8)

        '3행
        _drawPrinter.myCelText_ForVB("항      목", yPit + 16, yPit + 16 + 6, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("급    여", yPit + 16, yPit + 16 + 2, xPit + 20, xPit + 50, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("일부 본인부담", yPit + 18, yPit + 18 + 2, xPit + 20, xPit + 41, "C", , , , -1, , 0.45)
        ' 8 point is used only for the two longer headings ① and ②, which sit in narrow 10- and
        ' 11-unit cells. 9 point is restored right after, so the following headings return to the
        ' body size.
        _drawPrinter.Font("돋움체", 8)
        _drawPrinter.myCelText_ForVB("본인부담금①", yPit + 20, yPit + 20 + 2, xPit + 20, xPit + 30, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("공단부담금②", yPit + 20, yPit + 20 + 2, xPit + 30, xPit + 41, "C", , , , -1, , 0.45)
        _drawPrinter.Font("돋움체", 9)
        _drawPrinter.myCelText_ForVB("전액본인", yPit + 18, yPit + 18 + 2, xPit + 41, xPit + 50, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("부담③", yPit + 20, yPit + 20 + 2, xPit + 41, xPit + 50, "C", , , , -1, , 0.45)
        ' The column rules reach different depths. Columns 41, 50 and 59 stop at row 78, while
        ' columns 30 and 69 run to row 80. As a result, the cap-excess row (rows 78–80) is split
        ' only at columns 20, 30 and 69.
        _drawPrinter.myDrawBox(xPit + 50, yPit + 16, xPit + 50, yPit + 16 + 62)
        _drawPrinter.myCelText_ForVB("비급여", yPit + 16, yPit + 16 + 2, xPit + 50, xPit + 69, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 50, yPit + 18, xPit + 69, yPit + 18)
        _drawPrinter.myCelText_ForVB("선택", yPit + 18, yPit + 18 + 2, xPit + 50, xPit + 59, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("진료료④", yPit + 20, yPit + 20 + 2, xPit + 50, xPit + 59, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 59, yPit + 18, xPit + 59, yPit + 18 + 60)
        _drawPrinter.myCelText_ForVB("선택진료", yPit + 18, yPit + 18 + 2, xPit + 59, xPit + 69, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("료 외⑤", yPit + 20, yPit + 20 + 2, xPit + 59, xPit + 69, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 16, xPit + 69, yPit + 16 + 64)

        '행사이존
        _drawPrinter.myDrawBox(xPit + 20, yPit + 18, xPit + 50, yPit + 18)
        _drawPrinter.myDrawBox(xPit + 20, yPit + 20, xPit + 41, yPit + 20)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 22, xPit + 69, yPit + 22)

        '4행
        _drawPrinter.myDrawBox(xPit + 6, yPit + 22, xPit + 6, yPit + 22 + 48)
        _drawPrinter.myDrawBox(xPit + 30, yPit + 20, xPit + 30, yPit + 20 + 60)
        _drawPrinter.myDrawBox(xPit + 41, yPit + 18, xPit + 41, yPit + 18 + 60)

        ' Columns 69–99 form a separate summary table. Its labels sit in 69–86 and its values in
        ' 86–99, divided by the rule at column 86 that runs from row 18 to row 62.
        _drawPrinter.myCelText_ForVB("금액산정내역", yPit + 16, yPit + 16 + 2, xPit + 69, xPit + 99, "C", , , , -1, , 0.45)

        '5행
        _drawPrinter.myDrawBox(xPit + 69, yPit + 18, xPit + 99, yPit + 18)
        ' The formulas shown under the numbered labels are printed text only: ⑦ = ①+②+③+④+⑤, ⑧ =
        ' (①−⑥)+③+④+⑤, ⑩ = ⑧−⑨, and unpaid = ⑩−⑪−⑫−⑬. Nothing here computes them.
        _drawPrinter.myCelText_ForVB("⑦진료비 총액", yPit + 18, yPit + 18 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("(①+②+③+④+⑤)", yPit + 20, yPit + 20 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 22, xPit + 99, yPit + 22)
        _drawPrinter.myDrawBox(xPit + 86, yPit + 18, xPit + 86, yPit + 18 + 44)

        '6행
        _drawPrinter.myCelText_ForVB("진  찰  료", yPit + 22, yPit + 22 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        ' Rows of the left table are ruled from 6 to 69, and rows of the right table from 69 to
        ' 99. The two tables are ruled independently, so their row lines need not match. For
        ' example, the ⑧ label on the right spans rows 22–26, while the left side has two rows,
        ' 22–24 and 24–26.
        _drawPrinter.myDrawBox(xPit + 6, yPit + 24, xPit + 69, yPit + 24)
        _drawPrinter.myCelText_ForVB("⑧환자부담 총액", yPit + 22, yPit + 22 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("(①-⑥)+③+④+⑤", yPit + 24, yPit + 24 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 26, xPit + 99, yPit + 26)

        '7행
        _drawPrinter.myCelText_ForVB("입  원  료", yPit + 24, yPit + 24 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 26, xPit + 69, yPit + 26)
        _drawPrinter.myCelText_ForVB("식      대", yPit + 26, yPit + 26 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 28, xPit + 69, yPit + 28)
        ' Single characters in columns 2–6, at rows 26, 30, 34 and 38, stack into a vertical group
        ' label read from top to bottom. A second group does the same at rows 48, 54, 60 and 66.
        ' Their spacing spreads each label along its group's height.
        _drawPrinter.myCelText_ForVB("기", yPit + 26, yPit + 26 + 2, xPit + 2, xPit + 6, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("장애의료비/생활유지비", yPit + 26, yPit + 26 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 28, xPit + 99, yPit + 28)

        '8행
        _drawPrinter.myCelText_ForVB("지원금", yPit + 28, yPit + 28 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 30, xPit + 99, yPit + 30)
        _drawPrinter.myCelText_ForVB("⑨이미 납부한 금액", yPit + 30, yPit + 30 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 32, xPit + 99, yPit + 32)

        ' The medication item is two rows tall (28–32), with its name split over two lines in
        ' columns 6–12. The rule at column 12 and the rule at row 30 (from 12 to 69) divide it
        ' into two sub-items. The rule at row 32 then closes both.
        _drawPrinter.myCelText_ForVB("투약 및", yPit + 28, yPit + 28 + 2, xPit + 6, xPit + 12, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("조제료", yPit + 30, yPit + 30 + 2, xPit + 6, xPit + 12, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("행위료", yPit + 28, yPit + 28 + 2, xPit + 12, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("약품비", yPit + 30, yPit + 30 + 2, xPit + 12, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 12, yPit + 28, xPit + 12, yPit + 28 + 4)
        _drawPrinter.myDrawBox(xPit + 12, yPit + 30, xPit + 69, yPit + 30)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 32, xPit + 69, yPit + 32)
        _drawPrinter.myCelText_ForVB("본", yPit + 30, yPit + 30 + 2, xPit + 2, xPit + 6, "C", , , , -1, , 0.45)

        '9행
        _drawPrinter.myCelText_ForVB("⑩납부할 금액(⑧-⑨)", yPit + 32, yPit + 32 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 34, xPit + 99, yPit + 34)
        _drawPrinter.myCelText_ForVB("시술및처치료", yPit + 32, yPit + 32 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 34, xPit + 69, yPit + 34)
        _drawPrinter.myCelText_ForVB("항", yPit + 34, yPit + 34 + 2, xPit + 2, xPit + 6, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("검  사  료", yPit + 34, yPit + 34 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 34 + 2, xPit + 69, yPit + 34 + 2)
        ' Label ⑪ is written over three lines in columns 69–75, at rows 35–37, 37–39 and 39–41.
        ' Beside it, columns 75–86 hold four payment-method sub-rows. The rule at column 75 covers
        ' rows 34–42, and the rule at row 42 closes the block.
        _drawPrinter.myCelText_ForVB("⑪납", yPit + 34 + 1, yPit + 34 + 3, xPit + 69, xPit + 75, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("부한", yPit + 37, yPit + 37 + 2, xPit + 69, xPit + 75, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("금액", yPit + 39, yPit + 39 + 2, xPit + 69, xPit + 75, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("카드", yPit + 34, yPit + 34 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("현금영수증", yPit + 36, yPit + 36 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("현금", yPit + 38, yPit + 38 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("합계", yPit + 40, yPit + 40 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 34, xPit + 75, yPit + 34 + 8)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 36, xPit + 99, yPit + 36)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 38, xPit + 99, yPit + 38)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 40, xPit + 99, yPit + 40)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 42, xPit + 99, yPit + 42)

        ''10행
        _drawPrinter.myCelText_ForVB("치료재료대", yPit + 36, yPit + 36 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 38, xPit + 69, yPit + 38)
        _drawPrinter.myCelText_ForVB("목", yPit + 38, yPit + 38 + 2, xPit + 2, xPit + 6, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 40, xPit + 69, yPit + 40)

        '11행
        _drawPrinter.myDrawBox(xPit + 6, yPit + 42, xPit + 69, yPit + 42)

        '12행
        _drawPrinter.myDrawBox(xPit + 2, yPit + 44, xPit + 69, yPit + 44)
        _drawPrinter.myCelText_ForVB("⑫할인금액", yPit + 42, yPit + 42 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 44, xPit + 99, yPit + 44)
        _drawPrinter.myCelText_ForVB("한방물리요법료", yPit + 44, yPit + 44 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 46, xPit + 69, yPit + 46)

        ''13행
        _drawPrinter.myCelText_ForVB("⑬미수금액", yPit + 44, yPit + 44 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 46, xPit + 99, yPit + 46)
        _drawPrinter.myCelText_ForVB("한약(첩약)", yPit + 46, yPit + 46 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 48, xPit + 69, yPit + 48)
        _drawPrinter.myCelText_ForVB("납부하지 않은 금액", yPit + 46, yPit + 46 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("(⑩-⑪-⑫-⑬)", yPit + 48, yPit + 48 + 2, xPit + 69, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 50, xPit + 99, yPit + 50)
        _drawPrinter.myCelText_ForVB("선", yPit + 48, yPit + 48 + 2, xPit + 2, xPit + 6, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("기타", yPit + 48, yPit + 48 + 2, xPit + 6, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 50, xPit + 69, yPit + 50)

        ''14행
        _drawPrinter.myDrawBox(xPit + 6, yPit + 52, xPit + 69, yPit + 52)
        ' The cash-receipt block covers rows 50–56. Its label is written over two lines in columns
        ' 69–75, at rows 51–53 and 53–55 (written as 54 - 1 to 55). Three sub-rows sit in 75–86.
        ' The rule at column 75 runs from row 50 to row 62, so it also divides the card block
        ' below.
        _drawPrinter.myCelText_ForVB("현금", yPit + 51, yPit + 51 + 2, xPit + 69, xPit + 75, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("영수증", yPit + 54 - 1, yPit + 55, xPit + 69, xPit + 75, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("용도", yPit + 50, yPit + 50 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("신분확인번호", yPit + 52, yPit + 52 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("현금승인번호", yPit + 54, yPit + 54 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 50, xPit + 75, yPit + 50 + 12)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 52, xPit + 99, yPit + 52)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 54, xPit + 99, yPit + 54)

        _drawPrinter.myDrawBox(xPit + 69, yPit + 56, xPit + 99, yPit + 56)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 54, xPit + 69, yPit + 54)
        _drawPrinter.myCelText_ForVB("택", yPit + 54, yPit + 54 + 2, xPit + 2, xPit + 6, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 56, xPit + 69, yPit + 56)

        ''15행
        _drawPrinter.myDrawBox(xPit + 6, yPit + 58, xPit + 69, yPit + 58)
        ' The card approval block covers rows 56–62 in the same pattern: a three-line label in
        ' columns 69–75 and three sub-rows in 75–86.
        _drawPrinter.myCelText_ForVB("카드", yPit + 56, yPit + 56 + 2, xPit + 69, xPit + 75, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("승인", yPit + 58, yPit + 58 + 2, xPit + 69, xPit + 75, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("내역", yPit + 60, yPit + 60 + 2, xPit + 69, xPit + 75, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("카드사", yPit + 56, yPit + 56 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("카드번호", yPit + 58, yPit + 58 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("승인번호", yPit + 60, yPit + 60 + 2, xPit + 75, xPit + 86, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 58, xPit + 99, yPit + 58)
        _drawPrinter.myDrawBox(xPit + 75, yPit + 60, xPit + 99, yPit + 60)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 62, xPit + 99, yPit + 62)

        ''16행
        _drawPrinter.myDrawBox(xPit + 6, yPit + 60, xPit + 69, yPit + 60)
        _drawPrinter.myCelText_ForVB("항", yPit + 60, yPit + 60 + 2, xPit + 2, xPit + 6, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 62, xPit + 69, yPit + 62)
        _drawPrinter.myDrawBox(xPit + 6, yPit + 62 + 2, xPit + 69, yPit + 62 + 2)
        ' Below row 62, no rules are drawn in columns 69–99 until the full-width rule at row 78.
        ' This leaves the open area that this caption introduces.
        _drawPrinter.myCelText_ForVB("* 요양기관 임의의 활용공간", yPit + 62, yPit + 62 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)

        ''17행
        _drawPrinter.myDrawBox(xPit + 6, yPit + 66, xPit + 69, yPit + 66)
        _drawPrinter.myCelText_ForVB("목", yPit + 66, yPit + 66 + 2, xPit + 2, xPit + 6, "C", , , , -1, , 0.45)

        ''18행
        _drawPrinter.myDrawBox(xPit + 6, yPit + 68, xPit + 69, yPit + 68)
        ' This rule at row 70 (written as 74 - 4) starts at column 2 and closes the second
        ' vertical group. From here down, the left rows span the full 2–69 width.
        _drawPrinter.myDrawBox(xPit + 2, yPit + 74 - 4, xPit + 69, yPit + 74 - 4)
        ' This label starts at column 1, one unit left of the frame edge. It also passes 0 where
        ' the other labels in the layout pass -1.
        _drawPrinter.myCelText_ForVB("「국민건강보험법」제41조의4에 따른 요양급여", yPit + 70, yPit + 70 + 2, xPit + 1, xPit + 21, "C", , , , 0, , 0.45)

        ''19행
        _drawPrinter.myDrawBox(xPit + 2, yPit + 72, xPit + 69, yPit + 72)
        _drawPrinter.myCelText_ForVB("65세 이상 등 정액", yPit + 72, yPit + 72 + 2, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)

        ''20행
        _drawPrinter.myDrawBox(xPit + 2, yPit + 74, xPit + 69, yPit + 74)

        ''21행
        _drawPrinter.Font("돋움체", 10)
        ' The total row is set in 10 point and spans rows 74–78, twice the usual height. The rule
        ' at row 78 runs the full width from 2 to 99, closing both tables. 9 point is restored
        ' afterwards.
        _drawPrinter.myCelText_ForVB("합  계", yPit + 74, yPit + 74 + 4, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 74 + 4, xPit + 99, yPit + 74 + 4)

        ''22행
        _drawPrinter.Font("돋움체", 9)
        _drawPrinter.myCelText_ForVB("상한액 초과금 ⑥", yPit + 78, yPit + 78 + 2, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 80, xPit + 99, yPit + 80)


        ''23행
        _drawPrinter.myCelText_ForVB("선택진료 신청", yPit + 78, yPit + 78 + 2, xPit + 69, xPit + 80, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 80, yPit + 78, xPit + 80, yPit + 78 + 2)
        _drawPrinter.myCelText_ForVB("[  ] 유", yPit + 78, yPit + 78 + 2, xPit + 69 + 12, xPit + 97 - 8, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("[  ] 무", yPit + 78, yPit + 78 + 2, xPit + 69 + 20, xPit + 97, "C", , , , -1, , 0.45)

        ' The institution-type row (rows 80–82) has its four options left-aligned from columns 20,
        ' 42, 55 and 70. The last two ranges touch at column 70.
        _drawPrinter.myCelText_ForVB("요양기관 종류", yPit + 80, yPit + 80 + 2, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("[  ] 의원급·보건기관", yPit + 80, yPit + 80 + 2, xPit + 20, xPit + 40, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("[  ] 병원급", yPit + 80, yPit + 80 + 2, xPit + 42, xPit + 53, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("[  ] 종합병원", yPit + 80, yPit + 80 + 2, xPit + 55, xPit + 70, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("[  ] 상급종합병원", yPit + 80, yPit + 80 + 2, xPit + 70, xPit + 99, "L", , , , -1, , 0.45)

        ''24행
        _drawPrinter.myDrawBox(xPit + 2, yPit + 82, xPit + 99, yPit + 82)
        ' The issuer rows cover rows 82–86. Their short vertical rules cover only rows 82–84 or
        ' rows 84–86, so each row gets its own cell boundaries around the name, phone and
        ' representative labels.
        _drawPrinter.myCelText_ForVB("사업자등록번호", yPit + 82, yPit + 82 + 2, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 84, xPit + 99, yPit + 84)
        _drawPrinter.myCelText_ForVB("상 호", yPit + 82, yPit + 82 + 2, xPit + 36, xPit + 41, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 36, yPit + 82, xPit + 36, yPit + 84)
        _drawPrinter.myDrawBox(xPit + 41, yPit + 82, xPit + 41, yPit + 84)
        _drawPrinter.myCelText_ForVB("전화번호", yPit + 82, yPit + 82 + 2, xPit + 69, xPit + 82, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 82, xPit + 69, yPit + 84)
        _drawPrinter.myDrawBox(xPit + 82, yPit + 82, xPit + 82, yPit + 84)

        ''25행
        _drawPrinter.myCelText_ForVB("사업장 소재지", yPit + 84, yPit + 84 + 2, xPit + 2, xPit + 20, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 86, xPit + 99, yPit + 86)
        _drawPrinter.myCelText_ForVB("대 표 자", yPit + 84, yPit + 84 + 2, xPit + 69, xPit + 82, "C", , , , -1, , 0.45)
        _drawPrinter.myDrawBox(xPit + 69, yPit + 84, xPit + 69, yPit + 86)
        _drawPrinter.myDrawBox(xPit + 82, yPit + 84, xPit + 82, yPit + 86)
        _drawPrinter.myCelText_ForVB("(인)", yPit + 84, yPit + 84 + 2, xPit + 94, xPit + 99, "C", , , , -1, , 0.45)

        ''26행
        _drawPrinter.myCelText_ForVB(Space(4) & " 년   " & Space(2) & " 월    " & Space(2) & " 일", yPit + 86, yPit + 86 + 2, xPit + 2, xPit + 99, "C", , , , -1, , 0.45)

        ''27행
        _drawPrinter.myDrawBox(xPit + 2, yPit + 88, xPit + 99, yPit + 88)
        _drawPrinter.myCelText_ForVB("항목별 설명", yPit + 88, yPit + 88 + 2, xPit + 2, xPit + 69, "C", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("일반사항 안내", yPit + 88, yPit + 88 + 2, xPit + 69, xPit + 99, "C", , , , -1, , 0.45)

        ''28행
        _drawPrinter.Font("돋움체", 5)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 90, xPit + 99, yPit + 90)
        _drawPrinter.myCelText_ForVB("1. 일부 본인부담: 일반적으로 다음과 같이 본인부담률을 적용하나, 요양기관 지역, 요양기관의 종별, 환자 자격, ", yPit + 90, yPit + 90 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   「국민건강보험법」제41조의4에 따른 요양급여 여부, 병실종류 등에 따라 달라질 수 있습니다.", yPit + 92, yPit + 92 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("  - 외래 본인부담률: 요양기관 종별에 따라 30% ~ 60%(의료급여는 수급권자 종별 및", yPit + 94, yPit + 94 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("                     의료급여기관 유형 등에 따라 0원 ~ 2500원, 0% ~ 15%) 등", yPit + 96, yPit + 96 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("  - 입원 본인부담률: 20%(의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0% ~ 10%) 등", yPit + 98, yPit + 98 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("  ※ 식대: 50%(의료급여는 20%), CTㆍMRIㆍPET: 외래 본인부담률(의료급여는 입원 본인부담률과 동일)", yPit + 100, yPit + 100 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   「국민건강보험법」 제41조의4에 따른 요양급여(선별급여): 보건복지부장관이 고시한 항목별 본인부담률", yPit + 102, yPit + 102 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("  ※ 상급종합병원의 4인실 입원료: 30%", yPit + 104, yPit + 104 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("2. 전액 본인부담: 「국민건강보험법 시행규칙」 별표 6 또는 「의료급여법 시행규칙」 별표 1의2에 따라", yPit + 106, yPit + 106 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   적용되는 항목으로 건강보험(의료급여)에서 금액을 정하고 있으나 진료비 전액을 환자 본인이 부담합니다.", yPit + 108, yPit + 108 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("3. 상한액 초과금: 본인부담액 상한제에 따라 같은 의료기관에서 연간 500만원 (2015년부터는 「국민건강보험법 시행령」", yPit + 110, yPit + 110 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   별표 3 제2호에 따라 산정한 본인부담상한액의 최고 금액,환자가 내는 보험료 등에 따라 다를 수 있음) ", yPit + 112, yPit + 112 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   이상 본인부담금이 발생한 경우 공단이 부담하는 초과분 중 사전 정산하는 금액을 말합니다", yPit + 114, yPit + 114 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("  ※ 전액 본인부담 및 「국민건강보험법」제41조의4에 따른 요양급여의 본인부담금 등은 본인부담상한액", yPit + 116, yPit + 116 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("     산정시 제외합니다.", yPit + 118, yPit + 118 + 2, xPit + 2, xPit + 76, "L", , , , -1, , 0.45)

        _drawPrinter.myCelText_ForVB("4. `질병군 포괄수가`란 「국민건강보험법 시행령」 제21조제3항제2호 및 「국민건강보험 요양급여의 기준에 관한 규칙」", yPit + 120, yPit + 120 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   제8조제3항에 따라 보건복지부장관이 고시한 질병군 입원진료에 대하여 해당 입원진료와 관련되는 여러 의료행위를", yPit + 122, yPit + 122 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   하나의 행위로 정하여 요양급여비용을 결정한 것을 말합니다. 다만, 해당 질병군의 입원진료와 관련되는 의료행위라도", yPit + 124, yPit + 124 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   비급여대상이나 이송처치료 등 포괄수가에서 제외되는 항목은 위 표의 기본항목 및 선택항목란에 합산하여 표기됩니다.", yPit + 126, yPit + 126 + 2, xPit + 2, xPit + 69, "L", , , , -1, , 0.45)

        ' This vertical rule at column 69, from row 88 to row 128, separates the two note columns.
        _drawPrinter.myDrawBox(xPit + 69, yPit + 88, xPit + 69, yPit + 128)

        ' 6 point applies to the right-hand notes, drawn from row 90 to row 122 in columns 69–99.
        ' The second identical Font call keeps the footer at that size as well.
        _drawPrinter.Font("돋움체", 6)
        _drawPrinter.myCelText_ForVB("1. 이 계산서ㆍ영수증에 대한 세부내용은", yPit + 90, yPit + 90 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   요양기관에 요구하여 제공받을 수 있습니다.", yPit + 92, yPit + 92 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("2. 「국민건강보험법」 제48조 또는 「의료급여법」", yPit + 94, yPit + 94 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   제11조의3에 따라 환자가 전액 부담한 비용과 ", yPit + 96, yPit + 96 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   비급여로 부담한 비용의 타당성 여부를 ", yPit + 98, yPit + 98 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   건강보험심사평가원(☏1644-2000, ", yPit + 100, yPit + 100 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   홈페이지: www.hira.or.kr)에", yPit + 102, yPit + 102 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   확인 요청하실 수 있습니다.", yPit + 104, yPit + 104 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("3. 계산서ㆍ영수증은 「소득세법」에 따른", yPit + 106, yPit + 106 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   의료비 공제신청 또는「조세특례제한법」에 따른 ", yPit + 108, yPit + 108 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   현금영수증 공제신청(현금영수증 승인번호가 적힌 경우만", yPit + 110, yPit + 110 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   해당합니다)에 사용할 수 있습니다.", yPit + 112, yPit + 112 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   다만, 지출증빙용으로 발급된 `현금영수증(지출증빙)`은", yPit + 114, yPit + 114 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   공제신청에사용할 수 없습니다. ", yPit + 116, yPit + 116 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("   (현금영수증 문의 126,", yPit + 118, yPit + 118 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)
        _drawPrinter.myCelText_ForVB("    인터넷 홈페이지: http://현금영수증.kr)", yPit + 120, yPit + 120 + 2, xPit + 69, xPit + 99, "L", , , , -1, , 0.45)

        _drawPrinter.Font("돋움체", 6)
        _drawPrinter.myDrawBox(xPit + 2, yPit + 128, xPit + 99, yPit + 128)
        ' The footer note spans the full width in the last row, rows 128–130, ending on the
        ' frame's bottom edge at row 130.
        _drawPrinter.myCelText_ForVB("주(註): 진료항목 중 선택항목은 요양기관의 특성에 따라 추가 또는 생략할 수 있습니다. 야간(공휴일) 진료시 진료비가 가산될 수 있습니다.", yPit + 128, yPit + 128 + 2, xPit + 2, xPit + 99, "L", , , , -1, , 0.45)

    End Sub

End Module

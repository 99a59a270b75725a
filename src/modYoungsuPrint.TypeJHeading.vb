' Draws the fixed frame of a medical bill and receipt form: the title, rule lines, row and column
' captions, the payment summary panel, the business information block and the explanatory notes.
' Every position is an offset from the origin passed in as X and Y. Variant labels are chosen from
' the shared _printRecord, from WSREC settings and from yongsuType. Only labels, lines and an
' optional logo are drawn here; no amounts are written. Each text call uses whatever font the
' latest Font call selected, so the order of the Font calls matters.
Option Strict Off
Option Explicit On

Imports pelnodexCalculateStructure.pelnodexGlobal
Imports pelnodexCalculateStructure.pelnodexBill
Imports pelnodexCalculateStructure.pelnodexBillYoungsu
Imports pelnodexCalculateStructure.pelnodexBillYKP
Imports pelnodexCalculateStructure.pelnodexBillK0
Imports pelnodexCalculateStructure.modYoungsuPrint
Imports pelnodexCalculateStructure.modBill
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Imaging
Imports DevExpress.Data.Helpers

Imports pelnodexCalculateStructure
Imports pelnodexModCommon
Imports ConvenientLib

Partial Module modYoungsuPrint
    ''' <summary>
    ''' In each myText_ForVB call, the first pair of coordinates is the vertical band and the second
    ''' pair is the horizontal band, as the matching myDrawBox rules show. For example, with X=10
    ''' and Y=20 the patient-number caption fills Y 28..30 and X 12..30. A myDrawBox call with equal
    ''' X or equal Y values acts as a single rule line.
    ''' </summary>
    Private Sub printHeadingTypeJ(ByVal dPrt As pelnodexDrawPrint.clsDrawPrint, ByVal X As Integer, ByVal Y As Integer)
        Dim sHead As String

        ' Selects the title text from the examTitle flag: the health-checkup receipt title when it
        ' is set, otherwise the bill and receipt title.
        sHead = If(_printRecord.examTitle, "건강검진 영수증", "진료비 계산서·영수증")

        ' The logo is drawn only when the record says one exists, so imgLogo is never passed when
        ' logoExist is false.
        If _printRecord.logoExist Then
            ' Places the logo in a 7 by 7 square at X+92..X+99 and Y+93..Y+100. This square
            ' overlaps the business block and the seal mark drawn at X+94..X+99, Y+96..Y+98.
            dPrt.myDrawPic(_printRecord.imgLogo, X + 92, Y + 93, X + 92 + 7, Y + 93 + 7, 0, 0, 0, 0) '로고
        End If

        dPrt.Font("돋움체", 12, FontStyle.Bold, , 1)

        '수납처리시 납부용,재발행 인쇄
        If _printRecord.napbuChecked Then dPrt.myText_ForVB("< 납 부 용 >", Y + 1, Y + 3, X + 2, X + 23 + 2, , , , , , , 0.45)
        ' The payment-copy and reprint marks share the same horizontal band but use different
        ' vertical bands (Y+1..3 and Y+3..5), so both can print together without overlapping.
        If _printRecord.rePrint Then dPrt.myText_ForVB("재발행", Y + 3, Y + 5, X + 2, X + 23 + 2, , , , , , , 0.45)

        dPrt.Font("돋움체", 8, FontStyle.Regular, , 1)
        dPrt.myText_ForVB("[별지 제6호서식]", Y + 5, Y + 8, X + 2, X + 14 + 2, , , , , , , 0.45)

        dPrt.Font("돋움체", 14, FontStyle.Bold, , 1)
        ' The inpatient/outpatient checkbox caption and the title below it are drawn in the same
        ' 14-point bold font in the same vertical band.
        dPrt.myText_ForVB("□외래□입원(□퇴원·□중간)", Y + 4, Y + 8, X + 14 + 2, X + 76 + 2, , , , , , , 0.45)
        dPrt.myText_ForVB(sHead, Y + 4, Y + 8, X + 50 + 2, X + 80 + 2, , , , , , , 0.45)

        dPrt.Font("돋움체", 9, FontStyle.Regular, , 1)
        ' The outer frame runs from Y+8 down to Y+134, so it encloses everything through the
        ' footnote drawn last.
        dPrt.myDrawBox(X + 2, Y + 8, X + 97 + 2, Y + 134)  ' 진료비계신서 box
        dPrt.myText_ForVB("환자등록번호", Y + 8, Y + 10, X + 2, X + 18 + 2, "C", , , , , , 0.45)  '3줄 
        ' This vertical rule at X+20 separates the caption column from the value columns. It runs
        ' down to Y+94, through the institution-type row.
        dPrt.myDrawBox(X + 20, Y + 8, X + 20, Y + 94)
        dPrt.myText_ForVB("환자성명", Y + 8, Y + 10, X + 20, X + 39 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 41, Y + 8, X + 41, Y + 16) '세로
        dPrt.myText_ForVB("진료기간", Y + 8, Y + 10, X + 41, X + 64 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("야간(공휴일)진료", Y + 8, Y + 10, X + 66, X + 97 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("□ 야간", Y + 10, Y + 12, X + 69, X + 77 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("□ 공휴일", Y + 10, Y + 12, X + 79, X + 97 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 66, Y + 8, X + 66, Y + 16)

        dPrt.myText_ForVB("진료과목", Y + 12, Y + 14, X + 2, X + 18 + 2, "C", , , , , , 0.45) '4줄 
        dPrt.myText_ForVB("질병군(DRG)번호", Y + 12, Y + 14, X + 20, X + 39 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("병   실", Y + 12, Y + 14, X + 41, X + 52 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 54, Y + 12, X + 54, Y + 16)
        dPrt.myText_ForVB("환자구분", Y + 12, Y + 14, X + 54, X + 64 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("영수증번호(연월 일련번호)", Y + 12, Y + 14, X + 66, X + 97 + 2, "C", , , , , , 0.45)

        ' These four horizontal rules at 2-unit spacing close the two header caption rows and
        ' their value rows (Y+8..Y+16). They span the full width X+2..X+99.
        dPrt.myDrawBox(X + 2, Y + 10, X + 97 + 2, Y + 10)
        dPrt.myDrawBox(X + 2, Y + 12, X + 97 + 2, Y + 12)
        dPrt.myDrawBox(X + 2, Y + 14, X + 97 + 2, Y + 14)
        dPrt.myDrawBox(X + 2, Y + 16, X + 97 + 2, Y + 16)

        '여기서부터는 표
        dPrt.myText_ForVB("항      목", Y + 16, Y + 22, X + 2, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("급    여", Y + 16, Y + 18, X + 20, X + 48 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 20, Y + 18, X + 69, Y + 18)
        dPrt.myText_ForVB("일부 본인부담", Y + 18, Y + 20, X + 20, X + 39 + 2, "C", , , , , , 0.45)
        dPrt.Font("돋움체", 8, FontStyle.Regular, , 1)
        dPrt.myText_ForVB("본인부담금①", Y + 20, Y + 22, X + 20, X + 28 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("공단부담금②", Y + 20, Y + 22, X + 30, X + 39 + 2, "C", , , , , , 0.45)
        ' Charge columns in the item grid: X+20..30 is ①, X+30..41 is ②, X+41..50 is ③, X+50..59
        ' is ④ and X+59..69 is ⑤. The summary panel fills X+69..X+99.
        dPrt.myDrawBox(X + 30, Y + 20, X + 30, Y + 92) '세로
        dPrt.myDrawBox(X + 41, Y + 18, X + 41, Y + 92)

        dPrt.Font("돋움체", 9, FontStyle.Regular, , 1)
        dPrt.myText_ForVB("전액본인", Y + 18, Y + 20, X + 41, X + 48 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("부담③", Y + 20, Y + 22, X + 41, X + 48 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 50, Y + 16, X + 50, Y + 92)  '세로
        dPrt.myText_ForVB("비급여", Y + 16, Y + 18, X + 50, X + 67 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("선택", Y + 18, Y + 20, X + 50, X + 57 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("진료료④", Y + 20, Y + 22, X + 50, X + 57 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 59, Y + 18, X + 59, Y + 92)
        dPrt.myText_ForVB("선택진료", Y + 18, Y + 20, X + 59, X + 67 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("료 외⑤", Y + 20, Y + 22, X + 59, X + 67 + 2, "C", , , , , , 0.45)
        ' The rule at X+69 stops at Y+90; the segment from Y+90 to Y+92 is drawn separately
        ' further down.
        dPrt.myDrawBox(X + 69, Y + 16, X + 69, Y + 90)

        dPrt.myDrawBox(X + 20, Y + 20, X + 41, Y + 20) '가로
        dPrt.myDrawBox(X + 2, Y + 22, X + 69, Y + 22)

        ' The rule at X+4 sets off a narrow caption strip (X+2..X+4). Single characters are
        ' stacked in this strip to form the vertical group captions. The rule ends at Y+78, where
        ' the full-width summary rows begin.
        dPrt.myDrawBox(X + 4, Y + 22, X + 4, Y + 78)

        dPrt.myText_ForVB("금액산정내역", Y + 16, Y + 18, X + 69, X + 97 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 18, X + 97 + 2, Y + 18)
        dPrt.myText_ForVB("⑦진료비 총액", Y + 18, Y + 20, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("(①+②+③+④+⑤)", Y + 20, Y + 22, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 22, X + 97 + 2, Y + 22)

        ' This rule at X+86 splits the panel into a caption part (X+69..86) and a value part
        ' (X+86..99). It runs only down to Y+62, because the lower panel rows split at X+75
        ' instead.
        dPrt.myDrawBox(X + 86, Y + 18, X + 86, Y + 62)

        dPrt.myText_ForVB("진  찰  료", Y + 22, Y + 24, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        ' The item grid and the summary panel have their own row spacing. Each grid rule therefore
        ' stops at X+69, and each panel rule starts at X+69, so the two sets of rows don't cut
        ' across each other.
        dPrt.myDrawBox(X + 4, Y + 24, X + 69, Y + 24)

        dPrt.myText_ForVB("⑧환자부담 총액", Y + 22, Y + 24, X + 69, X + 84 + 2, "C", , , , , , 0.45)

        dPrt.myText_ForVB("(①-⑥)+③+④+⑤", Y + 24, Y + 26, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 26, X + 97 + 2, Y + 26)

        dPrt.myText_ForVB("입원료", Y + 24, Y + 30, X + 4, X + 10 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("1인실", Y + 24, Y + 26, X + 12, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("2·3인실", Y + 26, Y + 28, X + 12, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("4인실이상", Y + 28, Y + 30, X + 12, X + 18 + 2, "C", , , , , , 0.45)
        ' Room-charge captions use a second split at X+12: a three-row group label on the left,
        ' with one sub-row each for single, two-or-three-bed and four-or-more-bed rooms.
        dPrt.myDrawBox(X + 12, Y + 24, X + 12, Y + 30) '세로 (입원료)
        dPrt.myDrawBox(X + 12, Y + 26, X + 69, Y + 26)
        dPrt.myDrawBox(X + 12, Y + 28, X + 69, Y + 28)
        dPrt.myDrawBox(X + 4, Y + 30, X + 69, Y + 30)
        dPrt.myText_ForVB("장애의료비/생활유지비", Y + 26, Y + 28, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 28, X + 97 + 2, Y + 28)

        dPrt.myText_ForVB("식      대", Y + 30, Y + 32, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 32, X + 69, Y + 32)

        ' Val reads only the leading numeric part of pregKumak. The specific support-fund caption
        ' appears only when that parses to a nonzero number; otherwise the generic caption is
        ' shown.
        If Val(_printRecord.pregKumak) <> 0 Then
            dPrt.myText_ForVB("산전지원금", Y + 28, Y + 30, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        Else
            dPrt.myText_ForVB("지원금", Y + 28, Y + 30, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        End If

        dPrt.myDrawBox(X + 69, Y + 30, X + 97 + 2, Y + 30)
        dPrt.myText_ForVB("⑨이미 납부한 금액", Y + 30, Y + 32, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 32, X + 97 + 2, Y + 32)

        ' The single characters drawn at X+2..X+4 down this strip (Y+32, 36, 41, 46) spell out the
        ' first vertical group caption. A second group follows from Y+61.
        dPrt.myText_ForVB("기", Y + 32, Y + 34, X + 2, X + 2 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("투약 및", Y + 32, Y + 34, X + 4, X + 10 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("조제료", Y + 34, Y + 36, X + 4, X + 10 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("행위료", Y + 32, Y + 34, X + 12, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("약품비", Y + 34, Y + 36, X + 12, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 12, Y + 32, X + 12, Y + 36)
        dPrt.myDrawBox(X + 12, Y + 34, X + 69, Y + 34)

        dPrt.myDrawBox(X + 4, Y + 36, X + 69, Y + 36)

        dPrt.myText_ForVB("⑩납부할 금액(⑧-⑨)", Y + 32, Y + 34, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 34, X + 97 + 2, Y + 34)

        dPrt.myText_ForVB("본", Y + 36, Y + 38, X + 2, X + 2 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("주사료", Y + 36, Y + 40, X + 4, X + 10 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("행위료", Y + 36, Y + 38, X + 12, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("약품비", Y + 38, Y + 40, X + 12, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 12, Y + 36, X + 12, Y + 40)
        dPrt.myDrawBox(X + 12, Y + 38, X + 69, Y + 38)

        dPrt.myDrawBox(X + 4, Y + 40, X + 69, Y + 40)

        ' The paid-amount caption is split across three lines (Y+35, 37, 39) so it fits the narrow
        ' X+69..X+75 cell. That cell spans the four payment-method rows Y+34..Y+42.
        dPrt.myText_ForVB("⑪납", Y + 35, Y + 37, X + 69, X + 73 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("부한", Y + 37, Y + 39, X + 69, X + 73 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("금액", Y + 39, Y + 41, X + 69, X + 73 + 2, "C", , , , , , 0.45)

        dPrt.myText_ForVB("카드", Y + 34, Y + 36, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("현금영수증", Y + 36, Y + 38, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("현금", Y + 38, Y + 40, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("합계", Y + 40, Y + 42, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        ' The rule at X+75 divides the method captions from the paid-amount caption cell. It is
        ' limited to Y+34..Y+42 so it doesn't cut the rows above.
        dPrt.myDrawBox(X + 75, Y + 34, X + 75, Y + 42) '세로

        dPrt.myDrawBox(X + 75, Y + 36, X + 97 + 2, Y + 36)
        dPrt.myDrawBox(X + 75, Y + 38, X + 97 + 2, Y + 38)
        dPrt.myDrawBox(X + 75, Y + 40, X + 97 + 2, Y + 40)
        dPrt.myDrawBox(X + 69, Y + 42, X + 97 + 2, Y + 42)

        dPrt.myText_ForVB("마  취  료", Y + 40, Y + 42, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 42, X + 69, Y + 42)
        dPrt.myText_ForVB("⑫할인금액", Y + 42, Y + 44, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 44, X + 97 + 2, Y + 44)

        dPrt.myText_ForVB("처치및수술료", Y + 42, Y + 44, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 44, X + 69, Y + 44)

        dPrt.myText_ForVB("항", Y + 41, Y + 43, X + 2, X + 2 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("검  사  료", Y + 44, Y + 46, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 46, X + 69, Y + 46)
        dPrt.myText_ForVB("⑬미수금액", Y + 44, Y + 46, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 46, X + 97 + 2, Y + 46)

        dPrt.myText_ForVB("영상진단료", Y + 46, Y + 48, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 48, X + 69, Y + 48)

        dPrt.myText_ForVB("목", Y + 46, Y + 48, X + 2, X + 2 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("납부하지 않은 금액", Y + 46, Y + 48, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("(⑩-⑪-⑫-⑬)", Y + 48, Y + 50, X + 69, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 50, X + 97 + 2, Y + 50)

        dPrt.myText_ForVB("방사선치료료", Y + 48, Y + 50, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 50, X + 69, Y + 50)

        ' The cash-receipt block covers Y+50..Y+56, with three sub-rows: usage, identity number
        ' and approval number.
        dPrt.myText_ForVB("현금", Y + 51, Y + 53, X + 69, X + 73 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("영수증", Y + 53, Y + 55, X + 69, X + 73 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("용도", Y + 50, Y + 52, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("신분확인번호", Y + 52, Y + 54, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("현금승인번호", Y + 54, Y + 56, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        ' This rule at X+75 runs through both the cash-receipt block and the card-approval block
        ' (Y+50..Y+62).
        dPrt.myDrawBox(X + 75, Y + 50, X + 75, Y + 62)
        dPrt.myDrawBox(X + 75, Y + 52, X + 97 + 2, Y + 52)
        dPrt.myDrawBox(X + 75, Y + 54, X + 97 + 2, Y + 54)
        dPrt.myDrawBox(X + 69, Y + 56, X + 97 + 2, Y + 56)

        dPrt.myText_ForVB("치료재료대", Y + 50, Y + 52, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 52, X + 69, Y + 52)

        dPrt.myText_ForVB("재활및물리치료료", Y + 52, Y + 54, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 54, X + 69, Y + 54)
        dPrt.myText_ForVB("정신요법료", Y + 54, Y + 56, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 56, X + 69, Y + 56)

        dPrt.myText_ForVB("카드", Y + 56, Y + 58, X + 69, X + 73 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("승인", Y + 58, Y + 60, X + 69, X + 73 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("내역", Y + 60, Y + 62, X + 69, X + 73 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("카드사", Y + 56, Y + 58, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("카드번호", Y + 58, Y + 60, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("승인번호", Y + 60, Y + 62, X + 75, X + 84 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 75, Y + 58, X + 97 + 2, Y + 58)
        dPrt.myDrawBox(X + 75, Y + 60, X + 97 + 2, Y + 60)

        dPrt.myDrawBox(X + 69, Y + 62, X + 97 + 2, Y + 62)
        ' The font drops to 8 point only for this long caption and returns to 9 right after.
        ' Without that reset, every later caption would print smaller.
        dPrt.Font("돋움체", 8, FontStyle.Regular, , 1)
        dPrt.myText_ForVB("전혈및혈액성분제제료", Y + 56, Y + 58, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        ' Unlike the rules around it, this one starts at X+2. It crosses the caption strip and
        ' separates the first vertical group from the second.
        dPrt.myDrawBox(X + 2, Y + 58, X + 69, Y + 58)
        dPrt.Font("돋움체", 9, FontStyle.Regular, , 1)
        dPrt.myText_ForVB("CT 진단료", Y + 58, Y + 60, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 60, X + 69, Y + 60)
        dPrt.myText_ForVB("MRI 진단료", Y + 60, Y + 62, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 62, X + 69, Y + 62)
        dPrt.myText_ForVB("선", Y + 61, Y + 63, X + 2, X + 4, "C", , , , , , 0.45)
        dPrt.myText_ForVB("PET 진단료", Y + 62, Y + 64, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 64, X + 69, Y + 64)
        ' The free-use note is left-aligned across the whole panel width, in the panel row at
        ' Y+62..Y+64.
        dPrt.myText_ForVB("* 요양기관 임의의 활용공간", Y + 62, Y + 64, X + 69, X + 97 + 2, "L", , , , , , 0.45)

        dPrt.myText_ForVB("초음파진단료", Y + 64, Y + 66, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 66, X + 69, Y + 66)

        dPrt.myText_ForVB("택", Y + 65, Y + 67, X + 2, X + 4, "C", , , , , , 0.45)
        dPrt.myText_ForVB("보철·교정료", Y + 66, Y + 68, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 68, X + 69, Y + 68)
        dPrt.myText_ForVB("기     타", Y + 68, Y + 70, X + 4, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 4, Y + 70, X + 69, Y + 70)
        dPrt.myText_ForVB("항", Y + 69, Y + 71, X + 2, X + 4, "C", , , , , , 0.45)

        ' When either setting equals "Y", ignoring case, the same fixed-fee caption is drawn. When
        ' neither does, the row has no caption, but the rule at Y+72 is still drawn.
        If UCase(WSREC.Setup238) = "Y" Then
            dPrt.myText_ForVB("정 액 수 가", Y + 70, Y + 72, X + 4, X + 18 + 2, "C", , , , , , 0.45) '2021-04-12
        ElseIf UCase(WSREC.Setup104) = "Y" Then     '2021-08-24
            dPrt.myText_ForVB("정 액 수 가", Y + 70, Y + 72, X + 4, X + 18 + 2, "C", , , , , , 0.45) '2021-04-12
        End If

        dPrt.myDrawBox(X + 4, Y + 72, X + 69, Y + 72)
        dPrt.myText_ForVB("목", Y + 73, Y + 75, X + 2, X + 4, "C", , , , , , 0.45)

        ' The three extra item captions (Y+72..Y+78) appear only when yongsuType is 4. The rules
        ' under them are drawn in every case, so the rows stay as blank lines otherwise.
        If yongsuType = 4 Then '한방
            dPrt.myText_ForVB("한방시술료", Y + 72, Y + 74, X + 4, X + 18 + 2, "C", , , , , , 0.45) '2021-04-12
            dPrt.myText_ForVB("한방물리요법료", Y + 74, Y + 76, X + 4, X + 18 + 2, "C", , , , , , 0.45) '2021-04-12
            dPrt.myText_ForVB("한약(첩약)", Y + 76, Y + 78, X + 4, X + 18 + 2, "C", , , , , , 0.45) '2021-04-12
        End If

        dPrt.myDrawBox(X + 4, Y + 74, X + 69, Y + 74)
        dPrt.myDrawBox(X + 4, Y + 76, X + 69, Y + 76)

        ' From Y+78 down, each rule starts at X+2 because these summary rows have no vertical
        ' caption strip. Their captions use the whole X+2..X+20 width.
        dPrt.myDrawBox(X + 2, Y + 78, X + 69, Y + 78)
        ' This caption starts at X+1, one unit left of the frame edge, which gives the long
        ' statute name a little more room.
        dPrt.myText_ForVB("「국민건강보험법」제41조의4에 따른 요양급여", Y + 78, Y + 80, X + 1, X + 18 + 2, "C", , , , , , 0.45)

        dPrt.myDrawBox(X + 2, Y + 80, X + 69, Y + 80)
        dPrt.myText_ForVB("65세 이상 등 정액", Y + 80, Y + 82, X + 2, X + 18 + 2, "C", , , , , , 0.45)

        dPrt.myDrawBox(X + 2, Y + 82, X + 69, Y + 82)
        dPrt.myText_ForVB("정액수가(장기요양)", Y + 82, Y + 84, X + 2, X + 18 + 2, "C", , , , , , 0.45)

        dPrt.myDrawBox(X + 2, Y + 84, X + 69, Y + 84)
        dPrt.myText_ForVB("정액수가(완화의료)", Y + 84, Y + 86, X + 2, X + 18 + 2, "C", , , , , , 0.45)

        dPrt.myDrawBox(X + 2, Y + 86, X + 69, Y + 86)
        dPrt.myText_ForVB("질병군 포괄수가", Y + 86, Y + 88, X + 2, X + 18 + 2, "C", , , , , , 0.45)

        dPrt.myDrawBox(X + 2, Y + 88, X + 69, Y + 88)

        ' The total row uses 10 point, and the font returns to 9 right after so the following rows
        ' keep the normal size.
        dPrt.Font("돋움체", 10, FontStyle.Regular, , 1)
        dPrt.myText_ForVB("합  계", Y + 88, Y + 90, X + 2, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.Font("돋움체", 9, FontStyle.Regular, , 1)
        ' Both the Y+90 rule and the Y+92 rule span the full width, closing the grid and the panel
        ' together.
        dPrt.myDrawBox(X + 2, Y + 90, X + 97 + 2, Y + 90)

        dPrt.myText_ForVB("상한액 초과금⑥", Y + 90, Y + 92, X + 2, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 2, Y + 92, X + 97 + 2, Y + 92)
        dPrt.myDrawBox(X + 69, Y + 90, X + 69, Y + 92) '세로
        dPrt.myText_ForVB("선택진료 신청", Y + 90, Y + 92, X + 69, X + 78 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 80, Y + 90, X + 80, Y + 92)

        dPrt.myText_ForVB("[  ] 유", Y + 90, Y + 92, X + 81, X + 87 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("[  ] 무", Y + 90, Y + 92, X + 89, X + 95 + 2, "C", , , , , , 0.45)

        ' The institution-type options are left-aligned in separate horizontal bands along the
        ' Y+92..Y+94 row, each with an empty bracket to be marked.
        dPrt.myText_ForVB("요양기관 종류", Y + 92, Y + 94, X + 2, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("[  ] 의원급·보건기관", Y + 92, Y + 94, X + 20, X + 40, "L", , , , , , 0.45)
        dPrt.myText_ForVB("[  ] 병원급", Y + 92, Y + 94, X + 42, X + 53, "L", , , , , , 0.45)
        dPrt.myText_ForVB("[  ] 종합병원", Y + 92, Y + 94, X + 55, X + 70, "L", , , , , , 0.45)
        dPrt.myText_ForVB("[  ] 상급종합병원", Y + 92, Y + 94, X + 70, X + 97 + 2, "L", , , , , , 0.45)

        dPrt.myDrawBox(X + 2, Y + 94, X + 97 + 2, Y + 94)
        ' The business block has two rows (Y+94..96 and Y+96..98). Short vertical rules in each
        ' row set apart the caption cells and the value cells.
        dPrt.myText_ForVB("사업자등록번호", Y + 94, Y + 96, X + 2, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 2, Y + 96, X + 97 + 2, Y + 96)

        dPrt.myText_ForVB("상 호", Y + 94, Y + 96, X + 36, X + 39 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 36, Y + 94, X + 36, Y + 96) '세로
        dPrt.myDrawBox(X + 41, Y + 94, X + 41, Y + 96) '세로

        dPrt.myText_ForVB("전화번호", Y + 94, Y + 96, X + 69, X + 80 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 94, X + 69, Y + 96) '세로
        dPrt.myDrawBox(X + 82, Y + 94, X + 82, Y + 96) '세로

        dPrt.myText_ForVB("사업장 소재지", Y + 96, Y + 98, X + 2, X + 18 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 2, Y + 98, X + 97 + 2, Y + 98)

        dPrt.myText_ForVB("대 표 자", Y + 96, Y + 98, X + 69, X + 80 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 69, Y + 96, X + 69, Y + 98) '세로
        dPrt.myDrawBox(X + 82, Y + 96, X + 82, Y + 98) '세로

        ' The seal mark sits at the right end of the representative row, in the area the logo
        ' square also covers.
        dPrt.myText_ForVB("(인)", Y + 96, Y + 98, X + 94, X + 97 + 2, "C", , , , , , 0.45)

        ' The date line is built from Space padding between the year, month and day captions. This
        ' leaves blank spaces for the digits, centered across the full width.
        dPrt.myText_ForVB(Space(4) + " 년   " + Space(2) + " 월    " + Space(2) + " 일", Y + 98, Y + 100, X + 2, X + 97 + 2, "C", , , , , , 0.45)

        dPrt.myDrawBox(X + 2, Y + 100, X + 97 + 2, Y + 100)
        ' The explanation headers split the width at X+64. The note columns below are instead
        ' divided at X+75.
        dPrt.myText_ForVB("항목별 설명", Y + 100, Y + 102, X + 2, X + 62 + 2, "C", , , , , , 0.45)
        dPrt.myText_ForVB("일반사항 안내", Y + 100, Y + 102, X + 62 + 2, X + 97 + 2, "C", , , , , , 0.45)
        dPrt.myDrawBox(X + 2, Y + 102, X + 97 + 2, Y + 102)

        ' The notes print in 5-point type. The font stays at this size through the whole left and
        ' right note columns until the footnote sets 6 point.
        dPrt.Font("돋움체", 5, FontStyle.Regular, , 1)

        dPrt.myText_ForVB("1.일부 본인부담: 일반적으로 다음과 같이 본인부담률을 적용하나, 요양기관 지역, 요양기관의 종별, 환자 자격, ", Y + 102, Y + 104, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 「국민건강보험법」제41조의4에 따른 요양급여 여부, 병실종류 등에 따라 달라질 수 있습니다.", Y + 103, Y + 106, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" - 외래 본인부담률: 요양기관 종별에 따라 30% ~ 60%(의료급여는 종별 및 급여기관 유형 등에 따라 0원 ~ 2500원, 0% ~ 15%) 등", Y + 104, Y + 108, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" - 입원 본인부담률: 20%(의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0% ~ 10%) 등", Y + 105, Y + 110, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" ※ 식대: 50%(의료급여는 20%), CTㆍMRIㆍPET: 외래 본인부담률(의료급여는 입원 본인부담률과 동일)", Y + 106, Y + 112, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 국민건강보험법」 제41조의4에 따른 요양급여(선별급여): 보건복지부장관이 고시한 항목별 본인부담률", Y + 107, Y + 114, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" ※ 상급종합병원 입원료 : 2인실 40%, 3인실 40%, 4인실 30% / 종합병원 입원료 : 2인실 40%, 3인실 30%", Y + 108, Y + 116, X + 2, X + 73 + 2, "L", , , , , , 0.45)

        dPrt.myText_ForVB("2.전액 본인부담:「국민건강보험법 시행규칙」 별표 6 또는 「의료급여법 시행규칙」 별표 1의2에 따라", Y + 110, Y + 118, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 적용되는 항목으로 건강보험(의료급여)에서 금액을 정하고 있으나 진료비 전액을 환자 본인이 부담합니다.", Y + 111, Y + 120, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB("3.상한액 초과금: 본인부담액 상한제에 따라 같은 의료기관에서 연간 500만원 (2015년부터는 「국민건강보험법 시행령」", Y + 113, Y + 122, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 별표 3 제2호에따라 산정한 본인부담상한액의 최고 금액,환자가 내는 보험료 등에 따라 다를 수 있음)", Y + 114, Y + 124, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 이상 본인부담금이 발생한 경우 공단이 부담하는 초과분 중 사전 정산하는 금액을 말합니다", Y + 115, Y + 126, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" ※ 전액 본인부담 및「국민건강보험법」제41조의4에 따른 요양급여의 본인부담금 등은 본인부담상한액 산정시 제외합니다.", Y + 116, Y + 128, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB("4.`질병군 포괄수가`란「국민건강보험법 시행령」제21조제3항제2호 및「국민건강보험 요양급여의 기준에 관한 규칙」", Y + 118, Y + 130, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 제8조제3항에 따라 보건복지부장관이 고시한 질병군 입원진료에 6대하여 해당 입원진료와 관련되는 여러 의료행위를", Y + 119, Y + 132, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 하나의 행위로 정하여 요양급여비용을 결정한 것을 말합니다. 다만, 해당 질병군의 입원진료와 관련되는 의료행위라도", Y + 122, Y + 132, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 비급여대상이나 이송처치료 등 포괄수가에서 제외되는 항목은 위 표의 기본항목 및 선택항목란에 합산하여 표기됩니다.", Y + 125, Y + 132, X + 2, X + 73 + 2, "L", , , , , , 0.45)
        ' The rule at X+75 runs from Y+100 to Y+132 and separates the item explanations (left)
        ' from the general guidance (right).
        dPrt.myDrawBox(X + 75, Y + 100, X + 75, Y + 132)

        ' The right-column guidance lines are left-aligned in consecutive 2-unit bands from Y+102
        ' down to Y+134.
        dPrt.myText_ForVB("1.이 계산서ㆍ영수증에 대한 세부내용은", Y + 102, Y + 104, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 요양기관에 요구하여 제공받을 수 있습니다.", Y + 104, Y + 106, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB("2.「국민건강보험법」제48조,「의료급여법」", Y + 106, Y + 108, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 제11조의3에 따라 환자가 전액 부담한 비용과 ", Y + 108, Y + 110, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 비급여로 부담한 비용의 타당성 여부를 ", Y + 110, Y + 112, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 건강보험심사평가원(☏1644-2000, ", Y + 112, Y + 114, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 홈페이지: www.hira.or.kr)에", Y + 114, Y + 116, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 확인 요청하실 수 있습니다.", Y + 116, Y + 118, X + 75, X + 98 + 2, "L", , , , , , 0.45)

        dPrt.myText_ForVB("3.계산서ㆍ영수증은「소득세법」에 따른", Y + 118, Y + 120, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 의료비공제신청 또는「조세특례제한법」에 따른", Y + 120, Y + 122, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 현금영수증 공제신청(현금영수증 승인번호가 적힌", Y + 122, Y + 124, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 경우만 해당합니다)에 사용할 수 있습니다.", Y + 124, Y + 126, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 다만,지출증빙용으로 발급된 `현금영수증(지출증빙)`은", Y + 124, Y + 128, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 공제신청에사용할 수 없습니다.", Y + 128, Y + 130, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" (현금영수증 문의 126,", Y + 130, Y + 132, X + 75, X + 98 + 2, "L", , , , , , 0.45)
        dPrt.myText_ForVB(" 인터넷 홈페이지:http://현금영수증.kr)", Y + 132, Y + 134, X + 75, X + 98 + 2, "L", , , , , , 0.45)

        ' The footnote uses 6 point. It is drawn after the rule at Y+132, inside the last band
        ' before the outer frame's bottom edge at Y+134.
        dPrt.Font("돋움체", 6, FontStyle.Regular, , 1)
        dPrt.myDrawBox(X + 2, Y + 132, X + 97 + 2, Y + 132)

        dPrt.myText_ForVB("주(註): 진료항목 중 선택항목은 요양기관의 특성에 따라 추가 또는 생략할 수 있습니다. 야간(공휴일) 진료시 진료비가 가산될 수 있습니다.", Y + 132, Y + 134, X + 2, X + 97 + 2, "L", , , , , , 0.45)
    End Sub

End Module

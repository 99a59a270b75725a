Imports System.Drawing.Drawing2D
Imports pelnodexModCommon

Partial Module modYoungsuPrint
    Private Sub printHeadingTypeL(dPrt As pelnodexDrawPrint.clsDrawPrint, ByVal X As Integer, ByVal Y As Integer)
        Dim examTitle As String = If(_printRecord.examTitle, "건강검진 영수증", "진료비 계산서·영수증")
        If _printRecord.logoExist Then
            Call dPrt.myDrawPic(_printRecord.imgLogo, X + 92, Y + 94, X + 99, Y + 101, 0, 0, 0, 0)
        End If

        dPrt.Font("돋움체", 12, FontStyle.Bold, GraphicsUnit.Point, 1)
        If _printRecord.napbuChecked Then dPrt.myText_ForVB("< 납 부 용 >", Y + 1, Y + 3, X + 2, X + 25, "L")
        If _printRecord.rePrint Then dPrt.myText_ForVB("재발행", Y + 3, Y + 5, X + 2, X + 25, "L")
        dPrt.Font("돋움체", 8, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.myText_ForVB("[별지 제6호서식]", Y + 5, Y + 8, X + 2, X + 16, "L")
        dPrt.Font("돋움체", 14, FontStyle.Bold, GraphicsUnit.Point, 1)
        dPrt.myText_ForVB($"□외래□입원(□퇴원·□중간)", Y + 4, Y + 8, X + 16, X + 78, "L")
        dPrt.myText_ForVB($"{examTitle }", Y + 4, Y + 8, X + 52, X + 82, "L")
        dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 8, X + 99, Y + 134)      'EDGE
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)
        dPrt.myText_ForVB("환자등록번호", Y + 8, Y + 10, X + 2, X + 20, "C")
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 20, Y + 8, X + 20, Y + 100)      '□
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)
        dPrt.myText_ForVB("환자성명", Y + 8, Y + 10, X + 20, X + 41, "C")
        dPrt.myDrawBox(X + 41, Y + 8, X + 41, Y + 16)       '□ 
        dPrt.myText_ForVB("진료기간", Y + 8, Y + 10, X + 41, X + 66, "C")
        dPrt.myText_ForVB("야간(공휴일)진료", Y + 8, Y + 10, X + 66, X + 99, "C")
        dPrt.myText_ForVB("□ 야간", Y + 10, Y + 12, X + 69, X + 79, "C")
        dPrt.myText_ForVB("□ 공휴일", Y + 10, Y + 12, X + 79, X + 99, "C")
        dPrt.myDrawBox(X + 66, Y + 8, X + 66, Y + 16)       '□ 
        dPrt.myText_ForVB("진료과목", Y + 12, Y + 14, X + 2, X + 20, "C")
        dPrt.myText_ForVB("질병군(DRG)번호", Y + 12, Y + 14, X + 20, X + 41, "C")
        dPrt.myText_ForVB("병   실", Y + 12, Y + 14, X + 41, X + 54, "C")
        dPrt.myDrawBox(X + 54, Y + 12, X + 54, Y + 16)      '□
        dPrt.myText_ForVB("환자구분", Y + 12, Y + 14, X + 54, X + 66, "C")
        dPrt.myText_ForVB("영수증번호(연월 일련번호)", Y + 12, Y + 14, X + 66, X + 99, "C")      '□ 
        dPrt.myDrawBox(X + 2, Y + 10, X + 99, Y + 10)       '_______ 
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 12, X + 99, Y + 12)       '_______
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 14, X + 99, Y + 14)       '_______
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 16, X + 99, Y + 16)       '_______
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)

        dPrt.myText_ForVB("항      목", Y + 16, Y + 22, X + 2, X + 20, "C")
        dPrt.myText_ForVB("급    여", Y + 16, Y + 18, X + 20, X + 57, "C")            '______  
        dPrt.myDrawBox(X + 20, Y + 18, X + 57, Y + 18)          '______ 

        dPrt.myText_ForVB("일부 본인부담", Y + 18, Y + 20, X + 20, X + 45, "C")        'xx________xx  
        dPrt.Font("돋움체", 8, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.myText_ForVB("본인부담금①", Y + 20, Y + 22, X + 20, X + 32, "C")
        dPrt.myText_ForVB("공단부담금②", Y + 20, Y + 22, X + 32, X + 45, "C")
        dPrt.myDrawBox(X + 32, Y + 20, X + 32, Y + 94)      '□
        dPrt.myDrawBox(X + 45, Y + 18, X + 45, Y + 92)      '______ 

        dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.myText_ForVB("전액본인", Y + 18, Y + 20, X + 45, X + 57, "C")             '______
        dPrt.myText_ForVB("부담③", Y + 20, Y + 22, X + 45, X + 57, "C")
        dPrt.myDrawBox(X + 57, Y + 16, X + 57, Y + 92)      '______ 

        dPrt.myText_ForVB("비급여④", Y + 16, Y + 22, X + 57, X + 69, "C")
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 69, Y + 16, X + 69, Y + 94)      '□
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)

        dPrt.myDrawBox(X + 20, Y + 20, X + 45, Y + 20)      '__XX__
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 22, X + 69, Y + 22) '_____
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 4, Y + 22, X + 4, Y + 80)      '□

        dPrt.myText_ForVB("금액산정내역", Y + 16, Y + 18, X + 69, X + 99, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 69, Y + 18, X + 99, Y + 18)      '______
        dPrt.myText_ForVB("⑥진료비 총액", Y + 18, Y + 20, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("(①+②+③+④)", Y + 20, Y + 22, X + 69, X + 86, "C")
        dPrt.myDrawBox(X + 69, Y + 22, X + 99, Y + 22)    '______
        dPrt.myDrawBox(X + 86, Y + 18, X + 86, Y + 66)
        dPrt.myText_ForVB("진  찰  료", Y + 22, Y + 24, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 24, X + 69, Y + 24)       '______
        dPrt.myText_ForVB("⑦공단부담 총액", Y + 22, Y + 24, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("(②+⑤)", Y + 24, Y + 26, X + 69, X + 86, "C")
        dPrt.myDrawBox(X + 69, Y + 26, X + 99, Y + 26)    '______

        dPrt.myText_ForVB("입원료", Y + 24, Y + 30, X + 4, X + 12, "C")
        dPrt.myText_ForVB("1인실", Y + 24, Y + 26, X + 12, X + 20, "C")
        dPrt.myText_ForVB("2·3인실", Y + 26, Y + 28, X + 12, X + 20, "C")
        dPrt.myText_ForVB("4인실이상", Y + 28, Y + 30, X + 12, X + 20, "C")
        dPrt.myDrawBox(X + 12, Y + 24, X + 12, Y + 30)       '□
        dPrt.myDrawBox(X + 12, Y + 26, X + 69, Y + 26)       '______
        dPrt.myDrawBox(X + 12, Y + 28, X + 69, Y + 28)       '______
        dPrt.myDrawBox(X + 4, Y + 30, X + 69, Y + 30)       '______
        dPrt.myText_ForVB("⑧환자부담 총액", Y + 26, Y + 28, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("(①-⑤)+③+④", Y + 28, Y + 30, X + 69, X + 86, "C")
        dPrt.myDrawBox(X + 69, Y + 30, X + 99, Y + 30)   '______

        dPrt.myText_ForVB("장애의료비/생활유지비", Y + 30, Y + 32, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 69, Y + 32, X + 99, Y + 32)      '______
        dPrt.myText_ForVB("식      대", Y + 30, Y + 32, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 32, X + 69, Y + 32)    '______ 

        If Val(_printRecord.pregKumak) <> 0 Then
            dPrt.myText_ForVB("산전지원금", Y + 32, Y + 34, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        Else
            dPrt.myText_ForVB("지원금", Y + 32, Y + 34, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        End If
        dPrt.myDrawBox(X + 69, Y + 34, X + 99, Y + 34)      '______

        dPrt.myText_ForVB("⑨이미 납부한 금액", Y + 34, Y + 36, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 69, Y + 36, X + 99, Y + 36)       '______

        dPrt.myText_ForVB("기", Y + 32, Y + 34, X + 2, X + 4, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("투약 및", Y + 32, Y + 34, X + 4, X + 12, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("조제료", Y + 34, Y + 36, X + 4, X + 12, "C", 0, 0, Nothing, 0, 0, 0.45)

        dPrt.myText_ForVB("행위료", Y + 32, Y + 34, X + 12, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("약품비", Y + 34, Y + 36, X + 12, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 12, Y + 32, X + 12, Y + 36)   '□
        dPrt.myDrawBox(X + 12, Y + 34, X + 69, Y + 34)       '______
        dPrt.myDrawBox(X + 4, Y + 36, X + 69, Y + 36)  '______

        dPrt.myText_ForVB("⑩납부할 금액(⑧-⑨)", Y + 36, Y + 38, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 69, Y + 38, X + 99, Y + 38)       '______
        dPrt.myText_ForVB("본", Y + 36, Y + 38, X + 2, X + 4, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("주사료", Y + 36, Y + 40, X + 4, X + 12, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("행위료", Y + 36, Y + 38, X + 12, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("약품비", Y + 38, Y + 40, X + 12, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 12, Y + 36, X + 12, Y + 40)       '□
        dPrt.myDrawBox(X + 12, Y + 38, X + 69, Y + 38)       '______
        dPrt.myDrawBox(X + 4, Y + 40, X + 69, Y + 40) '______

        dPrt.myText_ForVB("⑪납", Y + 39, Y + 41, X + 69, X + 75, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("부한", Y + 41, Y + 43, X + 69, X + 75, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("금액", Y + 43, Y + 45, X + 69, X + 75, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("카드", Y + 38, Y + 40, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)        'TYPE_L.
        dPrt.myText_ForVB("현금영수증", Y + 40, Y + 42, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)        'TYPE_L.
        dPrt.myText_ForVB("현금", Y + 42, Y + 44, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)        'TYPE_L.
        dPrt.myText_ForVB("합계", Y + 44, Y + 46, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)        'TYPE_L.

        dPrt.myDrawBox(X + 75, Y + 38, X + 75, Y + 46)     '| | | |
        dPrt.myDrawBox(X + 75, Y + 40, X + 99, Y + 40)       '&&&&&&&
        dPrt.myDrawBox(X + 75, Y + 42, X + 99, Y + 42)       '&&&&&&&
        dPrt.myDrawBox(X + 75, Y + 44, X + 99, Y + 44)       '&&&&&&&
        dPrt.myDrawBox(X + 69, Y + 46, X + 99, Y + 46)       '&&&&&&&

        dPrt.myText_ForVB("마  취  료", Y + 40, Y + 42, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 42, X + 69, Y + 42)   '______ 
        dPrt.myText_ForVB("⑫할인금액", Y + 46, Y + 48, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 69, Y + 48, X + 99, Y + 48)

        dPrt.myText_ForVB("처치및수술료", Y + 42, Y + 44, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 44, X + 69, Y + 44)      '______ 
        dPrt.myText_ForVB("항", Y + 41, Y + 43, X + 2, X + 4, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("검  사  료", Y + 44, Y + 46, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 46, X + 69, Y + 46)       '______ 
        dPrt.myText_ForVB("⑬미수금액", Y + 48, Y + 50, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 69, Y + 50, X + 99, Y + 50)

        dPrt.myText_ForVB("영상진단료", Y + 46, Y + 48, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 48, X + 69, Y + 48)      '______ 
        dPrt.myText_ForVB("목", Y + 46, Y + 48, X + 2, X + 4, "C", 0, 0, Nothing, 0, 0, 0.45)

        dPrt.myText_ForVB("납부하지 않은 금액", Y + 50, Y + 52, X + 69, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("(⑩-⑪-⑫-⑬)", Y + 52, Y + 54, X + 69, X + 86, "C")
        dPrt.myDrawBox(X + 69, Y + 54, X + 99, Y + 54)      '______
        dPrt.myText_ForVB("방사선치료료", Y + 48, Y + 50, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 50, X + 69, Y + 50)       '______

        dPrt.myText_ForVB("현금", Y + 55, Y + 57, X + 69, X + 75, "C", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("영수증", Y + 57, Y + 59, X + 69, X + 75, "C", 0, 0, Nothing, 0, 0, 0.45)  'TYPE_L.
        dPrt.myText_ForVB("용도", Y + 54, Y + 56, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)   'TYPE_L.
        dPrt.myText_ForVB("신분확인번호", Y + 56, Y + 58, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("현금승인번호", Y + 58, Y + 60, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)  'TYPE_L.

        dPrt.myDrawBox(X + 75, Y + 54, X + 75, Y + 66)     '| | | |
        dPrt.myDrawBox(X + 75, Y + 56, X + 99, Y + 56)       '&&&&&&&
        dPrt.myDrawBox(X + 75, Y + 58, X + 99, Y + 58)       '&&&&&&&
        dPrt.myDrawBox(X + 69, Y + 60, X + 99, Y + 60)    '&&&&&&&
        dPrt.myText_ForVB("치료재료대", Y + 50, Y + 52, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 52, X + 69, Y + 52)      '______ 
        dPrt.myText_ForVB("재활및물리치료료", Y + 52, Y + 54, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 54, X + 69, Y + 54)    '______ 
        dPrt.myText_ForVB("정신요법료", Y + 54, Y + 56, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 56, X + 69, Y + 56)       '______ 

        dPrt.myText_ForVB("카드", Y + 60, Y + 62, X + 69, X + 75, "C", 0, 0, Nothing, 0, 0, 0.45)  'TYPE_L. 
        dPrt.myText_ForVB("승인", Y + 62, Y + 64, X + 69, X + 75, "C", 0, 0, Nothing, 0, 0, 0.45)   'TYPE_L.
        dPrt.myText_ForVB("내역", Y + 64, Y + 66, X + 69, X + 75, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("카드사", Y + 60, Y + 62, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45)   'TYPE_L. 
        dPrt.myText_ForVB("카드번호", Y + 62, Y + 64, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("승인번호", Y + 64, Y + 66, X + 75, X + 86, "C", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myDrawBox(X + 75, Y + 62, X + 99, Y + 62)        'TYPE_L.
        dPrt.myDrawBox(X + 75, Y + 64, X + 99, Y + 64)
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)   '2003/08/28
        dPrt.myDrawBox(X + 69, Y + 66, X + 99, Y + 66)       '&&&&&& '2003/08/28
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)  '2003/08/28

        dPrt.Font("돋움체", 8, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.myText_ForVB("전혈및혈액성분제제료", Y + 56, Y + 58, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 58, X + 69, Y + 58)        '______ 
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)
        dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.myText_ForVB("CT 진단료", Y + 58, Y + 60, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 60, X + 69, Y + 60)       '______ 
        dPrt.myText_ForVB("MRI 진단료", Y + 60, Y + 62, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 62, X + 69, Y + 62)       '______ 
        dPrt.myText_ForVB("선", Y + 61, Y + 63, X + 2, X + 4, "C", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("PET 진단료", Y + 62, Y + 64, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 64, X + 69, Y + 64)       '______ 
        dPrt.myText_ForVB("* 요양기관 임의의 활용공간", Y + 66, Y + 68, X + 69, X + 99, "L", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("초음파진단료", Y + 64, Y + 66, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 66, X + 69, Y + 66)   '______ 

        dPrt.myText_ForVB("택", Y + 65, Y + 67, X + 2, X + 4, "C", 0, 0, Nothing, 0, 0, 0.45)      'TYPE_L.
        dPrt.myText_ForVB("보철·교정료", Y + 66, Y + 68, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 68, X + 69, Y + 68)   '______ 
        dPrt.myText_ForVB("제증명수수료", Y + 68, Y + 70, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 70, X + 69, Y + 70)     '______ 
        dPrt.myText_ForVB("기     타", Y + 70, Y + 72, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 4, Y + 72, X + 69, Y + 72)       '______ 

        dPrt.myText_ForVB("항", Y + 69, Y + 71, X + 2, X + 4, "C", 0, 0, Nothing, 0, 0, 0.45)       'TYPE_L.
        If UCase(WSREC.Setup238) = "Y" Or UCase(WSREC.Setup104) = "Y" Then
            dPrt.myText_ForVB("정 액 수 가", Y + 72, Y + 74, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        End If

        dPrt.myDrawBox(X + 4, Y + 74, X + 69, Y + 74)       '______ 
        dPrt.myText_ForVB("목", Y + 73, Y + 75, X + 2, X + 4, "C", 0, 0, Nothing, 0, 0, 0.45)       'TY.
        If yongsuType = 4 Then
            dPrt.myText_ForVB("한방시술료", Y + 74, Y + 76, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
            dPrt.myText_ForVB("한방물리요법료", Y + 76, Y + 78, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
            dPrt.myText_ForVB("한약(첩약)", Y + 78, Y + 80, X + 4, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        End If
        dPrt.myDrawBox(X + 4, Y + 76, X + 69, Y + 76)       '______ 
        dPrt.myDrawBox(X + 4, Y + 78, X + 69, Y + 78)       '______ 
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 80, X + 69, Y + 80)       '______
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)

        dPrt.myText_ForVB("선별급여", Y + 80, Y + 82, X + 1, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 82, X + 69, Y + 82)       '______
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)
        dPrt.myText_ForVB("65세 이상 등 정액", Y + 82, Y + 84, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)

        dPrt.myDrawBox(X + 2, Y + 84, X + 69, Y + 84)       '______
        dPrt.myText_ForVB("정액수가(요양병원)", Y + 84, Y + 86, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 2, Y + 86, X + 69, Y + 86)       '______
        dPrt.myText_ForVB("정액수가(완화의료)", Y + 86, Y + 88, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 2, Y + 88, X + 69, Y + 88)       '______
        dPrt.myText_ForVB("질병군 포괄수가", Y + 88, Y + 90, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 90, X + 69, Y + 90)       '______
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)

        dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.myText_ForVB("합  계", Y + 90, Y + 92, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 92, X + 69, Y + 92)     '▨▨▨▨▨▨▨▨▨▨▨▨▨▨
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)

        dPrt.myText_ForVB("상한액 초과금⑤", Y + 92, Y + 94, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)

        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 94, X + 99, Y + 94)     '▨▨▨▨▨▨▨▨▨▨▨▨▨▨
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 69, Y + 92, X + 69, Y + 94)     '  |    |

        dPrt.myText_ForVB("요양기관 종류", Y + 94, Y + 96, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("[  ] 의원급·보건기관", Y + 94, Y + 96, X + 20, X + 40, "L", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("[  ] 병원급", Y + 94, Y + 96, X + 42, X + 53, "L", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("[  ] 종합병원", Y + 94, Y + 96, X + 55, X + 70, "L", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.
        dPrt.myText_ForVB("[  ] 상급종합병원", Y + 94, Y + 96, X + 70, X + 99, "L", 0, 0, Nothing, 0, 0, 0.45) 'TYPE_L.

        dPrt.myDrawBox(X + 2, Y + 96, X + 99, Y + 96)     '▨▨▨▨▨▨▨▨▨▨▨▨▨▨

        dPrt.myText_ForVB("사업자등록번호", Y + 96, Y + 98, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 2, Y + 98, X + 99, Y + 98)   '▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨

        dPrt.myText_ForVB("상 호", Y + 96, Y + 98, X + 36, X + 41, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 36, Y + 96, X + 36, Y + 98)
        dPrt.myDrawBox(X + 41, Y + 96, X + 41, Y + 98)
        dPrt.myText_ForVB("전화번호", Y + 96, Y + 98, X + 69, X + 82, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 69, Y + 96, X + 69, Y + 98)
        dPrt.myDrawBox(X + 82, Y + 96, X + 82, Y + 98)

        dPrt.myText_ForVB("사업장 소재지", Y + 98, Y + 100, X + 2, X + 20, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 2, Y + 100, X + 99, Y + 100)

        dPrt.myText_ForVB("대 표 자", Y + 98, Y + 100, X + 69, X + 82, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 69, Y + 98, X + 69, Y + 100)
        dPrt.myDrawBox(X + 82, Y + 98, X + 82, Y + 100)
        dPrt.myText_ForVB("(인)", Y + 98, Y + 100, X + 94, X + 99, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB(Space(4) & " 년   " & Space(2) & " 월    " &
            Space(2) & " 일", Y + 100, Y + 102, X + 2, X + 99, "C", 0, 0, Nothing, 0, 0, 0.45)

        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 102, X + 99, Y + 102)   '▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)

        dPrt.myText_ForVB("항목별 설명", Y + 102, Y + 104, X + 2, X + 64, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("일반사항 안내", Y + 102, Y + 104, X + 64, X + 99, "C", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myDrawBox(X + 2, Y + 104, X + 99, Y + 104)

        dPrt.Font("돋움체", 6, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.myText_ForVB("1. 일부 본인부담: 일반적으로 다음과 같이 본인부담률을 적용하나, 요양기관 지역, 요양기관의 종별, 환자 자격,", Y + 100, Y + 110, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)

        dPrt.myText_ForVB("   선별급여(국민건강보험법」제41조의4에 따른 요양급여) 여부, 병실종류 등에 따라 달라질 수 있습니다.", Y + 101, Y + 111, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   - 외래 본인부담률: 요양기관 종별에 따라 30%~60%(의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0원~2500원, 0%~15%) 등", Y + 102, Y + 112, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   - 입원 본인부담률: 20%(의료급여는 수급권자 종별 및 의료급여기관 유형 등에 따라 0% ~ 10%) 등", Y + 103, Y + 113, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   ※ 식대: 50%(의료급여는 20%) / CTㆍMRIㆍPET: 외래 본인부담률(의료급여는 입원 본인부담률과 동일) / ", Y + 104, Y + 114, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("     선별급여(「국민건강보험법」 제41조의4에 따른 요양급여): 보건복지부장관이 고시한 항목별 본인부담률(50%, 80%, 90%)", Y + 105, Y + 115, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   ※ 상급종합병원 입원료: 2인실 50%, 3인실 40%, 4인실 30% / 병원급 의료기관(치과병원 제외) 입원료: 2인실 40%, 3인실 30%", Y + 106, Y + 116, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("2. 전액 본인부담: 「국민건강보험법 시행규칙」 별표 6 또는 「의료급여법 시행규칙」 별표 1의2에 따라 적용되는 항목으로", Y + 108, Y + 118, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   건강보험(의료급여)에서 금액을 정하고 있으나 진료비 전액을 환자 본인이 부담합니다.", Y + 109, Y + 119, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("3. 상한액 초과금:「국민건강보험법 시행령」 별표 3 제1호에 따른 본인부담상한액의 최고 금액을 초과하는 본인부담금이 발생한 경우", Y + 111, Y + 121, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   [단, 「의료법」 제3조제2항제3호라목에 따른 요양병원(「장애인복지법」 제58조제1항제4호에 따른 장애인 의료재활시설로서", Y + 112, Y + 122, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  「의료법」 제3조의2의 요건을 갖춘 의료기관인 요양병원은 제외)에입원한 기간이 같은 연도에 120일을 초과하는 경우는 제외],", Y + 113, Y + 123, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   공단이 부담하는 초과분 중 사전 정산하는 금액을 말합니다.", Y + 114, Y + 124, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   ※ 전액 본인부담 및 선별급여(「국민건강보험법」제41조의4에 따른 요양급여)의 본인부담금 등은 본인부담상한액 산정시 제외합니다.", Y + 115, Y + 125, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("4. `질병군 포괄수가`란 「국민건강보험법 시행령」 제21조제3항제2호 및 「국민건강보험 요양급여의 기준에 관한 규칙」", Y + 117, Y + 127, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   제8조제3항에 따라 보건복지부장관이 고시한 질병군 입원진료에 대하여 해당 입원진료와 관련되는 여러 의료행위를", Y + 118, Y + 128, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   하나의 행위로 정하여 요양급여비용을 결정한 것을 말합니다. 다만, 해당 질병군의 입원진료와 관련되는 의료행위라도", Y + 119, Y + 129, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   비급여대상이나 이송처치료 등 포괄수가에서 제외되는 항목은 위 표의 기본항목 및 선택항목란에 합산하여 표기됩니다.", Y + 120, Y + 130, X + 2, X + 69, "L", 0, 0, Nothing, 0, 0, 0.45)

        dPrt.myDrawBox(X + 69, Y + 102, X + 69, Y + 131)     ' 우측수직라인
        dPrt.myText_ForVB("1. 이 계산서ㆍ영수증에 대한 세부내용은 요양기관에", Y + 100, Y + 110, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   요구하여 제공받을 수 있습니다.", Y + 101, Y + 111, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("2.「국민건강보험법」제48조 또는 의료급여법」제11조의3에", Y + 103, Y + 113, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  따라 환자가 전액 부담한 비용과비급여로 부담한 비용의", Y + 104, Y + 114, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  타당성 여부를 건강보험심사평가원(☏1644-2000,", Y + 105, Y + 115, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  홈페이지: www.hira.or.kr)에 확인 요청하실 수 있습니다.", Y + 106, Y + 116, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("3. 계산서ㆍ영수증은「소득세법」에 따른 의료비 공제신청", Y + 108, Y + 118, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  또는「조세특례제한법」에 따른 현금영수증 공제신청", Y + 109, Y + 119, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  (현금영수증 승인번호가 적힌 경우만 해당)에", Y + 110, Y + 120, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  사용할 수 있습니다.", Y + 111, Y + 121, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  다만, 지출증빙용으로 발급된 `현금영수증(지출증빙)`은 ", Y + 112, Y + 122, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  공제신청에 사용할 수 없습니다.", Y + 113, Y + 123, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("  (현금영수증 문의 126", Y + 114, Y + 124, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("   인터넷 홈페이지: http://현금영수증.kr)", Y + 115, Y + 125, X + 69, X + 100, "L", 0, 0, Nothing, 0, 0, 0.45)


        dPrt.Font("돋움체", 6, FontStyle.Regular, GraphicsUnit.Point, 1)
        dPrt.Pen(Nothing, 2, DashStyle.Solid, Nothing)
        dPrt.myDrawBox(X + 2, Y + 131, X + 99, Y + 131)    '▨▨▨▨▨▨▨▨▨▨▨▨▨▨
        dPrt.Pen(Nothing, 1, DashStyle.Solid, Nothing)
        dPrt.myText_ForVB("주(註): 1. 진료항목 중 선택항목은 요양기관의 특성에 따라 추가 또는 생략할 수 있으며, 야간(공휴일)진료시 진료비가 가산될 수 있습니다. ", Y + 131, Y + 133, X + 2, X + 99, "L", 0, 0, Nothing, 0, 0, 0.45)
        dPrt.myText_ForVB("        2. 환자가 「위기 임신 및 보호출산 지원과 아동 보호에 관한 특별법」 제2조제3호에 따른 비식별화된 가명을 부여받은 경우에는 환자의 성명 대신 가명을 기재할 수 있습니다.", Y + 132, Y + 134, X + 2, X + 99, "L", 0, 0, Nothing, 0, 0, 0.45)
    End Sub

End Module

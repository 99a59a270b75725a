' Holds the data for a printed billing statement and draws one form layout from it.
' yongsuPrintRecord carries the patient, amount, payment and hospital fields as ready-to-print
' strings, plus arrays of printSubRecord amount rows. Initialize should run before the record is
' filled because it sizes those arrays. hprintDataType4 reads the module-level _printRecord and
' places each field at offsets from X and Y through clsDrawPrint, changing the font before each
' group of text. Amount rows go through typeSubPrint, and the payment-detail block is drawn only
' when neither napbuChecked nor submitChecked is set.
Imports pelnodexDrawPrint
Imports pelnodexModCommon.modCommon

Partial Module modYoungsuPrint

    ''' <summary>
    ''' One row of amounts, handed whole to typeSubPrint together with the column edges it is drawn
    ''' between.
    ''' </summary>
    Structure printSubRecord
        Dim bonKumak As String
        Dim chungKumak As String
        Dim allKumak As String
        Dim bigupKumak As String
        Dim selectKumak As String
        ''' <summary>
        ''' Sets every field to an empty string. A new structure instance starts with Nothing in
        ''' each String field, not "".
        ''' </summary>
        Sub Initialize()
            bonKumak = ""
            chungKumak = ""
            allKumak = ""
            bigupKumak = ""
            selectKumak = ""
        End Sub
    End Structure

    ''' <summary>
    ''' A print record whose values are almost all preformatted strings, so the drawing code only
    ''' trims and places them and does no arithmetic.
    ''' </summary>
    Structure yongsuPrintRecord
        Dim rePrint As Boolean
        Dim napbuChecked As Boolean '입원청구서 인쇄
        Dim submitChecked As Boolean '입원제출서류 인쇄
        '인쇄교부번호 안내발행 문구 1~8구역
        Dim printMessage As String
        Dim Saup As String      '사업장
        Dim InsuranceType As String      '위임구분
        Dim Chart As String      '차트번호
        Dim TreatmentType As String      '유형
        Dim Suname As String      '환자성명
        Dim FromDate As String      '최초일
        Dim Lymd As String      '최종일
        Dim SubmitDate As String      '수납일자
        Dim Term As String      '일자
        Dim Gonghyu As String      '공휴일가산
        Dim kwaMyung As String      '진료과목
        Dim drgCode As String      '주치의코드
        Dim bsCode As String      '입퇴원이름
        Dim Jongbl As String      '1-상병,2-수술
        Dim yNumber As String      '청구번호
        Dim sunapGu As String      '수납구분
        Dim magamGu As String      '퇴원구분(완납/미납)
        Dim PaymentDate As String      '발행일자
        Dim yuhyungName As String      '유형
        Dim jongblName As String      '1-상병,2-수술
        Dim itGubun As String '건강보험심사원법개정(2018.06.20)
        ''' <summary>
        ''' Indexed by fixed slot numbers up to 36 in hprintDataType4, so the array must have at
        ''' least 37 elements before drawing.
        ''' </summary>
        Dim psubR() As printSubRecord
        Dim bohumR() As String
        Dim bigupR() As String
        Dim ChongKumak As String
        Dim chungKumak As String
        Dim bonKumak As String
        Dim JangKumak As String
        Dim jiwonKumak As String
        Dim pregKumak As String
        Dim sangKumak As String
        Dim kiTotal As String
        Dim yongsuKumak As String
        Dim cardKumak As String
        Dim CashYongKumak As String
        Dim cashKumak As String
        Dim sunapKumak As String
        Dim dcKumak As String
        Dim misuKumak As String
        Dim notKumak As String
        Dim cashYongGubun As String
        Dim sinbunNum As String
        Dim cashAuthNum As String
        Dim cardNm As String
        Dim cardNO As String
        Dim cardAuthNum As String
        Dim cardMonth As String

        ''' <summary>
        ''' Printed in parentheses after cardAuthNum when a card approval exists.
        ''' </summary>
        Dim cardMonthMessage As String
        Dim Chamgo As String
        ''' <summary>
        ''' hprintDataType4 reads indexes 0 through 8, so this array needs an upper bound of at
        ''' least 8 before drawing.
        ''' </summary>
        Dim Chamgos() As String

        Dim hosType As String
        Dim saupNO As String
        Dim hosName As String
        Dim HospitalPhone As String
        Dim hosJuso As String
        Dim HospitalRepresentative As String
        Dim logoExist As Boolean
        Dim imgLogo As Image
        Dim barcodeFile As String
        Dim imgBarcode As Image
        Dim barcodeNumber As String
        Dim yForm As String
        Dim yPages As Integer
        Dim yPrtDev As String
        Dim examTitle As Boolean
        Sub Initialize()
            rePrint = False
            napbuChecked = False
            submitChecked = False
            printMessage = ""
            Saup = ""
            InsuranceType = ""
            Chart = ""
            TreatmentType = ""
            Suname = ""
            FromDate = ""
            Lymd = ""
            SubmitDate = ""
            Term = ""
            Gonghyu = ""
            kwaMyung = ""
            drgCode = ""
            bsCode = ""
            Jongbl = ""
            yNumber = ""
            sunapGu = ""
            magamGu = ""
            PaymentDate = ""
            yuhyungName = ""
            jongblName = ""
            itGubun = ""
            ' Erase leaves the array as Nothing, so the Preserve that follows has nothing to keep.
            ' The result is a fresh array with indexes 0 to 36, and its printSubRecord elements
            ' are not passed through their own Initialize.
            Erase psubR
            ReDim Preserve psubR(36)
            Erase bohumR
            ' Gives indexes 0 to 28, the same size as bigupR.
            ReDim Preserve bohumR(28)
            Erase bigupR
            ReDim Preserve bigupR(28)
            ChongKumak = ""
            chungKumak = ""
            bonKumak = ""
            JangKumak = ""
            jiwonKumak = ""
            pregKumak = ""
            sangKumak = ""
            kiTotal = ""
            yongsuKumak = ""
            cardKumak = ""
            CashYongKumak = ""
            cashKumak = ""
            sunapKumak = ""
            dcKumak = ""
            misuKumak = ""
            notKumak = ""
            cashYongGubun = ""
            sinbunNum = ""
            cashAuthNum = ""
            cardNm = ""
            cardNO = ""
            cardAuthNum = ""
            cardMonth = ""
            cardMonthMessage = ""
            Chamgo = ""
            Erase Chamgos
            ' Leaves a single element, index 0. The caller must resize it before hprintDataType4
            ' reads indexes up to 8.
            ReDim Preserve Chamgos(0)
            hosType = ""
            saupNO = ""
            hosName = ""
            HospitalPhone = ""
            hosJuso = ""
            HospitalRepresentative = ""
            ' imgLogo and imgBarcode are not reset here, so an image assigned earlier survives
            ' Initialize. The barcode branch in hprintDataType4 tests only whether imgBarcode is
            ' Nothing.
            logoExist = False
            barcodeFile = ""
            barcodeNumber = ""
            yForm = ""
            yPages = 0
            yPrtDev = ""
            examTitle = False
        End Sub
    End Structure

    ''' <summary>
    ''' Draws the form from _printRecord. In each myText_ForVB call, the second and third arguments
    ''' give row bounds taken from Y, the fourth and fifth give column bounds taken from X, and the
    ''' sixth is the alignment ("L", "C" or "R"). The barcode area is the exception: its rows are
    ''' absolute (0 to 15, and 1 to 3 for text) rather than offsets from Y.
    ''' </summary>
    Private Sub hprintDataType4(dPrt As clsDrawPrint, X As Integer, Y As Integer)
        '특정기관별(11, 27번 양식)로고 바코드/일련번호 입력

        If _printRecord.imgBarcode IsNot Nothing Then
            ' When BaseListR.실손보험청구.CIcorpName is non-empty, the barcode is drawn narrower (X+85
            ' to X+99, starting at row 2) and no serial or issue-time text is printed. Otherwise
            ' it spans X+83 to X+99 from row 0, and the text follows if a barcode number exists.
            If BaseListR.실손보험청구.CIcorpName <> "" Then
                Call dPrt.myDrawPic(_printRecord.imgBarcode, X + 85, 2, X + 99, 15, 0, -20, 0, 0)

            Else
                Call dPrt.myDrawPic(_printRecord.imgBarcode, X + 83, 0, X + 99, 15, 0, -20, 0, 0)

                If _printRecord.barcodeNumber <> "" Then
                    dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)

                    dPrt.myText_ForVB("바코드일련번호 : ", 1, 3, X + 2, X + 20, "R", 0, 0, Nothing, 0, False, 0.45)
                    dPrt.myText_ForVB(_printRecord.barcodeNumber, 1, 3, X + 20, X + 38, "L", 0, 0, Nothing, 0, False, 0.45)
                    dPrt.myText_ForVB("발행일시 : ", 1, 3, X + 38, X + 51, "R", 0, 0, Nothing, 0, False, 0.45)
                    ' Takes up to 12 characters starting at position 8 of the barcode number and
                    ' converts them with Val. The format mask re-pads the digits to 12 with
                    ' leading zeros and inserts the separators, and "20" is then prefixed. If
                    ' those characters are not numeric, Val yields 0 and the mask prints all
                    ' zeros.
                    dPrt.myText_ForVB("20" & Format(Val(Mid(_printRecord.barcodeNumber, 8, 12)), "00-00-00 00:00:00"), 1, 3, X + 51, X + 74, "L", 0, 0, Nothing, 0, False, 0.45)
                End If
            End If
        End If

        With _printRecord
            dPrt.Font("돋움체", 14, FontStyle.Bold, GraphicsUnit.Point, 1, False)
            ' InsuranceType "1" puts a mark at X+22. It then adds a second mark at X+30 when
            ' itGubun is "2", or at X+40 for any other itGubun. Any other InsuranceType gets only
            ' the mark at X+16.
            If Trim(.InsuranceType) = "1" Then
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 22, X + 28, "C", 0, 0, Nothing, 0, False, 0.45)
                If Trim(.itGubun) = "2" Then
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 30, X + 36, "C", 0, 0, Nothing, 0, False, 0.45)
                Else
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 40, X + 44, "C", 0, 0, Nothing, 0, False, 0.45)
                End If

            Else
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 16, X + 21, "C", 0, 0, Nothing, 0, False, 0.45)
            End If
            dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)

            ' The notice text sits on the right side, sharing the checkbox rows.
            dPrt.myText_ForVB(Trim(.printMessage), Y + 5, Y + 8, X + 80, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)

            '-------------------------- 2줄 -------------------------------------
            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            dPrt.myText_ForVB(.Chart & " - " & .TreatmentType, Y + 10, Y + 12, X + 3, X + 20, "C", 0, 0, Nothing, 0, False, 0.45) '차트번호-유형번호
            dPrt.myText_ForVB(Trim(.Suname), Y + 10, Y + 12, X + 20, X + 41, "C", 0, 0, Nothing, 0, False, 0.45) '피보험자성명
            dPrt.myText_ForVB(.Term, Y + 10, Y + 12, X + 41, X + 66, "C", 0, 0, Nothing, 0, False, 0.45) '진료기간(부터)

            '공휴일가산
            Select Case Trim(.Gonghyu)
                '미가산
                Case "1"
                    ' Gonghyu "1" marks the box at X+81 and "2" marks the box at X+70. Any other
                    ' value, including empty, leaves both boxes blank.
                    dPrt.myText_ForVB("∨", Y + 10, Y + 12, X + 81, X + 86, "L", 0, 0, Nothing, 0, False, 0.45)
                '가산
                Case "2"
                    dPrt.myText_ForVB("∨", Y + 10, Y + 12, X + 70, X + 75, "L", 0, 0, Nothing, 0, False, 0.45)
            End Select

            '-------------------------- 3줄 -------------------------------------
            dPrt.myText_ForVB(Trim(.kwaMyung), Y + 14, Y + 16, X + 3, X + 20, "C", 0, 0, Nothing, 0, False, 0.45) '진료과
            dPrt.myText_ForVB(.drgCode, Y + 14, Y + 16, X + 20, X + 41, "C", 0, 0, Nothing, 0, False, 0.45) '주치의
            dPrt.myText_ForVB(.bsCode, Y + 14, Y + 16, X + 41, X + 55, "C", 0, 0, Nothing, 0, False, 0.45) '입퇴원구분
            dPrt.myText_ForVB(Trim(.yuhyungName & " " & .jongblName), Y + 14, Y + 16, X + 55, X + 66, "C", 0, 0, Nothing, 0, False, 0.45) '유형(진단명)
            ' The claim number is printed only on the plain receipt, i.e. when neither
            ' napbuChecked nor submitChecked is set.
            If Not .napbuChecked And Not .submitChecked Then dPrt.myText_ForVB(.yNumber, Y + 14, Y + 16, X + 66, X + 99, "C", 0, 0, Nothing, 0, False, 0.45) '청구번호
            '-------------------------- 4줄 이후 -------------------------------------
            dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)

            '급여 부분
            typeSubPrint(.psubR(1), Y + 22, Y + 24, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            ' Slots are drawn in form order, not index order, each in a 2-unit row with the same
            ' five column edges. Row Y+42 to Y+44 has no slot, and there is a jump from Y+52 to
            ' Y+74. Changing an index here moves that amount to a different line of the form.
            typeSubPrint(.psubR(34), Y + 24, Y + 26, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(35), Y + 26, Y + 28, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(2), Y + 28, Y + 30, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(3), Y + 30, Y + 32, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(4), Y + 32, Y + 34, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(5), Y + 34, Y + 36, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(24), Y + 36, Y + 38, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(10), Y + 38, Y + 40, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(13), Y + 40, Y + 42, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(25), Y + 44, Y + 46, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(26), Y + 46, Y + 48, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(36), Y + 48, Y + 50, X + 20, X + 32, X + 45, X + 57, X + 69, 0) '보상제한규정 추가
            typeSubPrint(.psubR(22), Y + 50, Y + 52, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(32), Y + 74, Y + 76, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            typeSubPrint(.psubR(28), Y + 76, Y + 78, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            dPrt.Font("돋움체", 9, FontStyle.Bold, GraphicsUnit.Point, 1, False)
            ' The total slot is drawn in bold and given a 4-unit row. The font is set back to
            ' regular right after it.
            typeSubPrint(.psubR(31), Y + 78, Y + 82, X + 20, X + 32, X + 45, X + 57, X + 69, 0)
            'COPY한 수량(상급)
            dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            ' Printed in the first amount column on the row just below the bold total slot.
            dPrt.myText_ForVB(Trim(.sangKumak), Y + 82, Y + 84, X + 20, X + 30, "R", 0, 0, Nothing, 0, False, 0.45)

            '급여 계 및 이후
            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            ' The right-hand summary column (X+86 to X+99, right-aligned) is drawn for every
            ' variant, down to the combined total at Y+36 to Y+38.
            dPrt.myText_ForVB(Trim(.ChongKumak), Y + 18, Y + 22, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '급여계
            dPrt.myText_ForVB(Trim(.chungKumak), Y + 22, Y + 26, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '상환액
            dPrt.myText_ForVB(Trim(.bonKumak), Y + 26, Y + 30, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '본인부담금(자기부담금)
            dPrt.myText_ForVB(Trim(.JangKumak), Y + 30, Y + 32, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '장애인의료비지원금
            dPrt.myText_ForVB(Trim(.jiwonKumak), Y + 32, Y + 34, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) 'DRG지급제_지원금(의료급여)
            dPrt.myText_ForVB(Trim(.kiTotal), Y + 34, Y + 36, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '기타계
            dPrt.myText_ForVB(Trim(.yongsuKumak), Y + 36, Y + 38, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '용수합계
            ' Payment methods, receivables and receipt details appear only on the plain receipt,
            ' not when either the claim or the submission form is selected.
            If Not .napbuChecked And Not .submitChecked Then
                dPrt.myText_ForVB(Trim(.cardKumak), Y + 38, Y + 40, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '카드결제
                dPrt.myText_ForVB(Trim(.CashYongKumak), Y + 40, Y + 42, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '현금영수증(+승인번호)
                dPrt.myText_ForVB(Trim(.cashKumak), Y + 42, Y + 44, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '현금결제
                dPrt.myText_ForVB(Trim(.sunapKumak), Y + 44, Y + 46, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '기수납
                ' The third character of WSREC.Setup96 controls the difference-amount line, and
                ' the first character controls the over-ceiling line at 274. For example, a
                ' Setup96 of "N Y" prints only the difference line.
                If Mid(WSREC.Setup96, 3, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.dcKumak), Y + 46, Y + 48, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '환자부담차액
                End If

                If Left(WSREC.Setup96, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.misuKumak), Y + 48, Y + 50, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '최고액초과 부담금
                End If

                dPrt.myText_ForVB(Trim(.notKumak), Y + 50, Y + 54, X + 86, X + 99, "R", 0, 0, Nothing, 0, False, 0.45) '미수금액
                ' The cash-receipt label is chosen by cashYongGubun: "1" or "0". Any other value
                ' prints no label, but the number and approval lines below still appear whenever
                ' cashAuthNum is non-empty.
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    dPrt.myText_ForVB("지출증빙", Y + 54, Y + 56, X + 86, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '지출증빙
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    dPrt.myText_ForVB("소득공제", Y + 54, Y + 56, X + 86, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '소득공제
                End If
                If Trim(.cashAuthNum) <> "" Then
                    dPrt.myText_ForVB(.sinbunNum, Y + 56, Y + 58, X + 86, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '발급수단번호
                    dPrt.myText_ForVB(.cashAuthNum, Y + 58, Y + 60, X + 86, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '승인번호
                End If
                ' The card block depends only on cardAuthNum. With an approval "A1" and an empty
                ' cardMonthMessage, the last line prints "A1 ()".
                If Trim(.cardAuthNum) <> "" Then
                    dPrt.myText_ForVB(.cardNm, Y + 60, Y + 62, X + 86, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '카드사
                    dPrt.myText_ForVB(.cardNO, Y + 62, Y + 64, X + 86, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '카드번호
                    dPrt.myText_ForVB(.cardAuthNum & " (" & .cardMonthMessage & ")", Y + 64, Y + 66, X + 86, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '승인번호(할부)
                End If

            End If
            ' j starts at 66 and is raised before each draw, so the nine memo lines fill rows Y+68
            ' through Y+86 in columns X+69 to X+99. For example, i=0 uses Y+68 to Y+70 and i=8
            ' uses Y+84 to Y+86.
            Dim i, j As Integer
            j = 66
            For i = 0 To 8
                j = j + 2
                dPrt.myText_ForVB(.Chamgos(i), Y + j, Y + j + 2, X + 69, X + 99, "L", 0, 0, Nothing, 0, False, 0.45)
            Next i

            dPrt.Font("돋움체", 10, FontStyle.Bold, GraphicsUnit.Point, 1, False)
            ' hosType "1" marks X+20 and "2" marks X+42 on row Y+84. Any other value marks neither
            ' box.
            Select Case Trim(.hosType)
                Case "1" : dPrt.myText_ForVB("√", Y + 84, Y + 86, X + 20, X + 23, "L", 0, 0, Nothing, 0, False, 0.45) '복지부
                Case "2" : dPrt.myText_ForVB("√", Y + 84, Y + 86, X + 42, X + 45, "L", 0, 0, Nothing, 0, False, 0.45) '산재부
            End Select
            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            dPrt.myText_ForVB(Trim(.saupNO), Y + 86, Y + 88, X + 20, X + 41, "L", 0, 0, Nothing, 0, False, 0.45) '사업자등록번호
            dPrt.myText_ForVB(Trim(.hosName), Y + 86, Y + 88, X + 41, X + 69, "L", 0, 0, Nothing, 0, False, 0.45) '병원명
            dPrt.myText_ForVB(Trim(.HospitalPhone), Y + 86, Y + 88, X + 82, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '전화번호
            dPrt.myText_ForVB(Trim(.HospitalRepresentative), Y + 88, Y + 90, X + 82, X + 99, "L", 0, 0, Nothing, 0, False, 0.45) '대표자명
            dPrt.myText_ForVB(Trim(.hosJuso), Y + 88, Y + 90, X + 20, X + 69, "L", 0, 0, Nothing, 0, False, 0.45) '주소
            ' Splits PaymentDate into its first four characters, characters 5 and 6, and the last
            ' two, padding them with spaces to line up with the printed form. For example,
            ' "ABCDEFGH" becomes "ABCD     EF      GH  ", centred across the full width.
            dPrt.myText_ForVB(Left(.PaymentDate, 4) & "     " & Mid(.PaymentDate, 5, 2) & "      " & Right(.PaymentDate, 2) & "  ", Y + 90, Y + 92, X + 1, X + 99, "C", 0, 0, Nothing, 0, False, 0.45) '발행일자
        End With

    End Sub

End Module

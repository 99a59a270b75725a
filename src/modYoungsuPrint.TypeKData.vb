' Draws the data layer of a printed medical receipt and drives multi-page receipt printing, either
' to a PrintDocument or to a list of bitmaps. printDataTypeK reads every value from the shared
' _printRecord and places it with dPrt at offsets from X and Y, so moving the whole form only
' needs different X and Y. printTypeJ_Print_2019 renders one page, sets the copy label from the
' page counter pPage, and reports whether pages remain. The PrintPage handler and the bitmap loop
' both call it repeatedly until it returns False, so pPage must start from the right value before
' a run.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports pelnodexCalculateStructure.clsCalStruct
Imports pelnodexDrawPrint
Imports pelnodexDrawPrint.clsDrawPrint
Imports pelnodexModCommon.modCommon
Imports GrapeCity.Win.PluginInputMan
Imports GrapeCity.Spreadsheet

Partial Module modYoungsuPrint

    ''' <summary>
    ''' Draws each data field of one receipt page. Fonts are set statefully on dPrt, so each field
    ''' uses the font of the most recent dPrt.Font call above it; reordering blocks changes which
    ''' font a field gets. Fields hidden by a condition leave their box blank.
    ''' </summary>
    Private Sub printDataTypeK(ByVal dPrt As clsDrawPrint, ByVal X As Integer, ByVal Y As Integer)
        With _printRecord
            Dim ni As Integer
            Dim i As Integer
            ' The barcode and its text line use absolute vertical positions (0 to 15, rows 1 to 3)
            ' rather than Y, so they stay at the page top whatever Y is.
            If .imgBarcode IsNot Nothing Then
                dPrt.myDrawPic(.imgBarcode, X + 83, 0, X + 99, 15, 0, -20)
                If .barcodeNumber <> "" Then
                    dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1)
                    dPrt.myText_ForVB("바코드일련번호 : ", 1, 3, X + 2, X + 20, "R", 0, 0, Nothing, 0, False, 0.45)
                    dPrt.myText_ForVB(.barcodeNumber, 1, 3, X + 20, X + 38, "L", 0, 0, Nothing, 0, False, 0.45)
                    dPrt.myText_ForVB("발행일시 : ", 1, 3, X + 38, X + 51, "R", 0, 0, Nothing, 0, False, 0.45)
                    ' Takes the 12 characters from position 8 of the barcode number, converts them
                    ' to a number and formats them into date-time groups with "20" in front. For
                    ' example digits "123456789012" become "2012-34-56 78:90:12". Non-digit
                    ' characters make Val stop early and give a shorter value.
                    dPrt.myText_ForVB("20" + Format(Val(Mid(.barcodeNumber, 8, 12)), "00-00-00 00:00:00"), 1, 3, X + 51, X + 74, "L", 0, 0, Nothing, 0, False, 0.45)
                End If
            End If

            dPrt.Font("돋움체", 12, FontStyle.Bold, GraphicsUnit.Point, 1)
            If .rePrint Then dPrt.myText_ForVB("재발행", Y + 3, Y + 5, X, X + 24, "L", 0, 0, Nothing, 0, False, 0.45)

            dPrt.Font("돋움체", 15, FontStyle.Bold, GraphicsUnit.Point, 1)
            ' The check mark for insurance type "1" goes at X+20, plus a second mark at X+28 when
            ' itGubun is "2" or at X+38 otherwise. Any other insurance type gets a single mark at
            ' X+11.
            If Trim(.InsuranceType) = "1" Then
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 20, X + 24, "L", 0, 0, Nothing, 0, False, 0.45)
                '입원외래진료구분
                If Trim(.itGubun) = "2" Then
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 28, X + 33, "L", 0, 0, Nothing, 0, False, 0.45)
                Else
                    dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 38, X + 42, "L", 0, 0, Nothing, 0, False, 0.45)
                End If
            Else
                dPrt.myText_ForVB("∨", Y + 4, Y + 8, X + 11, X + 17, "L", 0, 0, Nothing, 0, False, 0.45)
            End If

            dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1)
            '발행메세지
            dPrt.myText_ForVB(Trim(.printMessage), Y + 5, Y + 8, X + 74, X + 92, "L")

            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1)
            '유형
            dPrt.myText_ForVB(.Chart & " - " & .TreatmentType, Y + 10, Y + 13, X, X + 16, "C")
            '수진자명
            dPrt.myText_ForVB(Trim(.Suname), Y + 10, Y + 13, X + 16, X + 36, "C")
            '인정기간
            dPrt.myText_ForVB(Trim(.Term), Y + 10, Y + 13, X + 38, X + 65, "C")

            dPrt.Font("돋움체", 12, FontStyle.Bold, GraphicsUnit.Point, 1)
            '공휴야간
            Select Case Trim(.Gonghyu)
                Case "1"
                    dPrt.myText_ForVB("∨", Y + 10, Y + 13, X + 82, X + 87, "L", 0, 0, Nothing, 0, False, 0.45)
                Case "2"
                    dPrt.myText_ForVB("∨", Y + 10, Y + 13, X + 74, X + 79, "L", 0, 0, Nothing, 0, False, 0.45)
            End Select

            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1)
            '과명
            dPrt.myText_ForVB(Trim(.kwaMyung), Y + 14, Y + 17, X, X + 16, "C")
            '주치의사번호
            dPrt.myText_ForVB(.drgCode, Y + 14, Y + 17, X + 17, X + 36, "C")
            '보건복지부진료과목코드
            dPrt.myText_ForVB(.bsCode, Y + 14, Y + 17, X + 38, X + 52, "C")
            '진료과
            If Trim(.TreatmentType) = "05" Then
                dPrt.myText_ForVB(Trim(.yuhyungName) & "(" & Trim(.jongblName) & ")", Y + 14, Y + 17, X + 52, X + 65, "C")
            Else
                dPrt.myText_ForVB(Trim(.yuhyungName), Y + 14, Y + 17, X + 52, X + 65, "C")
            End If

            ' The approval number is printed only when neither napbuChecked nor submitChecked is
            ' set.
            If Not (.napbuChecked Or .submitChecked) Then
                '인정번호
                dPrt.myText_ForVB(Trim(.yNumber), Y + 14, Y + 17, X + 65, X + 100, "C")
            End If

            dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1)

            '내역부분 및 금액부분
            If Trim(.InsuranceType) = "1" Then
                ' With both settings "Y" a combined label is drawn. Otherwise the label for
                ' whichever one is "Y" is drawn, and nothing when neither is.
                If UCase(WSREC.Setup238) = "Y" And UCase(WSREC.Setup104) = "Y" Then
                    dPrt.myText_ForVB("장 기/완화", Y + 71, Y + 75, X + 1, X + 19, "C")
                Else
                    If UCase(WSREC.Setup238) = "Y" Then
                        dPrt.myText_ForVB("완 화 의 료", Y + 71, Y + 75, X + 1, X + 19, "C")
                    ElseIf UCase(WSREC.Setup104) = "Y" Then
                        dPrt.myText_ForVB("장 기 요 양", Y + 71, Y + 75, X + 1, X + 19, "C")
                    End If
                End If
                ' These three row labels go with the psubR(24) to psubR(26) amount rows printed
                ' further down under the same condition, so the two conditions must stay matched.
                If yongsuType = 4 And Trim(.InsuranceType) = "1" Then
                    dPrt.myText_ForVB("한방시술료", Y + 73, Y + 77, X + 1, X + 19, "C")
                    dPrt.myText_ForVB("한방물리요법료", Y + 75, Y + 79, X + 1, X + 19, "C")
                    dPrt.myText_ForVB("한약(첩약)", Y + 77, Y + 81, X + 1, X + 19, "C")
                End If
            End If

            ' Each call prints one fee category from psubR into a row between the two Y bounds,
            ' with the six X values as column edges. Rows are two units apart. psubR indices are
            ' not in row order, so the index, not the position, decides which category lands in a
            ' row.
            typeSubPrint(.psubR(1), Y + 23, Y + 25, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '초진진찰료
            typeSubPrint(.psubR(34), Y + 25, Y + 27, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '재진진찰료

            typeSubPrint(.psubR(35), Y + 27, Y + 29, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '외래관리료
            typeSubPrint(.psubR(2), Y + 29, Y + 31, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '입원료
            typeSubPrint(.psubR(3), Y + 31, Y + 33, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '식대
            typeSubPrint(.psubR(4), Y + 33, Y + 35, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '투약 및 조제료
            typeSubPrint(.psubR(5), Y + 35, Y + 37, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '주사료
            typeSubPrint(.psubR(6), Y + 37, Y + 39, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '마취료
            typeSubPrint(.psubR(7), Y + 39, Y + 41, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '영상진단료
            typeSubPrint(.psubR(8), Y + 41, Y + 43, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '방사선치료료
            typeSubPrint(.psubR(9), Y + 43, Y + 45, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)     '치료재료대
            typeSubPrint(.psubR(10), Y + 45, Y + 47, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '재활및물리요법료
            typeSubPrint(.psubR(11), Y + 47, Y + 49, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '정신요법료
            typeSubPrint(.psubR(12), Y + 49, Y + 51, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '전혈 및 혈액성분제제료
            typeSubPrint(.psubR(13), Y + 51, Y + 54, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '검사료
            typeSubPrint(.psubR(14), Y + 53, Y + 56, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '병리진단료
            typeSubPrint(.psubR(15), Y + 55, Y + 58, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '이학요법료
            typeSubPrint(.psubR(16), Y + 57, Y + 60, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '수술료
            typeSubPrint(.psubR(17), Y + 59, Y + 62, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '정신수술료
            typeSubPrint(.psubR(18), Y + 61, Y + 64, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '처치 및 수기료
            typeSubPrint(.psubR(19), Y + 63, Y + 66, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '맹안
            typeSubPrint(.psubR(20), Y + 65, Y + 68, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '제증명료
            typeSubPrint(.psubR(21), Y + 67, Y + 70, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '처방료
            typeSubPrint(.psubR(22), Y + 69, Y + 72, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '본인부담전액
            typeSubPrint(.psubR(23), Y + 71, Y + 75, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '쎅션표구분

            If yongsuType = 4 And Trim(.InsuranceType) = "1" Then
                typeSubPrint(.psubR(24), Y + 73, Y + 77, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '한방시술료
                typeSubPrint(.psubR(25), Y + 75, Y + 79, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '한방물리요법료
                typeSubPrint(.psubR(26), Y + 77, Y + 81, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '한약(첩약)
            End If
            typeSubPrint(.psubR(32), Y + 79, Y + 83, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)   '방문진료 재가방문진료 방문진료지역구분
            typeSubPrint(.psubR(28), Y + 82, Y + 84, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '질병군 DRG
            typeSubPrint(.psubR(29), Y + 84, Y + 86, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)    '질병군 K-DRG
            typeSubPrint(.psubR(33), Y + 85, Y + 89, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)   '시범사업 원격진료 원격진료지역구분(입원)
            typeSubPrint(.psubR(30), Y + 87, Y + 91, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)   '특수기재란

            ' Only the psubR(31) row is bold; the regular font is restored right after it.
            dPrt.Font("돋움체", 9, FontStyle.Bold, GraphicsUnit.Point, 1)
            typeSubPrint(.psubR(31), Y + 90, Y + 92, X + 18, X + 26, X + 38, X + 46, X + 55, X + 64)


            dPrt.Font("돋움체", 9, FontStyle.Regular, GraphicsUnit.Point, 1)
            dPrt.myText_ForVB(Trim(.sangKumak), Y + 92, Y + 94, X + 18, X + 26, "R")     '특수기재란_상급종합병원금액
            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1)

            '총금액
            dPrt.myText_ForVB(Trim(.ChongKumak), Y + 18, Y + 23, X + 83, X + 100, "R")
            '본인금액
            dPrt.myText_ForVB(Trim(.bonKumak), Y + 23, Y + 27, X + 83, X + 100, "R")
            '장기요양
            dPrt.myText_ForVB(Trim(.JangKumak), Y + 27, Y + 29, X + 83, X + 100, "R")
            '지원금액
            If Val(.jiwonKumak) <> 0 Then
                If Val(.pregKumak) <> 0 Then dPrt.myText_ForVB("산전", Y + 29, Y + 31, X + 66, X + 70, "R")
                dPrt.myText_ForVB(Trim(.jiwonKumak), Y + 29, Y + 31, X + 83, X + 100, "R")
            End If
            '비급여 총액
            dPrt.myText_ForVB(Trim(.kiTotal), Y + 31, Y + 33, X + 83, X + 100, "R")
            '용수금액
            dPrt.myText_ForVB(Trim(.yongsuKumak), Y + 33, Y + 35, X + 83, X + 100, "R")

            ' The whole payment block (card, cash, balance, discount, unpaid, receipts and
            ' approvals) is skipped under the same napbuChecked or submitChecked condition as the
            ' approval number.
            If Not (.napbuChecked Or .submitChecked) Then
                '카드금액
                dPrt.myText_ForVB(Trim(.cardKumak), Y + 35, Y + 37, X + 83, X + 100, "R")
                '현금영수증금액
                dPrt.myText_ForVB(Trim(.CashYongKumak), Y + 37, Y + 39, X + 83, X + 100, "R")

                '수납금액
                dPrt.myText_ForVB(Trim(.cashKumak), Y + 39, Y + 41, X + 83, X + 100, "R")
                '잔액
                dPrt.myText_ForVB(Trim(.sunapKumak), Y + 41, Y + 43, X + 83, X + 100, "R")
                '할인
                If Mid(WSREC.Setup96, 3, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.dcKumak), Y + 43, Y + 46, X + 83, X + 100, "R")
                End If
                '미수
                If Left(WSREC.Setup96, 1) = "Y" Then
                    dPrt.myText_ForVB(Trim(.misuKumak), Y + 45, Y + 48, X + 83, X + 100, "R")
                End If
                '비급여금액
                'APS_210_변경 후 전액 본인부담
                dPrt.myText_ForVB(Trim(.notKumak), Y + 47, Y + 52, X + 83, X + 100, "R")
                '지출 증빙 청구 건에 대한 승인번호
                If Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "1" Then
                    dPrt.myText_ForVB("지출증빙", Y + 52, Y + 54, X + 83, X + 100, "C")
                ElseIf Trim(.cashAuthNum) <> "" And Trim(.cashYongGubun) = "0" Then
                    dPrt.myText_ForVB("소득공제", Y + 52, Y + 54, X + 83, X + 100, "C")
                End If
                If Trim(.cashAuthNum) <> "" Then
                    dPrt.myText_ForVB(.sinbunNum, Y + 54, Y + 56, X + 83, X + 100, "L")
                    dPrt.myText_ForVB(.cashAuthNum, Y + 56, Y + 58, X + 83, X + 100, "L")
                End If
                '카드승인번호
                If Trim(.cardAuthNum) <> "" Then
                    '2017-07-07 cardNm 위에서 cardKumak 이랑 바뀜
                    dPrt.myText_ForVB(.cardNm, Y + 58, Y + 60, X + 83, X + 100, "L")
                    ' Card name, card number, and approval number with the instalment message fill
                    ' three consecutive two-unit rows.
                    dPrt.myText_ForVB(.cardNO, Y + 60, Y + 62, X + 83, X + 100, "L")
                    dPrt.myText_ForVB(.cardAuthNum & " (" & .cardMonthMessage & ")", Y + 62, Y + 64, X + 83, X + 100, "L")

                End If
            End If

            ' i is incremented before use, so the nine Chamgos lines get i = 67 through 83. For ni
            ' = 0 the box is Y+66 to Y+69, and for ni = 8 it is Y+82 to Y+85.
            i = 65
            For ni = 0 To 8
                i = i + 2
                '납부자부분
                dPrt.myText_ForVB(Trim(.Chamgos(ni)), Y + i - 1, Y + i + 2, X + 66, X + 100, "L")
            Next ni

            '병원부분
            dPrt.Font("돋움체", 10, FontStyle.Bold, GraphicsUnit.Point, 1)
            ' hosType "1" puts the check at X+19 and "2" at X+42; other values print no check.
            Select Case Trim(.hosType)
                Case "1"    '카드영수증
                    dPrt.myText_ForVB("√", Y + 94, Y + 96, X + 19, X + 22, "C", 0, 0, Nothing, 0, False, 0.45)
                Case "2"    'CD수납영수증
                    dPrt.myText_ForVB("√", Y + 94, Y + 96, X + 42, X + 45, "C", 0, 0, Nothing, 0, False, 0.45)
            End Select

            dPrt.Font("돋움체", 10, FontStyle.Regular, GraphicsUnit.Point, 1)
            '사업자번호
            dPrt.myText_ForVB(Trim(.saupNO), Y + 96, Y + 99, X + 18, X + 33, "L")
            '병원이름
            dPrt.myText_ForVB(Trim(.hosName), Y + 96, Y + 99, X + 39, X + 66, "L")
            '병원전화번호
            dPrt.myText_ForVB(Trim(.HospitalPhone), Y + 96, Y + 99, X + 76, X + 100, "L")
            '병원주소
            dPrt.myText_ForVB(Trim(.hosJuso), Y + 98, Y + 101, X + 18, X + 66, "L")
            '대표자
            dPrt.myText_ForVB(Trim(.HospitalRepresentative), Y + 98, Y + 101, X + 76, X + 94, "C")
            '발행일자
            dPrt.myText_ForVB(Left(.PaymentDate, 4) + "     " + Mid(.PaymentDate, 5, 2) + "      " + Right(.PaymentDate, 2) + "  ", Y + 100, Y + 103, X + 35, X + 80, "L")

            '로고 보여주기
            If _printRecord.logoExist Then dPrt.myDrawPic(.imgLogo, X + 92, Y + 95, X + 99, Y + 102, 0, 0)
        End With

    End Sub

    ''' <summary>
    ''' Renders every page into a bitmap. Each pass resets the bitmap position, draws one page and
    ''' appends _drawPrinter.Bmp. Do...Loop While always produces at least one bitmap and stops
    ''' after the page for which printTypeJ_Print_2019 returns False.
    ''' </summary>
    Private Function printTypeJ_Print_2019_ToBmpList() As List(Of Bitmap)
        Dim result As New List(Of Bitmap)
        Dim bOK As Boolean
        Do
            _drawPrinter.Set_Position_Bmp(KindOfPrintPage.Print, 100, 140, False)
            bOK = printTypeJ_Print_2019()
            result.Add(_drawPrinter.Bmp)
        Loop While bOK

        Return result

    End Function

    ''' <summary>
    ''' PrintPage handler. Setting e.HasMorePages to the page routine's result makes the
    ''' PrintDocument raise this event again until the last page.
    ''' </summary>
    Private Sub printTypeJ_Print_2019(ByVal Sender As Object, ByVal e As PrintPageEventArgs)

        _drawPrinter.Set_Position(e, 100, 140, 0, 0)
        e.HasMorePages = printTypeJ_Print_2019()

    End Sub

    ''' <summary>
    ''' Draws one page and returns True while more pages remain. pPage is incremented first, so odd
    ''' pages are labelled as the recipient's copy and even pages as the supplier's copy. With
    ''' yPages = 2, page 1 returns 1 &lt; 2 = True and page 2 returns 2 &lt; 2 = False.
    ''' </summary>
    Private Function printTypeJ_Print_2019() As Boolean

        Dim X As Integer
        Dim Y As Integer

        ' The form is drawn from a fixed origin with a six-unit top offset.
        X = 0 : Y = 6
        pPage = pPage + 1
        If pPage Mod 2 = 0 Then
            ' The copy label is stored in _printRecord before drawing, so it is already set when
            ' this page's heading and data are drawn.
            _printRecord.printMessage = "공급자보관용"
        Else
            _printRecord.printMessage = "공급받는자보관용"
        End If

        printHeadingTypeJ(_drawPrinter, X, Y)
        printDataTypeJ(_drawPrinter, X, Y)

        printTypeJ_Print_2019 = (pPage < _printRecord.yPages)

    End Function

End Module

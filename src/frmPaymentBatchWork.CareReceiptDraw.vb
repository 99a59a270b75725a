' Draws a two-copy payment receipt onto a print page and turns a batch grid row into a care,
' diaper and other payment record. Both drawing routines read the receipt fields from prtR and the
' footer name from WKSREC(1). The X argument picks which copy is drawn: 0 prints the patient-copy
' label and any other value prints the hospital-copy label. spreadToSnblCare takes the amount
' columns of one row of the first sheet of sprBatch1, and its ByRef advanceRest lets a caller
' spend one advance balance across several rows. restSpreadCalculateCare checks the cash and card
' entered for one category against the outstanding amount before it hands them on.
Imports priveVik.modPaymentBatchWork
Imports pelnodexCalculateStructure.modCalculate
Imports System.Drawing.Printing
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModComSpread.modComSpread
Imports pelnodexControls.DataGridControl
Imports ConvenientLib

Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Print_Draw18"
    ''' <summary>
    ''' X and Y shift the whole receipt on the layout grid, so one body draws both copies. Labels
    ''' sit in columns X+7 to X+17 and values in X+17 to X+36, in bands two units tall.
    ''' myCelText_ForVB takes its bounds as top, bottom, left, right.
    ''' </summary>
    Private Sub Print_DrawBase(e As PrintPageEventArgs, Optional ByVal X As Integer = 0, Optional ByVal Y As Integer = 0)
        Dim dp As New pelnodexDrawPrint.clsDrawPrint

        dp.Set_Position(e, 88, 44, 0, 0)
        dp.Font("돋움", 20, FontStyle.Bold, GraphicsUnit.Point, 1, False)
        dp.myCelText_ForVB(prtR.Header, Y + 3, Y + 5, X + 7, X + 36, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.Font("돋움", 13, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dp.myCelText_ForVB(If(X = 0, "환자보관용", "병원보관용"), Y + 6, Y + 8, X + 23, X + 36, "R", 0, 0, Nothing, -1, False, 0.45)
        ' The logo is optional; without one, that corner is left blank.
        If prtR.Logo IsNot Nothing Then
            dp.myDrawPic(prtR.Logo, X + 31, Y + 34, X + 35, Y + 37, 0, 0, 0, 0)
        End If
        dp.myDrawBox(X + 7, Y + 8, X + 36, Y + 39)
        dp.myDrawBox(X + 7, Y + 10, X + 36, Y + 10)
        dp.Font("돋움", 11, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        dp.myCelText_ForVB("일 련 번 호", Y + 8, Y + 10, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB(prtR.Num, Y + 8, Y + 10, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)

        dp.myCelText_ForVB("차 트 번 호", Y + 10, Y + 12, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB(prtR.Chart, Y + 10, Y + 12, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 12, X + 36, Y + 12)

        dp.myCelText_ForVB("보 험 유 형", Y + 12, Y + 14, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB(prtR.Yuhyung, Y + 12, Y + 14, X + 17, X + 28, "L", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB("종별", Y + 12, Y + 14, X + 28, X + 32, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB(prtR.Jongbl, Y + 12, Y + 14, X + 32, X + 36, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 14, X + 36, Y + 14)
        dp.myCelText_ForVB("성         명", Y + 14, Y + 16, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB(prtR.Suname, Y + 14, Y + 16, X + 17, X + 25, "L", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB("성별", Y + 14, Y + 16, X + 28, X + 32, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB(prtR.Sex, Y + 14, Y + 16, X + 32, X + 36, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 16, X + 36, Y + 16)

        dp.myCelText_ForVB("병         동", Y + 16, Y + 18, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB(prtR.BsCode, Y + 16, Y + 18, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 18, X + 36, Y + 18)

        dp.myCelText_ForVB("입   금   액", Y + 18, Y + 20, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        ' VB Format with "#,###" returns an empty string for zero, so a zero amount prints as a
        ' blank cell.
        dp.myCelText_ForVB(Format(prtR.Kumak, "#,###"), Y + 18, Y + 20, X + 17, X + 36, "R", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 20, X + 36, Y + 20)

        dp.myCelText_ForVB("영   수   인", Y + 20, Y + 22, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB(prtR.YoungsuName, Y + 20, Y + 22, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 22, X + 36, Y + 22)

        dp.myCelText_ForVB("환   불   액", Y + 22, Y + 24, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        ' The refund amount cell, and the refund recipient cell below it, are drawn with empty
        ' text, which leaves them blank on the printed receipt.
        dp.myCelText_ForVB("", Y + 22, Y + 24, X + 17, X + 36, "R", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 24, X + 36, Y + 24)

        dp.myCelText_ForVB("환   수   인", Y + 24, Y + 26, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB("", Y + 24, Y + 26, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 26, X + 36, Y + 26)

        ' The memo band runs from Y+26 to Y+33 and holds up to five lines of about 1.4 units each.
        ' Each line is drawn only if ListMemo has that many entries, and entries after the fifth
        ' are not printed.
        dp.myCelText_ForVB("수 납 적 요", Y + 26, Y + 33, X + 7, X + 17, "C", 0, 0, Nothing, -1, False, 0.45)
        If prtR.ListMemo.Count > 0 Then dp.myCelText_ForVB(prtR.ListMemo(0), Y + 26.2, Y + 27.6, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        If prtR.ListMemo.Count > 1 Then dp.myCelText_ForVB(prtR.ListMemo(1), Y + 27.6, Y + 29, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        If prtR.ListMemo.Count > 2 Then dp.myCelText_ForVB(prtR.ListMemo(2), Y + 29, Y + 30.4, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        If prtR.ListMemo.Count > 3 Then dp.myCelText_ForVB(prtR.ListMemo(3), Y + 30.4, Y + 32, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        If prtR.ListMemo.Count > 4 Then dp.myCelText_ForVB(prtR.ListMemo(4), Y + 32, Y + 33.4, X + 17, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        dp.myDrawBox(X + 7, Y + 33.6, X + 36, Y + 33.6)

        dp.myCelText_ForVB("발 행 일 자 :", Y + 34, Y + 35.5, X + 8, X + 20, "C", 0, 0, Nothing, -1, False, 0.45)
        ' The issue date is the payment date, as posted on the gb row.
        dp.myCelText_ForVB(Format(SettlementDateInput.Value, "yyyy년 MM월 dd일"), Y + 34, Y + 35.5, X + 18, X + 36, "L", 0, 0, Nothing, -1, False, 0.45)
        dp.myCelText_ForVB("영수인·환수인이 없는 영수증은 인정되지 않습니다.", Y + 36.2, Y + 38.8, X + 7, X + 36, "C", 0, 0, Nothing, 0, False, 0.45)
        ' These vertical rules are drawn after the text. The rule at X+17 splits labels from
        ' values down to the memo band, and the rules at X+28 and X+32 split only the
        ' insurance-type and name/sex bands.
        dp.myDrawBox(X + 17, Y + 8, X + 17, Y + 33.6)
        dp.myDrawBox(X + 28, Y + 12, X + 28, Y + 16)
        dp.myDrawBox(X + 32, Y + 12, X + 32, Y + 16)

        dp.Font("돋움", 11, FontStyle.Bold, GraphicsUnit.Point, 1, False)
        dp.myCelText_ForVB(WKSREC(1).SangHo, Y + 39, Y + 41, X + 7, X + 36, "C", 0, 0, Nothing, -1, False, 0.45)

        '절취선
        If X = 0 Then
            Dim i As Integer = 0
            ' i runs 0, 2, …, 42, giving 22 one-unit dashes with one-unit gaps. The first dash
            ' spans Y-1 to Y and the last spans Y+41 to Y+42.
            Do While i <= 43
                dp.myDrawBox(X + 44, Y + i - 1, X + 44, Y + i)
                i += 2
            Loop
        End If

    End Sub
#End Region

#Region "Print_Draw2"
    ''' <summary>
    ''' This second layout uses a 100 by 100 grid and shifts only horizontally. myCelText takes its
    ''' bounds as left, top, right, bottom, which is a different order from myCelText_ForVB above.
    ''' </summary>
    Private Sub Print_DrawBase2(e As PrintPageEventArgs, Optional ByVal X As Integer = 0)
        Dim dp As New pelnodexDrawPrint.clsDrawPrint
        Try

            dp.Set_Position(e, 100, 100, 0, 0)


            Dim SngBun As String
            If X = 0 Then
                SngBun = "환자보관용"
            Else
                SngBun = "병원보관용"
            End If
            dp.Pen(Brushes.Black, 1, Drawing2D.DashStyle.Solid, Nothing)
            ' The outer frame spans 22 to 80, with a horizontal rule every 5 units from 27 to 67
            ' that makes the nine labelled rows.
            dp.myDrawBox(6 + X, 22, 44 + X, 80) '틀
            dp.myDrawBox(6 + X, 27, 44 + X, 27)
            dp.myDrawBox(6 + X, 32, 44 + X, 32)
            dp.myDrawBox(6 + X, 37, 44 + X, 37)
            dp.myDrawBox(6 + X, 42, 44 + X, 42)
            dp.myDrawBox(6 + X, 47, 44 + X, 47)
            dp.myDrawBox(6 + X, 52, 44 + X, 52)
            dp.myDrawBox(6 + X, 57, 44 + X, 57)
            dp.myDrawBox(6 + X, 62, 44 + X, 62)
            dp.myDrawBox(6 + X, 67, 44 + X, 67)
            dp.myDrawBox(15 + X, 22, 15 + X, 67)
            dp.myDrawBox(32 + X, 32, 37 + X, 42)
            ' The pen switches to a dashed style for the fold line. That line sits at 50 with no X
            ' offset, so every call draws it in the same place.
            dp.Pen(Brushes.Black, 2, Drawing2D.DashStyle.Custom, {8, 8})
            dp.myDrawBox(50, 0, 50, 100)

            dp.Font("굴림", 20, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            dp.myCelText(prtR.Header, 6 + X, 10, 44 + X, 20, "c", 0, 0, Nothing, -1, False, 0.45)


            dp.Font("돋움", 12, FontStyle.Regular, GraphicsUnit.Point, 1, False)
            dp.myCelText(SngBun, 36 + X, 18, 44 + X, 22, "r", 0, 0, Nothing, -1, False, 0.45)

            dp.myCelText("일 련 번 호", 6 + X, 22, 15 + X, 27, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("차 트 번 호", 6 + X, 27, 15 + X, 32, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("보 험 유 형", 6 + X, 32, 15 + X, 37, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("성         명", 6 + X, 37, 15 + X, 42, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("병         동", 6 + X, 42, 15 + X, 47, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("입   금   액", 6 + X, 47, 15 + X, 52, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("영   수   인", 6 + X, 52, 15 + X, 57, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("환   불   액", 6 + X, 57, 15 + X, 62, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("환   수   인", 6 + X, 62, 15 + X, 67, "c", 0, 0, Nothing, -1, False, 0.45)

            dp.myCelText("종별", 32 + X, 32, 37 + X, 37, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText("성별", 32 + X, 37, 37 + X, 42, "c", 0, 0, Nothing, -1, False, 0.45)

            dp.myCelText("영수인·환수인이 없는 영수증은 인정되지" & vbCrLf & "않습니다.", 6 + X, 70, 44 + X, 80, "L", 57, 0, Nothing, -1, False, 0.45)

            dp.myCelText(WKSREC(1).SangHo, 6 + X, 82, 44 + X, 84, "c", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText(prtR.Num, 15 + X, 22, 44 + X, 27, "L", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText(prtR.Chart, 15 + X, 27, 44 + X, 32, "L", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText(prtR.Yuhyung, 15 + X, 32, 32 + X, 37, "L", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText(prtR.Suname, 15 + X, 37, 32 + X, 42, "L", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText(prtR.BsCode, 15 + X, 42, 44 + X, 47, "L", 0, 0, Nothing, -1, False, 0.45)
            ' Kumak is passed straight through here, with none of the thousands formatting used in
            ' Print_DrawBase.
            dp.myCelText(prtR.Kumak, 15 + X, 47, 44 + X, 52, "r", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText(prtR.YoungsuName, 15 + X, 52, 44 + X, 57, "L", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText(prtR.Jongbl, 37 + X, 32, 44 + X, 37, "L", 0, 0, Nothing, -1, False, 0.45)
            dp.myCelText(prtR.Sex, 37 + X, 37, 44 + X, 42, "L", 0, 0, Nothing, -1, False, 0.45)

            ' The issue date here comes from dtiYmd, while Print_DrawBase reads
            ' SettlementDateInput.
            dp.myCelText("발 행 일 자 : " & Format(dtiYmd.Value, "yyyy년 MM월 dd일"), 6 + X, 68, 44 + X, 74, "L", 57, 0, Nothing, -1, False, 0.45)

        Catch ex As Exception
            ErrLog2("간식입금 영수증 그리기 관련 - " & ex.Message, True)
        End Try

        dp = Nothing
    End Sub
#End Region

#Region "spreadToSnblRecord"
    '간병비 기저귀 기타
    Private Sub spreadToSnblCare(Row As Integer, ByRef osnblR As snblRecord, snbR As snbRecord, ByVal Snymd As String, Optional ByRef advanceRest As Double = 0, Optional ByVal depositMinusTrue As Boolean = False)
        ' Den is the sum of the three category remaining amounts. It decides careCheck below.
        Dim osp As FarPoint.Win.Spread.SheetView
        Dim Den As Double
        ' Clears whatever the caller passed in, so every field of osnblR is rebuilt from this row.
        osnblR = Nothing

        osp = sprBatch1.Sheets(0)

        ' Every amount is read by column header, so the sheet must contain each of these fifteen
        ' named columns. tVal converts each cell value to a number.
        osnblR.careCashKumak = tVal(osp.Cells(Row, osp.Columns("현금(간병비)").Index).Value)
        osnblR.careCardKumak = tVal(osp.Cells(Row, osp.Columns("카드(간병비)").Index).Value)
        osnblR.careDcKumak = tVal(osp.Cells(Row, osp.Columns("할인(간병비)").Index).Value)
        osnblR.careSDcKumak = tVal(osp.Cells(Row, osp.Columns("선할인(간병비)").Index).Value)
        osnblR.careRest = tVal(osp.Cells(Row, osp.Columns("수납차액(간병비)").Index).Value)

        osnblR.daiperCashKumak = tVal(osp.Cells(Row, osp.Columns("현금(기저귀)").Index).Value)
        osnblR.daiperCardKumak = tVal(osp.Cells(Row, osp.Columns("카드(기저귀)").Index).Value)
        osnblR.daiperDcKumak = tVal(osp.Cells(Row, osp.Columns("할인(기저귀)").Index).Value)
        osnblR.daiperSDcKumak = tVal(osp.Cells(Row, osp.Columns("선할인(기저귀)").Index).Value)
        osnblR.daiperRest = tVal(osp.Cells(Row, osp.Columns("수납차액(기저귀)").Index).Value)

        osnblR.etcCashKumak = tVal(osp.Cells(Row, osp.Columns("현금(기타)").Index).Value)
        osnblR.etcCardKumak = tVal(osp.Cells(Row, osp.Columns("카드(기타)").Index).Value)
        osnblR.etcDcKumak = tVal(osp.Cells(Row, osp.Columns("할인(기타)").Index).Value)
        osnblR.etcSDcKumak = tVal(osp.Cells(Row, osp.Columns("선할인(기타)").Index).Value)
        osnblR.etcRest = tVal(osp.Cells(Row, osp.Columns("수납차액(기타)").Index).Value)
        osp = Nothing
        Den = osnblR.careRest + osnblR.daiperRest + osnblR.etcRest

        osnblR.snbAuto = snbR.Auto
        ' Section must be set before snblSeqSeek is called, because it is passed in to find the
        ' sequence for this snb entry and section.
        osnblR.Section = "1"
        osnblR.Seq = snblSeqSeek(snbR.Auto, osnblR.Section)
        osnblR.snAuto = 0
        osnblR.Snymd = Snymd
        osnblR.Tongyn = ""
        '간병비수납취소 체크 확인
        If Den = 0 Then
            osnblR.careCheck = "2"
        Else
            osnblR.careCheck = "1"
        End If

        ' The general cash, card and discount fields are zeroed, so this record carries only the
        ' category amounts.
        osnblR.cashKumak = 0
        osnblR.cardKumak = 0
        osnblR.cashYongKumak = 0
        osnblR.dcKumak = 0
        osnblR.misuKumak = 0
        osnblR.restKumak = 0
        osnblR.inUser = _currentUser.ID

        ' Each category total is cash plus card only. Discounts and pre-discounts are stored but
        ' left out of careKumak, daiperKumak, etcKumak and careTotal.
        osnblR.careKumak = osnblR.careCashKumak + osnblR.careCardKumak
        osnblR.daiperKumak = osnblR.daiperCashKumak + osnblR.daiperCardKumak
        osnblR.etcKumak = osnblR.etcCashKumak + osnblR.etcCardKumak

        osnblR.careTotal = osnblR.careKumak + osnblR.daiperKumak + osnblR.etcKumak

        '입금취소 && 선수금이 0 보다 크면 선수금에 입금금액 아니면 입금취소 
        If advanceRest > 0 And depositMinusTrue = True Then
            ' If careTotal is 60000 and advanceRest is 50000, depositKumak becomes 50000 and the
            ' rest becomes 0. If careTotal is 30000 and advanceRest is 50000, depositKumak becomes
            ' 30000 and the rest becomes 20000.
            If osnblR.careTotal >= advanceRest Then
                osnblR.depositKumak = advanceRest
                osnblR.depositRest = 0
            Else
                osnblR.depositKumak = osnblR.careTotal
                osnblR.depositRest = advanceRest - osnblR.careTotal
            End If
            ' Writing the leftover back through ByRef means the next row processed by the caller
            ' starts from the reduced balance.
            advanceRest = osnblR.depositRest
        End If
    End Sub
#End Region

#Region "RestSpread 체크확인"
    ''' <summary>
    ''' Returns False for an unknown category or an over-limit entry. Returns True only after
    ''' spreadCalculateCare has run.
    ''' </summary>
    Private Function restSpreadCalculateCare(CareName As String) As Boolean
        Dim TongKumak As Double
        Dim CashKumak As Double
        Dim CardKumak As Double
        Dim RestCnt As Double

        Select Case CareName
            Case "간병비"
                ' Each category reads three boxes, at positions 0, 1 and 2, as cash, card and the
                ' third value passed on as RestCnt. The care branch indexes Me, while the other
                ' branches use their own control arrays.
                CashKumak = tVal(CType(Me(0), TextBox).Text)
                CardKumak = tVal(CType(Me(1), TextBox).Text)
                RestCnt = tVal(CType(Me(2), TextBox).Text)
            Case "기저귀"
                CashKumak = tVal(CType(txtDaiperKumak(0), TextBox).Text)
                CardKumak = tVal(CType(txtDaiperKumak(1), TextBox).Text)
                RestCnt = tVal(CType(txtDaiperKumak(2), TextBox).Text)
            Case "기타"
                CashKumak = tVal(CType(txtEtcKumak(0), TextBox).Text)
                CardKumak = tVal(CType(txtEtcKumak(1), TextBox).Text)
                RestCnt = tVal(CType(txtEtcKumak(2), TextBox).Text)
            Case Else
                Return False
        End Select

        '총금액
        TongKumak = CashKumak + CardKumak
        '미납액
        Dim spreadRestCnt As Double = spreadRestKumakSeekCare(CareName)

        ' Only cash plus card is checked against the outstanding amount, and an exactly equal
        ' total is accepted. For example, 20000 cash plus 15000 card gives 35000; that is rejected
        ' against 30000 outstanding and accepted against 35000.
        If TongKumak > spreadRestCnt Then
            Msg(CareName & "금액이 " & CareName & "미납금액보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        Else
            spreadCalculateCare(CareName, TongKumak, CashKumak, CardKumak, RestCnt)
            Return True
        End If
    End Function
#End Region

End Class

' Cancels payment entries chosen from the first sheet of sprYongsu. A right-click on that sheet
' opens the context menu. 수납내역삭제_Click then looks at the row's Tag. A snblRecord is cancelled one
' entry at a time through sunapCancel, together with any sibling entries that SnblAutoList finds.
' A snbmRecord is handled as a deposit refund: it is removed with yongsuDelete and its deposit
' amount is put back on snbatchmoney. For each entry, sunapCancel first reloads the entry and its
' batch, and can stop at the card, cash or care checks. It then deletes the yearly sn/st/sl rows,
' restores the batch balance, and marks the snbatchlist row as cancelled.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexControls
Imports ThoughtWorks.QRCode.Codec
Imports priveVik.modBill
Imports priveVik.modPaymentBatchWork
Imports pelnodexCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModComSpread.modComSpread
Imports pelnodexVarSetup

Partial Public Class frmPaymentBatchChart
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns False when there is no active card approval (ca_cancel '0') for this payment, so
    ''' deletion may go on. Returns True to make sunapCancel stop. That happens when Setup234 is not
    ''' "5", when the user declines, when the reply is rejected, or when the card row update fails.
    ''' Only when Setup234 is "5" is a cancellation sent through NP_CardSet, and the stored approval
    ''' is then marked cancelled.
    ''' </summary>
    Private Function cardAuthCheck(ByVal snbmR As snbmRecord, ByVal yNumber As Double) As Boolean
        Dim dt As DataTable
        Dim strSql As String
        Dim Jan As String
        Dim Bon As String
        Dim cardDR As DataRow
        Dim sArr As String()

        ' The match covers the payment's business, ward, chart, type, date, number and payment
        ' kind. yongsuNumberSeek returns 0 when it finds nothing, and a yNumber of 0 then only
        ' matches card rows stored with number 0.
        strSql = " SELECT * FROM card "
        strSql = strSql & " WHERE ca_saup = '" & SqlText(snbmR.Saup) & "' "
        strSql = strSql & " AND ca_weibgu = '" & SqlText(snbmR.Weibgu) & "' "
        strSql = strSql & " AND ca_chart = '" & SqlText(snbmR.Chart) & "' "
        strSql = strSql & " AND ca_yuhyung = '" & SqlText(snbmR.Yuhyung) & "' "
        strSql = strSql & " AND ca_ymd = '" & SqlText(snbmR.Ymd) & "' "
        strSql = strSql & " AND ca_number = " & yNumber & " "
        strSql = strSql & " AND ca_sunapgu = '" & SqlText(snbmR.Sunapgu) & "' "
        strSql = strSql & " AND ca_cancel = '0' "

        dt = My_SELECT(myCon, strSql, WSREC.DBDir)
        ' Only the first matching row is used below; any further rows with the same key are
        ' ignored.
        If dt.Rows.Count = 0 Then Return False

        If UCase(WSREC.Setup234) = "5" Then
            ' Answering No returns True, which blocks the deletion because the approval is still
            ' active.
            If Msg("카드 승인내역이 있습니다." & vbCrLf & "카드 승인내역을 취소하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then Return True
            Dim cardR As New pelnodexCalculateStructure.clsCalculateStructure.cardRecord
            cardDR = dt.Rows(0)
            Jan = ""

            With cardR
                .Saup = Trim(cardDR!ca_saup & "")
                ' Bon "2" and the stored approval number and date are passed to NP_CardSet. The
                ' reply is read back from Jan after the call.
                Bon = "2"
                .Amount = cardDR!ca_amount
                .Vat = Trim(cardDR!ca_vat & "")
                .Halbu = Trim(cardDR!ca_halbu & "")
                ' The original approval number and date go into prevAuthNum/prevOkymd.
                ' cardAuthCancel uses them to find the card row, while AuthNum/AuthDate receive
                ' the new values from the reply.
                .prevAuthNum = Trim(cardDR!ca_authnum & "")
                .prevOkymd = Trim(cardDR!ca_authdate & "")
                .Number = cardDR!ca_number
                .Yuhyung = cardDR!ca_yuhyung
                .Jinchal = cardDR!ca_jinchal
                .Suname = cardDR!ca_suname
                .Ymd = cardDR!ca_ymd
                .Weibgu = cardDR!ca_weibgu
                .Chart = cardDR!ca_chart
            End With

            Ref.PelnodexCardAuth.NP_CardSet(CurrentUser, cardR.Saup, Bon, cardR.Amount, Jan, cardR.Vat, cardR.Halbu, False, "0", cardR.prevAuthNum)
            Dim isOk As Boolean
            isOk = False

            sArr = Split(Jan, "|")
            ' The raw reply is logged before it is parsed, so rejected replies are recorded too.
            ErrLog2(Jan)

            ' A leading "0" in the pipe-separated reply counts as a refusal. A reply with fewer
            ' than ten fields is treated the same way.
            If sArr.Length < 10 OrElse sArr(0) = "0" Then
                cardAuthCheck = True
                isOk = False
            Else
                ' Field 1 is split by position: characters 1-16 become cardNO, character 17 is
                ' skipped, and characters 18-21 become endTerm. For a 21-character field, all 21
                ' characters except the 17th are kept.
                cardR.cardNO = Microsoft.VisualBasic.Left(sArr(1), 16)
                cardR.endTerm = Mid(sArr(1), 18, 4)
                cardR.cardNm = sArr(2)
                cardR.AuthDate = sArr(3)
                cardR.AuthNum = sArr(4)
                cardR.Balgub = sArr(5)
                cardR.balgubMyung = sArr(6)
                cardR.Meaib = sArr(7)
                cardR.meaibMyung = sArr(8)
                cardR.cardInfo = sArr(9)

                isOk = True
            End If

            If isOk Then
                ' Deletion is allowed only when the card row was updated; a failed update keeps
                ' the result True.
                If cardAuthCancel(cardR) = True Then
                    cardAuthCheck = False
                Else
                    cardAuthCheck = True
                End If
            Else
                cardAuthCheck = True
            End If
        Else
            cardAuthCheck = True
        End If

        cardAuthCheck = cardAuthCheck
    End Function

    ''' <summary>
    ''' Marks the active card row as cancelled and stores the new approval number and date. The row
    ''' is found by the original approval (prevAuthNum/prevOkymd compared with
    ''' ca_authnum/ca_authdate) plus the payment key and instalment. Then the cancellation is logged
    ''' and cardLogTableInsert is called. Any exception returns False and skips both log steps.
    ''' </summary>
    Private Function cardAuthCancel(ByVal cardR As pelnodexCalculateStructure.clsCalculateStructure.cardRecord) As Boolean
        Dim strSql As String

        Try
            ' vanGu is set from Setup234 before the record is handed to cardLogTableInsert.
            cardR.vanGu = Trim(WSREC.Setup234)
            strSql = String.Format(" UPDATE card SET
                 ca_cancel = '1',
                 ca_authnum = '{0}',
                 ca_authdate = '{1}',
                 ca_prevauthnum = '{2}',
                 ca_prevokymd = '{3}',
                 ca_junmun = '{4}'
               WHERE ca_cancel ='0'
                 AND ca_ymd = '{5}'
                 AND ca_number = '{6}'
                 AND ca_saup = '{7}'
                 AND ca_weibgu = '{8}'
                 AND ca_chart = '{9}'
                 AND ca_yuhyung = '{10}'
                 AND ca_jinchal = '{11}'
                 AND ca_authnum = '{12}'
                 AND ca_authdate = '{13}'
                 AND ca_halbu = '{14}' ",
                 SqlText(cardR.AuthNum),
                 SqlText(cardR.AuthDate),
                 SqlText(cardR.prevAuthNum),
                 SqlText(cardR.prevOkymd),
                 SqlText(cardR.Junmun),
                 SqlText(cardR.Ymd),
                 cardR.Number,
                 SqlText(cardR.Saup),
                 SqlText(cardR.Weibgu), SqlText(cardR.Chart), SqlText(cardR.Yuhyung), SqlText(cardR.Jinchal), SqlText(cardR.prevAuthNum), SqlText(cardR.prevOkymd), SqlText(cardR.Halbu))
            My_EXECUTE(myCon, strSql, WSREC.DBDir)
            ' The log is written only after My_EXECUTE returns without throwing; a row that
            ' matched nothing is still logged.
            snLogSave("3", cardR.Saup, cardR.Weibgu, cardR.Chart, cardR.Yuhyung, cardR.Jinchal, cardR.Ymd, cardR.Number, "U-C")
            cardLogTableInsert(cardR)
            cardAuthCancel = True
        Catch ex As Exception
            cardAuthCancel = False
        End Try
    End Function


    ''' <summary>
    ''' Removes a payment from the yearly tables, keyed by snAuto. The tongjang rows for that snAuto
    ''' and date go first, then the sn row. The st and sl rows follow only when their table names
    ''' are not empty; the deposit-refund path passes "" for both. The deletion is logged before any
    ''' row is removed.
    ''' </summary>
    Private Sub yongsuDelete(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Snymd As String, ByVal snAuto As Double,
                             ByVal yNumber As Double, ByVal snTbl As String, ByVal stTbl As String, ByVal slTbl As String, ByVal Fymd As String, ByVal Lymd As String)
        Dim strSql As String

        snLogSave("12", Saup, Weibgu, Chart, Yuhyung, Jinchal, Snymd, yNumber, "D")

        strSql = " DELETE FROM tongjang "
        strSql = strSql & " WHERE tj_snauto = " & snAuto & " "
        strSql = strSql & " AND tj_ymd = '" & SqlText(Snymd) & "' "
        My_EXECUTE((myCon), strSql, WSREC.DBDir)


        strSql = " DELETE FROM " & snTbl & ""
        strSql = strSql & " WHERE sn_auto = " & snAuto & " "
        My_EXECUTE((myCon), strSql, WSREC.DBDir)

        If stTbl <> "" Then
            strSql = " DELETE FROM " & stTbl & " "
            strSql = strSql & " WHERE st_snauto = " & snAuto & " "
            My_EXECUTE((myCon), strSql, WSREC.DBDir)
        End If

        If slTbl <> "" Then
            strSql = " DELETE FROM " & slTbl & " "
            strSql = strSql & " WHERE sl_snauto = " & snAuto & " "
            My_EXECUTE((myCon), strSql, WSREC.DBDir)
        End If

        ' The closing status is saved again only when closing is in use and the user's Part is
        ' "9", covering the Fymd to Lymd span.
        If BaseListR.수납마감.사용 Then
            If Trim(pUsrR.Part) = "9" Then
                Call clsEnd.pStatusSave("0100", Chart, "0", Fymd, Lymd, pUsrR)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reacts only to right-clicks on sheet 0 when it has rows. The menu always shows the delete,
    ''' receipt and detail items and hides the calculation and deposit deletes.
    ''' </summary>
    Private Sub sprYongsu_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprYongsu.CellClick
        Dim sEnd As String

        Select Case sprYongsu.ActiveSheetIndex
            Case 0
                With sprYongsu.Sheets(0)
                    If .RowCount = 0 Then Exit Sub

                    If e.Button = Windows.Forms.MouseButtons.Right Then
                        SetActiveCell_RClick(sender, e)
                        계산내역삭제.Visible = False
                        보증선납금삭제.Visible = False
                        수납내역삭제.Visible = True
                        영수증.Visible = True
                        진료비세부내역서.Visible = True
                        mnuEnd.Visible = False
                        mnuEndCancel.Visible = False

                        If BaseListR.수납마감.사용 Then
                            If pUsrR.Part = "9" Then
                                ' A Magenta fore colour in column 0 marks the row as closed ("1").
                                ' In that case only mnuEndCancel is enabled; otherwise only mnuEnd
                                ' is. Both items show only when closing is in use and Part is "9".
                                sEnd = If(.Cells(e.Row, 0).ForeColor = Color.Magenta, "1", "0")
                                mnuEnd.Visible = True
                                mnuEndCancel.Visible = True
                                mnuEnd.Enabled = If(Trim(sEnd) = "1", False, True)
                                mnuEndCancel.Enabled = If(Trim(sEnd) = "1", True, False)
                            End If
                        End If

                        ctms.Show(Cursor.Position)
                    End If
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Dispatches on the type stored in the active row's Tag. A snblRecord with Auto 0 or less does
    ''' nothing, and a Tag of any other type exits.
    ''' </summary>
    Private Sub 수납내역삭제_Click(sender As Object, e As EventArgs) Handles 수납내역삭제.Click
        Dim SnblR As New snblRecord

        With sprYongsu.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            If TypeOf (.Cells(.ActiveRowIndex, 0).Tag) Is snblRecord Then
                SnblR = CType(.Cells(.ActiveRowIndex, 0).Tag, snblRecord)

                If SnblR.Auto > 0 Then
                    ' Section "1" entries are cancelled singly. If snAuto is already set, the
                    ' entry is refused and the user is told to cancel it in the care program.
                    If SnblR.Section = "1" Then  '케어수납
                        If SnblR.snAuto > 0 Then
                            Msg("케어수납 분리된 자료입니다. 케어수납 프로그램에서 취소해주세요.")
                            Exit Sub
                        End If

                        If Msg("해당 Care수납내역을 지우시겠습니까? ", vbYesNo) = DialogResult.No Then Exit Sub

                        sunapCancel(SnblR.Auto)

                    Else
                        Dim snAuto As Integer = 0
                        ' Collects every entry that shares the selected entry's snbl_snauto, year
                        ' and section. The user confirms the total count once, then each entry is
                        ' cancelled in turn. For example, three entries from one payment give "총
                        ' 3건", and sunapCancel runs three times.
                        Dim autoList As List(Of Integer) = SnblAutoList(SnblR, snAuto)

                        If autoList.Count = 0 Then
                            Msg("데이터가 존재하지 않습니다.")
                            Exit Sub
                        End If
                        If Msg("수납당시의 내역(총 " & autoList.Count & "건)을 모두 지우시겠습니까? ", vbYesNo) = DialogResult.No Then Exit Sub

                        For cnt = 0 To autoList.Count - 1
                            Call sunapCancel(autoList(cnt))
                        Next

                    End If
                    ' The sheet is emptied before listLoad so the rows rebuilt from the database
                    ' replace the old ones.
                    sprYongsu.ActiveSheet.RowCount = 0
                    listLoad()
                End If

            ElseIf TypeOf (.Cells(.ActiveRowIndex, 0).Tag) Is snbmRecord Then
                If .RowCount = 0 Then Exit Sub

                If Msg("선납금 환불건을 삭제하시겠습니까?", vbYesNo) = DialogResult.No Then Exit Sub

                Dim snbmR As snbmRecord
                snbmR = CType(.Cells(.ActiveRowIndex, 0).Tag, snbmRecord)
                ' snblAuto points to the sn row of this refund, which lives in the table for the
                ' first four characters of Ymd. A Ymd starting with YYYY reads snYYYY.
                Dim tAuto As Integer = snbmR.snblAuto
                Dim snTbl As String = "sn" + Microsoft.VisualBasic.Left(snbmR.Ymd, 4)
                Dim strSql As String = String.Format(" SELECT sn_saup, sn_weibgu, sn_chart, sn_yuhyung, sn_jinchal, sn_number, sn_fymd, sn_lymd FROM {0} 
                          WHERE sn_auto = {1}", snTbl, tAuto)
                Dim dt As DataTable = My_SELECT(myCon, strSql, WSREC.DBDir)
                ' When the sn row is already gone, nothing is deleted, but the snbatchmoney
                ' updates below still run.
                If dt.Rows.Count > 0 Then
                    With dt.Rows(0)
                        Call yongsuDelete(Trim(.Item("sn_saup") & ""), Trim(.Item("sn_weibgu") & ""), Trim(.Item("sn_chart") & ""), Trim(.Item("sn_yuhyung") & ""),
                                              Trim(.Item("sn_jinchal") & ""), snbmR.Ymd, tAuto, .Item("sn_number"), snTbl, "", "",
                                              Trim(.Item("sn_fymd") & ""), Trim(.Item("sn_lymd") & ""))
                    End With
                End If
                dt.Dispose()
                ' The first statement marks refund row snbm_auto as cancelled. The second adds
                ' depositKumak back to the rest of the deposit row snbmAuto. MySQL evaluates
                ' single-table SET items left to right, so snbm_check compares against the new
                ' rest. For example, deposit 5000, rest 3000 and a refund of 2000 give rest 5000,
                ' and snbm_check becomes '0'.
                strSql = String.Format(" UPDATE snbatchmoney SET 
                          snbm_dc = '1'
                         ,snbm_dcuser = '{0}'
                         ,snbm_dcdate = DATE_FORMAT(now(), '%Y%m%d%H%i%s')
                          WHERE snbm_auto = {1};
                         UPDATE snbatchmoney SET 
                          snbm_depositrest = snbm_depositrest + {2}
                         ,snbm_check = CASE WHEN snbm_depositkumak = snbm_depositrest THEN '0' ELSE '1' END
                          WHERE snbm_auto = {3};", SqlText(pUsrR.ID), snbmR.Auto, snbmR.depositKumak, snbmR.snbmAuto)
                My_EXECUTE(myCon, strSql, WSREC.DBDir)
                Call listLoad()
            Else
                Exit Sub
            End If

        End With
    End Sub

    ''' <summary>
    ''' Returns the snbl_auto values of all snbatchlist rows that share the given row's snbl_snauto
    ''' within the same year and section. SnAuto receives the first row's snbl_snauto, or 0 when
    ''' nothing matches. For Section "1" the list is empty and SnAuto is left as the caller passed
    ''' it.
    ''' </summary>
    Private Function SnblAutoList(ByVal snblR As snblRecord, ByRef SnAuto As Integer) As List(Of Integer)
        SnblAutoList = New List(Of Integer)
        If snblR.Section = "1" Then Return SnblAutoList

        SnAuto = 0

        Dim strSql As String = " SELECT snbl_auto, snbl_snauto FROM snbatchlist "
        strSql = strSql & " WHERE snbl_snauto IN (SELECT snbl_snauto FROM snbatchlist WHERE snbl_auto = " & snblR.Auto & " )"
        strSql = strSql & " AND LEFT(snbl_snymd, 4) = '" & SqlText(Microsoft.VisualBasic.Left(snblR.Snymd, 4)) & "' "
        strSql = strSql & " AND snbl_section = '" & SqlText(snblR.Section) & "' "
        strSql = strSql & " ORDER BY snbl_snauto "

        Dim dt As DataTable = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            SnAuto = dt.Rows(0)(1)
            For Each ldr As DataRow In dt.Rows
                SnblAutoList.Add(ldr(0))
            Next
        End If

        dt = Nothing

    End Function

    ''' <summary>
    ''' Cancels one snbatchlist entry. The entry and its batch must both load, or the method stops
    ''' with a message. Section "0" entries must pass the cash, card and care checks before their
    ''' yearly rows are deleted. Then the batch balance is restored, any deposit is cancelled, and
    ''' the entry is marked as cancelled (snbl_dc '1'). The entry row itself is never deleted.
    ''' </summary>
    Private Sub sunapCancel(ByVal snblAuto As Double)
        Dim snbR As New snbRecord
        Dim snblR As New snblRecord

        If snblReadFromAuto(snblR, snblAuto) = False Then _
            Msg(" 수납내역이 존재하지 않습니다.!!") : Exit Sub
        If snbReadFromAuto(snbR, snblR.snbAuto) = False Then _
            Msg(" 계산내역이 존재하지 않습니다.!!") : Exit Sub

        Dim snbR_bef As snbRecord
        Dim strSql As String

        Select Case Trim(snblR.Section)
            Case "0"  ' 케어수납 외의 수납
                Dim sunapTbl As String = "sn" + Microsoft.VisualBasic.Left(snblR.Snymd, 4)
                ' The sn table for the year must already exist. The st and sl tables are created
                ' when missing, so yongsuDelete can delete from them.
                If TableExist(myCon, "sunap", WSREC.DBDir, sunapTbl, False) = False Then
                    Msg(" 해당년도의 수납 테이블이 존재하지 않습니다.!!") : Exit Sub
                End If
                Dim sunapTongTbl As String = "st" + Microsoft.VisualBasic.Left(snblR.Snymd, 4)
                TableCreate(myCon, "sunap", WSREC.DBDir, sunapTongTbl)

                Dim sunapListTbl As String = "sl" + Microsoft.VisualBasic.Left(snblR.Snymd, 4)
                TableCreate(myCon, "sunap", WSREC.DBDir, sunapListTbl)

                ' yNumber is the payment number stored on the sn row; it is 0 when the row is not
                ' found. It keys both approval checks.
                Dim yNumber As Double = yongsuNumberSeek(snbR.Chart, snblR.snAuto, sunapTbl)

                Dim snbmR As New snbmRecord
                With snbmR
                    .Saup = snbR.Saup

                    .Chart = snbR.Chart
                    .Weibgu = snbR.Weibgu
                    .Yuhyung = snbR.Yuhyung
                    .Jinchal = snbR.Jinchal
                    .Ymd = snblR.Snymd
                    .Sunapgu = snblR.Sunapgu
                End With

                ' The cash receipt check is skipped when Setup230 is "Y". The card check runs only
                ' when the third character of Setup99 is "Y". A True result from either check ends
                ' the cancellation before anything is deleted.
                If UCase(WSREC.Setup230) <> "Y" Then
                    If cashAuthCheck(snbmR, yNumber) = True Then
                        Msg(" 현금영수증 승인내역이 존재합니다.!!" & vbCrLf & " 현금영수증 승인내역을 취소후 삭제 할 수 있습니다.!!") : Exit Sub
                    End If
                End If

                If UCase(Microsoft.VisualBasic.Mid(WSREC.Setup99, 3, 1)) = "Y" Then
                    If cardAuthCheck(snbmR, yNumber) = True Then
                        Msg(" 카드승인내역이 존재합니다.!!" & vbCrLf & " 카드승인내역을 취소후 삭제 할 수 있습니다.!!") : Exit Sub
                    End If
                End If

                ' For type "05", the care message record is flagged or removed before the delete.
                ' Its result does not stop the cancellation.
                If Trim(snbR.Yuhyung) = "05" Then
                    Call careAuthCheck(snbR.Saup, snbR.Weibgu, snbR.Chart, snbR.Yuhyung, snbR.Ibymd, snbR.Fymd, snbR.Lymd)
                End If

                Call yongsuDelete(snbR.Saup, snbR.Weibgu, snbR.Chart, snbR.Yuhyung,
                                 snbR.Jinchal, snblR.Snymd, snblR.snAuto,
                                  yNumber, sunapTbl, sunapTongTbl, sunapListTbl, snbR.Fymd, snbR.Lymd)
        End Select

        snbR_bef = snbR

        Select Case Trim(snblR.Section)
            Case "1"  ' 케어수납
                With snbR_bef
                    ' Each care part gets its amount and discount back. careCheck becomes "0" when
                    ' the three rests add up to careTotal again. For example, a total of 900 with
                    ' rests 300, 300 and 300 gives "0".
                    .careRest = .careRest + snblR.careKumak + snblR.careDcKumak
                    .daiperRest = .daiperRest + snblR.daiperKumak + snblR.daiperDcKumak
                    .etcRest = .etcRest + snblR.etcKumak + snblR.etcDcKumak

                    If .careTotal = .careRest + .daiperRest + .etcRest Then
                        .careCheck = "0"
                    Else
                        .careCheck = "1"
                    End If

                    strSql = " UPDATE snbatch SET "
                    strSql = strSql & " snb_carerest = " & .careRest & ", "
                    strSql = strSql & " snb_daiperrest = " & .daiperRest & ", "
                    strSql = strSql & " snb_etcrest = " & .etcRest & ", "
                    strSql = strSql & " snb_carecheck = '" & .careCheck & "' "
                    strSql = strSql & " WHERE snb_auto = " & snbR.Auto & " "

                    My_EXECUTE(myCon, strSql, WSREC.DBDir)
                End With

            Case Else
                With snblR
                    Select Case .Sunapgu
                        Case "5"  ' 환불
                            ' A refund (Sunapgu "5") stores a positive cash amount, so it is
                            ' negated here and lowers the rest instead of raising it.
                            .cashKumak = (.cashKumak * (-1))
                    End Select
                End With

                With snbR_bef
                    ' The rest grows by everything this entry paid. For example, a rest of 1000
                    ' plus cash 3000 gives 4000. If snKumak is 4000, the batch counts as fully
                    ' unpaid again and Check becomes "0"; any other value gives "1".
                    .restKumak = .restKumak + snblR.cashKumak + snblR.cashYongKumak + snblR.cardKumak + snblR.dcKumak

                    If .snKumak = .restKumak Then
                        .Check = "0"
                    Else
                        .Check = "1"
                    End If

                    strSql = " UPDATE snbatch SET "
                    strSql = strSql & " snb_restkumak = " & .restKumak & ", "
                    strSql = strSql & " snb_check = '" & .Check & "' "
                    strSql = strSql & " WHERE snb_auto = " & snbR.Auto & " "

                    My_EXECUTE(myCon, strSql, WSREC.DBDir)
                End With
        End Select
        CsLog.Save(WSREC.DBDir, "snbatch", SaveLogKind.U, pUsrR.ID, $"AND snb_auto = {snbR.Auto}")

        ' A deposit used by this entry is cancelled before the entry is marked, keyed by chart and
        ' entry Auto.
        If snblR.depositKumak > 0 Then
            depositCancel(snbR.Chart, snblR.Auto)
        End If

        strSql = " UPDATE snbatchlist SET "
        strSql = strSql & " snbl_dc = '1', "
        strSql = strSql & " snbl_dcuser = '" & SqlText(pUsrR.ID) & "', "
        strSql = strSql & " snbl_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        strSql = strSql & " WHERE snbl_auto = " & snblAuto
        My_EXECUTE(myCon, strSql, WSREC.DBDir)
        CsLog.Save(WSREC.DBDir, "snbatchlist", SaveLogKind.D, pUsrR.ID, $"AND snbl_auto = {snblAuto}")

    End Sub


    ''' <summary>
    ''' Loads an entry by auto number but skips cancelled rows (snbl_dc '1'). An entry that was
    ''' already cancelled therefore reports as missing. snblR is reset first, so a failed read
    ''' leaves a fresh record.
    ''' </summary>
    Private Function snblReadFromAuto(ByRef snblR As snblRecord, ByVal snblAuto As Double) As Boolean
        snblR = New snblRecord(True)

        Dim dt As DataTable
        Dim strSql As String

        strSql = " SELECT * FROM snbatchlist "
        strSql = strSql & " WHERE snbl_auto = " & snblAuto & " "
        strSql = strSql & " AND snbl_dc <> '1' "

        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            snblReadFromAuto = False
        Else
            snblReadFromAuto = True
            snblR = snblReadFromDR(dt.Rows(0))
        End If

        dt = Nothing
    End Function

    ''' <summary>
    ''' Reads sn_number for the chart and snAuto from the given yearly table, or returns 0 when no
    ''' row matches.
    ''' </summary>
    Private Function yongsuNumberSeek(ByVal Chart As String, ByVal snAuto As Double, ByVal snTbl As String) As Double
        Dim dt As DataTable
        Dim strSql As String

        strSql = " SELECT sn_number FROM " & snTbl & " "
        strSql = strSql & " WHERE sn_chart = '" & SqlText(Chart) & "' "
        strSql = strSql & " AND sn_auto = " & snAuto & " "

        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            yongsuNumberSeek = 0
        Else
            yongsuNumberSeek = dt.Rows(0)("sn_number")
        End If

        dt = Nothing
    End Function

    ''' <summary>
    ''' Looks up the care message for this stay with message4InCheck and returns False when there is
    ''' none. Order "1" keeps the message but sets msg4_gubun to '3'. Any other Order deletes it.
    ''' </summary>
    Private Function careAuthCheck(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Ibymd As String, ByVal Fymd As String, ByVal Lymd As String) As Boolean
        Dim strSql As String
        Dim Auto As Double
        Dim Order As String

        Order = ""

        If message4InCheck(Saup, Weibgu, Chart, Yuhyung, Ibymd, Fymd, Lymd, Auto, Order) = False Then
            careAuthCheck = False
            Exit Function
        End If

        If Order = "1" Then
            strSql = " UPDATE nmessage4in SET "
            strSql = strSql & " msg4_gubun = '3' "
            strSql = strSql & " WHERE msg4_auto = " & Auto & " "
            My_EXECUTE(myCon, strSql, WSREC.DBDir)
        Else
            strSql = " DELETE FROM nmessage4in "
            strSql = strSql & " WHERE msg4_auto = " & Auto & " "
            My_EXECUTE(myCon, strSql, WSREC.DBDir)
        End If

        careAuthCheck = True
    End Function

End Class

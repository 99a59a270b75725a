' Loads a saved payment record into the receipt form and handles the accounting list's clicks,
' context menu and buttons: delete, card-cancel request, reprint, daily print, exchange and
' refund, plus the amount grid's buttons. The shared Sections array carries records between steps.
' Slot 0 is the combined view, slot 1 the 양방 (Western) view and slot 2 the 한방 (Korean medicine)
' view; yongsuLoad fills them and the refund path reads them back. Every row action first resolves
' the list row with GetSnR_ByRow and treats Auto = 0 as "no record", doing nothing. After a
' change, misuTotalDisplay and listLoad are called so the totals and the list match the database.
Imports GrapeCity.Spreadsheet
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon.modCommon
Imports priveVik.modBill
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "서식로드"
    ''' <summary>
    ''' The first four characters of snYmd pick the yearly tables, so "20240315" makes sure sn2024,
    ''' st2024 and sl2024 exist before the read. If sunapTableRead fails, nothing on the form is
    ''' touched.
    ''' </summary>
    Private Sub yongsuLoad(snAuto As Double, snYmd As String, Optional reLoad As Boolean = False)
        Dim snR As New pelnodexCalculateStructure.clsCalculateStructure.snRecord
        TableCreate(myCon, "sunap", WSREC.DBDir, "sn" & Microsoft.VisualBasic.Left(snYmd, 4))
        TableCreate(myCon, "sunap", WSREC.DBDir, "st" & Microsoft.VisualBasic.Left(snYmd, 4))
        TableCreate(myCon, "sunap", WSREC.DBDir, "sl" & Microsoft.VisualBasic.Left(snYmd, 4))
        With snR
            If Not sunapTableRead(snAuto, snYmd, snR, "", "", "", False, reLoad) Then Exit Sub

            ' For sunapGu "5" every amount is forced negative. Only positive values are flipped,
            ' so Cash 10000 becomes -10000 and an amount that is already negative stays as it is.
            If Trim(.sunapGu) = "5" Then
                If .Cash > 0 Then .Cash = -.Cash
                If .Card > 0 Then .Card = -.Card
                If .CashYongKumak > 0 Then .CashYongKumak = -.CashYongKumak
                If .snKumak > 0 Then .snKumak = -.snKumak
                If .wonSunapKumak > 0 Then .wonSunapKumak = -.wonSunapKumak
            End If
            ' T is a code passed to yongsuTypeCheck together with Lymd: 1 for 양방, 2 for 한방, and 4
            ' when the clinic runs 한방, Weibgu is "1" and Setup100 is "T". The returned type
            ' chooses the layout and the display branch below.
            Dim T As Integer = 1 '양방
            If .Hanbang Then T = 2 '한방
            If WSREC.HanbangYn AndAlso Trim(.Weibgu) = "1" AndAlso UCase(WSREC.Setup100) = "T" Then T = 4 '한방 + 양방
            yongsuType = yongsuTypeCheck(T, .Lymd)

#Region "용수형태별 금액 표시"
            '용수형태 자동선택
            yongsuFormSetting(yongsuType)

            '재진표시
            injukDisplay(snR)

            '금액표시
            Me.Sections(0) = snR


            ' Each type fills its own section slot and grid. Type 3 also shows the combined
            ' section on sprAll, and type 4 uses only the combined section. A value outside 1 to 4
            ' leaves just Sections(0) assigned, with no amount or grid display.
            Select Case yongsuType
                Case 1
                    Me.Sections(1) = snR
                    '양방
                    kumakDisplay(Me.Sections(1), 1, 0, 0)

                    stDisplay(Me.Sections(1), Me.sprYangbang, 1)
                Case 2
                    Me.Sections(2) = snR
                    '한방 금액 변경
                    kumakDisplay(Me.Sections(2), 2, 0, 0)

                    stDisplayH(Me.Sections(2), Me.sprHanBang)
                Case 3
                    If .Hanbang Then
                        Me.Sections(2) = snR
                        '한방 금액 변경
                        kumakDisplay(Me.Sections(2), 2, 0, 0)

                        stDisplayH(Me.Sections(2), Me.sprHanBang)
                    Else
                        Me.Sections(1) = snR
                        '양방
                        kumakDisplay(Me.Sections(1), 1, 0, 0)

                        stDisplay(Me.Sections(1), Me.sprYangbang, 1)
                    End If

                    ' In type 3 the combined grid shows Sections(0), which holds the same record
                    ' that was just placed in slot 1 or 2.
                    stDisplay(Me.Sections(0), Me.sprAll, 0)
                Case 4
                    ' Type 4 shows the combined section's amounts with display code 1, the same
                    ' code the 양방 branch uses.
                    kumakDisplay(Me.Sections(0), 1, 0, 0)

                    stDisplay(Me.Sections(0), Me.sprAll, 0)
            End Select
#End Region
        End With
    End Sub
#End Region

    Private Sub sprList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellClick
        Dim curCheck As Double
        Dim ComSpread As SheetView = sprList.ActiveSheet
        Dim T As String '진찰유무
        ' A click on the "C" column header toggles every row's check, and the header cell's Tag
        ' remembers the state between clicks.
        If e.ColumnHeader = True Then
            If e.Column = ComSpread.Columns("C").Index Then
                Dim hChk As String = Trim(ComSpread.ColumnHeader.Cells(0, ComSpread.Columns("C").Index).Tag)
                ComSpread.ColumnHeader.Cells(0, ComSpread.Columns("C").Index).Tag = If(hChk = "1", "", "1")
                Dim i As Integer
                For i = 0 To ComSpread.RowCount - 1
                    ' When the Tag was not "1" before the click, every row becomes True, so the
                    ' first header click checks all rows and the next one clears them.
                    ComSpread.Cells(i, ComSpread.Columns("C").Index).Value = If(hChk = "1", 0, 1) = 1
                Next
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            curCheck = 0
            ' The refund item appears only when the row's card amount is numeric and above zero,
            ' so a blank or zero card amount hides it.
            If IsNumeric(ComSpread.Cells(e.Row, ComSpread.Columns("카드수납").Index).Value) Then
                curCheck = ComSpread.Cells(e.Row, ComSpread.Columns("카드수납").Index).Value
            End If
            If curCheck > 0 Then
                mnuRefund.Visible = True
            Else
                mnuRefund.Visible = False
            End If
            '진찰유무
            T = ComSpread.Cells(e.Row, ComSpread.Columns("완료여부").Index).Value
            ' A completion flag of "1" allows only the cancel-completion item; any other value
            ' allows only the complete item.
            If Trim(T) = "1" Then
                mnuEnd.Enabled = False : mnuEndCancel.Enabled = True
            Else
                mnuEnd.Enabled = True : mnuEndCancel.Enabled = False
            End If

            mbarAccounting.SetContextMenuEx(sender, mnuAccountingMenu)
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Column = ComSpread.Columns("C").Index Then
                ' A negative row index means no data row was hit, so there is nothing to toggle.
                If e.Row < 0 Then Exit Sub
                Dim cChk As Boolean = ComSpread.Cells(e.Row, 0).Value
                ' A checked cell becomes False and anything else becomes True.
                ComSpread.Cells(e.Row, 0).Value = If(cChk, 0, 1) = 1
            End If
        End If

        ComSpread = Nothing
    End Sub

#Region "마우스 메뉴"

    Private Sub mnuAccountingDelete_Click(sender As Object, e As EventArgs) Handles mnuAccountingDelete.Click
        Dim snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord = GetSnR_ByRow(sprList.ActiveSheet.ActiveRowIndex)
        If snR.Auto = 0 Then Exit Sub

        ' Card payments made through the MediHome path need a confirmation, and then a cancel
        ' request is sent before the local delete. Answering No leaves everything unchanged.
        If snR.MediSunapBool = "1" Then
            If Msg(Format(myVal(snR.Ymd), "0000년 00월 00일") & vbCrLf & " 메디홈카드승인내역 및 수납데이터를 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.Yes Then
                MediCardCancel(snR.Auto, snR.Chart, snR.Ymd)
            Else
                Exit Sub
            End If
        Else
            If MsgBox(Format(myVal(snR.Ymd), "0000년 00월 00일") & " 수납데이터를 삭제 하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가나다 정보 (주)") = MsgBoxResult.No Then Exit Sub
        End If

        ' The delete runs before the grids are cleared and the totals and list reloaded, so the
        ' list no longer shows the removed row.
        snDelete(snR.Auto, snR.Ymd, False)

        spreadClear()
        misuTotalDisplay()
        listLoad()
    End Sub

    ''' <summary>
    ''' The year table comes from the first four characters of Ymd. The chart is escaped and snAuto
    ''' passes through Val, so text that is not a number becomes 0 and no row matches.
    ''' </summary>
    Private Function MediCardCancel(snAuto As String, Chart As String, Ymd As String) As Boolean
        Dim mySql As String
        Dim myDt As DataTable
        Dim LYmd As String = Microsoft.VisualBasic.Left(Ymd, 4)
        Dim [myClass] As New pelnodexCalculateStructure.clsCalculateStructure.MediCardRecord

        mySql = String.Format(" SELECT a.sn_saup, a.sn_ymd, a.sn_number, a.sn_weibgu, a.sn_chart, a.sn_yuhyung, a.sn_suname, b.mh_aprvno, b.mh_aprvymd, b.mh_aprvamt,
				a.sn_saup, a.sn_jinchal, b.mh_acquirecd, b.mh_aprvcancel, b.mh_payid, b.mh_snauto from sn{0} a, medisunap b WHERE sn_auto = mh_snauto
                 AND sn_chart = '{1}' AND sn_auto = {2} ", LYmd, Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(Chart, "")), Val(snAuto))
        myDt = My_SELECT(myCon, mySql, WSREC.DBDir)
        With [myClass]
            ' If the join returns several rows, the last row's values remain. With no rows the
            ' record keeps its default values, and the packet below is built from them.
            If myDt.Rows.Count <> 0 Then
                For Each tempDR As DataRow In myDt.Rows
                    .Saup = tempDR("sn_saup")
                    .snAuto = tempDR("mh_snauto")
                    .Ymd = tempDR("sn_ymd")
                    .Number = tempDR("sn_number")
                    .Weibgu = tempDR("sn_weibgu")
                    .Chart = tempDR("sn_chart")
                    .Yuhyung = tempDR("sn_yuhyung")
                    .Suname = tempDR("sn_suname")
                    .AprvNo = tempDR("mh_aprvno")
                    .AprvYmd = tempDR("mh_aprvymd")
                    .Kumak = tempDR("mh_aprvamt")
                    .Saup = tempDR("sn_saup")
                    .Jinchal = tempDR("sn_jinchal")
                    .AcquiredCD = tempDR("mh_acquirecd")
                    .PayID = tempDR("mh_payid")
                    .AprvCancel = tempDR("mh_aprvcancel")
                Next
            End If
        End With

        ' The JSON packet is titled MediCardCancelRequest and carries the approval number, amount,
        ' pay ID and keys that the receiving side needs to match the approval.
        Dim SendPacket As New Newtonsoft.Json.Linq.JObject
        With SendPacket
            .Add("TITLE", "MediCardCancelRequest")
            .Add("Saup", [myClass].Saup)
            .Add("Chart", [myClass].Chart)
            .Add("PayID", [myClass].PayID)
            .Add("Kumak", [myClass].Kumak)
            .Add("AprvNo", [myClass].AprvNo)
            .Add("Number", [myClass].Number)
            .Add("snAuto", [myClass].snAuto)
            .Add("AprvYmd", [myClass].AprvYmd)
            .Add("Ymd", [myClass].Ymd)
        End With
        Dim myJson As String = SendPacket.ToString
        ' The request is only sent, with no reply read here. The function returns True whenever
        ' Send returns, and the caller ignores the result.
        MediHomeSocketClient.Send(myJson)
        Return True
    End Function

    Private Sub mnuAccountingRePrint_Click(sender As Object, e As EventArgs) Handles mnuAccountingRePrint.Click
        Dim ComSpread As SheetView = sprList.ActiveSheet

        ' In blocked mode every selected row in the active column is collected and confirmed once.
        ' The date "2024-03-15" becomes 20240315 and then 2024년 03월 15일 in the message.
        If modPaymentBatchWork.IsBlocked_Spread(sprList, sprList.ActiveSheetIndex) Then
            Dim selectedYmd As New List(Of String)
            Dim selectedRow As New List(Of Integer)
            Dim yongsuDate As String

            With ComSpread
                For r As Integer = 0 To .RowCount - 1
                    If .IsSelected(r, .ActiveColumnIndex) = True Then
                        yongsuDate = Replace(.Cells(r, .Columns("수납일자").Index).Value, "-", "")
                        selectedYmd.Add(Format(Val(yongsuDate), "`0000년 00월 00일`"))
                        selectedRow.Add(r)
                    End If
                Next
            End With
            RePrintYongsu_Blocked(selectedYmd, selectedRow)
        Else
            ' Otherwise only the active row is reprinted, and it asks for its own confirmation.
            RePrintYongsu(ComSpread.ActiveRowIndex, False)
        End If

        ComSpread = Nothing
    End Sub

    Private Sub btnRePrint_Click(sender As Object, e As EventArgs) Handles btnRePrint.Click
        Dim ComSpread As SheetView = sprList.ActiveSheet
        Dim selectedYmd As New List(Of String)
        Dim selectedRow As New List(Of Integer)
        Dim yongsuDate As String
        Dim chk As Boolean
        Dim clYear As String
        Dim chaYear As String = ""

        With ComSpread
            For r As Integer = 0 To .RowCount - 1
                ' Only rows checked in column "C" are reprinted, whatever the selection.
                chk = .Cells(r, .Columns("C").Index).Value
                If chk = True Then
                    yongsuDate = Replace(.Cells(r, .Columns("수납일자").Index).Value, "-", "")
                    clYear = Microsoft.VisualBasic.Left(yongsuDate, 4)
                    ' The yearly tables are created only when the year differs from the previous
                    ' checked row, so consecutive rows of the same year skip the call.
                    If Trim(chaYear) <> Trim(clYear) Then
                        TableCreate(myCon, "sunap", WSREC.DBDir, "sn" & clYear, "st" & clYear, "sl" & clYear)
                        chaYear = Trim(clYear)
                    End If
                    selectedYmd.Add(Format(Val(yongsuDate), "`0000년 00월 00일`"))
                    selectedRow.Add(r)
                End If
            Next
        End With

        ' With nothing checked, the user gets a message and no confirmation dialog.
        If selectedRow.Count = 0 Then
            Msg("재발행할 영수증을 선택해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        RePrintYongsu_Blocked(selectedYmd, selectedRow)
        ComSpread = Nothing
    End Sub

    Private Sub RePrintYongsu_Blocked(ListSnYmd As List(Of String), ListRow As List(Of Integer))
        ' One confirmation lists all the dates, one per line. Passing True below suppresses the
        ' per-row prompt.
        If Msg(Join(ListSnYmd.ToArray, vbCrLf) & " 영수증을 재발행 하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Exit Sub

        For i As Integer = 0 To ListRow.Count - 1
            RePrintYongsu(ListRow(i), True)
        Next

    End Sub

    Private Sub RePrintYongsu(Row As Integer, isBlocked As Boolean)
        Dim snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord = GetSnR_ByRow(Row)
        If snR.Auto = 0 Then Exit Sub
        ' The per-row Yes/No prompt, with No as the default button, appears only for single,
        ' unblocked reprints.
        If isBlocked = False Then
            If MsgBox(Format(myVal(snR.Ymd), "0000년 00월 00일") & " 영수증을 재발행 하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가나다 정보 (주)") = MsgBoxResult.No Then Exit Sub
        End If

        ' The two checkboxes decide whether the payment confirmation and the submission copy are
        ' printed with the receipt.
        Dim shNapbuPrint As Boolean = False
        If chkNapbu.Checked = True Then
            shNapbuPrint = True '진료비납부확인서 출력유무
        End If
        Dim shSubmit As Boolean = False
        If chkSubmit.Checked = True Then
            shSubmit = True '제출용(소득공제) 출력유무
        End If

        yongsuRePrint(snR.Auto, snR.Ymd, shNapbuPrint, shSubmit, False, "", False)

    End Sub

    Private Sub mnuAccountingDayPrint_Click(sender As Object, e As EventArgs) Handles mnuAccountingDayPrint.Click
        Dim snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord = GetSnR_ByRow(sprList.ActiveSheet.ActiveRowIndex)
        If snR.Auto = 0 Then Exit Sub

        ' The chart comes from the form-level billR, not from the row, and the date and number
        ' come from the row's record.
        unitePrintSet(billR.Chart, snR.Num1, snR.Ymd)
    End Sub

    Private Sub mnuAccountingExchange_Click(sender As Object, e As EventArgs) Handles mnuAccountingExchange.Click
        Dim snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord = GetSnR_ByRow(sprList.ActiveSheet.ActiveRowIndex)
        If snR.Auto = 0 Then Exit Sub

        ' After the exchange the totals and list are refreshed, so the list shows the changed
        ' payment.
        sunapChange(snR.Auto, snR.Ymd)
        misuTotalDisplay()
        listLoad()
    End Sub

    Private Sub mnuRefund_Click(sender As Object, e As EventArgs) Handles mnuRefund.Click
        Dim Row As Integer = sprList.ActiveSheet.ActiveRowIndex
        Dim osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord = GetSnR_ByRow(Row)
        Dim nsnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord
        If osnR.Auto = 0 Then Exit Sub

        ' The row is loaded into the form and recalculated first, because the section chosen below
        ' is read from Sections after that recalculation.
        Call yongsuLoadStart(Row)
        '로드후 금액 정산
        calculateStart()

        ' The section is chosen with the same rule yongsuLoad uses: combined when Setup100 is "T"
        ' and Weibgu is "1", otherwise by Hanbang.
        If UCase(WSREC.Setup100) = "T" AndAlso Trim(osnR.Weibgu) = "1" Then
            nsnR = Sections(0)
        Else
            If osnR.Hanbang Then
                nsnR = Sections(2)
            Else
                nsnR = Sections(1)
            End If
        End If

        ' A refund exists only when the recalculated amount is negative. Zero or positive shows a
        ' message and opens no dialog.
        If nsnR.snKumak >= 0 Then
            MsgBox("환불할 금액이 없습니다", vbInformation, "가나다 정보 (주)")
            Exit Sub
        End If

        ' The dialog receives both the original record and the recalculated one.
        refundShow(osnR, nsnR)
        listLoad()
    End Sub
#End Region

#Region "환불"
    Private Sub refundShow(osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, nsnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord)
        Dim pRefund As New frmAccRefund
        With pRefund
            .NewSunapRecord = nsnR
            .SunapRecord = osnR

            ' The dialog opens only when firstSetting returns True.
            If .firstSetting Then .ShowDialog()
        End With
    End Sub

#End Region

#Region "금액변경"
    ''' <summary>
    ''' The row Tag and the column Tag identify which button was pressed.
    ''' </summary>
    Private Sub sprKumak_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprKumak.ButtonClicked
        Dim ComSpread As SheetView = sprKumak.ActiveSheet
        Dim c1 As String = ComSpread.Rows(e.Row).Tag
        Dim c2 As String = ComSpread.Columns(e.Column).Tag

        Select Case Trim(c2)
            ' Buttons in the 적요 column open reason registration: code 23 for discount reasons and
            ' 24 for unpaid reasons. Both the 양방 and 한방 combos are then rebuilt so they show the
            ' new entries.
            Case "적요"
                Select Case c1
                    Case "할인사유"
                        If Msg("할인사유를 등록하시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = DialogResult.OK Then
                            With DllReflection("pelnodexKicho.dll", "clsKicho")
                                .Kt(WSREC, myCon, "23", "Y", CurrentUser)
                            End With
                            sayuComboSet(sprKumak, ComSpread.Rows(c1).Index, ComSpread.Columns("양방").Index, "23")
                            sayuComboSet(sprKumak, ComSpread.Rows(c1).Index, ComSpread.Columns("한방").Index, "23")
                        End If
                    Case "미수사유"
                        If Msg("미수사유를 등록하시겠습니까?", MessageBoxButtons.OKCancel, 1, "") = DialogResult.OK Then
                            With DllReflection("pelnodexKicho.dll", "clsKicho")
                                .Kt(WSREC, myCon, "24", "Y", CurrentUser)
                            End With
                            sayuComboSet(sprKumak, ComSpread.Rows(c1).Index, ComSpread.Columns("양방").Index, "24")
                            sayuComboSet(sprKumak, ComSpread.Rows(c1).Index, ComSpread.Columns("한방").Index, "24")
                        End If
                End Select
            ' The 양방2 and 한방2 buttons on a payment-method row move the whole amount of the
            ' matching base column to that method.
            Case "양방2", "한방2"
                Select Case Trim(c1)
                    Case "카드", "현금영수증", "현금"
                        kumakReset(c1, If(Trim(c2) = "한방2", "한방", "양방"))
                End Select
        End Select
        ComSpread = Nothing
    End Sub

    Private Sub kumakReset(rowTag As String, colTag As String)
        Dim oKumak As Double = 0
        Dim ComSpread As SheetView = sprKumak.ActiveSheet
        ' A non-numeric 수납금액 counts as 0.
        If IsNumeric(CellX(ComSpread, "수납금액", colTag).Value) Then oKumak = CellX(ComSpread, "수납금액", colTag).Value

        CellX(ComSpread, "카드", colTag).Value = ""
        CellX(ComSpread, "현금영수증", colTag).Value = ""
        CellX(ComSpread, "현금", colTag).Value = ""
        ' With 수납금액 50000, pressing the card button leaves 카드 as "50,000" and clears the other two
        ' cells. An amount of 0 formats as an empty string, so all three cells end up blank.
        CellX(ComSpread, rowTag, colTag).Value = Format(oKumak, "#,###")

        ComSpread = Nothing
    End Sub
#End Region

#Region "금액표시 - 키 이벤트"

    Private Sub sprKumak_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprKumak.DialogKey
        Select Case e.KeyCode
            ' Only Enter is handled. It runs keyEvents, and all other dialog keys go through
            ' unchanged.
            Case Keys.Enter
                keyEvents()
        End Select

    End Sub
#End Region

End Class

' Handles the sprKumak amount grid and the surrounding controls of frmYongsu. Pressing Enter in
' the grid or leaving a cell both feed kumakCalculate, which reads one column's amounts,
' recomputes one amount from the edited row, and writes the formatted totals and tax split back.
' Choosing a discount reason applies a percentage to a Sections record through SnRecordDCSetting
' and redraws it with kumakDisplay. The combo handler picks Sections(1) or Sections(2) from the
' column tags "양방" and "한방", while kumakCalculate picks Sections(2) only for column index 3. The
' other handlers toggle stored clsBaseList options, open dialogs, set a list row's sn_kumak2 flag,
' and log the user out on close.
Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Moves the active cell after Enter, chosen by the active column's tag and then the active
    ''' row's tag. Payment rows are recalculated before the cell moves, so the values below are up
    ''' to date when the cursor lands.
    ''' </summary>
    Private Sub keyEvents()
        Dim sp1 As SheetView = sprKumak.ActiveSheet
        Dim nR As Integer = sp1.ActiveRowIndex
        Dim nC As Integer = sp1.ActiveColumnIndex
        Dim nTag As String = sp1.Rows(nR).Tag
        Dim tag As String = sp1.Columns(nC).Tag

        Select Case Trim(tag)
            Case "적요", "적요2"
                ' From either memo column, Enter always goes to the "카드" row of the "양방" column,
                ' whichever column it started in.
                sp1.SetActiveCell(sp1.Rows("카드").Index, sp1.Columns("양방").Index)
            Case "양방", "한방"

                Select Case Trim(nTag)
                    Case "진료총액", "진료비총액", "환자부담", "환자부담총액", "장애인의료비", "지원금", "기납_카드", "기납_현금영수증", "기납_현금", "기납_할인", "기납_환불", "기납_미수금", "기납금액"
                        ' Summary and prepaid rows are not edited here, so Enter sends the cursor
                        ' back to the "카드" row of the same column.
                        sp1.SetActiveCell(sp1.Rows("카드").Index, nC)

                    Case "카드", "현금영수증", "현금", "할인금액", "미수금액"
                        kumakCalculate(nR, nC)

                        Select Case Trim(nTag)
                            Case "할인금액", "현금"
                                ' These two rows jump two rows down, skipping the row right below;
                                ' the other payment rows move down one.
                                sp1.SetActiveCell(nR + 2, nC)
                            Case Else
                                sp1.SetActiveCell(nR + 1, nC)
                        End Select

                    Case "수납금액", "할인사유", "미수사유"
                        sp1.SetActiveCell(nR + 1, nC)
                    Case Else
                        ' Any row with an unlisted tag also returns to the "카드" row of the same
                        ' column.
                        sp1.SetActiveCell(sp1.Rows("카드").Index, nC)
                End Select

        End Select
        sp1 = Nothing

    End Sub

    Private Sub sprKumak_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprKumak.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                keyEvents()
        End Select

    End Sub

    ''' <summary>
    ''' Leaving an editable payment cell in an amount column recalculates that column, so mouse or
    ''' arrow moves update the totals just as Enter does.
    ''' </summary>
    Private Sub sprKumak_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprKumak.LeaveCell
        Dim sp1 As SheetView = sprKumak.ActiveSheet

        Dim nTag = sp1.Rows(e.Row).Tag

        If (nTag = "카드") Or (nTag = "현금영수증") Or (nTag = "현금") Or (nTag = "할인금액") Or (nTag = "미수금액") Then
            Select Case sp1.Columns(e.Column).Tag
                Case "양방", "한방"
                    kumakCalculate(e.Row, e.Column)
            End Select
        End If
        sp1 = Nothing

    End Sub

    ''' <summary>
    ''' Fills the gap between bonKumak and srcKumak from Kumak1 first and then Kumak2, trimming each
    ''' to what is left, and writes the trimmed values back to the ByRef arguments. If there is no
    ''' gap, both are set to 0. Example: bon 10000, src 6000, Kumak1 3000, Kumak2 5000 gives a gap
    ''' of 4000, Kumak1 stays 3000, Kumak2 becomes 1000, and the result is 10000.
    ''' </summary>
    Private Function sunapKumakCalculate(ByVal bonKumak As Double, ByRef srcKumak As Double, ByRef Kumak1 As Double, ByRef Kumak2 As Double) As Double
        Dim rtn As Double = 0
        Dim Dap As Double

        Dap = bonKumak - srcKumak
        If Dap > 0 Then
            If Dap >= Kumak1 Then
                Dap = Dap - Kumak1
            Else
                Kumak1 = Dap
                Dap = 0
            End If

            If Dap > 0 Then
                If Dap >= Kumak2 Then
                    Dap = Dap - Kumak2
                Else
                    Kumak2 = Dap
                    Dap = 0
                End If
            End If
        Else
            Kumak1 = 0
            Kumak2 = 0
        End If

        rtn = srcKumak + Kumak1 + Kumak2
        Return rtn
    End Function
    ''' <summary>
    ''' Recomputes one column of the grid. It reads each amount only when its cell is numeric
    ''' (otherwise it stays 0), derives one amount from the others based on Row, and rewrites all
    ''' the payment, total and tax cells.
    ''' </summary>
    Private Sub kumakCalculate(ByVal Row As Integer, ByVal Col As Integer)
        Dim kumak1 As Double = 0 '남은금액 = 긍액
        Dim cashSunap As Double = 0
        Dim hyunSunap1 As Double = 0
        Dim hyun As Double = 0
        Dim dc As Double = 0
        Dim miSunap As Double = 0
        Dim sunapKumak As Double = 0
        Dim bugaKumak As Double = 0
        Dim tvalue As String = "0"
        Dim ipkumak As Double = 0
        Dim sp1 As SheetView = sprKumak.ActiveSheet


        If IsNumeric(modComSpread.CellX(sp1, "남은금액", Col).Value) Then kumak1 = modComSpread.CellX(sp1, "남은금액", Col).Value
        If IsNumeric(modComSpread.CellX(sp1, "기납금액", Col).Value) Then ipkumak = modComSpread.CellX(sp1, 12, Col).Value
        If IsNumeric(modComSpread.CellX(sp1, "카드", Col).Value) Then hyun = modComSpread.CellX(sp1, 13, Col).Value
        If IsNumeric(modComSpread.CellX(sp1, "현금영수증", Col).Value) Then hyunSunap1 = modComSpread.CellX(sp1, 14, Col).Value
        If IsNumeric(modComSpread.CellX(sp1, "현금", Col).Value) Then cashSunap = modComSpread.CellX(sp1, 15, Col).Value
        If IsNumeric(modComSpread.CellX(sp1, "할인금액", Col).Value) Then dc = modComSpread.CellX(sp1, 17, Col).Value
        If IsNumeric(modComSpread.CellX(sp1, "미수금액", Col).Value) Then miSunap = modComSpread.CellX(sp1, 19, Col).Value
        sp1 = Nothing

        ' Row is a fixed sheet index. Rows 13 and 14 make cash the remainder, row 15 makes
        ' discount the remainder, row 17 makes unpaid the remainder, and row 19 changes nothing.
        ' Example at row 13: 남은금액 50000, card 30000, everything else 0 gives cash 20000.
        Select Case Row
            Case 13
                cashSunap = kumak1 - hyun - hyunSunap1 - dc - miSunap
            Case 14
                cashSunap = kumak1 - hyun - hyunSunap1 - dc - miSunap
            Case 15
                dc = kumak1 - hyun - hyunSunap1 - cashSunap - miSunap
                ' A negative remainder is clamped to 0 for discount and unpaid, so overpayment
                ' does not produce a negative discount or unpaid amount.
                If dc < 0 Then dc = 0

            Case 17
                miSunap = kumak1 - hyun - hyunSunap1 - cashSunap - dc
                If miSunap < 0 Then miSunap = 0

            Case 19

        End Select

        ' The received total is card plus cash receipt plus cash. Discount and unpaid amounts are
        ' excluded.
        sunapKumak = cashSunap + hyunSunap1 + hyun
        bugaKumak = kumak1 - (sunapKumak + dc + miSunap)


        tvalue = Sections(1).Duty
        ' Column index 3 reads the duty flag from Sections(2); every other column uses
        ' Sections(1).
        If Col = 3 Then tvalue = Sections(2).Duty
        Dim kong As Double = 0
        Dim buga As Double = 0

        ' When the flag is "1", the received total is split by dividing by 1.1. Example: 11000 /
        ' 1.1 = 10000, so kong = 1000 and buga = 10000. Under any other flag both stay 0.
        If Trim(tvalue) = "1" Then
            kong = sunapKumak - Round(sunapKumak / 1.1, 0, False, "")
            buga = sunapKumak - kong
        End If
        sp1 = sprKumak.ActiveSheet
        ' With the "#,###" format a zero amount is written as empty text, not "0".
        modComSpread.CellX(sp1, "카드", Col).Value = Format(hyun, "#,###")
        modComSpread.CellX(sp1, "현금영수증", Col).Value = Format(hyunSunap1, "#,###")
        modComSpread.CellX(sp1, "현금", Col).Value = Format(cashSunap, "#,###")
        modComSpread.CellX(sp1, "수납금액", Col).Value = Format(sunapKumak, "#,###")
        modComSpread.CellX(sp1, "할인금액", Col).Value = Format(dc, "#,###")
        modComSpread.CellX(sp1, "미수금액", Col).Value = Format(miSunap, "#,###")
        modComSpread.CellX(sp1, "공급가액", Col).Value = Format(buga, "#,###")
        modComSpread.CellX(sp1, "부가세액", Col).Value = Format(kong, "#,###")
        sp1 = Nothing
    End Sub
    Private Sub cmbJinchal_DropDown(sender As Object, e As EventArgs) Handles cmbJinchal.DropDown
        Dim sDate As String = Format(dtpSymd.Value, "yyyyMMdd")
        Dim Saup As String
        Saup = Microsoft.VisualBasic.Left(cmbSaup.Text, 2)
        If WKSREC(Saup).kSetup11 = "Y" Then
            jinchalComboSet1(sDate, cmbJinchal, False, True)
        Else
            jinchalComboSet1(sDate, cmbJinchal, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Only the "할인사유" row reacts. The combo text's first two characters are stored as the
    ''' section's DcSayu, and Val of the text from the third character on becomes the discount
    ''' percentage.
    ''' </summary>
    Private Sub sprKumak_ComboSelChange(sender As Object, e As EditorNotifyEventArgs) Handles sprKumak.ComboSelChange
        Dim nR As Integer = e.Row
        Dim nC As Integer = e.Column
        Dim sp1 As SheetView = sprKumak.ActiveSheet
        Dim nTag As String = sp1.Rows(nR).Tag
        Dim iDc As Integer = 0
        Select Case Trim(nTag)
            Case "할인사유"
                iDc = Val(Mid(modComSpread.CellX(sp1, "할인사유", nC).Value, 3))
                Dim bR_Calculate As Boolean
                bR_Calculate = False
                Dim Col As String = sp1.Columns(nC).Tag
                Select Case Trim(Col)
                    Case "양방"
                        Sections(1).DcSayu = Microsoft.VisualBasic.Left(modComSpread.CellX(sp1, "할인사유", nC).Value, 2)
                        bR_Calculate = SnRecordDCSetting(Sections(1), iDc)
                    Case "한방"
                        Sections(2).DcSayu = Microsoft.VisualBasic.Left(modComSpread.CellX(sp1, "할인사유", nC).Value, 2)
                        bR_Calculate = SnRecordDCSetting(Sections(2), iDc)
                End Select
                ' The grid is redrawn only when SnRecordDCSetting applied a percentage above 0.
                If bR_Calculate Then kumakDisplay(If(Trim(Col) = "한방", Sections(2), Sections(1)), If(Trim(Col) = "한방", 2, 1), 0, 0)
        End Select
        sp1 = Nothing
    End Sub
    ''' <summary>
    ''' Sets dcKumak to that percentage of wonSunapKumak. For dc &gt; 0, the whole discounted amount
    ''' goes to Card when the card setting is on, otherwise to Cash, and the other is zeroed.
    ''' Example: 20000 at 10 gives dcKumak 2000 and 18000 paid. With dc 0, Cash and Card keep their
    ''' values and the result is False.
    ''' </summary>
    Private Function SnRecordDCSetting(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByVal dc As Integer) As Boolean
        osnR.dcKumak = osnR.wonSunapKumak * (dc / 100)
        If dc > 0 Then
            osnR.Cash = 0
            osnR.Card = 0
            If BaseListR.CardBase.사용 Then
                osnR.Card = osnR.wonSunapKumak
                osnR.Card -= osnR.Card * (dc / 100)
            Else
                osnR.Cash = osnR.wonSunapKumak
                osnR.Cash -= osnR.Cash * (dc / 100)
            End If
            osnR.snKumak = osnR.Cash + osnR.Card
            Return True
        End If
        Return False
    End Function
    Private Sub sprKumak_SubEditorOpening(sender As Object, e As SubEditorOpeningEventArgs) Handles sprKumak.SubEditorOpening
        sprKumak.Sheets(0).DataAutoCellTypes = False
    End Sub
    Private Sub cmdSettingSub1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettingSub1.Click
        ' Loads clsCommon through reflection, reads the stored margins through pageSetupRead's
        ' ByRef arguments, and passes them as strings in right, bottom, top, left order.
        Dim clsC = pelnodexModCommon.DllReflection("pelnodexCommon.dll", "clsCommon")

        Dim pleft As Integer
        Dim ptop As Integer
        Dim pbottom As Integer
        Dim pright As Integer
        pageSetupRead(ptop, pleft, pbottom, pright)

        clsC.PrintPageSetup("영수증", "", "", CStr(pright), CStr(pbottom), CStr(ptop), CStr(pleft))
        clsC = Nothing

    End Sub

    Private Sub chkSettingSub2_CheckedChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.CheckBoxChangeEventArgs) Handles chkSettingSub2.CheckedChanged
        Dim bar As String = ""
        If chkSettingSub2.Checked Then
            ' Checking stores the "ACC"/"수납일자" entry and unchecking deletes it, so the setting
            ' lasts beyond this form.
            clsBaseList.Replace("ACC", "수납일자", "수납일자 종료일자 설정")
        Else
            clsBaseList.Delete("ACC", "수납일자")
        End If
    End Sub

    Private Sub btnConversion_Click(sender As Object, e As EventArgs) Handles btnConversion.Click
        Dim f As New frmSunapConversion
        With f
            ' The conversion dialog opens only when firstSetting returns True.
            If .firstSetting Then .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Both menu items share this handler. A sender whose text is "완료" sets the flag to 1, and any
    ''' other sender sets it to 0.
    ''' </summary>
    Private Sub mnuEnd_Click(sender As Object, e As EventArgs) Handles mnuEndCancel.Click, mnuEnd.Click
        Dim nRow As Integer = sprList.ActiveSheet.ActiveRowIndex
        Dim clsSnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord = GetSnR_ByRow(nRow)

        ' An Auto of 0 means no record for the active row, so nothing is written.
        If clsSnR.Auto = 0 Then Exit Sub

        Dim TableName As String = "sn" & Microsoft.VisualBasic.Left(clsSnR.Ymd, 4)
        ' The table name comes from the first four characters of the record's Ymd. The table is
        ' checked through TableExist before the UPDATE runs.
        TableExist(myCon, "sunap", WSREC.DBDir, TableName, True)
        Dim nvalue As String

        Select Case Trim(sender.ToString())
            Case "완료"
                nvalue = "1"
            Case Else
                nvalue = "0"
        End Select
        Dim Query As String = " UPDATE " & TableName & " SET "
        Query &= " sn_kumak2 = " & nvalue & " "
        Query &= " WHERE sn_auto = " & clsSnR.Auto & " "

        My_EXECUTE(myCon, Query, WSREC.DBDir)

        ' The same flag is also saved through clsEnd.pStatusSave under "0100", and the list is
        ' reloaded so the row shows the new state.
        clsEnd.pStatusSave("0100", clsSnR.Chart, nvalue, clsSnR.Fymd, clsSnR.Lymd, CurrentUser)


        listLoad()

    End Sub
    Private Sub btnAccountDetail_Click(sender As Object, e As EventArgs) Handles btnAccountDetail.Click
        Dim sDate As String = Format(dtpSymd.Value, "yyyyMMdd")
        Dim eDate As String = Format(dtpEymd.Value, "yyyyMMdd")
        Dim sIdx As String
        sIdx = csCombo.SelectedValue(cmbIndex, 0)
        Select Case Trim(sIdx)
            ' Only "1" and "2" are passed through; any other combo value is sent as "0".
            Case "1", "2"
            Case Else
                sIdx = "0"
        End Select
        accountDetailShow(CurrentUser, billR.Saup, billR.Weibgu, billR.Chart, billR.Yuhyung, billR.Ymd, billR.Ibymd, sIdx, sDate, eDate)
    End Sub

    Private Sub cmdEtc_PopupOpen(sender As Object, e As EventArgs) Handles cmdEtc.PopupOpen
        ' Syncs the checkbox with the stored "GUM"/"상한제분리" entry each time the popup opens.
        If clsBaseList.Exists("GUM", "상한제분리") Then
            chkLimit.Checked = True
        Else
            chkLimit.Checked = False
        End If
    End Sub
    Private Sub chkLimit_CheckedChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.CheckBoxChangeEventArgs) Handles chkLimit.CheckedChanged
        If chkLimit.Checked Then
            clsBaseList.Replace("GUM", "상한제분리")
        Else
            clsBaseList.Delete("GUM", "상한제분리")
        End If
    End Sub

    Private Sub cmdPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint2.Click
    End Sub

    Private Sub frmYongsu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A logout log entry is written only when a login log id was recorded.
        If CurrentUser.plogAuto > 0 Then LoginLogInsert_Out(CurrentUser.plogAuto)

        Dispose()
    End Sub

    Private Sub frmYongsu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the form at the desktop's top-left corner when it loads.
        Me.DesktopLocation = New Point(0, 0)
    End Sub

    Private Sub btnTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemp.Click
        reSaveTable(Sections(1), "3")

    End Sub

End Class

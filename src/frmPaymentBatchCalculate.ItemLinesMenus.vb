' Imports the grid, batch-work and setup modules that the batch-calculation form's item-line
' import, list menus and buttons rely on. slbLineToType splits tab-separated text into slbRecord
' values and hands each one to slbTableAdd, which writes it to the slbatch table as a REPLACE INTO
' statement with escaped text. The menu handlers read the snbRecord stored in the Tag of column 0
' of the active row, or of each selected row when a block is selected. They then calculate,
' cancel, edit or open chart forms for it and reload the list with listLoad. The checkbox handlers
' only act once FormLoadChk is True.
Imports FarPoint.Win.Spread.CellType
Imports priveVik.modPaymentBatchWork
Imports pelnodexCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports pelnodexVarSetup

Partial Public Class frmPaymentBatchCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Each CRLF-separated line must have at least 35 tab-separated fields; fields 1 to 34 map to
    ''' record members in order and field 0 is never read. A numeric field that fails IsNumeric
    ''' stays 0, so "12.5" in field 11 gives Ilto 12.5 while "abc" leaves 0. Returns False only for
    ''' blank or whitespace input, otherwise True.
    ''' </summary>
    Private Shared Function slbLineToType(snbAuto As Double, ByVal slbLine As String, Optional snbKind As String = "") As Boolean
        ' One record instance is reused for every line; each member set below is reassigned on
        ' every pass, so no value from an earlier line reaches the next insert.
        Dim slbR As New slbRecord
        Dim strLine(), Each_Line() As String
        ' Seq starts at 0 and counts only lines that are stored, so skipped lines leave no gaps:
        ' with kind "1" and addCode values "1", "0", "1", the stored Seq values are 1 and 2.
        Dim Seq As Integer

        If Trim(slbLine) = "" Then
            slbLineToType = False
            Return slbLineToType

        Else
            strLine = Split(slbLine, vbCrLf)
            For i = 0 To UBound(strLine)
                Each_Line = Split(strLine(i), vbTab)

                slbR.snbAuto = snbAuto
                slbR.ysCode = Trim(Each_Line(1))
                slbR.yCode = Trim(Each_Line(2))
                slbR.ysMyung = Trim(Each_Line(3))
                slbR.Yakgu = Trim(Each_Line(4))
                slbR.hCode = Trim(Each_Line(5))
                slbR.mCode = Trim(Each_Line(6))
                slbR.Gasan = Trim(Each_Line(7))
                slbR.ysGu = Trim(Each_Line(8))
                slbR.Gu = Trim(Each_Line(9))
                slbR.Wecode = Trim(Each_Line(10))
                slbR.Ilto = 0
                If IsNumeric(Each_Line(11)) Then slbR.Ilto = Convert.ToDouble(CDec(Each_Line(11)))
                slbR.Haesu = 0
                ' Convert.ToInt32 rounds half to even, so a Haesu field of "2.5" stores 2 and
                ' "3.5" stores 4; Chongto below behaves the same.
                If IsNumeric(Each_Line(12)) Then slbR.Haesu = Convert.ToInt32(CDec(Each_Line(12)))
                slbR.Chongto = 0
                If IsNumeric(Each_Line(13)) Then slbR.Chongto = Convert.ToInt32(CDec(Each_Line(13)))
                slbR.hToyak = 0
                If IsNumeric(Each_Line(14)) Then slbR.hToyak = Convert.ToDouble(CDec(Each_Line(14)))
                slbR.Danga = 0
                If IsNumeric(Each_Line(15)) Then slbR.Danga = Convert.ToDouble(CDec(Each_Line(15)))
                slbR.Kumak = 0
                If IsNumeric(Each_Line(16)) Then slbR.Kumak = Convert.ToDouble(CDec(Each_Line(16)))
                slbR.mDanga = 0
                If IsNumeric(Each_Line(17)) Then slbR.mDanga = Convert.ToDouble(CDec(Each_Line(17)))
                slbR.cDanga = 0
                If IsNumeric(Each_Line(18)) Then slbR.cDanga = Convert.ToDouble(CDec(Each_Line(18)))
                slbR.drugMargin = 0
                If IsNumeric(Each_Line(19)) Then slbR.drugMargin = Convert.ToDouble(CDec(Each_Line(19)))
                slbR.addCode = Each_Line(20)
                slbR.bonKumak = 0
                If IsNumeric(Each_Line(21)) Then slbR.bonKumak = Convert.ToDouble(CDec(Each_Line(21)))
                slbR.chungKumak = 0
                If IsNumeric(Each_Line(22)) Then slbR.chungKumak = Convert.ToDouble(CDec(Each_Line(22)))
                slbR.allKumak = 0
                If IsNumeric(Each_Line(23)) Then slbR.allKumak = Convert.ToDouble(CDec(Each_Line(23)))
                slbR.selectKumak = 0
                If IsNumeric(Each_Line(24)) Then slbR.selectKumak = Convert.ToDouble(CDec(Each_Line(24)))
                slbR.bigupKumak = 0
                If IsNumeric(Each_Line(25)) Then slbR.bigupKumak = Convert.ToDouble(CDec(Each_Line(25)))
                slbR.Fymd = Each_Line(26)
                slbR.Lymd = Each_Line(27)
                slbR.dpGubun = Each_Line(28)
                slbR.dpCode = Each_Line(29)
                slbR.dpYoyangkiho = Each_Line(30)
                slbR.ohCode = Each_Line(31)
                slbR.omCode = Each_Line(32)
                slbR.Saup = Each_Line(33)
                slbR.Hanbang = Each_Line(34)

                ' When snbKind is "1", only lines whose trimmed addCode is "1" are stored; any
                ' other kind, including the default empty one, keeps every line.
                If Trim(snbKind) = "1" And Trim(slbR.addCode) <> "1" Then
                    Continue For
                End If

                Seq = Seq + 1
                slbR.Seq = Seq

                slbTableAdd(slbR)
            Next

            slbLineToType = True
            Return slbLineToType

        End If

    End Function

    ''' <summary>
    ''' Nothing becomes an empty literal; other text goes through MySqlHelper.EscapeString, which
    ''' backslash-escapes quotes and similar characters so a value stays inside its quoted literal.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' The column list and the value list both name 36 columns in the same order, so adding a field
    ''' means editing both in step. Text values are quoted and escaped through SqlText, while
    ''' numbers are concatenated unquoted. REPLACE INTO removes any existing row that collides on a
    ''' primary or unique key before inserting the new one.
    ''' </summary>
    Private Shared Sub slbTableAdd(slbR As slbRecord)
        Dim sQuery As String

        sQuery = " REPLACE INTO slbatch "

        sQuery = sQuery + " ( slb_snbauto, slb_seq, slb_yscode, slb_ycode, slb_ysmyung, slb_yakgu, slb_hcode, slb_mcode, slb_gasan, slb_ysgu, slb_gu, slb_wecode, slb_ilto, slb_haesu, "
        sQuery = sQuery + " slb_chongto, slb_htoyak, slb_danga, slb_kumak, slb_mdanga, slb_cdanga, slb_drugmargin, slb_addcode, slb_bonkumak, slb_chungkumak, slb_allkumak, slb_selectkumak, "
        sQuery = sQuery + " slb_bigupkumak, slb_fymd, slb_lymd, slb_dpgubun, slb_dpcode, slb_dpyoyangkiho, slb_ohcode, slb_omcode, slb_saup, slb_hanbang ) "
        sQuery = sQuery + " VALUES ( "
        sQuery = sQuery + " " & slbR.snbAuto & ", " & slbR.Seq & ", '" & SqlText(slbR.ysCode) & "', '" & SqlText(slbR.yCode) & "', '" & SqlText(slbR.ysMyung) & "', '" & SqlText(slbR.Yakgu) & "', '" & SqlText(slbR.hCode) & "', '" & SqlText(slbR.mCode) & "', '" & SqlText(slbR.Gasan) & "', "
        sQuery = sQuery + " '" & SqlText(slbR.ysGu) & "', '" & SqlText(slbR.Gu) & "', '" & SqlText(slbR.Wecode) & "', " & slbR.Ilto & ", " & slbR.Haesu & ", " & slbR.Chongto & ", " & slbR.hToyak & ", " & slbR.Danga & ", " & slbR.Kumak & ", " & slbR.mDanga & ", "
        sQuery = sQuery + " " & slbR.cDanga & ", " & slbR.drugMargin & ", '" & SqlText(slbR.addCode) & "', " & slbR.bonKumak & ", " & slbR.chungKumak & ", " & slbR.allKumak & ", " & slbR.selectKumak & ", " & slbR.bigupKumak & ", "
        sQuery = sQuery + " '" & SqlText(slbR.Fymd) & "', '" & SqlText(slbR.Lymd) & "', '" & SqlText(slbR.dpGubun) & "', '" & SqlText(slbR.dpCode) & "', '" & SqlText(slbR.dpYoyangkiho) & "', '" & SqlText(slbR.ohCode) & "', '" & SqlText(slbR.omCode) & "', '" & SqlText(slbR.Saup) & "', "
        sQuery = sQuery + " '" & SqlText(slbR.Hanbang) & "') "

        modCommon.My_EXECUTE(modCommon.myCon, sQuery, modCommon.WSREC.DBDir)

    End Sub


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' chkYear and chkAll may both be checked, but checking either one clears chkTewon.
    ''' </summary>
    Private Sub chkYear_CheckedChanged(sender As Object, e As EventArgs) Handles chkYear.CheckedChanged

        If FormLoadChk = False Then Exit Sub

        If chkYear.Checked = True Then chkTewon.Checked = False
    End Sub

    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged

        If FormLoadChk = False Then Exit Sub

        If chkAll.Checked = True Then chkTewon.Checked = False
    End Sub

    ''' <summary>
    ''' Setting the other boxes here raises their handlers, but those only act when a box becomes
    ''' checked, so clearing them does not loop back into this handler.
    ''' </summary>
    Private Sub chkTewon_CheckedChanged(sender As Object, e As EventArgs) Handles chkTewon.CheckedChanged

        If FormLoadChk = False Then Exit Sub

        If chkTewon.Checked = True Then
            chkAll.Checked = False
            chkYear.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Right-click on a header sorts that column ascending and opens the column search using the
    ''' header Tag. Right-click on a cell moves the active cell and shows the ctms menu. Left-click
    ''' on header "C" toggles every check; on any other header it sorts.
    ''' </summary>
    Private Sub sprList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellClick
        If e.Button = MouseButtons.Right Then
            If e.ColumnHeader Then
                With sprList.ActiveSheet

                    .SortRows(e.Column, True, False)
                    modCommon.SprSearchShow(sprList, sprList.ActiveSheetIndex, e.Column, Trim(.Columns(e.Column).Tag))
                End With
            Else
                With sprList.Sheets(0)
                    modComSpread.SetActiveCell_RClick(sprList, e)

                    ' Editing works on a single record, so the edit item and its separator are
                    ' hidden whenever a block is selected.
                    If IsBlocked_Spread(sprList, 0) Then
                        계산내역수정.Visible = False
                        계산내역수정Sep.Visible = False
                    Else
                        ' These exits skip ctms.Show, so no menu appears on an empty grid or on a
                        ' row without a record.
                        If .RowCount = 0 Then Exit Sub
                        If TypeOf .Cells(e.Row, 0).Tag Is snbRecord = False Then Exit Sub

                        Dim snbR As snbRecord = .Cells(e.Row, 0).Tag
                        If snbR.Auto > 0 And snbR.Initial <> "1" Then
                            계산내역수정.Visible = True
                            계산내역수정Sep.Visible = True
                        Else
                            계산내역수정.Visible = False
                            계산내역수정Sep.Visible = False
                        End If
                    End If

                End With

                ctms.Show(Cursor.Position)

            End If
        ElseIf e.Button = MouseButtons.Left Then
            If e.ColumnHeader Then
                If e.Column = sprList.Sheets(0).Columns("C").Index Then
                    Call modComSpread.CheckAll_SpreadHeader(sender, e)
                Else
                    modComSpread.SpreadSort(sender, e)
                End If
            Else
                With sprList.Sheets(0)
                    If .RowCount = 0 Then Exit Sub


                End With

            End If
        End If
    End Sub
    ''' <summary>
    ''' chkReCalculate is read once, so every row in this run uses the same setting. Controls are
    ''' disabled for the whole run and re-enabled at the end, even on the early jump.
    ''' </summary>
    Private Sub 진료비계산_Click(sender As Object, e As EventArgs) Handles 진료비계산.Click
        Dim chk As Boolean

        chk = chkReCalculate.Checked

        EnabledControls(False)

        With sprList.Sheets(0)
            If IsBlocked_Spread(sprList, 0) Then
                For k As Integer = 0 To .RowCount - 1
                    If .IsSelected(k, .ActiveColumnIndex) = True Then
                        oneChartCalculate(k, chk)
                    End If
                Next
            Else
                ' The jump to C skips oneChartCalculate and listLoad when the active row has no
                ' record, leaving the list as it was.
                If Not TypeOf .Cells(.ActiveRowIndex, 0).Tag Is snbRecord Then GoTo C
                oneChartCalculate(.ActiveRowIndex, chk)

            End If

            listLoad()
C:

        End With

        EnabledControls(True)


    End Sub

    ''' <summary>
    ''' The list is reloaded only when formResult is True once the reset dialog returns. Afterwards
    ''' the previous row is made active again; any exception from that step or from focusing is
    ''' ignored, for example when the reloaded list has fewer rows.
    ''' </summary>
    Private Sub 계산내역수정_Click(sender As Object, e As EventArgs) Handles 계산내역수정.Click
        Dim snbR As New snbRecord
        Dim Row As Integer
        With sprList.Sheets(0)
            Row = .ActiveRowIndex

            If Not TypeOf .Cells(Row, 0).Tag Is snbRecord Then Exit Sub

            snbR = .Cells(Row, 0).Tag

        End With

        Dim formResult As Boolean
        formResult = False
        Using dialog As New frmPaymentBatchReset(pUsrR)
            dialog.OpenForms(snbR, formResult)
        End Using

        If formResult = False Then Exit Sub

        listLoad()

        Try
            With sprList.Sheets(0)
                .SetActiveCell(Row, 0)
            End With

            sprList.Focus()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Any open chart-calculation form is closed first, so only one instance exists at a time. The
    ''' new one is shown modeless with this form as owner, and only when firstSetting accepts the
    ''' record and date.
    ''' </summary>
    Private Sub 환자별계산_Click(sender As Object, e As EventArgs) Handles 환자별계산.Click
        Dim snbR As New snbRecord
        Dim Row As Integer
        With sprList.Sheets(0)
            Row = .ActiveRowIndex

            If Not TypeOf .Cells(Row, 0).Tag Is snbRecord Then Exit Sub

            snbR = .Cells(Row, 0).Tag

        End With

        Dim frm As Form
        Dim dialog As frmPaymentBatchChartCalculate

        frm = Application.OpenForms("frmPaymentBatchChartCalculate")
        If frm IsNot Nothing Then
            frm.Close()
        End If

        dialog = New frmPaymentBatchChartCalculate(Me)

        dialog._currentUser = pUsrR
        With dialog
            If .firstSetting(snbR, dtpYmd.Value) Then .Show(Me)
        End With
    End Sub
    ''' <summary>
    ''' listLoad runs after the controls are re-enabled, so the list refreshes even when no row
    ''' could be cancelled. In single-row mode oneSelectCancel checks the active row's Tag itself.
    ''' </summary>
    Private Sub 진료비계산취소_Click(sender As Object, e As EventArgs) Handles 진료비계산취소.Click
        EnabledControls(False)

        With sprList.Sheets(0)
            If IsBlocked_Spread(sprList, 0) Then
                For k As Integer = 0 To .RowCount - 1
                    If .IsSelected(k, .ActiveColumnIndex) = True Then
                        oneSelectCancel(k)
                    End If
                Next
            Else
                oneSelectCancel(.ActiveRowIndex)
            End If

        End With

        EnabledControls(True)

        listLoad()

    End Sub

    ''' <summary>
    ''' Returns False without changing anything when the row has no record or Auto is 0 or less. It
    ''' also returns False with a message when snblSunapKumakSeek reports a received amount above 0.
    ''' Otherwise the record is removed through snbTableRemove with the current user's ID.
    ''' </summary>
    Private Function oneSelectCancel(Row As Integer) As Boolean
        Dim snbR As New snbRecord

        With sprList.Sheets(0)
            If TypeOf .Cells(Row, 0).Tag Is snbRecord = False Then Return False

            snbR = .Cells(Row, 0).Tag

            If snbR.Auto <= 0 Then
                Return False
            End If

            If snblSunapKumakSeek(snbR.Auto, False) > 0 Then
                modCommon.Msg(Row & "번 줄의 " & snbR.Suname & "님의 계산내역은 취소할 수 없습니다.!!" & vbCrLf & " 수납된 금액이 존재합니다.!!", MessageBoxButtons.OK, 1, "")

                Return False
            End If


            Call snbTableRemove(pUsrR.ID, snbR, True)

            Return True

        End With


    End Function

    ''' <summary>
    ''' When FormActing reports True for the chart form, no new form is opened.
    ''' </summary>
    Private Sub 환자별내역_Click(sender As Object, e As EventArgs) Handles 환자별내역.Click
        Dim snbR As New snbRecord
        Dim dialog As frmPaymentBatchChart

        If modCommon.FormActing("frmPaymentBatchChart", True) Then Exit Sub

        With sprList.Sheets(0)
            If .RowCount = 0 Then Exit Sub

            If TypeOf .Cells(.ActiveRowIndex, 0).Tag Is snbRecord = False Then Exit Sub

            snbR = .Cells(.ActiveRowIndex, 0).Tag

            dialog = New frmPaymentBatchChart
            dialog.pUsrR = pUsrR
            With dialog
                .firstSetting(snbR.Chart, snbR.Suname, snbR.Sex, snbR.Age)
                .Show()
            End With
        End With

    End Sub
    ''' <summary>
    ''' Column 0 holds the check value, while its Tag carries the row's snbRecord.
    ''' </summary>
    Private Sub SprlistCheck(Row As Integer, bool As Boolean)
        sprList.Sheets(0).Cells(Row, 0).Value = bool

    End Sub

    ''' <summary>
    ''' Both menu items share this handler: the value is True when the sender is 전체체크 and False for
    ''' 전체체크취소, and every row is set to it.
    ''' </summary>
    Private Sub 전체체크_Click(sender As Object, e As EventArgs) Handles 전체체크.Click, 전체체크취소.Click
        Dim bool As Boolean

        bool = sender.Name = 전체체크.Name


        For k As Integer = 0 To sprList.Sheets(0).RowCount - 1
            SprlistCheck(k, bool)
        Next
    End Sub
    ''' <summary>
    ''' Same True or False rule as above, applied to each selected row of a block, or to the active
    ''' row otherwise.
    ''' </summary>
    Private Sub 선택체크_Click(sender As Object, e As EventArgs) Handles 선택체크.Click, 선택체크취소.Click
        Dim bool As Boolean

        bool = sender.Name = 선택체크.Name

        With sprList.Sheets(0)
            If IsBlocked_Spread(sprList, 0) Then
                For k As Integer = 0 To .RowCount - 1
                    If .IsSelected(k, .ActiveColumnIndex) = True Then
                        SprlistCheck(k, bool)
                    End If
                Next
            Else
                SprlistCheck(.ActiveRowIndex, bool)
            End If
        End With

    End Sub


    ''' <summary>
    ''' Only raises the shared CalculateCancel flag; nothing is stopped within this handler itself.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CalculateCancel = True

    End Sub

    ''' <summary>
    ''' When Setup251 is "Y" in any letter case, three column ranges are hidden, each running from
    ''' the first named column to the second inclusive. Otherwise column visibility is left
    ''' unchanged.
    ''' </summary>
    Private Sub CheckCare()
        If UCase(modCommon.WSREC.Setup251) = "Y" Then
            With sprList.Sheets(0)
                .Columns(.Columns("간병비(약정)").Index, .Columns("합계(선할인)").Index).Visible = False
                .Columns(.Columns("월간병비(기본)").Index, .Columns("일기타(기본)").Index).Visible = False
                .Columns(.Columns("간병비할인율").Index, .Columns("기타할인율").Index).Visible = False
            End With
        Else

        End If
    End Sub
    ''' <summary>
    ''' Exports the whole list grid to an Excel file under the given title.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        modComSpread.SaveExcel("입원환자 일괄계산", sprList, True)

    End Sub

End Class

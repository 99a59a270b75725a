Imports FarPoint.Win.Spread

Public Class frmPaymentBatchAdvanceList
    Private pUsrR As pelnodexVarSetup.clsVarSetup.userRecord
    Public Sub New(pUsrR As pelnodexVarSetup.clsVarSetup.userRecord)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Me.pUsrR = pUsrR
        SpreadSetCursor(Me)
        CheckCare()

        ' Clears the designer's single placeholder row.
        sprList.Sheets(0).RowCount = 0
        dtpSymd.Value = Date.Now
        dtpEymd.Value = Date.Now
        txtChartEvent_Set(txtChart)
    End Sub
    Private Sub frmPaymentBatchAdvanceList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub frmPaymentBatchAdvanceList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call ListLoad()
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ListLoad()
    End Sub
    Friend Sub ListLoad()
        Dim sqlStr As String
        Dim tbl As DataTable
        Dim prevAuto As Integer = 0
        ' Going through ToShortDateString drops the time of day, so the range is compared by
        ' calendar day only.
        Dim sDate As Date = CDate(dtpSymd.Value.ToShortDateString)
        Dim eDate As Date = CDate(dtpEymd.Value.ToShortDateString)

        If sDate > eDate Then
            Msg("시작일자가 종료일자보다 클 수 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Only the first 8 characters count. Anything that is not exactly 8 digits, including the
        ' "ALL" state, clears the filter so every chart is listed.
        Dim ChartNo As String = Trim(Strings.Left(txtChart.Text, 8))
        If ChartNo.Length <> 8 Or Not IsNumeric(ChartNo) Then ChartNo = ""

        Dim overLap As Boolean = chkOverLap.Checked

        ' Example: 1234567 becomes "1,234,567". Non-numeric input gives "".
        Dim NumFormat = Function(Value As Object) As String
                            If IsNumeric(Value) Then
                                Return Format(CDec(Value), "#,##0")
                            Else
                                Return ""
                            End If
                        End Function

        ' Example: "20180725" becomes "2018-07-25". Empty or invalid dates give "".
        Dim YmdFormat = Function(Value As Object) As String
                            If IsDate(Format(Val(Value), "0000-00-00")) Then
                                Return Format(Val(Value), "0000-00-00")
                            Else
                                Return ""
                            End If
                        End Function

        ' Builds one derived table from snbatchmoney. Section "0" rows are deposits and section
        ' "1" rows are withdrawals. Only deposits are limited to the date range, so a listed
        ' deposit shows all of its withdrawals whatever their dates. With opt1, kind '3' is
        ' accepted on the withdrawal side only, and the "전체" choice never includes it.
        Dim sqlTblUnion = Function(Section As String, tblAlias As String) As String
                              Dim l_sqlStr As String = " (SELECT * FROM snbatchmoney "
                              l_sqlStr &= " WHERE snbm_section = '" & Section & "' "
                              l_sqlStr &= " AND snbm_dc <> '1' "
                              If Section = "0" Then
                                  l_sqlStr &= " AND snbm_ymd >= '" & Format(sDate, "yyyyMMdd") & "'"
                                  l_sqlStr &= " AND snbm_ymd <= '" & Format(eDate, "yyyyMMdd") & "' "
                              End If
                              If ChartNo <> "" Then l_sqlStr &= " AND snbm_chart = '" & ChartNo & "' "
                              If opt1.Checked Then
                                  l_sqlStr &= " AND snbm_kind " & If(Section = "1", "IN ('1', '3') ", " = '1' ")
                              ElseIf opt2.Checked Then
                                  l_sqlStr &= " AND snbm_kind = '2' "
                              Else
                                  l_sqlStr &= " AND snbm_kind IN ('1', '2') "
                              End If
                              l_sqlStr &= " ) " & tblAlias
                              Return l_sqlStr
                          End Function

        sprList.Sheets(0).RowCount = 0
        sqlStr = " SELECT it_chart, it_suname, it_sex, it_birthday, it_ibymd, it_teymd, it_bscode,"
        sqlStr &= " A.snbm_auto, B.snbm_kind, A.snbm_snblauto, A.snbm_ymd inymd, A.snbm_depositkumak inkumak, B.snbm_ymd outymd, B.snbm_depositkumak outkumak, B.snbm_depositrest outrest FROM "
        sqlStr &= sqlTblUnion("0", "A")
        sqlStr &= " LEFT OUTER JOIN "
        sqlStr &= sqlTblUnion("1", "B")
        ' A LEFT JOIN keeps deposits that have no withdrawal. Their B columns come back null,
        ' which is handled at the outymd check below.
        sqlStr &= " ON A.snbm_auto = B.snbm_snbmauto "
        sqlStr &= " INNER JOIN it "
        sqlStr &= " ON A.snbm_itauto = it_auto "

        ' The prevAuto checks below treat consecutive rows with the same snbm_auto as one deposit
        ' group.
        sqlStr &= " ORDER BY A.snbm_ymd DESC, A.snbm_auto, B.snbm_auto "
        tbl = My_SELECT(myCon, sqlStr, WSREC.DBDir)
        If tbl.Rows.Count > 0 Then
            With sprList.Sheets(0)
                .RowCount = tbl.Rows.Count

                Dim incount As Integer = 0

                For Each dRow As DataRow In tbl.Rows
                    Dim birthday As String = Trim(dRow("it_birthday") & "")
                    Dim snAuto As Integer = dRow("snbm_auto")
                    Dim kind As String = Trim(dRow("snbm_kind") & "")
                    ' Val reads only the leading digits of the first three characters of the
                    ' AgeCalculate result.
                    Dim age As String = Val(Microsoft.VisualBasic.Left(AgeCalculate(Format(Date.Now, "yyyyMMdd"), birthday), 3)).ToString
                    ' Patient details repeat on every withdrawal row only when 중복표시 is checked.
                    ' Otherwise they appear on the first row of each deposit.
                    If overLap Or prevAuto <> snAuto Then
                        .Cells(incount, .Columns("차트번호").Index).Value = Trim(dRow("it_chart") & "")
                        .Cells(incount, .Columns("수진자명").Index).Value = Trim(dRow("it_suname") & "")
                        .Cells(incount, .Columns("성").Index).Value = Trim(dRow("it_sex") & "")
                        .Cells(incount, .Columns("나이").Index).Value = age
                        .Cells(incount, .Columns("입원일자").Index).Value = YmdFormat(Trim(dRow("it_ibymd") & ""))
                        .Cells(incount, .Columns("퇴원일자").Index).Value = YmdFormat(Trim(dRow("it_teymd") & ""))
                        .Cells(incount, .Columns("병실").Index).Value = Bstrim(Trim(dRow("it_bscode") & ""), 0)
                    End If
                    ' Deposit date, amount and note are written once per deposit, on its first
                    ' row.
                    If prevAuto <> snAuto Then
                        Dim inymd As String = Trim(dRow("inymd") & "")
                        Dim snblAuto As Integer = dRow("snbm_snblauto")
                        .Cells(incount, .Columns("입금일자").Index).Value = YmdFormat(inymd)
                        .Cells(incount, .Columns("입금금액").Index).Value = NumFormat(dRow("inkumak"))
                        .Cells(incount, .Columns("입금비고").Index).Value = ChamgoSet(inymd, snblAuto)
                        ' The note column wraps, so the row height is recomputed after the note is
                        ' set.
                        .Rows(incount).Height = .GetPreferredRowHeight(incount)
                        prevAuto = snAuto

                        ' Closes the previous deposit group with a line under its last row. The
                        ' final group is closed after the loop.
                        If incount > 0 Then BorderSet(sprList.Sheets(0), incount - 1, 0, incount - 1, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine, Color.LightSteelBlue), False, False, False, True)
                    End If

                    ' No withdrawal yet, so the remaining amount equals the full deposit.
                    If dRow.IsNull("outymd") Then
                        .Cells(incount, .Columns("출금일자").Index).Value = ""
                        .Cells(incount, .Columns("출금금액").Index).Value = 0
                        .Cells(incount, .Columns("남은금액").Index).Value = NumFormat(dRow("inkumak"))
                    Else
                        .Cells(incount, .Columns("출금일자").Index).Value = YmdFormat(dRow("outymd"))
                        .Cells(incount, .Columns("출금금액").Index).Value = NumFormat(dRow("outkumak"))
                        .Cells(incount, .Columns("남은금액").Index).Value = NumFormat(dRow("outrest"))
                    End If

                    ' Kind comes from the withdrawal side. A refund row is drawn in red, and its
                    ' note is replaced, overwriting any deposit note on that row.
                    If kind = "3" Then
                        .Cells(incount, 0, incount, .ColumnCount - 1).ForeColor = Color.Red
                        .Cells(incount, .Columns("입금비고").Index).Value = "선납금 환불"
                    End If
                    incount += 1
                Next

                BorderSet(sprList.Sheets(0), .RowCount - 1, 0, .RowCount - 1, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine, Color.LightSteelBlue), False, False, False, True)

                For Each c As Integer In {.Columns("병실").Index, .Columns("입금비고").Index, .Columns("출금금액").Index}
                    BorderSet(sprList.Sheets(0), 0, c, .RowCount - 1, c, New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine, Color.HotPink), False, False, True, False)
                Next
            End With
        End If
        tbl = Nothing
    End Sub
    Private Function ChamgoSet(ByVal Ymd As String, ByVal snAuto As Integer) As String
        ' Notes live in a per-year table, for example "sn2018" for "20180725". A zero key or a
        ' missing table gives no note.
        If snAuto = 0 Then Return ""
        Dim sntableName As String = "sn" & Strings.Left(Ymd, 4)
        If Not TableExist(myCon, "", WSREC.DBDir, sntableName, False) Then Return ""
        Dim sqlStr As String
        Dim tbl As DataTable
        Dim strList As New List(Of String)

        sqlStr = " SELECT sn_chamgo FROM " & sntableName
        sqlStr &= " WHERE sn_auto = " & snAuto
        tbl = My_SELECT(myCon, sqlStr, WSREC.DBDir)
        If tbl.Rows.Count > 0 Then
            Dim arrChamgo() As String = Split(tbl.Rows(0).Item("sn_chamgo"), vbCrLf)
            strList.AddRange(arrChamgo)
        End If
        If strList.Count > 0 Then
            ' Only a trailing "선납금입금" line is dropped. The same text elsewhere stays.
            If strList(strList.Count - 1) = "선납금입금" Then strList.RemoveAt(strList.Count - 1)
        End If

        Return Join(strList.ToArray, vbCrLf)
    End Function
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        SaveExcel("선납금액리스트", sprList, True)
    End Sub

    Private Sub sprList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellClick
        ' A right-click on a column header opens a search on that column, using its Tag, when
        ' there are rows.
        If e.ColumnHeader And e.Button = MouseButtons.Right Then
            With sprList.Sheets(0)
                If .RowCount = 0 Then Exit Sub
                SprSearchShow(sprList, 0, e.Column, Trim(.Columns(e.Column).Tag))
            End With
        End If
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub CheckCare()
        ' When Setup251 is "Y", the kind choice is hidden and fixed to 진료비.
        If UCase(WSREC.Setup251) = "Y" Then
            Panel1.Visible = False
            opt1.Checked = True
        End If
    End Sub
End Class

Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon

''' <summary>
''' A column lookup by header tag, as the trust form's grids and frmSunapConversion use it.
''' </summary>
Public Delegate Function TagConverter(Of TKey, TResult)(key As TKey) As TResult

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "열 찾기"
    ''' <summary>Finds a column of Sheet by its tag (the header text), e.g. "금액".</summary>
    Private Class ListColumnLocator
        Public Property Sheet As SheetView
        Public Function GetColumnIndex(tag As String) As Integer
            Return Sheet.Columns(tag).Index
        End Function
    End Class
    Private Class ChartColumnLocator
        Inherits ListColumnLocator
    End Class
    Private Class DetailColumnLocator
        Inherits ListColumnLocator
    End Class
    Private Class MemoColumnLocator
        Inherits ListColumnLocator
    End Class
#End Region

    ''' <summary>The index of sheet's column tagged tag, -1 when it has none.</summary>
    Private Function ColumnIndex(sheet As SheetView, tag As String) As Integer
        Dim col As Column = sheet.Columns(tag)
        Return If(col Is Nothing, -1, col.Index)
    End Function

    ''' <summary>A cell value as text; Nothing and DBNull give "".</summary>
    Private Function GetStrNew(value As Object, mode As Integer) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value)
    End Function

    ''' <summary>
    ''' s cut or padded with spaces to width display columns, a Hangul (wide) character taking two.
    ''' </summary>
    Private Function HLeft(s As String, width As Integer, flag As Boolean) As String
        Dim r As New System.Text.StringBuilder, w As Integer = 0
        For Each ch As Char In s & ""
            Dim cw As Integer = If(AscW(ch) > 255, 2, 1)
            If w + cw > width Then Exit For
            r.Append(ch)
            w += cw
        Next
        Return r.ToString() & Space(width - w)
    End Function

    ''' <summary>
    ''' The licence kind and number of doctor (진찰) Jinchal in force on Ymd, from the doctor table.
    ''' </summary>
    Private Sub JinchalCheck2(Jinchal As String, Ymd As String, ByRef docKind As String, ByRef docMeonheo As String, a As String, b As String)
        jinchalMyungSeek(Jinchal, Ymd, "", docKind, docMeonheo)
    End Sub

    ''' <summary>
    ''' A SELECT in WSREC.DBDir whose values go as @name parameters, given as name, value pairs.
    ''' </summary>
    Private Function trustSelect(sql As String, ParamArray nameValues() As Object) As DataTable
        If Not String.Equals(myCon.Database, WSREC.DBDir, StringComparison.OrdinalIgnoreCase) Then myCon.ChangeDatabase(WSREC.DBDir)
        Dim dt As New DataTable
        Using da As New MySqlDataAdapter(sql, myCon)
            For i As Integer = 0 To nameValues.Length - 2 Step 2
                da.SelectCommand.Parameters.AddWithValue(CStr(nameValues(i)), nameValues(i + 1))
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

#Region "진료내역 입력"
    ''' <summary>
    ''' Puts charge code Code (ys, with the newest jk price on or before the visit date) on grid row Row, or
    ''' after the last line when Row is -1. Gu, Ilto, Haesu and Chongto are used when given (history copy),
    ''' otherwise the code's own dose and 1. Returns False for a code ys doesn't hold, so the caller may look
    ''' it up as an EDI code; insertExit tells it not to, when no patient is chosen.
    ''' </summary>
    Private Function treatmentInsert(Code As String, Row As Integer, Gu As String, Ilto As Double, Haesu As Double, Chongto As Double, ByRef insertExit As Boolean) As Boolean
        If Trim(ttlR.Chart) = "" Then
            Msg("환자를 선택하시고 작업하세요!!", MessageBoxButtons.OK, 1, "")
            insertExit = True
            Return False
        End If
        If Trim(Code) = "" Then Return False

        Dim dt As DataTable = trustSelect(" SELECT * FROM ys LEFT OUTER JOIN jk ON jk_code = ys_code AND jk_ymd = ( SELECT MAX(jk_ymd) FROM jk WHERE jk_code = ys_code AND jk_ymd <= @ymd ) WHERE ys_code = @code ", "@ymd", ttlR.Ymd, "@code", Trim(Code))
        If dt.Rows.Count < 1 Then Return False
        Dim dr As DataRow = dt.Rows(0)

        Dim ttR As New trustTreatmentRecord
        ttR.Initialize()
        With ttR
            .Chart = ttlR.Chart
            .Ymd = ttlR.Ymd
            .tlAuto = ttlR.Auto
            .ysCode = Trim(dr("ys_code") & "")
            .ysMyung = Trim(dr("jk_kormyung") & "")
            .Yakgu = Trim(dr("ys_yakgu") & "")
            .hCode = Strings.Left(Trim(dr("ys_hmcode") & ""), 2)
            .mCode = Mid(Trim(dr("ys_hmcode") & ""), 3, 2)
            ' Price and surcharge by visit type, as trustTreatmentLoad and modBill.baseDangaSeek read them:
            ' "06" jk_ildanga, "07" jk_jbdanga/jk_jbgasan, "08" jk_sjgasan, any other jk_bodanga/jk_bogasan.
            Select Case Trim(ttlR.Yuhyung)
                Case "07"
                    .Gasan = Trim(dr("jk_jbgasan") & "")
                    .Danga = Val(dr("jk_jbdanga") & "")
                Case "08"
                    .Gasan = Trim(dr("jk_sjgasan") & "")
                    .Danga = Val(dr("jk_bodanga") & "")
                Case "06"
                    .Gasan = Trim(dr("jk_bogasan") & "")
                    .Danga = Val(dr("jk_ildanga") & "")
                Case Else
                    .Gasan = Trim(dr("jk_bogasan") & "")
                    .Danga = Val(dr("jk_bodanga") & "")
            End Select
            .Gu = Strings.Left(Trim(Gu), 1)
            .baseIlto = 1
            If IsNumeric(Trim(dr("ys_ilto") & "")) AndAlso Val(dr("ys_ilto") & "") > 0 Then .baseIlto = CDec(Trim(dr("ys_ilto") & ""))
            .Ilto = If(Ilto > 0, Ilto, .baseIlto)
            .Haesu = If(Haesu > 0, Haesu, Math.Max(CInt(Val(dr("ys_haesu") & "")), 1))
            .Chongto = If(Chongto > 0, Chongto, 1)
            .dpGubun = "04"
            .dpCode = csCombo.SelectedValue(cmbDpCode, 0)
            .dpYoyangkiho = csCombo.SelectedValue(cmbDpCode, 1)
            .docKind = ttlR.docKind
            .docMeonheo = ttlR.docMeonheo
            .inUser = nusrR.ID
        End With

        With sprTreatment.Sheets(0)
            If Row < 0 Then Row = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            If Row >= .RowCount Then .RowCount = Row + 100
            ' A saved line given a new code keeps its keys, so the save updates it.
            ttR.Auto = NumericV(.Cells(Row, .Columns("Auto").Index), 0)
            If ttR.Auto > 0 Then
                ttR.tlAuto = NumericV(.Cells(Row, .Columns("tlAuto").Index), 0)
                ttR.Dup = NumericV(.Cells(Row, .Columns("Dup").Index), 0)
                ttR.Seq = NumericV(.Cells(Row, .Columns("Seq").Index), 0)
            Else
                ttlR.ttSeq += 1
                ttR.Seq = ttlR.ttSeq
            End If
        End With

        treatmentSpreadInsert(ttR, Row)
        kumakCalculate(Row)
        Return True
    End Function

    ''' <summary>
    ''' A 급여구분 chosen in the G combo ("2 비급여") goes back to the line as its one-character code, "0"
    ''' as blank (급여), the way treatmentSpreadInsert writes it; the unit price stays Danga.
    ''' </summary>
    Private Sub guChange(Code As String, Row As Integer, G As String, Danga As Double, GasanGb As String)
        With sprTreatment.Sheets(0)
            .Cells(Row, .Columns("G").Index).CellType = Nothing
            .Cells(Row, .Columns("G").Index).Value = If(Trim(G) >= "1", Trim(G), "")
            .Cells(Row, .Columns("단가").Index).Value = Danga
        End With
    End Sub
#End Region

#Region "상병 입력"
    ''' <summary>
    ''' Puts disease Code (dots are dropped) on grid row Row, or after the last one when Row is -1, named
    ''' Myung or its newest name in sknames on or before the visit date. An unknown code clears the row's
    ''' code cell and returns False. The department is the 진찰's, the start date the admission's.
    ''' </summary>
    Private Function diseaseInsert(Code As String, Row As Integer, flag As Boolean, Myung As String) As Boolean
        Dim skCode As String = UCase(Replace(Trim(Code), ".", ""))
        Dim dt As DataTable = trustSelect(" SELECT skn_kormyung, skn_engmyung FROM sknames WHERE skn_code = @code AND skn_ymd <= @ymd ORDER BY skn_ymd DESC, skn_ilyun ASC LIMIT 1", "@code", skCode, "@ymd", ttlR.Ymd)

        With sprDisease.Sheets(0)
            If dt.Rows.Count < 1 OrElse skCode = "" Then
                If Row >= 0 Then .Cells(Row, .Columns("코드").Index).Value = ""
                Return False
            End If
            If Row < 0 Then Row = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            If Row >= .RowCount Then .RowCount = Row + 100

            Dim tdR As New trustDiseaseRecord
            tdR.Initialize()
            tdR.skCode = skCode
            tdR.skMyung = Trim(Myung)
            If tdR.skMyung = "" Then tdR.skMyung = Trim(dt.Rows(0)(If(Trim(UCase(WSREC.Setup84)) = "Y", "skn_engmyung", "skn_kormyung")) & "")
            tdR.Kwamok = jinchalKwamokSeek(ttlR.Jinchal, ttlR.Ymd)
            tdR.Symd = ttlR.Symd
            tdR.docKind = ttlR.docKind
            tdR.docMeonheo = ttlR.docMeonheo
            tdR.inUser = nusrR.ID
            ' A saved row given a new code keeps its keys, so the save updates it.
            tdR.Auto = NumericV(.Cells(Row, .Columns("Auto").Index), 0)
            tdR.tlAuto = If(tdR.Auto > 0, NumericV(.Cells(Row, .Columns("tlAuto").Index), 0), ttlR.Auto)

            diseaseSpreadInsert(tdR, Row)
            skNameComboSet(skCode, ttlR.Ymd, Row, .Columns("명칭").Index)
        End With
        Return True
    End Function
#End Region

#Region "참고사항, 면허번호변경"
    ''' <summary>
    ''' A small entry dialog: a text box per label, filled from values; on 확인 the edited texts go back in
    ''' values and it returns True. With multiLast the last box is a multi-line one.
    ''' </summary>
    Private Function entryDialog(title As String, labels() As String, values() As String, Optional multiLast As Boolean = False) As Boolean
        Using f As New Form With {.Text = title, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent,
                                  .MaximizeBox = False, .MinimizeBox = False, .ShowInTaskbar = False}
            Dim boxes As New List(Of TextBox), y As Integer = 12
            For i As Integer = 0 To labels.Length - 1
                Dim multi As Boolean = multiLast AndAlso i = labels.Length - 1
                f.Controls.Add(New Label With {.Text = labels(i), .Location = New Point(10, y + 3), .AutoSize = True})
                Dim box As New TextBox With {.Text = values(i), .Location = New Point(90, y), .Width = If(multi, 320, 160), .Multiline = multi, .Height = If(multi, 120, 21)}
                If multi Then box.ScrollBars = ScrollBars.Vertical : box.AcceptsReturn = True
                f.Controls.Add(box)
                boxes.Add(box)
                y += box.Height + 8
            Next
            Dim btnOk As New Button With {.Text = "확인", .DialogResult = DialogResult.OK, .Location = New Point(250, y + 4)}
            Dim btnNo As New Button With {.Text = "취소", .DialogResult = DialogResult.Cancel, .Location = New Point(335, y + 4)}
            f.Controls.Add(btnOk)
            f.Controls.Add(btnNo)
            f.AcceptButton = btnOk
            f.CancelButton = btnNo
            f.ClientSize = New Size(420, y + 36)
            If f.ShowDialog(Me) <> DialogResult.OK Then Return False
            For i As Integer = 0 To boxes.Count - 1
                values(i) = Trim(boxes(i).Text)
            Next
            Return True
        End Using
    End Function

    ''' <summary>
    ''' Note entry: spGubun "1" 명세서참고 (statement), "2" 진료내역참고 (on line ysCode/Seq). The 특정내역 code
    ''' and text go to memoInsert, as a new note (Row -1) or in place of row Row.
    ''' </summary>
    Private Sub chamgoShow(spGubun As String, ysCode As String, Seq As Integer, ysMyung As String, spCode As String, spChamgo As String, Row As Integer)
        Dim insertNote As New myDelegate(AddressOf memoInsert)
        Dim values() As String = {spCode, spChamgo}
        Dim title As String = If(Trim(spGubun) = "2", "진료내역참고", "명세서참고") & If(Trim(ysMyung) <> "", " - " & ysMyung, "")
        If Not entryDialog(title, {"특정내역", "참고사항"}, values, True) Then Exit Sub
        insertNote(spGubun, UCase(values(0)), values(1), ysCode, Seq, Row)
    End Sub

    ''' <summary>
    ''' 면허번호변경: asks the licence kind and number (filled from the active row) and writes them on the
    ''' rows concerned: the treatment lines GetRow_MeonheoBatch picks, or the diagnosis grid's active row.
    ''' </summary>
    Private Sub LicenseConv(Optional spr As FpSpread = Nothing)
        If spr Is Nothing Then spr = sprTreatment
        Dim Ymd As String = Format(dtpYmd.Value, "yyyyMMdd")
        Dim rows As List(Of Integer)
        If spr Is sprTreatment Then
            rows = GetRow_MeonheoBatch(Ymd)
        Else
            rows = New List(Of Integer) From {spr.Sheets(0).ActiveRowIndex}
        End If
        If rows.Count = 0 Then Exit Sub

        With spr.Sheets(0)
            Dim kindCol As Integer = .Columns("면허종류").Index, noCol As Integer = .Columns("면허번호").Index
            Dim values() As String = {Trim(.Cells(rows(0), kindCol).Value & ""), Trim(.Cells(rows(0), noCol).Value & "")}
            If Not entryDialog("면허번호변경", {"면허종류", "면허번호"}, values) Then Exit Sub
            For Each r As Integer In rows
                .Cells(r, kindCol).Value = Strings.Left(values(0), 1)
                .Cells(r, noCol).Value = values(1)
            Next
        End With
    End Sub

    ''' <summary>
    ''' True when line Code/Seq takes no licence: no code, or a 항/목 (and G) MeonheoShow leaves out on Ymd,
    ''' so the licence change passes it by.
    ''' </summary>
    Private Function AcUnitCheck(Code As String, Seq As String, Ymd As String) As Boolean
        If Trim(Code) = "" Then Return True
        With sprTreatment.Sheets(0)
            For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If Trim(.Cells(i, .Columns("코드").Index).Value & "") = Trim(Code) AndAlso Trim(.Cells(i, .Columns("Seq").Index).Value & "") = Trim(Seq) Then
                    Return Not MeonheoShow(Ymd, Trim(.Cells(i, .Columns("항").Index).Value & ""), Trim(.Cells(i, .Columns("목").Index).Value & ""), Trim(.Cells(i, .Columns("G").Index).Value & ""))
                End If
            Next
        End With
        Return True
    End Function

    Private Sub mnuSkChange_Click(sender As Object, e As EventArgs) Handles mnuSkChange.Click
        LicenseConv(sprDisease)
    End Sub
#End Region

    ''' <summary>
    ''' 의약품정보: what the drug price list (yakga) holds for drug code yCode, newest first.
    ''' </summary>
    Private Sub mediInfoLoad(yCode As String, Saup As String)
        Dim dt As DataTable = trustSelect(" SELECT * FROM yakga WHERE ya_code = @code ORDER BY ya_ymd DESC LIMIT 1", "@code", Trim(yCode))
        If dt.Rows.Count < 1 Then
            Msg("의약품정보가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        With dt.Rows(0)
            MsgBox("코드 : " & Trim(.Item("ya_code") & "") & vbCrLf &
                   "명칭 : " & Trim(.Item("ya_myung") & "") & vbCrLf &
                   "성분 : " & Trim(.Item("ya_sungbun") & "") & vbCrLf &
                   "투여 : " & Trim(.Item("ya_toyeo") & "") & "   분류 : " & Trim(.Item("ya_bunryu") & "") & vbCrLf &
                   "단가 : " & Format(Val(.Item("ya_danga") & ""), "#,##0.##") & "   (" & Format(Val(.Item("ya_ymd") & ""), "0000-00-00") & ")",
                   MsgBoxStyle.Information, "의약품정보")
        End With
    End Sub

    ''' <summary>
    ''' 영수증: the receipt screen for this patient and day, on the 위탁진료 records (dataIndex "1").
    ''' </summary>
    Private Sub btnAccounting_Click(sender As Object, e As EventArgs) Handles btnAccounting.Click
        If Trim(ttlR.Chart) = "" Then Exit Sub

        Dim bR As New modBill.billRecord
        bR.Initialize()
        With bR
            .Saup = ttlR.Saup
            .Weibgu = "1"
            .Chart = ttlR.Chart
            .Yuhyung = ttlR.Yuhyung
            .Jinchal = ttlR.Jinchal
            .Ymd = ttlR.Ymd
            .Jinch = True
            .Kwamok = jinchalKwamokSeek(.Jinchal, .Ymd)
            .kwaMyung = ktMyungSeek("16" & .Kwamok)
            .Hanbang = isHanbang
            .Ibymd = ttlR.Ibymd
            .dataIndex = "1"
        End With

        Dim frm As New frmYongsu
        frm.billR = bR
        frm.firstSetting(0)
        frm.Show()
    End Sub
End Class

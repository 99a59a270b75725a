' Supports the history grid of the trust-treatment form. It declares the record structures for a
' trust visit and its treatment, disease and memo lines, and it handles clicks on the history
' spread. Double-clicking a history row copies data into the current entry: a visit header row
' replays that visit's diseases, memos and treatments, while a single disease, treatment or memo
' row is inserted on its own. Right-clicking attaches a context menu only when a client setting
' allows it and the row's code maps through yCodeSeek. The two info menu items use that same
' lookup before calling mediInfoLoad, and the repeat and menu routines read the chart from the
' form's shared ttlR record.
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Holds one treatment line of a visit. Numeric fields are Double or Integer, and every text
    ''' field, dates included, is a String.
    ''' </summary>
    Private Structure trustTreatmentRecord
        Public Auto As Double
        Public tlAuto As Double
        Public Chart As String
        Public Ymd As String
        Public Dup As Integer
        Public Seq As Integer
        Public ysCode As String
        Public ysMyung As String
        Public Gu As String
        Public Ilto As Double
        Public Haesu As Integer
        Public hToyak As Double
        Public Chongto As Integer
        Public Danga As Double
        Public Kumak As Double
        Public dpGubun As String
        Public dpCode As String
        Public dpYoyangkiho As String
        Public docKind As String
        Public docMeonheo As String
        Public hCode As String
        Public mCode As String
        Public Dc As String
        Public inUser As String
        Public upUser As String
        Public dcUser As String
        Public inDate As String
        Public upDate As String
        Public dcDate As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        Public Yakgu As String
        Public Gasan As String
        Public notJumsu As String

        ''' <summary>
        ''' baseIlto is declared apart from the other fields, but Initialize resets it together with
        ''' them.
        ''' </summary>
        Public baseIlto As Double
        ''' <summary>
        ''' Resets every field to zero or an empty string. A VB Structure cannot declare its own
        ''' parameterless constructor, so without this call the String fields stay Nothing.
        ''' </summary>
        Public Sub Initialize()
            Auto = 0
            tlAuto = 0
            Chart = ""
            Ymd = ""
            Dup = 0
            Seq = 0
            ysCode = ""
            ysMyung = ""
            Gu = ""
            Ilto = 0
            Haesu = 0
            hToyak = 0
            Chongto = 0
            Danga = 0
            Kumak = 0
            dpGubun = ""
            dpCode = ""
            dpYoyangkiho = ""
            docKind = ""
            docMeonheo = ""
            hCode = ""
            mCode = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Yakgu = ""
            Gasan = ""
            notJumsu = ""

            baseIlto = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one disease line. It has the same Chart, Ymd and Dup fields that the trustmemo query
    ''' filters and orders by.
    ''' </summary>
    Private Structure trustDiseaseRecord
        Public Auto As Double
        Public tlAuto As Double
        Public Chart As String
        Public Ymd As String
        Public Dup As Integer
        Public skCode As String
        Public skMyung As String
        Public Part As String
        Public Kwamok As String
        Public Symd As String
        Public Result As String
        Public Sanghae As String
        Public specialCode As String
        Public docKind As String
        Public docMeonheo As String
        Public Dc As String
        Public inUser As String
        Public upUser As String
        Public dcUser As String
        Public inDate As String
        Public upDate As String
        Public dcDate As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String

        Public Sub Initialize()
            Auto = 0
            tlAuto = 0
            Chart = ""
            Ymd = ""
            Dup = 0
            skCode = ""
            skMyung = ""
            Part = ""
            Kwamok = ""
            Symd = ""
            Result = ""
            Sanghae = ""
            specialCode = ""
            docKind = ""
            docMeonheo = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Mirrors a trustmemo row. historyMemoRepeat fills it through tmReadFromDr and then clears
    ''' Auto, tlAuto and Dup before inserting it.
    ''' </summary>
    Private Structure trustMemoRecord
        Public Auto As Double
        Public tlAuto As Double
        Public Chart As String
        Public Ymd As String
        Public Dup As Integer
        Public spGubun As String
        Public spCode As String
        Public ysCode As String
        Public ysMyung As String
        Public Seq As Double
        Public Chamgo As String
        Public Dc As String
        Public inUser As String
        Public upUser As String
        Public dcUser As String
        Public inDate As String
        Public upDate As String
        Public dcDate As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String

        Public Sub Initialize()
            Auto = 0
            tlAuto = 0
            Chart = ""
            Ymd = ""
            Dup = 0
            spGubun = ""
            spCode = ""
            ysCode = ""
            ysMyung = ""
            Seq = 0
            Chamgo = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Visit-level record that carries the patient and referring-institution fields plus arrays of
    ''' that visit's treatment, disease and memo lines.
    ''' </summary>
    Private Structure trustListRecord
        Public Auto As Double
        Public Saup As String
        Public Chart As String
        Public Yuhyung As String
        Public Jinchal As String
        Public Ymd As String
        Public Ibymd As String
        Public Suname As String
        Public Sex As String
        Public Age As String
        Public bsCode As String
        Public dpGubun As String
        Public dpCode As String
        Public dpYoyangkiho As String
        Public dpIndex As String
        Public docKind As String
        Public docMeonheo As String
        Public Dc As String
        Public inUser As String
        Public upUser As String
        Public dcUser As String
        Public inDate As String
        Public upDate As String
        Public dcDate As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        Public Symd As String
        Public TreatmentRecords() As trustTreatmentRecord
        Public DiseaseRecords() As trustDiseaseRecord
        Public MemoRecords() As trustMemoRecord
        Public TreatmentDup As Integer
        Public ttSeq As Integer

        Public Sub Initialize()
            Auto = 0
            Saup = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Ymd = ""
            Ibymd = ""
            Suname = ""
            Sex = ""
            Age = ""
            bsCode = ""
            dpGubun = ""
            dpCode = ""
            dpYoyangkiho = ""
            dpIndex = ""
            docKind = ""
            docMeonheo = ""
            Dc = ""
            inUser = ""
            upUser = ""
            dcUser = ""
            inDate = ""
            upDate = ""
            dcDate = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""

            Symd = ""

            ' ReDim (0) gives each child array one default element at index 0. After Initialize
            ' the arrays are never Nothing and have length 1, not 0.
            ReDim TreatmentRecords(0)
            ReDim DiseaseRecords(0)
            ReDim MemoRecords(0)

            ' Both counters return to zero for a fresh visit.
            TreatmentDup = 0
            ttSeq = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Signature for a method taking a memo kind, a code, note text, an item code, a dup number and
    ''' a row index.
    ''' </summary>
    Public Delegate Sub myDelegate(spGubun As String, spCode As String, spChamgo As String, ysCode As String, jyDup As Integer, prevRow As Integer)

    ''' <summary>
    ''' Copies the memo lines of an earlier visit into the memo spread. Rows must match the parent
    ''' key tlAuto, the chart in ttlR and the given date; rows whose tm_dc is '1' are skipped, and
    ''' the rest come in tm_dup order. Returns False when nothing matches and True otherwise. With
    ''' no As clause, the result is an Object holding that Boolean.
    ''' </summary>
    Private Function historyMemoRepeat(tlAuto As Double, Ymd As String)
        Dim myR As DataTable
        Dim SqlStr As String

        SqlStr = " SELECT * FROM trustmemo "
        SqlStr = SqlStr & " WHERE tm_tlauto = " & tlAuto & " "
        ' & "" turns a Nothing chart into an empty string before escaping. tlAuto is a Double and
        ' goes into the SQL unquoted.
        SqlStr = SqlStr & " AND tm_chart = '" & MySqlHelper.EscapeString(ttlR.Chart & "") & "' "
        SqlStr = SqlStr & " AND tm_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        SqlStr = SqlStr & " AND tm_dc <> '1' "
        SqlStr = SqlStr & " ORDER BY tm_dup ASC "
        myR = My_SELECT(myCon, SqlStr, WSREC.DBDir)
        ' With no rows, the table is released and nothing is inserted.
        If myR.Rows.Count < 1 Then
            myR.Dispose()
            myR = Nothing
            Return False
        End If

        Dim tmR As trustMemoRecord
        For Each dr As DataRow In myR.Rows
            tmR = tmReadFromDr(dr)
            ' Zeroing Auto, tlAuto and Dup means the inserted memo carries no key or dup number
            ' from the source row.
            tmR.Auto = 0
            tmR.tlAuto = 0
            tmR.Dup = 0

            ' Row argument -1 is passed for each copy, the same value the double-click handler
            ' uses for its single inserts.
            memoSpreadInsert(tmR, -1)
        Next

        myR.Dispose()
        myR = Nothing
        Return True


    End Function

    ''' <summary>
    ''' Repeats history data into the current entry. A referring institution must be chosen in
    ''' cmbDpCode first. The 구분 cell then picks the case: 0 replays a whole visit, 1 a disease, 2 a
    ''' treatment and 3 a memo. Any other value inserts nothing but still cancels the event.
    ''' </summary>
    Private Sub sprHistory_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHistory.CellDoubleClick
        If e.RowHeader = True Then Exit Sub

        ' spGubun "04" is handed only to historyTreatmentRepeat.
        Dim spGubun As String = "04"
        Dim dpCode As String = pelnodexModCommon.csCombo.SelectedValue(cmbDpCode, 0)
        If Trim(dpCode) = "" Then
            Msg("위탁진료 의뢰기관을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim dpName As String = pelnodexModCommon.csCombo.SelectedValue(cmbDpCode, 1)
        With sprHistory.ActiveSheet
            ' colIndex resolves a column by its string key, so cells are read by column name
            ' rather than a fixed position.
            Dim colIndex = Function(ColHeaderTag As String) .Columns(ColHeaderTag).Index

            Dim Gubun As String = CStr(.Cells(e.Row, colIndex("구분")).Value)
            Dim n_Gubun As String = Trim(Gubun)
            Select Case n_Gubun
                Case "0"
                    ' For a visit header row, the row Tag carries the parent key passed on as
                    ' tlAuto. A missing or non-numeric Tag makes Val return 0, and the click is
                    ' ignored; a Tag of "1532" gives 1532.
                    Dim Ilsu = Val(.Rows(e.Row).Tag)
                    If Ilsu = 0 Then Exit Sub
                    ' Dashes are stripped from the shown date, so a YYYY-MM-DD cell becomes
                    ' YYYYMMDD before it is used in the repeat queries.
                    Dim jyYmd As String = Replace(CStr(.Cells(e.Row, colIndex("일자")).Value), "-", "")

                    ' The order is disease, then memo, then treatment, and focus ends on the last
                    ' treatment row.
                    historyDiseaseRepeat(Ilsu, jyYmd)
                    historyMemoRepeat(Ilsu, jyYmd)
                    historyTreatmentRepeat(Ilsu, jyYmd, spGubun, dpCode, dpName)
                    treatmentSpreadLastFocus()
                Case "1"
                    Dim YCode = CStr(.Cells(e.Row, colIndex("코드")).Value)
                    Dim ysMyung = CStr(.Cells(e.Row, colIndex("명칭")).Value)

                    Dim Ilto = CDbl(NumericV(.Cells(e.Row, colIndex("일투")), 0))

                    diseaseInsert(YCode, -1, False, ysMyung)
                    diseaseSpreadLastFocus()


                Case "2"
                    Dim YCode = CStr(.Cells(e.Row, colIndex("코드")).Value)
                    Dim YGubun = CStr(.Cells(e.Row, colIndex("G")).Value)
                    ' Daily dose, D and total cells go through NumericV with 0 as the fallback
                    ' before CDbl.
                    Dim Ilto = CDbl(NumericV(.Cells(e.Row, colIndex("일투")), 0))
                    Dim doe = CDbl(NumericV(.Cells(e.Row, colIndex("D")), 0))
                    Dim toyak = CDbl(NumericV(.Cells(e.Row, colIndex("총")), 0))


                    treatmentInsert(YCode, -1, YGubun, Ilto, doe, toyak, False)
                    treatmentSpreadLastFocus()
                Case "3"
                    Dim YCode = CStr(.Cells(e.Row, colIndex("코드")).Value)
                    Dim ysMyung = CStr(.Cells(e.Row, colIndex("명칭")).Value)

                    ' A memo row is inserted with kind "1", its code and name, an empty fourth
                    ' argument, dup 0 and row -1.
                    memoInsert("1", YCode, ysMyung, "", 0, -1)


            End Select

            ' Cancelling stops the spread's default double-click handling, such as starting a cell
            ' edit, for every click that reaches this point.
            e.Cancel = True
        End With

    End Sub

    ''' <summary>
    ''' Right-click decides whether the history grid shows mnuHistoryMenu. The menu is detached
    ''' first, so a header click, a disabled setting or an unmapped code all leave no menu attached.
    ''' </summary>
    Private Sub sprHistory_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHistory.CellClick

        With sprHistory.ActiveSheet
            Dim colIndex = Function(TagStr As String) .Columns(TagStr).Index

            If e.Button = Windows.Forms.MouseButtons.Right Then
                mnubTrust.SetContextMenuEx(sprHistory, Nothing)
                If e.ColumnHeader = True Then Exit Sub


                ' Client setting 0002/84 must start with Y or y for the menu to be offered.
                Dim bogaAccount As String = clientSetupRead("0002", "84")
                If UCase(Microsoft.VisualBasic.Left(bogaAccount, 1)) <> "Y" Then
                    Exit Sub
                End If

                Dim strTr_Code As String = Trim(.Cells(e.Row, colIndex("코드")).Value)
                Dim yTr_Myung As String = Trim(.Cells(e.Row, colIndex("명칭")).Value)

                Dim m_Tr_Myung As String = Replace(.Cells(e.Row, colIndex("명칭")).Value, "-", "")


                ' The menu is attached only when the row's code maps to a jk_ycode.
                Dim ycode As String = yCodeSeek(strTr_Code)
                If ycode = "" Then Exit Sub

                mnubTrust.SetContextMenuEx(sprHistory, mnuHistoryMenu)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Maps an item code to jk_ycode in yj. Matches are limited to rows with hcode 03 or 04, yakgu
    ''' above '2' and bogasan '1'. Returns the trimmed value from the first row returned, or an
    ''' empty string when nothing matches, which every caller here treats as a reason to stop.
    ''' </summary>
    Private Function yCodeSeek(ysCode As String) As String
        Dim myR As DataTable
        Dim mySql As String

        mySql = " SELECT jk_ycode FROM yj "
        mySql = mySql & " WHERE ys_code = '" & MySqlHelper.EscapeString(ysCode & "") & "' "
        mySql = mySql & " AND ys_hcode IN ( '03', '04' ) "
        ' ys_yakgu is compared as text, so '3' passes, '2' does not, and '10' sorts below '2' and
        ' fails.
        mySql = mySql & " AND ys_yakgu > '2' "
        mySql = mySql & " AND jk_bogasan = '1' "
        myR = My_SELECT(myCon, mySql, WSREC.DBDir)
        If myR.Rows.Count < 1 Then
            Return ""
        Else
            Return Trim(myR.Rows(0)("jk_ycode") & "")
        End If
    End Function

    ''' <summary>
    ''' Opens info for the code in the history grid's active row. It needs a loaded chart and a code
    ''' that yCodeSeek can map, and it passes ttlR.Saup along.
    ''' </summary>
    Private Sub mnuMediInfoHistory_Click(sender As Object, e As EventArgs) Handles mnuMediInfoHistory.Click
        If Trim(ttlR.Chart) = "" Then Exit Sub

        Dim YCode As String
        Dim Ycode2 As String

        With sprHistory.ActiveSheet
            Dim activeRow As Integer = .ActiveRowIndex
            Dim colIndex = Function(TagStr As String) .Columns(TagStr).Index

            YCode = Trim(.Cells(activeRow, colIndex("코드")).Value)
            If YCode = "" Then Exit Sub

            Ycode2 = yCodeSeek(YCode)
            If Trim(Ycode2) = "" Then Exit Sub

            ' Any exception from mediInfoLoad is caught and dropped, so the handler ends without a
            ' message.
            Try
                mediInfoLoad(Ycode2, ttlR.Saup)
            Catch ex As Exception

            End Try

        End With

    End Sub

    ''' <summary>
    ''' Same flow as the history menu item, but it reads the active row of the treatment grid
    ''' instead.
    ''' </summary>
    Private Sub mnuMedInfoYs_Click(sender As Object, e As EventArgs) Handles mnuMedInfoYs.Click
        If Trim(ttlR.Chart) = "" Then Exit Sub

        Dim YCode As String
        Dim Ycode2 As String

        With sprTreatment.ActiveSheet
            Dim activeRow As Integer = .ActiveRowIndex
            Dim colIndex = Function(TagStr As String) .Columns(TagStr).Index

            YCode = Trim(.Cells(activeRow, colIndex("코드")).Value)
            If YCode = "" Then Exit Sub

            Ycode2 = yCodeSeek(YCode)
            If Trim(Ycode2) = "" Then Exit Sub

            Try
                mediInfoLoad(Ycode2, ttlR.Saup)
            Catch ex As Exception

            End Try

        End With


    End Sub

    Private Sub uctlYsSeek_Load(sender As Object, e As EventArgs) Handles uctlYsSeek.Load

    End Sub
End Class

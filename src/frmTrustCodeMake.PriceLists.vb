Imports DevComponents.DotNetBar
Imports ThoughtWorks.QRCode.Codec

Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.clsStructure
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports DevExpress.XtraEditors
Imports DevExpressLib.ComboBoxEditL.Extensions

Partial Public Class frmTrustCodeMake
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Doubles every backslash and then every single quote so the value can sit inside a quoted SQL
    ''' literal; for example a\b'c becomes a\\b''c. All the query builders below pass their inputs
    ''' through this before splicing them into the SQL text.
    ''' </summary>
    Private Shared Function EscapeSqlValue(value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Fills a combo with the sub-codes that belong to one parent code. kt_code is read as a
    ''' two-character parent followed by a two-character child, and each child becomes one item.
    ''' </summary>
    Private Sub ktComboSet(cmbObj As ComboBoxEdit, hCode As String)
        Dim sSql As String
        Dim dT As DataTable
        Dim ktcode As String
        Dim ktname As String

        ' Cleared first, so calling this again for another parent replaces the list instead of
        ' appending to it.
        cmbObj.Properties.Items.Clear()

        ' MID and LEFT are 1-based, so a kt_code of 0512 with hCode 05 gives the item value 12.
        ' Rows whose child part is 00 are skipped, which keeps the parent's own row out of the
        ' list.
        sSql = $" SELECT MID(kt_code, 3, 2) AS ktcode, kt_myung AS ktname FROM kt 
                 WHERE LEFT(kt_code, 2) = '{EscapeSqlValue(hCode)}'
                 AND MID(kt_code, 3, 2) <> '00'
                 ORDER BY kt_code ASC"
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        For Each dR As DataRow In dT.Rows
            ' Appending an empty string turns a DBNull into text before Trim, so a null code or
            ' name shows as blank instead of failing.
            ktcode = Trim(dR("ktcode") & "")
            ktname = Trim(dR("ktname") & "")

            ' The bare code is the item value, and the shown text is the code plus the name,
            ' matching the fixed lists below.
            cmbObj.AddItem(ktcode, ktcode & " " & ktname)
        Next

        dT.Dispose()
        dT = Nothing
    End Sub

    Private Sub gasanComboSet()
        With cmbGasan
            .Properties.Items.Clear()

            ' The values 1 and 2 are what codeDisplay later matches against the record's Gasan
            ' field through SetValue.
            .AddItem("1", "1 재료대")
            .AddItem("2", "2 행위료")
        End With
    End Sub

    Private Sub guComboSet()
        With cmbGu
            .Properties.Items.Clear()

            ' Value 0 maps to a blank entry, so a record with category 0 shows an empty selection
            ' rather than no match.
            .AddItem("0", "")
            .AddItem("1", "1 보험100%")
            .AddItem("3", "3 비급여")
            .AddItem("4", "4 100/100")
            .AddItem("5", "5 삭제")
            .AddItem("6", "6 삭제(공상제외)")
            .AddItem("8", "8 Self(지원실미전송)")
            .AddItem("9", "9 Free")
            .AddItem("A", "A 100/50")
            .AddItem("B", "B 100/80")
            .AddItem("D", "D 100/30")
            .AddItem("E", "E 100/90")
        End With
    End Sub


    ''' <summary>
    ''' Lists every suga row for the code dated on or before the reference date, newest first, in
    ''' sprSuga. It returns False and leaves the grid empty when none exist. Oymd always receives
    ''' the newest row's date and oYakgu receives 1.
    ''' </summary>
    Private Function sugaList(ByRef Oymd As String, ByRef oYakgu As String) As Boolean

        Dim nCol As Integer = -1
        Dim sSql As String
        Dim dT As DataTable
        Dim suR As sugaStructure
        suR = New sugaStructure

        With sprSuga.ActiveSheet
            ' The grid is emptied before querying, so a failed lookup still leaves no stale rows
            ' from a previous code.
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        sSql = $" SELECT * FROM suga
                 WHERE su_code = '{EscapeSqlValue(syCode)}'
                 AND su_ymd <= '{EscapeSqlValue(sYmd)}'
                 ORDER BY su_ymd DESC "
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count < 1 Then
            dT.Dispose()
            dT = Nothing
            Return False
        End If

        With sprSuga.ActiveSheet
            ' The row count is set once to the result size, and nCol, which starts at -1, is used
            ' as the row index that advances once per record.
            .RowCount = dT.Rows.Count

            ' Because of the DESC ordering, row 0 is the latest price in effect on the reference
            ' date.
            suR = suReadFromDr(dT.Rows(0))

            Oymd = suR.Ymd : oYakgu = "1"

            For Each dR As DataRow In dT.Rows
                suR = suReadFromDr(dR)
                nCol = nCol + 1
                .Cells(nCol, .Columns("코드").Index).Value = Trim(suR.Code)
                ' The stored date is a digit string; Val plus the 0000-00-00 mask turns 12345678
                ' into 1234-56-78. The double-click handlers strip the dashes again to get the key
                ' back.
                .Cells(nCol, .Columns("적용일자").Index).Value = Format(Val(suR.Ymd), "0000-00-00")
                .Cells(nCol, .Columns("명칭").Index).Value = Trim(suR.korMyung)
                ' A nonzero Jumsu is shown as the price. Otherwise the setting kSetup10 chooses: M
                ' (any case) shows Danga, and any other value shows lDanga.
                .Cells(nCol, .Columns("단가").Index).Value = If(suR.Jumsu <> 0, suR.Jumsu, If(UCase(WKSREC(Saup).kSetup10) = "M", suR.Danga, suR.lDanga))
                .Cells(nCol, .Columns("전산코드").Index).Value = Trim(suR.Code)
                .Cells(nCol, .Columns("영문명칭").Index).Value = Trim(suR.engMyung)
                .Cells(nCol, .Columns("코드구분").Index).Value = "1"
                .Cells(nCol, .Columns("항코드").Index).Value = Trim(suR.hCode)
                .Cells(nCol, .Columns("목코드").Index).Value = Trim(suR.mCode)
                .Cells(nCol, .Columns("가산구분").Index).Value = Trim(suR.Gasan)
                .Cells(nCol, .Columns("수술구분").Index).Value = Trim(suR.Susul)
                ' This mirrors the choice above: 0 when a Jumsu was shown, and 1 when a plain
                ' price was used instead.
                .Cells(nCol, .Columns("점수당단가적용안함").Index).Value = If(suR.Jumsu <> 0, "0", "1")
                .Cells(nCol, .Columns("급여구분").Index).Value = Trim(suR.Gu)
                .Cells(nCol, .Columns("중복산정여부").Index).Value = Trim(suR.Multiple)
            Next
        End With

        dT.Dispose()
        dT = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Works like sugaList but against yakga and sprYakga. It only fills Oymd, with type 3, when
    ''' the caller's Oymd is still blank, so a date already set by an earlier lookup is kept.
    ''' </summary>
    Private Function yakgaList(ByRef Oymd As String, ByRef oYakgu As String) As Boolean

        Dim nCol As Integer = -1
        Dim sSql As String
        Dim dT As DataTable
        Dim yaR As yakgaStructure
        yaR = New yakgaStructure

        With sprYakga.ActiveSheet
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        sSql = $" SELECT * FROM yakga
                 WHERE ya_code = '{EscapeSqlValue(syCode)}'
                 AND ya_ymd <= '{EscapeSqlValue(sYmd)}'
                 ORDER BY ya_ymd DESC "
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count < 1 Then
            dT.Dispose()
            dT = Nothing
            Return False
        End If

        With sprYakga.ActiveSheet
            ' As in sugaList, nCol walks the rows and row 0 holds the newest date.
            .RowCount = dT.Rows.Count

            yaR = yaReadFromDr(dT.Rows(0))

            If Trim(Oymd) = "" Then
                Oymd = yaR.Ymd : oYakgu = "3"
            End If

            For Each dR As DataRow In dT.Rows
                yaR = yaReadFromDr(dR)
                nCol = nCol + 1
                .Cells(nCol, .Columns("코드").Index).Value = Trim(yaR.Code)
                .Cells(nCol, .Columns("적용일자").Index).Value = Format(Val(yaR.Ymd), "0000-00-00")
                .Cells(nCol, .Columns("명칭").Index).Value = Trim(yaR.Myung)
                .Cells(nCol, .Columns("단가").Index).Value = yaR.Danga
                .Cells(nCol, .Columns("전산코드").Index).Value = Trim(yaR.Code)
                ' Every row is tagged with type 3 here, and the same 3 is what the double-click
                ' handler passes to codeLoad.
                .Cells(nCol, .Columns("코드구분").Index).Value = "3"
                .Cells(nCol, .Columns("가산구분").Index).Value = "1"
                .Cells(nCol, .Columns("퇴장방지의약품").Index).Value = yaR.Tejang
                .Cells(nCol, .Columns("성분코드").Index).Value = yaR.Sungbun
                .Cells(nCol, .Columns("급여구분").Index).Value = Trim(yaR.Gu)
                .Cells(nCol, .Columns("중복산정여부").Index).Value = Trim(yaR.Multiple)
            Next
        End With

        dT.Dispose()
        dT = Nothing

        Return True
    End Function

    ''' <summary>
    ''' This is the jaeryo counterpart of yakgaList. Its rows are tagged with type 8, and it sets
    ''' Oymd only when Oymd is still empty.
    ''' </summary>
    Private Function jaeryoList(ByRef Oymd As String, ByRef oYakgu As String) As Boolean

        Dim nCol As Integer = -1
        Dim sSql As String
        Dim dT As DataTable
        Dim jaR As jaeryoStructure
        jaR = New jaeryoStructure

        With sprJaeryo.ActiveSheet
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        sSql = $" SELECT * FROM jaeryo
                 WHERE ij_code = '{EscapeSqlValue(syCode)}'
                 AND ij_ymd <= '{EscapeSqlValue(sYmd)}'
                 ORDER BY ij_ymd DESC "
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count < 1 Then
            dT.Dispose()
            dT = Nothing
            Return False
        End If

        With sprJaeryo.ActiveSheet
            .RowCount = dT.Rows.Count

            jaR = jaReadFromDr(dT.Rows(0))

            If Trim(Oymd) = "" Then
                Oymd = jaR.Ymd : oYakgu = "8"
            End If

            For Each dR As DataRow In dT.Rows
                jaR = jaReadFromDr(dR)
                nCol = nCol + 1
                .Cells(nCol, .Columns("코드").Index).Value = Trim(jaR.Code)
                .Cells(nCol, .Columns("적용일자").Index).Value = Format(Val(jaR.Ymd), "0000-00-00")
                .Cells(nCol, .Columns("명칭").Index).Value = Trim(jaR.Myung)
                .Cells(nCol, .Columns("단가").Index).Value = jaR.Danga
                .Cells(nCol, .Columns("전산코드").Index).Value = Trim(jaR.Code)
                .Cells(nCol, .Columns("코드구분").Index).Value = "8"
                .Cells(nCol, .Columns("가산구분").Index).Value = "1"
                ' The benefit category comes from the Gupyeo field here, while the other two lists
                ' use Gu.
                .Cells(nCol, .Columns("급여구분").Index).Value = Trim(jaR.Gupyeo)
                .Cells(nCol, .Columns("중복산정여부").Index).Value = Trim(jaR.Multiple)
            Next
        End With

        dT.Dispose()
        dT = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Loads the clicked row into the edit panel. The code and the dash-free date identify the
    ''' record, and type 1 selects the suga loader.
    ''' </summary>
    Private Sub sprSuga_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprSuga.CellDoubleClick
        Dim Ycode As String, YmdNum As String

        ' A header click has no data row behind it, so it is ignored.
        If e.ColumnHeader = True Then Exit Sub

        With sprSuga.ActiveSheet
            Ycode = .Cells(e.Row, .Columns("코드").Index).Value
            If Trim(Ycode) = "" Then
                Exit Sub
            End If
            ' This restores the yyyyMMdd form that was formatted for display in the list
            ' functions.
            YmdNum = Replace(.Cells(e.Row, .Columns("적용일자").Index).Value, "-", "")
            If Trim(YmdNum) = "" Then
                Exit Sub
            End If
        End With

        codeLoad(Ycode, YmdNum, "1")
    End Sub

    ''' <summary>
    ''' This is the same as the suga handler, but it passes type 3 so that codeLoad uses the yakga
    ''' loader.
    ''' </summary>
    Private Sub sprYakga_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprYakga.CellDoubleClick
        Dim Ycode As String, YmdNum As String

        If e.ColumnHeader = True Then Exit Sub

        With sprYakga.ActiveSheet
            Ycode = .Cells(e.Row, .Columns("코드").Index).Value
            If Trim(Ycode) = "" Then
                Exit Sub
            End If
            YmdNum = Replace(.Cells(e.Row, .Columns("적용일자").Index).Value, "-", "")
            If Trim(Ycode) = "" Then
                Exit Sub
            End If
        End With

        codeLoad(Ycode, YmdNum, "3")
    End Sub

    ''' <summary>
    ''' This is the same as the suga handler, but it passes type 8 so that codeLoad uses the jaeryo
    ''' loader.
    ''' </summary>
    Private Sub sprJaeryo_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprJaeryo.CellDoubleClick
        Dim Ycode As String, YmdNum As String

        If e.ColumnHeader = True Then Exit Sub

        With sprJaeryo.ActiveSheet
            Ycode = .Cells(e.Row, .Columns("코드").Index).Value
            If Trim(Ycode) = "" Then
                Exit Sub
            End If
            YmdNum = Replace(.Cells(e.Row, .Columns("적용일자").Index).Value, "-", "")
            If Trim(Ycode) = "" Then
                Exit Sub
            End If
        End With

        codeLoad(Ycode, YmdNum, "8")
    End Sub

    ''' <summary>
    ''' Chooses a loader by the type code and shows the resulting record. An unknown type returns
    ''' False before codeDisplay runs, so the panel keeps whatever it already showed.
    ''' </summary>
    Private Function codeLoad(yCode As String, Ymd As String, Yakgu As String) As Boolean
        Dim cdR As codeStructure
        cdR = New codeStructure

        Select Case Trim(Yakgu)
            Case "1"  '--------------------------------> 점수코드
                cdR = sugaLoad(yCode, Ymd)
            Case "3"  '--------------------------------> 약가코드
                cdR = yakgaLoad(yCode, Ymd)
            Case "8"  '--------------------------------> 재료코드
                cdR = jaeryoLoad(yCode, Ymd)
            Case Else
                Return False
        End Select

        '--------------------------------> 코드자료 화면에 표시
        codeDisplay(cdR)

        Return True
    End Function

    ''' <summary>
    ''' Resets every edit field to blank or unchecked and the date picker to today, leaving the
    ''' panel ready for a new code.
    ''' </summary>
    Private Sub codeClear()
        txtYscode.Text = ""
        txtYCode.Text = ""
        dtpYmd.Value = Format(Now, "yyyy-MM-dd")
        txtKorMyung.Text = ""
        txtEngMyung.Text = ""
        cmbYakgu.Text = ""
        cmbHCode.Text = ""
        cmbMCode.Text = ""
        cmbBuCode.Text = ""
        cmbGasan.Text = ""
        cmbGu.Text = ""
        chkMultiple.Checked = False
        txtYewe.Text = ""
        txtSungbun.Text = ""
        txtDanga.Text = ""
        chkNotJumsu.Checked = False
        txtTejang.Text = ""
        chkGonghyu.Checked = False
        chkSimya.Checked = False
        chkNai.Checked = False
        chkNoin.Checked = False
        chkXray.Checked = False
        chkIlban.Checked = False
        chkHyungbu.Checked = False
        chkSunghyung.Checked = False
        chkNeuro.Checked = False
        chkER.Checked = False
        chkQuality.Checked = False
        chkLDRG.Checked = False
        chkWDRG.Checked = False
        chkDRG.Checked = False
        chkNP.Checked = False
        chkJaboNot.Checked = False
        chkGIndex.Checked = False
        txtSpCode.Text = ""
    End Sub

    ''' <summary>
    ''' Copies a loaded record into the edit panel. Combos are set by item value, the same values
    ''' the combo fillers register.
    ''' </summary>
    Private Sub codeDisplay(cdR As codeStructure)
        txtYscode.Text = cdR.ysCode
        txtYCode.Text = cdR.yCode
        dtpYmd.Value = Format(Val(cdR.Ymd), "0000-00-00")
        txtKorMyung.Text = cdR.korMyung
        txtEngMyung.Text = cdR.engMyung

        cmbYakgu.SetValue(cdR.DrugType)
        cmbHCode.SetValue(cdR.hCode)
        cmbMCode.SetValue(cdR.mCode)
        cmbBuCode.SetValue(cdR.buCode)
        cmbGasan.SetValue(cdR.Gasan)
        cmbGu.SetValue(cdR.Category)

        ' Each flag field is treated as checked only when it trims to exactly 1; any other value,
        ' blank included, unchecks the box.
        chkMultiple.Checked = If(Trim(cdR.Multiple) = "1", True, False)
        txtYewe.Text = Trim(cdR.Yewe)
        txtSungbun.Text = Trim(cdR.Sungbun)

        txtDanga.Text = cdR.Danga
        chkNotJumsu.Checked = If(Trim(cdR.notJumsu) = "1", True, False)
        txtTejang.Text = cdR.Tejang
        chkGonghyu.Checked = If(Trim(cdR.Gonghyu) = "1", True, False)
        chkSimya.Checked = If(Trim(cdR.Simya) = "1", True, False)
        chkNai.Checked = If(Trim(cdR.InternalFlag) = "1", True, False)
        chkNoin.Checked = If(Trim(cdR.Noin) = "1", True, False)
        chkXray.Checked = If(Trim(cdR.Xray) = "1", True, False)
        chkIlban.Checked = If(Trim(cdR.Ilban) = "1", True, False)
        chkHyungbu.Checked = If(Trim(cdR.Hyungbu) = "1", True, False)
        chkSunghyung.Checked = If(Trim(cdR.Sunghyung) = "1", True, False)
        chkNeuro.Checked = If(Trim(cdR.Neuro) = "1", True, False)
        chkER.Checked = If(Trim(cdR.ER) = "1", True, False)
        chkQuality.Checked = If(Trim(cdR.Quality) = "1", True, False)
        chkLDRG.Checked = If(Trim(cdR.lDrg) = "1", True, False)
        chkWDRG.Checked = If(Trim(cdR.wDrg) = "1", True, False)
        chkDRG.Checked = If(Trim(cdR.Drg) = "1", True, False)
        chkNP.Checked = If(Trim(cdR.Np) = "1", True, False)
        chkJaboNot.Checked = If(Trim(cdR.jaboNot) = "1", True, False)
        chkGIndex.Checked = If(Trim(cdR.gIndex) = "1", True, False)
        txtSpCode.Text = Trim(cdR.spCode)
    End Sub

    ''' <summary>
    ''' Reads the single suga row for an exact code and date, unlike sugaList, which takes every
    ''' date up to the reference. If nothing matches, it returns a new empty sugaStructure instead
    ''' of Nothing, so callers can read fields without a null check.
    ''' </summary>
    Private Function sugaLoadOne(yCode As String, Ymd As String) As sugaStructure
        Dim sSql As String
        Dim dT As DataTable
        Dim suR As sugaStructure

        sSql = $" SELECT * FROM suga
                 WHERE su_code = '{EscapeSqlValue(yCode)}'
                 AND su_ymd = '{EscapeSqlValue(Ymd)}' "
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count < 1 Then
            suR = New sugaStructure
        Else
            suR = suReadFromDr(dT.Rows(0))
        End If

        ' The table is released on both paths, because the structure has already been read out of
        ' the row.
        dT.Dispose()
        dT = Nothing

        Return suR
    End Function

End Class

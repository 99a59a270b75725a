' Lists records for a chosen date in two tabs and hands the one double-clicked to frmYongsu. The
' first tab lists inpatient rows from it and ich. The second tab lists rows with weibgu '2' from
' monthly jr tables, one table per saup. firstSetting prepares the date, the tab and the room
' combo, then loads. Every later search, tick or tab change goes through listLoad, which calls
' ibwonList, or wereList and then jinryoList once for each saup. A double-click reads the row back
' with injukSelected, fills billR, calls frmYongsu.firstSetting(0) and closes this form, so
' frmYongsu must be assigned by the opener first.
Imports pelnodexModCommon

Public Class frmReceipInjuk

    ''' <summary>
    ''' One list row held as text. A single instance is reused for every record and reset with
    ''' Initialize, so a field the current source does not fill stays empty instead of keeping the
    ''' previous row's value.
    ''' </summary>
    Private Structure listRecord
        Dim Chart As String
        Dim Ibymd As String
        Dim Fibymd As String
        Dim Teymd As String
        Dim Suname As String
        Dim Jumin As String
        Dim Sex As String
        Dim Age As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Gubun As String
        Dim Kwamok As String
        Dim Saup As String
        Dim Jabo As String
        Dim Jongbl As String
        Dim Gongsang As String
        Dim bohunIndex As String
        Dim bohunGubun As String
        Public Sub Initialize()
            Chart = ""
            Ibymd = ""
            Fibymd = ""
            Teymd = ""
            Suname = ""
            Jumin = ""
            Sex = ""
            Age = ""
            Yuhyung = ""
            Jinchal = ""
            Gubun = ""
            Kwamok = ""
            Saup = ""
            Jabo = ""
            Jongbl = ""
            Gongsang = ""
            bohunIndex = ""
            bohunGubun = ""
        End Sub
    End Structure

    Dim loadingForm As Boolean '폼로딩여부
    ''' <summary>
    ''' listLoading is true while listLoad runs. listPending records that another load was asked for
    ''' meanwhile, so listLoad runs its body again afterwards instead of nesting.
    ''' </summary>
    Dim listLoading As Boolean
    Dim listPending As Boolean
    ''' <summary>
    ''' Both are only used here, never created. On double-click billR is reset and filled, then
    ''' handed to frmYongsu.
    ''' </summary>
    Friend frmYongsu As frmYongsu
    Friend billR As modBill.billRecord = Nothing

    ''' <summary>
    ''' Returns True in every case. Ymd is yyyyMMdd text, and sWeibgu "2" opens the second tab.
    ''' loadingForm is set only after the first load, so the tab change caused by setting
    ''' SelectedTabIndex is ignored by tabInjuk_SelectedTabChanged and the list is not loaded twice.
    ''' </summary>
    Public Function firstSetting(Ymd As String, sWeibgu As String) As Boolean

        Call pelnodexModComSpread.modComSpread.SpreadSetCursor(Me)

        ' myVal and the "0000-00-00" mask turn eight digits in yyyyMMdd form into the dashed text
        ' the picker accepts.
        Me.dtpYmd.Value = Format(myVal(Ymd), "0000-00-00")

        Me.tabInjuk.SelectedTabIndex = 0
        If Trim(sWeibgu) = "2" Then
            Me.tabInjuk.SelectedTabIndex = 1
        End If

        ' The combo must be filled before listLoad, because listLoad reads the room code from the
        ' combo's text.
        Call jinchalComboSet()
        Call listLoad()

        loadingForm = True

        Return True

    End Function

    ''' <summary>
    ''' Fills the room combo with "   전체" first, then one entry per doctor_code written as the code,
    ''' two spaces and the name. Only rows with an empty doctor_jungji and a doctor_ymd on or before
    ''' the picked date count. listLoad takes the first two characters as the filter. For the first
    ''' entry those are spaces, which fail IsNumeric and mean no room filter.
    ''' </summary>
    Private Sub jinchalComboSet()

        With Me.cmbJinchal
            .Items.Clear()
            .Items.Add("   전체")
        End With

        Dim sSql As String = " SELECT doctor_code, doctor_myung, doctor_jungji"
        sSql += " FROM doctor "
        ' Dashes are removed from the picker text so it compares with the yyyyMMdd text stored in
        ' doctor_ymd.
        sSql += " WHERE ( doctor_jungji = '' AND doctor_ymd <= '" & Replace(Me.dtpYmd.Text, "-", "") & "' )"
        sSql += " ORDER BY doctor_code ASC, doctor_ymd DESC "

        Dim rs_doctor As DataTable = My_SELECT(myCon, sSql, WSREC.DBDir)

        If rs_doctor.Rows.Count > 0 Then
            For Each reader As DataRow In rs_doctor.Rows
                With Me.cmbJinchal
                    ' A room with several dated rows is listed once, by its newest row.
                    If .FindString(reader("doctor_code") & "  ") < 0 Then .Items.Add(reader("doctor_code") & "  " & reader("doctor_myung"))
                End With
            Next
        End If
        rs_doctor = Nothing

        ' Index 0 is the "   전체" entry, so every fresh fill starts unfiltered.
        Me.cmbJinchal.SelectedIndex = 0

    End Sub

    Private Sub cmdSeek_Click(sender As Object, e As EventArgs) Handles cmdSeek.Click

        Call listLoad()

    End Sub

    Private Sub chkTewon_Click(sender As Object, e As EventArgs) Handles chkTewon.Click

        Call listLoad()

    End Sub

    Private Sub txtChart_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                Call listLoad()
        End Select

    End Sub

    Private Sub txtSuname_KeyDown(sender As Object, e As KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Enter
                Call listLoad()
        End Select

    End Sub

    ''' <summary>
    ''' Close then Dispose. A load still inside DoEvents sees IsDisposed and stops repeating.
    ''' </summary>
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub listLoad()

        ' The row loops call DoEvents, so a search, tick or tab change can ask for a load while one
        ' runs. It is not nested into the running load; it is run once that load has finished.
        If listLoading Then
            listPending = True
            Exit Sub
        End If
        listLoading = True
        Try
        Do
        listPending = False

        ' Leaving tab 0 also unchecks chkTewon, so the discharge-day filter is off whenever tab 0
        ' is shown again.
        Select Case tabInjuk.SelectedTabIndex
            Case 0
                Me.chkTewon.Visible = True
            Case Else
                Me.chkTewon.Checked = False
                Me.chkTewon.Visible = False
        End Select

        Dim sYmd As String = Format(Me.dtpYmd.Value, "yyyyMMdd")
        ' An entry such as "03  name" gives "03". The first entry gives blanks, which are turned
        ' into "", meaning every room.
        Dim sbshCode As String = Microsoft.VisualBasic.Left(Me.cmbJinchal.Text, 2)
        If IsNumeric(sbshCode) = False Then sbshCode = ""

        Select Case Me.tabInjuk.SelectedTabIndex
            Case 0
                Dim bTewon As Boolean = False
                If Me.chkTewon.Checked = True Then bTewon = True
                Call ibwonList(sYmd, sbshCode, bTewon)

            Case 1
                Call wereList(sYmd, sbshCode)


        End Select

        Loop While listPending AndAlso Not Me.IsDisposed
        Finally
            listLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Fills sprIbwonList with inpatient rows current on Ymd. The room filter is not in the SQL.
    ''' Each row's room comes from bshJinchalSeek on chart, admission date and Ymd, and rows whose
    ''' room differs from sJinchal are skipped while writing. With tewonList, only stays whose
    ''' it_teymd equals Ymd are kept.
    ''' </summary>
    Public Sub ibwonList(Ymd As String, sJinchal As String, Optional tewonList As Boolean = False)

        Dim listR As New listRecord
        listR.Initialize()

        Dim sSearch As String = Me.txtSearch.Text

        Me.barYongsu.Value = 0
        Me.barYongsu.Text = ""

        With Me.sprIbwonList.ActiveSheet
            .RowCount = 0
        End With

        Dim SqlStr As String = " SELECT DISTINCT it_chart, it_fymd, it_ibymd, ch_yuhyung, " & Decryptsql("it_jumin", "it_jumin") & ", it_suname, it_jinchal, it_teymd, it_gubun, ch_saup, ch_kwamok, ch_jabo, it_enctype FROM it, ich "
        SqlStr += " WHERE it_chart = ch_chart "
        SqlStr += " AND it_ibymd = ch_ibymd "
        ' The admission must be on or before Ymd, and the ich period must cover Ymd: started on or
        ' before it, and either open-ended (empty ch_endymd) or ending on or after it.
        SqlStr += " AND it_ibymd <= '" & Ymd & "' AND ch_startymd <= '" & Ymd & "' AND ( ch_endymd = '' OR ( ch_endymd <> '' AND ch_endymd >= '" & Ymd & "' )) "
        SqlStr += " AND ch_jabo < '2' "
        If tewonList = True Then
            SqlStr += " AND it_teymd = '" & Ymd & "' "
        End If

        ' Digits of up to eight characters are an exact chart number, so "123" becomes "00000123".
        ' Anything else is a name prefix. An empty box fails IsNumeric and gives LIKE '%', which
        ' lists everyone. Backslashes are doubled before quotes are doubled, so the text stays
        ' literal inside the quoted SQL string.
        If IsNumeric(sSearch) = True And Len(sSearch) < 9 Then
            sSearch = Format(myVal(sSearch), "00000000")
            SqlStr += " AND it_chart = '" & sSearch & "' "
        Else
            SqlStr += " AND it_suname  LIKE '" & Replace(Replace(sSearch, "\", "\\"), "'", "''") & "%' "
        End If
        SqlStr += " ORDER BY it_bscode ASC, it_chart ASC, ch_jabo ASC, ch_yuhyung ASC "

        Dim rs_ibwonList = My_SELECT(myCon, SqlStr, WSREC.DBDir)

        ' No rows leaves the sheet empty, because it was already cleared above.
        If rs_ibwonList.Rows.Count <= 0 Then
            rs_ibwonList = Nothing
            Exit Sub

        End If

        Dim lRow As Integer = -1
        Dim iCount As Integer = 0

        With Me.sprIbwonList.ActiveSheet
            ' The sheet is sized for every record up front. Records skipped by the room filter
            ' leave empty rows at the end, and these are trimmed after the loop.
            .RowCount = rs_ibwonList.Rows.Count

            For Each reader As DataRow In rs_ibwonList.Rows

                ' DoEvents keeps the progress bar painting but lets new clicks reach listLoad
                ' mid-loop. Those requests are queued through listPending.
                Application.DoEvents()

                iCount += 1
                listR.Initialize()

                listR.Chart = Trim(reader("it_chart") & "")
                listR.Fibymd = Trim(reader("it_fymd") & "")
                listR.Ibymd = Trim(reader("it_ibymd") & "")
                listR.Teymd = Trim(reader("it_teymd") & "")
                listR.Yuhyung = Trim(reader("ch_yuhyung") & "")
                listR.Jumin = DecryptValue(Trim(reader("it_jumin") & ""), Trim(reader("it_enctype") & ""))
                listR.Suname = Trim(reader("it_suname") & "")
                listR.Gubun = Trim(reader("it_gubun") & "")
                listR.Kwamok = Trim(reader("ch_kwamok") & "")
                listR.Saup = Trim(reader("ch_saup") & "")
                listR.Jabo = Trim(reader("ch_jabo") & "")

                listR.Jinchal = bshJinchalSeek(myCon, listR.Chart, listR.Ibymd, Ymd)

                listR.Sex = sexSeek(listR.Jumin)
                ' The age is the first three characters of NaiGaesan's result, passed through
                ' myVal.
                listR.Age = myVal(Microsoft.VisualBasic.Left(NaiGaesan(Ymd, listR.Jumin), 3))

                ' A row is written when no room filter is set or the room matches. A skipped
                ' record still advanced iCount, so the progress bar still reaches 100.
                If Trim(sJinchal) <> "" And Trim(listR.Jinchal) <> Trim(sJinchal) Then

                Else
                    lRow += 1
                    .Cells(lRow, 0).Text = listR.Chart
                    .Cells(lRow, 1).Text = listR.Yuhyung
                    .Cells(lRow, 2).Text = listR.Suname
                    .Cells(lRow, 3).Text = listR.Sex
                    .Cells(lRow, 4).Text = listR.Age
                    ' The cell starts with the two-character room code, which injukSelected reads
                    ' back with Left 2.
                    .Cells(lRow, 5).Text = listR.Jinchal & " " & doctorNameSeek(listR.Jinchal, Ymd)
                    .Cells(lRow, 6).Text = listR.Saup
                    .Cells(lRow, 7).Text = listR.Kwamok
                    .Cells(lRow, 8).Text = Format(myVal(listR.Fibymd), "0000-00-00")
                    .Cells(lRow, 9).Text = Format(myVal(listR.Ibymd), "0000-00-00")
                    If Trim(listR.Teymd) <> "" Then
                        .Cells(lRow, 10).Text = Format(myVal(listR.Teymd), "0000-00-00")
                    End If
                    .Cells(lRow, 11).Text = listR.Gubun
                    ' Jabo is kept only in the cell's Tag, not shown. injukSelected reads it back
                    ' from there.
                    .Cells(lRow, 11).Tag = listR.Jabo

                    ' An admission on Ymd takes the green colour even if the discharge is also on
                    ' Ymd.
                    If Trim(listR.Ibymd) = Trim(Ymd) Then
                        .Cells(lRow, 0, lRow, .ColumnCount - 1).BackColor = Color.FromArgb(135, 214, 153)
                    ElseIf Trim(listR.Teymd) = Trim(Ymd) Then
                        .Cells(lRow, 0, lRow, .ColumnCount - 1).BackColor = Color.FromArgb(223, 202, 145)
                    End If

                    ' Applied after the row colour, so columns 1 to 3 show the Jabo colour over
                    ' the date colour.
                    Select Case Trim(listR.Jabo)
                        Case "1", "2", "3"
                            .Cells(lRow, 1, lRow, 3).BackColor = Color.FromArgb(255, 128, 255)
                        Case "4"
                            .Cells(lRow, 1, lRow, 3).BackColor = Color.FromArgb(255, 192, 255)

                    End Select

                    ' Compared as text. Column 0 turns pink when the kwamok sorts at or above
                    ' "80", the same test that sets Hanbang on double-click.
                    If Trim(listR.Kwamok) >= "80" Then
                        .Cells(lRow, 0).BackColor = Color.FromArgb(255, 192, 255)
                    End If

                End If

                ' .RowCount still equals the record count here, so record 50 of 200 shows 25 %.
                Me.barYongsu.Value = (iCount / .RowCount) * 100
                Me.barYongsu.Text = Me.barYongsu.Value.ToString & " %"

            Next

            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

        End With


    End Sub

    ''' <summary>
    ''' Clears sprWereList once. For each saup with a doctor active on Ymd, it calls jinryoList,
    ''' which appends that saup's rows. A doctor is active when not stopped, or stopped on or after
    ''' Ymd, with doctor_ymd on or before Ymd in both cases.
    ''' </summary>
    Private Sub wereList(Ymd As String, sJinchal As String)

        With Me.sprWereList.ActiveSheet
            .RowCount = 0
        End With

        Dim SqlStr As String = " SELECT DISTINCT doctor_saup FROM doctor "
        SqlStr += " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & Ymd & "' ) "
        SqlStr += " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & Ymd & "' AND doctor_jungji >= '" & Ymd & "' )) "
        SqlStr += " ORDER BY doctor_saup ASC "

        Dim rs_saup = My_SELECT(myCon, SqlStr, WSREC.DBDir)

        If rs_saup.Rows.Count <= 0 Then
            rs_saup = Nothing
            Exit Sub

        End If

        Dim simcoDir As String = ""
        Dim jinryoDir As String = ""
        Dim jinTbl As String = ""
        Dim saup As String = ""

        For Each reader As DataRow In rs_saup.Rows
            saup = Trim(reader("doctor_saup") & "")
            ' A kSetup11 of "Y" places the saup's database under MisDir, otherwise under
            ' JinryoDir. Either way the saup code is appended.
            If UCase(WKSREC(saup).kSetup11) = "Y" Then '통합사업소 여부
                simcoDir = WSREC.MisDir & saup
                jinryoDir = simcoDir
            Else
                jinryoDir = WSREC.JinryoDir & saup
            End If

            ' Each month has its own table. The name is the directory plus ".jr" plus the first
            ' six characters of Ymd (year and month). The same directory is passed as the database
            ' location.
            jinTbl = jinryoDir & ".jr" & Microsoft.VisualBasic.Left(Ymd, 6)

            Call jinryoList(saup, Ymd, sJinchal, jinTbl, jinryoDir)

        Next

        rs_saup = Nothing

    End Sub

    ''' <summary>
    ''' Lists one saup's rows for Ymd with weibgu '2' and jr_dc not '1'. Unlike ibwonList, the room
    ''' filter is applied in SQL, and the search rule is the same. Rows are appended below those
    ''' already on the sheet, so several saups accumulate, and the progress bar restarts for each
    ''' saup.
    ''' </summary>
    Public Sub jinryoList(Saup As String, Ymd As String, sJinchal As String, jrTbl As String, jinryoDb As String)

        Dim listR As New listRecord
        listR.Initialize()

        Dim sSearch As String = Me.txtSearch.Text

        Me.barYongsu.Value = 0
        Me.barYongsu.Text = ""

        ' The decrypted number is aliased jrjumin so it does not clash with the raw jr_jumin
        ' column returned by *.
        Dim SqlStr As String = " SELECT *, " & Decryptsql("jr_jumin", "jrjumin") & " FROM " & jrTbl & " "
        SqlStr += " WHERE jr_saup = '" & Saup & "' "
        SqlStr += " AND jr_weibgu = '2' "
        SqlStr += " AND jr_ymd = '" & Ymd & "' "
        If Trim(sJinchal) <> "" Then
            SqlStr += " AND jr_jinchal = '" & sJinchal & "' "
        End If
        If IsNumeric(sSearch) = True And Len(sSearch) < 9 Then
            sSearch = Format(myVal(sSearch), "00000000")
            SqlStr += " AND jr_chart = '" & sSearch & "' "
        Else
            SqlStr += " AND jr_suname  LIKE '" & Replace(Replace(sSearch, "\", "\\"), "'", "''") & "%' "
        End If
        SqlStr += " AND jr_dc <> '1' "
        SqlStr += " ORDER BY jr_chart ASC, jr_yuhyung ASC "

        Dim rs_jrList = My_SELECT(myCon, SqlStr, jinryoDb)

        If rs_jrList.Rows.Count <= 0 Then
            rs_jrList = Nothing
            Exit Sub

        End If

        Dim iCount As Integer = 0

        With Me.sprWereList.ActiveSheet

            Dim lRow, jrCnt As Integer

            ' Writing continues just after the last filled row, so rows from earlier saups are
            ' kept.
            lRow = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            jrCnt = rs_jrList.Rows.Count
            ' The sheet grows by this saup's record count. Any unused rows are trimmed after the
            ' loop.
            .RowCount += jrCnt

            For Each reader As DataRow In rs_jrList.Rows

                Application.DoEvents()

                iCount += 1
                listR.Initialize()

                listR.Chart = Trim(reader("jr_chart") & "")
                listR.Yuhyung = Trim(reader("jr_yuhyung") & "")
                listR.Jumin = DecryptValue(Trim(reader("jrjumin") & ""), Trim(reader("jr_enctype") & ""))
                listR.Suname = Trim(reader("jr_suname") & "")
                listR.Kwamok = Trim(reader("jr_kwamok") & "")
                listR.Saup = Trim(reader("jr_saup") & "")
                listR.Jinchal = Trim(reader("jr_jinchal") & "")
                listR.Sex = Trim(reader("jr_sex") & "")
                listR.Age = Trim(reader("jr_age") & "")
                listR.Jongbl = Trim(reader("jr_jongbl") & "")
                listR.Gongsang = Trim(reader("jr_gongsang") & "")
                listR.bohunGubun = Trim(reader("jr_bohungubun") & "")
                listR.bohunIndex = Trim(reader("jr_etc8") & "")

                lRow += 1
                .Cells(lRow, 0).Text = listR.Chart
                .Cells(lRow, 1).Text = listR.Yuhyung
                .Cells(lRow, 2).Text = listR.Suname
                .Cells(lRow, 3).Text = listR.Sex
                .Cells(lRow, 4).Text = listR.Age
                .Cells(lRow, 5).Text = listR.Jinchal & " " & doctorNameSeek(listR.Jinchal, Ymd)
                .Cells(lRow, 6).Text = listR.Saup
                .Cells(lRow, 7).Text = listR.Kwamok

                ' Codes are written as the code, a space and its name. injukSelected later reads
                ' back only the first one or two characters. A Jongbl of "0" or empty fails the
                ' text test and leaves the cell blank.
                If Trim(listR.Jongbl) > "0" Then
                    .Cells(lRow, 8).Text = listR.Jongbl & " " & CodeMyungSeek("종별", listR.Jongbl, False, "", False)
                End If

                If Trim(listR.Gongsang) > "0" Then
                    .Cells(lRow, 9).Text = listR.Gongsang & " " & CodeMyungSeek("공상", listR.Gongsang, False, "", False)
                End If

                If Trim(listR.bohunGubun) <> "" Then
                    .Cells(lRow, 10).Text = listR.bohunGubun & " " & CodeMyungSeek("보훈", listR.bohunGubun, False, "", False)
                End If

                If Trim(listR.bohunIndex) <> "" Then
                    .Cells(lRow, 11).Text = listR.bohunIndex & " " & CodeMyungSeek("보훈감면", listR.bohunIndex, False, "", False)
                End If

                If Trim(listR.Kwamok) >= "80" Then
                    .Cells(lRow, 0).BackColor = Color.FromArgb(255, 192, 255)
                End If

                ' jrCnt is used instead of .RowCount because the sheet also holds earlier saups'
                ' rows.
                Me.barYongsu.Value = (iCount / jrCnt) * 100
                Me.barYongsu.Text = Me.barYongsu.Value.ToString & " %"

            Next

            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds a listRecord from a grid row, using late binding on sprObj. It returns False for a
    ''' row with an empty chart, such as a trimmed or blank row. Weibgu "1" reads the inpatient date
    ''' and Gubun/Jabo columns. Any other value reads the code prefixes of columns 8 to 11.
    ''' </summary>
    Private Function injukSelected(sprObj As Object, Row As Integer, ByRef listR As listRecord, Weibgu As String) As Boolean

        With sprObj.ActiveSheet

            listR.Chart = Trim(.cells(Row, 0).text)
            If Trim(listR.Chart) = "" Then Return False

            listR.Yuhyung = Trim(.cells(Row, 1).text)
            listR.Suname = Trim(.cells(Row, 2).text)
            listR.Sex = Trim(.cells(Row, 3).text)
            listR.Age = Trim(.cells(Row, 4).text)
            listR.Jinchal = Microsoft.VisualBasic.Left(.cells(Row, 5).text, 2)
            listR.Saup = Trim(.cells(Row, 6).text)
            listR.Kwamok = Trim(.cells(Row, 7).text)

            If Trim(Weibgu) = "1" Then
                listR.Gubun = Trim(.Cells(Row, 11).Text)
                listR.Jabo = Trim(.Cells(Row, 11).Tag)
                ' Dates are found by column header and have their dashes removed, giving back
                ' yyyyMMdd. An empty discharge cell stays empty.
                listR.Fibymd = Replace(Trim(.Cells(Row, .Columns("최초입원일").Index).Text), "-", "")
                listR.Ibymd = Replace(Trim(.Cells(Row, .Columns("입원일자").Index).Text), "-", "")
                listR.Teymd = Replace(Trim(.Cells(Row, .Columns("퇴원일자").Index).Text), "-", "")
                listR.Gubun = Trim(.Cells(Row, .Columns("구분").Index).Text)

            Else
                ' Only the leading code characters are kept from the "code name" text: one for
                ' Jongbl, Gongsang and bohunIndex, two for bohunGubun.
                listR.Jongbl = Microsoft.VisualBasic.Left(.cells(Row, 8).text, 1)
                listR.Gongsang = Microsoft.VisualBasic.Left(.cells(Row, 9).text, 1)
                listR.bohunGubun = Trim(Microsoft.VisualBasic.Left(.cells(Row, 10).text, 2))
                listR.bohunIndex = Trim(Microsoft.VisualBasic.Left(.cells(Row, 11).text, 1))

            End If

        End With

        Return True

    End Function

    ''' <summary>
    ''' Hands an inpatient row to frmYongsu. billR gets Weibgu "1", the picked date and the row's
    ''' dates and kwamok. An empty Saup falls back to the saup found for the room on that date.
    ''' frmYongsu.firstSetting(0) runs before this form closes.
    ''' </summary>
    Private Sub sprIbwonList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIbwonList.CellDoubleClick

        Dim listR As New listRecord
        listR.Initialize()

        If injukSelected(Me.sprIbwonList, e.Row, listR, "1") = False Then Exit Sub

        billR.Initialize()
        With billR
            .Saup = listR.Saup
            .Weibgu = "1"
            .Chart = listR.Chart
            .Yuhyung = listR.Yuhyung
            .Jinchal = listR.Jinchal
            .Ymd = Format(Me.dtpYmd.Value, "yyyyMMdd")
            .Jinch = True

            If Trim(.Saup) = "" Then
                .Saup = jinchalSaupSeek(.Jinchal, .Ymd)
            End If

            .Kwamok = listR.Kwamok
            ' The name lookup key is "16" followed by the kwamok code.
            .kwaMyung = ktMyungSeek("16" & .Kwamok)

            .Hanbang = False
            If Trim(.Kwamok) >= "80" Then .Hanbang = True

            .bohunGubun = ""
            If Trim(.Weibgu) = "2" Then
                .bohunGubun = Trim(listR.bohunGubun)
            End If

            .FIbymd = listR.Fibymd
            .Ibymd = listR.Ibymd
            .Teymd = listR.Teymd

            .itGubun = listR.Gubun

        End With

        With frmYongsu
            .billR = billR
            .firstSetting(0)
        End With
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Hands an outpatient row to frmYongsu with Weibgu "2". Kwamok comes from jinchalKwamokSeek
    ''' for the room and date rather than from the row, bohunGubun is taken from the row, and no
    ''' admission dates are set.
    ''' </summary>
    Private Sub sprWereList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprWereList.CellDoubleClick

        Dim listR As New listRecord
        listR.Initialize()

        If injukSelected(Me.sprWereList, e.Row, listR, "2") = False Then Exit Sub

        billR.Initialize()

        With billR
            .Saup = listR.Saup
            .Weibgu = "2"
            .Chart = listR.Chart
            .Yuhyung = listR.Yuhyung
            .Jinchal = listR.Jinchal
            .Ymd = Format(Me.dtpYmd.Value, "yyyyMMdd")
            .Jinch = True

            If Trim(.Saup) = "" Then
                .Saup = jinchalSaupSeek(.Jinchal, .Ymd)
            End If

            .Kwamok = jinchalKwamokSeek(.Jinchal, .Ymd)
            .kwaMyung = ktMyungSeek("16" & .Kwamok)

            .Hanbang = False
            If Trim(.Kwamok) >= "80" Then .Hanbang = True

            .bohunGubun = ""
            If Trim(.Weibgu) = "2" Then
                .bohunGubun = Trim(listR.bohunGubun)
            End If

        End With

        With frmYongsu
            .billR = billR
            .firstSetting(0)
        End With
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Ignored until firstSetting has finished its first load. After that, each tab change reloads
    ''' through listLoad.
    ''' </summary>
    Private Sub tabInjuk_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabInjuk.SelectedTabChanged

        If loadingForm = False Then Exit Sub

        Select Case tabInjuk.SelectedTabIndex
            Case 0
                Me.chkTewon.Visible = True
            Case 1
                Me.chkTewon.Visible = False
        End Select

        Call listLoad()


    End Sub

    Private Sub sprIbwonList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIbwonList.CellClick

    End Sub
End Class

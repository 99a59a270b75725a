' Loads a spreadsheet into sprExcel, lets the user map each needed field to a spreadsheet column
' through combo cells in sprField, and writes the rows to the database in one of two modes chosen
' by optIndex0: per-admission payment terms into snbaseinfo, or initial unpaid amounts into
' snbatch. Each save first reads and checks every row from the iiRowH start row on into a list,
' and only then runs the writes. A row that fails a check shows a message and stops the save
' before anything is written. FormLoadchk keeps the option and row-header events idle until the
' form has loaded. While a save runs, the controls are disabled and the form refuses to close.
Imports System.IO
Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon

Public Class frmPaymentBatchExcelLoad
    ''' <summary>Gives the value of a row of sprField chosen by its row Tag.</summary>
    Private Delegate Function RowHeaderSelector(Of T, TResult)(arg As T) As TResult

    ''' <summary>
    ''' Set True only in the Load handler, so changes made to optIndex0 or iiRowH before then do not
    ''' rebuild the field list or relabel rows.
    ''' </summary>
    Private FormLoadchk As Boolean = False
    ''' <summary>
    ''' Its ID is written into snb_inuser when initial unpaid amounts are saved, so it must be set
    ''' before that mode is used.
    ''' </summary>
    Public pUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    ''' <summary>
    ''' Both grids start with no rows, so btnSave_Click refuses to save until a file has been
    ''' loaded; the default registration date starts as today.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        dtpYmd.Value = Date.Now
        sprExcel.Sheets(0).RowCount = 0
        sprField.Sheets(0).RowCount = 0
    End Sub
    Private Sub frmPaymentBatchExcelLoad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoadchk = True
    End Sub
    ''' <summary>
    ''' Only a file that still exists is loaded; any exception from the dialog or from opening the
    ''' file is shown through Msg instead of being thrown.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Dim dlg As OpenFileDialog = New OpenFileDialog()

        Try
            With dlg
                .Title = "엑셀파일을 선택하세요."
                .Filter = "Excel File(.xlsx)|*.xlsx|Excel File(.xls)|*.xls|Excel File(.csv)|*.csv|All Files (*.*)|*.*"
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                    Dim fi As New FileInfo(.FileName)
                    If fi.Exists Then LoadExcelFile(fi.FullName)
                    fi = Nothing
                End If
            End With
        Catch ex As Exception
            Msg(ex.Message, MessageBoxButtons.OK, 1, "")
        End Try

    End Sub
    ''' <summary>
    ''' Opens the file into sprExcel, shrinks the sheet to its used area, numbers the column headers
    ''' from 1 and offers those numbers as choices in sprField column 1. For example, data through
    ''' the fifth column gives the items "", "1" to "5".
    ''' </summary>
    Private Sub LoadExcelFile(ByVal excelFile As String)
        sprExcel.OpenExcel(excelFile)

        Dim comboList As List(Of String) = New List(Of String)
        ' The leading blank item lets a field be left unmapped; LIndex subtracts one from the
        ' chosen number, and the required-field checks reject a result of -1.
        comboList.Add("")
        With sprExcel.Sheets(0)
            ' Adding one turns the last used index into a count, which drops trailing empty rows
            ' and columns that OpenExcel may keep.
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            .ColumnCount = .GetLastNonEmptyColumn(NonEmptyItemFlag.Data) + 1

            For ii As Integer = 1 To .ColumnCount
                ' Headers show 1-based numbers so they match the combo choices the user picks in
                ' sprField.
                .ColumnHeader.Cells(0, ii - 1).Value = ii
                .Columns(ii - 1).Visible = True
                comboList.Add(ii.ToString)
            Next ii
        End With


        With sprField.Sheets(0)
            Dim cell As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
            cell.Items = comboList.ToArray
            .Columns(1).CellType = cell
            ' FieldSet clears and rebuilds the field rows, so any column choices made for a
            ' previously loaded file are lost; the combo cell type stays because it is set on the
            ' column.
            FieldSet()
        End With

        sprExcel.TabStripInsertTab = False
        sprExcel.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always

        ' A new file starts reading at its first row; when the value changes, iiRowH_ValueChanged
        ' relabels the row headers.
        iiRowH.Value = 0
    End Sub
    ''' <summary>
    ''' Builds one sprField row per field for the current mode: 18 for base terms, 7 for initial
    ''' unpaid amounts. Each label is also stored as the row Tag, which LIndex finds with Rows(tag),
    ''' so these strings must match the labels used in the save routines exactly; their order does
    ''' not matter.
    ''' </summary>
    Private Sub FieldSet()
        Dim sSheet As String() = Nothing
        Dim ii As Integer

        With sprField.Sheets(0)
            .RowCount = 0
            If optIndex0.Checked = True Then
                .RowCount = 18
                sSheet = {"차트번호", "입원일자", "등록일자", "약정구분", "마감구분", "마감일자", "수납예정일자",
                          "진료비약정금액", "간병비약정금액", "기저귀약정금액", "기타약정금액",
                          "보호자성명1", "보호자전화1", "보호자성명2", "보호자전화2", "보험할인율", "비급여할인율", "참고사항"}
            Else
                .RowCount = 7
                sSheet = {"차트번호", "입원일자", "등록일자",
                          "진료비미납금액", "간병비미납금액", "기저귀미납금액", "기타미납금액"}
            End If
            For ii = 0 To UBound(sSheet)
                .Cells(ii, 0).Value = sSheet(ii)
                .Rows(ii).Tag = sSheet(ii)
            Next ii
        End With
    End Sub
    ''' <summary>
    ''' Reads one sprExcel cell in the form given by GubunIndex: 0 trimmed text, 1 a number through
    ''' tVal, 2 date text with hyphens removed so yyyy-MM-dd becomes yyyyMMdd, 3 a chart number.
    ''' When Col is -1 (unmapped field), it returns "" or 0 without touching the sheet, so optional
    ''' fields fall back to blanks and zeros.
    ''' </summary>
    Private Function spreadGetData(ByVal Row As Integer, ByVal Col As Integer, ByVal GubunIndex As Integer) As Object
        Dim rtnValue As Object = Nothing

        If Col <> -1 Then
            With sprExcel.Sheets(0)
                Select Case GubunIndex
                    Case 0 'str
                        rtnValue = Trim(.Cells(Row, Col).Value)
                    Case 1 'num
                        rtnValue = modPaymentBatchWork.tVal(.Cells(Row, Col).Value)
                    Case 2 'dat
                        rtnValue = Replace(Trim(.Cells(Row, Col).Value), "-", "")
                    Case 3 '차트번호
                        If Not IsNumeric(.Cells(Row, Col).Value) Then
                            rtnValue = Trim(.Cells(Row, Col).Value)
                        Else
                            ' A numeric chart number is padded to eight digits, so 1234 becomes
                            ' "00001234"; a chart with letters is kept as trimmed text.
                            rtnValue = Format(Val(.Cells(Row, Col).Value), "00000000")
                        End If
                End Select
            End With
        Else
            Select Case GubunIndex
                Case 0 'str
                    rtnValue = ""
                Case 1 'num
                    rtnValue = 0
                Case 2 'dat
                    rtnValue = ""
                Case 3 '차트번호
                    rtnValue = ""
            End Select
        End If


        Return rtnValue
    End Function
    ''' <summary>
    ''' Appending "" turns Nothing into an empty string before MySqlHelper.EscapeString. The save
    ''' and lookup SQL passes record text through this before putting it inside quotes, while
    ''' numbers are concatenated unquoted.
    ''' </summary>
    Private Function SqlEsc(ByVal value As String) As String
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(value & "")
    End Function
    ''' <summary>
    ''' False locks the top panel and both grids and shows the progress bar; True hides it again.
    ''' The bar is reset both ways. FormClosing treats a disabled pnlTop as a save in progress.
    ''' </summary>
    Private Sub ControlsEanbled(ByVal bool As Boolean)

        pnlTop.Enabled = bool

        sprField.Enabled = bool

        sprExcel.Enabled = bool

        bar.Value = 0
        bar.Text = ""
        bar.Visible = If(bool = True, False, True)
    End Sub
    ''' <summary>
    ''' sRow is the number of leading spreadsheet rows to skip, which is also the index of the first
    ''' data row. The Finally block re-enables the controls on every exit path, including the early
    ''' Exit Sub returns inside the save routines.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim Ymd As String = Format(dtpYmd.Value, "yyyyMMdd")
        Dim sRow As Integer = iiRowH.Value

        If sprExcel.Sheets(0).RowCount = 0 Then
            Msg("엑셀파일을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ControlsEanbled(False)
        Try
            If optIndex0.Checked = True Then
                '환자별정보
                snBaseInfoAdd(sRow, Ymd)
            Else
                '환자별 초기미납금
                snBatchInitialAdd(sRow, Ymd)
            End If
        Catch ex As Exception
            Msg(ex.Message, MessageBoxButtons.OK, 1, "")
        Finally
            ControlsEanbled(True)
        End Try
    End Sub
    ''' <summary>
    ''' Saves per-admission payment terms in two passes. The first pass validates each row and
    ''' builds records, aborting at the first bad row with its 1-based row number. The second pass
    ''' writes each record with REPLACE and then ends that admission's earlier terms.
    ''' </summary>
    Private Sub snBaseInfoAdd(ByVal sRow As Integer, ByVal Ymd As String)
        Dim ii As Integer
        Dim eRow As Integer = sprExcel.Sheets(0).RowCount

        ' Finds the sprField row whose Tag is the label, converts its chosen column number with
        ' tVal and subtracts one. It is called again for each use, so it always reads the current
        ' choice.
        Dim LIndex As RowHeaderSelector(Of String, Integer) = Function(RowHeaderTag) 'RowHeader Tag
                                                     Dim ss As SheetView = sprField.Sheets(0)
                                                     Return modPaymentBatchWork.tVal(ss.Cells(ss.Rows(RowHeaderTag).Index, 1).Value) - 1
                                                 End Function

        ' Chart, admission date, agreement kind, closing kind and payment day must be mapped; the
        ' other fields may stay unmapped and read as blank or zero.
        If LIndex("차트번호") = -1 Then
            Msg("차트번호 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("입원일자") = -1 Then
            Msg("입원일자 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("약정구분") = -1 Then
            Msg("약정구분 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("마감구분") = -1 Then
            Msg("마감구분 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("수납예정일자") = -1 Then
            Msg("수납예정일자 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim mList As List(Of modPaymentBatchWork.snBaseInfoRecord) = New List(Of modPaymentBatchWork.snBaseInfoRecord)
        Dim mRec As modPaymentBatchWork.snBaseInfoRecord

        Dim Val1 As String

        ' DoEvents lets the progress bar repaint during long files. The grids are disabled, so the
        ' user cannot edit the rows being read.
        For ii = sRow To eRow - 1
            System.Windows.Forms.Application.DoEvents()

            mRec = New modPaymentBatchWork.snBaseInfoRecord(True)
            mRec.Chart = spreadGetData(ii, LIndex("차트번호"), 3)
            ' injukSeek fills the name, sex and age as of today; a chart it cannot find stops the
            ' whole import.
            If modPaymentBatchWork.injukSeek(mRec.Chart, Format(Date.Now, "yyyyMMdd"), mRec.Suname, mRec.Sex, mRec.Age) = False Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 인적사항이 존재하지 않습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            mRec.Ibymd = spreadGetData(ii, LIndex("입원일자"), 2)
            ' The 8-digit text is turned into ####-##-## form so IsDate can check it. An empty
            ' value becomes 0, which formats to 0000-00-00 and fails the check.
            Val1 = Format(Val(mRec.Ibymd), "0000-00-00")
            If Not IsDate(Val1) Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 입원일자 입력이 잘 못 되었습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            ' The registration date is optional. When it is missing or blank, the date picked on
            ' the form is used, and it must then be exactly eight digits forming a real date.
            If LIndex("등록일자") > -1 Then mRec.Ymd = spreadGetData(ii, LIndex("등록일자"), 2)
            If Trim(mRec.Ymd) = "" Then mRec.Ymd = Ymd
            mRec.Ymd = Trim(mRec.Ymd)
            Val1 = Format(Val(mRec.Ymd), "0000-00-00")
            If Len(mRec.Ymd) <> 8 Or Not IsNumeric(mRec.Ymd) Or Not IsDate(Val1) Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 등록일자 입력이 잘 못 되었습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            ' The yyyyMMdd strings compare in date order, so a registration date earlier than the
            ' admission is raised to the admission date.
            If Trim(mRec.Ibymd) > Trim(mRec.Ymd) Then mRec.Ymd = mRec.Ibymd

            ' Needs an admission whose insurance period covers the registration date; on success
            ' it fills itAuto and the other ByRef fields used by the writes.
            If IbwonReadFromChart(mRec.Chart, mRec.Ibymd, mRec.Ymd,
                                  mRec.itAuto, mRec.Saup, mRec.Weibgu,
                                  mRec.Yuhyung, mRec.Jongbl) = False Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 입퇴원등록이 존재하지 않습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            mRec.Kind = spreadGetData(ii, LIndex("약정구분"), 0)
            ' Any kind other than "1" is stored as "0", and any closing method outside 1 to 2 is
            ' stored as 0.
            If Trim(mRec.Kind) <> "1" Then mRec.Kind = "0"

            mRec.calMethod = spreadGetData(ii, LIndex("마감구분"), 0)
            If Val(mRec.calMethod) < 1 Or Val(mRec.calMethod) > 2 Then mRec.calMethod = 0

            mRec.calDay = spreadGetData(ii, LIndex("마감일자"), 1)
            ' A closing day outside 1 to 31 is derived from the method. Method 1 uses 31. Method 2
            ' requires the day and aborts without it. Otherwise it is the day before the
            ' admission's day of month: admission on the 5th gives "04", and admission on the 1st
            ' gives the last day of the previous month.
            If Val(mRec.calDay) < 1 Or Val(mRec.calDay) > 31 Then
                Select Case Val(mRec.calMethod)
                    Case 1 '말일
                        mRec.calDay = "31"
                    Case 2 '특정
                        Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 마감구분이 특정일자 인 경우는 마감일자를 입력하셔야 합니다.!!", MessageBoxButtons.OK, 1, "")
                        Exit Sub
                    Case Else
                        mRec.calDay = Mid(Format(DateAdd("d", -1, Format(Val(mRec.Ibymd), "0000-00-00")), "yyyyMMdd"), 7, 2)
                End Select
            End If

            mRec.snDay = spreadGetData(ii, LIndex("수납예정일자"), 1)
            ' The expected payment day is required to be 1 to 31 and is stored as two digits, so 5
            ' becomes "05".
            If Val(mRec.snDay) < 1 Or Val(mRec.snDay) > 31 Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 수납예정일자가 존재하지 않습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            mRec.snDay = Format(Val(mRec.snDay), "00")

            mRec.engageKumak = spreadGetData(ii, LIndex("진료비약정금액"), 1)
            ' Kind "1" requires a nonzero medical-fee agreement amount; the other kinds may leave
            ' it at zero.
            If Trim(mRec.Kind) = "1" And mRec.engageKumak = 0 Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 약정수납인경우 약정금액을 입력하셔야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            mRec.careKumak = spreadGetData(ii, LIndex("간병비약정금액"), 1)
            mRec.daiperKumak = spreadGetData(ii, LIndex("기저귀약정금액"), 1)
            mRec.etcKumak = spreadGetData(ii, LIndex("기타약정금액"), 1)

            mRec.engageDayKumak = 0
            ' Each daily amount is the monthly amount divided by 30 and passed to RoundD, so
            ' 900000 gives 30000. Zero amounts skip RoundD and stay 0.
            If mRec.engageKumak <> 0 Then mRec.engageDayKumak = RoundD(mRec.engageKumak / 30, 0, True, "")
            mRec.careDayKumak = 0
            If mRec.careKumak <> 0 Then mRec.careDayKumak = RoundD(mRec.careKumak / 30, 0, True, "")
            mRec.daiperDayKumak = 0
            If mRec.daiperKumak <> 0 Then mRec.daiperDayKumak = RoundD(mRec.daiperKumak / 30, 0, True, "")
            mRec.etcDayKumak = 0
            If mRec.etcKumak <> 0 Then mRec.etcDayKumak = RoundD(mRec.etcKumak / 30, 0, True, "")

            mRec.guardianName = spreadGetData(ii, LIndex("보호자성명1"), 0)
            mRec.guardianTel = spreadGetData(ii, LIndex("보호자전화1"), 0)
            mRec.guardianName2 = spreadGetData(ii, LIndex("보호자성명2"), 0)
            mRec.guardianTel2 = spreadGetData(ii, LIndex("보호자전화2"), 0)

            mRec.dcPer = spreadGetData(ii, LIndex("보험할인율"), 1)
            mRec.dcBigupPer = spreadGetData(ii, LIndex("비급여할인율"), 1)

            mRec.Chamgo = GetStr(spreadGetData(ii, LIndex("참고사항"), 0), 0)

            mList.Add(mRec)
            ' The percentage is (row index + 1) / row count × 100 truncated, so row index 49 of
            ' 200 rows shows 25; with skipped header rows it starts above zero.
            bar.Value = Int((ii + 1) / (eRow) * 100)
            bar.Text = "데이터를 읽는중 입니다. " & bar.Value & "%"
        Next ii

        bar.Value = 0
        bar.Text = ""

        ' eRow is reused as the count of validated records for the write pass.
        eRow = mList.Count
        For ii = 0 To eRow - 1
            System.Windows.Forms.Application.DoEvents()

            mRec = mList(ii)
            Dim sSql As String

            ' MySQL REPLACE deletes any row that clashes on a unique key and inserts this one. The
            ' last date 99991231 leaves the new terms open-ended until a later import closes them.
            sSql = " REPLACE INTO snbaseinfo "
            sSql = sSql & " ( sinfo_itauto, sinfo_chart, sinfo_ibymd, sinfo_ymd, sinfo_lastymd, sinfo_kind, sinfo_engagekumak, sinfo_engagedaykumak, sinfo_calmethod, sinfo_calday, sinfo_snday, "
            sSql = sSql & " sinfo_notcalculate, sinfo_addbigup, sinfo_carekumak, sinfo_caredaykumak, sinfo_daiperkumak, sinfo_daiperdaykumak, sinfo_etckumak, sinfo_etcdaykumak, "
            sSql = sSql & " sinfo_guardianname, sinfo_guardiantel, sinfo_guardianname2, sinfo_guardiantel2, sinfo_dcper, sinfo_dcbigupper, sinfo_chamgo, sinfo_etc1, sinfo_etc2, "
            sSql = sSql & " sinfo_etc3, sinfo_etc4, sinfo_etc5 ) "
            sSql = sSql & " VALUES ( "
            sSql = sSql & " " & mRec.itAuto & ", '" & SqlEsc(mRec.Chart) & "', '" & SqlEsc(mRec.Ibymd) & "', '" & SqlEsc(mRec.Ymd) & "', '99991231', '" & SqlEsc(mRec.Kind) & "', " & mRec.engageKumak & ", " & mRec.engageDayKumak & ", '" & SqlEsc(mRec.calMethod) & "', "
            sSql = sSql & " '" & SqlEsc(mRec.calDay) & "', '" & SqlEsc(mRec.snDay) & "', '" & SqlEsc(mRec.notCalculate) & "', '" & SqlEsc(mRec.addBigup) & "', " & mRec.careKumak & ", " & mRec.careDayKumak & ", " & mRec.daiperKumak & ", "
            sSql = sSql & " " & mRec.daiperDayKumak & ", " & mRec.etcKumak & ", " & mRec.etcDayKumak & ", '" & SqlEsc(mRec.guardianName) & "', '" & SqlEsc(mRec.guardianTel) & "', '" & SqlEsc(mRec.guardianName2) & "', "
            sSql = sSql & " '" & SqlEsc(mRec.guardianTel2) & "', " & mRec.dcPer & ", " & mRec.dcBigupPer & ", '" & SqlEsc(mRec.Chamgo) & "', '" & SqlEsc(mRec.Etc1) & "', '" & SqlEsc(mRec.Etc2) & "', '" & SqlEsc(mRec.Etc3) & "', '" & SqlEsc(mRec.Etc4) & "', '" & SqlEsc(mRec.Etc5) & "' ) "

            ' Each record is written by its own statement; if one throws, records already written
            ' stay, and btnSave_Click shows the error.
            My_EXECUTE(myCon, sSql, WSREC.DBDir)
            ' The admission's earlier terms end the day before these start, as 환자별기본정보 saves them.
            DpExecute(myCon, "UPDATE snbaseinfo SET sinfo_lastymd = @prevYmd WHERE sinfo_itauto = @itAuto AND sinfo_chart = @Chart AND sinfo_ibymd = @Ibymd AND sinfo_ymd < @Ymd AND sinfo_lastymd >= @Ymd",
                      New With {.prevYmd = Format(DateAdd("d", -1, Format(Val(mRec.Ymd), "0000-00-00")), "yyyyMMdd"), mRec.itAuto, mRec.Chart, mRec.Ibymd, mRec.Ymd}, WSREC.DBDir)

            bar.Value = Int((ii + 1) / (eRow) * 100)
            bar.Text = "데이터를 저장중 입니다. " & bar.Value & "%"
        Next ii
        Msg("환자정보가 저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub
    ''' <summary>
    ''' Finds the admission for the chart and admission date whose insurance period in ich covers
    ''' Ymd and whose ch_jabo is below '1', taking the latest starting period. On success Weibgu is
    ''' set to "1" and the other outputs come from that row. With no match, every output is cleared
    ''' and False is returned. Teymd is optional because only the initial-amount save needs it.
    ''' </summary>
    Private Function IbwonReadFromChart(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String,
                                        ByRef itAuto As Double, ByRef Saup As String, ByRef Weibgu As String,
                                        ByRef Yuhyung As String, ByRef Jongbl As String,
                                        Optional ByRef Teymd As String = "") As Boolean
        IbwonReadFromChart = False

        Dim sSql As String : Dim dt As DataTable : Dim dR As DataRow

        sSql = " SELECT it_auto, ch_saup, ch_yuhyung, ch_etc2, it_teymd FROM it, ich "
        sSql = sSql & " WHERE it_auto = ch_itauto "
        sSql = sSql & " AND it_chart = '" & SqlEsc(Chart) & "' "
        sSql = sSql & " AND it_ibymd = '" & SqlEsc(Ibymd) & "' "

        sSql = sSql & " AND ch_startymd <= '" & SqlEsc(Ymd) & "' "
        ' An empty ch_endymd is treated as an open-ended period.
        sSql = sSql & " AND ( ch_endymd = '' OR ( ch_endymd <> '' AND ch_endymd >= '" & SqlEsc(Ymd) & "' )) "
        sSql = sSql & " AND ch_jabo < '1' "
        sSql = sSql & " ORDER BY ch_startymd DESC "

        dt = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dt.Rows.Count <> 0 Then
            IbwonReadFromChart = True
            dR = dt.Rows(0)
            itAuto = dR("it_auto") : Saup = Trim(dR("ch_saup") & "")
            Weibgu = "1" : Yuhyung = Trim(dR("ch_yuhyung") & "")
            Jongbl = Trim(dR("ch_etc2") & "")
            Teymd = Trim(dR("it_teymd") & "")
        Else
            itAuto = 0 : Saup = "" : Weibgu = "" : Yuhyung = "" : Jongbl = "" : Teymd = ""
        End If
        dt = Nothing
    End Function
    ''' <summary>
    ''' Saves initial unpaid amounts in two passes like snBaseInfoAdd, but into snbatch. Rows whose
    ''' four amounts are all zero are skipped silently. An admission that already has an initial
    ''' entry asks whether to move on; No aborts before anything is written.
    ''' </summary>
    Private Sub snBatchInitialAdd(ByVal sRow As Integer, ByVal Ymd As String)
        Dim ii As Integer
        Dim eRow As Integer = sprExcel.Sheets(0).RowCount

        Dim LIndex As RowHeaderSelector(Of String, Integer) = Function(RowHeaderTag) 'RowHeader Tag
                                                     Dim ss As SheetView = sprField.Sheets(0)
                                                     Return modPaymentBatchWork.tVal(ss.Cells(ss.Rows(RowHeaderTag).Index, 1).Value) - 1
                                                 End Function

        ' Chart, admission date and all four unpaid-amount columns must be mapped; the
        ' registration date may stay unmapped.
        If LIndex("차트번호") = -1 Then
            Msg("차트번호 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("입원일자") = -1 Then
            Msg("입원일자 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("진료비미납금액") = -1 Then
            Msg("진료비미납금액 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("간병비미납금액") = -1 Then
            Msg("간병비미납금액 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("기저귀미납금액") = -1 Then
            Msg("기저귀미납금액 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If LIndex("기타미납금액") = -1 Then
            Msg("기타미납금액 해당열을 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim Val1 As String

        Dim mList As List(Of modPaymentBatchWork.snbRecord) = New List(Of modPaymentBatchWork.snbRecord)
        Dim mRec As modPaymentBatchWork.snbRecord

        For ii = sRow To eRow - 1
            System.Windows.Forms.Application.DoEvents()

            mRec = New modPaymentBatchWork.snbRecord(True)
            mRec.Chart = spreadGetData(ii, LIndex("차트번호"), 3)
            If modPaymentBatchWork.injukSeek(mRec.Chart, Format(Date.Now, "yyyyMMdd"), mRec.Suname, mRec.Sex, mRec.Age) = False Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 인적사항이 존재하지 않습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            mRec.Ibymd = spreadGetData(ii, LIndex("입원일자"), 2)
            Val1 = Format(Val(mRec.Ibymd), "0000-00-00")
            If Not IsDate(Val1) Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 입원일자 입력이 잘 못 되었습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            ' An unmapped registration date reads as "", so the form's date is used.
            mRec.Ymd = spreadGetData(ii, LIndex("등록일자"), 2)
            If Trim(mRec.Ymd) = "" Then mRec.Ymd = Ymd
            mRec.Ymd = Trim(mRec.Ymd)
            Val1 = Format(Val(mRec.Ymd), "0000-00-00")
            If Len(mRec.Ymd) <> 8 Or Not IsNumeric(mRec.Ymd) Or Not IsDate(Val1) Then
                Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 등록일자 입력이 잘 못 되었습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            If Trim(mRec.Ibymd) > Trim(mRec.Ymd) Then mRec.Ymd = mRec.Ibymd

            mRec.snKumak = spreadGetData(ii, LIndex("진료비미납금액"), 1)
            mRec.careKumak = spreadGetData(ii, LIndex("간병비미납금액"), 1)
            mRec.daiperKumak = spreadGetData(ii, LIndex("기저귀미납금액"), 1)
            mRec.etcKumak = spreadGetData(ii, LIndex("기타미납금액"), 1)
            ' Admission lookup, duplicate check and the record build happen only when at least one
            ' amount is nonzero.
            If Not (mRec.snKumak = 0 And mRec.careKumak = 0 And mRec.daiperKumak = 0 And mRec.etcKumak = 0) Then

                If IbwonReadFromChart(mRec.Chart, mRec.Ibymd, mRec.Ymd,
                                      mRec.itAuto, mRec.Saup, mRec.Weibgu,
                                      mRec.Yuhyung, mRec.Jongbl, mRec.Teymd) = False Then
                    Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 입퇴원등록이 존재하지 않습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                ' Only entries already saved in snbatch are checked, so two spreadsheet rows for
                ' the same admission both reach the list.
                If initialExistSeek(mRec.Chart, mRec.itAuto) Then
                    If Msg((ii + 1).ToString & "줄 " & "차트번호:" & mRec.Chart & "는(은) 입력된 초기미납금액이 존재합니다.!!" & vbCrLf &
                           " 다음줄로 이동하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                Else
                    ' The period runs from the admission date to the registration date, or to the
                    ' discharge date when one exists. Ym is the first six characters of that end
                    ' date.
                    mRec.Fymd = mRec.Ibymd : mRec.Lymd = mRec.Ymd
                    If Trim(mRec.Teymd) <> "" Then mRec.Lymd = mRec.Teymd

                    mRec.Ym = Strings.Left(mRec.Lymd, 6)
                    mRec.Jinchal = modPaymentBatchWork.ibwonJinchalSeek(mRec.itAuto, mRec.Chart, mRec.Ibymd, mRec.Ibymd, mRec.bsCode)
                    mRec.Initial = "1"
                    ' The day count includes both ends: admission on the 1st and an end on the
                    ' 10th of the same month gives 10.
                    mRec.Ilsu = DateDiff("d", Format(Val(mRec.Fymd), "0000-00-00"), Format(Val(mRec.Lymd), "0000-00-00")) + 1
                    ' Initial entries get fixed terms: closing day 31, payment day 10 and kind
                    ' "1". The whole medical amount is outstanding, and the care total (care +
                    ' diaper + other) is fully outstanding too.
                    mRec.calDay = "31" : mRec.snDay = "10" : mRec.Kind = "1"
                    mRec.restKumak = mRec.snKumak
                    mRec.Check = "0" : mRec.careCheck = "0" : mRec.careTotal = mRec.careKumak + mRec.daiperKumak + mRec.etcKumak : mRec.careRest = mRec.careTotal
                    mList.Add(mRec)
                End If
            End If

            ' Only the value is updated here; the bar text stays empty during this mode.
            bar.Value = Int((ii + 1) / (eRow) * 100)


        Next ii

        bar.Value = 0
        bar.Text = ""

        eRow = mList.Count
        For ii = 0 To eRow - 1
            System.Windows.Forms.Application.DoEvents()

            mRec = mList(ii)

            Dim sSql As String
            sSql = " REPLACE INTO snbatch "
            sSql = sSql & " ( snb_auto, snb_itauto, snb_initial, snb_check, snb_carecheck, snb_saup, snb_weibgu, snb_chart, snb_yuhyung, snb_jinchal, snb_ymd, snb_ibymd, snb_ym, snb_fymd, "
            sSql = sSql & " snb_lymd, snb_suname, snb_sex, snb_age, snb_bscode, snb_gonghyu, snb_kwamok, snb_drgcode, snb_jongbl, snb_ilsu, snb_chongkumak, snb_chungkumak, snb_bonkumak, "
            sSql = sSql & " snb_bigupkumak, snb_jangkumak, snb_jiwonkumak, snb_pregkumak, snb_pregbigup, snb_daebulkumak, snb_sangkumak, snb_all100, snb_chong, snb_bchung, snb_achong, "
            sSql = sSql & " snb_bchong, snb_drugmargin, snb_schong, snb_bbonkumak, snb_duty, snb_chamgo, snb_dc, snb_inuser, snb_dcuser, snb_indate, snb_dcdate, snb_kind, snb_engagekumak, "
            sSql = sSql & " snb_calday, snb_snday, snb_carekumak, snb_daiperkumak, snb_etckumak, snb_snkumak, snb_restkumak, snb_caretotal, snb_carerest, snb_guardianname, snb_guardiantel, "
            sSql = sSql & " snb_guardianname2, snb_guardiantel2, snb_baseengagekumak, snb_baseengagedaykumak, snb_basecarekumak, snb_basecaredaykumak, snb_basedaiperkumak, snb_basedaiperdaykumak, "
            sSql = sSql & " snb_baseetckumak, snb_baseetcdaykumak, snb_etc1, snb_etc2, snb_etc3, snb_etc4, snb_etc5 ) "
            sSql = sSql & " VALUES ( "
            ' snb_inuser takes the logged-in user's ID, snb_indate is set by the server as
            ' yyyyMMddHHmmss, and snb_dcuser and snb_dcdate are written empty.
            sSql = sSql & " " & mRec.Auto & ", " & mRec.itAuto & ", '" & SqlEsc(mRec.Initial) & "', '" & SqlEsc(mRec.Check) & "', '" & SqlEsc(mRec.careCheck) & "', '" & SqlEsc(mRec.Saup) & "', '" & SqlEsc(mRec.Weibgu) & "', '" & SqlEsc(mRec.Chart) & "', '" & SqlEsc(mRec.Yuhyung) & "', "
            sSql = sSql & " '" & SqlEsc(mRec.Jinchal) & "', '" & SqlEsc(mRec.Ymd) & "', '" & SqlEsc(mRec.Ibymd) & "', '" & SqlEsc(mRec.Ym) & "', '" & SqlEsc(mRec.Fymd) & "', '" & SqlEsc(mRec.Lymd) & "', '" & SqlEsc(mRec.Suname) & "', '" & SqlEsc(mRec.Sex) & "', '" & SqlEsc(mRec.Age) & "', "
            sSql = sSql & " '" & SqlEsc(mRec.bsCode) & "', '" & SqlEsc(mRec.Gonghyu) & "', '" & SqlEsc(mRec.Kwamok) & "', '" & SqlEsc(mRec.drgCode) & "', '" & SqlEsc(mRec.Jongbl) & "', " & mRec.Ilsu & ", " & mRec.chongKumak & ", " & mRec.chungKumak & ", "
            sSql = sSql & " " & mRec.bonKumak & ", " & mRec.bigupKumak & ", " & mRec.jangKumak & ", " & mRec.jiwonKumak & ", " & mRec.pregKumak & ", " & mRec.pregBigup & ", " & mRec.daebulKumak & ", " & mRec.sangKumak & ", "
            sSql = sSql & " " & mRec.all100 & ", " & mRec.Chong & ", " & mRec.bChung & ", " & mRec.aChong & ", " & mRec.bChong & ", " & mRec.drugMargin & ", " & mRec.sChong & ", " & mRec.bbonKumak & ", '" & SqlEsc(mRec.Duty) & "', "
            sSql = sSql & " '" & SqlEsc(mRec.Chamgo) & "', '" & SqlEsc(mRec.Dc) & "', '" & SqlEsc(pUsrR.ID) & "', '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '" & SqlEsc(mRec.Kind) & "', " & mRec.engageKumak & ", '" & SqlEsc(mRec.calDay) & "', "
            sSql = sSql & " '" & SqlEsc(mRec.snDay) & "', " & mRec.careKumak & ", " & mRec.daiperKumak & ", " & mRec.etcKumak & ", " & mRec.snKumak & ", " & mRec.restKumak & ", " & mRec.careTotal & ", " & mRec.careRest & ", "
            sSql = sSql & " '" & SqlEsc(mRec.guardianName) & "', '" & SqlEsc(mRec.guardianTel) & "', '" & SqlEsc(mRec.guardianName2) & "', '" & SqlEsc(mRec.guardianTel2) & "', " & mRec.baseEngageKumak & ", " & mRec.baseEngageDayKumak & ", "
            sSql = sSql & " " & mRec.baseCareKumak & ", " & mRec.baseCareDayKumak & ", " & mRec.baseDaiperKumak & ", " & mRec.baseDaiperDayKumak & ", " & mRec.baseEtcKumak & ", " & mRec.baseEtcDayKumak & ", "
            sSql = sSql & " '" & SqlEsc(mRec.Etc1) & "', '" & SqlEsc(mRec.Etc2) & "', '" & SqlEsc(mRec.Etc3) & "', '" & SqlEsc(mRec.Etc4) & "', '" & SqlEsc(mRec.Etc5) & "' ) "

            My_EXECUTE(myCon, sSql, WSREC.DBDir)

            bar.Value = Int((ii + 1) / (mList.Count) * 100)
        Next ii
        Msg("환자(초기미납금)정보가 저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub
    ''' <summary>
    ''' True when snbatch already holds a row for this chart and admission flagged initial '1' whose
    ''' snb_dc is not '1'.
    ''' </summary>
    Private Function initialExistSeek(ByVal Chart As String, ByVal itAuto As Double) As Boolean
        initialExistSeek = False

        Dim sSql As String : Dim dt As DataTable

        sSql = " SELECT 1 FROM snbatch "
        sSql = sSql & " WHERE snb_chart = '" & SqlEsc(Chart) & "' "
        sSql = sSql & " AND snb_itauto = " & itAuto & " "
        sSql = sSql & " AND snb_initial = '1' "
        sSql = sSql & " AND snb_dc <> '1' "

        dt = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            initialExistSeek = False
        Else
            initialExistSeek = True
        End If
        dt = Nothing
    End Function
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub frmPaymentBatchExcelLoad_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form stays open while a save is running.
        If Not pnlTop.Enabled Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Disposing here releases the form and its grids once it has closed.
    ''' </summary>
    Private Sub frmPaymentBatchExcelLoad_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Switching modes rebuilds the field list for the new mode, which clears the column choices
    ''' made so far.
    ''' </summary>
    Private Sub optIndex0_CheckedChanged(sender As Object, e As EventArgs) Handles optIndex0.CheckedChanged
        If Not FormLoadchk Then Exit Sub
        FieldSet()
    End Sub

    ''' <summary>
    ''' Delete removes the active spreadsheet row; the save reads RowCount when it runs, so removed
    ''' rows are never imported.
    ''' </summary>
    Private Sub sprExcel_KeyDown(sender As Object, e As KeyEventArgs) Handles sprExcel.KeyDown
        If e.KeyCode <> Keys.Delete Then Exit Sub

        With sprExcel.Sheets(0)
            If .RowCount = 0 Then Exit Sub

            .RemoveRows(.ActiveRowIndex, 1)
        End With
    End Sub

    ''' <summary>
    ''' Rows before the start row are labelled "*X*" to show they will be skipped, and the rest show
    ''' their 1-based number. For example, a value of 2 marks rows 0 and 1, and row 2 shows 3,
    ''' matching the row numbers in the save messages.
    ''' </summary>
    Private Sub iiRowH_ValueChanged(sender As Object, e As EventArgs) Handles iiRowH.ValueChanged
        If Not FormLoadchk Then Exit Sub
        Dim row_h As Integer = iiRowH.Value
        With sprExcel.Sheets(0)
            For ii As Integer = 0 To .RowCount - 1
                .RowHeader.Cells(ii, 0).Value = If(ii < row_h, "*X*", CObj(ii + 1))
            Next ii
        End With
    End Sub
End Class

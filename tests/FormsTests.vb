Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' The screens: each opened as its caller creates it, drawn on the display; the Excel jobs on real files.
Public Class FormsTests

    ' Every form of the program, New'd with the arguments and fields its caller passes (and set up by its
    ' firstSetting where the caller's needs no saved bill), shown and drawn: it opens without an exception
    ' and every control it builds is created and visible. The trust and receipt screens are opened on an
    ' admitted patient as the start opens them.
    <Fact>
    Public Sub EveryFormOpensAndDrawsItsControls()
        ' Start connects and sets BasePath; it must come before SignIn and every query, since
        ' myCon and WSREC are filled by that connection.
        LibFixture.Start()
        Dim usr As New userRecord
        ' SignIn fills usr in place from the admin account. Every form below that takes pUsrR or a
        ' userRecord gets this same record, and modBill.CurrentUser is set to it as well.
        Assert.True(modStart.SignIn("admin", usr))
        modBill.CurrentUser = usr
        ' The chart is a test-only key, so Admit and Discharge touch only this patient's rows.
        ' today, as yyyyMMdd, is the end day for the trust screen and the receipt list.
        Dim chart As String = "T85F01", today As String = Format(Now, "yyyyMMdd")
        ' Admit discharges the chart first, so rows left by an earlier run that stopped midway do
        ' not collide with the inserts.
        Admit(chart)
        ' calc is built once, outside the list, because frmPaymentBatchChartCalculate below is
        ' constructed on this same instance; both entries therefore refer to one form.
        Dim calc As New frmPaymentBatchCalculate With {.pUsrR = usr}
        ' Each entry is a factory rather than a form. A constructor or firstSetting that throws is
        ' then caught inside the loop and reported under that form, instead of ending the whole
        ' test.
        Dim forms As New List(Of Func(Of Form)) From {
            Function() modStart.OpenScreen(New List(Of String), usr),
            Function() calc,
            Function()
                Dim f As New frmPaymentBatchChart With {.pUsrR = usr}
                ' The chart, name and sex match the patient that Admit inserted, so the screen
                ' finds a real admission.
                f.firstSetting(chart, "시험환자", "M", "76")
                Return f
            End Function,
            Function() New frmPaymentBatchBase With {.pUsrR = usr},
            Function() New frmPaymentBatchBaseList,
            Function() New frmPaymentBatchInitial With {.pUsrR = usr},
            Function() New frmPaymentBatchExcelLoad With {.pUsrR = usr},
            Function() New frmPaymentBatchList,
            Function() New frmPaymentBatchCareList,
            Function() New frmPaymentBatchAdvanceList(usr),
            Function() New frmPaymentBatchMHsmsList,
            Function() New frmPaymentBatchSetting,
            Function()
                Dim f As New frmPaymentBatchAdd(False)
                f.firstSetting(100000, False, 0)
                Return f
            End Function,
            Function() New frmPaymentBatchCareAdd(10000, 2000, 0),
            Function() New frmPaymentBatchReset(usr),
            Function() New frmPaymentBatchChartCalculate(calc) With {._currentUser = usr},
            Function() modStart.OpenScreen(New List(Of String) From {"trust", chart, "20261201", today}, usr),
            Function() New frmTrustCodeMake With {.Saup = "01", .sYmd = today},
            Function() New frmYongsu,
            Function()
                ' frmReceipInjuk is given a frmYongsu to hand its picked receipt to, so it has one
                ' before firstSetting runs.
                Dim f As New frmReceipInjuk With {.frmYongsu = New frmYongsu}
                ' The search text matches the name Admit stored, so today's list has to include
                ' the test patient.
                f.txtSearch.Text = "시험"
                Assert.True(f.firstSetting(today, "1"))
                Dim sh = f.sprIbwonList.ActiveSheet
                ' The chart is looked for in every column of row 0, so the check does not depend
                ' on column order. It does require the test patient to be the first row listed.
                Assert.Contains(chart, Enumerable.Range(0, sh.ColumnCount).Select(Function(c) sh.Cells(0, c).Text))
                Return f
            End Function,
            Function()
                Dim f As New frmSunapConversion
                Assert.True(f.firstSetting())
                Return f
            End Function,
            Function() New frmSunapChange,
            Function() New frmAccRefund}
        ' failed gathers the problems of all forms, so one broken screen does not hide the rest.
        ' The single Assert.Empty at the end reports them together.
        Dim failed As New List(Of String)
        ' Exceptions thrown inside event handlers during Show or DoEvents reach
        ' Application.ThreadException rather than the Catch below, so this handler records them
        ' too.
        Dim raised As Threading.ThreadExceptionEventHandler = Sub(o, e) failed.Add("event: " & e.Exception.ToString())
        AddHandler Application.ThreadException, raised
        Try
            For Each make In forms
                ' name stays "?" when make() itself throws, because the form and its Name do not
                ' exist yet.
                Dim name As String = "?"
                Try
                    Dim f As Form = make()
                    name = f.Name
                    f.Show()
                    ' DoEvents runs the Load and Shown handlers and the pending paints now, so
                    ' their errors surface for this form and not for a later one.
                    Application.DoEvents()
                    ' DrawToBitmap makes every control paint, which exposes paint code that throws
                    ' even when the form shows. The bitmap itself is thrown away.
                    Using bmp As New Bitmap(f.Width, f.Height)
                        f.DrawToBitmap(bmp, New Rectangle(0, 0, f.Width, f.Height))
                    End Using
                    ' A control that is Visible but not Created never got a window. Find walks the
                    ' whole control tree, nested containers included.
                    Dim hidden = Find(Of Control)(f).Where(Function(c) c.Visible AndAlso Not c.Created).Select(Function(c) c.Name)
                    If Not f.Visible OrElse hidden.Any() Then failed.Add(name & ": not drawn " & String.Join(",", hidden))
                Catch ex As Exception
                    failed.Add(name & ": " & ex.ToString())
                End Try
            Next
            ' Every open form is closed, including screens the forms opened themselves. The list
            ' is copied first because closing changes OpenForms during the loop.
            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                f.Close()
            Next
        Finally
            ' The handler is removed in Finally, so a later test's exceptions do not land in this
            ' test's list.
            RemoveHandler Application.ThreadException, raised
            ' Discharge runs even when a form failed, removing the patient and any base info saved
            ' for the chart.
            Discharge(chart)
        End Try
        Assert.Empty(failed)
    End Sub

    ' 엑셀 (frmPaymentBatchExcelLoad, 환자별정보): a sheet with a header row, its columns mapped to the fields,
    ' is saved as the admission's base info with the day amount (월/30) and the closing day of 말일.
    <Fact>
    Public Sub ExcelLoadSavesTheSheetsRowsAsTheAdmissionsBaseInfo()
        LibFixture.Start()
        ' The temp file name carries a fresh GUID, so repeated or parallel runs never share a
        ' file.
        Dim chart As String = "T85E01", file As String = TempXlsx()
        ' itAuto is the admission key the saved base info must carry; the final query selects by
        ' both chart and this key.
        Dim itAuto As Integer = Admit(chart)
        Try
            Dim wb As New NPOI.XSSF.UserModel.XSSFWorkbook()
            Dim ws = wb.CreateSheet("Sheet1")
            ' Row 0 is the header and row 1 the patient: 약정 "1", 마감 "1", 수납일 10, and a monthly 진료비
            ' of 900,000.
            Dim rows = {New Object() {"차트", "입원일", "약정", "마감", "수납일", "진료비", "보호자"},
                        New Object() {chart, "2026-12-01", "1", "1", 10.0, 900000.0, "홍길동"}}
            For r As Integer = 0 To 1
                Dim xr = ws.CreateRow(r)
                For c As Integer = 0 To 6
                    ' Numbers are written as numeric cells and everything else as text, so the
                    ' loader reads both cell types.
                    If TypeOf rows(r)(c) Is Double Then xr.CreateCell(c).SetCellValue(CDbl(rows(r)(c))) Else xr.CreateCell(c).SetCellValue(CStr(rows(r)(c)))
                Next
            Next
            ' The workbook is written and the stream closed before the form reads the file.
            Using fs As New IO.FileStream(file, IO.FileMode.Create)
                wb.Write(fs)
            End Using

            Dim f As New frmPaymentBatchExcelLoad With {.pUsrR = New userRecord}
            f.Show()
            Application.DoEvents()
            ' The load button opens a file dialog. PickFile types the path into it and accepts,
            ' and any later dialog without a file-name box is closed.
            Answering(Sub(d) PickFile(d, file), Sub() f.btnLoad.PerformClick())
            ' Both rows, header included, and all 7 columns land in the grid, so the loader keeps
            ' the header row at this stage.
            Assert.Equal({2, 7}, {f.sprExcel.Sheets(0).RowCount, f.sprExcel.Sheets(0).ColumnCount})
            Dim map = f.sprField.Sheets(0)
            ' Each field name is paired with its index. The field's row is found by name, and i +
            ' 1, the 1-based sheet column, is written into it: 차트번호 → 1 through 보호자성명1 → 7.
            For Each m In {"차트번호", "입원일자", "약정구분", "마감구분", "수납예정일자", "진료비약정금액", "보호자성명1"}.Select(Function(n, i) New With {n, i})
                map.Cells(map.Rows(m.n).Index, 1).Value = CStr(m.i + 1)
            Next
            f.iiRowH.Value = 1
            Dim said As New List(Of String)
            ' Each message shown during the save is recorded and closed; Assert.Single below
            ' requires exactly one.
            Answering(Sub(d)
                          said.Add(d.Text) : d.Close()
                      End Sub, Sub() f.btnSave.PerformClick())
            f.Close()
            ' Traced: 900,000 / 30 = 30,000 for the day amount; 마감 "1" is saved with calday 31;
            ' 수납일 10 becomes snday 10; sinfo_ymd is the day of the save.
            Assert.Equal("1|900000|30000|1|31|10|홍길동|" & Format(Now, "yyyyMMdd"),
                         Scalar("SELECT CONCAT_WS('|', sinfo_kind, sinfo_engagekumak + 0, sinfo_engagedaykumak + 0, sinfo_calmethod, sinfo_calday, sinfo_snday, sinfo_guardianname, sinfo_ymd) FROM snbaseinfo WHERE sinfo_chart = @chart AND sinfo_itauto = @itAuto", New With {chart, itAuto}))
            Assert.Single(said)
        Finally
            Discharge(chart)
            ' The file is deleted in Finally, so a failed assert leaves nothing in the temp
            ' folder.
            IO.File.Delete(file)
        End Try
    End Sub

    ' 엑셀 of 환자별기본정보리스트 (frmPaymentBatchBaseList): the rows 조회 lists from the database are written
    ' to the .xlsx the user names, which opens again with the header and the patient's row.
    <Fact>
    Public Sub BaseListSearchFillsTheGridAndExcelWritesAFileThatOpensAgain()
        LibFixture.Start()
        Dim chart As String = "T85L01", file As String = TempXlsx()
        Dim itAuto As Integer = Admit(chart)
        Try
            ' The base info row is inserted straight into the table with an open-ended last day,
            ' so the search period below covers it.
            DpExecute(myCon, "INSERT INTO snbaseinfo (sinfo_itauto, sinfo_chart, sinfo_ibymd, sinfo_ymd, sinfo_lastymd, sinfo_kind, sinfo_engagekumak, sinfo_calmethod, sinfo_calday, sinfo_snday) VALUES (@itAuto, @chart, '20261201', '20261201', '99991231', '1', 600000, '1', '31', '10')", New With {itAuto, chart}, WSREC.DBDir)
            Dim f As New frmPaymentBatchBaseList
            f.Show()
            ' The search range is the month of the admission day, which contains the inserted row.
            f.dtpSymd.Value = New Date(2026, 12, 1) : f.dtpEymd.Value = New Date(2026, 12, 31)
            f.btnSearch.PerformClick()
            Dim sh = f.sprList.Sheets(0)
            ' Single both finds the row and checks that the patient is listed exactly once.
            Dim row As Integer = Enumerable.Range(0, sh.RowCount).Single(Function(r) sh.Cells(r, sh.Columns("차트번호").Index).Text = chart)
            ' The stored 600000 is shown with thousands separators, so the text must read 600,000.
            Assert.Equal("600,000", sh.Cells(row, sh.Columns("진료비(월)").Index).Text)
            Dim said As Boolean = False
            Answering(Sub(d)
                          ' The save dialog is recognised by its combo holding the default name
                          ' that starts with 환자별기본정보리스트_. A dialog without one is taken for the
                          ' message after the save and closed.
                          Dim names = Find(Of ComboBox)(d).Where(Function(c) c.Text.StartsWith("환자별기본정보리스트_")).ToList()
                          If names.Count = 0 Then said = True : d.Close() : Exit Sub
                          names.Single().Text = file
                          CType(d.AcceptButton, Button).PerformClick()
                      End Sub, Sub() f.btnExcel.PerformClick())
            f.Close()
            Assert.True(said)
            ' Opening the file with NPOI checks that the export is a readable xlsx.
            Dim back = New NPOI.XSSF.UserModel.XSSFWorkbook(file).GetSheetAt(0)
            ' The chart column is found by its header text, not by its position.
            Dim col As Integer = back.GetRow(0).Cells.First(Function(c) c.StringCellValue = "차트번호").ColumnIndex
            ' LastRowNum is zero-based, so Range(1, LastRowNum) covers exactly the rows after the
            ' header.
            Assert.Contains(chart, Enumerable.Range(1, back.LastRowNum).Select(Function(r) back.GetRow(r).GetCell(col).StringCellValue))
        Finally
            Discharge(chart)
            IO.File.Delete(file)
        End Try
    End Sub

    Private Function TempXlsx() As String
        ' The "N" format gives 32 hex digits without hyphens, which keeps the file name plain.
        Return IO.Path.Combine(IO.Path.GetTempPath(), "formstests_" & Guid.NewGuid().ToString("N") & ".xlsx")
    End Function

    ' Answers the open-file dialog with file (its file-name box) and any message after it by closing it.
    Private Sub PickFile(d As Form, file As String)
        Dim names = Find(Of ComboBox)(d).Where(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).ToList()
        If names.Count = 0 Then d.Close() : Exit Sub
        names.First().Text = file
        CType(d.AcceptButton, Button).PerformClick()
    End Sub

    ' A patient (wj) admitted on 2026-12-01 (it) with his coverage (ich) from that day; gives it_auto.
    Private Function Admit(chart As String) As Integer
        ' Removing the chart first keeps the chart to one admission, so the it_auto lookup below
        ' returns this insert's row.
        Discharge(chart)
        Dim db As String = WSREC.DBDir
        DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_suname, wj_sex, wj_birthday) VALUES (@chart, '시험환자', 'M', '19500101')", New With {chart}, db)
        DpExecute(myCon, "INSERT INTO it (it_chart, it_ibymd, it_teymd, it_dc, it_jinchal, it_bscode, it_suname, it_sex, it_birthday) VALUES (@chart, '20261201', '', '0', '', '', '시험환자', 'M', '19500101')", New With {chart}, db)
        Dim itAuto As Integer = CInt(Scalar("SELECT it_auto FROM it WHERE it_chart = @chart", New With {chart}))
        ' ch_itauto ties the coverage row to the admission just read back.
        DpExecute(myCon, "INSERT INTO ich (ch_itauto, ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_kwamok, ch_startymd, ch_endymd, ch_jabo, ch_dc) VALUES (@itAuto, @chart, '20261201', '01', '01', '01', '20261201', '', '0', '0')", New With {itAuto, chart}, db)
        Return itAuto
    End Function

    Private Sub Discharge(chart As String)
        Dim db As String = WSREC.DBDir
        ' ich is deleted first, through its join with it, because the join cannot find the rows
        ' once it is gone. The snbaseinfo rows saved by either test are removed by chart.
        For Each q In {"DELETE ich FROM ich JOIN it ON ch_itauto = it_auto WHERE it_chart = @chart", "DELETE FROM it WHERE it_chart = @chart",
                         "DELETE FROM wj WHERE wj_chart = @chart", "DELETE FROM snbaseinfo WHERE sinfo_chart = @chart"}
            DpExecute(myCon, q, New With {chart}, db)
        Next
    End Sub

End Class

Imports Dapper
Imports MySql.Data.MySqlClient

''' <summary> 진료비내역서 화면: 기간 안의 수납(sn) 항목(sl)을 보여 주고 인쇄한다. </summary>
Public Class clsAccountDetail

    Public Sub accountDetailLoad(ByVal con As Object, ByVal wsRec As Object, ByVal wksRec As Object, ByVal usrR As Object,
                                 ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String,
                                 ByVal Ymd As String, ByVal BasePath As String, ByVal caseGubun As Boolean,
                                 Optional ByVal dataIndex As String = "0", Optional ByVal Symd As String = "",
                                 Optional ByVal Eymd As String = "", Optional ByVal Ibymd As String = "")
        ' con and wsRec arrive as Object, so the assignment is converted and DBDir is looked up
        ' only at run time; a connection of another type fails here.
        Dim c As MySqlConnection = con
        Dim db As String = wsRec.DBDir
        ' 기간: 주어진 기간, 없으면 입원은 입원일~기준일, 외래는 기준일 하루.
        If Trim(Symd) = "" Then Symd = If(Trim(Weibgu) = "1" AndAlso Trim(Ibymd) <> "", Ibymd, Ymd)
        If Trim(Eymd) = "" Then Eymd = Ymd
        ' Dapper binds each property of this anonymous object to the @-parameter of the same name,
        ' so the names must match the SQL exactly.
        Dim prm = New With {Saup, Weibgu, Chart, Yuhyung, Symd, Eymd}

        Dim dt As New DataTable
        ' One sl/sn table pair per calendar year is read. For example, Symd 20231220 and Eymd
        ' 20240110 give yy 2023 and 2024, so sl2023/sn2023 and then sl2024/sn2024 are read.
        For yy As Integer = Val(Left(Symd, 4)) To Val(Left(Eymd, 4))
            ' Only the sl table of that year is checked in the schema; a missing year is skipped
            ' rather than failing the query.
            If c.ExecuteScalar(Of Integer)("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = @db AND table_name = @t",
                                           New With {db, .t = "sl" & yy}) = 0 Then Continue For
            ' Load appends each year's rows to the same table. The Korean aliases become the
            ' column names that the label sums by name and that the print totals by position 7–11.
            ' Rows whose sn_etc6 is '1' are left out.
            dt.Load(c.ExecuteReader("SELECT sn_ymd AS 일자, sl_yscode AS 코드, sl_ysmyung AS 명칭, sl_danga AS 단가, sl_ilto AS 일투," &
                                    " sl_haesu AS 횟수, sl_chongto AS 총투, sl_kumak AS 금액, sl_bonkumak AS 본인부담, sl_chungkumak AS 공단부담," &
                                    " sl_allkumak AS 전액본인, sl_bigupkumak AS 비급여" &
                                    " FROM " & db & ".sl" & yy & " INNER JOIN " & db & ".sn" & yy & " ON sn_auto = sl_snauto" &
                                    " WHERE sn_saup = @Saup AND sn_weibgu = @Weibgu AND sn_chart = @Chart AND sn_yuhyung = @Yuhyung" &
                                    " AND sn_ymd BETWEEN @Symd AND @Eymd AND IFNULL(sn_etc6, '') <> '1' ORDER BY sn_ymd, sl_snauto, sl_seq", prm))
        Next
        ' Appending "" turns a missing patient row (Nothing) into an empty name.
        Dim suname As String = c.ExecuteScalar(Of String)("SELECT wj_suname FROM " & db & ".wj WHERE wj_chart = @Chart LIMIT 1", prm) & ""
        ' The business unit number indexes wksRec. Format with "0000-00-00" renders 20240105 as
        ' 2024-01-05.
        Dim head() As String = {wksRec(CInt(Val(Saup))).SangHo & "", "환자: " & Chart & " " & suname,
                                "기간: " & Format(Val(Symd), "0000-00-00") & " ~ " & Format(Val(Eymd), "0000-00-00")}

        Dim frm As New Form With {.Text = "진료비내역서", .Size = New Size(1000, 600), .StartPosition = FormStartPosition.CenterScreen}
        ' Each cell goes through Val, so blanks count as 0. For example, 1500 and 2300 show as
        ' "3,800".
        Dim sum = Function(col As String) Format(dt.Rows.Cast(Of DataRow)().Sum(Function(r) Val(r(col) & "")), "#,##0")
        Dim lbl As New Label With {.Dock = DockStyle.Top, .Height = 24, .Text = String.Join("   ", head) & "   합계 " & sum("금액") &
                                   " (본인부담 " & sum("본인부담") & ", 공단부담 " & sum("공단부담") & ", 전액본인 " & sum("전액본인") & ", 비급여 " & sum("비급여") & ")"}
        Dim grd As New DataGridView With {.Name = "grdDetail", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                          .RowHeadersVisible = False, .DataSource = dt,
                                          .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Dim btnPrint As New Button With {.Text = "인쇄(&P)", .Dock = DockStyle.Bottom}
        ' The button prints to the default printer, with the same header and the same rows the
        ' grid shows.
        AddHandler btnPrint.Click, Sub() detailPrint(head, dt, False, "", "")
        ' The Fill grid is added first, which puts it at the top of the z-order. Docking is laid
        ' out last for it, so it takes the space left between the top label and the bottom button.
        frm.Controls.AddRange(New Control() {grd, lbl, btnPrint})
        frm.Show()
    End Sub
End Class

''' <summary> 진료비내역서 인쇄 (modBill.detailPrintReady 가 채운 detailPrintRecord) </summary>
Public Class clsAccountDetailPrint
    Private ReadOnly rec As Object

    ''' <summary>
    ''' printGubun and preview are accepted but not stored.
    ''' </summary>
    Public Sub New(ByVal dprtRec As Object, ByVal printGubun As Integer, ByVal preview As Boolean)
        rec = dprtRec
    End Sub

    ''' <summary> prtImg 면 FILE_NM 에 그림으로 저장하고 그 경로를 returnStr 로 돌려준다. 아니면 프린터로 낸다. </summary>
    Public Sub Print(ByVal prtImg As Boolean, ByRef returnStr As String, ByVal FILE_NM As String)
        Dim dt As New DataTable
        For Each col As String In {"일자", "코드", "명칭", "단가", "일투", "횟수", "총투", "금액", "본인부담", "공단부담", "전액본인", "비급여"}
            dt.Columns.Add(col)
        Next
        ' Rows are taken from index 1 upward, so element 0 of dclR never reaches the printout.
        For i As Integer = 1 To UBound(rec.dclR)
            Dim d As Object = rec.dclR(i)
            dt.Rows.Add(d.Ymd, d.ysCode, d.ysMyung, d.Danga, d.Ilto, d.Haesu, d.Chongto, d.Kumak, d.bonKumak, d.chungKumak, d.allKumak, d.bigupKumak)
        Next
        Dim head() As String = {rec.hosName & "", "환자: " & rec.Chart & " " & rec.Suname, "기간: " & rec.pGigan}
        returnStr = detailPrint(head, dt, prtImg, FILE_NM, "")
    End Sub
End Class

Friend Module modDetailPrint
    ''' <summary>
    ''' This constant sets the page slicing both when drawing and when deciding whether more pages
    ''' follow.
    ''' </summary>
    Private Const rowsPerPage As Integer = 40

    ''' <summary> 머리글과 항목(합계 포함)을 A4 에 그린다. prtImg 면 FILE_NM(.png, 첫 장)으로 저장해 경로를 돌려준다. </summary>
    Friend Function detailPrint(head() As String, dt As DataTable, prtImg As Boolean, FILE_NM As String, printerName As String) As String
        ' The page counter is shared by the draw lambda and the PrintPage handler, and draw uses
        ' it to pick which slice of rows to render.
        Dim page As Integer = 0
        Dim draw = Sub(g As Graphics)
                       Using f As New Font("NanumGothic", 9), fb As New Font("NanumGothic", 14, FontStyle.Bold)
                           g.DrawString("진료비 내역서", fb, Brushes.Black, 300, 30)
                           For i As Integer = 0 To head.Length - 1
                               g.DrawString(head(i), f, Brushes.Black, 40, 70 + i * 16)
                           Next
                           ' There are twelve x positions, one per column of the detail table, in
                           ' the same order as its columns.
                           Dim x() As Integer = {30, 95, 160, 360, 420, 460, 500, 540, 600, 660, 720, 780}
                           Dim y As Integer = 130
                           For c As Integer = 0 To dt.Columns.Count - 1
                               g.DrawString(dt.Columns(c).ColumnName, f, Brushes.Black, x(c), y)
                           Next
                           ' Each page draws its own slice. With 95 rows, page 1 draws rows 40
                           ' through 79 and page 2 draws rows 80 through 94.
                           For r As Integer = page * rowsPerPage To Math.Min(dt.Rows.Count, (page + 1) * rowsPerPage) - 1
                               y += 18
                               For c As Integer = 0 To dt.Columns.Count - 1
                                   g.DrawString(dt.Rows(r)(c) & "", f, Brushes.Black, x(c), y)
                               Next
                           Next
                           ' Totals appear only on the last page, and they sum columns 7 to 11
                           ' over every row, not just that page.
                           If (page + 1) * rowsPerPage >= dt.Rows.Count Then
                               y += 24
                               g.DrawString("합계", f, Brushes.Black, x(0), y)
                               For c As Integer = 7 To 11
                                   g.DrawString(Format(dt.Rows.Cast(Of DataRow)().Sum(Function(rw) Val(rw(c) & "")), "#,##0"), f, Brushes.Black, x(c), y)
                               Next
                           End If
                       End Using
                   End Sub
        ' The image holds only page 0. A list of more than 40 rows is cut off and gets no totals
        ' line.
        If prtImg Then
            Using bmp As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                draw(g)
                bmp.Save(FILE_NM, Imaging.ImageFormat.Png)
            End Using
            Return FILE_NM
        End If
        Using doc As New Printing.PrintDocument
            If Trim(printerName) <> "" Then doc.PrinterSettings.PrinterName = printerName
            ' The counter advances after each page. With 95 rows, pages 0, 1 and 2 print, and 3×40
            ' = 120 ≥ 95 ends the job.
            AddHandler doc.PrintPage, Sub(s, e)
                                          draw(e.Graphics)
                                          page += 1
                                          e.HasMorePages = page * rowsPerPage < dt.Rows.Count
                                      End Sub
            doc.Print()
        End Using
        ' The printer path returns an empty string, unlike the image path, which returns the file
        ' name.
        Return ""
    End Function
End Module

' Event handlers and list-filling helpers for the payment batch chart form. Two helpers query the
' batch tables and write rows into the first sheet of sprList2. The tab, button and menu handlers
' switch views, reload through listLoad, print or export that sheet, open receipt screens and save
' a status flag. The tab and sheet handlers do nothing until FormLoadChk is True, so setup changes
' made during loading do not trigger reloads. Row positions pass through ByRef counters, so
' successive calls can stack their output down the same sheet.
Option Explicit On
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient

Imports priveVik.modPaymentBatchWork

Partial Public Class frmPaymentBatchChart
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Appends one row per snbatchmoney record of Chart with section '0' and dc not '1', ordered by
    ''' date then kind. nIndex picks the date window: 1 gives Symd &lt; date &lt;= Ymd, 2 gives date
    ''' &gt; Symd with no upper bound, and any other value gives date &lt;= Ymd. Row holds the last
    ''' used row index and is advanced before each write, so passing -1 starts at row 0. Symd is set
    ''' to Ymd on return, so a following call with nIndex 1 starts where this window ended.
    ''' </summary>
    Private Sub snbmBatchList(ByRef Row As Integer, ByVal Chart As String, ByVal nIndex As Integer, ByVal Ymd As String, Optional ByRef Symd As String = "")
        Dim SQL As String = " SELECT * FROM snbatchmoney "
        SQL = SQL & " WHERE snbm_chart = '" & MySqlHelper.EscapeString(If(Chart, "")) & "' "
        SQL = SQL & " AND snbm_section = '0' "
        Select Case nIndex
            Case 1
                SQL = SQL & " AND snbm_ymd > '" & MySqlHelper.EscapeString(If(Symd, "")) & "' "
                SQL = SQL & " AND snbm_ymd <= '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' "
            Case 2
                SQL = SQL & " AND snbm_ymd > '" & MySqlHelper.EscapeString(If(Symd, "")) & "' "
            Case Else
                SQL = SQL & " AND snbm_ymd <= '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' "
        End Select
        SQL = SQL & " AND snbm_dc <> '1' "
        SQL = SQL & " ORDER BY snbm_ymd ASC, snbm_kind ASC "
        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        ' kRest is handed to restKumakSeek for every row and then used for the care column and the
        ' total; it is declared once and reused across rows.
        Dim kRest As Double
        If dt.Rows.Count = 0 Then
            dt = Nothing
            ' Symd still advances when nothing matched, so the next window does not reopen this
            ' period.
            Symd = Ymd
            Exit Sub
        End If
        With sprList2.Sheets(0)
            Dim dr As DataRow
            For Each dr In dt.Rows
                Dim snbmR As snbmRecord = snbmReadFromRs(dr)
                Row = Row + 1
                ' RowCount is grown to Row + 1 so that index Row exists; for example Row -1
                ' becomes 0 and the sheet holds one row.
                .RowCount = Row + 1
                ' Val plus the 0000-00-00 pattern turns an eight-digit yyyymmdd string into a
                ' dashed date; a non-numeric value becomes 0 and shows as 0000-00-00.
                .Cells(Row, .Columns("입금일자(보증/선납)").Index).Value = Format(Val(snbmR.Ymd), "0000-00-00")
                ' Kind '1' fills the 선납금액 column and every other kind fills 보증금; the other column
                ' of that row stays empty.
                If Not snbmR.Kind = "1" Then
                    ' The #,### pattern renders zero as an empty string, so zero amounts appear as
                    ' blank cells.
                    .Cells(Row, .Columns("보증금").Index).Value = Format(snbmR.depositKumak, "#,###")
                Else
                    .Cells(Row, .Columns("선납금액").Index).Value = Format(snbmR.depositKumak, "#,###")
                End If
                ' Each balance is looked up as of the record's own date, so each row shows the
                ' position on that day rather than one shared figure.
                Dim jinRest As Double = restKumakSeek(Chart, kRest, snbmR.Ymd, 1, True, 0, 0, "")
                Dim depositKumak As Double = depositRestSeek("0", Chart, 0, snbmR.Ymd, True)
                Dim sunapKumak As Double = depositRestSeek("1", Chart, 0, snbmR.Ymd, True)
                .Cells(Row, .Columns("보증금(현재)").Index).Value = Format(depositKumak, "#,###")
                .Cells(Row, .Columns("선납금액(현재)").Index).Value = Format(sunapKumak, "#,###")
                .Cells(Row, .Columns("진료비(현재)").Index).Value = Format(jinRest, "#,###")
                .Cells(Row, .Columns("케어금액(현재)").Index).Value = Format(kRest, "#,###")
                ' The total is the treatment remainder plus kRest; for example, 30,000 and 12,000
                ' give 42,000.
                .Cells(Row, .Columns("합계(현재)").Index).Value = Format(jinRest + kRest, "#,###")
            Next dr
        End With
        dt = Nothing
        Symd = Ymd
    End Sub

    ''' <summary>
    ''' Writes the snbatchlist lines of batch snbR.Auto into sprList2 from row sRow on. Sections '0'
    ''' and '1' fill separate column groups with their own row counters, so the two lists sit side
    ''' by side. Here sRow is the first row to write, whereas snbmBatchList takes the last used row.
    ''' On return it holds the furthest row reached by either counter, and it is unchanged when no
    ''' lines match.
    ''' </summary>
    Private Sub snBatchListSeek(snbR As snbRecord, ByRef sRow As Integer)
        Dim SQL As String = " SELECT * FROM snbatchlist "
        SQL = SQL & " WHERE snbl_snbauto = " & snbR.Auto & " "
        ' With Setup251 set to Y only section '0' lines are read, which fits CheckCare hiding the
        ' section-1 columns under the same setting.
        If UCase(WSREC.Setup251) = "Y" Then
            SQL = SQL & " AND snbl_section = '0' "
        End If
        SQL = SQL & " AND snbl_dc <> '1' "
        SQL = SQL & " ORDER BY snbl_section ASC, snbl_seq ASC "
        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt = Nothing
        Else
            ' Both counters start one above sRow because each is incremented before its first
            ' write.
            Dim sRow1 As Integer = sRow - 1
            Dim sRow2 As Integer = sRow - 1
            Dim dr As DataRow
            For Each dr In dt.Rows
                Dim snblR As snblRecord = snblReadFromDR(dr)
                With sprList2.Sheets(0)
                    Select Case snblR.Section
                        Case "0" '진료비
                            ' The collected amount is cashKumak plus cashYongKumak plus cardKumak.
                            Dim kAmt As Double = snblR.cashKumak + snblR.cashYongKumak + snblR.cardKumak
                            sRow1 = sRow1 + 1
                            ' A row is added only when a counter passes the current RowCount, so
                            ' rows already created by the other section are reused.
                            If sRow1 >= .RowCount Then
                                .RowCount = sRow1 + 1
                            End If
                            .Cells(sRow1, .Columns("수납일자(진료비)").Index).Value = Format(Val(snblR.Snymd), "0000-00-00")
                            .Cells(sRow1, .Columns("수납금액(진료비)").Index).Value = Format(kAmt, "#,###")
                            .Cells(sRow1, .Columns("할인금액(진료비)").Index).Value = Format(snblR.dcKumak, "#,###")
                            .Cells(sRow1, .Columns("미납금액(진료비)").Index).Value = Format(snblR.restKumak, "#,###")
                            .Cells(sRow1, .Columns("선납차감액(진료비)").Index).Value = Format(snblR.depositKumak, "#,###")
                        Case "1" '케어
                            ' The unpaid column for this section is the sum of careRest,
                            ' daiperRest and etcRest, while the other columns show the charged
                            ' amounts.
                            Dim kAmt As Double = snblR.careRest + snblR.daiperRest + snblR.etcRest
                            sRow2 = sRow2 + 1
                            If sRow2 >= .RowCount Then
                                .RowCount = sRow2 + 1
                            End If
                            .Cells(sRow2, .Columns("수납일자(케어)").Index).Value = Format(Val(snblR.Snymd), "0000-00-00")
                            .Cells(sRow2, .Columns("간병비(케어)").Index).Value = Format(snblR.careKumak, "#,###")
                            .Cells(sRow2, .Columns("기저귀(케어)").Index).Value = Format(snblR.daiperKumak, "#,###")
                            .Cells(sRow2, .Columns("기타(케어)").Index).Value = Format(snblR.etcKumak, "#,###")
                            .Cells(sRow2, .Columns("미납금액(케어)").Index).Value = Format(kAmt, "#,###")
                            .Cells(sRow2, .Columns("선납차감액(케어)").Index).Value = Format(snblR.depositKumak, "#,###")
                    End Select
                End With
            Next dr
            dt = Nothing
            ' sRow takes the larger counter. For example, starting at 5 with three section-0 lines
            ' and one section-1 line gives sRow1 = 7 and sRow2 = 5, so sRow becomes 7.
            sRow = sRow1
            If sRow2 > sRow1 Then
                sRow = sRow2
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each sheet change resets tabYongsu to its first tab. Sheet 0 shows tabiHm, tabiJin and
    ''' sprYongsu columns 2 through 8, and sheet 1 hides them. Other indices leave visibility as it
    ''' was, and the list is reloaded in every case.
    ''' </summary>
    Private Sub sprList_ActiveSheetChanged(sender As Object, e As EventArgs) Handles sprList.ActiveSheetChanged
        If FormLoadChk = False Then Exit Sub
        tabYongsu.SelectedTabIndex = 0
        Select Case sprList.ActiveSheetIndex
            Case 0
                tabiHm.Visible = True
                tabiJin.Visible = True
                sprYongsu.Sheets(0).Columns(2, 8).Visible = True
            Case 1
                tabiHm.Visible = False
                tabiJin.Visible = False
                sprYongsu.Sheets(0).Columns(2, 8).Visible = False
        End Select
        listLoad()
    End Sub

    Private Sub tabYongsu_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles tabYongsu.SelectedTabChanged
        If FormLoadChk = False Then Exit Sub
        ' The tab index is used directly as the sprYongsu sheet index, so tabs and sheets must
        ' keep the same order and count.
        sprYongsu.ActiveSheetIndex = tabYongsu.SelectedTabIndex
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        listLoad()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        SpreadPrint()
    End Sub

    Private Sub btnPrtSet_Click(sender As Object, e As EventArgs) Handles btnPrtSet.Click
        SpreadPrint(True)
    End Sub

    ''' <summary>
    ''' Prints the first sheet of sprList2 in landscape with a header built from Spread print codes,
    ''' showing the print dialog first when ShowOption is True. It does nothing when the sheet has
    ''' no rows.
    ''' </summary>
    Private Sub SpreadPrint(Optional ByVal ShowOption As Boolean = False)
        If sprList2.Sheets(0).RowCount = 0 Then Exit Sub
        Dim TitleFont As String = "/fn""돋움""/fz""16""/fb1/fi0/fu1/fk0/fs1"
        Dim FmtFont As String = "/fn""돋움""/fz""10""/fb1/fi0/fu0/fk0/fs2"
        Dim FmtStr As String
        Dim PatientIDStr As String = "환자별 수납내역"
        Dim ChartStr As String = Trim(txtChart.Text)
        Dim sujinjaStr As String = Trim(txtSuname.Text)
        With sprList2.Sheets(0).PrintInfo
            .Orientation = PrintOrientation.Landscape
            .ShowBorder = True
            .ShowGrid = True
            .ShowColor = False
            .ShowShadows = False
            .UseMax = True
            .PrintType = PrintType.All
            .Margin.Left = 10
            .Margin.Right = 10
            .Margin.Top = 20
            .Margin.Bottom = 20
            ' /c centres the title, and /n adds line breaks between the title and the detail line.
            PatientIDStr = "/c" & TitleFont & PatientIDStr & "/n /n"

            ' /l, /c and /r place the print date, the chart and patient text, and the page number
            ' on the left, centre and right of one header line.
            FmtStr = "/l" & FmtFont & "출력일자 : " & Format(Date.Now, "yyyy-MM-dd") _
                   & "/c" & FmtFont & "차트번호 : " & ChartStr & "           수진자명 : " & sujinjaStr _
                   & "/r" & FmtFont & "Page: /p///pc/n"
            .Header = PatientIDStr & FmtStr
            .ShowPrintDialog = ShowOption
            sprList2.SafePrint(sprList2, 0)
        End With
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' Export needs at least one row and a non-blank chart number, because the chart number
        ' goes into the file title.
        If sprList2.Sheets(0).RowCount = 0 Then Exit Sub
        Dim ChartStr As String = Trim(txtChart.Text)
        If Trim(ChartStr) = "" Then
            Exit Sub
        End If
        SaveExcel("환자별 수납내역(" & ChartStr & ")", sprList2, True)
    End Sub

    Private Sub tabBatch_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles tabBatch.SelectedTabChanged
        If FormLoadChk = False Then Exit Sub
        ' Tab 0 disables print, print setup and export, and tab 1 enables them; listLoad runs for
        ' any tab.
        Select Case tabBatch.SelectedTabIndex
            Case 0
                btnPrint.Enabled = False
                btnPrtSet.Enabled = False
                btnExcel.Enabled = False
            Case 1
                btnPrint.Enabled = True
                btnPrtSet.Enabled = True
                btnExcel.Enabled = True
        End Select

        listLoad()

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When Setup251 is Y, hides several column ranges in both spreads. Each range runs from the
    ''' index of its first named column to that of its second, so the column order in the sheet
    ''' decides which columns disappear.
    ''' </summary>
    Private Sub CheckCare()
        If UCase(WSREC.Setup251) = "Y" Then
            With sprList.Sheets(0)
                .Columns(.Columns("미납금액(케어)").Index, .Columns("기타").Index).Visible = False
            End With
            With sprList2.Sheets(0)
                .Columns(.Columns("간병비(약정)").Index, .Columns("기타(약정)").Index).Visible = False
                .Columns(.Columns("간병비(대상)").Index, .Columns("기타(대상)").Index).Visible = False
                .Columns(.Columns("수납일자(케어)").Index, .Columns("선납차감액(케어)").Index).Visible = False
                .Columns(.Columns("케어금액(현재)").Index, .Columns("합계(현재)").Index).Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shared by two menu items. It reads the batch record stored in the Tag of column 0 of the
    ''' active list row and exits when no record is there or its Auto is 0.
    ''' </summary>
    Private Sub 영수증_Click(sender As Object, e As EventArgs) Handles 영수증.Click, 진료비세부내역서.Click
        With sprList.Sheets(0)
            Dim snbR As New snbRecord
            If TypeOf .Cells(.ActiveRowIndex, 0).Tag Is snbRecord Then
                snbR = CType(.Cells(.ActiveRowIndex, 0).Tag, snbRecord)
            End If
            If snbR.Auto = 0 Then Exit Sub

            ' The trimmed string form of sender chooses the action, so the item text must match a
            ' Case label exactly; anything else does nothing.
            Dim SUB_c As String = Trim(sender.ToString)
            Select Case SUB_c
                Case "영수증"
                    '//영수증띄우기.
                    callAccounting(pUsrR, snbR.Saup, snbR.Weibgu, snbR.Chart, snbR.Yuhyung, snbR.Jinchal, snbR.Fymd, snbR.Lymd)
                Case "진료비세부내역서"
                    callAccountDetail(pUsrR, snbR.Saup, snbR.Weibgu, snbR.Chart, snbR.Yuhyung, snbR.Fymd, snbR.Lymd)
            End Select

        End With
    End Sub
    '수납상태저장
    Private Sub mnuEnd_Click(sender As Object, e As EventArgs) Handles mnuEnd.Click, mnuEndCancel.Click
        ' The sprYongsu row Tag must hold a line with non-zero Auto and snAuto, and its parent
        ' batch must load through snbAuto; otherwise the handler ends before any write.
        Dim snbR As New snbRecord
        Dim snblR As New snblRecord
        With sprYongsu.Sheets(0)
            If TypeOf .Cells(.ActiveRowIndex, 0).Tag Is snblRecord Then
                snblR = CType(.Cells(.ActiveRowIndex, 0).Tag, snblRecord)
            End If
            If snblR.Auto = 0 Then Exit Sub
            If snblR.snAuto = 0 Then Exit Sub
        End With
        If snbReadFromAuto(snbR, snblR.snbAuto) = False Then Exit Sub

        ' The target table name is "sn" plus the first four characters of Snymd, and TableExist is
        ' called for it with True before the update.
        Dim TableName As String = "sn" & Strings.Left(snblR.Snymd, 4)
        TableExist(myCon, "sunap", WSREC.DBDir, TableName, True)

        Dim SUB_c As String = Trim(sender.ToString)
        Dim sKumak2 As String
        Select Case SUB_c
            ' Only the text "완료" stores 1 in sn_kumak2; the other menu item, or any other text,
            ' stores 0.
            Case "완료"
                sKumak2 = "1"
            Case Else
                sKumak2 = "0"
        End Select

        Dim SQL As String
        SQL = " UPDATE " & TableName & " SET "
        SQL = SQL & " sn_kumak2 = " & sKumak2 & " "
        SQL = SQL & " WHERE sn_auto = " & snblR.snAuto & " "
        My_EXECUTE(myCon, SQL, WSREC.DBDir)
        ' The same status is then passed to clsEnd.pStatusSave with code 0100, the chart, the
        ' batch date range and the current user, and the chart list is redrawn to show it.
        Call clsEnd.pStatusSave("0100", snbR.Chart, sKumak2, snbR.Fymd, snbR.Lymd, modBill.CurrentUser)
        Call chartSunapList(snbR.Chart, snbR.Auto)
    End Sub

    ''' <summary>
    ''' Value-type bundle of fields, all of which start at Nothing or 0 unless the constructor below
    ''' sets them.
    ''' </summary>
    Private Structure cashAuthRecord
        Public Gubun As String
        Public Ymd As String
        Public Number As Double
        Public Cancel As String
        Public Sunapgu As String
        Public Saup As String
        Public Weibgu As String
        Public Chart As String
        Public Yuhyung As String
        Public Jinchal As String
        Public Suname As String
        Public Jumin As String
        Public Cash As Double
        Public Okymd As String
        Public AuthNum As String
        Public Kumak As Double
        Public Vat As Double
        Public svcKumak As Double
        Public cardNO As String
        Public entTerm As String
        Public Allot As String
        Public cardPass As String
        Public prevAuthNum As String
        Public prevOkymd As String
        Public ptCardCD As String
        Public ptCardNO As String
        Public Username As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        Public rnTrader As String
        Public sPinYn As String
        Public cancelSayu As String
        Public ResCode As String
        Public vanGu As String
        Public encType As String

        ''' <summary>
        ''' Passing True presets Gubun and Cancel to "0"; passing False leaves every field at its
        ''' default.
        ''' </summary>
        Public Sub New(ByVal BaseSetting As Boolean)
            If BaseSetting Then
                Gubun = "0"
                Cancel = "0"
            End If
        End Sub
    End Structure
End Class

' Fills this form's spreadsheets from payment records. sunapListLoad reads one patient's payments
' from yearly tables into sprList and keeps each row's full record in the Tag of its first cell. A
' double-click reads that record back and passes its auto number and date to yongsuLoad.
' kumakDisplay writes a record's totals into one column of sprKumak, and stDisplay or stDisplayH
' writes its itemized amounts row by row into a detail sheet. CellX finds cells by row and column
' tags, so each tag used here must exist in the target sheet. listLoad takes the business, type
' and chart from billR, so billR must hold the current patient before it is called.
Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports MySql.Data.MySqlClient
Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Writes one record's totals into sprKumak. A yIndex of 2 selects the "한방" column and any
    ''' other value selects "양방". The grand totals tchongKumak and tbonKumak always go to the "한방"
    ''' column whatever yIndex is, and they default to 0. With the "#,###" pattern, 12345 shows as
    ''' "12,345" and 0 shows as an empty cell.
    ''' </summary>
    Private Sub kumakDisplay(ByVal osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByVal yIndex As Integer,
                                    Optional ByVal tchongKumak As Double = 0, Optional ByVal tbonKumak As Double = 0)
        Dim L1 As String = If(yIndex = 2, "한방", "양방")
        With sprKumak.ActiveSheet
            .CellX("진료총액", L1).Text = Format(osnR.ChongKumak, "#,###")
            .CellX("진료비총액", "한방").Text = Format(tchongKumak, "#,###")
            .CellX("환자부담", L1).Text = Format(osnR.boninKumak, "#,###")
            .CellX("환자부담총액", "한방").Text = Format(tbonKumak, "#,###")
            .CellX("장애인의료비", L1).Text = Format(osnR.JangKumak, "#,###")
            ' The support cell shows the sum of two amounts, so jiwonKumak 3000 and pregKumak 2000
            ' display as "5,000".
            .CellX("지원금", L1).Text = Format(osnR.jiwonKumak + osnR.pregKumak, "#,###")
            .CellX("기납_카드", L1).Text = Format(osnR.kiCard, "#,###")
            .CellX("기납_현금영수증", L1).Text = Format(osnR.kiCashYong, "#,###")
            .CellX("기납_현금", L1).Text = Format(osnR.kiCash, "#,###")
            .CellX("기납_할인", L1).Text = Format(osnR.kiDc, "#,###")
            .CellX("기납_환불", L1).Text = Format(osnR.kiHb, "#,###")
            .CellX("기납_미수금", L1).Text = Format(osnR.kiMisu, "#,###")
            .CellX("기납금액", L1).Text = Format(osnR.kiTotal, "#,###")
            .CellX("카드", L1).Value = Format(osnR.Card, "#,###")
            .CellX("현금영수증", L1).Value = Format(osnR.CashYongKumak, "#,###")
            ' The cash-receipt cell is locked only when the trimmed sunapGu is "5". sunapListLoad
            ' also paints list rows with this code red.
            .CellX("현금영수증", L1).Locked = If(Trim(osnR.sunapGu) = "5", True, False)
            .CellX("현금", L1).Value = Format(osnR.Cash, "#,###")
            .CellX("수납금액", L1).Text = Format(osnR.snKumak, "#,###")
            .CellX("할인금액", L1).Value = Format(osnR.dcKumak, "#,###")
            ' Shows the trimmed reason code, a space, then the name ktMyungSeek returns for "23"
            ' plus the code. An empty or blank code leaves the cell empty. The lookup uses the
            ' untrimmed code.
            .CellX("할인사유", L1).Text = If(Trim(osnR.DcSayu) <> "", Trim(osnR.DcSayu) + " " + ktMyungSeek("23" + osnR.DcSayu), "")
            .CellX("미수금액", L1).Value = Format(osnR.misuKumak, "#,###")
            ' Works like the discount reason above, but builds the lookup key with the "24"
            ' prefix.
            .CellX("미수사유", L1).Text = If(Trim(osnR.MisuSayu) <> "", Trim(osnR.MisuSayu) + " " + ktMyungSeek("24" + osnR.MisuSayu), "")
            .CellX("영수금액", L1).Text = Format(osnR.wonSunapKumak, "#,###")
            .CellX("수납확인", L1).Value = osnR.Username
            .CellX("공급가액", L1).Text = Format(osnR.gongKumak, "#,###")
            .CellX("부가세액", L1).Text = Format(osnR.vatKumak, "#,###")
            .CellX("남은금액", L1).Text = Format(osnR.restKumak, "#,###")
            .CellX("소득공제제외금액", L1).Text = Format(osnR.notPayKumak, "#,###")
        End With
    End Sub
    ''' <summary>
    ''' Writes a record's itemized breakdown into sprObj, one category row at a time, through
    ''' stSubDisplay. It then fills summary amounts and business details. All of the business fields
    ''' go in the "공단부담" column.
    ''' </summary>
    Private Sub stDisplay(ByVal osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByVal sprObj As FpSpread, ByVal yIndex As Integer)
        With sprObj.ActiveSheet
            stSubDisplay(sprObj, "진찰료", osnR.Str.jinR)
            stSubDisplay(sprObj, "입원료1인실", osnR.Str.ib1R)
            stSubDisplay(sprObj, "입원료2,3인실", osnR.Str.ib2R)
            stSubDisplay(sprObj, "입원료4인실이상", osnR.Str.ibR)
            stSubDisplay(sprObj, "식대", osnR.Str.dietR)
            stSubDisplay(sprObj, "투약행위료", osnR.Str.toyak2R)
            stSubDisplay(sprObj, "투약약품비", osnR.Str.toyak1R)
            stSubDisplay(sprObj, "주사행위료", osnR.Str.jusa2R)
            stSubDisplay(sprObj, "주사약품비", osnR.Str.jusa1R)
            stSubDisplay(sprObj, "마취료", osnR.Str.machiR)
            stSubDisplay(sprObj, "처치및수술료", osnR.Str.susulR)
            stSubDisplay(sprObj, "검사료", osnR.Str.labR)
            stSubDisplay(sprObj, "영상진단료", osnR.Str.xrayR)
            stSubDisplay(sprObj, "방사선치료료", osnR.Str.xraychiryoR)
            stSubDisplay(sprObj, "치료재료대", osnR.Str.jaeryoR)
            stSubDisplay(sprObj, "재활및물리치료료", osnR.Str.ihakR)
            stSubDisplay(sprObj, "정신요법료", osnR.Str.jongR)
            stSubDisplay(sprObj, "전혈및혈액성분제제", osnR.Str.bloodR)
            stSubDisplay(sprObj, "CT진단료", osnR.Str.ctR)
            stSubDisplay(sprObj, "MRI진단료", osnR.Str.mriR)
            stSubDisplay(sprObj, "PET진단료", osnR.Str.petR)
            stSubDisplay(sprObj, "초음파진단료", osnR.Str.sonoR)
            stSubDisplay(sprObj, "보철교정료", osnR.Str.boR)
            stSubDisplay(sprObj, "제증명수수료", osnR.Str.certR)
            ' The "정액수가" row is written only when billR.Weibgu is "1" and either setup flag is
            ' "Y", in any letter case. Otherwise this routine leaves that row as it was.
            If Trim(billR.Weibgu) = "1" And (UCase(WSREC.Setup104) = "Y" Or UCase(WSREC.Setup238) = "Y") Then
                stSubDisplay(sprObj, "정액수가", osnR.Str.ldrgR)
            End If
            ' The three 한방 rows are written only when yIndex is 0. For any other value this
            ' routine does not touch them.
            Select Case yIndex
                Case 0
                    stSubDisplay(sprObj, "한방시술및처치료", osnR.Str.hsisulR)
                    stSubDisplay(sprObj, "한방물리요법료", osnR.Str.hmulriR)
                    stSubDisplay(sprObj, "한약(첩약)", osnR.Str.hchupyakR)
            End Select
            stSubDisplay(sprObj, "선별급여", osnR.Str.belowR)
            stSubDisplay(sprObj, "기타", osnR.Str.kitaR)
            stSubDisplay(sprObj, "65세이상등정액", osnR.Str.npR)
            stSubDisplay(sprObj, "정액수가(요양)", osnR.Str.ldrgchongR)
            stSubDisplay(sprObj, "정액수가(완화)", osnR.Str.wdrgR)
            stSubDisplay(sprObj, "질병군포괄수가", osnR.Str.drgR)
            stSubDisplay(sprObj, "합계", osnR.Str.totalR)
            .CellX("상한액초과금", "본인부담").Value = Format(osnR.Str.sangKumak, "#,###")
            .CellX("장애인의료비", "본인부담").Value = Format(osnR.Str.JangKumak, "#,###")
            .CellX("산전지원금", "본인부담").Value = Format(osnR.Str.pregKumak, "#,###")
            .CellX("산전지원비급여", "공단부담").Value = Format(osnR.Str.pregBigup, "#,###")
            .CellX("보훈감면액", "공단부담").Value = Format(osnR.exemptKumak, "#,###")
            .CellX("사업자번호", "공단부담").Value = osnR.saupNO
            .CellX("사업장소재지", "공단부담").Value = osnR.Juso
            .CellX("상호", "공단부담").Value = osnR.Sangho
            .CellX("대표자", "공단부담").Value = osnR.Daepyo
        End With
    End Sub
    ''' <summary>
    ''' Fills the five amount columns of the row tagged rowTag from one sub-record: Bon, Chung,
    ''' All100, selectKumak and Bigup, in that order. A zero amount shows as an empty cell because
    ''' of the "#,###" pattern.
    ''' </summary>
    Private Sub stSubDisplay(ByVal sprObj As FpSpread, ByVal rowTag As String, ByVal subR As pelnodexCalculateStructure.clsCalculateStructure.stSubRecord)
        With sprObj.ActiveSheet
            .CellX(rowTag, "본인부담").Value = Format(subR.Bon, "#,###")
            .CellX(rowTag, "공단부담").Value = Format(subR.Chung, "#,###")
            .CellX(rowTag, "전액본인부담").Value = Format(subR.All100, "#,###")
            .CellX(rowTag, "선택진료료").Value = Format(subR.selectKumak, "#,###")
            .CellX(rowTag, "선택진료료이외").Value = Format(subR.Bigup, "#,###")
        End With
    End Sub
    ''' <summary>
    ''' Fills a detail sheet with a smaller set of rows. The three 한방 rows are always written, and
    ''' no yIndex or setup flag is checked. "시술및처치료" receives hsisulR. Unlike stDisplay, the summary
    ''' and business fields go in the "본인부담" column.
    ''' </summary>
    Private Sub stDisplayH(ByVal osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByVal sprObj As FpSpread)
        With sprObj.ActiveSheet
            stSubDisplay(sprObj, "진찰료", osnR.Str.jinR)
            stSubDisplay(sprObj, "입원료1인실", osnR.Str.ib1R)
            stSubDisplay(sprObj, "입원료2,3인실", osnR.Str.ib2R)
            stSubDisplay(sprObj, "입원료4인실이상", osnR.Str.ibR)
            stSubDisplay(sprObj, "식대", osnR.Str.dietR)
            stSubDisplay(sprObj, "투약행위료", osnR.Str.toyak2R)
            stSubDisplay(sprObj, "투약약품비", osnR.Str.toyak1R)
            stSubDisplay(sprObj, "시술및처치료", osnR.Str.hsisulR)
            stSubDisplay(sprObj, "검사료", osnR.Str.labR)
            stSubDisplay(sprObj, "치료재료대", osnR.Str.jaeryoR)
            stSubDisplay(sprObj, "한방물리요법료", osnR.Str.hmulriR)
            stSubDisplay(sprObj, "한약(첩약)", osnR.Str.hchupyakR)
            stSubDisplay(sprObj, "제증명수수료", osnR.Str.certR)
            stSubDisplay(sprObj, "선별급여", osnR.Str.belowR)
            stSubDisplay(sprObj, "기타", osnR.Str.kitaR)
            stSubDisplay(sprObj, "65세이상등정액", osnR.Str.npR)
            stSubDisplay(sprObj, "합계", osnR.Str.totalR)
            .CellX("상한액초과금", "본인부담").Value = Format(osnR.Str.sangKumak, "#,###")
            .CellX("장애인의료비", "본인부담").Value = Format(osnR.Str.JangKumak, "#,###")
            .CellX("보훈감면액", "본인부담").Value = Format(osnR.exemptKumak, "#,###")
            .CellX("사업자번호", "본인부담").Value = osnR.saupNO
            .CellX("사업장소재지", "본인부담").Value = osnR.Juso
            .CellX("상호", "본인부담").Value = osnR.Sangho
            .CellX("대표자", "본인부담").Value = osnR.Daepyo
        End With
    End Sub

    ''' <summary>
    ''' Both dates become fixed-width yyyyMMdd strings, so comparing them as strings orders them
    ''' correctly, e.g. "20240105" &gt; "20231231". If the start date is after the end date, the
    ''' existing list is left unchanged and focus moves to the end-date picker.
    ''' </summary>
    Public Sub listLoad()
        Dim sYmd As String = Format(dtpFymd.Value, "yyyyMMdd")
        Dim eYmd As String = Format(dtpLymd.Value, "yyyyMMdd")
        If Trim(sYmd) > Trim(eYmd) Then
            MsgBox("날짜입력이 잘못되었습니다.!!", vbInformation, "한빛메디(주)")
            dtpLymd.Focus() : Exit Sub
        End If
        sunapListLoad(billR.Saup, billR.Weibgu, billR.Chart, sYmd, eYmd)
    End Sub
    ''' <summary>
    ''' Payments are stored in one table per year, named "sn" plus the four-digit year. This routine
    ''' clears sprList, then queries each year in the range in order. k is the last filled row
    ''' index, and -1 means no row has been filled.
    ''' </summary>
    Private Sub sunapListLoad(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Symd As String, ByVal Eymd As String)
        Dim myDt As DataTable
        Dim sqlStr As String, FYmd As String, LYmd As String
        Dim tYmd As String
        Dim k As Integer, tyear As String
        Dim snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord
        With sprList.ActiveSheet
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With
        k = -1
        tyear = Microsoft.VisualBasic.Left(Symd, 4)
        ' Splits the date range into one window per year. For example, Symd 20221115 and Eymd
        ' 20240210 give 20221115–20221231, 20230101–20231231 and 20240101–20240210. The loop then
        ' exits when tyear reaches "2025".
        Do While True
            If Trim(tyear) > Microsoft.VisualBasic.Left(Eymd, 4) Then Exit Do
            If Trim(tyear) = Microsoft.VisualBasic.Left(Symd, 4) Then
                FYmd = Symd
                If Trim(tyear) = Microsoft.VisualBasic.Left(Eymd, 4) Then
                    LYmd = Eymd
                Else
                    LYmd = Format(myVal(tyear), "0000") + "1231"
                End If
            ElseIf Trim(tyear) = Microsoft.VisualBasic.Left(Eymd, 4) Then
                FYmd = Format(myVal(tyear), "0000") + "0101"
                LYmd = Eymd
            Else
                FYmd = Format(myVal(tyear), "0000") + "0101"
                LYmd = Format(myVal(tyear), "0000") + "1231"
            End If
            tYmd = "sn" + Format(myVal(tyear), "0000")
            ' A year whose table does not exist is skipped and the loop moves to the next year.
            If TableExist(myCon, "sunap", WSREC.DBDir, tYmd, False) = False Then GoTo Loop3
            ' Adds the expression Decryptsql builds to all other columns. Weibgu and Chart are
            ' escaped. The dates come from Format, so they contain only digits. Within a year,
            ' rows are sorted by date, auto number and time. Years are taken in ascending order,
            ' so the whole list is chronological.
            sqlStr = " SELECT *, " & Decryptsql("sn_sinbunnum", "sn_sinbunnumA") & " FROM " & tYmd & " "
            sqlStr = sqlStr & " WHERE sn_weibgu = '" & MySqlHelper.EscapeString(Weibgu & "") & "' "
            sqlStr = sqlStr & " AND sn_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
            sqlStr = sqlStr & " AND sn_ymd >= '" & FYmd & "' "
            sqlStr = sqlStr & " AND sn_ymd <= '" & LYmd & "' "
            sqlStr = sqlStr & " ORDER BY sn_ymd ASC, sn_auto ASC, sn_time ASC "
            myDt = My_SELECT(myCon, sqlStr, WSREC.DBDir)
            ' An empty result skips straight to the next year.
            If myDt.Rows.Count = 0 Then myDt = Nothing : GoTo Loop3
            With sprList.ActiveSheet
                ' Grows the sheet by this year's row count before filling. k keeps counting across
                ' years, so new rows follow the earlier ones.
                .RowCount = .RowCount + myDt.Rows.Count
                For Each myDr As DataRow In myDt.Rows
                    snR = snReadFromRs(myDr)
                    '카드인식부호가 있으면...
                    If snR.MediSunapBool = "1" Then
                        ' The lookup result is split on "/". The first part becomes the
                        ' authorization number and the second part the card name. Both are set
                        ' only when the first part is not empty.
                        Dim stn() As String = Microsoft.VisualBasic.Split(MediReadFormRs(snR.Auto, snR.Chart, snR.Ymd), "/")
                        If stn(0) <> "" Then
                            snR.cardR.AuthNum = stn(0) : snR.cardR.cardNm = stn(1)
                        End If
                    End If
                    k = k + 1
                    ' The whole record is kept in the Tag so that GetSnR_ByRow can return it later
                    ' without another query.
                    .Cells(k, 0).Tag = snR
                    ' Dates stored as yyyymmdd numbers are shown with dashes, e.g. 20240105
                    ' becomes "2024-01-05".
                    .Cells(k, .Columns("수납일자").Index).Text = Format(myVal(snR.Ymd), "0000-00-00")
                    .Cells(k, .Columns("시작일자").Index).Text = Format(myVal(snR.Fymd), "0000-00-00")
                    .Cells(k, .Columns("종료일자").Index).Text = Format(myVal(snR.Lymd), "0000-00-00")
                    .Cells(k, .Columns("유형").Index).Text = yuhyungNameSeek(snR.Yuhyung)
                    .Cells(k, .Columns("구분").Index).Text = sunapGubunNameSeek(snR.sunapGu)
                    .Cells(k, .Columns("마감").Index).Text = magamGubunNameSeek(snR.magamGu)
                    ' The list uses "#,##0", so a zero amount shows as "0", whereas the "#,###"
                    ' pattern on the amount sheet shows zero as blank.
                    .Cells(k, .Columns("현금수납").Index).Text = Format(snR.Cash, "#,##0")
                    .Cells(k, .Columns("현금영수증").Index).Text = Format(snR.CashYongKumak, "#,##0")
                    .Cells(k, .Columns("카드수납").Index).Text = Format(snR.Card, "#,##0")
                    .Cells(k, .Columns("할인금액").Index).Text = Format(snR.dcKumak, "#,##0")
                    .Cells(k, .Columns("미수금액").Index).Text = Format(snR.misuKumak, "#,##0")
                    .Cells(k, .Columns("총금액").Index).Text = Format(snR.ChongKumak, "#,##0")
                    .Cells(k, .Columns("청구액").Index).Text = Format(snR.chungKumak, "#,##0")
                    .Cells(k, .Columns("본인부담").Index).Text = Format(snR.boninKumak, "#,##0")
                    .Cells(k, .Columns("비급여").Index).Text = Format(snR.bigupKumak, "#,##0")
                    .Cells(k, .Columns("영수번호").Index).Text = snR.Number
                    .Cells(k, .Columns("대불금").Index).Text = snR.DaebulKumak
                    .Cells(k, .Columns("통장입금").Index).Text = Trim(snR.Tongjang & "")
                    .Cells(k, .Columns("사업자").Index).Text = Trim(snR.Saup)
                    .Cells(k, .Columns("과세여부").Index).Text = Trim(snR.Etc3)
                    .Cells(k, .Columns("공급가액").Index).Text = Trim(snR.Etc4)
                    .Cells(k, .Columns("부가세액").Index).Text = Trim(snR.Etc5)
                    .Cells(k, .Columns("snAuto").Index).Text = snR.Auto
                    ' The columns whose names end in "." receive the already-paid amounts
                    ' unformatted.
                    .Cells(k, .Columns("현금수납.").Index).Text = snR.kiCash
                    .Cells(k, .Columns("현금영수증.").Index).Text = snR.kiCashYong
                    .Cells(k, .Columns("카드수납.").Index).Text = snR.kiCard
                    .Cells(k, .Columns("할인금액.").Index).Text = snR.kiDc
                    .Cells(k, .Columns("환불금액.").Index).Text = snR.kiHb
                    .Cells(k, .Columns("미수금액.").Index).Text = snR.kiMisu
                    .Cells(k, .Columns("수납구분").Index).Text = Trim(snR.sunapGu & "")
                    .Cells(k, .Columns("마감구분").Index).Text = Trim(snR.magamGu & "")
                    .Cells(k, .Columns("번호1").Index).Text = Trim(snR.Num1 & "")
                    .Cells(k, .Columns("번호2").Index).Text = Trim(snR.Num2 & "")
                    .Cells(k, .Columns("완료여부").Index).Text = Trim(snR.Ending)
                    ' A sunapGu of "5" paints the row red and takes precedence over an Ending of
                    ' "1", which paints it magenta. The light-green background for Hanbang records
                    ' is applied separately, so it can combine with either color.
                    If Trim(snR.sunapGu) = "5" Then
                        .Cells(k, 0, k, .ColumnCount - 1).ForeColor = Color.Red
                    ElseIf Trim(snR.Ending) = "1" Then
                        .Cells(k, 0, k, .ColumnCount - 1).ForeColor = Color.Magenta
                    End If
                    If snR.Hanbang = True Then .Cells(k, 0, k, .ColumnCount - 1).BackColor = Color.FromArgb(222, 250, 184)
                Next
            End With
            myDt = Nothing
' Moves to the next year. The year goes through Val, then back to four digits, e.g. "2023" becomes
' "2024", so the string comparison at the top of the loop stays valid.
Loop3:      tyear = Val(tyear) + 1
            tyear = Format(myVal(tyear), "0000")
        Loop
        With sprList.ActiveSheet
            ' After loading, the view scrolls so the last row sits about ten rows below the top,
            ' with the top row never below 0. Column 1 of the last row becomes the active cell.
            If k >= 0 Then
                sprList.SetViewportTopRow(0, Math.Max(0, k - 10))
                .SetActiveCell(k, 1)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the record stored in the row's first-cell Tag. If the Tag holds anything else, such
    ''' as on an empty row, it returns a new empty record, which yongsuLoadStart treats as no
    ''' selection.
    ''' </summary>
    Private Function GetSnR_ByRow(ByVal Row As Integer) As pelnodexCalculateStructure.clsCalculateStructure.snRecord
        GetSnR_ByRow = New pelnodexCalculateStructure.clsCalculateStructure.snRecord
        With sprList.ActiveSheet
            If TypeOf (.Cells(Row, 0).Tag) Is pelnodexCalculateStructure.clsCalculateStructure.snRecord Then
                Dim snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord = .Cells(Row, 0).Tag
                GetSnR_ByRow = snR
            End If
        End With
    End Function

    Private Sub sprList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellDoubleClick
        ' A negative row index is ignored, so nothing is loaded.
        If e.Row < 0 Then Exit Sub
        yongsuLoadStart(e.Row)
    End Sub
    Private Sub yongsuLoadStart(ByVal Row As Integer)
        Dim snR As pelnodexCalculateStructure.clsCalculateStructure.snRecord = GetSnR_ByRow(Row)
        ' An Auto of 0 means the row has no record, so nothing is cleared or loaded. Otherwise the
        ' form is cleared before yongsuLoad fills it from the record's auto number and date.
        If snR.Auto = 0 Then Exit Sub
        yongsuClear()
        yongsuLoad(snR.Auto, snR.Ymd, True)
    End Sub
End Class

' Lists open inpatient receivable rows from snbatch in a spread grid and sends payment-notice
' messages for the rows the user ticks. The list can be filtered by month, by payment day or not
' at all, and can be limited to rows whose send counter is still zero. ListLoad stores each row's
' chart in the 차트번호 Tag and its snb_auto in the auto column. MidSunapSMSSet reads those cells
' back, re-queries each ticked row and builds a MidSunap record with JSON link arguments and an
' optional QR image uploaded over FTP. MidSunapSMSsend passes each record to an external sender
' and raises the snb_etc3 counter, and the grid is then reloaded. SendSMS and SMSSendData queue a
' brsmslist row and relay every pending row to a MySQL smslist table and to SQL Server tables,
' with a separate flag for each stage.
Imports System.IO
Imports System.Net
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports ThoughtWorks.QRCode.Codec

Public Class frmPaymentBatchMHsmsList
    ''' <summary>
    ''' Per-row record filled by MidSunapSMSSet and read by MidSunapSMSsend. Its array index equals
    ''' the grid row index, so rows that are not ticked leave default entries in the array.
    ''' </summary>
    Structure MidSunap
        ''' <summary>
        ''' The snb_auto key of the batch row. It stays 0 in slots for unticked grid rows, and
        ''' MidSunapSMSsend only sends records where Auto is greater than 0.
        ''' </summary>
        Dim Auto As Double
        Dim YoyangNo As String
        Dim Chart As String
        Dim SuName As String
        Dim ChongKumak As Double
        Dim ChunguKumak As Double
        Dim BoninKumak As Double
        Dim SunapKumak As Double

        Dim DeptCode As String
        Dim DeptName As String
        Dim DrCode As String
        Dim DrName As String
        ''' <summary>
        ''' True when the grid row's 퇴원 cell holds "O". It decides the PAY_GB text and whether
        ''' SunapGubun is "2" or "1".
        ''' </summary>
        Dim TeBool As Boolean
        ''' <summary>
        ''' JSON text built from a JObject holding department, doctor, amount details, patient id
        ''' and custom1.
        ''' </summary>
        Dim LinkArgs As String
        ''' <summary>
        ''' Slash-joined "I/chart/dept/amount/auto". For example, chart A1, dept 01, amount 50000
        ''' and auto 12 give "I/A1/01/50000/12".
        ''' </summary>
        Dim custom1 As String
        ''' <summary>
        ''' Set only when chkQR is ticked and Chart is non-empty; otherwise it stays empty.
        ''' </summary>
        Dim QRurl As String
        Dim URL As String

        Dim MisuGigan As String
        Dim JinryoGigan As String
        ''' <summary>
        ''' Phone digits with separators removed by HPNum; empty when the grid cell was blank.
        ''' </summary>
        Dim HPnums As String
        Dim PayAmtInfo As String

        ''' <summary>
        ''' "2" when TeBool is set, otherwise "1". It is assigned only when Chart is non-empty.
        ''' </summary>
        Dim SunapGubun As String
    End Structure

    Private Sub frmPaymentBatchMHsmsList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modComSpread.SpreadSetCursor(Me)
        Dim Month As String = ""
        Dim SunapDay As String = ""

        cmbSnMonth.Items.Clear()
        For i As Integer = 1 To 12
            cmbSnMonth.Items.Add(i)
        Next
        ' The items are Integers, so selecting by the Integer month matches the right entry.
        cmbSnMonth.SelectedItem = DateTime.Now.Month
        Month = DateTime.Now.Month

        cmbSnDay.Items.Clear()
        For i As Integer = 1 To 31
            cmbSnDay.Items.Add(i)
        Next
        cmbSnDay.SelectedItem = DateTime.Now.Day

        ' The day filter takes priority over the month: with chkDay ticked the month is cleared.
        ' Otherwise the list opens filtered to the current month with no day filter.
        If chkDay.Checked Then
            SunapDay = cmbSnDay.Text
            Month = ""
        Else
            SunapDay = ""
        End If

        ListLoad(Month, SunapDay)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. An empty Month or SunapDay means no restriction on that
    ''' field, and when both are given both filters apply.
    ''' </summary>
    Private Sub ListLoad(Optional ByVal Month As String = "", Optional ByVal SunapDay As String = "")
        Dim SqlStr As String
        Dim ToDate As String = DateTime.Now.ToString("yyyyMMdd")
        Dim dt As DataTable, dt1 As DataTable

        Dim MidSunap() As String

        Dim SMSChk As Boolean = False

        ' With chkSendYN ticked, only rows whose snb_etc3 send counter is empty or '0' are listed.
        If chkSendYN.Checked = True Then
            SMSChk = True
        Else
            SMSChk = False
        End If

        ' Single-character values are zero-padded, so "3" becomes "03". The month must match the
        ' two characters taken by substring(snb_ymd, 5, 2) of a yyyyMMdd value, and the day must
        ' match sinfo_snday. Values of other lengths pass through unchanged.
        If Len(Month) = 1 Then
            Month = "0" & Month
        ElseIf Len(Month) = 2 Then
            Month = Month
        End If

        If Len(SunapDay) = 1 Then
            SunapDay = "0" & SunapDay
        ElseIf Len(SunapDay) = 2 Then
            SunapDay = SunapDay
        End If

        ' The base query skips rows with snb_check '2', a zero remaining amount or snb_dc '1', and
        ' joins patient, room and payment-day data. The GROUP BY snb_auto added below keeps one
        ' row per batch entry even when a join matches several rows.
        SqlStr = " SELECT a.snb_auto, a.snb_ymd, a.snb_snday, a.snb_ibymd, b.wj_suname, b.wj_birthday, b.wj_chart, B.wj_hptel, b.wj_sex, c.it_bscode, c.it_gubun, d.sinfo_snday       
                 FROM snbatch A 
                 LEFT JOIN wj B ON A.snb_chart = B.wj_chart 
                 LEFT JOIN it C on A.snb_itauto = C.it_auto 
                 LEFT JOIN snbaseinfo D on A.snb_itauto = d.sinfo_itauto
                 WHERE a.snb_check <> '2'
                 AND a.snb_restkumak <> 0
                 AND a.snb_dc <> '1'"

        If SMSChk = True Then
            SqlStr = SqlStr & " AND (a.snb_etc3 = '' OR a.snb_etc3 = '0')"
        End If

        If Month <> "" Then
            SqlStr = SqlStr & String.Format(" AND substring(a.snb_ymd, 5, 2) = '{0}' ", MySqlHelper.EscapeString(Month))
        End If

        If SunapDay <> "" Then
            SqlStr = SqlStr & String.Format(" AND d.sinfo_snday = '{0}' ", MySqlHelper.EscapeString(SunapDay))
        End If

        SqlStr = SqlStr & "GROUP BY snb_auto order by wj_chart, snb_ymd "

        dt = modCommon.My_SELECT(modCommon.myCon, SqlStr, modCommon.WSREC.DBDir)

        With sprSnB.Sheets(0)

            ' Clearing to zero drops the previous list. The grid is then sized to the first
            ' query's row count before any row is filled.
            .RowCount = 0

            If dt.Rows.Count <> 0 Then
                .RowCount = dt.Rows.Count

                ' Starts at 0 and advances only when a row is actually written.
                Dim newRow As Integer

                For Each RowItem As DataRow In dt.Rows
                    ' Re-reads the same batch row by chart and snb_auto, with the same exclusions,
                    ' to get the amount and period columns. A grid row is written only when this
                    ' query returns something.
                    SqlStr = String.Format("  SELECT snb_auto, snb_suname, snb_chart, (snb_chongkumak) as chongkumak,
                              (snb_chungkumak) as chungkumak,
                              (snb_restkumak) as restkumak,
                              (snb_fymd) as fymd,
                              (snb_lymd) as lymd,
                              snb_ibymd,
                              snb_etc3
                              from snbatch where snb_chart = '{0}'
                              AND snb_auto = {1}
                              AND snb_check <> '2' 
                              AND snb_restkumak <> 0
                              AND snb_dc <> '1' ", MySqlHelper.EscapeString(RowItem("wj_chart") & ""), RowItem("snb_auto"))

                    If SMSChk = True Then
                        SqlStr = SqlStr & " AND (snb_etc3 = '' OR snb_etc3 = '0')"
                    End If

                    dt1 = modCommon.My_SELECT(modCommon.myCon, SqlStr, modCommon.WSREC.DBDir)

                    If dt1.Rows.Count <> 0 Then

                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "차트번호").Value = RowItem("wj_chart")
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "차트번호").Tag = RowItem("wj_chart")

                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "수진자명").Value = RowItem("wj_suname")
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "수진자명").Tag = RowItem("wj_suname")

                        ' SMSCheck returns "guardianname/guardiantel", so element 1 is the phone.
                        ' When no snbaseinfo row exists, "" splits into a single element and the
                        ' phone cell stays unset.
                        MidSunap = Split(SMSCheck(RowItem("wj_chart"), RowItem("snb_ibymd")), "/")

                        If UBound(MidSunap) >= 1 Then
                            ' Separators are stripped first, then the digits are regrouped with
                            ' dashes for display.
                            modComSpread.CellX(sprSnB.Sheets(0), newRow, "핸드폰번호").Value = HpNumShow(HPNum(MidSunap(1)))
                        End If
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "성").Value = RowItem("wj_sex")
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "나이").Value = Strings.Left(modCommon.AgeCalculate(ToDate, RowItem("wj_birthday")), 3)
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "입원일자").Value = RowItem("snb_ibymd")
                        ' it_bscode is split into its first 3 characters, the next 4, and the
                        ' rest. For example, "ABCDEFGHI" is shown as "ABC/DEFG/HI".
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "병실").Value = Strings.Left(RowItem("it_bscode"), 3) & "/" & Mid(RowItem("it_bscode"), 4, 4) & "/" & Mid(RowItem("it_bscode"), 8)
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "진료기간").Value = dt1.Rows(0)("fymd") & " ~ " & dt1.Rows(0)("lymd")
                        ' From the yyyyMMdd value in fymd, characters 3–4 (the two-digit year) and
                        ' 5–6 (the month) form "YY년 MM월분". MidSunapSMSSet later reads this text
                        ' back as MisuGigan.
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "미수기간").Value = "" & Mid(dt1.Rows(0)("fymd"), 3, 2) & "년 " & Mid(dt1.Rows(0)("fymd"), 5, 2) & "월분"

                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "미수기간").Font = New Drawing.Font("굴림", 9.0!, FontStyle.Bold)
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "미수기간").BackColor = Color.FromArgb(116, 243, 185)

                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "미수금").Value = Format(dt1.Rows(0)("restkumak"), "#,###")
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "미수금").BackColor = Color.FromArgb(250, 139, 212)
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "미수금").Font = New Drawing.Font("굴림", 9.0!, FontStyle.Bold)

                        ' This is the total over every open batch row of the chart, not just this
                        ' row.
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "총미수금").Value = Format(ChongMisuCalc(RowItem("wj_chart")), "#,###")

                        ' An empty counter is shown as "0"; SendCountAdd increments the stored
                        ' value.
                        If dt1.Rows(0)("snb_etc3") <> "" Then
                            modComSpread.CellX(sprSnB.Sheets(0), newRow, "보낸횟수").Value = dt1.Rows(0)("snb_etc3")
                        Else
                            modComSpread.CellX(sprSnB.Sheets(0), newRow, "보낸횟수").Value = "0"
                        End If

                        ' This cell carries the batch key. MidSunapSMSSet converts it with Val to
                        ' reload the row before sending.
                        modComSpread.CellX(sprSnB.Sheets(0), newRow, "auto").Value = RowItem("snb_auto")

                        ' it_gubun "2" marks a discharged patient. The "O" written here is what
                        ' MidSunapSMSSet tests to set TeBool.
                        If RowItem("it_gubun") = "2" Then
                            modComSpread.CellX(sprSnB.Sheets(0), newRow, "퇴원").Value = "O"
                            .Rows(newRow).BackColor = ClickColor.TewonPatient
                        End If

                        newRow = newRow + 1

                    End If

                Next

            End If

        End With
    End Sub

    ''' <summary>
    ''' Sums snb_restkumak over the chart's rows that are not excluded. The aggregate query yields
    ''' one row, whose value is returned.
    ''' </summary>
    Private Function ChongMisuCalc(Chart As String) As Double
        Dim SqlStr As String = String.Format(" SELECT sum(snb_restkumak) as Chongkumak FROM snbatch
                 WHERE snb_chart = '{0}'
                 AND snb_check <> '2'
                 AND snb_restkumak <> 0
                 AND snb_dc <> '1' ", MySqlHelper.EscapeString(Chart & ""))

        Dim dt As DataTable = modCommon.My_SELECT(modCommon.myCon, SqlStr, modCommon.WSREC.DBDir)

        If dt.Rows.Count <> 0 Then
            Return dt.Rows(0)("Chongkumak")
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Takes the most recent snbaseinfo row (highest sinfo_ymd) for the chart and admission date.
    ''' It returns guardian name and phone joined by "/", or "" when no row matches.
    ''' </summary>
    Private Function SMSCheck(Chart As String, ibYmd As String) As String
        Dim SqlStr As String = String.Format(" SELECT sinfo_guardianname, sinfo_guardiantel FROM snbaseinfo
                 WHERE sinfo_chart = '{0}'
                 AND sinfo_ibymd = '{1}' 
                 ORDER BY sinfo_ymd DESC LIMIT 1 ", MySqlHelper.EscapeString(Chart & ""), MySqlHelper.EscapeString(ibYmd & ""))

        Dim dt As DataTable = modCommon.My_SELECT(modCommon.myCon, SqlStr, modCommon.WSREC.DBDir)

        If dt.Rows.Count <> 0 Then
            Return dt.Rows(0)("sinfo_guardianname") & "/" & dt.Rows(0)("sinfo_guardiantel")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds the message body. For the two listed Yoyangno values it uses a fixed template, in
    ''' which "20{1}" turns a MisuGigan such as "YY년 MM월분" into "20YY년 MM월분". Every other site gets
    ''' a template filled from WKSREC(1) trade name and phone.
    ''' </summary>
    Private Function MessageText(ByVal Chart As String, ByVal SuName As String, ByVal Jinchal As String, ByVal Doctor As String, ByVal MisuGigan As String, ByVal MisuKumak As Double,
                                 ByVal QRUrl As String, ByVal MedihomeUrl As String, ByVal TeBool As Boolean) As String

        Dim TextStr As String
        Dim KumakCheong As String = ""

        If WKSREC(1).Yoyangno = "35280263" Or WKSREC(1).Yoyangno = "10021111" Then
            TextStr = "건강하세요~ " & vbCrLf &
                          "예시의원입니다." & vbCrLf &
                          String.Format("{0}님의 20{1} 입원치료비 안내입니다.", SuName, MisuGigan) & vbCrLf &
                          String.Format("*입원치료비: {0}원", Format(MisuKumak, "#,###")) & vbCrLf &
                          "계좌: 농협 000-0000-0000-00" & vbCrLf &
                          "예금주: 홍길동(예시의원)" & vbCrLf &
                          "(입금자 환자분 성함으로 입력)" & vbCrLf &
                          "*납부마감일: 매월 15일" & vbCrLf &
                          "*현금영수증 필요시 입금전 전화부탁드립니다." & vbCrLf &
                          "*온라인 카드결제 바로가기(현대, 하나제외)" & vbCrLf &
                          String.Format("{0}", MedihomeUrl) & vbCrLf &
                          "*간병비는 별도안내입니다." & vbCrLf &
                          "*문의:000-000-0000"
        Else
            TextStr = String.Format("건강하세요~ {0}입니다.", WKSREC(1).SangHo) & vbCrLf &
                      String.Format(" ▶정산금액 : {0} 원", Format(MisuKumak, "#,###")) & vbCrLf &
                      String.Format(" ▶정산기간 : {0}", MisuGigan) & vbCrLf &
                      String.Format(" ▶진료과 및 의사 : {0} {1}", Jinchal, Doctor) & vbCrLf &
                      String.Format(" ▶문의사항 : {0}", WKSREC(1).TelNo) & vbCrLf

            ' The QR link line is added only for a non-empty QR URL. The online payment line
            ' always comes last.
            If QRUrl <> "" Then
                TextStr = TextStr & String.Format(" ▶QR코드 링크 : {0} ", QRUrl) & vbCrLf & vbCrLf
            End If

            TextStr = TextStr & String.Format(" ▶온라인 결제 바로가기 : {0} ", MedihomeUrl)
        End If

        Return TextStr
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Walks every grid row and builds a record only for rows whose C cell is ticked. ReDim
    ''' Preserve to index i makes the array as long as the highest ticked row index plus one, and
    ''' unticked indexes before it keep default values. It returns Nothing when no row is ticked.
    ''' </summary>
    Private Function MidSunapSMSSet() As MidSunap()
        Dim MidSunap() As MidSunap = Nothing
        Dim SqlStr As String
        Dim dt As DataTable
        Dim nowDate As String = Date.Now.ToString("yyyyMMdd")

        With sprSnB.Sheets(0)
            For i As Integer = 0 To .RowCount - 1

                If modComSpread.CellX(sprSnB.Sheets(0), i, "C").Value = True Then
                    ReDim Preserve MidSunap(i)
                    MidSunap(i).Chart = modComSpread.CellX(sprSnB.Sheets(0), i, "차트번호").Tag
                    MidSunap(i).MisuGigan = modComSpread.CellX(sprSnB.Sheets(0), i, "미수기간").Value
                    MidSunap(i).JinryoGigan = modComSpread.CellX(sprSnB.Sheets(0), i, "진료기간").Value
                    MidSunap(i).HPnums = HPNum(modComSpread.CellX(sprSnB.Sheets(0), i, "핸드폰번호").Value)

                    If modComSpread.CellX(sprSnB.Sheets(0), i, "퇴원").Value = "O" Then
                        MidSunap(i).TeBool = True
                    Else
                        MidSunap(i).TeBool = False
                    End If

                    ' A blank phone moves the active cell to that row's phone column. The record
                    ' is still built and handed on to the sender.
                    If MidSunap(i).HPnums = "" Then
                        .SetActiveCell(i, .Columns("핸드폰번호").Index)
                    End If

                    ' Val turns the cell text into a number. A blank cell gives 0, which makes
                    ' MidSunapSMSsend skip the record.
                    MidSunap(i).Auto = Val(modComSpread.CellX(sprSnB.Sheets(0), i, "auto").Value)

                    ' Reloads the amount columns and department code for this batch row, using the
                    ' same exclusions as ListLoad.
                    SqlStr = String.Format("  SELECT snb_suname, snb_chart, snb_jinchal, (snb_chongkumak) as chongkumak,
                              (snb_chungkumak) as chungkumak,
                              (snb_bonkumak) as bonkumak,
                              (snb_restkumak) as snkumak,                              
                              (snb_fymd) as fymd,
                              (snb_lymd) as lymd
                              FROM snbatch 
                              WHERE snb_chart = '{0}'
                              AND snb_auto = {1}
                              AND snb_check <> '2' 
                              AND snb_restkumak <> 0
                              AND snb_dc <> '1' ", MySqlHelper.EscapeString(MidSunap(i).Chart & ""), MidSunap(i).Auto)

                    dt = modCommon.My_SELECT(modCommon.myCon, SqlStr, modCommon.WSREC.DBDir)

                    For Each RowItem As DataRow In dt.Rows

                        MidSunap(i).SuName = RowItem("snb_suname")
                        MidSunap(i).ChongKumak = RowItem("chongkumak")
                        MidSunap(i).ChunguKumak = RowItem("chungkumak")
                        MidSunap(i).BoninKumak = RowItem("bonkumak")
                        MidSunap(i).SunapKumak = RowItem("snkumak")

                        MidSunap(i).DeptCode = RowItem("snb_jinchal")
                        ' The department name is looked up for today's date. DrName and DrCode are
                        ' then read from the record for the JSON below.
                        MidSunap(i).DeptName = jinchalMyungSeek2(MidSunap(i).DeptCode, DateTime.Now.ToString("yyyyMMdd"), MidSunap(i).DrName, "", MidSunap(i).DrCode, "")

                        ' The literal spans two source lines, so the text carries that line break
                        ' and indentation.
                        MidSunap(i).PayAmtInfo = String.Format(" 진료총액(본인부담+청구액+비급여):{0}, 공단부담금(청구금액):{1}, 
                                        본인부담금:{2}, 수납금액:{3} ", MidSunap(i).ChongKumak, MidSunap(i).ChunguKumak, MidSunap(i).BoninKumak, MidSunap(i).SunapKumak)

                        MidSunap(i).custom1 = "I/" & MidSunap(i).Chart & "/" & MidSunap(i).DeptCode & "/" & MidSunap(i).SunapKumak & "/" & MidSunap(i).Auto

                        Dim LinkArgs As New JObject
                        LinkArgs.Add("DEPT_CD", MidSunap(i).DeptCode)
                        LinkArgs.Add("DEPT_NM", MidSunap(i).DeptName)

                        LinkArgs.Add("DR_CD", MidSunap(i).DrCode)
                        LinkArgs.Add("DR_NM", MidSunap(i).DrName)

                        ' TeBool picks the PAY_GB value, discharge payment or interim payment.
                        If MidSunap(i).TeBool = True Then
                            LinkArgs.Add("PAY_GB", "퇴원수납")
                        Else
                            LinkArgs.Add("PAY_GB", "중간결제")
                        End If

                        LinkArgs.Add("PAY_AMT_INFO", MidSunap(i).PayAmtInfo)
                        ' PAY_AMT is the remaining amount snb_restkumak, the same figure shown in
                        ' the 미수금 column.
                        LinkArgs.Add("PAY_AMT", MidSunap(i).SunapKumak)
                        LinkArgs.Add("PAT_ID", MidSunap(i).Chart)
                        LinkArgs.Add("CUSTOM1", MidSunap(i).custom1)

                        MidSunap(i).LinkArgs = LinkArgs.ToString()

                        MidSunap(i).YoyangNo = WKSREC(1).Yoyangno

                        If MidSunap(i).Chart <> "" Then
                            If chkQR.Checked = True Then
                                ' The image name is Yoyangno, chart and today's yyyyMMdd joined
                                ' together. The same name is used for the local BMP, the FTP file
                                ' and the URL, so a repeat on the same day reuses it.
                                Dim qrimgFile As String = WKSREC(1).Yoyangno & MidSunap(i).Chart & nowDate

                                ' SearchFtp returns True when the remote folder answers a listing
                                ' or could be created. Only then is the image generated and
                                ' uploaded.
                                Dim FtpChk As Boolean = SearchFtp(qrimgFile)

                                If FtpChk = True Then
                                    QrCodeMake(MidSunap(i).Chart, nowDate, qrimgFile)

                                End If

                                ' The URL is set whenever chkQR is ticked, whether or not the
                                ' upload ran.
                                MidSunap(i).QRurl = "http://www.qr-image.example/EMR/image/" & String.Format("{0}/{1}.bmp", WKSREC(1).Yoyangno, qrimgFile)
                            End If

                            If MidSunap(i).TeBool = True Then
                                MidSunap(i).SunapGubun = "2"
                            Else
                                MidSunap(i).SunapGubun = "1"
                            End If

                        End If
                    Next

                    dt = Nothing
                    SqlStr = Nothing

                End If
            Next
        End With

        Return MidSunap
    End Function

    ''' <summary>
    ''' A Nothing array sends nothing. Each record with Auto above 0 goes to the external
    ''' MHMiddleSunapSMS call together with its fields. The send counter is raised right after that
    ''' call returns.
    ''' </summary>
    Private Sub MidSunapSMSsend(ByVal MidSunap() As MidSunap)
        If MidSunap Is Nothing Then Exit Sub

        For i As Integer = 0 To MidSunap.Count - 1
            If MidSunap(i).Auto > 0 Then
                modCommon.Ref.PelnodexEMRJupsu.MHMiddleSunapSMS("MHMidSunapSMSsend", MidSunap(i).Chart, MidSunap(i).SuName, MidSunap(i).YoyangNo, MidSunap(i).LinkArgs, MidSunap(i).SunapGubun, MidSunap(i).DeptCode, MidSunap(i).DrName, MidSunap(i).MisuGigan, MidSunap(i).SunapKumak, MidSunap(i).QRurl, MidSunap(i).HPnums, MidSunap(i).Auto)
                SendCountAdd(MidSunap(i).Auto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the records from the ticked rows, sends them, and reloads the list with whichever
    ''' filter option is ticked. If none of the three is ticked, the grid is not reloaded.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Dim Month As String
        Dim SunapDay As String

        Dim MidSunap() As MidSunap = MidSunapSMSSet()

        MidSunapSMSsend(MidSunap)

        If chkAll.Checked = True Then
            ListLoad()
        ElseIf chkMonth.Checked = True Then
            Month = cmbSnMonth.Text
            ListLoad(Month)
        ElseIf chkDay.Checked = True Then
            SunapDay = cmbSnDay.Text
            ListLoad(, SunapDay)
        End If
    End Sub

    ''' <summary>
    ''' Reads the counter and converts it with Val, so empty or non-numeric text counts as 0. It
    ''' adds 1 and writes the result back as text: '2' becomes '3' and '' becomes '1'.
    ''' </summary>
    Private Sub SendCountAdd(ByVal Auto As Integer)
        Dim SqlStr As String
        Dim dt As DataTable

        SqlStr = String.Format(" SELECT snb_etc3 FROM snbatch WHERE snb_auto = {0}", Auto)
        dt = modCommon.My_SELECT(modCommon.myCon, SqlStr, modCommon.WSREC.DBDir)

        Dim Etc3 As Integer

        If dt.Rows.Count = 0 Then
            Etc3 = 1
        Else
            Etc3 = CInt(Val(dt.Rows(0)("snb_etc3")))
            Etc3 = Etc3 + 1
        End If

        SqlStr = String.Format(" UPDATE snbatch SET snb_etc3 = '{0}' WHERE snb_auto = {1} ", Etc3, Auto)
        modCommon.My_EXECUTE(modCommon.myCon, SqlStr, modCommon.WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Queues one brsmslist row with sms_saup '01', sms_reserve '1' and both stage flags 'N',
    ''' stamped with the current yyyyMMddHHmmss. SMSSendData then picks the row up as pending.
    ''' </summary>
    Private Sub SendSMS(ByVal TextStr As String, ByVal Chart As String, ByVal SuName As String, ByVal HPnums As String)
        Dim SqlStr As String

        SqlStr = String.Format(" INSERT INTO brsmslist (
                 sms_auto, sms_saup, sms_num, sms_jogun, sms_jogun1, sms_sendymd, sms_reserve,
                 sms_chart, sms_name, sms_hptel, sms_dup, sms_msg, sms_regymd, sms_sender, sms_sendtel, sms_click, sms_center) 
                 VALUES (
                 '', '01', '1', '', '', '{0}', '1', 
                 '{1}', '{2}', '{3}', '1', '{4}', '{5}', '{6}', '{7}', 'N', 'N' )",
                Format(Now, "yyyyMMddHHmmss"), MySqlHelper.EscapeString(Chart & ""), MySqlHelper.EscapeString(SuName & ""), MySqlHelper.EscapeString(HPnums & ""), MySqlHelper.EscapeString(TextStr & ""), Format(Now, "yyyyMMddHHmmss"), MySqlHelper.EscapeString(WKSREC(1).SangHo & ""), MySqlHelper.EscapeString(WKSREC(1).TelNo & ""))

        modCommon.My_EXECUTE(modCommon.myCon, SqlStr, modCommon.WSREC.DBDir)

        ' The flush processes every pending brsmslist row, not only the one just inserted.
        SMSSendData()
    End Sub

    ''' <summary>
    ''' Opens a MySQL connection to the relay server and a SQL Server connection, then pushes each
    ''' pending brsmslist row through SMSSend_Click and SMSSend_Center. Each success is recorded in
    ''' its own flag, so a stage that failed is retried on a later call.
    ''' </summary>
    Private Sub SMSSendData()
        Dim svCon As New MySql.Data.MySqlClient.MySqlConnection
        Dim msCon As New SqlClient.SqlConnection

        Dim SqlStr As String
        Dim dt As DataTable
        Dim OrgAuto As Double

        ' Setup222 must hold at least two comma-separated values, which are passed to
        ' MSSQLConnection2. With fewer, a message is shown and nothing is sent.
        Dim SMSSvr As String() = Split(modCommon.WSREC.Setup222, ",")

        If UBound(SMSSvr) < 1 Then
            Msg("SMS관련 설정(ServerSetup 159번)을 확인하세요", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim Setup220 As String = SMSSvr(0)
        Dim Setup221 As String = SMSSvr(1)

        ' Both connections must open. On failure, any open connection is closed and the method
        ' exits, leaving the rows pending.
        If Server2Con(svCon) = False Then
            svCon = Nothing
            Exit Sub
        End If

        If modCommon.MSSQLConnection2(msCon, modCommon.WSREC.Setup220, Trim(modCommon.WSREC.Setup221), Setup220, Setup221) = False Then
            msCon = Nothing
            If svCon.State = ConnectionState.Open Then svCon.Close()
            svCon = Nothing
            Exit Sub
        End If

        ' Makes sure brsmslist exists before it is queried.
        Call modCommon.TableExist(modCommon.myCon, "", modCommon.WSREC.DBDir, "brsmslist", True)

        ' A row counts as pending while either flag is 'N', so a row whose first stage succeeded
        ' but second did not is picked up again.
        SqlStr = " SELECT * FROM brsmslist "
        SqlStr = SqlStr & vbLf & " WHERE sms_click ='N' "
        SqlStr = SqlStr & vbLf & " OR sms_center ='N' "

        dt = modCommon.My_SELECT(modCommon.myCon, SqlStr, "")

        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                OrgAuto = dr("sms_auto")
                ' The SQL Server stage is tried only after the MySQL stage returns True in the
                ' same pass. SMSSend_Click also returns True without inserting when sms_click is
                ' already 'Y', so rows pending only at the second stage still reach it.
                If SMSSend_Click(dr, svCon) = True Then
                    '변경

                    SqlStr = "UPDATE brsmslist SET "
                    SqlStr = SqlStr & vbCrLf & " sms_click ='Y' "
                    SqlStr = SqlStr & vbCrLf & " WHERE sms_auto = " & OrgAuto & " "
                    modCommon.My_EXECUTE(modCommon.myCon, SqlStr, "")


                    If SMSSend_Center(dr, msCon) = True Then
                        '변경 
                        SqlStr = "UPDATE brsmslist SET "
                        SqlStr = SqlStr & vbCrLf & " sms_center ='Y' "
                        SqlStr = SqlStr & vbCrLf & " WHERE sms_auto = " & OrgAuto & " "
                        modCommon.My_EXECUTE(modCommon.myCon, SqlStr, "")
                    End If

                End If
            Next
        End If

        dt = Nothing

        If msCon.State = ConnectionState.Open Then msCon.Close()
        msCon = Nothing

        If svCon.State = ConnectionState.Open Then svCon.Close()
        svCon = Nothing

    End Sub

    ''' <summary>
    ''' Builds the connection string from fixed server settings and the password read from client
    ''' setup, then opens the caller's connection. Any exception while building or opening the
    ''' string returns False.
    ''' </summary>
    Private Function Server2Con(ByRef sCon As MySqlConnection) As Boolean
        Dim _Port As String = "3108"
        Dim _UID As String = "root"
        Dim _Pwd As String = modCommon.clientSetupRead("메디홈", "DBPassword")
        Dim _IP As String = "203.0.113.10"

        Dim SvrConStr As String
        Try
            SvrConStr = "SERVER=" & _IP & ";"
            SvrConStr += "PORT=" & _Port & ";"
            SvrConStr += "UID=" & _UID & ";"
            SvrConStr += "PWD=" & _Pwd & ";"
            SvrConStr += "ALLOW USER VARIABLES=TRUE;"
            'MySQL 연동
            sCon.ConnectionString = SvrConStr
            sCon.Open()
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' On Error GoTo turns any runtime error into a False result. Only rows whose trimmed sms_click
    ''' is "N" (any case) are written; other rows return True without an insert.
    ''' </summary>
    Private Function SMSSend_Click(dR As DataRow, svCon As MySql.Data.MySqlClient.MySqlConnection) As Boolean
        'svCon - MySQL
        On Error GoTo L0
        Dim SqlStr As String

        SMSSend_Click = True

        Dim backCallNo As String
        Dim SaupNo As String


        ' The callback number is the text of Setup219 from its fifth character onward.
        backCallNo = Mid(WSREC.Setup219, 5)

        If UCase(Trim(dR("sms_click") & "")) = "N" Then
            '변경
            SaupNo = dR("sms_saup")


            ' A non-numeric sms_saup falls back to "01", and Val of it selects which WKSREC entry
            ' supplies the business fields.
            If IsNumeric(SaupNo) = False Then SaupNo = "01"


            With WKSREC(Val(SaupNo))

                ' REPLACE INTO writes the row into smslist with the business details from WKSREC.
                ' Text values pass through GetStr, sms_dup is inserted unquoted, and the
                ' registration time comes from the server clock.
                SqlStr = String.Format(" REPLACE INTO smslist ( sms_saupno, sms_daepyo, sms_sangho, sms_yoyangno, sms_branchno,
                    sms_sendymd, sms_reserve, sms_chart, sms_name, sms_hptel, sms_dup, sms_msg, 
                    sms_regymd, sms_sender, sms_sendtel )
                    VALUES( '{0}' ,'{1}' ,'{2}' ,
                    '{3}' , '{4}' , '{5}'  , '{6}' ,
                    '{7}' , '{8}' , '{9}', {10}, '{11}' ,
                    DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '{12}' , '{13}') ",
                        .SaupNo, .Daepyo, .SangHo, .Yoyangno, backCallNo,
                        GetStr(dR("sms_sendymd") & "", 0),
                        GetStr(dR("sms_reserve") & "", 0),
                        Trim(dR("sms_chart") & ""),
                        GetStr(dR("sms_name") & "", 0),
                        GetStr(dR("sms_hptel") & "", 0),
                        dR("sms_dup"),
                        GetStr(dR("sms_msg") & "", 0),
                        GetStr(dR("sms_sender") & "", 0),
                        GetStr(dR("sms_sendtel") & "", 0)
                        )

                My_EXECUTE(svCon, SqlStr)
            End With

        End If

        Exit Function
L0:
        SMSSend_Click = False
    End Function

    ''' <summary>
    ''' Writes one pending row to a SQL Server message table. On Error GoTo turns any runtime error
    ''' into False, and rows whose sms_center is not "N" return True untouched.
    ''' </summary>
    Private Function SMSSend_Center(dR As DataRow, msCon As SqlClient.SqlConnection) As Boolean
        Dim SqlStr As String
        Dim backCallNo As String
        Dim MsgType As String = ""


        On Error GoTo L0

        SMSSend_Center = True


        If dR("sms_center") = "N" Then

            ' sms_reserve "1" gives MsgType "N", "2" gives "Y", and any other value leaves it "".
            If dR("sms_reserve") = "1" Then
                MsgType = "N"
            ElseIf dR("sms_reserve") = "2" Then
                MsgType = "Y"

            End If

            Dim MSG222() As String
            ' Setup219 is split on commas and its third element is the callback number. With fewer
            ' than three elements, the method exits with the True set above and inserts nothing.
            MSG222 = Split(WSREC.Setup219, ",")


            If UBound(MSG222) < 2 Then
                Exit Function

            End If

            backCallNo = MSG222(2)

            ' A message whose HLen exceeds 90 goes to MMS_MSG; shorter ones go to SC_TRAN.
            If HLen(Trim(dR("sms_msg") & "")) > 90 Then
                ' Column mapping: SUBJECT and MSG both hold the message; PHONE and CALLBACK hold
                ' the recipient and sender numbers without dashes; STATUS is '0'. The id column
                ' gets the callback number, etc1 gets MsgType and etc2 gets the name.
                SqlStr = " INSERT INTO MMS_MSG (SUBJECT,PHONE,CALLBACK,STATUS,REQDATE,MSG,FILE_CNT,FILE_PATH1, EXPIRETIME, id, etc1, etc2) "
                SqlStr = SqlStr & String.Format(" VALUES ('{0}',  '{1}', ",
GetStr(Trim(dR("sms_msg") & ""), 0),
GetStr(Replace(dR("sms_hptel") & "", "-", ""), 0))
                SqlStr = SqlStr & String.Format(" '{0}', ", GetStr(Replace(dR("sms_sendtel") & "", "-", ""), 0))
                SqlStr = SqlStr & " '0', "

                If Trim(dR("sms_reserve") & "") = "1" Then
                    SqlStr = SqlStr & "  GetDate(), "
                Else
                    ' Format inserts separators into the 14-digit stamp, so "12345678901234"
                    ' becomes "1234-56-78 90:12:34", which CONVERT style 21 reads as a datetime.
                    ' Reserve "1" uses the server time instead.
                    SqlStr = SqlStr & String.Format(" CONVERT(datetime, '{0}', 21), ", Format(Val(Trim(dR("sms_sendymd"))), "0000-00-00 00:00:00"))
                End If
                SqlStr = SqlStr & String.Format(" '{0}', ", GetStr(dR("sms_msg") & "", 0))
                SqlStr = SqlStr & " 0, "
                SqlStr = SqlStr & " null, "
                SqlStr = SqlStr & " '43200', "
                SqlStr = SqlStr & String.Format(" '{0}', ", backCallNo)
                SqlStr = SqlStr & String.Format(" '{0}', ", MsgType)
                SqlStr = SqlStr & String.Format(" '{0}' ); ", GetStr(dR("sms_name") & "", 0))
                MSSQL_EXECUTE(msCon, SqlStr)
            Else
                ' Values map to TR_SENDDATE (always from sms_sendymd), TR_ID (the callback
                ' number), TR_SENDSTAT and TR_MSGTYPE ('0'), TR_PHONE and TR_CALLBACK (digits
                ' only), TR_MSG, TR_ETC1 (MsgType) and TR_ETC2 (the name).
                SqlStr = "INSERT INTO SC_TRAN (TR_SENDDATE, TR_ID, TR_SENDSTAT, TR_MSGTYPE,TR_PHONE, TR_CALLBACK ,TR_MSG, TR_ETC1, TR_ETC2) VALUES "
                SqlStr = SqlStr & String.Format("('{0}', ",
Format(Val(dR("sms_sendymd")), "0000-00-00 00:00:00")
)
                SqlStr = SqlStr & String.Format(" '{0}',", backCallNo)
                SqlStr = SqlStr & " '0',"
                SqlStr = SqlStr & " '0',"

                SqlStr = SqlStr & String.Format(" '{0}',", GetStr(Replace(dR("sms_hptel") & "", "-", ""), 0))
                SqlStr = SqlStr & String.Format(" '{0}',", GetStr(Replace(dR("sms_sendtel") & "", "-", ""), 0))
                SqlStr = SqlStr & String.Format(" '{0}', ", GetStr(dR("sms_msg") & "", 0))
                SqlStr = SqlStr & String.Format(" '{0}', ", GetStr(MsgType, 0))
                SqlStr = SqlStr & String.Format(" '{0}' );", GetStr(dR("sms_name") & "", 0))
                MSSQL_EXECUTE(msCon, SqlStr)
            End If


        End If
        Exit Function
L0:
        SMSSend_Center = False
    End Function

    ''' <summary> The MediHome FTP account: FTPUser and FTPPassword of [메디홈] in clientsetup.ini. </summary>
    Private ReadOnly Property FtpCredential As NetworkCredential
        Get
            ' Each read builds a new NetworkCredential, reading both setup values again.
            Return New NetworkCredential(modCommon.clientSetupRead("메디홈", "FTPUser"), modCommon.clientSetupRead("메디홈", "FTPPassword"))
        End Get
    End Property

    ''' <summary>
    ''' Checks the site's image folder with NLST. If that succeeds, a LIST request with a one-second
    ''' timeout and no keep-alive must also succeed for the method to return True.
    ''' </summary>
    Private Function SearchFtp(ByVal ImgFileName As String) As Boolean
        Dim ftpDirUri As String
        Dim ftpDelReq As FtpWebRequest
        Dim ftpDirReq As FtpWebRequest

        ftpDirUri = "ftp://" & modCommon.clientSetupRead("메디홈", "FTP") & "/cs2002/EMR/image/" & String.Format("{0}", WKSREC(1).Yoyangno)

        ftpDirReq = DirectCast(WebRequest.Create(ftpDirUri), FtpWebRequest)

        ftpDirReq.Credentials = FtpCredential
        ftpDirReq.Method = "NLST"

        Try

            Using response As FtpWebResponse = DirectCast(DirectCast(ftpDirReq, FtpWebRequest).GetResponse, FtpWebResponse)
                response.Close()

            End Using

            Try

                Dim Fullftp As String = ftpDirUri

                ftpDelReq = DirectCast(WebRequest.Create(Fullftp), FtpWebRequest)

                ftpDelReq.Credentials = FtpCredential

                ftpDelReq.Method = "LIST"
                ftpDelReq.Timeout = 1000
                ftpDelReq.KeepAlive = False

                Using response As FtpWebResponse = DirectCast(DirectCast(ftpDelReq, FtpWebRequest).GetResponse, FtpWebResponse)
                    response.Close()

                End Using

                Return True

            Catch ex As Exception
                Return False
            End Try


        Catch ex As Exception

            ' An NLST failure is treated as a missing folder. MKD then tries to create it,
            ' returning True if that works and False otherwise.
            Try

                Dim Fullftp As String = ftpDirUri

                ftpDelReq = DirectCast(WebRequest.Create(Fullftp), FtpWebRequest)

                ftpDelReq.Credentials = FtpCredential

                ftpDelReq.Method = "MKD"


                Using response As FtpWebResponse = DirectCast(DirectCast(ftpDelReq, FtpWebRequest).GetResponse, FtpWebResponse)
                    response.Close()

                End Using

                Return True

            Catch ex2 As Exception

                Return False


            End Try

        End Try

    End Function

    Private Sub QrCodeMake(ByVal Chart As String, ByVal Ymd As String, ByVal imgFileName As String)
        Dim EnCoder As QRCodeEncoder = New QRCodeEncoder

        ' Numeric encoding mode covers digits only, and the encoded text is the chart followed by
        ' the date.
        EnCoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.NUMERIC
        EnCoder.QRCodeScale = Convert.ToInt16(5)
        EnCoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L

        Dim InputData As String = Chart & Ymd

        Dim EnCodeImg As Image = Nothing

        EnCodeImg = EnCoder.Encode(InputData)

        Dim path As String = BasePath & "\QRcodeImg"

        If Directory.Exists(path) = False Then
            Directory.CreateDirectory(path)
        End If

        ' The code is scaled to 200×200 and drawn at (15,15) on a white 230×230 canvas, leaving a
        ' 15-pixel border on each side (15 + 200 + 15 = 230).
        Dim Renwithtext As Bitmap = New Bitmap(EnCodeImg, New Size(200, 200))
        Dim newImage As Bitmap = New Bitmap(230, 230)
        Dim newGraphic As Graphics = Graphics.FromImage(newImage)

        newGraphic.Clear(Color.White)
        newGraphic.DrawImage(Renwithtext, New Point(15, 15))

        Dim rect As Rectangle = New Rectangle(0, 0, newImage.Width, newImage.Height)
        ' The padded image is cloned to 1 bit per pixel before it is saved as a BMP.
        Dim newImage2 As Object = newImage.Clone(rect, Imaging.PixelFormat.Format1bppIndexed)

        newImage2.Save(path & String.Format("\{0}.bmp", imgFileName), Imaging.ImageFormat.Bmp)

        newGraphic.Dispose()
        newImage2.Dispose()
        newImage.Dispose()
        Renwithtext.Dispose()
        EnCodeImg.Dispose()

        ' The upload reads the saved local file. The whole QRcodeImg folder, including any other
        ' files in it, is then deleted recursively.
        FtpUpload(imgFileName)

        Dim di As DirectoryInfo = New DirectoryInfo(path)
        di.Delete(True)

    End Sub
    ''' <summary>
    ''' Sends MKD for the site's image folder and ignores any error, such as the folder already
    ''' existing. It then uploads the local BMP with the same credentials.
    ''' </summary>
    Private Sub FtpUpload(ByVal imgFile As String)

        Dim ftpDirUri As String
        Dim ftpDelReq As FtpWebRequest
        Dim ftpDirReq As FtpWebRequest

        ftpDirUri = "ftp://" & modCommon.clientSetupRead("메디홈", "FTP") & "/cs2002/EMR/image/" & String.Format("{0}", WKSREC(1).Yoyangno)

        ftpDirReq = DirectCast(WebRequest.Create(ftpDirUri), FtpWebRequest)

        ftpDirReq.Credentials = FtpCredential
        ftpDirReq.Method = "NLST"

        Dim uploadPath As String

        Try
            ' ftpDelReq is the same request object as ftpDirReq, so its NLST method is replaced by
            ' MKD before the only request is sent.
            ftpDelReq = ftpDirReq
            ftpDelReq.Method = "MKD"

            Using response As FtpWebResponse = DirectCast(DirectCast(ftpDelReq, FtpWebRequest).GetResponse, FtpWebResponse)
                response.Close()

            End Using
        Catch ex As Exception

        End Try

        '파일업로드 시작
        uploadPath = BasePath & "\QRcodeImg\" & imgFile & ".bmp"

        With FtpCredential
            My.Computer.Network.UploadFile(uploadPath, ftpDirUri & String.Format("\{0}.bmp", imgFile), .UserName, .Password)
        End With

    End Sub

    Private Sub sprSnB_CellClick(sender As Object, e As CellClickEventArgs) Handles sprSnB.CellClick
        modComSpread.SpreadSort(sender, e)

        ' A left click on the C column header toggles the tick boxes of all rows.
        If e.Button = MouseButtons.Left And e.ColumnHeader Then

            With sprSnB.Sheets(0)
                If e.Column = .Columns("C").Index Then

                    Dim n As Integer

                    For i As Integer = 0 To .RowCount - 1
                        If .Cells(i, .Columns("C").Index).Value = False Then
                            n = n + 1
                        End If
                    Next

                    ' n counts unticked rows. If some but not all are unticked, all become ticked;
                    ' if none are unticked, all are cleared; if all are unticked, all are ticked.
                    ' For example, 5 rows with 2 unticked become all ticked, and a second click
                    ' clears them.
                    If n > 0 And n <> .RowCount Then
                        For i As Integer = 0 To .RowCount - 1
                            If .Cells(i, .Columns("C").Index).Value = False Then
                                .Cells(i, .Columns("C").Index).Value = True
                            End If
                        Next
                    ElseIf n = 0 Then
                        For i As Integer = 0 To .RowCount - 1
                            .Cells(i, .Columns("C").Index).Value = False
                        Next
                    ElseIf n = .RowCount Then
                        For i As Integer = 0 To .RowCount - 1
                            .Cells(i, .Columns("C").Index).Value = True
                        Next
                    End If

                End If
            End With
        End If

        SetActiveCell_RClick(sender, e)


        ' A right click on a column header sorts that column ascending and opens the search for
        ' it.
        If e.Button = MouseButtons.Right Then
            If e.ColumnHeader = True Then
                With sprSnB.Sheets(0)
                    .SortRows(e.Column, True, False)
                    modCommon.SprSearchShow(sprSnB, sprSnB.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Text)
                End With
            Else

            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' Removes only - / . * _ and + characters; spaces and other characters stay. For example,
    ''' "123-4567.8901" becomes "12345678901".
    ''' </summary>
    Private Function HPNum(ByVal Hp As String) As String
        Hp = Replace(Hp, "-", "")
        Hp = Replace(Hp, "/", "")
        Hp = Replace(Hp, ".", "")
        Hp = Replace(Hp, "*", "")
        Hp = Replace(Hp, "_", "")
        Hp = Replace(Hp, "+", "")

        Return Hp
    End Function

    ''' <summary>
    ''' Ten digits are grouped 3-3-4 and eleven 3-4-4, so "12345678901" becomes "123-4567-8901". Any
    ''' other length is returned unchanged.
    ''' </summary>
    Private Function HpNumShow(ByVal Hp As String) As String
        Dim HpStr As String

        If Len(Hp) = 10 Then
            HpStr = Strings.Left(Hp, 3) & "-" & Mid(Hp, 4, 3) & "-" & Mid(Hp, 7)
        ElseIf Len(Hp) = 11 Then
            HpStr = Strings.Left(Hp, 3) & "-" & Mid(Hp, 4, 4) & "-" & Mid(Hp, 8)
        Else
            Return Hp
        End If

        Return HpStr
    End Function

    ''' <summary>
    ''' Reloads using only the month text, so no day filter applies.
    ''' </summary>
    Private Sub cmbSnMonth_TextChanged(sender As Object, e As EventArgs) Handles cmbSnMonth.TextChanged
        ListLoad(cmbSnMonth.Text)
    End Sub

    ''' <summary>
    ''' Clears and disables both combo boxes, then loads every open row.
    ''' </summary>
    Private Sub chkAll_Click(sender As Object, e As EventArgs) Handles chkAll.Click
        cmbSnDay.Text = ""
        cmbSnDay.Enabled = False
        cmbSnMonth.Text = ""
        cmbSnMonth.Enabled = False

        Call ListLoad()
    End Sub

    ''' <summary>
    ''' Enables only the month box, sets it to the current month and filters by it.
    ''' </summary>
    Private Sub chkMonth_Click(sender As Object, e As EventArgs) Handles chkMonth.Click
        Dim Month As String

        cmbSnDay.Text = ""
        cmbSnDay.Enabled = False
        cmbSnMonth.Enabled = True
        cmbSnMonth.Text = DateTime.Now.Month

        Month = cmbSnMonth.Text

        Call ListLoad(Month)
    End Sub

    ''' <summary>
    ''' Enables only the day box, sets it to today's day and filters by it.
    ''' </summary>
    Private Sub chkDay_Click(sender As Object, e As EventArgs) Handles chkDay.Click
        Dim SunapDay As String

        cmbSnMonth.Text = ""
        cmbSnMonth.Enabled = False
        cmbSnDay.Enabled = True
        cmbSnDay.Text = DateTime.Now.Day

        SunapDay = cmbSnDay.Text

        Call ListLoad(, SunapDay)
    End Sub

    ''' <summary>
    ''' Reloads with the active filter option so the unsent-only restriction takes effect at once.
    ''' Unlike the option click handlers, the month or day keeps its current text.
    ''' </summary>
    Private Sub chkSendSu_CheckedChanged(sender As Object, e As EventArgs) Handles chkSendYN.CheckedChanged
        If chkAll.Checked = True Then
            cmbSnDay.Text = ""
            cmbSnDay.Enabled = False
            cmbSnMonth.Text = ""
            cmbSnMonth.Enabled = False

            Call ListLoad()
        Else
            If chkMonth.Checked = True Then
                cmbSnDay.Text = ""
                cmbSnDay.Enabled = False
                cmbSnMonth.Enabled = True

                Dim Month As String = cmbSnMonth.Text

                Call ListLoad(Month)
            ElseIf chkDay.Checked = True Then
                cmbSnMonth.Text = ""
                cmbSnMonth.Enabled = False
                cmbSnDay.Enabled = True

                Dim SunapDay As String = cmbSnDay.Text

                Call ListLoad(, SunapDay)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads using only the day text, so no month filter applies.
    ''' </summary>
    Private Sub cmbSnDay_TextChanged(sender As Object, e As EventArgs) Handles cmbSnDay.TextChanged
        cmbSnDay.Enabled = True

        Dim SunapDay As String = cmbSnDay.Text

        Call ListLoad(, SunapDay)
    End Sub

    ''' <summary>
    ''' Same reload logic as the chkSendYN handler, driven by whichever filter option is ticked.
    ''' </summary>
    Private Sub chkTe_CheckedChanged(sender As Object, e As EventArgs)
        If chkAll.Checked = True Then
            cmbSnDay.Text = ""
            cmbSnDay.Enabled = False
            cmbSnMonth.Text = ""
            cmbSnMonth.Enabled = False

            Call ListLoad()
        Else
            If chkMonth.Checked = True Then
                cmbSnDay.Text = ""
                cmbSnDay.Enabled = False
                cmbSnMonth.Enabled = True

                Dim Month As String = cmbSnMonth.Text

                Call ListLoad(Month)
            ElseIf chkDay.Checked = True Then
                cmbSnMonth.Text = ""
                cmbSnMonth.Enabled = False
                cmbSnDay.Enabled = True

                Dim SunapDay As String = cmbSnDay.Text

                Call ListLoad(, SunapDay)
            End If
        End If
    End Sub
End Class

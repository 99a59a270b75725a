Imports Dapper
Imports MySql.Data.MySqlClient
Imports Terminal

''' <summary> 현금영수증 승인/취소 (단말기) 와 카드·현금영수증 내역 조회 </summary>
Public Class clsCashAuth

    ''' <summary> KOCES 현금영수증: mode "1" 승인, "2" 취소 </summary>
    Public Function KOCESCashAuthCancel(ByVal mode As String, ByVal Saup As String, ByVal Jumin As String, ByVal Kumak As Object,
                                        ByVal Vat As Object, ByVal svcKumak As Object, ByRef AuthNum As String, ByRef Okymd As String,
                                        ByRef ResCode As String, ByVal cashYongGubun As String, ByVal spinYn As String,
                                        Optional ByVal NotMsg As Boolean = False, Optional ByVal prevAuthNum As String = "",
                                        Optional ByVal prevOkymd As String = "", Optional ByVal cancelReason As String = "",
                                        Optional ByRef errMsg As String = "") As Boolean
        ' After trimming, mode "1" approves and any other value cancels; only the amount and the
        ' earlier approval number reach the terminal, not the identity, VAT, usage or reason
        ' arguments.
        Return cashRequest(Trim(mode) = "1", Kumak, prevAuthNum, AuthNum, Okymd, ResCode, errMsg)
    End Function

    ''' <summary> 이티인티 현금영수증 취소 </summary>
    Public Function ITInTCashCancel(ByVal Saup As String, ByVal Number As String, ByVal Jumin As String, ByVal Kumak As Object,
                                    ByVal Cancel As Object, ByVal Vat As Object, ByVal svcKumak As Object, ByRef AuthNum As String,
                                    ByRef Okymd As String, ByRef ResCode As String, ByVal cashYongGubun As String, ByVal spinYn As String,
                                    ByVal prevAuthNum As String, ByVal prevOkymd As String, ByVal NotMsg As Boolean,
                                    ByVal cancelReason As String, ByRef errMsg As String) As Boolean
        ' This always sends a cancel, using Kumak and the earlier approval number.
        Return cashRequest(False, Kumak, prevAuthNum, AuthNum, Okymd, ResCode, errMsg)
    End Function

    ''' <summary> NP 현금영수증: code "3" 승인, "4" 취소. outData = "결과|승인번호|승인일자" </summary>
    Public Function NPCashAuthCancel(ByVal Saup As String, ByVal code As String, ByVal Kumak As Object, ByVal Vat As Object,
                                     ByVal svcKumak As Object, ByVal sinbunNum As String, ByVal cashYongGubun As String,
                                     ByRef AuthNum As String, ByRef Okymd As String, ByRef errMsg As String,
                                     ByRef outData As String, ByVal prevAuthNum As String) As Boolean
        Dim resCode As String = ""
        ' Code "3" approves and any other code cancels; on failure outData keeps its incoming
        ' value and errMsg holds the terminal's message.
        If Not cashRequest(Trim(code) = "3", Kumak, prevAuthNum, AuthNum, Okymd, resCode, errMsg) Then Return False
        ' resCode is always "0000" at this point, because cashRequest returns True only after
        ' setting it.
        outData = resCode & "|" & AuthNum & "|" & Okymd
        Return True
    End Function

    ''' <summary>
    ''' Shared by all three cash methods: it turns the terminal's Boolean into ResCode "0000" or
    ''' "9999" and derives Okymd from the approval time.
    ''' </summary>
    Private Function cashRequest(approve As Boolean, Kumak As Object, prevAuthNum As String, ByRef AuthNum As String,
                                 ByRef Okymd As String, ByRef ResCode As String, ByRef errMsg As String) As Boolean
        Dim authTime As String = ""
        ' AuthNum and errMsg are filled by the terminal call itself, so they keep whatever it
        ' wrote on failure, while Okymd is left untouched.
        If Not VanTerminal.Request(approve, Val(Kumak), prevAuthNum, AuthNum, authTime, errMsg) Then
            ResCode = "9999"
            Return False
        End If
        ResCode = "0000"
        ' Left keeps the first eight characters of the approval time; a shorter time is kept
        ' whole.
        Okymd = Left(authTime, 8)
        Return True
    End Function

    ''' <summary> 카드 / 현금영수증 내역 조회 화면 </summary>
    Public Sub CashList(ByVal usrR As Object)
        ' The form is built in code and opened with Show rather than ShowDialog, so CashList
        ' returns at once while the window stays open.
        Dim frm As New Form With {.Text = "카드 / 현금영수증 내역", .Size = New Size(1000, 600), .StartPosition = FormStartPosition.CenterScreen}
        Dim dtp1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Location = New Point(10, 10), .Width = 110}
        Dim dtp2 As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Location = New Point(130, 10), .Width = 110}
        Dim btnSearch As New Button With {.Text = "조회", .Location = New Point(250, 8)}
        Dim grd As New DataGridView With {.Name = "grdList", .Location = New Point(10, 40), .Size = New Size(965, 510),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right,
            .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False}
        ' Each search reloads the grid from both pickers as yyyyMMdd; BETWEEN includes both ends,
        ' and a start later than the end matches no rows.
        AddHandler btnSearch.Click, Sub() grd.DataSource = listLoad(Format(dtp1.Value, "yyyyMMdd"), Format(dtp2.Value, "yyyyMMdd"))
        frm.Controls.AddRange(New Control() {dtp1, dtp2, btnSearch, grd})
        ' The first load uses today's date for both bounds.
        grd.DataSource = listLoad(Format(Now, "yyyyMMdd"), Format(Now, "yyyyMMdd"))
        frm.Show()
    End Sub

    Private Function listLoad(Symd As String, Eymd As String) As DataTable
        ' The database name from the shared settings prefixes both the card and cash tables.
        Dim db As String = pelnodexModCommon.modCommon.WSREC.DBDir
        Dim sql As String = ""
        sql &= " SELECT '카드' AS 구분, ca_ymd AS 일자, ca_chart AS 차트, ca_suname AS 성명, ca_amount AS 금액, ca_authnum AS 승인번호,"
        sql &= "        ca_authdate AS 승인일시, ca_cancel AS 취소, ca_username AS 사용자"
        sql &= " FROM " & db & ".card WHERE ca_ymd BETWEEN @Symd AND @Eymd"
        sql &= " UNION ALL"
        ' A UNION takes its column names from the first SELECT, so this list must keep the same
        ' nine columns in the same order.
        sql &= " SELECT '현금영수증', ca_ymd, ca_chart, ca_suname, ca_kumak, ca_authnum, ca_okymd, ca_cancel, ca_username"
        ' Only cash rows whose ca_gubun is '0' are listed.
        sql &= " FROM " & db & ".cash WHERE ca_gubun = '0' AND ca_ymd BETWEEN @Symd AND @Eymd"
        ' This ORDER BY sorts the combined result, not just the cash rows.
        sql &= " ORDER BY 일자, 차트"
        Dim dt As New DataTable
        ' Dapper binds the anonymous object's Symd and Eymd properties to @Symd and @Eymd, and
        ' DataTable.Load reads the reader through to the end.
        dt.Load(pelnodexModCommon.modCommon.myCon.ExecuteReader(sql, New With {Symd, Eymd}))
        Return dt
    End Function
End Class

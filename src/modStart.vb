' The start: what the hospital program does before it opens these screens. Culture ko-KR, the connection
' from priveVik.ini beside the exe, the settings records, the user signed in, the host's globals set, then
' the screen named on the command line:
'   priveVik.exe --user ID                         입원환자수납 (frmPaymentBatchWork)
'   priveVik.exe --user ID trust CHART IBYMD YMD   위탁진료 (frmTrustTreatment)
'   priveVik.exe --user ID receipt CHART YMD       영수증 (frmYongsu)
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

Module modStart

    ' priveVik.ini: Key=Value lines; what it leaves out is this machine's database.
    Function ConnectionString() As String
        Dim cfg As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"Server", "127.0.0.1"}, {"Port", "3306"}, {"Database", "cs2002"}, {"User", "privevik"}, {"Password", "privevik"}}
        Dim path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "priveVik.ini")
        If IO.File.Exists(path) Then
            For Each line As String In IO.File.ReadAllLines(path)
                Dim p As Integer = line.IndexOf("="c)
                If p > 0 AndAlso Not line.TrimStart.StartsWith(";") Then cfg(Trim(line.Substring(0, p))) = Trim(line.Substring(p + 1))
            Next
        End If
        Return "Server=" & cfg("Server") & ";Port=" & cfg("Port") & ";Database=" & cfg("Database") & ";Uid=" & cfg("User") &
               ";Pwd=" & cfg("Password") & ";SslMode=Disabled;CharSet=utf8mb4;Allow User Variables=True"
    End Function

    ' Opens myCon and loads WSREC, WKSREC and the settings tree.
    Sub Connect()
        myCon = New MySql.Data.MySqlClient.MySqlConnection(ConnectionString())
        myCon.Open()
        SetupRead(myCon)
        Messaging.MediHomeGateway.Connection = myCon
        Messaging.MediHomeGateway.Database = WSREC.DBDir
        COMNAME = Environment.MachineName
        BasePath = Application.StartupPath
    End Sub

    ' Signs the user in by ID; an unknown or empty ID is refused.
    Function SignIn(id As String, ByRef usr As userRecord) As Boolean
        If Trim(id) = "" OrElse Not UserRead(myCon, Trim(id), usr) Then Return False
        USERNAME = usr.ID
        Return True
    End Function

    <STAThread>
    Sub Main(args As String())
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")
        Threading.Thread.CurrentThread.CurrentUICulture = Threading.Thread.CurrentThread.CurrentCulture
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        Dim rest As New List(Of String)(args)
        Dim id As String = ""
        Dim i As Integer = rest.FindIndex(Function(a) a = "--user")
        If i >= 0 AndAlso i + 1 < rest.Count Then id = rest(i + 1) : rest.RemoveRange(i, 2)

        Try
            Connect()
        Catch ex As Exception
            MessageBox.Show("데이터베이스에 연결할 수 없습니다." & vbCrLf & ex.Message, "priveVik")
            Return
        End Try

        Dim usr As New userRecord
        If Not SignIn(id, usr) Then
            MessageBox.Show("등록되지 않은 사용자입니다. (--user ID)", "priveVik")
            Return
        End If

        Dim frm As Form = OpenScreen(rest, usr)
        If frm IsNot Nothing Then Application.Run(frm)
    End Sub

    ' The screen named by the first argument, set up as the hospital program sets it up.
    Function OpenScreen(args As List(Of String), usr As userRecord) As Form
        modBill.CurrentUser = usr
        Dim screen As String = If(args.Count > 0, args(0), "")
        If screen = "trust" AndAlso args.Count >= 4 Then Return TrustScreen(usr, args(1), args(2), args(3))
        If screen = "receipt" AndAlso args.Count >= 3 Then Return ReceiptScreen(args(1), args(2))
        Return New frmPaymentBatchWork(usr)
    End Function

    ' 위탁진료 of one admission (it, its coverage ich and its room on the day bsh) for the day YMD.
    Function TrustScreen(usr As userRecord, Chart As String, Ibymd As String, Ymd As String) As Form
        Dim sql As String = ""
        sql &= " SELECT it_suname, it_sex, it_birthday, it_bscode, it_jinchal, ch_saup, ch_yuhyung, ch_kwamok,"
        sql &= " ( SELECT bsh_jinchal FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= @Ymd ORDER BY bsh_ymd DESC LIMIT 1 ) AS bsh_jinchal,"
        sql &= " ( SELECT bsh_bscode FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= @Ymd ORDER BY bsh_ymd DESC LIMIT 1 ) AS bsh_bscode"
        sql &= " FROM it LEFT OUTER JOIN ich ON ch_itauto = it_auto AND ch_dc <> '1' AND ch_jabo < '2'"
        sql &= " WHERE it_chart = @Chart AND it_ibymd = @Ibymd AND it_dc <> '1' LIMIT 1"
        Dim r As IDictionary(Of String, Object) = DpQuery(Of Object)(myCon, sql, New With {Chart, Ibymd, Ymd}, WSREC.DBDir).FirstOrDefault()
        If r Is Nothing Then
            MessageBox.Show("해당 입원내역이 없습니다.", "priveVik")
            Return Nothing
        End If
        Dim f As New frmTrustTreatment
        f.nusrR = usr
        f.isHanbang = Trim(r("ch_kwamok") & "") >= "80"
        f.isChung = False
        Dim Age As String = CStr(Val(Strings.Left(AgeCalculate(Ymd, r("it_birthday") & ""), 3)))
        f.firstSetting(r("ch_saup") & "", Chart, r("ch_yuhyung") & "", If(r("bsh_jinchal"), r("it_jinchal")) & "", r("it_suname") & "",
                       r("it_sex") & "", Age, Ibymd, If(r("bsh_bscode"), r("it_bscode")) & "", Ymd, "")
        Return f
    End Function

    ' 영수증 for the patient on YMD: the visit is picked in frmReceipInjuk (입원 if admitted that day, else 외래),
    ' which sets frmYongsu up for it.
    Function ReceiptScreen(Chart As String, Ymd As String) As Form
        Dim sql As String = "SELECT COUNT(*) FROM it WHERE it_chart = @Chart AND it_ibymd <= @Ymd AND ( it_teymd = '' OR it_teymd >= @Ymd ) AND it_dc <> '1'"
        Dim admitted As Boolean = DpQuery(Of Double)(myCon, sql, New With {Chart, Ymd}, WSREC.DBDir).First() > 0
        Dim f As New frmYongsu
        Dim pick As New frmReceipInjuk With {.frmYongsu = f}
        pick.txtSearch.Text = Chart
        If pick.firstSetting(Ymd, If(admitted, "1", "2")) Then pick.ShowDialog()
        Return If(Trim(f.billR.Chart) = "", Nothing, f)
    End Function

End Module

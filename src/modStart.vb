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
        Return Nothing
    End Function

End Module

Imports MySql.Data.MySqlClient
Imports Dapper
Imports pelnodexVarSetup

Namespace pelnodexModCommon

    ''' <summary>
    ''' The shared connection, the settings records and the helpers every screen calls.
    ''' </summary>
    Public Module modCommon

        Public myCon As MySqlConnection
        Public WSREC As clsVarSetup.wsRecord
        Public WKSREC(9) As clsVarSetup.wksRecord
        Public BaseListR As New BaseListRecord
        Public clsBaseList As New BaseListStore
        Public USERNAME As String = ""
        Public COMNAME As String = Environment.MachineName
        Public BasePath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)

        ' Opens con when needed and moves it to database db ("" keeps the current one).
        Private Sub UseDb(con As MySqlConnection, db As String)
            If con.State <> ConnectionState.Open Then con.Open()
            If Trim(db & "") <> "" AndAlso Not String.Equals(con.Database, Trim(db), StringComparison.OrdinalIgnoreCase) Then con.ChangeDatabase(Trim(db))
        End Sub

        ''' <summary>Runs a SELECT in database db and returns its rows.</summary>
        Public Function My_SELECT(con As MySqlConnection, sql As String, db As String) As DataTable
            UseDb(con, db)
            Dim dt As New DataTable
            Using da As New MySqlDataAdapter(sql, con)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>Runs a statement in database db; lastId gets the AUTO_INCREMENT value it made.</summary>
        Public Sub My_EXECUTE(con As MySqlConnection, sql As String, Optional db As String = "", Optional ByRef lastId As Double = 0)
            UseDb(con, db)
            Using cmd As New MySqlCommand(sql, con)
                cmd.ExecuteNonQuery()
                If cmd.LastInsertedId > 0 Then lastId = cmd.LastInsertedId
            End Using
        End Sub

        ' A SELECT with @name parameters taken from prm, as a DataTable.
        Friend Function DpTable(con As MySqlConnection, sql As String, prm As Object, db As String) As DataTable
            UseDb(con, db)
            Dim dt As New DataTable
            ' Row by row: DataTable.Load would make the key columns it sees a primary key and merge rows sharing it.
            Using rd = con.ExecuteReader(sql, prm)
                For i As Integer = 0 To rd.FieldCount - 1
                    dt.Columns.Add(If(dt.Columns.Contains(rd.GetName(i)), rd.GetName(i) & i, rd.GetName(i)), rd.GetFieldType(i))
                Next
                Dim v(rd.FieldCount - 1) As Object
                While rd.Read()
                    rd.GetValues(v) : dt.Rows.Add(v)
                End While
            End Using
            Return dt
        End Function

        ''' <summary>A query with @name parameters from prm (extra properties are ignored), rows as T.</summary>
        Public Function DpQuery(Of T)(con As MySqlConnection, sql As String, prm As Object, db As String) As IEnumerable(Of T)
            UseDb(con, db)
            Dapper.DefaultTypeMap.MatchNamesWithUnderscores = True   ' column sn_kumak5 fills property snKumak5 (modBill.snchkRecord)
            Return con.Query(Of T)(sql, prm)
        End Function

        ''' <summary>A statement with @name parameters from prm; returns the rows affected.</summary>
        Public Function DpExecute(con As MySqlConnection, sql As String, prm As Object, db As String) As Integer
            UseDb(con, db)
            Return con.Execute(sql, prm)
        End Function

        ''' <summary>Creates each db.table, if missing, from its template pvtemplate.stem (the table without trailing digits).</summary>
        Public Sub TableCreate(con As MySqlConnection, group As String, db As String, ParamArray tables() As String)
            If Trim(db & "") = "" Then db = con.Database
            For Each table In tables
                Dim stem As String = Text.RegularExpressions.Regex.Replace(Trim(table), "\d+$", "")
                My_EXECUTE(con, "CREATE TABLE IF NOT EXISTS `" & Trim(db) & "`.`" & Trim(table) & "` LIKE pvtemplate.`" & stem & "`", "")
            Next
        End Sub

        ''' <summary>True when db.table exists; a missing table is made first when create is True.</summary>
        Public Function TableExist(con As MySqlConnection, group As String, db As String, table As String, Optional create As Boolean = False) As Boolean
            If Trim(db & "") = "" Then db = con.Database
            Dim dt = DpTable(con, "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = @db AND table_name = @table",
                             New With {.db = Trim(db), .table = Trim(table)}, "")
            If Val(dt.Rows(0)(0) & "") > 0 Then Return True
            If Not create Then Return False
            TableCreate(con, group, db, table)
            Return True
        End Function

        Public APPPATH As String = BasePath
        ''' <summary>Non-empty while a long job runs: the logout timer waits.</summary>
        Public LogoutTimerMessage As String = ""

        ''' <summary>The program's other modules, loaded by file name from the DLLs beside the exe on first use.</summary>
        Public Class RefModules
            Private mCash, mCard, mEmr As Object
            Public ReadOnly Property PelnodexCashAuth As Object
                Get
                    If mCash Is Nothing Then mCash = DllReflection("pelnodexCashAuth.dll", "clsCashAuth")
                    Return mCash
                End Get
            End Property
            Public ReadOnly Property PelnodexCardAuth As Object
                Get
                    If mCard Is Nothing Then mCard = DllReflection("pelnodexCardAuth.dll", "clsCardAuth")
                    Return mCard
                End Get
            End Property
            Public ReadOnly Property PelnodexEMRJupsu As Object
                Get
                    If mEmr Is Nothing Then mEmr = DllReflection("pelnodexEMRJupsu.dll", "clsEMRJupsu")
                    Return mEmr
                End Get
            End Property
        End Class
        Public Ref As New RefModules

        ''' <summary>An instance of class cls from dll (beside the exe); Nothing, with a log line, when the DLL or class is missing.</summary>
        Public Function DllReflection(dll As String, cls As String) As Object
            Return DllRef(dll, cls)
        End Function

        ''' <summary>DllReflection with constructor arguments.</summary>
        Public Function DllRef(dll As String, cls As String, ParamArray args() As Object) As Object
            Dim path As String = IO.Path.Combine(BasePath, dll)
            If Not IO.File.Exists(path) Then
                ErrLog2(dll & " 파일이 없습니다.")
                Return Nothing
            End If
            Dim t = Reflection.Assembly.LoadFrom(path).GetTypes().FirstOrDefault(Function(x) x.Name = cls)
            If t Is Nothing Then
                ErrLog2(dll & " 에 " & cls & " 클래스가 없습니다.")
                Return Nothing
            End If
            Return Activator.CreateInstance(t, args)
        End Function

        ''' <summary>A message box; icon 1 information, 2 question, 3 warning, 4 error.</summary>
        Public Function Msg(text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As Integer = 1, Optional caption As String = "") As DialogResult
            Dim ic As MessageBoxIcon = MessageBoxIcon.Information
            Select Case icon
                Case 2 : ic = MessageBoxIcon.Question
                Case 3 : ic = MessageBoxIcon.Warning
                Case 4 : ic = MessageBoxIcon.Error
            End Select
            If caption = "" Then caption = "알림"
            Return MessageBox.Show(text, caption, buttons, ic)
        End Function

        ''' <summary>Appends text to the day's error log (ErrLog/yyyyMMdd.txt beside the exe); show also puts it on screen.</summary>
        Public Sub ErrLog2(text As String, Optional show As Boolean = False)
            Dim dir As String = IO.Path.Combine(BasePath, "ErrLog")
            IO.Directory.CreateDirectory(dir)
            IO.File.AppendAllText(IO.Path.Combine(dir, Format(Now, "yyyyMMdd") & ".txt"), Format(Now, "HH:mm:ss") & " [" & USERNAME & "] " & text & vbCrLf)
            If show Then Msg(text, MessageBoxButtons.OK, 4, "")
        End Sub

        ''' <summary>True when a form of that name is open; activate brings it to the front.</summary>
        Public Function FormActing(formName As String, activate As Boolean) As Boolean
            For Each f As Form In Application.OpenForms
                If f.Name = formName Then
                    If activate Then
                        If f.WindowState = FormWindowState.Minimized Then f.WindowState = FormWindowState.Normal
                        f.Activate()
                    End If
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>Amount boxes: digits only (a minus when min is below 0), clamped to min..max and shown with commas on leaving.</summary>
        Public Sub TxtCashEvent(min As Double, max As Double, ParamArray boxes() As Control)
            For Each b In boxes
                AddHandler b.KeyPress, Sub(s, e)
                                           If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "."c OrElse (e.KeyChar = "-"c AndAlso min < 0)) Then e.Handled = True
                                       End Sub
                AddHandler b.Leave, Sub(s, e)
                                        Dim v As Double = myVal(CType(s, Control).Text)
                                        If v < min Then v = min
                                        If v > max Then v = max
                                        CType(s, Control).Text = Format(v, "#,##0.##").TrimEnd("."c)
                                    End Sub
            Next
        End Sub

        ''' <summary>Asks for a text and moves to the first row of sheet sheetIndex whose column col holds it.</summary>
        Public Sub SprSearchShow(spr As Object, sheetIndex As Integer, col As Integer, caption As Object)
            Dim find As String = Trim(InputBox(Trim(caption & "") & " 검색", "검색"))
            If find = "" Then Exit Sub
            Dim sh = spr.Sheets(sheetIndex)
            For r As Integer = 0 To sh.RowCount - 1
                If InStr(sh.Cells(r, col).Text & "", find, CompareMethod.Text) > 0 Then
                    sh.SetActiveCell(r, col)
                    Exit Sub
                End If
            Next
            Msg("[" & find & "] 을(를) 찾을 수 없습니다.", MessageBoxButtons.OK, 1, "")
        End Sub

        ''' <summary>The boxes select their whole text on entering.</summary>
        Public Sub TxtSelectALL(ParamArray boxes() As Control)
            For Each b In boxes
                AddHandler b.Enter, Sub(s, e) If TypeOf s Is TextBoxBase Then CType(s, TextBoxBase).SelectAll()
            Next
        End Sub

        ''' <summary>Val that takes any value (Nothing, DBNull, text with commas).</summary>
        Public Function myVal(value As Object) As Double
            Return Val(Replace(Trim(value & ""), ",", ""))
        End Function

        ''' <summary>
        ''' Rounds value at 10^digits when whole is True (1 = tens, 2 = hundreds), else at digits decimal places;
        ''' mode "-" cuts down, "+" raises, "" rounds half away from zero.
        ''' </summary>
        Public Function RoundD(value As Double, Optional digits As Integer = 0, Optional whole As Boolean = False, Optional mode As String = "") As Double
            Dim unit As Decimal = CDec(10 ^ If(whole, digits, -digits))
            Dim q As Decimal = CDec(value) / unit
            Select Case mode
                Case "-" : q = Math.Floor(q)
                Case "+" : q = Math.Ceiling(q)
                Case Else : q = Math.Round(q, MidpointRounding.AwayFromZero)
            End Select
            Return CDbl(q * unit)
        End Function

        ''' <summary>Same as RoundD.</summary>
        Public Function Round(value As Double, Optional digits As Integer = 0, Optional whole As Boolean = False, Optional mode As String = "") As Double
            Return RoundD(value, digits, whole, mode)
        End Function

        ''' <summary>A value made safe inside '...' of a statement (mode 0: trimmed and escaped).</summary>
        Public Function SqlStr(value As Object, Optional mode As Integer = 0) As String
            Return MySqlHelper.EscapeString(Trim(value & ""))
        End Function

        ''' <summary>A typed text trimmed; cut to maxLen characters when maxLen is above 0.</summary>
        Public Function GetStr(value As Object, Optional maxLen As Integer = 0) As String
            Dim r As String = Trim(value & "")
            If maxLen > 0 AndAlso r.Length > maxLen Then r = r.Substring(0, maxLen)
            Return r
        End Function

        ''' <summary>A room code as shown: trimmed.</summary>
        Public Function Bstrim(bscode As String, Optional mode As Integer = 0) As String
            Return Trim(bscode & "")
        End Function

        ''' <summary>An image from stored bytes; Nothing when there are none.</summary>
        Public Function ImgLoad(bytes() As Byte) As Image
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Return New Bitmap(New IO.MemoryStream(bytes))
        End Function

        ''' <summary>The database server's time as yyyyMMddHHmmss.</summary>
        Public Function ServerTimeSeek() As String
            Return My_SELECT(myCon, "SELECT DATE_FORMAT(NOW(), '%Y%m%d%H%i%S')", "").Rows(0)(0) & ""
        End Function

        '----------------------------------------------------------------------------------------
        ' Encrypted columns (ID and card numbers). WSREC.Setup237 is the encryption type written
        ' beside each value (*_enctype) and the key of the server's AES_ENCRYPT/AES_DECRYPT; an
        ' empty Setup237 stores values plain.
        '----------------------------------------------------------------------------------------

        ''' <summary>The SQL expression that stores value encrypted under the current type.</summary>
        Public Function Encryptsql(value As String) As String
            Dim v As String = "'" & MySqlHelper.EscapeString(value & "") & "'"
            If Trim(WSREC.Setup237 & "") = "" Then Return v
            Return "HEX(AES_ENCRYPT(" & v & ", '" & MySqlHelper.EscapeString(Trim(WSREC.Setup237)) & "'))"
        End Function

        ''' <summary>The SELECT-list expression reading column decrypted under the current type (a plain value comes through as is), named aliasName.</summary>
        Public Function Decryptsql(column As String, aliasName As String) As String
            Dim r As String = column
            If Trim(WSREC.Setup237 & "") <> "" Then
                r = "IFNULL(CAST(AES_DECRYPT(UNHEX(" & column & "), '" & MySqlHelper.EscapeString(Trim(WSREC.Setup237)) & "') AS CHAR), " & column & ")"
            End If
            If Trim(aliasName & "") <> "" Then r &= " AS " & aliasName
            Return r
        End Function

        ''' <summary>A value read through Decryptsql, decrypted on the server when its row was stored under another type.</summary>
        Public Function DecryptValue(value As String, encType As String) As String
            If Trim(encType & "") = "" OrElse Trim(encType) = Trim(WSREC.Setup237 & "") Then Return value
            Dim dt = DpTable(myCon, "SELECT IFNULL(CAST(AES_DECRYPT(UNHEX(@value), @key) AS CHAR), @value)", New With {.value = Trim(value & ""), .key = Trim(encType)}, "")
            Return dt.Rows(0)(0) & ""
        End Function

        '----------------------------------------------------------------------------------------
        ' Look-ups
        '----------------------------------------------------------------------------------------

        ' The doctor rows in force on ymd (started on or before it, not stopped before it).
        Private Const DoctorOnDay As String = " (( doctor_jungji = '' AND doctor_ymd <= @ymd ) OR ( doctor_jungji <> '' AND doctor_ymd <= @ymd AND doctor_jungji >= @ymd )) "

        ''' <summary>The department of doctor/room jinchal on ymd.</summary>
        Public Function KwamokSeek(con As MySqlConnection, jinchal As String, ymd As String, Optional gubun As String = "", Optional lymd As String = "") As String
            Dim dt = DpTable(con, "SELECT doctor_kwamok FROM doctor WHERE doctor_code = @jinchal AND" & DoctorOnDay & "ORDER BY doctor_ymd DESC", New With {jinchal, ymd}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            Return Trim(dt.Rows(0)(0) & "")
        End Function

        ''' <summary>The name of doctor/room jinchal on ymd; kwamok, docKind and docMeonheo get the department and the licence kind and number.</summary>
        Public Function jinchalMyungSeek(jinchal As String, ymd As String, Optional ByRef kwamok As String = "", Optional ByRef docKind As String = "", Optional ByRef docMeonheo As String = "") As String
            Dim dt = DpTable(myCon, "SELECT * FROM doctor WHERE doctor_code = @jinchal AND" & DoctorOnDay & "ORDER BY doctor_ymd DESC", New With {jinchal, ymd}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            Dim r = dt.Rows(0)
            kwamok = Trim(r("doctor_kwamok") & "")
            If dt.Columns.Contains("doctor_kind") Then docKind = Trim(r("doctor_kind") & "")
            If dt.Columns.Contains("doctor_meonheo") Then docMeonheo = Trim(r("doctor_meonheo") & "")
            Return Trim(r("doctor_myung") & "")
        End Function

        ''' <summary>The business unit of the doctors in force on ymd (the first one).</summary>
        Public Function DoctorSaupSeek(ymd As String) As String
            Dim dt = DpTable(myCon, "SELECT doctor_saup FROM doctor WHERE" & DoctorOnDay & "ORDER BY doctor_saup LIMIT 1", New With {ymd}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            Return Trim(dt.Rows(0)(0) & "")
        End Function

        ''' <summary>The name of code table kt's code (2-digit group followed by the code).</summary>
        Public Function ktMyungSeek(code As String) As String
            Dim dt = DpTable(myCon, "SELECT kt_myung FROM kt WHERE kt_code = @code", New With {code}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            Return Trim(dt.Rows(0)(0) & "")
        End Function

        ''' <summary>The name of a code of a named group (유형, 종별, 공상, 보훈, …) from table codelist; withCode puts the code in front.</summary>
        Public Function CodeMyungSeek(group As String, code As String, Optional withCode As Boolean = False, Optional ymd As String = "", Optional full As Boolean = False) As String
            Dim dt = DpTable(myCon, "SELECT cl_myung FROM codelist WHERE cl_group = @group AND cl_code = @code", New With {group, .code = Trim(code & "")}, WSREC.DBDir)
            Dim r As String = If(dt.Rows.Count = 0, "", Trim(dt.Rows(0)(0) & ""))
            If withCode Then r = Trim(code) & " " & r
            Return r
        End Function

        ''' <summary>The name of a coverage type (유형).</summary>
        Public Function yuhyungNameSeek(yuhyung As String) As String
            Return CodeMyungSeek("유형", yuhyung)
        End Function

        ''' <summary>A patient's coverage shown in one cell: the 유형 name, then the 종별 and 공상 names when the row has them.</summary>
        Public Function yuhyungCategorySeek(yuhyung As String, jongbl As String, gongsang As String, Optional ymd As String = "", Optional mode As Integer = 0) As String
            Dim r As String = yuhyungNameSeek(yuhyung)
            If Trim(jongbl & "") <> "" Then r = Trim(r & " " & CodeMyungSeek("종별", jongbl))
            If Trim(gongsang & "") <> "" Then r = Trim(r & " " & CodeMyungSeek("공상", gongsang))
            Return r
        End Function

        ''' <summary>The name of a medical-aid class (종별).</summary>
        Public Function jongblNameSeek(jongbl As String) As String
            Return CodeMyungSeek("종별", jongbl)
        End Function

        ''' <summary>Opens con to an MS-SQL server (the SMS centre); False, logged, when it can't.</summary>
        Public Function MSSQLConnection2(ByRef con As SqlClient.SqlConnection, server As String, db As String, user As String, pwd As String) As Boolean
            Try
                Dim b As New SqlClient.SqlConnectionStringBuilder With {.DataSource = Trim(server), .InitialCatalog = Trim(db), .UserID = Trim(user), .Password = Trim(pwd)}
                con = New SqlClient.SqlConnection(b.ConnectionString)
                con.Open()
                Return True
            Catch ex As Exception
                ErrLog2("MSSQL 연결 오류 : " & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>Runs a statement on an MS-SQL connection.</summary>
        Public Sub MSSQL_EXECUTE(con As SqlClient.SqlConnection, sql As String)
            Using cmd As New SqlClient.SqlCommand(sql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>The patient's ID number, decrypted.</summary>
        Public Function wjJuminSeek(chart As String, Optional encType As String = "") As String
            Dim dt = DpTable(myCon, "SELECT " & Decryptsql("wj_jumin", "wjjumin") & ", wj_enctype FROM wj WHERE wj_chart = @chart", New With {chart}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            Return DecryptValue(Trim(dt.Rows(0)("wjjumin") & ""), Trim(dt.Rows(0)("wj_enctype") & ""))
        End Function

        ''' <summary>The doctor of an admission as of ymd, from its room/doctor history bsh; bscode gets the room.</summary>
        Public Function bshJinchalSeek(con As MySqlConnection, chart As String, ibymd As String, ymd As String, Optional ByRef bscode As String = "") As String
            Dim dt = DpTable(con, "SELECT bsh_jinchal, bsh_bscode FROM bsh WHERE bsh_chart = @chart AND bsh_ibymd = @ibymd AND bsh_ymd <= @ymd ORDER BY bsh_ymd DESC LIMIT 1",
                             New With {chart, ibymd, ymd}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            bscode = Trim(dt.Rows(0)("bsh_bscode") & "")
            Return Trim(dt.Rows(0)("bsh_jinchal") & "")
        End Function

        ''' <summary>The institution number of a trust institution (table dp); myung gets its name.</summary>
        Public Function dpYoyangkihoSeek(dpGubun As String, dpCode As String, Optional ymd As String = "", Optional ByRef myung As String = "") As String
            Dim dt = DpTable(myCon, "SELECT dp_yoyangkiho, dp_myung FROM dp WHERE dp_gubun = @dpGubun AND dp_code = @dpCode", New With {dpGubun, dpCode}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            myung = Trim(dt.Rows(0)("dp_myung") & "")
            Return Trim(dt.Rows(0)("dp_yoyangkiho") & "")
        End Function

        '----------------------------------------------------------------------------------------
        ' Age and sex
        '----------------------------------------------------------------------------------------

        ''' <summary>The full age on ymd of one born on birthday (yyyyMMdd), as " 45세" (the first three characters are the number).</summary>
        Public Function AgeCalculate(ymd As String, birthday As String) As String
            Dim y As String = Replace(Trim(ymd & ""), "-", "") & "", b As String = Replace(Trim(birthday & ""), "-", "") & ""
            If y.Length < 8 OrElse b.Length < 8 Then Return ""
            Dim age As Integer = CInt(Val(y.Substring(0, 4))) - CInt(Val(b.Substring(0, 4)))
            If y.Substring(4, 4) < b.Substring(4, 4) Then age -= 1
            Return CStr(age).PadLeft(3) & "세"
        End Function

        ''' <summary>The full age on ymd of the holder of an ID number (yyMMdd-Gnnnnnn).</summary>
        Public Function NaiGaesan(ymd As String, jumin As String) As String
            Dim j As String = Replace(Trim(jumin & ""), "-", "") & ""
            If j.Length < 7 Then Return ""
            Dim century As String = "19"
            Select Case j.Substring(6, 1)
                Case "3", "4", "7", "8" : century = "20"
                Case "9", "0" : century = "18"
            End Select
            Return AgeCalculate(ymd, century & j.Substring(0, 6))
        End Function

        ''' <summary>"M" or "F" from an ID number's 7th digit.</summary>
        Public Function sexSeek(jumin As String) As String
            Dim j As String = Replace(Trim(jumin & ""), "-", "") & ""
            If j.Length < 7 Then Return ""
            Return If(Val(j.Substring(6, 1)) Mod 2 = 1, "M", "F")
        End Function

        '----------------------------------------------------------------------------------------
        ' Sign-in log (cs2002log.loginlog)
        '----------------------------------------------------------------------------------------

        ''' <summary>Logs the user's entry into program; returns the log row's number.</summary>
        Public Function LoginLogInsert(user As clsVarSetup.userRecord, program As String) As Double
            UseDb(myCon, "")
            Using cmd As New MySqlCommand("INSERT INTO cs2002log.loginlog (ll_id, ll_name, ll_program, ll_comname, ll_intime) VALUES (@id, @name, @program, @comname, NOW())", myCon)
                cmd.Parameters.AddWithValue("@id", user.ID & "")
                cmd.Parameters.AddWithValue("@name", user.Name & "")
                cmd.Parameters.AddWithValue("@program", program & "")
                cmd.Parameters.AddWithValue("@comname", COMNAME)
                cmd.ExecuteNonQuery()
                Return cmd.LastInsertedId
            End Using
        End Function

        ''' <summary>Stamps the leaving time on log row auto.</summary>
        Public Sub LoginLogInsert_Out(auto As Double)
            DpExecute(myCon, "UPDATE cs2002log.loginlog SET ll_outtime = NOW() WHERE ll_auto = @auto", New With {auto}, "")
        End Sub

        ''' <summary>Fills a closing-period combo: 1 심야2, 2 정상, 3 심야1 (the code is the first character).</summary>
        Public Sub MagamComboSet(cmb As ComboBox)
            cmb.Items.Clear()
            cmb.Items.Add("1 심야2")
            cmb.Items.Add("2 정상")
            cmb.Items.Add("3 심야1")
        End Sub

        ''' <summary>The workstation's own setting key of section, from clientsetup.ini beside the exe ("" when absent).</summary>
        Public Function clientSetupRead(section As String, key As String) As String
            Dim path As String = IO.Path.Combine(BasePath, "clientsetup.ini")
            If Not IO.File.Exists(path) Then Return ""
            Dim inSection As Boolean = False
            For Each line In IO.File.ReadAllLines(path)
                Dim l As String = Trim(line)
                If l.StartsWith("[") Then
                    inSection = (l = "[" & section & "]")
                ElseIf inSection AndAlso l.Contains("=") AndAlso Trim(l.Substring(0, l.IndexOf("="c))) = key Then
                    Return Trim(l.Substring(l.IndexOf("="c) + 1))
                End If
            Next
            Return ""
        End Function

    End Module

End Namespace

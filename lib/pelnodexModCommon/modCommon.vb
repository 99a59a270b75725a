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
        Public BaseListR As New clsBaseList.BaseListRecord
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
        Public Sub My_EXECUTE(con As MySqlConnection, sql As String, db As String, Optional ByRef lastId As Double = 0)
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
            Using rd = con.ExecuteReader(sql, prm)
                dt.Load(rd)
            End Using
            Return dt
        End Function

        ''' <summary>A query with @name parameters from prm (extra properties are ignored), rows as T.</summary>
        Public Function DpQuery(Of T)(con As MySqlConnection, sql As String, prm As Object, db As String) As IEnumerable(Of T)
            UseDb(con, db)
            Return con.Query(Of T)(sql, prm)
        End Function

        ''' <summary>A statement with @name parameters from prm; returns the rows affected.</summary>
        Public Function DpExecute(con As MySqlConnection, sql As String, prm As Object, db As String) As Integer
            UseDb(con, db)
            Return con.Execute(sql, prm)
        End Function

        ''' <summary>Creates db.table, if missing, from its template pvtemplate.stem (table without trailing digits).</summary>
        Public Sub TableCreate(con As MySqlConnection, group As String, db As String, table As String)
            Dim stem As String = Text.RegularExpressions.Regex.Replace(Trim(table), "\d+$", "")
            If Trim(db & "") = "" Then db = con.Database
            My_EXECUTE(con, "CREATE TABLE IF NOT EXISTS `" & Trim(db) & "`.`" & Trim(table) & "` LIKE pvtemplate.`" & stem & "`", "")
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

    End Module

End Namespace

Imports pelnodexModCommon.modCommon

Namespace pelnodexModCommon

    Public Enum SaveLogKind
        Insert
        Update
        Delete
        Modify
        Add
        Cancel
        U
        D
    End Enum

    ''' <summary>
    ''' Audit copies: the rows of db.table matched by a WHERE tail ("AND ...") are copied into
    ''' cs2002log.&lt;table&gt;log, whose columns are the table's own plus log_kind, log_user and log_date (yyyyMMddHHmmss).
    ''' </summary>
    Public Class CsLog

        Public Shared Sub Save(db As String, table As String, kind As SaveLogKind, userId As String, whereClause As String)
            Dim cols = DpQuery(Of String)(myCon, "SELECT column_name FROM information_schema.columns WHERE table_schema = @db AND table_name = @table ORDER BY ordinal_position",
                                          New With {db, table}, "").ToList()
            Dim list As String = String.Join(", ", cols.Select(Function(c) "`" & c & "`"))
            Dim sql As String = "INSERT INTO cs2002log.`" & table & "log` (" & list & ", log_kind, log_user, log_date) "
            sql &= " SELECT " & list & ", @kind, @userId, DATE_FORMAT(NOW(), '%Y%m%d%H%i%S') FROM `" & db & "`.`" & table & "` WHERE 1=1 " & whereClause
            DpExecute(myCon, sql, New With {.kind = kind.ToString(), userId}, db)
        End Sub

    End Class

    ''' <summary>Closing states of a patient's period (table pstatus).</summary>
    Public Class clsEnd

        ''' <summary>Saves state value of kind code (e.g. "0100" inpatient payment closing) for chart's period fymd..lymd.</summary>
        Public Shared Sub pStatusSave(code As String, chart As String, value As String, fymd As String, lymd As String, user As pelnodexVarSetup.clsVarSetup.userRecord)
            DpExecute(myCon, "REPLACE INTO pstatus (ps_code, ps_chart, ps_fymd, ps_lymd, ps_value, ps_user, ps_time) VALUES (@code, @chart, @fymd, @lymd, @value, @id, NOW())",
                      New With {code, chart, fymd, lymd, .value = value & "", .id = user.ID & ""}, WSREC.DBDir)
        End Sub

    End Class

    ''' <summary>Settings of the screens kept in the baselist tree, read and written on use.</summary>
    Public Module BaseListData

        Public Class 입원수납Record
            ''' <summary>Save payments whose patient share is 0.</summary>
            Public Property 본인부담0저장 As Boolean
                Get
                    Return clsBaseList.Exists("입원수납", "본인부담0저장")
                End Get
                Set(value As Boolean)
                    If value Then clsBaseList.Replace("입원수납", "본인부담0저장") Else clsBaseList.Delete("입원수납", "본인부담0저장")
                End Set
            End Property
            ''' <summary>Do not tick advance payments automatically.</summary>
            Public Property 선납금자동체크X As Boolean
                Get
                    Return clsBaseList.Exists("입원수납", "선납금자동체크X")
                End Get
                Set(value As Boolean)
                    If value Then clsBaseList.Replace("입원수납", "선납금자동체크X") Else clsBaseList.Delete("입원수납", "선납금자동체크X")
                End Set
            End Property
        End Class

        Public 입원수납 As New 입원수납Record

    End Module

End Namespace

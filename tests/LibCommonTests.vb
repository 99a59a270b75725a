Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' pelnodexModCommon: year tables, encrypted columns, the settings tree, plug-in loading, audit copies.
Public Class LibCommonTests

    ''' <summary>
    ''' Returns a table's column names in ordinal order, comma-joined, so two tables' layouts can be
    ''' compared as one string.
    ''' </summary>
    Private Shared Function Columns(db As String, table As String) As String
        Return String.Join(",", DpQuery(Of String)(myCon, "SELECT column_name FROM information_schema.columns WHERE table_schema = @db AND table_name = @table ORDER BY ordinal_position",
                                                    New With {db, table}, ""))
    End Function

    <Fact>
    Public Sub AYearTableIsMadeByNameFromTheTemplateOfItsStem()
        Start()
        Dim db As String = WSREC.DBDir
        ' Both copies are dropped first, so the table is sure to start out missing.
        DpExecute(myCon, "DROP TABLE IF EXISTS sn2099", Nothing, db)
        DpExecute(myCon, "DROP TABLE IF EXISTS cs2002log.sn2099", Nothing, db)
        Try
            ' Without the last argument TableExist only checks. With True it creates the missing
            ' table, as the next assert confirms.
            Assert.False(TableExist(myCon, "", db, "sn2099"))
            Assert.True(TableExist(myCon, "", db, "sn2099", True))
            Assert.True(TableExist(myCon, "", db, "sn2099"))
            ' The new year table takes the columns of pvtemplate's table named by its stem, sn,
            ' without the year.
            Assert.Equal(Columns("pvtemplate", "sn"), Columns(db, "sn2099"))
            ' No database named: the connection's own.
            My_SELECT(myCon, "SELECT 1", "cs2002log")
            TableCreate(myCon, "", "", "sn2099")
            ' The table was made in cs2002log, the database the My_SELECT call just above used.
            Assert.Equal(Columns("pvtemplate", "sn"), Columns("cs2002log", "sn2099"))
        Finally
            ' Both copies are dropped even on failure, so the next run starts from missing tables
            ' again.
            DpExecute(myCon, "DROP TABLE IF EXISTS cs2002log.sn2099", Nothing, db)
            DpExecute(myCon, "DROP TABLE IF EXISTS sn2099", Nothing, db)
        End Try
    End Sub

    <Fact>
    Public Sub AnIdNumberIsStoredEncryptedAndReadBackWhateverTypeItsRowWasStoredUnder()
        Start()
        ' Setup237 is the encryption type the screens write with each row; the test needs it set.
        Assert.NotEqual("", WSREC.Setup237)
        ' The quote inside the number checks that Encryptsql leaves the SQL valid when the value
        ' contains one.
        Dim jumin As String = "900101-1'23456", c = {"T5ENC1", "T5ENC2", "T5ENC3"}
        ' Leftover rows of the three charts are removed before the test, and again in Finally.
        DpExecute(myCon, "DELETE FROM wj WHERE wj_chart IN @c", New With {c}, WSREC.DBDir)
        Try
            ' The current type, as the screens store it; an earlier type (another key); plain.
            DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_jumin, wj_enctype) VALUES (@c1, " & Encryptsql(jumin) & ", @t)", New With {.c1 = c(0), .t = WSREC.Setup237}, WSREC.DBDir)
            DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_jumin, wj_enctype) VALUES (@c2, HEX(AES_ENCRYPT(@jumin, 'OLD9')), 'OLD9'), (@c3, @jumin, '')",
                      New With {.c2 = c(1), .c3 = c(2), jumin}, WSREC.DBDir)
            ' The stored value differs from the plain number, so the first row really is stored
            ' encrypted.
            Assert.NotEqual(jumin, Scalar("SELECT wj_jumin FROM wj WHERE wj_chart = @c1", New With {.c1 = c(0)}))
            For Each chart In c
                ' wjJuminSeek has to choose how to read each row by its wj_enctype: current key,
                ' older key or none.
                Assert.Equal(jumin, wjJuminSeek(chart))
            Next
        Finally
            DpExecute(myCon, "DELETE FROM wj WHERE wj_chart IN @c", New With {c}, WSREC.DBDir)
        End Try
    End Sub

    <Fact>
    Public Sub ASettingsValueIsSavedAndReadBackIntoTheTree()
        Start()
        ' The test starts with 사용 on, which the Finally restores by writing "1".
        Assert.True(BaseListR.수납마감.사용)
        Try
            clsBaseList.Replace("수납마감", "사용", "N")
            clsBaseList.Replace("실손보험청구", "CIport", "9100")
            ' Replace writes only the stored setting. The tree reflects the change only after
            ' SetupRead reloads it.
            SetupRead(myCon)
            Assert.False(BaseListR.수납마감.사용)
            Assert.Equal("9100", BaseListR.실손보험청구.CIport)
            ' The property is set and read back in both directions, so each write is kept.
            BaseListData.입원수납.본인부담0저장 = True
            Assert.True(BaseListData.입원수납.본인부담0저장)
            BaseListData.입원수납.본인부담0저장 = False
            Assert.False(BaseListData.입원수납.본인부담0저장)
        Finally
            clsBaseList.Replace("수납마감", "사용", "1")
            ' CIport did not exist before this test, so it is deleted rather than reset.
            clsBaseList.Delete("실손보험청구", "CIport")
            SetupRead(myCon)
        End Try
    End Sub

    <Fact>
    Public Sub DllReflectionLoadsAPlugInBesideTheExeAndGivesNothingWithALogLineWhenItIsMissing()
        Start()
        ' A class that is found comes back as an instance of exactly that class.
        Assert.Equal("clsCashAuth", DllReflection("pelnodexCashAuth.dll", "clsCashAuth").GetType().Name)
        ' A missing class in an existing DLL and a missing DLL both give Nothing.
        Assert.Null(DllReflection("pelnodexCashAuth.dll", "clsNone"))
        Assert.Null(DllReflection("pelnodexNone.dll", "clsNone"))
        ' The failure is appended to the day's log, BasePath\ErrLog\yyyyMMdd.txt.
        Dim log As String = IO.File.ReadAllText(IO.Path.Combine(BasePath, "ErrLog", Format(Now, "yyyyMMdd") & ".txt"))
        Assert.Contains("pelnodexNone.dll", log)
    End Sub

    <Fact>
    Public Sub CsLogSaveCopiesTheRowWithKindUserAndTime()
        Start()
        DpExecute(myCon, "INSERT INTO snbatch (snb_chart, snb_suname) VALUES (@chart, @name)", New With {.chart = "T5LOG", .name = "로그"}, WSREC.DBDir)
        ' LAST_INSERT_ID gives the snb_auto of the row just inserted, which keys the log copy and
        ' the cleanup.
        Dim auto As String = Scalar("SELECT LAST_INSERT_ID()", Nothing)
        Try
            ' The last argument is an extra WHERE condition that selects just this row; auto is
            ' spliced into it as text.
            CsLog.Save(WSREC.DBDir, "snbatch", SaveLogKind.U, "admin", String.Format("AND snb_auto = {0}", auto))
            Dim dt = DpTable(myCon, "SELECT snb_chart, snb_suname, log_kind, log_user, log_date FROM cs2002log.snbatchlog WHERE snb_auto = @auto", New With {auto}, "")
            Assert.Equal(1, dt.Rows.Count)
            ' v & "" turns numbers and DBNull into strings, so the four values compare as text.
            Assert.Equal({"T5LOG", "로그", "U", "admin"}, dt.Rows(0).ItemArray.Take(4).Select(Function(v) v & ""))
            ' The date is checked against the database server's own today and only its first eight
            ' characters, so the time part does not matter.
            Assert.Equal(Scalar("SELECT DATE_FORMAT(NOW(), '%Y%m%d')", Nothing), Left(dt.Rows(0)("log_date") & "", 8))
        Finally
            DpExecute(myCon, "DELETE FROM cs2002log.snbatchlog WHERE snb_auto = @auto", New With {auto}, "")
            DpExecute(myCon, "DELETE FROM snbatch WHERE snb_auto = @auto", New With {auto}, WSREC.DBDir)
        End Try
    End Sub

End Class

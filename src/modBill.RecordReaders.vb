' Reads billing records from the database into the record types of clsCalculateStructure, and
' looks up single values such as a base unit price or an outstanding balance. Each lookup builds
' its SQL by concatenation, doubles any single quotes in text arguments, runs it through My_SELECT
' on the module's myCon with WSREC.DBDir, and uses only the first returned row. The row mappers
' (slReadFromRs, misuReadFromRs, tjReadFromRs) copy columns into a new, initialized record. The
' ByRef readers call a mapper on the first row and return True only when a row was found. All
' lookups depend on the shared myCon, WSREC and WKSREC settings.
Option Strict Off
Option Explicit On

Imports pelnodexModCommon.modCommon
Imports pelnodexCalculateStructure

Partial Module modBill


    ''' <summary>
    ''' Maps one DataRow of the sl table into a new slRecord, calling Initialize first. Text columns
    ''' pass through Trim(x &amp; ""), so a DBNull becomes "" instead of failing. Numeric columns
    ''' are assigned directly and rely on Option Strict Off conversion, so a DBNull in any of them
    ''' raises an invalid cast at runtime.
    ''' </summary>
    Public Function slReadFromRs(ByVal dR As DataRow) As clsCalculateStructure.slRecord
        Dim slR As clsCalculateStructure.slRecord

        slR = New clsCalculateStructure.slRecord

        With slR
            .Initialize()

            ' snAuto and Seq come straight from the row with no null handling, unlike the trimmed
            ' text fields below.
            .snAuto = dR("sl_snauto")
            .Seq = dR("sl_seq")

            .ysCode = Trim(dR("sl_yscode") & "")
            .yCode = Trim(dR("sl_ycode") & "")
            .ysMyung = Trim(dR("sl_ysmyung") & "")

            .Yakgu = Trim(dR("sl_yakgu") & "")

            .hCode = Trim(dR("sl_hcode") & "")
            .mCode = Trim(dR("sl_mcode") & "")
            .Gasan = Trim(dR("sl_gasan") & "")

            .ysGu = Trim(dR("sl_ysgu") & "")
            .Gu = Trim(dR("sl_gu") & "")

            .Wecode = Trim(dR("sl_wecode") & "")

            ' Quantity and price columns (Ilto through drugMargin) are copied as stored, and no
            ' value such as Kumak is recomputed from the others here.
            .Ilto = dR("sl_ilto")
            .Haesu = dR("sl_haesu")
            .Chongto = dR("sl_chongto")
            .hToyak = dR("sl_htoyak")
            .Danga = dR("sl_danga")
            .Kumak = dR("sl_kumak")

            .mDanga = dR("sl_mdanga")
            .cDanga = dR("sl_cdanga")
            .drugMargin = dR("sl_drugmargin")
        End With

        slReadFromRs = slR
    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 미수 테이블에 읽는다.
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function misuReadFromSnAuto(ByVal Chart As String,
                                       ByVal snAuto As Double,
                                       ByVal Ymd As String,
                                       ByRef omisuR As clsCalculateStructure.misuRecord) As Boolean
        Dim SqlStr As String
        Dim dt As DataTable
        Dim myDR As DataRow

        ' False stays the result unless a row is found. omisuR is not touched on a miss, so the
        ' caller's record keeps whatever it held before.
        misuReadFromSnAuto = False

        SqlStr = ""
        SqlStr = SqlStr & " SELECT * FROM misu "

        SqlStr = SqlStr & " WHERE ms_chart = '" & Replace(Chart, "'", "''") & "' "
        ' snAuto is a number and is added to the SQL unquoted. Chart and Ymd are quoted text with
        ' any single quote doubled.
        SqlStr = SqlStr & " AND ms_snauto = " & snAuto & " "
        SqlStr = SqlStr & " AND ms_ymd = '" & Replace(Ymd, "'", "''") & "' "

        dt = My_SELECT(myCon, SqlStr, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Function
        End If

        ' The query has no ORDER BY, so if several rows match chart, snAuto and date, which one
        ' comes first is up to the database.
        myDR = dt.Rows(0)

        omisuR = misuReadFromRs(myDR)

        dt = Nothing
        misuReadFromSnAuto = True
    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 미수 테이블에 읽는다.
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function misuReadFromRs(ByVal dR As DataRow) As clsCalculateStructure.misuRecord
        Dim misuR As clsCalculateStructure.misuRecord

        misuR = New clsCalculateStructure.misuRecord

        With misuR
            .Initialize()
            ' Text fields are trimmed and null-safe through & "". Amount and id columns such as
            ' snAuto, prevAuto, misuKumak, restKumak, jAuto, Cash, Card, Cashyong and dcKumak are
            ' assigned raw and must not be DBNull.
            .Chart = Trim(dR("ms_chart") & "")
            .snAuto = dR("ms_snauto")
            .Ymd = Trim(dR("ms_ymd") & "")

            .prevAuto = dR("ms_prevauto")
            .prevYmd = Trim(dR("ms_prevymd") & "")

            .Gubun = Trim(dR("ms_gubun") & "")

            .misuKumak = dR("ms_misukumak")
            .restKumak = dR("ms_restKumak")

            .Jymd = Trim(dR("ms_jymd") & "")
            .jAuto = dR("ms_jauto")
            .Saup = Trim(dR("ms_saup") & "")
            .Weibgu = Trim(dR("ms_weibgu") & "")
            .Yuhyung = Trim(dR("ms_yuhyung") & "")
            .Jinchal = Trim(dR("ms_jinchal") & "")
            .Suname = Trim(dR("ms_suname") & "")
            .Fymd = Trim(dR("ms_fymd") & "")
            .Lymd = Trim(dR("ms_lymd") & "")
            .snYmd = Trim(dR("ms_snymd") & "")
            ' The ms_end column is stored in EndY. misuTotalSeek treats a value of '1' here as a
            ' closed entry.
            .EndY = Trim(dR("ms_end") & "")
            .Cash = dR("ms_cash")
            .Card = dR("ms_card")

            .Cashyong = dR("ms_cashyong")

            .dcKumak = dR("ms_dckumak")

            .Tongjang = Trim(dR("ms_tongjang") & "")

            .Etc1 = Trim(dR("ms_etc1") & "")
            .Etc2 = Trim(dR("ms_etc2") & "")
            .Etc3 = Trim(dR("ms_etc3") & "")
            .Etc4 = Trim(dR("ms_etc4") & "")
            .Etc5 = Trim(dR("ms_etc5") & "")

        End With

        misuReadFromRs = misuR
    End Function

    '--------------------------------------------------------------------------------------------------------
    ' 기본 단가 찾기
    '--------------------------------------------------------------------------------------------------------
    Public Function baseDangaSeek(ByVal baseCode As String,
                                  ByVal Ymd As String,
                                  ByVal Yuhyung As String,
                                  ByVal baseDanga As Double) As Double
        Dim dt As DataTable
        Dim mySql As String
        Dim baseGubun As String

        ' The jk code is a prefix chosen by site settings plus baseCode. Local "M" with CityYn
        ' gives ZZZ92, Local "M" without CityYn gives ZZZ93, and anything else gives ZZZ91. For
        ' example, baseCode "A1" at an "M" site with CityYn set looks up "ZZZ92A1".
        If UCase(WSREC.Local) = "M" Then
            If WSREC.CityYn Then
                baseGubun = "ZZZ92" & baseCode
            Else
                baseGubun = "ZZZ93" & baseCode
            End If
        Else
            baseGubun = "ZZZ91" & baseCode
        End If

        mySql = ""
        mySql = mySql & " SELECT jk_bodanga, jk_jbdanga, jk_ildanga"
        mySql = mySql & " From jk "

        mySql = mySql & " WHERE jk_code = '" & Replace(baseGubun, "'", "''") & "' "
        ' Only rows effective on or before Ymd are kept, and the descending sort puts the most
        ' recent of them in row 0.
        mySql = mySql & " AND jk_ymd <= '" & Replace(Ymd, "'", "''") & "' "

        mySql = mySql & " ORDER BY jk_ymd DESC "

        dt = My_SELECT(myCon, mySql, WSREC.DBDir)

        ' If no price row exists, the caller's baseDanga is returned unchanged as the fallback.
        If dt.Rows.Count = 0 Then
            baseDangaSeek = baseDanga
        Else
            ' Once a row exists, the result starts at 0 and takes jk_bodanga only when that column
            ' holds a number.
            baseDangaSeek = 0
            If IsNumeric(Trim(dt.Rows(0)("jk_bodanga") & "")) Then baseDangaSeek = CDec(dt.Rows(0)("jk_bodanga"))

            ' Yuhyung "06" and "07" each replace the general price with their own column, and the
            ' result resets to 0 first. A non-numeric jk_ildanga or jk_jbdanga therefore gives 0,
            ' not the jk_bodanga value. Any other Yuhyung keeps jk_bodanga.
            If Trim(Yuhyung) = "06" Then
                baseDangaSeek = 0  '일일

                If IsNumeric(Trim(dt.Rows(0)("jk_ildanga") & "")) Then baseDangaSeek = CDec(dt.Rows(0)("jk_ildanga"))
            ElseIf Trim(Yuhyung) = "07" Then
                baseDangaSeek = 0 '재재진

                If IsNumeric(Trim(dt.Rows(0)("jk_jbdanga") & "")) Then baseDangaSeek = CDec(dt.Rows(0)("jk_jbdanga"))
            End If
        End If

        dt = Nothing
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 한약 입원 조건 체크
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function hanbangIbwonSeek(ByVal Chart As String,
                                     ByVal Ibymd As String,
                                     ByVal Symd As String,
                                     Optional ByRef itAuto As Double = 0) As Boolean
        Dim SqlStr As String
        Dim dt As DataTable

        SqlStr = ""
        ' Finds the admission record for this chart and admission date whose start date is on or
        ' before Symd, taking the latest start. The ByRef itAuto receives its ch_itauto, or 0 when
        ' nothing matches.
        SqlStr = SqlStr & " SELECT ch_itauto, ch_kwamok"
        SqlStr = SqlStr & " FROM ich "

        SqlStr = SqlStr & " WHERE ch_chart = '" & Replace(Chart, "'", "''") & "' "
        SqlStr = SqlStr & " AND ch_ibymd = '" & Replace(Ibymd, "'", "''") & "' "

        SqlStr = SqlStr & " AND ch_startymd <= '" & Replace(Symd, "'", "''") & "' "

        ' Only rows with ch_jabo sorting below '1' are considered.
        SqlStr = SqlStr & " AND ch_jabo < '1' "

        SqlStr = SqlStr & " ORDER BY ch_startymd DESC "

        dt = My_SELECT(myCon, SqlStr, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            hanbangIbwonSeek = False
            itAuto = 0
        Else
            itAuto = dt.Rows(0)("ch_itauto")

            ' This is a string comparison, not a numeric one. "80" and "81" return True, "79"
            ' returns False, and "8" returns False because it sorts before "80". An empty or null
            ' ch_kwamok becomes "" and returns False.
            If Trim(dt.Rows(0)("ch_kwamok") & "") >= "80" Then
                hanbangIbwonSeek = True
            Else
                hanbangIbwonSeek = False
            End If
        End If

        dt = Nothing
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '  챠트번호로 총잔액을 가져오는 함수
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function misuTotalSeek(ByVal Chart As String) As Double
        Dim dt As DataTable
        Dim SqlStr As String

        SqlStr = ""
        ' The sum is wrapped in IFNULL so a chart with no open rows still yields one row holding 0
        ' and not NULL.
        SqlStr = SqlStr & " SELECT IFNULL(SUM(ms_restkumak), 0) AS misutot"

        SqlStr = SqlStr & " FROM misu "

        SqlStr = SqlStr & " WHERE ms_chart = '" & Replace(Chart, "'", "''") & "' "
        ' Rows flagged ms_end = '1' are excluded, so only balances not yet closed are added up.
        SqlStr = SqlStr & " AND ms_end <> '1' "

        dt = My_SELECT(myCon, SqlStr, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            misuTotalSeek = 0
        Else
            misuTotalSeek = 0

            ' The alias is read as "MisuTot" although the SQL names it misutot. DataTable column
            ' lookup falls back to a case-insensitive match, so this finds the column.
            If IsDBNull(dt.Rows(0)("MisuTot")) = False Then
                misuTotalSeek = dt.Rows(0)("MisuTot")
            End If
        End If

        dt = Nothing
    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 통장 성격 테이블에 읽는다.
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function tjReadFromSnAuto(ByVal snAuto As Double,
                                     ByVal Chart As String,
                                     ByVal Ymd As String,
                                     ByRef otjR As clsCalculateStructure.tongJangRecord) As Boolean
        Dim SqlStr As String
        Dim dt As DataTable
        Dim myDR As DataRow

        ' Initialize runs on the caller's record before the query. Unlike misuReadFromSnAuto, the
        ' record has already been initialized when False is returned.
        otjR.Initialize()

        tjReadFromSnAuto = False

        SqlStr = ""
        SqlStr = SqlStr & " SELECT * FROM tongjang "

        ' Matching needs snAuto, chart and date together. As with the misu reader, only the first
        ' returned row is used.
        SqlStr = SqlStr & " WHERE tj_snauto = " & snAuto & " "
        SqlStr = SqlStr & " AND tj_chart = '" & Replace(Chart, "'", "''") & "' "
        SqlStr = SqlStr & " AND tj_ymd = '" & Replace(Ymd, "'", "''") & "' "

        dt = My_SELECT(myCon, SqlStr, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Function
        End If

        myDR = dt.Rows(0)

        otjR = tjReadFromRs(myDR)

        dt = Nothing
        tjReadFromSnAuto = True
    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 통장성격 테이블에 읽는다.
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function tjReadFromRs(ByVal dR As DataRow) As clsCalculateStructure.tongJangRecord
        Dim tjR As clsCalculateStructure.tongJangRecord

        tjR = New clsCalculateStructure.tongJangRecord

        With tjR
            .Initialize()
            .snAuto = dR("tj_snauto")
            .Chart = Trim(dR("tj_chart") & "")
            .Ymd = Trim(dR("tj_ymd") & "")
            .inDate = Trim(dR("tj_indate") & "")
            .inKumak = dR("tj_inkumak")

            .inName = Trim(dR("tj_inname") & "")
            .Account = Trim(dR("tj_account") & "")
            .Bank = Trim(dR("tj_bank") & "")
            .accName = Trim(dR("tj_accname") & "")

            ' Etc1 and Etc2 are assigned raw without Trim or & "", so they depend on Option Strict
            ' Off conversion. Etc3 to Etc5 and Num1 are handled as null-safe trimmed text.
            .Etc1 = dR("tj_etc1")
            .Etc2 = dR("tj_etc2")
            .Etc3 = Trim(dR("tj_etc3") & "")
            .Etc4 = Trim(dR("tj_etc4") & "")
            .Etc5 = Trim(dR("tj_etc5") & "")
            .Num1 = Trim(dR("tj_num1") & "")
        End With

        tjReadFromRs = tjR
    End Function

    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' 수납 읽기노 read from cash table  from chart
    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Function cashReadFromChart(ByVal Ymd As String,
                                      ByVal yNumber As Double,
                                      ByVal Cancel As String,
                                      ByVal sunapGu As String,
                                      ByVal Saup As String,
                                      ByVal Weibgu As String,
                                      ByVal Chart As String,
                                      ByVal Yuhyung As String,
                                      ByVal Jinchal As String,
                                      ByRef ocashR As clsCalculateStructure.cashRecord) As Boolean
        Dim SqlStr As String
        Dim dt As DataTable
        Dim myDR As DataRow

        ' The caller's cash record is initialized up front, so it has been reset even when no row
        ' matches.
        ocashR.Initialize()

        cashReadFromChart = False

        SqlStr = ""

        ' Besides every cash column, the query selects a decrypted copy of ca_jumin under the
        ' alias cajumin, built by Decryptsql. This is available to cashReadFromRs along with the
        ' raw column.
        SqlStr = SqlStr & $" SELECT *, {Decryptsql("ca_jumin", "cajumin")}"

        SqlStr = SqlStr & " FROM cash "

        ' Only ca_gubun '0' rows are searched. Every other argument adds an exact-match filter,
        ' each text value with its quotes doubled.
        SqlStr = SqlStr & " WHERE ca_gubun = '0' "
        SqlStr = SqlStr & " AND ca_ymd = '" & Replace(Ymd, "'", "''") & "' "
        SqlStr = SqlStr & " AND ca_cancel = '" & Replace(Cancel, "'", "''") & "' "
        SqlStr = SqlStr & " AND ca_sunapgu = '" & Replace(sunapGu, "'", "''") & "' "
        SqlStr = SqlStr & " AND ca_saup = '" & Replace(Saup, "'", "''") & "' "
        SqlStr = SqlStr & " AND ca_weibgu = '" & Replace(Weibgu, "'", "''") & "' "
        SqlStr = SqlStr & " AND ca_chart = '" & Replace(Chart, "'", "''") & "' "
        SqlStr = SqlStr & " AND ca_yuhyung = '" & Replace(Yuhyung, "'", "''") & "' "

        ' The Jinchal filter is added only when Weibgu is "2" and the settings for this Saup have
        ' kSetup10 set to "M" or kSetup28 set to "Y". In every other case rows match regardless of
        ' ca_jinchal, and the Jinchal argument is ignored.
        If (UCase(WKSREC(Saup).kSetup10) = "M" Or UCase(WKSREC(Saup).kSetup28) = "Y") And Trim(Weibgu) = "2" Then
            SqlStr = SqlStr & " AND ca_jinchal = '" & Replace(Jinchal, "'", "''") & "' "
        End If

        ' yNumber is a number and goes into the SQL unquoted, like snAuto in the other readers.
        SqlStr = SqlStr & " AND ca_number = " & yNumber & " "

        dt = My_SELECT(myCon, SqlStr, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Function
        End If

        myDR = dt.Rows(0)

        ' The first matching row is mapped by cashReadFromRs into the caller's ByRef record. True
        ' is returned only after that mapping completes.
        ocashR = cashReadFromRs(myDR)

        dt = Nothing

        cashReadFromChart = True
    End Function
End Module

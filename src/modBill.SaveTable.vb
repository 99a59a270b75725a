' Saves a payment record for one visit into tables whose names end in the first four characters of
' its Ymd, creating those tables first. saveTable runs the full path: it assigns numbers, checks
' approval, sends cash and card authorizations, and writes the sn, st and sl rows, then the card,
' cash, misu and ledger rows. After that it marks jsd rows and may send a notification.
' reSaveTable uses snAutoSeekTemp to find an existing sn row, rewrites its amounts and inserts it
' again. The PIInfo functions check piinformation for a matching encrypted resident number.
Imports System.Drawing.Printing
Imports System.IO
Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModCommon.clsEnd
Imports pelnodexVarSetup
Imports ConvenientLib
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Module modBill

    '''<summary>자동번호 찾는다.</summary>
    Public Function snAutoSeekTemp(snTbl As String, Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, snYmd As String, sunapGu As String, magamGu As String, Fymd As String, Lymd As String) As Double

        ' The table name is concatenated into the SQL, while the key values bind through the
        ' anonymous object, whose property names must match the @ placeholders.
        Dim sql As String = ""
        sql = sql & " SELECT sn_auto"
        sql = sql & " FROM " & snTbl & " "
        sql = sql & " WHERE sn_saup = @Saup "
        sql = sql & " AND sn_weibgu = @Weibgu "
        sql = sql & " AND sn_ymd = @snYmd  "
        sql = sql & " AND sn_chart = @Chart "
        sql = sql & " AND sn_yuhyung = @Yuhyung "

        ' sn_jinchal is matched only when Weibgu is "2" and either setting allows it. Otherwise
        ' Jinchal is still passed but the query does not use it.
        If (UCase(WKSREC(Saup).kSetup10) = "M" Or UCase(WKSREC(Saup).kSetup28) = "Y") And
                Trim(Weibgu) = "2" Then
            sql = sql & " AND sn_jinchal = @Jinchal "
        End If
        sql = sql & " AND sn_sunapgu = @sunapGu "

        '추가 2016-02-14
        If Trim(Weibgu) = "1" Then
            sql = sql & " AND sn_fymd = @Fymd "
            sql = sql & " AND sn_lymd = @Lymd "
        End If


        ' The first row's sn_auto is returned, with no ORDER BY, so the pick among several matches
        ' is not fixed. If no row matches, the result is 0, which reSaveTable treats as not found.
        For Each snAuto As Double In DpQuery(Of Double)(myCon, sql, New With {Saup, Weibgu, snYmd, Chart, Yuhyung, Jinchal, sunapGu, Fymd, Lymd}, WSREC.DBDir)
            Return snAuto
        Next
        Return 0

    End Function


    '''<summary>중복수납관련 마감인 경우 수정 테스트 2023년</summary>
    Public Function reSaveTable(ByRef tsnR As snRecord, logIndex As String) As Boolean
        ' Each table name is a prefix plus the first four characters of Ymd. TableCreate runs
        ' before any read or insert, so a new table exists in time.
        Dim snTbl As String = "sn" & Left(tsnR.Ymd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, snTbl)

        Dim snLogTbl As String = "snlog" & Left(tsnR.Ymd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, snLogTbl)

        '2013년 추가
        Dim stTbl As String = "st" & Left(tsnR.Ymd, 4)
        TableCreate(myCon, "", WSREC.DBDir, stTbl)
        Dim slTbl As String = "sl" & Left(tsnR.Ymd, 4)
        TableCreate(myCon, "", WSREC.DBDir, slTbl)

        ' The existing row is found with the same key fields the new record carries.
        Dim snAuto As Double = snAutoSeekTemp(snTbl, tsnR.Saup, tsnR.Weibgu, tsnR.Chart, tsnR.Yuhyung, tsnR.Jinchal, tsnR.Ymd, tsnR.sunapGu, tsnR.magamGu, tsnR.Fymd, tsnR.Lymd)

        '2023-06-05
        If snAuto = 0 Then
            Msg("저장불가", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Dim osnR As New snRecord
        If snReadFromAuto(snTbl, snAuto, osnR, False, False) = False Then
            Msg("저장불가", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        ' osnR keeps every stored field it read, such as its numbers and payment details. Only
        ' Ymd, the amounts and the day counts are taken from tsnR.
        osnR.Ymd = tsnR.Ymd

        osnR.ChongKumak = tsnR.ChongKumak
        osnR.chungKumak = tsnR.chungKumak
        osnR.boninKumak = tsnR.boninKumak
        osnR.bigupKumak = tsnR.bigupKumak
        osnR.JangKumak = tsnR.JangKumak
        osnR.jiwonKumak = tsnR.jiwonKumak
        osnR.pregKumak = tsnR.pregKumak
        osnR.pregBigup = tsnR.pregBigup
        osnR.DaebulKumak = tsnR.DaebulKumak
        osnR.sanghanKumak = tsnR.sanghanKumak
        osnR.All100 = tsnR.All100
        osnR.Chong = tsnR.Chong
        osnR.BChung = tsnR.BChung
        osnR.AChong = tsnR.AChong
        osnR.BChong = tsnR.BChong
        osnR.drugMargin = tsnR.drugMargin
        osnR.Schong = tsnR.Schong
        osnR.Ilsu = tsnR.Ilsu
        osnR.toyakIlsu = tsnR.toyakIlsu
        osnR.bBonKumak = tsnR.bBonKumak
        osnR.addBigup = tsnR.addBigup
        osnR.notPayKumak = tsnR.notPayKumak
        osnR.exemptKumak = tsnR.exemptKumak
        osnR.etcKumak3 = tsnR.etcKumak3

        ' These five fields are set to zero rather than copied, so the reinserted row carries none
        ' of their stored values.
        osnR.kiCash = 0
        osnR.kiCashYong = 0
        osnR.kiCard = 0
        osnR.kiDc = 0
        osnR.kiMisu = 0

        osnR.Str = tsnR.Str
        osnR.slR = tsnR.slR
        ' The row is written to the same three tables as in saveTable, in the same sn, st, sl
        ' order. No authorization, card, cash or notification step runs, and the result is True
        ' once the inserts return.
        snTableInsert(osnR, snTbl, snLogTbl, logIndex)
        stTableInsert(osnR, stTbl)
        slTableInsert(osnR, slTbl)
        Return True
    End Function

    ''2018-04-30 추가
    ''' <summary>저장</summary>
    Public Function saveTable(ByRef osnR As snRecord, logIndex As String, Optional kioskAC As Boolean = False, Optional notPrevSetting As Boolean = False) As Boolean

        ' Tables are created even for a temporary save, because the notSave return comes after
        ' this.
        Dim snTbl As String = "sn" & Left(osnR.Ymd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, snTbl)
        Dim snLogTbl As String = "snlog" & Left(osnR.Ymd, 4)
        TableCreate(myCon, "sunap", WSREC.DBDir, snLogTbl)
        '2013년 추가
        Dim stTbl As String = "st" & Left(osnR.Ymd, 4)
        TableCreate(myCon, "", WSREC.DBDir, stTbl)
        Dim slTbl As String = "sl" & Left(osnR.Ymd, 4)
        TableCreate(myCon, "", WSREC.DBDir, slTbl)

        ' A temporary save stops here with True, before any number is assigned or any row is
        ' written.
        If osnR.notSave Then Return True '임시저장

        '완료번호
        osnR.Number = myVal(maxYongsuNumberSeek(osnR.Ymd))
        If numberExistFromChart(snTbl, osnR.Saup, osnR.Weibgu, osnR.Chart, osnR.Yuhyung, osnR.Jinchal, osnR.Ymd, osnR.sunapGu, osnR.magamGu, osnR.Jymd, osnR.Fymd, osnR.Lymd, osnR.Num1, logIndex, osnR.jAuto) = False Then
            osnR.Num1 = maxNumberSeek(snTbl, osnR.Ymd)
        End If
        osnR.Num2 = maxNumberSeqSeek(snTbl, osnR.Ymd, osnR.Num1)

        ' memoMent joins Ymd and magamGu with no separator, so the day's date is followed directly
        ' by the closing code.
        osnR.memoMent = osnR.Ymd & osnR.magamGu
        osnR.Time = Format(Date.Now, "HH:mm:ss")
        osnR.Username = USERNAME

        ' For sunapGu "5" only the sn row is written, with the amounts as given. After that, the
        ' ByRef record's Cash, Card, CashYongKumak and wonSunapKumak are negated for the caller.
        ' For example, 10000 is stored and the caller then sees -10000.
        If Trim(osnR.sunapGu) = "5" Then
            '부분환불
            snTableInsert(osnR, snTbl, snLogTbl, logIndex)
            osnR.Cash = osnR.Cash * (-1)
            osnR.Card = osnR.Card * (-1)
            osnR.CashYongKumak = osnR.CashYongKumak * (-1)
            osnR.wonSunapKumak = osnR.wonSunapKumak * (-1)
            Return True
        Else
            ' prevYongsuSetting is skipped for sunapGu "6".
            If Trim(osnR.sunapGu) <> "6" Then prevYongsuSetting(osnR, notPrevSetting) '부분환불이후, 중복환불시 prev는 수납금액(환자부담) 
        End If

        ' careR is module-level state, not part of osnR. When this approval fails or is refused,
        ' the function returns False. osnR already holds its new numbers at that point, but no row
        ' has been written.
        If Trim(osnR.Yuhyung) = "05" And Trim(osnR.Weibgu) = "1" And Trim(careR.pregYn) = "1" Then
            If UCase(WSREC.Setup61) = "Y" Then
                If Message4InAdmission(careR, WKSREC(osnR.Saup).Yoyangno) = False Then  '진료승인받기
                    Return False
                End If
            Else
                MsgBox("2007년 7월 1일부터 의료급여환자는 진료승인을 받아야 합니다.!!" & vbCrLf &
                       "현컴퓨터에서는 승인을 받을수 없습니다.!! 환경설정을 확인하세요.!!", vbInformation, "누리의료정보 (주)")
                Return False
            End If
        End If


        ' Kiosk saves (jobGubun 20) append checkpoint lines to one file per day under BasePath.
        ' StreamWriter needs the KioskSuNapLog folder to exist already.
        Dim today As String = Date.Now.ToString("yyyyMMdd")
        Dim kioskLogPath As String = String.Format("{0}\KioskSuNapLog\KsnLog_{1}.txt", BasePath, today)
        If osnR.jobGubun = 20 Then
            Using sw As New StreamWriter(kioskLogPath, True)
                sw.WriteLine(String.Format("[{0}] - 차트번호 : {1}", Date.Now, osnR.Chart) & vbCrLf & " 진행작업 : 카드승인 전")
            End Using
        End If

        ' The cash receipt authorization runs before the card one. A failure in either returns
        ' False before any row is inserted.
        If osnR.cashAuth > 0 And osnR.CashYongKumak > 0 Then
            If cashAuthSend(osnR, False) = False Then
                MsgBox("현금영수증 승인중 오류가 발생하였습니다.!!" & vbCrLf & osnR.cashR.authErrorMsg, vbInformation, "누리의료정보 (주")
                Return False
            End If
        End If

        ' Online card authorization wins. The manual entry path runs only when cardAuth is off and
        ' cardManual is "1".
        If osnR.cardAuth And osnR.Card > 0 Then
            If cardAuthSend(osnR, kioskAC) = False Then
                Return False
            End If
        ElseIf Trim(osnR.cardManual) = "1" And osnR.Card > 0 Then '수기승인입력
            If cardManualInput(osnR) = False Then Return False
        End If

        If osnR.jobGubun = 20 Then
            Using sw As New StreamWriter(kioskLogPath, True)
                sw.WriteLine(String.Format("[{0}] - 차트번호 : {1}", Date.Now, osnR.Chart) & vbCrLf & " 진행작업 : 카드승인완료 후")
            End Using
        End If

        ' The sn row is written only after every authorization has succeeded.
        snTableInsert(osnR, snTbl, snLogTbl, logIndex)

        If osnR.jobGubun = 20 Then
            Using sw As New StreamWriter(kioskLogPath, True)
                sw.WriteLine(String.Format("[{0}] - 차트번호 : {1}", Date.Now, osnR.Chart) & vbCrLf & " 진행작업 : sn테이블 저장 후")
            End Using
        End If

        stTableInsert(osnR, stTbl)

        If osnR.jobGubun = 20 Then
            Using sw As New StreamWriter(kioskLogPath, True)
                sw.WriteLine(String.Format("[{0}] - 차트번호 : {1}", Date.Now, osnR.Chart) & vbCrLf & " 진행작업 : card테이블 저장 전")
            End Using
        End If

        ' jobGubun 1 skips the sl row.
        If osnR.jobGubun <> 1 Then slTableInsert(osnR, slTbl)

        '2018-09-28 의료비세부표 
        If osnR.MediSunapBool = "1" Then
            TableExist(myCon, "", WSREC.DBDir, "MediSunap", True)
            MediSunapInsert(osnR)
        End If

        ' The cash table row depends only on cashAuth, not on CashYongKumak. The card row's flags
        ' depend on MediSunapBool: when it is "1", kioskAC is not passed.
        If osnR.cashAuth > 0 Then cashTableInsert(osnR, False)
        If (osnR.cardAuth Or Trim(osnR.cardManual) = "1") And osnR.Card > 0 Then
            ''2018-08-27 수납전송 일단적용 키오스크에서 전송만 
            If osnR.MediSunapBool = "1" Then
                cardTableInsert(osnR, False, False, True)
            Else
                cardTableInsert(osnR, False, kioskAC, False)
            End If
        End If

        If osnR.jobGubun = 20 Then
            Using sw As New StreamWriter(kioskLogPath, True)
                sw.WriteLine(String.Format("[{0}] - 차트번호 : {1}", Date.Now, osnR.Chart) & vbCrLf & " 진행작업 : card테이블 저장 후")
            End Using
        End If

        ' tongYn is compared without regard to case.
        If UCase(osnR.tongYn) = "Y" Then tjTableInsert(osnR)
        If osnR.misuKumak > 0 Then misuTableInsert(osnR)

        '수진자원장   
        If Trim(osnR.Weibgu) = "2" Then
            Dim act = Sub(_snR As snRecord, _Hanbang As Boolean)
                          gdUpdate(New billRecord With {.Saup = _snR.Saup, .Weibgu = _snR.Weibgu, .Chart = _snR.Chart, .Yuhyung = _snR.Yuhyung, .Jinchal = _snR.Jinchal, .Ymd = _snR.Ymd}, _Hanbang)
                      End Sub
            act.Invoke(osnR, False)
            If WSREC.HanbangYn Then act.Invoke(osnR, True)
        Else
            '수납마감   
            If BaseListR.수납마감.사용 Then
                If Trim(CurrentUser.Part) = "9" Then clsEnd.pStatusSave("0100", osnR.Chart, osnR.Ending, osnR.Fymd, osnR.Lymd, CurrentUser)
            End If

        End If


        ' For sunapGu "2", jsd rows for this chart in the Fymd–Lymd range are flagged. Errors are
        ' swallowed so the save still returns True.
        If Trim(osnR.sunapGu) = "2" Then
            Try
                Dim sql As String = ""

                sql = sql & " UPDATE jsd SET "
                sql = sql & "        jsd_chk = '1', "
                sql = sql & "        jsd_etc1 = '1' " 'SMS
                sql = sql & " WHERE jsd_gubun = '2' "
                sql = sql & " AND  jsd_chart = @Chart  "
                sql = sql & " AND  jsd_ymd >= @Fymd "
                sql = sql & " AND  jsd_ymd <= @Lymd  "
                DpExecute(myCon, sql, New With {osnR.Chart, osnR.Fymd, osnR.Lymd}, WSREC.DBDir)
            Catch

            End Try
        End If

        '2022-01-18
        Select Case Trim(osnR.sunapGu)
            Case "4", "5", "6" 'MediHome_Edit
                GoTo EndSkip
            Case Else
        End Select


        Dim sRtnStr As String = ""
        ' The result has the form "flag/etc3". If etc3 itself contains "/", only its first piece
        ' survives; for example, "0/AB/C" gives Etc3 "AB".
        sRtnStr = MediHomeSMSSendExist(osnR.Chart, osnR.Num1, Left(osnR.Ymd, 4))
        Dim spArr() As String = Split(sRtnStr, "/")
        osnR.etcKumak5 = spArr(0)
        osnR.Etc3 = spArr(1)


        ' The notification is sent only for a payment dated today whose flag is still "0".
        If osnR.Ymd = Date.Now.ToString("yyyyMMdd") Then
            If osnR.etcKumak5 = "0" Then
                medihomeAlim(osnR.Saup, osnR.Chart, osnR.Jinchal, osnR.boninKumak, Left(osnR.Ymd, 4), osnR.Num1, osnR.Etc3)
            End If
        End If

EndSkip:

        Return True

    End Function

    ''' <summary>
    ''' The search scans every row with this Num1 and chart in that year's table, stopping at the
    ''' first row whose sn_kumak5 is "1". sEtc3 holds the etc3 of the last row read. With no rows,
    ''' the result is "0/" followed by nothing.
    ''' </summary>
    Private Function MediHomeSMSSendExist(Chart As String, snNum As String, YY As String) As String
        Dim isSend As Boolean = False
        Dim sVal As String = ""
        Dim sEtc3 As String = ""

        Dim sqlStr As String = String.Format(" SELECT sn_kumak5, sn_etc3 FROM sn{0} WHERE sn_num1 = @snNum and sn_chart = @Chart ", YY)
        Dim dts As IEnumerable(Of snchkRecord) = DpQuery(Of snchkRecord)(myCon, sqlStr, New With {snNum, Chart}, WSREC.DBDir)
        For Each dr As snchkRecord In dts
            sEtc3 = dr.snEtc3
            sVal = dr.snKumak5

            If sVal = "1" Then
                isSend = True
                Exit For
            End If
        Next

        If isSend Then
            Return "1/" & sEtc3
        Else
            Return "0/" & sEtc3
        End If

    End Function

    ''' <summary>
    ''' Sets the sn_kumak5 flag that MediHomeSMSSendExist reads, for every row with this number and
    ''' chart.
    ''' </summary>
    Private Sub MediHomeSMSSendInsert(Chart As String, snNum As String, YY As String)
        Dim sqlStr As String = String.Format(" UPDATE sn{0} Set sn_kumak5 = '1' WHERE sn_num1 = @snNum and sn_chart = @Chart ", YY)
        DpExecute(myCon, sqlStr, New With {snNum, Chart}, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Returns True if at least one active ('T') row matches. The resident number goes into the SQL
    ''' as Encryptsql's output instead of as a bound parameter.
    ''' </summary>
    Public Function PIInfoSeek3(Yoyangkiho As String, Jumin As String) As Boolean
        TableCreate(myCon, "", WSREC.DBDir, "piinformation")
        Dim sql As String = " SELECT " & Decryptsql("pi_jumin", "") & " FROM piinformation "
        sql = sql & " WHERE pi_yoyangkiho = @Yoyangkiho "
        sql = sql & " AND pi_jumin = " & Encryptsql(Jumin) & " "
        sql = sql & " AND pi_chk2 = 'T' "
        For Each row As Object In DpQuery(Of Object)(myCon, sql, New With {Yoyangkiho}, WSREC.DBDir)
            Return True
        Next
        Return False
    End Function

    Public Function PIInfoSeeks(Yoyangkiho As String, Chart As String) As Boolean
        '수진자 주민번호
        Dim sql As String = ""
        Dim dt As DataTable
        Dim Jumin As String = ""

        ' If several wj rows share the chart, the last one's number is used. If there are none,
        ' the function returns False before piinformation is touched.
        sql = String.Format(" SELECT {0} FROM wj WHERE wj_chart = @Chart ", Decryptsql("wj_jumin", "wjjumin"))
        Dim found As Boolean = False
        For Each wjJumin As String In DpQuery(Of String)(myCon, sql, New With {Chart}, WSREC.DBDir)
            Jumin = wjJumin
            found = True
        Next
        If Not found Then
            Return False
        End If
        sql = ""
        dt = Nothing

        TableCreate(myCon, "", WSREC.DBDir, "piinformation")
        ' This is the same match PIInfoSeek3 makes, applied to the number just read from wj.
        sql = String.Format(" SELECT {0} FROM piinformation 
             WHERE pi_yoyangkiho = @Yoyangkiho   
             AND pi_jumin = {1} AND pi_chk2 = 'T' ", Decryptsql("pi_jumin", ""), Encryptsql(Jumin))

        For Each row As Object In DpQuery(Of Object)(myCon, sql, New With {Yoyangkiho}, WSREC.DBDir)
            Return True
        Next
        Return False

    End Function

End Module

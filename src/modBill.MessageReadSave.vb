' Loads and stores one row of the nmessage4in table for a message4InRecord, matching the row on
' eight key fields (Saup, Weibgu, Chart, Yuhyung, Ibymd, Chymd, Teymd, Jabo) plus a msg4_gubun of
' 0, 1 or 2. Message4InRead copies the first matching row into the record and decrypts the
' resident number, while nMessage4InSave updates the matching row or inserts a new one. Both build
' SQL text by hand, with Msg4Str escaping every string value, and run it through the module-level
' myCon connection against the database in modCommon.WSREC.DBDir. The encryption type written on
' save is the one read back to decrypt, so the two methods must agree on msg4_enctype.
Imports System
Imports System.Math
Imports System.Data
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports ThoughtWorks.QRCode.Codec
Imports pelnodexModComSpread.modComSpread
Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient

Partial Module modBill

    ''' <summary>
    ''' Turns Nothing into an empty string, then escapes it with the MySQL helper so quotes and
    ''' backslashes cannot end the surrounding '...' literal. Every string value placed in SQL in
    ''' this file passes through here.
    ''' </summary>
    Private Function Msg4Str(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Fills careR from the stored row and returns True, or shows a message and returns False when
    ''' no row exists. careR is ByRef, so the caller's record is updated in place, and only the key
    ''' fields need to be set before the call.
    ''' </summary>
    Private Function Message4InRead(ByRef careR As pelnodexCalculateStructure.clsCalculateStructure.message4InRecord) As Boolean

        Dim szSql As String = ""
        Dim rsTable As DataTable

        szSql = ""
        ' Besides all columns, selects the decrypted msg4_jumin expression produced by Decryptsql,
        ' which is read back below under the name msg4jumin.
        szSql = szSql & " SELECT *, " & modCommon.Decryptsql("msg4_jumin", "msg4jumin") & ""
        szSql = szSql & " FROM nmessage4in "
        ' The eight key conditions here must stay identical to those in nMessage4InSave, or a
        ' saved row would not be found again on read.
        szSql = szSql & " WHERE msg4_saup = '" & Msg4Str(careR.Saup) & "' "
        szSql = szSql & "   AND msg4_weibgu = '" & Msg4Str(careR.Weibgu) & "' "
        szSql = szSql & "   AND msg4_chart = '" & Msg4Str(careR.Chart) & "' "
        szSql = szSql & "   AND msg4_yuhyung = '" & Msg4Str(careR.Yuhyung) & "' "
        szSql = szSql & "   AND msg4_ibymd = '" & Msg4Str(careR.Ibymd) & "' "
        szSql = szSql & "   AND msg4_chymd = '" & Msg4Str(careR.Chymd) & "' "
        szSql = szSql & "   AND msg4_teymd = '" & Msg4Str(careR.Teymd) & "' "
        szSql = szSql & "   AND msg4_jabo = '" & Msg4Str(careR.Jabo) & "' "
        ' Rows whose msg4_gubun is anything other than 0, 1 or 2 are ignored by both the read and
        ' the save lookup.
        szSql = szSql & "   AND ( msg4_gubun = '0' OR msg4_gubun = '1' OR msg4_gubun = '2' ) "
        rsTable = modCommon.My_SELECT(myCon, szSql, modCommon.WSREC.DBDir)

        ' With no match, the user is told the patient's confirmation list is missing and asked to
        ' search again. careR is left unchanged.
        If rsTable.Rows.Count = 0 Then
            MsgBox(careR.Suname & "님의 의료급여 진료확인리스트가 없습니다.!!" & vbCrLf & "재 검색해 주세요.!!", MsgBoxStyle.Information, "한 누 리 정 보 (주)")
            Message4InRead = False
            rsTable = Nothing
        Else
            ' Only Rows(0) is used. If the key ever matched several rows, the first one returned
            ' wins.
            careR.Auto = rsTable.Rows(0).Item("msg4_auto")                                                                          '시리얼번호
            careR.Kwamok = Trim(rsTable.Rows(0).Item("msg4_kwamok") & "")                                                           ' Char(1)     진료과목(1:입원 2:내료 3:정신 4:약제)
            careR.Gubun = Trim(rsTable.Rows(0).Item("msg4_gubun") & "")                                                             'Char(1)      입원, 외래 구분(0:외래 1:입원)
            ' Decryption takes two stages: the SQL expression gives msg4jumin, then DecryptValue
            ' applies the method named in msg4_enctype for that same row.
            careR.Jumin = modCommon.DecryptValue(Trim(rsTable.Rows(0).Item("msg4jumin") & ""), Trim(rsTable.Rows(0).Item("msg4_enctype") & ""))
            careR.Suname = Trim(rsTable.Rows(0).Item("msg4_suname") & "")                                                           'Char(12)     수진자 성명
            careR.Jongbl = Trim(rsTable.Rows(0).Item("msg4_jongbl") & "")                                                           'Char(6)      요양 종별기호
            ' Numeric columns are assigned straight from the row without Trim or the & ""
            ' conversion used for the text columns.
            careR.Ilsu = rsTable.Rows(0).Item("msg4_ilsu")                                                                          'Int           입원일수
            careR.toyakIlsu = rsTable.Rows(0).Item("msg4_toyakilsu")                                                                'Int           투약일수
            careR.bonKumak = rsTable.Rows(0).Item("msg4_bonkumak")                                                                  '보험급여대상 진료 본인부담금
            careR.dmdKumak = rsTable.Rows(0).Item("msg4_dmdkumak")                                                                  '보험급여대상 진료 수진자부담금
            careR.chungKumak = rsTable.Rows(0).Item("msg4_chungkumak")                                                              '보험급여대상 진료 공단부담금
            careR.dmdRest = rsTable.Rows(0).Item("msg4_dmdrest")                                                                    '비급여 진료 수진자부담금
            careR.skCode = Trim(rsTable.Rows(0).Item("msg4_skcode") & "")                                                           'Char(11)     사업장기호(실외래)
            careR.outKiho = Trim(rsTable.Rows(0).Item("msg4_outykiho") & "")                                                        'Char(8)      외래기관기호(의원, 약국일때)
            careR.inGubun = Trim(rsTable.Rows(0).Item("msg4_ingubun") & "")                                                         'Char(1)      입원구분(0:일반 2:정신) '
            careR.GyobuYN = Trim(rsTable.Rows(0).Item("msg4_gyobuyn") & "")                                                         'Char(1)      퇴원후 외박여부(Y/N)
            careR.Gyobu = Trim(rsTable.Rows(0).Item("msg4_gyobu") & "")                                                             'Char(5)      퇴원후 외박일수
            careR.disNumber = Trim(rsTable.Rows(0).Item("msg4_disnumber") & "")                                                     'Char(15)     퇴원 의뢰서에 부여된 일련번호
            careR.SpecialCode = Trim(rsTable.Rows(0).Item("msg4_specialcode") & "")                                                 'Char(10)
            careR.requestYn = Trim(rsTable.Rows(0).Item("msg4_requestyn") & "")                                                     'Char(1)      수진자의 퇴원 연기신청 여부(Y/N)
            careR.clientInfo = Trim(rsTable.Rows(0).Item("msg4_clientinfo") & "")                                                   'Char(20)     의뢰한 사람의 소속
            careR.clientJumin = Trim(rsTable.Rows(0).Item("msg4_clientjumin") & "")                                                 'Char(14)     의뢰인 주민번호
            careR.sendDate = Trim(rsTable.Rows(0).Item("msg4_senddate") & "")                                                       'Char(8)      전입한날
            careR.admType = Trim(rsTable.Rows(0).Item("msg4_admtype") & "")                                                         'Char(1)      확인서 구분(4. 연기신청)
            careR.admNumber = Trim(rsTable.Rows(0).Item("msg4_admnumber") & "")                                                     'Char(10)     확인번호
            careR.admIlsu = rsTable.Rows(0).Item("msg4_admilsu")                                                                    'Int            입원일수
            careR.admToyakIlsu = rsTable.Rows(0).Item("msg4_admtoyakilsu")                                                          'Int            투약일수
            ' The adm* fields mirror the plain fields above for the confirmation section; on
            ' insert, nMessage4InSave fills them with blanks, zeros, '1' or 'N'.
            careR.admbonKumak = rsTable.Rows(0).Item("msg4_admbonkumak")                                                            '보험급여대상 
            careR.admdmdKumak = rsTable.Rows(0).Item("msg4_admdmdkumak")                                                            '수진자부담금
            careR.admchungKumak = rsTable.Rows(0).Item("msg4_admchungkumak")                                                        '공단부담금
            careR.admdmdRest = rsTable.Rows(0).Item("msg4_admdmdrest")                                                              '수진자부담금
            careR.admskCode = Trim(rsTable.Rows(0).Item("msg4_admskcode") & "")                                                     'Char(11)      사업장기호(개설자신고번호)4번째전자자료사용
            careR.adminGubun = Trim(rsTable.Rows(0).Item("msg4_admingubun") & "")                                                   'Char(1)       입원구분(0 일반/정신)
            careR.admGyobuYN = Trim(rsTable.Rows(0).Item("msg4_admgyobuyn") & "")                                                   'Char(1)       퇴원후외박여부(Y/N)
            careR.admGyobu = Trim(rsTable.Rows(0).Item("msg4_admgyobu") & "")                                                       'Char(5)       퇴원후외박일수
            careR.admdisNumber = Trim(rsTable.Rows(0).Item("msg4_admdisnumber") & "")                                               'Char(15)      퇴원의뢰서부여된일련번호  
            careR.admSpecialcode = Trim(rsTable.Rows(0).Item("msg4_admspecialcode") & "")                                           'Char(10)
            careR.admDate = Trim(rsTable.Rows(0).Item("msg4_admdate") & "")                                                         'Char(8)       입원일/퇴원예정일
            careR.admProgram = Trim(rsTable.Rows(0).Item("msg4_admprogram") & "")                                                   'Char(10)       
            ' The can* fields hold the cancellation section; nMessage4InSave only writes them on
            ' insert, as blanks and zeros.
            careR.canType = Trim(rsTable.Rows(0).Item("msg4_cantype") & "")                                                         'Char(1)      확인서 구분(5. 입원취소통보입원일 o)
            careR.candmdRest = rsTable.Rows(0).Item("msg4_candmdrest")                                                              '입원 일수 및 취소금액   
            careR.canDate = Trim(rsTable.Rows(0).Item("msg4_candate") & "")                                                         'Char(8)      입원취소일(입원 시작일)    
            careR.canclientInfo = Trim(rsTable.Rows(0).Item("msg4_canclientinfo") & "")                                             'Char(18)     의뢰한사람의 소속
            careR.canclientJumin = Trim(rsTable.Rows(0).Item("msg4_canclientjumin") & "")                                           'Char(18)     의뢰인 주민번호
            careR.Etc1 = Trim(rsTable.Rows(0).Item("msg4_etc1") & "")
            careR.Etc2 = Trim(rsTable.Rows(0).Item("msg4_etc2") & "")
            careR.Etc3 = Trim(rsTable.Rows(0).Item("msg4_etc3") & "")
            careR.Etc4 = Trim(rsTable.Rows(0).Item("msg4_etc4") & "")
            careR.Etc5 = Trim(rsTable.Rows(0).Item("msg4_etc5") & "")
            ' The four preg* values and their adm* counterparts carry the pregnancy and childbirth
            ' amounts; pregRest is the value nMessage4InSave derived before inserting.
            careR.pregYn = Trim(rsTable.Rows(0).Item("msg4_pregyn") & "")                                     'Char(1)     본인부담금 차감 상해구분
            careR.pregKumak = rsTable.Rows(0).Item("msg4_pregkumak")                                          '임신출산에 따른 본인부담금
            careR.pregBigup = rsTable.Rows(0).Item("msg4_pregbigup")                                          '임신출산에 따른 총진료비
            careR.pregRest = rsTable.Rows(0).Item("msg4_pregrest")                                            '임신출산 타기관잔액
            careR.admpregYn = Trim(rsTable.Rows(0).Item("msg4_admpregyn") & "")                               'Char(1)     본인부담금 차감 상해구분
            careR.admpregKumak = rsTable.Rows(0).Item("msg4_admpregkumak")                                    '임신출산에 따른 본인부담금
            careR.admpregBigup = rsTable.Rows(0).Item("msg4_admpregbigup")                                    '임신출산에 따른 총진료비
            careR.admpregRest = rsTable.Rows(0).Item("msg4_admpregrest")                                      '임신출산 타기관잔액
            careR.canpregRest = rsTable.Rows(0).Item("msg4_canpregrest")                                      '입원취소 임신출산 타기관잔액    

            rsTable = Nothing
            ' The return value is set by assigning to the function name, so both branches must set
            ' it.
            Message4InRead = True
        End If
    End Function

    ''' <summary>
    ''' Writes careR to nmessage4in: inserts when no row matches the key and gubun filter, otherwise
    ''' updates the matched row in place. Only careR.pregRest is changed on the caller's record.
    ''' </summary>
    Public Sub nMessage4InSave(ByRef careR As pelnodexCalculateStructure.clsCalculateStructure.message4InRecord)

        Dim szSql As String = ""
        Dim rsTable As DataTable

        ' The remaining balance is the earlier balance minus this bill's pregnancy amount, e.g.
        ' m2pregRest 500000 and pregKumak 120000 give pregRest 380000. This runs before either
        ' branch, but only the insert writes msg4_pregrest; the UPDATE below does not list it.
        careR.pregRest = careR.m2pregRest - careR.pregKumak

        szSql = ""
        ' Same lookup as Message4InRead, without the decrypt column, used only to choose between
        ' insert and update and to get msg4_auto.
        szSql = szSql & " SELECT * FROM nmessage4in "
        szSql = szSql & " WHERE msg4_saup = '" & Msg4Str(careR.Saup) & "' "
        szSql = szSql & "   AND msg4_weibgu = '" & Msg4Str(careR.Weibgu) & "' "
        szSql = szSql & "   AND msg4_chart = '" & Msg4Str(careR.Chart) & "' "
        szSql = szSql & "   AND msg4_yuhyung = '" & Msg4Str(careR.Yuhyung) & "' "
        szSql = szSql & "   AND msg4_ibymd = '" & Msg4Str(careR.Ibymd) & "' "
        szSql = szSql & "   AND msg4_chymd = '" & Msg4Str(careR.Chymd) & "' "
        szSql = szSql & "   AND msg4_teymd = '" & Msg4Str(careR.Teymd) & "' "
        szSql = szSql & "   AND msg4_jabo = '" & Msg4Str(careR.Jabo) & "' "
        szSql = szSql & "   AND ( msg4_gubun = '0' OR msg4_gubun = '1' OR msg4_gubun = '2' ) "
        rsTable = modCommon.My_SELECT(myCon, szSql, modCommon.WSREC.DBDir)

        If rsTable.Rows.Count = 0 Then
            szSql = ""
            ' The column list and VALUES list must stay in the same order and have the same count.
            ' Adding a column means adding it to both at the same position.
            szSql = szSql & "REPLACE INTO nmessage4in "
            szSql = szSql & " ( msg4_auto, msg4_saup, msg4_weibgu, msg4_chart, msg4_yuhyung, msg4_ibymd, msg4_chymd, msg4_teymd, msg4_jabo, msg4_kwamok, msg4_gubun, msg4_jumin, msg4_suname, msg4_jongbl, msg4_ilsu, "
            szSql = szSql & " msg4_toyakilsu, msg4_bonkumak, msg4_dmdkumak, msg4_chungkumak, msg4_dmdrest, msg4_skcode, msg4_outykiho, msg4_ingubun, msg4_gyobuyn, msg4_gyobu, msg4_disnumber, msg4_specialcode, "
            szSql = szSql & " msg4_requestyn, msg4_clientinfo, msg4_clientjumin, msg4_senddate, msg4_admtype, msg4_admnumber, msg4_admilsu, msg4_admtoyakilsu, msg4_admbonkumak, msg4_admdmdkumak, msg4_admchungkumak, "
            szSql = szSql & " msg4_admdmdrest, msg4_admskcode, msg4_admingubun, msg4_admgyobuyn, msg4_admgyobu, msg4_admdisnumber, msg4_admspecialcode, msg4_admdate, msg4_admprogram, msg4_cantype, msg4_candmdrest, "
            szSql = szSql & " msg4_candate, msg4_canclientinfo, msg4_canclientjumin, msg4_etc1, msg4_etc2, msg4_etc3, msg4_etc4, msg4_etc5, msg4_pregyn, msg4_pregkumak, msg4_pregbigup, msg4_pregrest, msg4_admpregyn, "
            szSql = szSql & " msg4_admpregkumak, msg4_admpregbigup, msg4_admpregrest, msg4_canpregrest, msg4_enctype )"
            szSql = szSql & " VALUES ( "
            ' msg4_auto is given NULL, and msg4_gubun is always written as '0' for a new row.
            szSql = szSql & " NULL, '" & Msg4Str(careR.Saup) & "', '" & Msg4Str(careR.Weibgu) & "', '" & Msg4Str(careR.Chart) & "', '" & Msg4Str(careR.Yuhyung) & "', '" & Msg4Str(careR.Ibymd) & "', '" & Msg4Str(careR.Chymd) & "', '" & Msg4Str(careR.Teymd) & "', '" & Msg4Str(careR.Jabo) & "', '" & Msg4Str(careR.Kwamok) & "', '0', "
            ' Encryptsql returns an SQL expression, so it is not wrapped in quotes like the other
            ' strings. Numeric fields are joined as bare numbers.
            szSql = szSql & " " & Encryptsql(careR.Jumin) & ", '" & Msg4Str(careR.Suname) & "', '" & Msg4Str(careR.Jongbl) & "', " & careR.Ilsu & ", " & careR.toyakIlsu & ", " & careR.bonKumak & ", " & careR.dmdKumak & ", " & careR.chungKumak & ", " & careR.dmdRest & ", "
            ' Columns not taken from careR get fixed values: outykiho, gyobu, disnumber,
            ' specialcode and the client fields empty, requestyn 'N', the adm amounts 0,
            ' admingubun '1', admgyobuyn 'N', and cantype a single space.
            szSql = szSql & " '" & Msg4Str(careR.skCode) & "', '', '" & Msg4Str(careR.inGubun) & "', '" & Msg4Str(careR.GyobuYN) & "', '', '', '', 'N', '', '', '', '', '', 0, 0, 0, 0, 0, 0, '', '1', 'N', '', '', '', '', '" & Msg4Str(careR.admProgram) & "', ' ', 0, "
            ' After the cancellation and Etc fields, all empty, come the pregnancy values, then
            ' admpregyn '0' with zero adm and cancellation balances. The encryption type saved is
            ' WSREC.Setup237, matching what Message4InRead passes to DecryptValue.
            szSql = szSql & " '', '', '', '', '', '', '', '', '" & Msg4Str(careR.pregYn) & "', " & careR.pregKumak & ", " & careR.pregBigup & ", " & careR.pregRest & ", '0', 0, 0, 0, 0, '" & Msg4Str(modCommon.WSREC.Setup237) & "' ) "
            modCommon.My_EXECUTE(myCon, szSql, modCommon.WSREC.DBDir)
        Else
            ' The existing row's serial number is kept so the UPDATE targets exactly that row.
            Dim autoNo As Double = rsTable.Rows(0).Item("msg4_auto")

            szSql = ""
            szSql = szSql & " UPDATE nmessage4in SET "
            ' The encryption type is rewritten together with msg4_jumin, so a row re-encrypted
            ' under the current setting still decrypts correctly on the next read.
            szSql = szSql & "        msg4_enctype = '" & Msg4Str(modCommon.WSREC.Setup237) & "', "
            szSql = szSql & "        msg4_jumin = " & Encryptsql(careR.Jumin) & ", "
            ' Unlike the insert, the name is trimmed before it is stored here.
            szSql = szSql & "        msg4_suname = '" & Msg4Str(Trim(careR.Suname)) & "', "
            ' The update touches only these columns. Gubun, the other adm*, can* and Etc columns,
            ' and msg4_pregrest keep their stored values.
            szSql = szSql & "        msg4_kwamok = '" & Msg4Str(careR.Kwamok) & "', "
            szSql = szSql & "        msg4_ilsu = " & careR.Ilsu & ", "
            szSql = szSql & "        msg4_toyakilsu = " & careR.toyakIlsu & ", "
            szSql = szSql & "        msg4_bonkumak = " & careR.bonKumak & ", "
            szSql = szSql & "        msg4_dmdkumak = " & careR.dmdKumak & ", "
            szSql = szSql & "        msg4_chungkumak = " & careR.chungKumak & ", "
            szSql = szSql & "        msg4_dmdrest = " & careR.dmdRest & ", "
            szSql = szSql & "        msg4_skcode = '" & Msg4Str(careR.skCode) & "', "
            szSql = szSql & "        msg4_ingubun = '" & Msg4Str(careR.inGubun) & "', "
            szSql = szSql & "        msg4_gyobuyn = '" & Msg4Str(careR.GyobuYN) & "', "
            szSql = szSql & "        msg4_pregyn = '" & Msg4Str(careR.pregYn) & "', "
            szSql = szSql & "        msg4_pregkumak = " & careR.pregKumak & ", "
            szSql = szSql & "        msg4_pregbigup = " & careR.pregBigup & ", "
            szSql = szSql & "        msg4_admprogram = '" & Msg4Str(careR.admProgram) & "' "
            ' Matching on msg4_auto and on the full key together restricts the change to the row
            ' found by the lookup above.
            szSql = szSql & " WHERE msg4_auto = " & autoNo & " "
            szSql = szSql & "   AND msg4_saup = '" & Msg4Str(careR.Saup) & "' "
            szSql = szSql & "   AND msg4_weibgu = '" & Msg4Str(careR.Weibgu) & "' "
            szSql = szSql & "   AND msg4_chart = '" & Msg4Str(careR.Chart) & "' "
            szSql = szSql & "   AND msg4_yuhyung = '" & Msg4Str(careR.Yuhyung) & "' "
            szSql = szSql & "   AND msg4_ibymd = '" & Msg4Str(careR.Ibymd) & "' "
            szSql = szSql & "   AND msg4_chymd = '" & Msg4Str(careR.Chymd) & "' "
            szSql = szSql & "   AND msg4_teymd = '" & Msg4Str(careR.Teymd) & "' "
            szSql = szSql & "   AND msg4_jabo = '" & Msg4Str(careR.Jabo) & "' "
            modCommon.My_EXECUTE(myCon, szSql, modCommon.WSREC.DBDir)
        End If

        ' Only the local reference is cleared. The caller sees the result solely through
        ' careR.pregRest and the stored row.
        rsTable = Nothing

    End Sub

End Module

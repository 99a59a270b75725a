' Builds a payment record from one database row and fills in values that the row leaves blank by
' querying other tables. snReadFromRs copies each sn_ column into a
' clsCalculateStructure.snRecord, trimming text and normalising a few fields. It then derives
' totals and a day count, and looks up further values through KwamokSeek, ktMyungSeek, jongblSeek,
' sunameSeek and itGubunSeek, each of which queries through My_SELECT on the shared myCon
' connection. stReadFromSnAuto is a separate entry point that loads the first row matching a
' numeric key from a caller-named table and passes it to stReadFromRs.
Imports pelnodexCalculateStructure
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Partial Module modBill
  ''' <summary>
  ''' Text columns use Trim(x &amp; "") so DBNull becomes "" instead of raising an error. Numeric
  ''' columns are assigned directly, so the row must hold non-null values there. Several fields are
  ''' stored twice under a second name (Etc14 and cardManual, etcKumak1 to 4 and their aliases), so
  ''' code reading either name sees the same value.
  ''' </summary>
  Public Function snReadFromRs(dR As DataRow) As clsCalculateStructure.snRecord
    Dim o_snR As New clsCalculateStructure.snRecord
    o_snR.Initialize()
    o_snR.Saup = Trim(dR("sn_saup") & "")
    o_snR.Weibgu = Trim(dR("sn_weibgu") & "")
    o_snR.Ymd = Trim(dR("sn_ymd") & "")
    o_snR.Number = dR("sn_number")
    o_snR.Chart = Trim(dR("sn_chart") & "")
    o_snR.Yuhyung = Trim(dR("sn_yuhyung") & "")
    o_snR.sunapGu = Trim(dR("sn_sunapgu") & "")
    o_snR.magamGu = Trim(dR("sn_magamgu") & "")
    o_snR.Jinchal = Trim(dR("sn_jinchal") & "")
    o_snR.Cash = dR("sn_cash")
    o_snR.Card = dR("sn_card")
    o_snR.misuKumak = dR("sn_misukumak")
    o_snR.MisuSayu = Trim(dR("sn_misusayu") & "")
    o_snR.dcKumak = dR("sn_dckumak")
    o_snR.dcSayu = Trim(dR("sn_dcsayu") & "")
    o_snR.Hbymd = Trim(dR("sn_hbymd") & "")
    o_snR.hbKumak = dR("sn_hbkumak")
    o_snR.hbSayu = Trim(dR("sn_hbsayu") & "")
    o_snR.Fymd = Trim(dR("sn_fymd") & "")
    o_snR.Lymd = Trim(dR("sn_lymd") & "")
    o_snR.wonSunapKumak = dR("sn_wonsunapkumak")
    o_snR.MisuTot = dR("sn_misutot")
    o_snR.Time = Trim(dR("sn_time") & "")
    o_snR.ChongKumak = dR("sn_chongkumak")
    o_snR.chungKumak = dR("sn_chungkumak")
    o_snR.boninKumak = dR("sn_boninkumak")
    o_snR.bigupKumak = dR("sn_bigupkumak")
    o_snR.memoMent = Trim(dR("sn_memoment") & "")
    o_snR.Username = Trim(dR("sn_username") & "")
    o_snR.CashYongKumak = dR("sn_cashyongkumak")
    o_snR.cashYongGubun = Trim(dR("sn_cashyonggubun") & "")
    o_snR.sinbunNum = DecryptValue(Trim(dR("sn_sinbunnumA") & ""), "")
    o_snR.cashYongNum = Trim(dR("sn_cashyongnum") & "")
    o_snR.JangKumak = dR("sn_jangkumak")
    o_snR.DaebulKumak = dR("sn_daebulkumak")
    o_snR.sanghanKumak = dR("sn_sanghankumak")
    o_snR.All100 = dR("sn_all100")
    o_snR.Chong = dR("sn_chong")
    o_snR.BChung = dR("sn_bchung")
    o_snR.AChong = dR("sn_achong")
    o_snR.BChong = dR("sn_bchong")
    o_snR.Auto = dR("sn_auto")
    o_snR.Jymd = Trim(dR("sn_jymd") & "")
    o_snR.jAuto = dR("sn_jauto")
    o_snR.Chamgo = Trim(dR("sn_chamgo") & "")
    o_snR.prevChong = dR("sn_prevchong")
    o_snR.prevChung = dR("sn_prevchung")
    o_snR.PrevBon = dR("sn_prevbon")
    o_snR.prevBigup = dR("sn_prevbigup")
    o_snR.prevJang = dR("sn_prevjang")
    o_snR.prevDaebul = dR("sn_prevdaebul")
    o_snR.prevSang = dR("sn_prevsang")
    o_snR.prevAll100 = dR("sn_prevall100")
    o_snR.prevAllChong = dR("sn_prevallchong")
    o_snR.prevBChung = dR("sn_prevbchung")
    o_snR.prevAChong = dR("sn_prevachong")
    o_snR.prevBChong = dR("sn_prevbchong")
    o_snR.prevCash = dR("sn_prevcash")
    o_snR.prevCashYong = dR("sn_prevcashyong")
    o_snR.prevCard = dR("sn_prevcard")
    o_snR.prevDc = dR("sn_prevdc")
    o_snR.prevMisu = dR("sn_prevmisu")
    o_snR.prevHb = dR("sn_prevhb")

    o_snR.Suname = Trim(dR("sn_suname") & "")
    o_snR.Gonghyu = Trim(dR("sn_gonghyu") & "")
    o_snR.kwaMyung = Trim(dR("sn_kwamok") & "")
    o_snR.drgCode = Trim(dR("sn_drgcode") & "")
    o_snR.bsCode = Trim(dR("sn_bscode") & "")
    o_snR.Jongbl = Trim(dR("sn_jongbl") & "")
    o_snR.Pymd = Trim(dR("sn_pymd") & "")
    o_snR.saupNO = Trim(dR("sn_saupno") & "")
    o_snR.Sangho = Trim(dR("sn_sangho") & "")
    o_snR.Daepyo = Trim(dR("sn_daepyo") & "")
    o_snR.Juso = Trim(dR("sn_juso") & "")
    o_snR.tongYn = Trim(dR("sn_tongyn") & "")
    ' Any value other than y or Y, including blank, becomes "N". A lower-case "y" passes the UCase
    ' test and is kept as read.
    If UCase(o_snR.tongYn) <> "Y" Then o_snR.tongYn = "N"
    o_snR.Tongjang = Trim(dR("sn_tongjang") & "")
    o_snR.kiCash = dR("sn_kicash")
    o_snR.kiCashYong = dR("sn_kicashyong")
    o_snR.kiCard = dR("sn_kicard")
    o_snR.kiDc = dR("sn_kidc")
    o_snR.kiHb = dR("sn_kihb")
    o_snR.kiMisu = dR("sn_kimisu")
    ' Every ki amount is added except kiHb, which is subtracted. Card 10000, cash 5000, dc 1000,
    ' cashyong 0, misu 0 and hb 2000 give 14000.
    o_snR.kiTotal = o_snR.kiCard + o_snR.kiCashYong + o_snR.kiCash + o_snR.kiDc + o_snR.kiMisu - o_snR.kiHb
    ' Val reads only leading numeric characters, so blank or non-numeric text gives 0 and "12abc"
    ' gives 12.
    o_snR.jiwonKumak = Val(Trim(dR("sn_etc1") & ""))
    o_snR.pregKumak = Val(Trim(dR("sn_etc2") & ""))
    o_snR.Duty = Trim(dR("sn_etc3") & "")
    o_snR.gongKumak = Val(Trim(dR("sn_etc4") & ""))
    o_snR.vatKumak = Val(Trim(dR("sn_etc5") & ""))
    o_snR.drugMargin = dR("sn_drugmargin")
    o_snR.Schong = dR("sn_schong")
    o_snR.notNapbu = dR("sn_notnapbu")
    o_snR.Etc6 = Trim(dR("sn_etc6") & "")
    o_snR.Etc7 = Trim(dR("sn_etc7") & "")
    o_snR.Etc8 = Trim(dR("sn_etc8") & "")
    o_snR.Etc9 = Trim(dR("sn_etc9") & "")
    o_snR.Etc10 = Trim(dR("sn_etc10") & "")
    o_snR.Ilsu = Val(Trim(dR("sn_etc11") & ""))
    o_snR.Etc12 = Trim(dR("sn_etc12") & "")
    o_snR.Etc13 = Trim(dR("sn_etc13") & "")
    o_snR.dataIndex = Val(o_snR.Etc13)
    o_snR.Etc14 = Trim(dR("sn_etc14") & "")
    o_snR.cardManual = o_snR.Etc14
    o_snR.MediSunapBool = Trim(dR("sn_etc15") & "")
    o_snR.etcKumak1 = dR("sn_kumak1")
    o_snR.notPayKumak = o_snR.etcKumak1
    o_snR.etcKumak2 = dR("sn_kumak2")
    o_snR.Ending = o_snR.etcKumak2
    o_snR.etcKumak3 = dR("sn_kumak3")
    o_snR.exemptKumak = o_snR.etcKumak3
    o_snR.etcKumak4 = dR("sn_kumak4")
    o_snR.coronaIndex = o_snR.etcKumak4
    o_snR.etcKumak5 = dR("sn_kumak5")
    o_snR.Num1 = Trim(dR("sn_num1") & "")
    o_snR.Num2 = Trim(dR("sn_num2") & "")
    ' The day count is derived only when sn_etc11 produced 0 and both dates format into valid
    ' dates. It counts inclusively: the same day for both gives 1, and two days apart gives 3.
    If o_snR.Ilsu = 0 And IsDate(Format(myVal(o_snR.Fymd), "0000-00-00")) And
       IsDate(Format(myVal(o_snR.Lymd), "0000-00-00")) Then
      o_snR.Ilsu = DateDiff("d",
                            Format(myVal(o_snR.Fymd), "0000-00-00"),
                            Format(myVal(o_snR.Lymd), "0000-00-00")) + 1
    End If
    Dim myYmd As String = ""
    ' The configured setting decides whether the lookup below uses the last or the first date of
    ' the range.
    If clsBaseList.Exists("영수증진료실설정", "사용") Then
      myYmd = o_snR.Lymd
    Else
      myYmd = o_snR.Fymd
    End If
    o_snR.Kwamok = KwamokSeek(myCon, o_snR.Jinchal, myYmd)
    If Trim(o_snR.Kwamok) = "" Then
      ' If the single-date lookup returns blank, the lookup is retried with both ends of the
      ' range.
      o_snR.Kwamok = KwamokSeek(myCon, o_snR.Jinchal, o_snR.Fymd, "", o_snR.Lymd)
    End If
    ' This replaces the kwaMyung value read from sn_kwamok earlier, so the stored column only
    ' survives until this point.
    o_snR.kwaMyung = ktMyungSeek("16" & o_snR.Kwamok)
    ' The comparison is between strings, so "80" through "99" set Hanbang, and so does a single
    ' "9". A blank Kwamok does not set it.
    If Trim(o_snR.Kwamok) >= "80" Then o_snR.Hanbang = True
    If Trim(o_snR.Pymd) = "" Then o_snR.Pymd = o_snR.Ymd
    ' snKumak counts only cash, card and cash-yong amounts; discounts and misu are not included.
    o_snR.snKumak = o_snR.Cash + o_snR.Card + o_snR.CashYongKumak
    ' For Yuhyung "05", a Jongbl of 1, 2, 4, 7 or 9 is kept. Any other value, including blank, is
    ' replaced by the latest bh_jongbl on or before Fymd, which may itself be "".
    If Trim(o_snR.Yuhyung) = "05" Then
      Select Case Trim(o_snR.Jongbl)
        Case "1", "2", "4", "7", "9"
        Case Else
          o_snR.Jongbl = jongblSeek(o_snR.Chart, o_snR.Yuhyung, o_snR.Fymd)
      End Select
    End If
    If Trim(o_snR.Suname) = "" Then
      o_snR.Suname = sunameSeek(o_snR.Chart)
    End If
    ' itGubun stays "0" unless Weibgu is "1". In that case sunapGu "2" maps to "2" and "3" maps to
    ' "1", and any other sunapGu falls back to a lookup by chart and Fymd.
    o_snR.itGubun = "0"
    If Trim(o_snR.Weibgu) = "1" Then
      Select Case Trim(o_snR.sunapGu)
        Case "2", "3"
          If Trim(o_snR.sunapGu) = "2" Then
            o_snR.itGubun = "2"
          Else
            o_snR.itGubun = "1"
          End If
        Case Else
          o_snR.itGubun = itGubunSeek(o_snR.Chart, o_snR.Fymd)
      End Select
    End If
    Return o_snR
  End Function

  ''' <summary>
  ''' Dates are compared as strings, so Ymd must share the stored fixed-width format. A row matches
  ''' when it started on or before Ymd and its end date is blank or not earlier. There is no ORDER
  ''' BY, so when several rows match, the first one returned is used. The function returns "0" when
  ''' nothing matches.
  ''' </summary>
  Public Function itGubunSeek(Chart As String, Ymd As String) As String
    Dim SQL As String = ""
    SQL = SQL & " SELECT it_gubun"
    SQL = SQL & " FROM it "
    SQL = SQL & " WHERE it_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
    SQL = SQL & "   AND it_ibymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
    SQL = SQL & "   AND ( it_teymd = '' OR ( it_teymd <> '' AND it_teymd >= '" & MySqlHelper.EscapeString(Ymd & "") & "' ))      "
    Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
    If dt.Rows.Count = 0 Then
      itGubunSeek = "0"
    Else
      itGubunSeek = Trim(dt.Rows(0)("it_gubun") & "")
    End If
    dt = Nothing
  End Function

  ''' <summary>
  ''' Returns the trimmed name from the first row for the chart, or "" when the chart has no row.
  ''' </summary>
  Private Function sunameSeek(Chart As String) As String
    Dim SQL As String = ""
    SQL = SQL & " SELECT wj_suname"
    SQL = SQL & " FROM wj "
    SQL = SQL & " WHERE wj_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
    Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
    If dt.Rows.Count = 0 Then
      sunameSeek = ""
    Else
      sunameSeek = Trim(dt.Rows(0)("wj_suname") & "")
    End If
    dt = Nothing
  End Function

  ''' <summary>
  ''' ORDER BY bh_chymd DESC makes row 0 the most recent entry dated on or before Ymd.
  ''' </summary>
  Private Function jongblSeek(Chart As String, Yuhyung As String, Ymd As String) As String
    Dim SQL As String = ""
    SQL = SQL & " SELECT bh_jongbl"
    SQL = SQL & " FROM bh "
    SQL = SQL & " WHERE bh_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
    SQL = SQL & "   AND bh_yuhyung = '" & MySqlHelper.EscapeString(Yuhyung & "") & "' "
    SQL = SQL & "   AND bh_chymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
    SQL = SQL & " ORDER BY bh_chymd DESC "
    Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
    If dt.Rows.Count = 0 Then
      jongblSeek = ""
    Else
      ' Val turns the text into a number before it is returned as a String, so a stored "02" comes
      ' back as "2".
      jongblSeek = Val(Trim(dt.Rows(0)("bh_jongbl") & ""))
    End If
    dt = Nothing
  End Function

  ''' <summary>
  ''' ostR is initialised before the query, so when the function returns False the caller still
  ''' holds a freshly initialised record rather than stale data.
  ''' </summary>
  Public Function stReadFromSnAuto(stTbl As String, snAuto As Double, ByRef ostR As clsCalculateStructure.stRecord) As Boolean
    ostR.Initialize()
    Dim dT As DataTable
    Dim SQL As String = ""
    SQL = SQL & " SELECT * FROM " & stTbl & " "
    ' snAuto is written into the SQL as a number, so no quotes are needed. Only the first matching
    ' row is read.
    SQL = SQL & " WHERE st_snauto = " & snAuto & " "
    dT = My_SELECT(myCon, SQL, WSREC.DBDir)
    If dT.Rows.Count = 0 Then
      dT = Nothing
      Return False
    End If
    Dim dR As DataRow
    dR = dT.Rows(0)
    ostR = stReadFromRs(dR)
    dT = Nothing
    Return True
  End Function

End Module

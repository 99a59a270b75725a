Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' The fee engine (modCalculate.accountCalculate through frmYongsu.sliceCalculate) on the charge lines of
' an inpatient of our own (trustlist/trusttreatment), as the batch calls it (clsBill.BillBatchGaesan) and as
' the receipt screen's 계산 and the batch screen's 일괄계산 run it.
Public Class EngineTests
    Implements IDisposable

    Const Chart As String = "98409001"
    ' The receipt's setting 상한제분리 (ceiling settled apart: no ceiling on the bill), off while a test needs the ceiling.
    ReadOnly splitOn As Boolean

    Sub New()
        Start()
        Clean()
        splitOn = clsBaseList.Exists("GUM", "상한제분리")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clean()
        If splitOn Then clsBaseList.Replace("GUM", "상한제분리")
    End Sub

    Sub Clean()
        For Each q In {"DELETE FROM wj WHERE wj_chart = @Chart", "DELETE FROM it WHERE it_chart = @Chart", "DELETE FROM ich WHERE ch_chart = @Chart",
                         "DELETE FROM bsh WHERE bsh_chart = @Chart", "DELETE FROM snbaseinfo WHERE sinfo_chart = @Chart",
                         "DELETE FROM trusttreatment WHERE tt_chart = @Chart", "DELETE FROM trustlist WHERE tl_chart = @Chart",
                         "DELETE FROM stbatch WHERE stb_snbauto IN (SELECT snb_auto FROM snbatch WHERE snb_chart = @Chart)",
                         "DELETE FROM slbatch WHERE slb_snbauto IN (SELECT snb_auto FROM snbatch WHERE snb_chart = @Chart)",
                         "DELETE FROM snbatch WHERE snb_chart = @Chart", "DELETE FROM ys WHERE ys_code = 'T84D1'",
                         "DELETE FROM jk WHERE jk_code = 'ZZZ91193' AND jk_ymd = '20261001'", "DELETE FROM baselist WHERE bl_group = '본인부담율' AND bl_item = '991'"}
            DpExecute(myCon, q, New With {Chart}, WSREC.DBDir)
        Next
    End Sub

    ' Admitted on Ibymd (main coverage Yuhyung, room 101, doctor 01), the batch closing on day 15.
    Sub Admit(Ibymd As String, Yuhyung As String)
        Dim p = New With {Chart, Ibymd, Yuhyung}
        DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_suname, wj_sex, wj_birthday) VALUES (@Chart, '엔진시험', '1', '19500101')", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO it (it_chart, it_suname, it_sex, it_birthday, it_ibymd, it_fymd, it_teymd, it_dc, it_gubun, it_jinchal, it_bscode) VALUES (@Chart, '엔진시험', '1', '19500101', @Ibymd, @Ibymd, '', '', '1', '01', '101')", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO ich (ch_chart, ch_ibymd, ch_itauto, ch_jabo, ch_kwamok, ch_saup, ch_startymd, ch_endymd, ch_yuhyung, ch_dc, ch_gubun) SELECT @Chart, @Ibymd, it_auto, '0', '01', '01', @Ibymd, '', @Yuhyung, '', '0' FROM it WHERE it_chart = @Chart", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO bsh (bsh_chart, bsh_ibymd, bsh_ymd, bsh_bscode, bsh_jinchal) VALUES (@Chart, @Ibymd, @Ibymd, '101', '01')", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO snbaseinfo (sinfo_itauto, sinfo_chart, sinfo_ibymd, sinfo_ymd, sinfo_lastymd, sinfo_kind, sinfo_calday, sinfo_snday) SELECT it_auto, @Chart, @Ibymd, @Ibymd, '99991231', '2', '15', '15' FROM it WHERE it_chart = @Chart", p, WSREC.DBDir)
    End Sub

    ' One charge line (Danga x Ilto x Chongto) on Ymd, stored as the trust screen stores it.
    Sub Line(Ymd As String, Yuhyung As String, Code As String, Gu As String, Danga As Double, Chongto As Double, hCode As String, Optional mCode As String = "01", Optional Ilto As Double = 1, Optional Dc As String = "")
        Dim p = New With {Chart, Ymd, Yuhyung, Code, Gu, Danga, Chongto, hCode, mCode, Ilto, Dc}
        DpExecute(myCon, "INSERT INTO trustlist (tl_saup, tl_chart, tl_yuhyung, tl_jinchal, tl_ymd, tl_ibymd, tl_dc) SELECT '01', @Chart, @Yuhyung, '01', @Ymd, MAX(it_ibymd), '' FROM it WHERE it_chart = @Chart", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO trusttreatment (tt_tlauto, tt_chart, tt_ymd, tt_dup, tt_seq, tt_yscode, tt_ysmyung, tt_gu, tt_ilto, tt_haesu, tt_chongto, tt_danga, tt_hcode, tt_mcode, tt_dc) VALUES (LAST_INSERT_ID(), @Chart, @Ymd, 1, 1, @Code, @Code, @Gu, @Ilto, 1, @Chongto, @Danga, @hCode, @mCode, @Dc)", p, WSREC.DBDir)
    End Sub

    Sub Ceiling(Kumak As Double)
        clsBaseList.Delete("GUM", "상한제분리")
        DpExecute(myCon, "INSERT INTO jk (jk_code, jk_ymd, jk_kormyung, jk_bodanga) VALUES ('ZZZ91193', '20261001', '본인부담상한액', @Kumak)", New With {Kumak}, WSREC.DBDir)
    End Sub

    ' The batch's call: the receipt line, the category lines (header + 35) and the item lines, split at tabs.
    Function Batch(Yuhyung As String, Fymd As String, Lymd As String, ByRef st()() As String, ByRef sl As Dictionary(Of String, String())) As String()
        Dim snb As String = "", stb As String = "", slb As String = ""
        Call New clsBill().BillBatchGaesan(myCon, WSREC, WKSREC, "01", "1", Chart, Yuhyung, "01", Lymd, Fymd, Lymd, snb, stb, slb, New userRecord)
        st = Split(stb, vbCrLf).Select(Function(l) Split(l, vbTab)).ToArray()
        sl = Split(slb, vbCrLf).Where(Function(l) l <> "").Select(Function(l) Split(l, vbTab)).ToDictionary(Function(a) a(1))
        Return Split(snb, vbTab)
    End Function

    ' Item line: Kumak, patient share, insurer share, 100/100, non-covered.
    Function Shares(sl As Dictionary(Of String, String()), Code As String) As String
        Dim a = sl(Code)
        Return Join({a(16), a(21), a(22), a(23), a(25)}, " ")
    End Function

    <Fact>
    Public Sub SplitsEachLineByItsCoverageCodeAndTheCopayRateOfItsInsuranceType()
        Admit("20261101", "05")
        For Each g In {"0", "A", "B", "D", "E", "2", "3", "8", "5"}
            Line("20261105", "05", "T84G" & g, g, 10000, 1, "08")
        Next
        Line("20261105", "05", "T84GR", "0", 1235, 1, "08")
        Line("20261105", "05", "T84GX", "0", 99999, 1, "08", Dc:="1")
        Line("20261106", "99", "T84Z0", "0", 20000, 1, "08")
        Line("20261106", "06", "T84I0", "0", 20000, 1, "08")
        DpExecute(myCon, "INSERT INTO baselist (bl_group, bl_item, bl_value) VALUES ('본인부담율', '991', '5')", Nothing, WSREC.DBDir)
        Dim st()() As String = Nothing, sl As Dictionary(Of String, String()) = Nothing

        ' 의료급여 inpatient: 10% of a covered line (rounded to the won), selective coverage by its own rate,
        ' 2 non-covered, 3 wholly the patient's, 8 free; deleted lines (5, tt_dc) left out.
        Dim sn = Batch("05", "20261101", "20261115", st, sl)
        Assert.Equal("10000 1000 9000 0 0", Shares(sl, "T84G0"))
        Assert.Equal("1235 124 1111 0 0", Shares(sl, "T84GR"))
        Assert.Equal("10000 5000 5000 0 0", Shares(sl, "T84GA"))
        Assert.Equal("10000 8000 2000 0 0", Shares(sl, "T84GB"))
        Assert.Equal("10000 3000 7000 0 0", Shares(sl, "T84GD"))
        Assert.Equal("10000 9000 1000 0 0", Shares(sl, "T84GE"))
        Assert.Equal("10000 0 0 0 10000", Shares(sl, "T84G2"))
        Assert.Equal("10000 0 0 10000 0", Shares(sl, "T84G3"))
        Assert.Equal("10000 0 0 0 0", Shares(sl, "T84G8"))
        Assert.Equal(9, sl.Count)
        ' Receipt line: total, insurer, patient (covered share + non-covered + 100/100), non-covered, 100/100, days.
        Assert.Equal({"71235", "25111", "46124", "10000"}, sn.Skip(4).Take(4).ToArray())
        Assert.Equal("10000", sn(14))
        Assert.Equal("15", sn(22))

        ' The rate the settings give (본인부담율 991) and 일반's default of 100%.
        Batch("99", "20261101", "20261115", st, sl)
        Assert.Equal("20000 1000 19000 0 0", Shares(sl, "T84Z0"))
        Batch("06", "20261101", "20261115", st, sl)
        Assert.Equal("20000 20000 0 0 0", Shares(sl, "T84I0"))
    End Sub

    <Fact>
    Public Sub TotalsEachLineIntoItsReceiptCategory()
        Admit("20261101", "05")
        DpExecute(myCon, "INSERT INTO ys (ys_code, ys_yakgu) VALUES ('T84D1', '1')", Nothing, WSREC.DBDir)
        Line("20261102", "05", "T84J", "0", 10000, 1, "01")
        Line("20261102", "05", "T84I", "0", 30000, 10, "02")
        Line("20261102", "05", "T84F", "0", 4000, 10, "02", "90")
        Line("20261103", "05", "T84D1", "0", 1000, 5, "04", Ilto:=3)
        Line("20261103", "05", "T84JS", "0", 2000, 5, "04")
        Line("20261104", "05", "T84L", "0", 20000, 1, "09")
        Line("20261104", "05", "T84L2", "2", 50000, 1, "09")
        Line("20261104", "05", "T84L3", "3", 7000, 1, "09")
        Line("20261105", "05", "T84P", "0", 100000, 1, "12", "20")
        Line("20261105", "05", "T84A", "A", 40000, 1, "08")
        Line("20261105", "05", "T84B", "B", 10000, 1, "09")
        Dim st()() As String = Nothing, sl As Dictionary(Of String, String()) = Nothing
        Batch("05", "20261101", "20261115", st, sl)

        ' Category lines (stbatch order): patient share, insurer share, 100/100, non-covered.
        Dim cat = Function(i As Integer) Join(st(i).Take(4).ToArray(), " ")
        Assert.Equal("1000 9000 0 0", cat(1))          ' 진찰
        Assert.Equal("30000 270000 0 0", cat(4))       ' 입원 (4인실 이상)
        Assert.Equal("4000 36000 0 0", cat(5))         ' 식대 (mCode 90 and above)
        Assert.Equal("1500 13500 0 0", cat(8))         ' 주사 약품비 (ys_yakgu 1)
        Assert.Equal("1000 9000 0 0", cat(9))          ' 주사 행위료
        Assert.Equal("2000 18000 7000 50000", cat(12)) ' 검사
        Assert.Equal("10000 90000 0 0", cat(21))       ' PET (12, mCode 20-23)
        Assert.Equal("28000 22000 0 0", cat(30))       ' 선별급여 (A 50%, B 80%)
        Assert.Equal("77500 467500 7000 50000", cat(35))
        ' Header: covered total, patient, insurer, non-covered, 100/100, everything, A and B selective totals.
        Assert.Equal({"545000", "77500", "467500", "50000"}, st(0).Skip(3).Take(4).ToArray())
        Assert.Equal({"7000", "602000", "40000", "10000", "2000"}, st(0).Skip(9).Take(5).ToArray())
    End Sub

    <Fact>
    Public Sub CeilingTakesThePatientShareOverItPerYearCountingDaysBeforeTheBill()
        Admit("20261220", "04")
        Ceiling(100000)
        Line("20261222", "04", "T84C1", "0", 400000, 1, "02")  ' before the bill: 80,000 toward the ceiling
        Line("20261228", "04", "T84C2", "0", 200000, 1, "02")  ' 40,000: 20,000 over
        Line("20261228", "04", "T84C3", "2", 30000, 1, "09")   ' non-covered: not counted
        Line("20270105", "04", "T84C4", "0", 300000, 1, "02")  ' a new year: 60,000, under
        Dim st()() As String = Nothing, sl As Dictionary(Of String, String()) = Nothing
        Dim sn = Batch("04", "20261225", "20270110", st, sl)
        ' Total, insurer, patient (100,000 covered share - 20,000 over + 30,000 non-covered), over the ceiling.
        Assert.Equal({"530000", "400000", "110000"}, sn.Skip(4).Take(3).ToArray())
        Assert.Equal("20000", sn(13))
        Assert.Equal("20000", st(0)(17))
        Assert.False(sl.ContainsKey("T84C1"))
    End Sub

    <Fact>
    Public Sub ReceiptCalculationAndBatchCalculationGiveTheSameTotals()
        Admit("20261101", "04")
        Ceiling(100000)
        DpExecute(myCon, "INSERT INTO ys (ys_code, ys_yakgu) VALUES ('T84D1', '1')", Nothing, WSREC.DBDir)
        Line("20261103", "04", "T84R1", "0", 20000, 1, "01")
        Line("20261103", "04", "T84R2", "0", 50000, 10, "02")
        Line("20261103", "04", "T84D1", "0", 1234, 5, "04", Ilto:=3)
        Line("20261110", "04", "T84R4", "2", 30000, 2, "09")
        Line("20261110", "04", "T84R5", "3", 15000, 1, "09")
        Line("20261110", "04", "T84R6", "A", 40000, 1, "08")

        ' 계산 on the receipt screen (in the start's culture), set up for the admission as its patient picker (frmReceipInjuk) sets it up.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")
        Dim f As New frmYongsu
        f.billR.Initialize()
        With f.billR
            .Saup = "01" : .Weibgu = "1" : .Chart = Chart : .Yuhyung = "04" : .Jinchal = "01" : .Ymd = "20261115" : .Jinch = True
            .Kwamok = "01" : .Ibymd = "20261101" : .FIbymd = "20261101"
        End With
        f.firstSetting(0)
        f.Show() : Application.DoEvents()
        f.cmdCalculation.PerformClick() : Application.DoEvents()
        Dim r = f.Sections(0)
        f.Close()

        ' 일괄계산 on the batch screen for the closing day 15 of the month.
        Dim b As New frmPaymentBatchCalculate With {.pUsrR = New userRecord With {.ID = "admin"}}
        b.Show() : Application.DoEvents()
        b.dtpYmd.Value = New Date(2026, 11, 15)
        b.txtChart.Text = Chart
        b.btnSearch.PerformClick()
        Answering(Sub(d) d.Close(), Sub() b.btnCalculate.PerformClick())
        b.Close()
        Dim q = DpTable(myCon, "SELECT * FROM snbatch WHERE snb_chart = @Chart AND snb_dc <> '1'", New With {Chart}, WSREC.DBDir)
        Assert.Equal(1, q.Rows.Count)
        Dim s = q.Rows(0)

        ' Worked by hand: covered 578,510 (patient 127,702 at 20%, over the 100,000 ceiling by 27,702),
        ' non-covered 60,000, 100/100 15,000; the patient pays 127,702 - 27,702 + 60,000 + 15,000.
        Assert.Equal(653510.0, r.ChongKumak)
        Assert.Equal(175000.0, r.boninKumak)
        Assert.Equal({r.ChongKumak, r.chungKumak, r.boninKumak, r.bigupKumak, r.sanghanKumak, r.All100, r.Ilsu},
                     {CDbl(s("snb_chongkumak")), CDbl(s("snb_chungkumak")), CDbl(s("snb_bonkumak")), CDbl(s("snb_bigupkumak")),
                      CDbl(s("snb_sangkumak")), CDbl(s("snb_all100")), CDbl(s("snb_ilsu"))})
        Assert.Equal("175000", Scalar("SELECT snb_snkumak FROM snbatch WHERE snb_chart = @Chart", New With {Chart}))
    End Sub

End Class

Imports System.Reflection
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' The receipt tests' data: a patient (wj, bh), an outpatient visit on YMD (jinryo01.jr<yyyyMM>) and its
' charge lines (trustlist/trusttreatment: 진찰료 17,000 covered at 30% and a 20,000 non-covered test),
' removed again with every receipt row of the chart.
Friend Module ReceiptFixture

    ''' <summary>
    ''' Left(YMD, 4) "2026" names the sn/st/sl tables, and Left(YMD, 6) "202612" names the jr table
    ''' in jinryo01.
    ''' </summary>
    Public Const YMD As String = "20261215"

    Sub SeedVisit(chart As String)
        ' Sets ko-KR only on the calling thread, before anything else runs, so code on this thread
        ' formats and parses under that culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")
        Start()
        ' Rows from an earlier run are removed first, so each INSERT below adds the only row of
        ' its kind for the chart.
        Clean(chart)
        Dim p = New With {.Chart = chart, .Ymd = YMD}
        DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_suname, wj_sex, wj_birthday, wj_jumin, wj_fymd) VALUES (@Chart, '수납시험', '1', '19800101', '8001011234567', @Ymd)", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO bh (bh_chart, bh_chymd, bh_jongbl, bh_yuhyung) VALUES (@Chart, '20260101', '1', '04')", p, WSREC.DBDir)
        TableCreate(myCon, "", "jinryo01", "jr" & Left(YMD, 6))
        ' This row goes to the jinryo01 database and not WSREC.DBDir; the table is created at 343
        ' in case the month's table is absent.
        DpExecute(myCon, "INSERT INTO jr" & Left(YMD, 6) & " (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd, jr_suname, jr_sex, jr_age, jr_kwamok, jr_jongbl, jr_dc, jr_jumin)" &
                  " VALUES ('01', '2', @Chart, '04', '01', @Ymd, '수납시험', '1', 46, '01', '1', '', '8001011234567')", p, "jinryo01")
        DpExecute(myCon, "INSERT INTO trustlist (tl_saup, tl_chart, tl_yuhyung, tl_jinchal, tl_ymd, tl_suname, tl_dc) VALUES ('01', @Chart, '04', '01', @Ymd, '수납시험', '')", p, WSREC.DBDir)
        ' Both lines take tl_auto from the trustlist row just inserted, which must be the chart's
        ' only one; UNION ALL gives seq 1 (AA154, 17,000) and seq 2 (R81X1, 20,000).
        DpExecute(myCon, "INSERT INTO trusttreatment (tt_tlauto, tt_chart, tt_ymd, tt_dup, tt_seq, tt_yscode, tt_ysmyung, tt_gu, tt_ilto, tt_haesu, tt_chongto, tt_danga, tt_hcode, tt_mcode, tt_dc)" &
                  " SELECT tl_auto, @Chart, @Ymd, 1, 1, 'AA154', '초진진찰료', '0', 1, 1, 1, 17000, '01', '01', '' FROM trustlist WHERE tl_chart = @Chart UNION ALL" &
                  " SELECT tl_auto, @Chart, @Ymd, 1, 2, 'R81X1', '비급여검사', '2', 1, 1, 1, 20000, '09', '01', '' FROM trustlist WHERE tl_chart = @Chart", p, WSREC.DBDir)
    End Sub

    ' An admission from the 10th (it, its coverage ich at 20%, its room bsh) with one 50,000 covered line on the 12th.
    Sub SeedAdmission(chart As String)
        ' Builds on the whole outpatient seed, then adds the admission records and moves the
        ' existing charge rows onto it.
        SeedVisit(chart)
        Dim p = New With {.Chart = chart, .Ymd = YMD}
        DpExecute(myCon, "INSERT INTO it (it_chart, it_ibymd, it_fymd, it_teymd, it_suname, it_jinchal, it_gubun, it_dc, it_jumin, it_bscode) VALUES (@Chart, '20261210', '20261210', '', '수납시험', '01', '', '', '8001011234567', '101')", p, WSREC.DBDir)
        ' Links ich to the admission through it_auto, read back from the row just inserted for the
        ' chart.
        DpExecute(myCon, "INSERT INTO ich (ch_itauto, ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_kwamok, ch_jabo, ch_startymd, ch_endymd, ch_dc) SELECT it_auto, @Chart, '20261210', '01', '04', '01', '0', '20261210', '', '' FROM it WHERE it_chart = @Chart", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO bsh (bsh_chart, bsh_ibymd, bsh_ymd, bsh_jinchal, bsh_bscode) VALUES (@Chart, '20261210', '20261210', '01', '101')", p, WSREC.DBDir)
        DpExecute(myCon, "UPDATE trustlist SET tl_ymd = '20261212', tl_ibymd = '20261210' WHERE tl_chart = @Chart", p, WSREC.DBDir)
        ' Both lines move to the 12th at 50,000; seq 2 gets tt_dc "1" and seq 1 keeps "", which is
        ' what leaves the single line the comment above describes.
        DpExecute(myCon, "UPDATE trusttreatment SET tt_ymd = '20261212', tt_dc = IF(tt_seq = 1, '', '1'), tt_danga = 50000, tt_hcode = '02' WHERE tt_chart = @Chart", p, WSREC.DBDir)
    End Sub

    Sub Clean(chart As String)
        Dim p = New With {.Chart = chart}, yy As String = Left(YMD, 4)
        ' Creates the year's tables if absent, so the join below can't fail on a missing table.
        TableCreate(myCon, "sunap", WSREC.DBDir, "sn" & yy, "st" & yy, "sl" & yy)
        ' st and sl rows are deleted first, through the join on sn_auto, because once the sn rows
        ' are gone they can't be found by chart. The LEFT JOIN lets receipts without sl lines
        ' still lose their st rows.
        DpExecute(myCon, "DELETE st, sl FROM sn" & yy & " JOIN st" & yy & " st ON st_snauto = sn_auto LEFT JOIN sl" & yy & " sl ON sl_snauto = sn_auto WHERE sn_chart = @Chart", p, WSREC.DBDir)
        For Each q As String In {"DELETE FROM sn" & yy & " WHERE sn_chart = @Chart", "DELETE FROM wj WHERE wj_chart = @Chart", "DELETE FROM bh WHERE bh_chart = @Chart",
                         "DELETE FROM misu WHERE ms_chart = @Chart", "DELETE FROM cash WHERE ca_chart = @Chart", "DELETE FROM card WHERE ca_chart = @Chart",
                         "DELETE FROM tongjang WHERE tj_chart = @Chart", "DELETE FROM it WHERE it_chart = @Chart", "DELETE FROM ich WHERE ch_chart = @Chart", "DELETE FROM bsh WHERE bsh_chart = @Chart", "DELETE FROM trusttreatment WHERE tt_chart = @Chart", "DELETE FROM trustlist WHERE tl_chart = @Chart"}
            DpExecute(myCon, q, p, WSREC.DBDir)
        Next
        ' Checked because Clean runs from SeedVisit before TableCreate has made the month's jr
        ' table.
        If TableExist(myCon, "", "jinryo01", "jr" & Left(YMD, 6)) Then DpExecute(myCon, "DELETE FROM jr" & Left(YMD, 6) & " WHERE jr_chart = @Chart", p, "jinryo01")
    End Sub

    ' Runs a member the form's events would run (its handlers are Private).
    Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        ' Finds public or private instance methods by name. An overloaded name makes GetMethod
        ' throw AmbiguousMatchException, and a missing one returns Nothing, so Invoke fails.
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
    End Function

    ' A message box's text (Mono's MessageBoxForm keeps it in msgbox_text), recorded, and answered with the button.
    Function Reply(f As Form, said As List(Of String), Optional answer As DialogResult = DialogResult.Yes) As Boolean
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' False marks a form that isn't a message box, letting callers hand it to other code (as
        ' at 395).
        If fi Is Nothing Then Return False
        said.Add(fi.GetValue(f) & "")
        Dim bi = f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' A box with only an OK button gets OK whatever answer was asked for; any other box gets
        ' the answer. Setting DialogResult on the modal form closes it.
        f.DialogResult = If(bi IsNot Nothing AndAlso CType(bi.GetValue(f), MessageBoxButtons) = MessageBoxButtons.OK, DialogResult.OK, answer)
        Return True
    End Function

    ' The start's receipt screen (admin signed in) for the chart on YMD, the visit double-clicked in frmReceipInjuk.
    Function OpenReceipt(chart As String, Optional list As String = "sprWereList") As frmYongsu
        Dim f As frmYongsu = Nothing, said As New List(Of String), usr As New userRecord
        modStart.SignIn("admin", usr)
        Answering(Sub(d)
                      If Reply(d, said) Then Exit Sub
                      ' Every non-message form shown while the screen opens gets a double-click on
                      ' the first row of the named sheet, which picks the visit.
                      Run(d, list & "_CellDoubleClick", d, New FarPoint.Win.Spread.CellClickEventArgs(0, 0, 0, 0, MouseButtons.Left, False, False))
                  End Sub, Sub() f = CType(modStart.OpenScreen(New List(Of String) From {"receipt", chart, YMD}, usr), frmYongsu))
        f.Show() : Application.DoEvents()
        Return f
    End Function

    ' 계산 pressed, any message answered and recorded.
    Sub Calculate(f As frmYongsu, said As List(Of String))
        ' Messages raised by the calculation are recorded in said and answered Yes unless the box
        ' only has OK.
        Answering(Sub(d) Reply(d, said), Sub() f.cmdCalculation.PerformClick())
    End Sub

    ' An amount typed into sprKumak's 양방 column and Enter pressed.
    Sub Enter(f As frmYongsu, rowTag As String, kumak As Double)
        Dim s = f.sprKumak.ActiveSheet
        ' The active cell is set before the value and before keyEvents runs, so the screen is on
        ' the same row and column a typist would be on.
        s.SetActiveCell(s.Rows(rowTag).Index, s.Columns("양방").Index)
        s.Cells(s.Rows(rowTag).Index, s.Columns("양방").Index).Value = kumak
        Run(f, "keyEvents")
    End Sub

    Function KumakCell(f As frmYongsu, rowTag As String) As Double
        Dim s = f.sprKumak.ActiveSheet
        Return myVal(s.Cells(s.Rows(rowTag).Index, s.Columns("양방").Index).Value)
    End Function

    ' Calculated, paid with card 10,000, cash receipt 5,000, cash 8,000, discount 1,000 (04), unpaid 1,100 (02)
    ' and the bank deposit, and saved (the cash-receipt approval answered); returns the receipt's sn_auto.
    Function SavedReceipt(f As frmYongsu, said As List(Of String)) As Double
        ' Calculate must run first. With 17,000 at 30% = 5,100 plus 20,000 = 25,100, the 24,000
        ' entered below leaves the 1,100 given as unpaid.
        Calculate(f, said)
        Enter(f, "카드", 10000) : Enter(f, "현금영수증", 5000) : Enter(f, "현금", 8000) : Enter(f, "할인금액", 1000)
        Dim s = f.sprKumak.ActiveSheet
        s.Cells(s.Rows("할인사유").Index, s.Columns("양방").Index).Value = "04 기타할인"
        s.Cells(s.Rows("미수사유").Index, s.Columns("양방").Index).Value = "02 분할납부"
        f.chkBank.Checked = True : f.txtPerson.Text = "HONG"
        Answering(Sub(d) Reply(d, said), Sub() f.cmdSave.PerformClick())
        ' The newest sn_auto of the chart in the year's sn table; Clean removed earlier receipts,
        ' so it is the one just saved.
        Return myVal(Scalar("SELECT MAX(sn_auto) FROM sn" & Left(YMD, 4) & " WHERE sn_chart = @Chart", New With {.Chart = f.billR.Chart}))
    End Function

End Module

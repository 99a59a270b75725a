Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' The batch-payment tests' own patients (charts T87T...), admitted 2026-11-01 with flat terms, and the
' way a user reaches the screens: the work screen opened as the start opens it, its handlers run as
' the events would run them, each message box answered and its text kept.
Friend Module BatchFixture

    ''' <summary>
    ''' Seeds one inpatient and returns its it_auto. Forget runs first so rows left by an earlier
    ''' run don't double up; then wj, it and ich are written, and snbaseinfo only when terms is
    ''' True. Daily amounts are the monthly ones over 30, rounded: the default 1,500,000 gives
    ''' 50,000 a day, a care amount of 300,000 gives 10,000.
    ''' </summary>
    Function Admit(chart As String, Optional engage As Double = 1500000, Optional care As Double = 0, Optional terms As Boolean = True) As Integer
        Start()
        Forget(chart)
        ' The anonymous object's members carry the values for the @chart, @engage, @care, @day and
        ' @cday names used in the statements below.
        Dim p = New With {chart, engage, care, .day = Math.Round(engage / 30), .cday = Math.Round(care / 30)}
        DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_suname, wj_sex, wj_birthday, wj_jumin) VALUES (@chart, '배치시험', '1', '19450305', '4503051234567')", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO it (it_chart, it_suname, it_sex, it_birthday, it_bscode, it_ibymd, it_jinchal, it_gubun, it_teymd) VALUES (@chart, '배치시험', '1', '19450305', '301', '20261101', '01', '', '')", p, WSREC.DBDir)
        ' ich takes it_auto and the admission day from the it row by SELECT, so it has to follow
        ' the it insert.
        DpExecute(myCon, "INSERT INTO ich (ch_chart, ch_ibymd, ch_itauto, ch_kwamok, ch_saup, ch_startymd, ch_yuhyung, ch_endymd, ch_jabo, ch_gubun) SELECT it_chart, it_ibymd, it_auto, '01', '01', it_ibymd, '01', '', '0', '0' FROM it WHERE it_chart = @chart", p, WSREC.DBDir)
        ' The terms have no real end (last day 99991231), kind 1 and closing day 31; the
        ' base-screen tests pass terms:=False to start without any.
        If terms Then DpExecute(myCon, "INSERT INTO snbaseinfo (sinfo_itauto, sinfo_chart, sinfo_ibymd, sinfo_ymd, sinfo_lastymd, sinfo_kind, sinfo_engagekumak, sinfo_engagedaykumak, sinfo_calmethod, sinfo_calday, sinfo_snday, sinfo_notcalculate, sinfo_carekumak, sinfo_caredaykumak) SELECT it_auto, it_chart, it_ibymd, it_ibymd, '99991231', '1', @engage, @day, '1', '31', '01', '1', @care, @cday FROM it WHERE it_chart = @chart", p, WSREC.DBDir)
        ' The same chart was cleared by Forget above, so exactly one it row matches here.
        Return CInt(Scalar("SELECT it_auto FROM it WHERE it_chart = @chart", p))
    End Function

    ' A discharged earlier stay (September 2026) with its own terms.
    Sub Before(chart As String, engage As Double)
        ' The earlier stay is marked discharged (it_gubun '2' with an it_teymd), and its terms are
        ' picked out by its own admission day, since the chart may already hold a current stay.
        Dim p = New With {chart, engage, .day = Math.Round(engage / 30)}
        DpExecute(myCon, "INSERT INTO it (it_chart, it_suname, it_sex, it_birthday, it_bscode, it_ibymd, it_jinchal, it_gubun, it_teymd) VALUES (@chart, '배치시험', '1', '19450305', '301', '20260901', '01', '2', '20260930')", p, WSREC.DBDir)
        DpExecute(myCon, "INSERT INTO snbaseinfo (sinfo_itauto, sinfo_chart, sinfo_ibymd, sinfo_ymd, sinfo_lastymd, sinfo_kind, sinfo_engagekumak, sinfo_engagedaykumak, sinfo_calmethod, sinfo_calday, sinfo_snday) SELECT it_auto, it_chart, it_ibymd, it_ibymd, '99991231', '1', @engage, @day, '1', '31', '01' FROM it WHERE it_chart = @chart AND it_ibymd = '20260901'", p, WSREC.DBDir)
    End Sub

    ' The child screen a work-screen button opened.
    Function Opened(Of T As Form)(frm As frmPaymentBatchWork, handler As String) As T
        ' DoEvents lets the opened screen show before it is looked up; Single throws when none, or
        ' more than one, of T is open, so a screen left open by an earlier step fails the test
        ' here.
        Fire(frm, handler)
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    Function RowOf(spr As FarPoint.Win.Spread.FpSpread, chart As String) As Integer
        With spr.Sheets(0)
            ' Matches the whole cell text, on the first sheet only; First throws when the chart
            ' isn't listed.
            Return Enumerable.Range(0, .RowCount).First(Function(i) Enumerable.Range(0, .ColumnCount).Any(Function(c) .Cells(i, c).Text = chart))
        End With
    End Function

    Function Click(row As Integer, Optional col As Integer = 1) As FarPoint.Win.Spread.CellClickEventArgs
        ' Column 1 unless given; the click handlers read row and column from these arguments.
        Return New FarPoint.Win.Spread.CellClickEventArgs(row, col, 0, 0, MouseButtons.Left, False, False)
    End Function

    Sub Forget(chart As String)
        Dim p = New With {chart}
        For Each t In {"sn2026", "sn2027"}
            ' Yearly receipt tables that don't exist are skipped; Scalar gives "" when there is no
            ' row.
            If Scalar("SHOW TABLES LIKE '" & t & "'", Nothing) = "" Then Continue For
            For Each l In {"st", "sl"}
                ' Detail rows go before their receipt rows because they are found through the
                ' join: for sn2026 and st this reads DELETE st FROM st2026 st JOIN sn2026 ON
                ' st_snauto = sn_auto WHERE sn_chart = @chart.
                DpExecute(myCon, "DELETE " & l & " FROM " & l & Mid(t, 3) & " " & l & " JOIN " & t & " ON " & l & "_snauto = sn_auto WHERE sn_chart = @chart", p, WSREC.DBDir)
            Next
            DpExecute(myCon, "DELETE FROM " & t & " WHERE sn_chart = @chart", p, WSREC.DBDir)
        Next
        ' Batch detail rows are found through snbatch, so they are deleted before snbatch itself
        ' in the loop below.
        DpExecute(myCon, "DELETE t FROM stbatch t JOIN snbatch b ON t.stb_snbauto = b.snb_auto WHERE b.snb_chart = @chart", p, WSREC.DBDir)
        DpExecute(myCon, "DELETE t FROM slbatch t JOIN snbatch b ON t.slb_snbauto = b.snb_auto WHERE b.snb_chart = @chart", p, WSREC.DBDir)
        DpExecute(myCon, "DELETE l FROM snbatchlist l JOIN snbatch b ON l.snbl_snbauto = b.snb_auto WHERE b.snb_chart = @chart", p, WSREC.DBDir)
        For Each t In {"snbatch:snb", "snbatchmoney:snbm", "snbaseinfo:sinfo", "ich:ch", "it:it", "wj:wj", "gb:gb"}
            ' Each entry is table:prefix, so "ich:ch" gives DELETE FROM ich WHERE ch_chart =
            ' @chart.
            Dim s = Split(t, ":")
            DpExecute(myCon, "DELETE FROM " & s(0) & " WHERE " & s(1) & "_chart = @chart", p, WSREC.DBDir)
        Next
    End Sub

    ' The work screen as the start opens it, on the month of ymd, with the patient's row clicked in 입원환자리스트.
    Function WorkOn(chart As String, ymd As Date) As frmPaymentBatchWork
        Dim usr As New userRecord
        modStart.SignIn("admin", usr)
        ' The cast throws when the start opens some other screen for the admin user.
        Dim frm = CType(modStart.OpenScreen(New List(Of String), usr), frmPaymentBatchWork)
        ' Shown and pumped so Load has run before the date and section are set; the second
        ' DoEvents lets the list refill before RowOf searches it.
        frm.Show() : Application.DoEvents()
        frm.dtiYmd.Value = ymd
        frm.cmbSection.SelectedIndex = 4
        Application.DoEvents()
        ' The click loads the patient into the screen, which the first test checks through
        ' txtChart.
        Fire(frm, "sprList_CellClick", Click(RowOf(frm.sprList, chart)))
        Return frm
    End Function

    ' Runs a form's handler as its event would (sender the form unless given).
    Sub Fire(frm As Object, handler As String, Optional e As EventArgs = Nothing, Optional sender As Object = Nothing)
        ' Found by name whether public or not; a wrong name leaves m Nothing and the Invoke fails.
        Dim m = frm.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        Try
            m.Invoke(frm, {If(sender, frm), If(e, EventArgs.Empty)})
        Catch ex As Reflection.TargetInvocationException
            ' Invoke wraps the handler's exception in TargetInvocationException; rethrowing the
            ' inner one lets tests see the handler's own exception type.
            Throw ex.InnerException
        End Try
    End Sub

    ' Runs act answering each message box Yes (OK), or No when its text starts with one of noTo; returns the texts shown.
    Function Said(act As Action, ParamArray noTo() As String) As List(Of String)
        Dim texts As New List(Of String)
        Answering(Sub(f)
                      ' The text kept is the box's private msgbox_text when the form has that
                      ' field, else its caption.
                      Dim fld = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                      Dim text = If(fld Is Nothing, f.Text, fld.GetValue(f) & "")
                      texts.Add(text)
                      ' A box with one button gets OK; otherwise No when its text begins with any
                      ' noTo prefix, so Said(act, "영수증을") declines the receipt question, and Yes
                      ' for everything else.
                      f.DialogResult = If(Find(Of Button)(f).Count = 1, DialogResult.OK, If(noTo.Any(Function(n) text.StartsWith(n)), DialogResult.No, DialogResult.Yes))
                  End Sub, act)
        Return texts
    End Function

End Module

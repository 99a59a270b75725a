Imports System.Reflection
Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

' 위탁진료 (frmTrustTreatment) as the start opens it: `trust CHART IBYMD YMD` for an admission of our own
' (wj, bh, it, ich, bsh), two local codes (ys/jk), a diagnosis (sknames) and an institution (dp 04).
Friend Module TrustFixture
    ''' <summary>
    ''' Drives the trust-treatment screen through its own events, as keys, clicks and dialogs would
    ''' reach it, and checks the rows it writes. Seed first clears, then inserts one admitted
    ''' patient with local codes, a price-list entry, a diagnosis, an institution and a nursing
    ''' note, all under TChart or codes starting with T86. Most tests call Seed, open the screen
    ''' with Open, and run Unseed in Finally after closing the form. Grid input goes through Key,
    ''' and events are raised by reading their backing delegates with reflection. Answering, Press
    ''' and ShownOnOK reply to the message boxes and dialogs an action opens.
    ''' </summary>
    Public Const TChart As String = "T86T01", TIbymd As String = "20261101", TYmd As String = "20261110"

    Sub Seed()
        ' LibFixture.Start runs before anything here reads WSREC.DBDir or myCon.
        LibFixture.Start()
        ' Clearing first keeps rows left by a run that stopped before its Finally from duplicating
        ' the inserts.
        Unseed()
        Dim db As String = WSREC.DBDir, p = New With {.Chart = TChart, .Ibymd = TIbymd, .Ymd = TYmd}
        DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_suname, wj_jumin, wj_birthday, wj_sex, wj_enctype) VALUES (@Chart, '위탁시험', '5001011234567', '19500101', '1', '')", p, db)
        DpExecute(myCon, "INSERT INTO bh (bh_chart, bh_yuhyung, bh_chymd, bh_saupkiho, bh_jungno, bh_piboname, bh_jongbl, bh_okymd) VALUES (@Chart, '01', '20260101', '12345678', '1234567890', '위탁시험', '1', '')", p, db)
        ' The admission starts on TIbymd with no discharge day (it_teymd empty), so TYmd falls
        ' inside the stay.
        DpExecute(myCon, "INSERT INTO it (it_chart, it_ibymd, it_teymd, it_suname, it_sex, it_birthday, it_bscode, it_jinchal, it_gubun, it_dc) VALUES (@Chart, @Ibymd, '', '위탁시험', '1', '19500101', '301', '01', '', '')", p, db)
        ' ich is filled by a SELECT from it, so ch_itauto takes the admission row's generated
        ' it_auto.
        DpExecute(myCon, "INSERT INTO ich (ch_chart, ch_ibymd, ch_itauto, ch_kwamok, ch_dc, ch_jabo, ch_yuhyung, ch_saup, ch_startymd, ch_endymd) SELECT it_chart, it_ibymd, it_auto, '01', '', '0', '01', '01', it_ibymd, '' FROM it WHERE it_chart = @Chart", p, db)
        DpExecute(myCon, "INSERT INTO bsh (bsh_bscode, bsh_jinchal, bsh_chart, bsh_ibymd, bsh_ymd) VALUES ('301', '01', @Chart, @Ibymd, @Ibymd)", p, db)
        ' T86A1 and T86A2 are ordinary lines; T86Y1, with ys_yakgu '3', is the drug line.
        DpExecute(myCon, "INSERT INTO ys (ys_code, ys_hmcode, ys_yakgu, ys_ilto, ys_haesu, ys_hcode, ys_mcode) VALUES ('T86A1', '0801', '1', '1', '1', '08', '01'), ('T86A2', '0931', '1', '1', '1', '09', '31'), ('T86Y1', '0301', '3', '1', '1', '03', '01')", p, db)
        ' Unit prices 12,000 and 3,500 give the line amounts the tests expect, and T86Y1's
        ' jk_ycode links it to the EDI code T86YAK001.
        DpExecute(myCon, "INSERT INTO jk (jk_code, jk_ymd, jk_ycode, jk_kormyung, jk_bodanga, jk_bogu, jk_bogasan) VALUES ('T86A1', '20260101', '', '위탁처치', 12000, '', ''), ('T86A2', '20260101', '', '위탁검사', 3500, '', ''), ('T86Y1', '20260101', 'T86YAK001', '위탁약', 100, '', '1')", p, db)
        DpExecute(myCon, "INSERT INTO yj (ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_yakgu, jk_bogasan) VALUES ('T86Y1', 'T86YAK001', '위탁약', '03', '3', '1')", p, db)
        ' The name and ingredient here are what the drug-information box is expected to show.
        DpExecute(myCon, "INSERT INTO yakga (ya_code, ya_ymd, ya_myung, ya_danga, ya_sungbun) VALUES ('T86YAK001', '20260101', '위탁시험정', 100, '시험성분')", p, db)
        ' T86S1 exists only in suga, with no ys or jk row, so typing it is an unknown code for the
        ' code-dialog test.
        DpExecute(myCon, "INSERT INTO suga (su_code, su_ymd, su_kormyung, su_danga, su_ldanga, su_hcode, su_mcode, su_gasan, su_gu) VALUES ('T86S1', '20260101', '위탁수가', 7000, 7000, '08', '01', '1', '0')", p, db)
        ' The code is stored without a dot, while the disease grid shows it as T86.01.
        DpExecute(myCon, "INSERT INTO sknames (skn_code, skn_ymd, skn_kormyung, skn_engmyung, skn_ilyun) VALUES ('T8601', '20200101', '위탁상병', 'trust disease', '1')", p, db)
        ' Institution kind '04' with code T86 is the one chosen through cmbDpCode or the search
        ' dialog.
        DpExecute(myCon, "INSERT INTO dp (dp_gubun, dp_code, dp_myung, dp_yoyangkiho, dp_chamgo) VALUES ('04', 'T86', '위탁시험의원', '86000001', '0000000000')", p, db)
        ' A nursing record at 0930 on TYmd, which the nursing tab shows as 09:30.
        DpExecute(myCon, "INSERT INTO wardns (wn_chart, wn_ibymd, wn_ymd, wn_time, wn_record, wn_nurse, wn_dc) VALUES (@Chart, @Ibymd, @Ymd, '0930', '위탁진료 출발', '간호사', '')", p, db)
    End Sub

    Sub Unseed()
        ' Patient rows go by chart and reference rows by the T86 prefix, then every trust table
        ' row the screen saved for the chart.
        Dim db As String = WSREC.DBDir, p = New With {.Chart = TChart}
        For Each q As String In {"DELETE FROM wj WHERE wj_chart = @Chart", "DELETE FROM bh WHERE bh_chart = @Chart", "DELETE FROM it WHERE it_chart = @Chart",
                         "DELETE FROM ich WHERE ch_chart = @Chart", "DELETE FROM bsh WHERE bsh_chart = @Chart", "DELETE FROM wardns WHERE wn_chart = @Chart",
                         "DELETE FROM ys WHERE ys_code LIKE 'T86%'", "DELETE FROM jk WHERE jk_code LIKE 'T86%'", "DELETE FROM yj WHERE ys_code LIKE 'T86%'",
                         "DELETE FROM yakga WHERE ya_code LIKE 'T86%'", "DELETE FROM suga WHERE su_code LIKE 'T86%'", "DELETE FROM sknames WHERE skn_code LIKE 'T86%'",
                         "DELETE FROM dp WHERE dp_gubun = '04' AND dp_code = 'T86'",
                         "DELETE FROM trustlist WHERE tl_chart = @Chart", "DELETE FROM trusttreatment WHERE tt_chart = @Chart",
                         "DELETE FROM trustdisease WHERE td_chart = @Chart", "DELETE FROM trustmemo WHERE tm_chart = @Chart"}
            DpExecute(myCon, q, p, db)
        Next
        ' The save writes jr202611 in the JinryoDir & "01" database; the delete is skipped when
        ' that table does not exist.
        If TableExist(myCon, "", WSREC.JinryoDir & "01", "jr202611", False) Then DpExecute(myCon, "DELETE FROM jr202611 WHERE jr_chart = @Chart", p, WSREC.JinryoDir & "01")
    End Sub

    ' The screen as `priveVik.exe --user admin trust CHART IBYMD YMD` opens it.
    Function Open(Optional day As String = TYmd) As frmTrustTreatment
        ' ko-KR is set on the test thread before the screen opens, and the date and number forms
        ' asserted later depend on it.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")
        Dim usr As New userRecord
        ' SignIn fills usr, which OpenScreen takes to open the screen as admin.
        modStart.SignIn("admin", usr)
        ' The list is the command line's screen name and arguments; day defaults to TYmd and is
        ' changed to test the history and a day before the admission.
        Dim f = CType(modStart.OpenScreen(New List(Of String) From {"trust", TChart, TIbymd, day}, usr), frmTrustTreatment)
        f.Show()
        ' DoEvents lets the work queued by Show finish before the test touches the form.
        Application.DoEvents()
        Return f
    End Function

    ' A key pressed on the grid (DialogKey, KeyDown, then the grid's own move), at cell (r, c) holding value.
    Sub Key(spr As FpSpread, k As Keys, Optional r As Integer = -1, Optional c As String = Nothing, Optional value As Object = Nothing)
        With spr.ActiveSheet
            If c IsNot Nothing Then
                ' With a column given, the cell is made active and the value written before the
                ' key, so the key's handler sees the entry; without one, the key acts on the cell
                ' already active.
                .SetActiveCell(r, .Columns(c).Index)
                If value IsNot Nothing Then .Cells(r, .Columns(c).Index).Value = value
            End If
        End With
        ' OnKeyDown is protected, so it is invoked by reflection with a KeyEventArgs for k.
        spr.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spr, {New KeyEventArgs(k)})
        Application.DoEvents()
    End Sub

    ' Raises the event name of target (as a click or a double-click would), with args.
    Sub Raise(target As Object, name As String, ParamArray args() As Object)
        Dim t As Type = target.GetType(), fi As FieldInfo = Nothing
        ' A VB event named X keeps its handlers in a private field XEvent. The loop climbs base
        ' types because the event may be declared on an ancestor of target's runtime type; if none
        ' has it, fi stays Nothing and GetValue fails.
        While fi Is Nothing AndAlso t IsNot Nothing
            fi = t.GetField(name & "Event", BindingFlags.NonPublic Or BindingFlags.Instance)
            t = t.BaseType
        End While
        ' A field holding Nothing means no handler is attached, and ?. then skips the call; args
        ' must match the event's parameters, here a sender and event args.
        CType(fi.GetValue(target), [Delegate])?.DynamicInvoke(args)
        Application.DoEvents()
    End Sub

    ' Runs act, answering the message box it shows OK; the text it showed.
    Function ShownOnOK(act As Action) As String
        ' Stays empty if act shows no message box.
        Dim shown As String = ""
        Answering(Sub(m)
                      ' The text is read while the box is still open, before OK is pressed.
                      shown = MsgText(m)
                      Press(m, "OK")
                  End Sub, act)
        Return shown
    End Function

    ' A protected On<name> of a control (a click as the mouse makes it).
    Sub RaiseOn(c As Object, name As String, e As EventArgs)
        ' The overload is chosen by e's runtime type, so the EventArgs passed must be exactly the
        ' type On<name> takes.
        c.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ' The row of a search panel's list whose first column is code, double-clicked.
    Sub PickFromPanel(panel As Control, code As String)
        ' Single throws unless the panel holds exactly one grid.
        Dim grd = Find(Of DataGridView)(panel).Single()
        ' & "" turns an empty cell into text before trimming; First throws if no row carries code.
        Dim r = grd.Rows.Cast(Of DataGridViewRow).First(Function(x) Trim(x.Cells(0).Value & "") = code)
        RaiseOn(grd, "CellDoubleClick", New DataGridViewCellEventArgs(0, r.Index))
    End Sub

    Sub DoubleClick(spr As FpSpread, r As Integer, c As Integer)
        ' The cell is made active as a real double-click would make it, then CellDoubleClick is
        ' raised with the grid as sender.
        spr.ActiveSheet.SetActiveCell(r, c)
        Raise(spr, "CellDoubleClick", spr, New CellClickEventArgs(r, c, 0, 0, MouseButtons.Left, False, False))
    End Sub

    ' The text of a message box (Mono's MessageBoxForm keeps it in a field), and its button pressed.
    Function MsgText(f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' A form without that field gives an empty string instead of an error.
        Return If(fi Is Nothing, "", fi.GetValue(f) & "")
    End Function

    Sub Press(f As Form, text As String)
        ' First throws when no button has exactly that caption.
        Find(Of Button)(f).First(Function(b) b.Text = text).PerformClick()
    End Sub

    Function Cell(spr As FpSpread, r As Integer, c As String) As String
        With spr.Sheets(0)
            ' Reads Sheets(0) by column tag and returns the displayed text trimmed, so numbers
            ' come back as formatted, e.g. "2.0000" for a dose of 2.
            Return Trim(.Cells(r, .Columns(c).Index).Text & "")
        End With
    End Function

    Function Codes(spr As FpSpread) As String
        With spr.Sheets(0)
            ' Only visible rows with a non-blank 코드 count, in row order. Rows hidden by deleting a
            ' saved line and blank inserted rows are left out, and an empty grid gives "".
            Return String.Join(",", Enumerable.Range(0, .RowCount).Where(Function(r) .Rows(r).Visible AndAlso Trim(.Cells(r, .Columns("코드").Index).Text & "") <> "").
                               Select(Function(r) Trim(.Cells(r, .Columns("코드").Index).Text & "")))
        End With
    End Function

    ' Two lines and a diagnosis typed by code, with the institution chosen.
    Sub EnterDay(f As frmTrustTreatment)
        ' The institution is chosen before any line, since a save without one is refused; Enter
        ' after each code fills in its name and price.
        csComboSet(f.cmbDpCode, "T86")
        Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86A1")
        Key(f.sprTreatment, Keys.Enter, 1, "코드", "T86A2")
        Key(f.sprDisease, Keys.Enter, 0, "코드", "T8601")
    End Sub

    Sub csComboSet(cmb As ComboBox, code As String)
        pelnodexModCommon.csCombo.SelectedValue(cmb, 0) = code
        ' DoEvents lets the selection's change handlers finish before the next input.
        Application.DoEvents()
    End Sub

    Function TScalar(sql As String) As String
        ' Binds @Chart to TChart; queries on other charts pass their own parameters to
        ' LibFixture.Scalar.
        Return LibFixture.Scalar(sql, New With {.Chart = TChart})
    End Function
End Module

Public Class TrustTests

    <Fact>
    Public Sub ADaysCareIsSavedReloadedBilledOnTheReceiptAndDeleted()
        Seed()
        ' receipt starts as Nothing so Finally disposes it only when the receipt screen was
        ' opened.
        Dim f = Open(), receipt As frmYongsu = Nothing
        Try
            EnterDay(f)
            f.btnSave.PerformClick()
            ' One trustlist row for the day and institution; rows with tl_dc '1' are cancelled and
            ' are not counted.
            Assert.Equal("1", TScalar("SELECT COUNT(*) FROM trustlist WHERE tl_chart = @Chart AND tl_dpcode = 'T86' AND tl_dc <> '1'"))
            ' Line amounts are the unit prices at a dose of 1, in tt_seq order.
            Assert.Equal("T86A1:12000,T86A2:3500", TScalar("SELECT GROUP_CONCAT(tt_yscode, ':', tt_kumak ORDER BY tt_seq) FROM trusttreatment WHERE tt_chart = @Chart AND tt_dc <> '1'"))
            Assert.Equal("T8601", TScalar("SELECT GROUP_CONCAT(td_skcode) FROM trustdisease WHERE td_chart = @Chart AND td_dc <> '1'"))
            ' The save also marks the patient's jr row for the month with jr_etc23 '1'; deleting
            ' the day sets it back to '0' below.
            Assert.Equal("1", LibFixture.Scalar("SELECT jr_etc23 FROM " & WSREC.JinryoDir & "01.jr202611 WHERE jr_chart = @Chart AND jr_dc <> '1'", New With {.Chart = TChart}))
            ' After the save the entry grid is empty.
            Assert.Equal("", Codes(f.sprTreatment))

            f.tabList.SelectedTabIndex = 1
            ' Tab 1 lists saved days, and double-clicking its first row reloads that day into the
            ' grids.
            DoubleClick(f.sprEndList, 0, 0)
            Assert.Equal("T86A1,T86A2", Codes(f.sprTreatment))
            Assert.Equal("T86.01", Codes(f.sprDisease))

            f.btnAccounting.PerformClick()
            ' Single also checks that exactly one receipt screen was opened.
            receipt = Application.OpenForms.OfType(Of frmYongsu).Single()
            Assert.Equal("1 위탁진료", receipt.cmbIndex.Text)
            receipt.cmdCalculation.PerformClick()
            Application.DoEvents()
            ' 15,500 is 12,000 + 3,500. It is looked for in every control's text and every cell of
            ' every grid on the receipt screen, so the test does not depend on which one shows it.
            Assert.Contains("15,500", Find(Of Control)(receipt).Select(Function(c) c.Text).Concat(
                Find(Of FpSpread)(receipt).SelectMany(Function(s) Enumerable.Range(0, s.Sheets(0).RowCount).SelectMany(
                    Function(r) Enumerable.Range(0, s.Sheets(0).ColumnCount).Select(Function(c) s.Sheets(0).Cells(r, c).Text & "")))))
            receipt.Close()

            ' The delete asks first, and Yes confirms it.
            Answering(Sub(m) Press(m, "Yes"), Sub() f.btnDelete.PerformClick())
            Assert.Equal("0", TScalar("SELECT COUNT(*) FROM trustlist WHERE tl_chart = @Chart AND tl_dc <> '1'"))
            Assert.Equal("0", LibFixture.Scalar("SELECT jr_etc23 FROM " & WSREC.JinryoDir & "01.jr202611 WHERE jr_chart = @Chart", New With {.Chart = TChart}))
        Finally
            receipt?.Dispose()
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub ASaveWithNoInstitutionIsRefusedWithTheCodesMessage()
        Seed()
        Dim f = Open(), shown As String = ""
        Try
            Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86A1")
            shown = ShownOnOK(Sub() f.btnSave.PerformClick())
            Assert.Equal("위탁진료 의뢰기관을 선택하세요.!!", shown)
            ' The refusal leaves no trustlist row at all, cancelled or not.
            Assert.Equal("0", TScalar("SELECT COUNT(*) FROM trustlist WHERE tl_chart = @Chart"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub TheAdmittedListShowsTheSavedInstitutionAndADoubleClickPicksThePatient()
        Seed()
        Dim f = Open()
        Try
            EnterDay(f)
            f.btnSave.PerformClick()
            f.tabList.SelectedTabIndex = 0
            ' The patient's row is found by 차트번호 rather than by position.
            Dim r = Enumerable.Range(0, f.sprIbwonList.Sheets(0).RowCount).First(Function(i) Cell(f.sprIbwonList, i, "차트번호") = TChart)
            Assert.Equal("T86", Cell(f.sprIbwonList, r, "위탁코드"))
            ' Double-clicking the row loads the chart and that day's saved lines.
            DoubleClick(f.sprIbwonList, r, 0)
            Assert.Equal(TChart, Trim(f.txtChart.Text))
            Assert.Equal("T86A1,T86A2", Codes(f.sprTreatment))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub TheInstitutionSearchFillsTheInstitution()
        Seed()
        Dim f = Open()
        Try
            Answering(Sub(m)
                          Dim grd = Find(Of DataGridView)(m).Single()
                          ' In the search dialog opened by the label's click, the grid's current
                          ' cell is moved to the T86 row and its only button pressed.
                          grd.CurrentCell = grd.Rows.Cast(Of DataGridViewRow).First(Function(x) x.Cells(0).Value & "" = "T86").Cells(0)
                          Find(Of Button)(m).Single().PerformClick()
                      End Sub, Sub() RaiseOn(f.lblDpCode, "Click", EventArgs.Empty))
            Assert.Equal("T86", pelnodexModCommon.csCombo.SelectedValue(f.cmbDpCode, 0))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub LinesAreEnteredByCodeWithQuantitiesAndGuAndInsertedAndDeleted()
        Seed()
        Dim f = Open()
        Try
            csComboSet(f.cmbDpCode, "T86")
            Dim spr = f.sprTreatment
            Key(spr, Keys.Enter, 0, "코드", "T86A1")
            Assert.Equal("위탁처치", Cell(spr, 0, "명칭"))
            ' A dose of 2 doubles T86A1's 12,000 to 24,000.
            Key(spr, Keys.Enter, 0, "일투", 2)
            Assert.Equal("24000", Cell(spr, 0, "금액"))
            ' The combo choices of column 2 are set by this CellClick (see
            ' TheGuChoicesFollowTheInsuranceType). F2 then starts editing, and the editor is found
            ' as a ComboBox inside the grid.
            Raise(spr, "CellClick", spr, New CellClickEventArgs(0, 2, 0, 0, MouseButtons.Left, False, False))
            spr.ActiveSheet.SetActiveCell(0, 2)
            Key(spr, Keys.F2)
            Dim box = Find(Of ComboBox)(spr).Single()
            ' The choice whose text starts with "2" is picked, and Enter commits it to G.
            box.SelectedIndex = box.Items.Cast(Of Object).ToList().FindIndex(Function(o) o.ToString().StartsWith("2"))
            Key(spr, Keys.Enter)
            Assert.Equal("2", Cell(spr, 0, "G"))
            f.btnSave.PerformClick()
            Assert.Equal("2:24000", TScalar("SELECT CONCAT(tt_gu, ':', tt_kumak) FROM trusttreatment WHERE tt_chart = @Chart"))
            f.tabList.SelectedTabIndex = 1
            DoubleClick(f.sprEndList, 0, 0)

            ' Insert on row 0 opens a blank row above the reloaded T86A1, which moves to row 1.
            Key(spr, Keys.Insert, 0, "코드")
            Assert.Equal("", Cell(spr, 0, "코드"))
            Assert.Equal("T86A1", Cell(spr, 1, "코드"))
            ' Delete on the saved line hides it, so Codes finds nothing. The save then marks the
            ' row with tt_dc '1' instead of removing it.
            Key(spr, Keys.Delete, 1, "코드")
            Assert.Equal("", Codes(spr))
            f.btnSave.PerformClick()
            Assert.Equal("1", TScalar("SELECT tt_dc FROM trusttreatment WHERE tt_chart = @Chart"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub TheCodePanelsAddALineAndADiagnosis()
        Seed()
        Dim f = Open()
        Try
            csComboSet(f.cmbDpCode, "T86")
            ' tabSeek page 1 holds the code panel and page 2 the diagnosis panel; a double-click
            ' on a panel row adds it to the matching grid.
            f.tabSeek.SelectedTabIndex = 1
            PickFromPanel(f.uctlYsSeek, "T86A2")
            Assert.Equal("T86A2", Codes(f.sprTreatment))
            ' The added line is priced at T86A2's 3,500.
            Assert.Equal("3500", Cell(f.sprTreatment, 0, "금액"))
            f.tabSeek.SelectedTabIndex = 2
            PickFromPanel(f.uctlSkSeek, "T8601")
            Assert.Equal("T86.01", Codes(f.sprDisease))
            Assert.Equal("위탁상병", Cell(f.sprDisease, 0, "명칭"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub ADiagnosisTypedByCodeIsNamedAndAnUnknownOneIsCleared()
        Seed()
        Dim f = Open()
        Try
            Key(f.sprDisease, Keys.Enter, 0, "코드", "T8601")
            Assert.Equal("위탁상병", Cell(f.sprDisease, 0, "명칭"))
            ' T8699 has no sknames row, so its code cell is cleared.
            Key(f.sprDisease, Keys.Enter, 1, "코드", "T8699")
            Assert.Equal("", Cell(f.sprDisease, 1, "코드"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub ANoteIsEnteredAndSaved()
        Seed()
        Dim f = Open()
        Try
            EnterDay(f)
            Answering(Sub(m)
                          Dim boxes = Find(Of TextBox)(m)
                          ' The note dialog's first text box takes the code and the second the
                          ' note; the saved row comes out with tm_spgubun '1'.
                          boxes(0).Text = "JX999" : boxes(1).Text = "외부 진료 참고"
                          Press(m, "확인")
                      End Sub, Sub() f.btnChamgo.PerformClick())
            Assert.Equal("외부 진료 참고", Cell(f.sprMemo, 0, "참고사항"))
            f.btnSave.PerformClick()
            Assert.Equal("1:JX999:외부 진료 참고", TScalar("SELECT CONCAT(tm_spgubun, ':', tm_spcode, ':', tm_chamgo) FROM trustmemo WHERE tm_chart = @Chart AND tm_dc <> '1'"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub DrugInformationShowsThePriceListEntryOfTheLinesDrug()
        Seed()
        Dim f = Open(), shown As String = ""
        Try
            csComboSet(f.cmbDpCode, "T86")
            Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86Y1")
            ' The active cell picks the line whose drug the menu describes.
            f.sprTreatment.ActiveSheet.SetActiveCell(0, 0)
            ' The menu's Click is raised through its backing field; the box must name the yakga
            ' entry's product and ingredient.
            shown = ShownOnOK(Sub() Raise(f.mnuMedInfoYs, "Click", f.mnuMedInfoYs, EventArgs.Empty))
            Assert.Contains("위탁시험정", shown)
            Assert.Contains("시험성분", shown)
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub TheNursingTabListsTheDaysNursingRecords()
        Seed()
        Dim f = Open()
        Try
            ' Page 3 is the nursing tab; its grid holds the one seeded record, with the time shown
            ' as 09:30.
            f.tabSeek.SelectedTabIndex = 3
            Dim ns = Find(Of FpSpread)(f.tabcp간호기록).Single()
            Assert.Equal(1, ns.Sheets(0).RowCount)
            Assert.Equal("09:30|위탁진료 출발|간호사", String.Join("|", Enumerable.Range(0, 3).Select(Function(c) ns.Sheets(0).Cells(0, c).Text)))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub TheLicenceIsChangedOnALineThatTakesOneAndOnTheDiagnosis()
        Seed()
        Dim f = Open()
        Try
            EnterDay(f)
            Dim answer = Sub(m As Form)
                             Dim boxes = Find(Of TextBox)(m)
                             ' Both menus open the same dialog: the first box gets "1" and the
                             ' second the licence number 98765.
                             boxes(0).Text = "1" : boxes(1).Text = "98765"
                             Press(m, "확인")
                         End Sub
            ' Row 1 is T86A2, the line whose tt_docmeonheo is checked after the save.
            f.sprTreatment.ActiveSheet.SetActiveCell(1, 0)
            Answering(answer, Sub() Raise(f.mnuYsChange, "Click", f.mnuYsChange, EventArgs.Empty))
            Assert.Equal("98765", Cell(f.sprTreatment, 1, "면허번호"))
            f.sprDisease.ActiveSheet.SetActiveCell(0, 0)
            Answering(answer, Sub() Raise(f.mnuSkChange, "Click", f.mnuSkChange, EventArgs.Empty))
            Assert.Equal("98765", Cell(f.sprDisease, 0, "면허번호"))
            f.btnSave.PerformClick()
            Assert.Equal("98765", TScalar("SELECT tt_docmeonheo FROM trusttreatment WHERE tt_chart = @Chart AND tt_yscode = 'T86A2'"))
            Assert.Equal("98765", TScalar("SELECT td_docmeonheo FROM trustdisease WHERE td_chart = @Chart"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub TheStatementOfChargesOpensForThePatientsStay()
        Seed()
        Dim f = Open(), detail As Form = Nothing
        Try
            EnterDay(f)
            f.btnSave.PerformClick()
            f.tabList.SelectedTabIndex = 1
            DoubleClick(f.sprEndList, 0, 0)
            f.btnAccountDetail.PerformClick()
            ' The statement is found among the open forms by its title; its single label carries
            ' the chart, the name and the stay from TIbymd to TYmd.
            detail = Application.OpenForms.Cast(Of Form).Single(Function(x) x.Text = "진료비내역서")
            Dim head As String = Find(Of Label)(detail).Single().Text
            Assert.Contains(TChart & " 위탁시험", head)
            Assert.Contains("2026-11-01 ~ 2026-11-10", head)
        Finally
            detail?.Close()
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub AnUnknownCodeIsRegisteredAsALocalCodeThroughTheCodeDialog()
        Seed()
        Dim f = Open()
        Try
            csComboSet(f.cmbDpCode, "T86")
            ' Two kinds of dialog follow the unknown code: a question answered Yes, and
            ' frmTrustCodeMake, saved as filled in. Afterwards T86S1 has a ys row and the line is
            ' named from suga.
            Answering(Sub(m)
                          If TypeOf m Is frmTrustCodeMake Then
                              CType(m, frmTrustCodeMake).btnSave.PerformClick()
                          Else
                              Press(m, "Yes")
                          End If
                      End Sub, Sub() Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86S1"))
            Assert.Equal("T86S1", TScalar("SELECT ys_code FROM ys WHERE ys_code = 'T86S1'"))
            Assert.Equal("T86S1", Codes(f.sprTreatment))
            Assert.Equal("위탁수가", Cell(f.sprTreatment, 0, "명칭"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    ' ---- the rules the jobs rest on ----

    <Fact>
    Public Sub ADayWithNothingEnteredIsNotSaved()
        Seed()
        Dim f = Open(), shown As String = ""
        Try
            csComboSet(f.cmbDpCode, "T86")
            ' With only the institution chosen there is nothing to save, and the message says so.
            shown = ShownOnOK(Sub() f.btnSave.PerformClick())
            Assert.Equal("등록된 자료가 없습니다.", shown)
            Assert.Equal("0", TScalar("SELECT COUNT(*) FROM trustlist WHERE tl_chart = @Chart"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub ADoseOfZeroIsRefusedAndOneOfAThousandOnlyWhenConfirmed()
        Seed()
        Dim f = Open()
        Try
            csComboSet(f.cmbDpCode, "T86")
            Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86A1")
            ' Said returns the messages the action showed; a dose of 0 is refused and the amount
            ' stays 12,000.
            Assert.Equal({"일투여량 입력이 잘못되었습니다.!!!"}, Said(Sub() Key(f.sprTreatment, Keys.Enter, 0, "일투", 0)))
            Assert.Equal("12000", Cell(f.sprTreatment, 0, "금액"))
            ' A dose of 1,000 asks for confirmation: No keeps 12,000, Yes gives 12,000 × 1,000 =
            ' 12,000,000.
            Answering(Sub(m) Press(m, "No"), Sub() Key(f.sprTreatment, Keys.Enter, 0, "일투", 1000))
            Assert.Equal("12000", Cell(f.sprTreatment, 0, "금액"))
            Answering(Sub(m) Press(m, "Yes"), Sub() Key(f.sprTreatment, Keys.Enter, 0, "일투", 1000))
            Assert.Equal("12000000", Cell(f.sprTreatment, 0, "금액"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub DeletingALineOrADiagnosisNeedsTheDeletePermission()
        Seed()
        Dim f = Open(), shown As New List(Of String)
        Try
            EnterDay(f)
            ' Clearing aDelete on the open screen's user record takes away its delete permission.
            f.nusrR.aDelete = ""
            Dim answer = Sub(m As Form)
                             shown.Add(MsgText(m))
                             Press(m, "OK")
                         End Sub
            Answering(answer, Sub() Key(f.sprTreatment, Keys.Delete, 0, "코드"))
            f.sprDisease.ActiveSheet.SetActiveCell(0, 0)
            Answering(answer, Sub() Raise(f.mnuSkDelete, "Click", f.mnuSkDelete, EventArgs.Empty))
            ' The grid's Delete key and the diagnosis menu each refuse once, and both grids keep
            ' their rows.
            Assert.Equal(2, shown.Count)
            Assert.All(shown, Sub(t) Assert.Contains("`삭제`권한이 없습니다.", t))
            Assert.Equal("T86A1,T86A2", Codes(f.sprTreatment))
            Assert.Equal("T86.01", Codes(f.sprDisease))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    ' A block of rows deleted at once on a saved day (chart T86C01: three lines, three diagnoses): only the
    ' selected rows go, a blank line being removed and a saved row hidden, and the save deletes just those.
    <Fact>
    Public Sub ABlockDeleteTakesOnlyTheSelectedLinesAndDiagnoses()
        LibFixture.Start()
        ' A separate chart T86C01 and institution T86C keep this test's rows apart from Seed and
        ' Unseed; clean removes them before and after.
        Dim db As String = WSREC.DBDir, p = New With {.Chart = "T86C01", .Ibymd = TIbymd, .Ymd = TYmd}
        Dim clean = Sub()
                        For Each t As String In {"wj WHERE wj_chart", "bh WHERE bh_chart", "it WHERE it_chart", "ich WHERE ch_chart", "bsh WHERE bsh_chart", "trustlist WHERE tl_chart",
                                                 "trusttreatment WHERE tt_chart", "trustdisease WHERE td_chart"}
                            DpExecute(myCon, "DELETE FROM " & t & " = @Chart", p, db)
                        Next
                        DpExecute(myCon, "DELETE FROM dp WHERE dp_gubun = '04' AND dp_code = 'T86C'", p, db)
                        If TableExist(myCon, "", WSREC.JinryoDir & "01", "jr202611", False) Then DpExecute(myCon, "DELETE FROM jr202611 WHERE jr_chart = @Chart", p, WSREC.JinryoDir & "01")
                    End Sub
        clean()
        DpExecute(myCon, "INSERT INTO wj (wj_chart, wj_suname, wj_jumin, wj_birthday, wj_sex, wj_enctype) VALUES (@Chart, '위탁시험', '5001011234567', '19500101', '1', '')", p, db)
        DpExecute(myCon, "INSERT INTO bh (bh_chart, bh_yuhyung, bh_chymd, bh_jongbl, bh_okymd) VALUES (@Chart, '01', '20260101', '1', '')", p, db)
        DpExecute(myCon, "INSERT INTO it (it_chart, it_ibymd, it_teymd, it_suname, it_sex, it_birthday, it_bscode, it_jinchal, it_gubun, it_dc) VALUES (@Chart, @Ibymd, '', '위탁시험', '1', '19500101', '301', '01', '', '')", p, db)
        DpExecute(myCon, "INSERT INTO ich (ch_chart, ch_ibymd, ch_itauto, ch_kwamok, ch_dc, ch_jabo, ch_yuhyung, ch_saup, ch_startymd, ch_endymd) SELECT it_chart, it_ibymd, it_auto, '01', '', '0', '01', '01', it_ibymd, '' FROM it WHERE it_chart = @Chart", p, db)
        DpExecute(myCon, "INSERT INTO bsh (bsh_bscode, bsh_jinchal, bsh_chart, bsh_ibymd, bsh_ymd) VALUES ('301', '01', @Chart, @Ibymd, @Ibymd)", p, db)
        DpExecute(myCon, "INSERT INTO dp (dp_gubun, dp_code, dp_myung, dp_yoyangkiho, dp_chamgo) VALUES ('04', 'T86C', '위탁시험의원C', '86000003', '0000000000')", p, db)
        DpExecute(myCon, "INSERT INTO trustlist (tl_saup, tl_chart, tl_yuhyung, tl_jinchal, tl_ymd, tl_ibymd, tl_suname, tl_dpgubun, tl_dpcode, tl_dpyoyangkiho, tl_dc) VALUES ('01', @Chart, '01', '01', @Ymd, @Ibymd, '위탁시험', '04', 'T86C', '86000003', '')", p, db)
        ' The cross join with the numbers 1 to 3 inserts three saved lines, T86CL1 to T86CL3,
        ' under the one trustlist row, with tt_dup and tt_seq equal to n. The next statement does
        ' the same for diagnoses T86D1 to T86D3.
        DpExecute(myCon, "INSERT INTO trusttreatment (tt_tlauto, tt_chart, tt_ymd, tt_dup, tt_seq, tt_yscode, tt_ysmyung, tt_dc) SELECT tl_auto, @Chart, @Ymd, n, n, CONCAT('T86CL', n), CONCAT('위탁줄', n), '' FROM trustlist, (SELECT 1 n UNION SELECT 2 UNION SELECT 3) d WHERE tl_chart = @Chart", p, db)
        DpExecute(myCon, "INSERT INTO trustdisease (td_tlauto, td_chart, td_ymd, td_dup, td_skcode, td_skmyung, td_dc) SELECT tl_auto, @Chart, @Ymd, n, CONCAT('T86D', n), CONCAT('위탁상병', n), '' FROM trustlist, (SELECT 1 n UNION SELECT 2 UNION SELECT 3) d WHERE tl_chart = @Chart", p, db)
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")
        Dim usr As New userRecord
        modStart.SignIn("admin", usr)
        Dim f = CType(modStart.OpenScreen(New List(Of String) From {"trust", p.Chart, TIbymd, TYmd}, usr), frmTrustTreatment)
        f.Show() : Application.DoEvents()
        ' The block the mouse would select: rows 1 and 2 of the 코드 column.
        Dim block = Sub(spr As FpSpread)
                        Dim c As Integer = spr.Sheets(0).Columns("코드").Index
                        spr.Sheets(0).SetActiveCell(1, c)
                        ' The grid keeps its selection in SheetView's private Sel list. Adding
                        ' CellRange(1, c, 2, 1), two rows from row 1 in one column, reproduces a
                        ' mouse drag over rows 1 and 2.
                        CType(GetType(SheetView).GetField("Sel", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(spr.Sheets(0)), List(Of Model.CellRange)).Add(New Model.CellRange(1, c, 2, 1))
                    End Sub
        Try
            csComboSet(f.cmbDpCode, "T86C")
            ' Insert at row 1 gives T86CL1, blank, T86CL2, T86CL3, so the block covers the blank
            ' row and T86CL2. The blank row is removed, T86CL2 hidden, and the save leaves T86CL1
            ' and T86CL3.
            Key(f.sprTreatment, Keys.Insert, 1, "코드")
            block(f.sprTreatment)
            Key(f.sprTreatment, Keys.Delete)
            ' The diagnoses have no inserted row, so rows 1 and 2 are T86D2 and T86D3, and only
            ' T86D1 is left.
            block(f.sprDisease)
            Raise(f.mnuSkDelete, "Click", f.mnuSkDelete, EventArgs.Empty)
            f.btnSave.PerformClick()
            Assert.Equal("T86CL1,T86CL3", LibFixture.Scalar("SELECT GROUP_CONCAT(tt_yscode ORDER BY tt_yscode) FROM trusttreatment WHERE tt_chart = @Chart AND tt_dc <> '1'", p))
            Assert.Equal("T86D1", LibFixture.Scalar("SELECT GROUP_CONCAT(td_skcode ORDER BY td_skcode) FROM trustdisease WHERE td_chart = @Chart AND td_dc <> '1'", p))
        Finally
            f.Close()
            clean()
        End Try
    End Sub

    <Fact>
    Public Sub AReloadedDayIsUpdatedOnSaveAndItsClearedDiagnosesDeleted()
        Seed()
        Dim f = Open()
        Try
            EnterDay(f)
            f.btnSave.PerformClick()
            f.tabList.SelectedTabIndex = 1
            DoubleClick(f.sprEndList, 0, 0)
            ' Dose 2 on row 1, T86A2, makes 3,500 × 2 = 7,000, and tt_htoyak keeps the dose.
            Key(f.sprTreatment, Keys.Enter, 1, "일투", 2)
            ' The all-delete menu clears every diagnosis of the reloaded day.
            Raise(f.mnuSkAllDelete, "Click", f.mnuSkAllDelete, EventArgs.Empty)
            f.btnSave.PerformClick()
            ' The save updates the existing day: still one trustlist row, one jr row, and the
            ' single diagnosis row left with td_dc '1'.
            Assert.Equal("1", TScalar("SELECT COUNT(*) FROM trustlist WHERE tl_chart = @Chart"))
            Assert.Equal("T86A1:1:12000,T86A2:2:7000", TScalar("SELECT GROUP_CONCAT(tt_yscode, ':', tt_htoyak, ':', tt_kumak ORDER BY tt_seq) FROM trusttreatment WHERE tt_chart = @Chart"))
            Assert.Equal("1", LibFixture.Scalar("SELECT COUNT(*) FROM " & WSREC.JinryoDir & "01.jr202611 WHERE jr_chart = @Chart", New With {.Chart = TChart}))
            Assert.Equal("1", TScalar("SELECT GROUP_CONCAT(td_dc) FROM trustdisease WHERE td_chart = @Chart"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub AnEarlierDayIsCopiedFromTheHistoryWithItsDoseAndLinesNumberedAfterThoseOnTheDay()
        Seed()
        Dim f = Open()
        Try
            csComboSet(f.cmbDpCode, "T86")
            Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86A1")
            Key(f.sprTreatment, Keys.Enter, 0, "일투", 2)
            Key(f.sprDisease, Keys.Enter, 0, "코드", "T8601")
            ' The earlier day, TYmd, is saved with T86A1 at dose 2 and the diagnosis.
            f.btnSave.PerformClick()
            f.Close()
            ' The screen is reopened on the following day, and T86A2 is typed before the earlier
            ' day is copied.
            f = Open("20261111")
            csComboSet(f.cmbDpCode, "T86")
            Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86A2")
            ' The first history row with 구분 "0" is double-clicked, copying that day's lines and
            ' diagnosis after what is already entered.
            DoubleClick(f.sprHistory, Enumerable.Range(0, f.sprHistory.Sheets(0).RowCount).First(Function(i) Cell(f.sprHistory, i, "구분") = "0"), 0)
            Assert.Equal("T86A2,T86A1", Codes(f.sprTreatment))
            Assert.Equal("T86.01", Codes(f.sprDisease))
            ' The copied T86A1 keeps its dose 2 (shown as 2.0000) and amount 24,000, and Seq runs
            ' 1, 2 after the line already on the day.
            Assert.Equal("2.0000", Cell(f.sprTreatment, 1, "일투"))
            Assert.Equal("24000", Cell(f.sprTreatment, 1, "금액"))
            Assert.Equal("1,2", Cell(f.sprTreatment, 0, "Seq") & "," & Cell(f.sprTreatment, 1, "Seq"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub AnEdiCodeTypedIsReplacedByTheLocalCodeThatCarriesIt()
        Seed()
        Dim f = Open()
        Try
            csComboSet(f.cmbDpCode, "T86")
            ' Typing the EDI code T86YAK001 puts the local code T86Y1 on the line, the code whose
            ' jk_ycode and yj row carry it.
            Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86YAK001")
            Assert.Equal("T86Y1", Codes(f.sprTreatment))
            Assert.Equal("위탁약", Cell(f.sprTreatment, 0, "명칭"))
        Finally
            f.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub ADayBeforeTheAdmissionIsRefusedAndTheDateCanThenBeChanged()
        Seed()
        Dim f As frmTrustTreatment = Nothing, shown As String = ""
        Try
            ' Opening on a day before TIbymd shows this message, but f still receives the opened
            ' screen.
            shown = ShownOnOK(Sub() f = Open("20261020"))
            Assert.Equal("해당일자에 입원기록이 없습니다.!!", shown)
            ' Moving the date into the stay loads the chart and shows the admission day.
            f.dtpYmd.Value = "2026-11-10"
            Application.DoEvents()
            Assert.Equal(TChart, Trim(f.txtChart.Text))
            Assert.Equal("2026-11-01", Trim(f.txtIbymd.Text))
        Finally
            f?.Close()
            Unseed()
        End Try
    End Sub

    <Fact>
    Public Sub TheGuChoicesFollowTheInsuranceType()
        Seed()
        Dim f As frmTrustTreatment = Nothing
        ' choices picks the institution, enters T86A1, raises CellClick on column 2 and returns
        ' the first character of each item in that cell's combo type.
        Dim choices = Function() As String
                          csComboSet(f.cmbDpCode, "T86")
                          Key(f.sprTreatment, Keys.Enter, 0, "코드", "T86A1")
                          Raise(f.sprTreatment, "CellClick", f.sprTreatment, New CellClickEventArgs(0, 2, 0, 0, MouseButtons.Left, False, False))
                          Dim ct = CType(f.sprTreatment.Sheets(0).Cells(0, 2).CellType, GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType)
                          Return String.Join("", ct.Items.Select(Function(i) Strings.Left(i.SubItems(0) & "", 1)))
                      End Function
        Try
            f = Open()
            ' With ch_yuhyung '01' the choices are 0, 1, 2, 3, 5, 6, 8 and 9.
            Assert.Equal("01235689", choices())
            f.Close()
            ' The form is closed before ch_yuhyung becomes '04' and is then reopened, so the new
            ' screen reads the changed type; its choices add A, B, D and E.
            DpExecute(myCon, "UPDATE ich SET ch_yuhyung = '04' WHERE ch_chart = @Chart", New With {.Chart = TChart}, WSREC.DBDir)
            f = Open()
            Assert.Equal("012356" & "89ABDE", choices())
        Finally
            f?.Close()
            Unseed()
        End Try
    End Sub
End Class

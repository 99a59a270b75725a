' Implements the calculate, display and print actions of the receipt form, plus a few button and
' checkbox handlers. calculateStart checks the form inputs into billR, may ask whether to
' recalculate or to widen the calculation to both sections, clears the grids, runs yongsuCalculate
' and then yongsuDisplay. yongsuDisplay sends each filled entry of Sections through snDisplay,
' which fills the header controls (injukDisplay) and the amount grid (kumakDisplay). yongsuType
' drives every branch: 1 and 2 pick one section, 3 shows both plus the combined Sections(0), and 4
' shows Sections(0) alone. prevSunapExist reads the yearly sn tables to find earlier receipts that
' overlap the chosen period.
Imports System.Data.OleDb
Imports pelnodexModCommon
Imports pelnodexVarSetup
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports pelnodexModComSpread.modSpread
Imports pelnodexModCommon.clsBaseList
Imports pelnodexModCommon.csData


Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm
    ''' <summary>
    ''' Loads the class from the DLL by reflection and calls it late bound, so a wrong DLL, class or
    ''' method name only fails at run time.
    ''' </summary>
    Private Sub cmdEtclist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEtclist.Click
        Dim cEtc As Object = pelnodexModCommon.DllReflection("pelnodexCashAuth.dll", "clsCashAuth")
        cEtc.CashList(CurrentUser)
        cEtc = Nothing
    End Sub
    Private Sub cmdEtcTongjang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEtcTongjang.Click
        ' Same reflection pattern as cmdEtclist_Click, passing the shared setup record and
        ' connection to the loaded class.
        Dim cA As Object = pelnodexModCommon.DllReflection("pelnodexKicho.dll", "clsKicho")
        cA.Br(pelnodexModCommon.modCommon.WSREC, pelnodexModCommon.modCommon.myCon, "50",, CurrentUser)
        cA = Nothing
    End Sub
    Private Sub cmdCalculation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculation.Click
        calculateStart()
    End Sub
    ''' <summary> 계산 Start </summary>
    Private Sub calculateStart()
        ' Holds the MsgBox answer for both the recalculation prompt and the section-choice
        ' prompts.
        Dim Response As Integer
        With billR
            ' The first two characters of the combo text are taken as the code, so the combo items
            ' must begin with a two-digit code; a non-numeric or zero code stops the calculation.
            .Saup = Mid(Me.cmbSaup.Text, 1, 2)
            If Not IsNumeric(.Saup) Or Val(.Saup) < 1 Then
                MsgBox("사업자를 확인하세요.!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "예 제 시 스 템 (주)")
                Exit Sub
            End If

            ' At least one of the two options must be checked; billR.Weibgu is then mirrored back
            ' onto the options.
            If optIb.Checked = False And optWe.Checked = False Then
                MsgBox("입원이나 외래중 하나는 선택하셔야합니다.!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "예 제 시 스 템 (주)")
                Exit Sub
            Else

                If .Weibgu = 1 Then
                    optIb.Checked = True
                End If
                If .Weibgu = "2" Then
                    optWe.Checked = True
                End If
            End If
            .Jinchal = Mid(Me.cmbJinchal.Text, 1, 2)
            If Not IsNumeric(.Jinchal) Or Val(.Jinchal) < 1 Then
                MsgBox("진료실을 확인하세요.!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "예 제 시 스 템 (주)")
                Exit Sub
            End If
            '/////////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////////
            .Symd = Format$(Me.dtpSymd.Value, "yyyyMMdd")
            .Eymd = Replace(Me.dtpEymd.Text, "-", "")
            If Trim(.Symd) > Trim(.Eymd) Then
                MsgBox("시작일자가 종료일자보다 큽니다.!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "예 제 시 스 템 (주)")
                Exit Sub
            ElseIf Trim(.Symd) < "19900101" Then
                MsgBox("시작일자가 1990년 1월 1일 이전입니다.!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "예 제 시 스 템 (주)")
                Exit Sub
            ElseIf Trim(.Eymd) > Format(DateAdd("yyyy", 2, Format(Now, "yyyy-MM-dd")), "yyyyMMdd") Then
                MsgBox("종료일자가 현재일자이후 2년경과되었습니다.!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "예 제 시 스 템 (주)")
                Exit Sub
            End If
            '/////////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////////
            If Trim(.Weibgu) = "1" Then
                If Trim(Admission.Ibymd) > Trim(.Symd) Then
                    MsgBox("입원일자가 시작일자보다 큽니다.!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "예 제 시 스 템 (주)")
                    Exit Sub
                ElseIf Trim(Admission.itTeymd) <> "" Then
                    If Trim(Admission.itTeymd) < Trim(.Eymd) Then
                        MsgBox("종료일자보다 퇴원일자보다 큽니다.!!" & vbCrLf & vbCrLf & "퇴원일자: " & Format$(Val(Admission.itTeymd), "0000년 00월 00일"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "예 제 시 스 템 (주)")
                        Exit Sub
                    End If
                End If
            End If
            '/////////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////////
            If Trim(.Weibgu) = "1" Then
                If prevSunapExist(.Symd, .Eymd) Then
                    Response = MsgBox(" 해당기간(" & Format$(myVal(.Symd), "0000년 00월 00일") & "~" & Format$(myVal(.Eymd), "0000년 00월 00일") & ")에 수납된 내역이 존재 합니다. " & vbCrLf & "재계산 하시려면 'Yes'버튼을 클릭하세요", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "예 제 시 스 템 (주)")
                    If Response = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            '/////////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////////
            .Ymd = Replace(Me.dtpSnymd.Text, "-", "")
            ' For Weibgu "1" the receipt date typed on the form is replaced: by the end date when
            ' the ACC base-list entry exists, otherwise by today.
            If Trim(.Weibgu) = "1" Then
                If clsBaseList.Exists("ACC", "수납일자") Then
                    .Ymd = .Eymd
                Else
                    .Ymd = Format$(Now, "yyyyMMdd")
                End If
            End If
            If Trim(.Saup) = "" Then .Saup = DoctorSaupSeek(.Ymd)
            ' The subject code depends on both the room and the receipt date, so it must be looked
            ' up after Ymd is final.
            .Kwamok = KwamokSeek(pelnodexModCommon.modCommon.myCon, .Jinchal, .Ymd)
            .kwaMyung = ktMyungSeek("16" & .Kwamok)
            Me.txtKwamok.Text = .kwaMyung
            .dataIndex = pelnodexModCommon.csCombo.SelectedValue(cmbIndex)
            .coronaIndex = IIf(chkCorona.Checked = True, "1", "0")
            .Ibymd = Admission.Ibymd
            ' When all these setup conditions hold and only one section was chosen (type 1 or 2),
            ' the user may widen the run to both sections by answering No, which sets yongsuType
            ' to 3.
            If Trim(billR.Weibgu) = "1" AndAlso WSREC.HanbangYn = True AndAlso (WSREC.HanLocalYn = False OrElse UCase(WSREC.Setup18) = "Y") AndAlso UCase(WSREC.Setup100) = "H" Then
                Select Case yongsuType
                    Case 1
                        Response = MsgBox("양방만 선택하셨습니다.!!   양방만 계산하시겠습니까?" & vbCrLf & vbCrLf & _
                           "   Yes => 양방만 계산" & vbCrLf & _
                           "   No => 양+한방 계산", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "예 제 시 스 템 (주)")
                        If Response = MsgBoxResult.No Then
                            yongsuType = 3
                        End If
                    Case 2
                        Response = MsgBox("한방만 선택하셨습니다.!!   한방만 계산하시겠습니까?" & vbCrLf & vbCrLf & _
                           "   Yes => 한방만 계산" & vbCrLf & _
                           "   No => 양+한방 계산", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "예 제 시 스 템 (주)")
                        If Response = MsgBoxResult.No Then
                            yongsuType = 3
                        End If
                End Select
            End If
            ' Type 3 uses yongsuClear and every other type uses spreadClear, so the grids are
            ' empty before the new results are shown.
            Select Case yongsuType
                Case 3
                    yongsuClear()
                Case Else
                    spreadClear()
            End Select

            ' Every accumulator is passed to yongsuCalculate starting at zero, with no existing
            ' record and all four trailing flags False.
            Dim tOver As Boolean = False
            Dim tSucheyak As String = "", tjusacode As String = ""
            Dim cTotalKumak As Double = 0, cTotalUpKumak As Double = 0
            Dim tbonKumak As Double = 0, tchongKumak As Double = 0
            Dim tactKumak As Double = 0, tchongaccKumak As Double = 0
            Dim tgisulKumak As Double = 0, tohyungKumak As Double = 0
            Dim timgoyakKumak As Double = 0
            Dim tchongjungKumak As Double = 0, tsunapKumak As Double = 0
            Dim bank1 As Double = 0, bank2 As Double = 0, bank3 As Double = 0
            Dim wnumber As Long = 0
            Dim gubun As String = ""
            Dim checkNO As String = "", checkNm1 As String = ""
            Dim checkNm2 As String = "", checkNm3 As String = ""
            yongsuCalculate(tOver, tSucheyak, tjusacode, cTotalKumak, cTotalUpKumak, tbonKumak, tchongKumak,
                                tactKumak, tchongaccKumak, tgisulKumak, tohyungKumak,
                                timgoyakKumak, tchongjungKumak, tsunapKumak,
                                gubun, bank1, bank2, bank3, wnumber, checkNO, checkNm1, checkNm2, checkNm3,
                                Nothing, False, False, False, False)
            ' yongsuDisplay reads the results that yongsuCalculate left in Sections.
            yongsuDisplay()

        End With
    End Sub
    ''' <summary>기 수납확인루틴</summary>
    Private Function prevSunapExist(ByVal Symd As String, ByVal Eymd As String) As Boolean
        ' Searches the yearly tables from one year before the start year to one year after the end
        ' year and returns True on the first row found.
        Dim Rs As DataTable
        Dim sql As String, iTableName As String, snYear As String
        Dim retValue As Boolean = False
        ' The year string minus one is coerced to a number; for example, Symd "20230315" with Eymd
        ' "20240110" checks sn2022 through sn2025.
        snYear = Val(Mid(Symd, 1, 4) - 1)
        Do Until Trim(snYear) > Val(Mid(Eymd, 1, 4)) + 1
            iTableName = "sn" & Format$(myVal(snYear), "0000")
            ' A year whose table is missing is skipped by jumping to the counter step, so the loop
            ' still advances.
            If Not TableExist(pelnodexModCommon.modCommon.myCon, "", pelnodexModCommon.modCommon.WSREC.DBDir, iTableName, False) Then
                GoTo CONTINUE_LOOP
            End If
            sql = ""
            sql = sql & vbLf & "SELECT * FROM " & iTableName & " "
            ' Each value is escaped, and If(x, "") turns Nothing into an empty string before it
            ' goes into the SQL text.
            sql = sql & vbLf & "WHERE sn_weibgu = '" & MySqlHelper.EscapeString(If(billR.Weibgu, "")) & "' "
            ' The business filter is left out when Setup100 is "T", so receipts of all businesses
            ' count then.
            If UCase(pelnodexModCommon.modCommon.WSREC.Setup100) <> "T" Then sql = sql & vbLf & "AND sn_saup = '" & MySqlHelper.EscapeString(If(billR.Saup, "")) & "' "
            sql = sql & vbLf & "AND sn_chart = '" & MySqlHelper.EscapeString(If(billR.Chart, "")) & "' "
            sql = sql & vbLf & "AND sn_yuhyung = '" & MySqlHelper.EscapeString(If(billR.Yuhyung, "")) & "' "
            ' A stored receipt matches when its period overlaps the requested one: it starts on or
            ' before Eymd and ends on or after Symd.
            sql = sql & vbLf & "AND sn_fymd <= '" & MySqlHelper.EscapeString(If(Eymd, "")) & "' "
            sql = sql & vbLf & "AND sn_lymd >= '" & MySqlHelper.EscapeString(If(Symd, "")) & "' "
            Rs = My_SELECT(pelnodexModCommon.modCommon.myCon, sql, pelnodexModCommon.modCommon.WSREC.DBDir)
            If Rs.Rows.Count > 0 Then
                Rs = Nothing
                retValue = True
                Exit Do
            End If
            Rs = Nothing
CONTINUE_LOOP:
            ' Converts to a number to add one, then back to a four-digit string used for the next
            ' table name.
            snYear = Val(snYear) + 1
            snYear = Format$(myVal(snYear), "0000")
        Loop
        Return retValue
    End Function

    Private Sub txtSuname_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuname.ButtonCustomClick
        Dim fInjukIndex As New frmReceipInjuk
        Dim Ymd As String, Wgu As String
        ' The dialog gets the receipt date and a type code: "2" when the outpatient option is
        ' checked, otherwise "1".
        Ymd = Format$(Me.dtpSnymd.Value, "yyyyMMdd")
        If Me.optWe.Checked = True Then
            Wgu = "2"
        Else
            Wgu = "1"
        End If
        With fInjukIndex
            ' The dialog gets a reference to this form; it is shown only if firstSetting returns
            ' True.
            .frmYongsu = Me
            If .firstSetting(Ymd, Wgu) Then
                .ShowDialog()
            End If
        End With
    End Sub
    Private Sub chkChange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChange.CheckedChanged
        ' The check-number box can be edited only while chkChange is checked.
        If chkChange.Checked Then
            txtCheckNO.Enabled = True
        Else
            txtCheckNO.Enabled = False
        End If
    End Sub
    Private Sub chkBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBank.CheckedChanged
        ' Checking the box enables the bank controls and resets the bank date to today; unchecking
        ' disables them without clearing their values.
        If Me.chkBank.Checked = True Then
            Me.cmbBank.Enabled = True
            Me.dtpBankDate.Enabled = True
            Me.dtpBankDate.Value = Format$(Now, "yyyy-MM-dd")
            Me.txtPerson.Enabled = True
        Else
            Me.cmbBank.Enabled = False
            Me.dtpBankDate.Enabled = False
            Me.txtPerson.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Prints the section matching the selected tab, skipping any section flagged notPrint.
    ''' </summary>
    Public Sub yongsuPrint(Optional ByVal examTitle As Boolean = False)
        Dim nItem As Integer
        nItem = tabNaeyork.SelectedTabIndex
        Select Case yongsuType
            Case 3
                ' For type 3 the first tab stands for both sections: Sections(1) is printed with
                ' the requested title flag and Sections(2) always without it.
                If nItem = 0 Then
                    If Not Sections(1).notPrint Then
                        printSet(Sections(1), 0, 0, 0, 0, False, "", examTitle)
                    End If
                    If Not Sections(2).notPrint Then
                        printSet(Sections(2), 0, 0, 0, 0, False, "", False)
                    End If
                Else
                    If Not Sections(nItem).notPrint Then
                        printSet(Sections(nItem), 0, 0, 0, 0, False, "", examTitle)
                    End If
                End If
            Case Else
                If Not Sections(nItem).notPrint Then
                    printSet(Sections(nItem), 0, 0, 0, 0, False, "", examTitle)
                End If
        End Select
    End Sub
    Private Sub spreadSetFocus(ByVal sprObj As FpSpread, ByVal nSheet As Integer, ByVal Row As Integer, ByVal Col As Long)
        ' Sets the active cell on the given sheet and then focuses the control, so keyboard input
        ' starts at that cell.
        Dim sheetObj As SheetView = sprObj.Sheets(nSheet)
        sheetObj.SetActiveCell(Row, Col)
        sheetObj = Nothing
        With sprObj
            .Focus()
        End With
    End Sub
    Private Sub yongsuDisplay()
        Dim sheetObj As SheetView = sprKumak.ActiveSheet
        ' The row and the two columns are found by their names on the amount sheet, so renaming
        ' them there breaks this lookup.
        Dim kRow As Integer = sheetObj.Rows("카드").Index, onCol As Integer, hanCol As Integer
        onCol = sheetObj.Columns("양방").Index
        hanCol = sheetObj.Columns("한방").Index
        Select Case yongsuType
            Case 1
                snDisplay(Sections(1), 1)
                stDisplay(Sections(1), sprYangbang, 1)
                spreadSetFocus(sprKumak, 0, kRow, onCol)
            Case 2
                snDisplay(Sections(2), 2)
                stDisplayH(Sections(2), sprHanBang)
                spreadSetFocus(sprKumak, 0, kRow, hanCol)
            Case 3
                ' In type 3 each section is shown with the combined total and patient share from
                ' Sections(0), Sections(0) also fills sprAll, and focus starts in the
                ' first-section column.
                snDisplay(Sections(1), 1, Sections(0).ChongKumak, Sections(0).boninKumak)
                snDisplay(Sections(2), 2, Sections(0).ChongKumak, Sections(0).boninKumak)
                stDisplay(Sections(0), sprAll, 0)
                stDisplay(Sections(1), sprYangbang, 1)
                stDisplayH(Sections(2), sprHanBang)
                spreadSetFocus(sprKumak, 0, kRow, onCol)
            Case 4
                ' Type 4 shows only the combined Sections(0), using amount-column index 1 like
                ' type 1.
                snDisplay(Sections(0), 1)
                stDisplay(Sections(0), sprAll, 0)
                spreadSetFocus(sprKumak, 0, kRow, onCol)
        End Select
    End Sub
    Private Sub snDisplay(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByVal yIndex As Integer,
                          Optional ByVal tchongKumak As Double = 0, Optional ByVal tbonKumak As Double = 0)
        ' A record missing its business, chart or start date is treated as empty and shows
        ' nothing.
        If Trim(osnR.Saup) = "" Or Trim(osnR.Chart) = "" Or Trim(osnR.Fymd) = "" Then Exit Sub
        prevSunapSetting(osnR)
        ' In type 3 only the record flagged mainKwamok fills the header controls, so the two
        ' sections do not overwrite each other; the other types always fill them.
        Select Case yongsuType
            Case 3
                If osnR.mainKwamok Then
                    injukDisplay(osnR)
                End If
            Case Else
                injukDisplay(osnR)
        End Select
        kumakDisplay(osnR, yIndex, tchongKumak, tbonKumak)
    End Sub
    Private Sub injukDisplay(ByRef osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord)
        ' Copies a calculated record onto the form's header controls; the yyyyMMdd dates are shown
        ' through the "0000-00-00" mask, for example 20240315 becomes 2024-03-15.
        With Me
            .txtKwamok.Text = osnR.kwaMyung
            .cmbSaup.Text = osnR.Saup & " 사업자"
            If Trim(Admission.Ibymd) <> "" Then
                .txtIbymd.Text = Format$(myVal(Admission.Ibymd), "0000-00-00")
            End If
            Dim bscode As String = "", jinchal As String = ""
            ' For Weibgu "1" bshJinchalSeek is always called so that bscode is filled; its room
            ' result is used only when the room setting in the base list is off, otherwise the
            ' room stored in the record is kept.
            If osnR.Weibgu = "1" Then
                If clsBaseList.Exists("영수증진료실설정", "사용") Then
                    jinchal = osnR.Jinchal
                    bshJinchalSeek(pelnodexModCommon.modCommon.myCon, Admission.Chart, Admission.Ibymd, Replace(.dtpEymd.Text, "-", ""), bscode)
                Else
                    jinchal = bshJinchalSeek(pelnodexModCommon.modCommon.myCon, Admission.Chart, Admission.Ibymd, Replace(.dtpEymd.Text, "-", ""), bscode)
                End If
                .txtBscode.Text = Bstrim(bscode, 0)
            Else
                jinchal = osnR.Jinchal
            End If
            Dim jinMyungNm As String = ""
            ' The room combo text is rebuilt as the code followed by its name for the end date,
            ' and the subject name is looked up again from that room.
            .cmbJinchal.Text = jinchal & " " & jinchalMyungSeek(jinchal, Replace(.dtpEymd.Text, "-", ""), jinMyungNm)
            Dim kwamCode As String = doctorKwamokSeek(jinchal, Replace(.dtpEymd.Text, "-", ""))
            .txtKwamok.Text = KwamokNameSeek(pelnodexModCommon.modCommon.myCon, kwamCode)
            ' The number is shown split by the mask, for example 12345678901 becomes 123456-78901.
            .txtNumber.Text = Format(osnR.Number, "000000-00000")
            .dtpPymd.Value = Format(myVal(osnR.Pymd), "0000-00-00")
            .dtpSymd.Value = Format(myVal(osnR.Fymd), "0000-00-00")
            .dtpEymd.Value = Format(myVal(osnR.Lymd), "0000-00-00")
            .dtpSnymd.Value = Format(myVal(osnR.Ymd), "0000-00-00")
            ' FindString returns -1 when no item starts with the stored value, and the selection
            ' is then cleared.
            Dim n As Integer = .cmbSunapgu.FindString(osnR.sunapGu)
            If n >= 0 Then
                .cmbSunapgu.SelectedIndex = n
            Else
                .cmbSunapgu.SelectedIndex = -1
            End If
            .cmbMagamgu.Text = osnR.magamGu & " " & magamGubunNameSeek(osnR.magamGu)
            .cmbMagamgu.Tag = osnR.prevMagamGu
            ' Checking chkBank runs chkBank_CheckedChanged, which enables the bank controls and
            ' sets today's date; the stored bank date is assigned after that so it wins.
            If osnR.tjR.inKumak > 0 Then '장기이자
                Me.chkBank.Checked = True
                Dim m As Integer = .cmbBank.FindString(osnR.Tongjang)
                If m >= 0 Then
                    Me.cmbBank.SelectedIndex = m
                Else
                    Me.cmbBank.SelectedIndex = -1
                End If
                Me.dtpBankDate.Value = Format(myVal(osnR.tjR.inDate), "0000-00-00")
                Me.txtPerson.Text = osnR.tjR.inName
                Me.txtBankKumak.Text = Format(osnR.tjR.inKumak, "#,###")
            End If
            '//////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////
            If Trim(osnR.cashR.AuthNum) <> "" Then
                If Trim(osnR.cashR.cashYongGubun) = "1" Then
                    .optCashGubun1_2.Checked = True
                End If
                If Trim(osnR.cashR.spinYn) <> "1" Then
                    .optCashGubun2_2.Checked = True
                End If
                .txtCheckNO.Text = osnR.cashR.Jumin
                .txtAuthNum.Text = osnR.cashR.AuthNum
            Else
                Person.Wj22 = wjCheckNoSeek(osnR.Chart, Person.Wj23, Person.Wj24)
                If Val(Person.Wj23) = 1 Then
                    .optCashGubun1_2.Checked = True
                Else
                    .optCashGubun1_1.Checked = True
                End If
                If Val(Person.Wj24) <> 1 Then
                    .optCashGubun2_2.Checked = True
                Else
                    .optCashGubun2_1.Checked = True
                End If
                .txtCheckNO.Text = Person.Wj22
            End If
            '//////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////
            If Trim(osnR.cardR.AuthNum) <> "" Then
                .txtCardNm.Text = osnR.cardR.cardNm
                .txtCardAuth.Text = osnR.cardR.AuthNum
                .txtHalbu.Text = osnR.cardR.Halbu
            End If
            .txtChamgo.Text = osnR.Chamgo
            .txtIlsu.Text = Format$(osnR.Ilsu, "#,##0")
            ' The Gonghyu value is applied only for Weibgu "2", where "1" checks chkGonghyu and
            ' "2" checks chkNight.
            If Trim(osnR.Weibgu) = "2" Then
                Select Case Trim(osnR.Gonghyu)
                    Case "1"
                        .chkGonghyu.Checked = True
                    Case "2"
                        .chkNight.Checked = True
                End Select
            End If
            ' Duty "1" switches the title text and shows it in dark magenta; any other value
            ' restores the default title in black.
            Select Case Trim(osnR.Duty)
                Case "1"
                    .lblTitle.Text = "진료비 계산서 · 영수증(과세)"
                    .lblTitle.ForeColor = Color.DarkMagenta
                Case Else
                    .lblTitle.Text = "진료비 계산서 · 영수증"
                    .lblTitle.ForeColor = Color.Black
            End Select
            .cmbIndex.Text = osnR.dataIndex & " " & dataIndexNameSeek(osnR.dataIndex)
            ' The 1 or 0 result is converted to the Boolean Checked value.
            chkCorona.Checked = If(Trim(osnR.coronaIndex) = "1", 1, 0)
            If Trim(osnR.cardManual) = "1" Then
                chkCardManual.Checked = True
            End If
            ' chkEnd is set from etcKumak2 only while the receipt-closing setting in the base list
            ' is on.
            If BaseListR.수납마감.사용 Then .chkEnd.Checked = If(osnR.etcKumak2 = 1, 1, 0)
            .txtDrgCode.Text = osnR.drgCode
        End With
    End Sub
End Class

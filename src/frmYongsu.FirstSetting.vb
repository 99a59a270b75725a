' Prepares the form for the single billing record held in billR, with firstSetting as the entry
' point. It picks yongsuType, shapes the tabs and the sprKumak amount sheet for that type, and
' makes sure the per-year sunap tables exist. It then fills the combos, loads patient and
' admission data through injukSetting, and finally loads the list. Several steps share state
' through form fields: billR, Person, Admission, Sections and yongsuType. yongsuType must be set
' before yongsuFormSetting runs, and injukSetting must run before listLoad and the dataIndex step
' that overrides its date pickers. yongsuCalculate clears Sections and hands every argument to
' calculateCore.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Runs the whole setup in a fixed order, and its only return value is True. The date pickers
    ''' filled by injukSetting can be narrowed again further down, so the order of injukSetting and
    ''' the dataIndex block matters.
    ''' </summary>
    Public Function firstSetting(Optional ByVal tyongsuType As Integer = 0) As Boolean
        SpreadSetCursor(Me)

        ' A positive argument fixes the type directly. Zero or a negative value leaves the choice
        ' to baseYongsuTypeSetting, which is given the record's Weibgu, Hanbang and Ymd.
        If tyongsuType > 0 Then
            yongsuType = tyongsuType
        Else
            baseYongsuTypeSetting(billR.Weibgu, billR.Hanbang, billR.Ymd)
        End If

        '호출에 따라 폼 모양 다르게 지정
        yongsuFormSetting(yongsuType)
        '양방 Spread setting
        yongsuSpreadSetting(sprAll, 0)
        ' The index selects the labelling. Index 0 also renames rows 25 to 27 of sprAll, and index
        ' 2 always blanks the row 24 label of sprHanBang.
        yongsuSpreadSetting(sprYangbang, 1)
        yongsuSpreadSetting(sprHanBang, 2)

        '수납일자 관리
        chkSettingSub2.Checked = clsBaseList.Exists("ACC", "수납일자")

        '카드수기입력
        If UCase(Mid(WSREC.Setup99, 3, 1)) = "Y" Then chkCardManual.Visible = True


        ' Each name is a prefix plus the first four characters of billR.Ymd, so a Ymd written as
        ' yyyymmdd gives snyyyy, styyyy and slyyyy, one set per year.
        Dim sn As String = "sn" & Mid(billR.Ymd, 1, 4)
        Dim st As String = "st" & Mid(billR.Ymd, 1, 4)
        Dim sl As String = "sl" & Mid(billR.Ymd, 1, 4)

        '수납파일이 있는지 확인 서울에서는 초진도 기본으로 생성함
        Call TableExist(myCon, "sunap", WSREC.DBDir, sn, True)
        Call TableExist(myCon, "sunap", WSREC.DBDir, st, True)
        Call TableExist(myCon, "sunap", WSREC.DBDir, sl, True)
        ' medisunap is checked only when a CIcorpName is configured, and it is passed an empty
        ' group name instead of "sunap".
        If BaseListR.실손보험청구.CIcorpName <> "" Then Call TableExist(myCon, "", WSREC.DBDir, "medisunap", True)

        bankComboSet(cmbBank)

        IndexComboSet()
        injukSetting()
        ' The number is looked up for the receipt day. injukSetting has already put billR's chart,
        ' names and dates on the controls before listLoad reads them.
        txtNumber.Text = maxYongsuNumberSeek(billR.Ymd)
        If Trim(billR.Chart) <> "" Then Call listLoad()

        ' A dataIndex of "1" selects the cmbIndex entry whose value is "1". It also narrows both
        ' period pickers to the receipt day, replacing the Symd and Eymd that injukSetting set.
        ' The eight-digit day ABCDEFGH is formatted as ABCD-EF-GH.
        If Trim(billR.dataIndex) = "1" Then
            csCombo.SelectedValue(cmbIndex, 0) = billR.dataIndex
            dtpSymd.Value = Format(Val(billR.Ymd), "0000-00-00")
            dtpEymd.Value = Format(Val(billR.Ymd), "0000-00-00")
        End If
        ' IIf yields 1 or 0, which Option Strict Off converts to True or False for Checked.
        chkCorona.Checked = IIf(Trim(billR.coronaIndex) = "1", 1, 0)

        ' The closing check box appears only when the 수납마감 setting is on and the record has Weibgu
        ' "1". Only users with Part "9" may also tick it and use the two closing menus.
        If BaseListR.수납마감.사용 And Trim(billR.Weibgu) = "1" Then
            chkEnd.Visible = True
            If CurrentUser.Part = "9" Then
                chkEnd.Enabled = True
                mnuEnd.Visible = True
                mnuEndCancel.Visible = True
            End If
        End If

        ' The login log entry is written last, and its returned value is kept on
        ' CurrentUser.plogAuto.
        CurrentUser.plogAuto = LoginLogInsert(CurrentUser, "영수증")

        Return True
    End Function

    ''' <summary>
    ''' Loads the patient (wj) and, for an inpatient, the admission (it) of billR into Person and
    ''' Admission, sizes and clears Sections, and puts billR on the controls that 계산 reads back.
    ''' A blank period becomes the admission (to the discharge, if any) or the receipt day.
    ''' </summary>
    Private Sub injukSetting()
        ' ReDim gives three elements, 0 to 2, and each one is then cleared.
        ReDim Sections(2)
        snRecordsClear(Sections)

        ' Both records are reset before loading, so when a query finds no row their fields stay as
        ' Initialize left them instead of keeping the previous patient's values.
        Person.Initialize() : Admission.Initialize()
        Person.Chart = billR.Chart
        ' The second argument is empty because this query has no @ibymd. The jumin column
        ' expression comes from Decryptsql, and its value is then passed to DecryptValue together
        ' with the row's wj_enctype.
        Dim dt As DataTable = injukTable("SELECT wj_suname, " & Decryptsql("wj_jumin", "wj_jumin") & ", wj_enctype FROM " & WSREC.DBDir & ".wj WHERE wj_chart = @chart", "")
        If dt.Rows.Count > 0 Then
            Person.Suname = Trim(dt.Rows(0)("wj_suname") & "")
            Person.Jumin = DecryptValue(Trim(dt.Rows(0)("wj_jumin") & ""), Trim(dt.Rows(0)("wj_enctype") & ""))
        End If
        ' Wj23 and Wj24 are handed to wjCheckNoSeek and read at the end of this method to choose
        ' the cash option buttons.
        Person.Wj22 = wjCheckNoSeek(billR.Chart, Person.Wj23, Person.Wj24)

        If Trim(billR.Weibgu) = "1" Then
            ' The admission begun on billR.Ibymd, or else the latest one begun by the receipt day.
            dt = injukTable("SELECT it_ibymd, it_gubun, it_bscode, it_teymd, it_auto FROM " & WSREC.DBDir & ".it WHERE it_chart = @chart AND it_ibymd <= @ibymd ORDER BY it_ibymd DESC LIMIT 1",
                            If(Trim(billR.Ibymd) <> "", billR.Ibymd, billR.Ymd))
            If dt.Rows.Count > 0 Then
                With Admission
                    .Chart = billR.Chart : .Ibymd = Trim(dt.Rows(0)("it_ibymd") & "") : .Gubun = Trim(dt.Rows(0)("it_gubun") & "")
                    .Bscode = Trim(dt.Rows(0)("it_bscode") & "") : .itTeymd = Trim(dt.Rows(0)("it_teymd") & "") : .It30 = Trim(dt.Rows(0)("it_auto") & "")
                End With
                ' When an admission is found, billR.Ibymd is overwritten with that admission's
                ' start. When none is found, Admission stays empty and billR.Ibymd is left as it
                ' was.
                billR.Ibymd = Admission.Ibymd
            End If
        End If
        If Trim(billR.Symd) = "" Then billR.Symd = If(Trim(billR.Weibgu) = "1" And Admission.Ibymd <> "", Admission.Ibymd, billR.Ymd)
        If Trim(billR.Eymd) = "" Then billR.Eymd = If(Trim(billR.Weibgu) = "1" And Admission.itTeymd <> "", Admission.itTeymd, billR.Ymd)

        txtChart.Text = billR.Chart
        txtSuname.Text = Person.Suname
        ' Shows the value from sexSeek, a slash, then the age that NaiGaesan works out for the
        ' receipt day.
        txtSex.Text = sexSeek(Person.Jumin) & "/" & Trim(NaiGaesan(billR.Ymd, Person.Jumin))
        txtYuhyung.Text = yuhyungNameSeek(billR.Yuhyung)
        ' A blank admission start leaves the box empty. Passing it to myVal and Format would
        ' otherwise show a zero-filled date.
        txtIbymd.Text = If(Admission.Ibymd <> "", Format(myVal(Admission.Ibymd), "0000-00-00"), "")
        txtBscode.Text = Bstrim(Admission.Bscode, 0)
        txtKwamok.Text = billR.kwaMyung
        txtDrgCode.Text = Admission.Drgcode
        cmbSaup.Text = billR.Saup & " 사업자"
        ' Checking the button fills cmbSunapgu only when it changes, so the list is set here as well.
        If Trim(billR.Weibgu) = "2" Then optWe.Checked = True Else optIb.Checked = True
        SunapGubunSet(Trim(billR.Weibgu))
        ' The jinchal code is followed by its name, looked up as of the receipt day.
        cmbJinchal.Text = billR.Jinchal & " " & jinchalMyungSeek(billR.Jinchal, billR.Ymd)
        dtpSymd.Value = Format(myVal(billR.Symd), "0000-00-00")
        dtpEymd.Value = Format(myVal(billR.Eymd), "0000-00-00")
        dtpSnymd.Value = Format(myVal(billR.Ymd), "0000-00-00")
        ' The payment-day picker starts at today, not at any date taken from billR.
        dtpPymd.Value = Format(Now, "yyyy-MM-dd")
        ' The list shows the admission's receipts, or the receipt year's.
        dtpFymd.Value = Format(myVal(If(Admission.Ibymd <> "", Admission.Ibymd, Mid(billR.Ymd, 1, 4) & "0101")), "0000-00-00")
        dtpLymd.Value = Format(myVal(billR.Ymd), "0000-00-00")
        ' The items are 1, 2, 3 in that order.
        cmbMagamgu.SelectedIndex = Val(magamGubunCheck()) - 1
        cmbMagamgu.Tag = ""
        misuTotalDisplay()

        txtCheckNO.Text = Person.Wj22
        ' The two pairs are mapped in opposite orders. Wj23 = 1 picks 1_2, but Wj24 = 1 picks 2_1.
        ' A blank value gives Val 0 and takes the Else button.
        If Val(Person.Wj23) = 1 Then optCashGubun1_2.Checked = True Else optCashGubun1_1.Checked = True
        If Val(Person.Wj24) = 1 Then optCashGubun2_1.Checked = True Else optCashGubun2_2.Checked = True
    End Sub

    ''' <summary>Rows of a query with @chart = billR.Chart and @ibymd.</summary>
    Private Function injukTable(ByVal sql As String, ByVal ibymd As String) As DataTable
        ' Both parameters are added on every call, whether or not the SQL uses them. Fill opens
        ' the shared myCon if it is closed and closes it again afterwards.
        Dim dt As New DataTable
        Using da As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, myCon)
            da.SelectCommand.Parameters.AddWithValue("@chart", billR.Chart)
            da.SelectCommand.Parameters.AddWithValue("@ibymd", ibymd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Sub IndexComboSet()

        With cmbIndex
            .Items.Clear()
        End With
        csCombo.ItemsAdd(cmbIndex, "0 전체", "0")

        csCombo.ItemsAdd(cmbIndex, "1 위탁진료", "1")
        csCombo.ItemsAdd(cmbIndex, "2 위탁진료이외", "2")

    End Sub
    ''' <summary>
    ''' Removes the span at each cell of the target block, with the loops clipped to the sheet's
    ''' size, before adding the new span. This lets yongsuFormSetting replace an earlier 2-by-2 span
    ''' with 1-by-2 spans instead of layering them. For example, Row 5, Col 3, 2, 2 clears (5,3),
    ''' (5,4), (6,3) and (6,4).
    ''' </summary>
    Private Sub spreadSpanCell(ByVal sv As SheetView, ByVal Row As Integer, ByVal Col As Integer, ByVal RowCount As Integer, ByVal ColCount As Integer)
        Dim rIndex As Integer
        Dim cIndex As Integer

        With sv
            For rIndex = Row To Row + RowCount - 1
                If rIndex > .RowCount - 1 Then Exit For

                For cIndex = Col To Col + ColCount - 1
                    If cIndex > .ColumnCount - 1 Then Exit For

                    .RemoveSpanCell(rIndex, cIndex)
                Next
            Next
            .AddSpanCell(Row, Col, RowCount, ColCount)
        End With
    End Sub
    ''' <summary>
    ''' Types 1, 2 and 4 each show one tab and one column pair. Any other value, including 0, shows
    ''' all three tabs and both pairs. Each column pair runs from 양방 to 양방2 or from 한방 to 한방2.
    ''' </summary>
    Private Sub yongsuFormSetting(ByVal tyongsuType As Integer) 'tyongsuType :1 양방, 2 한방 4 합침
        Select Case tyongsuType
            Case 1 '양방영수증 출력
                stabiAll.Visible = False
                stabiYangbang.Visible = True
                stabiHanbang.Visible = False
                stabiYangbang.Text = "영수증"

                With sprKumak.ActiveSheet
                    .ColumnHeader.Cells(1, .Columns("양방").Index).Text = "양방"
                    .Columns(.Columns("양방").Index, .Columns("양방2").Index).Visible = True
                    .Columns(.Columns("한방").Index, .Columns("한방2").Index).Visible = False

                    ' The single-type layouts merge two rows by two columns from 진료총액 and from
                    ' 환자부담. The Case Else layout instead gives each of four rows its own 1-by-2
                    ' span.
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("진료총액").Index, .Columns("양방").Index, 2, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("환자부담").Index, .Columns("양방").Index, 2, 2)
                End With

                stabiKumak.Text = "양방"
            Case 2 '한방영수증 출력
                stabiAll.Visible = False
                stabiYangbang.Visible = False
                stabiHanbang.Visible = True
                stabiHanbang.Text = "한방영수증"

                With sprKumak.ActiveSheet
                    .ColumnHeader.Cells(1, .Columns("한방").Index).Text = "한방"
                    .Columns(.Columns("양방").Index, .Columns("양방2").Index).Visible = False
                    .Columns(.Columns("한방").Index, .Columns("한방2").Index).Visible = True

                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("진료총액").Index, .Columns("한방").Index, 2, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("환자부담").Index, .Columns("한방").Index, 2, 2)
                End With

                stabiKumak.Text = "한방"

            Case 4
                stabiAll.Visible = True
                stabiYangbang.Visible = False
                stabiHanbang.Visible = False
                stabiAll.Text = "양한방통합영수증"

                With sprKumak.ActiveSheet
                    ' The combined type reuses the 양방 columns under a "양+한방" header and hides the
                    ' 한방 pair.
                    .ColumnHeader.Cells(1, .Columns("양방").Index).Text = "양+한방"
                    .Columns(.Columns("양방").Index, .Columns("양방2").Index).Visible = True
                    .Columns(.Columns("한방").Index, .Columns("한방2").Index).Visible = False

                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("진료총액").Index, .Columns("양방").Index, 2, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("환자부담").Index, .Columns("양방").Index, 2, 2)
                End With

                stabiKumak.Text = "양+한방"

            Case Else
                stabiAll.Visible = True
                stabiYangbang.Visible = True
                stabiHanbang.Visible = True
                stabiAll.Text = "전체"
                stabiYangbang.Text = "양방"
                stabiHanbang.Text = "한방"

                With sprKumak.ActiveSheet
                    .ColumnHeader.Cells(1, .Columns("양방").Index).Text = "양방"
                    .ColumnHeader.Cells(1, .Columns("한방").Index).Text = "한방"
                    .Columns(.Columns("양방").Index, .Columns("양방2").Index).Visible = True
                    .Columns(.Columns("한방").Index, .Columns("한방2").Index).Visible = True

                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("진료총액").Index, .Columns("양방").Index, 1, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("진료비총액").Index, .Columns("양방").Index, 1, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("환자부담").Index, .Columns("양방").Index, 1, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("환자부담총액").Index, .Columns("양방").Index, 1, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("진료총액").Index, .Columns("한방").Index, 1, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("진료비총액").Index, .Columns("한방").Index, 1, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("환자부담").Index, .Columns("한방").Index, 1, 2)
                    spreadSpanCell(sprKumak.ActiveSheet, .Rows("환자부담총액").Index, .Columns("한방").Index, 1, 2)
                End With

                stabiKumak.Text = "양+한방"
        End Select
        ' Everything below runs for every type, after the columns have been shown or hidden.
        ComboSaupSet(cmbSaup)
        With cmbMagamgu
            .Items.Clear()

            ' The order of these items is what the SelectedIndex arithmetic in injukSetting
            ' depends on.
            .Items.Add("1. 심야2")
            .Items.Add("2. 정상")
            .Items.Add("3. 심야1")
        End With

        bankComboSet(cmbBank)

        With sprKumak.ActiveSheet
            ' Both columns get their reason combos even when one of them is hidden, so switching
            ' the layout later needs no new setup.
            sayuComboSet(sprKumak, .Rows("할인사유").Index, .Columns("양방").Index, "23")
            sayuComboSet(sprKumak, .Rows("할인사유").Index, .Columns("한방").Index, "23")

            sayuComboSet(sprKumak, .Rows("미수사유").Index, .Columns("양방").Index, "24")
            sayuComboSet(sprKumak, .Rows("미수사유").Index, .Columns("한방").Index, "24")
        End With
    End Sub
    ''' <summary>
    ''' sprObj is late bound under Option Strict Off, so activeSheet and Cells are resolved at run
    ''' time. Row 24, column 0 is blanked for Weibgu "2" or index 2. Otherwise it gets the "정 액 수 가"
    ''' text when Setup238 or Setup104 is "Y", and it is left untouched when neither is.
    ''' </summary>
    Private Sub yongsuSpreadSetting(ByVal sprObj As Object, ByVal yIndex As Integer)
        With sprObj.activeSheet
            If Trim(billR.Weibgu) = "2" Or yIndex = 2 Then ' 행위 설정에서 '에 코드 체크 되어있을면 : 2일 경우 삭제(글자)
                .Cells(24, 0).Text = ""
            Else
                If UCase(WSREC.Setup238) = "Y" And UCase(WSREC.Setup104) = "Y" Then
                    .Cells(24, 0).Text = "정 액 수 가"
                ElseIf UCase(WSREC.Setup238) = "Y" Then
                    .Cells(24, 0).Text = "정 액 수 가"
                ElseIf UCase(WSREC.Setup104) = "Y" Then
                    .Cells(24, 0).Text = "정 액 수 가"
                End If
            End If
            Select Case yIndex
                Case 0 '전체
                    .Cells(25, 0).Text = "한방시술료"
                    .Cells(26, 0).Text = "한방물리요법료"
                    .Cells(27, 0).Text = "한약(첩약)"
                Case Else
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Enables or disables the four input panels together.
    ''' </summary>
    Private Sub controlEnabled(ByVal nEnabled As Boolean)
        pnlInjuk.Enabled = nEnabled
        pnlTitle.Enabled = nEnabled
        pnlKumak.Enabled = nEnabled
        pnlNaeyork.Enabled = nEnabled
    End Sub

    ''' <summary>
    ''' Callers read the results from the ByRef arguments after the call. lblInfo and the four
    ''' trailing flags are passed through to calculateCore exactly as given.
    ''' </summary>
    Public Sub yongsuCalculate(Optional ByRef YuConv As Boolean = False,
                               Optional ByRef ySymd As String = "", Optional ByRef yEymd As String = "",
                               Optional ByRef yChongKumak As Double = 0, Optional ByRef yBonKumak As Double = 0,
                               Optional ByRef yChungKumak As Double = 0, Optional ByRef yJangKumak As Double = 0,
                               Optional ByRef yBigup As Double = 0, Optional ByRef yAll100 As Double = 0,
                               Optional ByRef yDaebulKumak As Double = 0, Optional ByRef yAChongKumak As Double = 0,
                               Optional ByRef yBChongKumak As Double = 0, Optional ByRef yChong As Double = 0,
                               Optional ByRef yBChungKumak As Double = 0, Optional ByRef sunapGu As String = "",
                               Optional ByRef yJiwonKumak As Double = 0, Optional ByRef ySChong As Double = 0,
                               Optional ByRef yDrugMargin As Double = 0, Optional ByRef yIlsu As Long = 0,
                               Optional ByRef yKwamok As String = "", Optional ByRef yJongbl As String = "",
                               Optional ByRef yDRGCode As String = "", Optional ByRef yDuty As String = "",
                               Optional ByVal lblInfo As Object = Nothing,
                               Optional ByVal notLimitCheck As Boolean = False,
                               Optional ByVal smartCheck As Boolean = False,
                               Optional ByVal nhicList As Boolean = False,
                               Optional ByVal tnonMsgBox As Boolean = False)

        ' Sections is cleared before every calculation so results from an earlier run do not carry
        ' into this one. The ByRef arguments are handed to calculateCore unchanged and come back
        ' holding its results.
        snRecordsClear(Sections)

        calculateCore(YuConv, ySymd, yEymd, yChongKumak, yBonKumak, yChungKumak, yJangKumak, yBigup, yAll100, yDaebulKumak,
                       yAChongKumak, yBChongKumak, yChong, yBChungKumak, sunapGu, yJiwonKumak, ySChong, yDrugMargin, yIlsu, yKwamok, yJongbl, yDRGCode, yDuty, lblInfo,
                       notLimitCheck, smartCheck, nhicList, tnonMsgBox)
    End Sub

End Class

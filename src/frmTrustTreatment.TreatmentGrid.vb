' Handles the grid of treatment rows on the trust-treatment form: tab-driven lookups, writing
' records into rows, totalling, the right-click menu and the benefit-type combo. Rows are added
' through treatmentSpreadInsert. kumakCalculate rebuilds a row's amount and then calls
' totalCalculate, so the total box follows every recalculation. Menu visibility on right-click
' depends on the row's 항, 목 and G cells through MeonheoShow, and on a client setting. Code lookups
' first try the seek library and only then fall back to an interactive dialog.
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices
Imports pelnodexControls
Imports pelnodexModComSpread
Imports pelnodexModCommon
Imports GrapeCity.Win.Spread.InputMan
Imports GrapeCity.Win.Spread.InputMan.CellType

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Lookups run for the date in dtpYmd as a yyyyMMdd string. The 약수가, 상병 and 간호기록 tabs stop with
    ''' a message when ttlR.Chart is blank, and the 과거력 tab does nothing here.
    ''' </summary>
    Private Sub tabSeek_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles tabSeek.SelectedTabChanged
        Dim fYmd As String
        fYmd = Format(dtpYmd.Value, "yyyyMMdd")
        Select Case e.NewTab.Text
            Case "과거력"
            Case "약수가"
                If Trim(ttlR.Chart) = "" Then
                    MsgBox("환자를 선택후 조회할 수 있습니다.!!", MsgBoxStyle.Information, "새 누 리 (주)")
                    Exit Sub
                End If
                uctlYsSeek.ListLoad(fYmd, isHanbang)
            Case "상병"
                If Trim(ttlR.Chart) = "" Then
                    MsgBox("환자를 선택후 조회할 수 있습니다.!!", MsgBoxStyle.Information, "새 누 리 (주)")
                    Exit Sub
                End If
                uctlSkSeek.ListLoad(fYmd, isHanbang, 0)
            Case "간호기록"
                If Trim(ttlR.Chart) = "" Then
                    MsgBox("환자를 선택후 조회할 수 있습니다.!!", MsgBoxStyle.Information, "새 누 리 (주)")
                    Exit Sub
                End If
                With frmWardNsCopy
                    .nsList(ttlR.Chart, ttlR.Ibymd, ttlR.Ymd)
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Writes one record into sheet 0, finding each column by name through the locator. When Row is
    ''' negative the record goes to the row after the last row holding data. An empty sheet
    ''' therefore gets row 0, assuming GetLastNonEmptyRow returns -1 when nothing is found.
    ''' </summary>
    Private Sub treatmentSpreadInsert(ottR As trustTreatmentRecord, Optional Row As Integer = -1)
        Dim locator As New ListColumnLocator
        locator.Sheet = sprTreatment.Sheets(0)
        With locator.Sheet
            Dim ics = New TagConverter(Of String, Integer)(AddressOf locator.GetColumnIndex)

            If Row < 0 Then Row = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            ' A zero Dup is replaced by the one-based row number, so a record written to row 4
            ' gets Dup 5.
            If ottR.Dup = 0 Then ottR.Dup = Row + 1

            .Cells(Row, ics("코드")).Value = ottR.ysCode
            .Cells(Row, ics("명칭")).Value = ottR.ysMyung

            ' This is a string comparison, so a blank or "0" Gu leaves the G cell untouched, while
            ' "1", "2" and higher codes are written.
            If Trim(ottR.Gu) >= "1" Then .Cells(Row, ics("G")).Value = ottR.Gu
            .Cells(Row, ics("일투")).Value = ottR.Ilto
            .Cells(Row, ics("D")).Value = ottR.Haesu
            .Cells(Row, ics("일회투약")).Value = ottR.hToyak
            .Cells(Row, ics("총")).Value = ottR.Chongto
            .Cells(Row, ics("단가")).Value = ottR.Danga
            .Cells(Row, ics("금액")).Value = ottR.Kumak
            .Cells(Row, ics("위탁코드")).Value = Trim(ottR.dpCode)
            .Cells(Row, ics("위탁기관")).Value = ottR.dpYoyangkiho
            .Cells(Row, ics("면허종류")).Value = ottR.docKind
            .Cells(Row, ics("면허번호")).Value = ottR.docMeonheo
            .Cells(Row, ics("User")).Value = ottR.inUser
            .Cells(Row, ics("항")).Value = ottR.hCode
            .Cells(Row, ics("목")).Value = ottR.mCode
            .Cells(Row, ics("코드구분")).Value = ottR.Yakgu
            .Cells(Row, ics("가산구분")).Value = ottR.Gasan
            .Cells(Row, ics("notJumsu")).Value = ottR.notJumsu
            .Cells(Row, ics("기본일투")).Value = ottR.baseIlto
            .Cells(Row, ics("Dup")).Value = ottR.Dup
            .Cells(Row, ics("tlAuto")).Value = ottR.tlAuto
            .Cells(Row, ics("Auto")).Value = ottR.Auto
            .Cells(Row, ics("Seq")).Value = ottR.Seq
        End With
    End Sub

    ''' <summary>
    ''' Puts the cursor on the first empty row in column 0, where the next code can be typed.
    ''' </summary>
    Private Sub treatmentSpreadLastFocus()
        With sprTreatment.Sheets(0)
            .SetActiveCell(.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1, 0)
        End With
        sprTreatment.Focus()
    End Sub

    ''' <summary>
    ''' Both the combo close-up and the Enter key pass the chosen code and its row to
    ''' treatmentInsert, with the same blank and zero defaults.
    ''' </summary>
    Private Sub sprEvent_SprComboCloseUp(ByVal e As Event_SpreadCodeSearch.DataStruct) Handles sprEvent.SprComboCloseUp
        treatmentInsert(e.Code, e.sprRow, "", 0, 0, 0, False)
    End Sub

    Private Sub sprEvent_SprKeyEnter(ByVal e As Event_SpreadCodeSearch.DataStruct) Handles sprEvent.SprKeyEnter
        treatmentInsert(e.Code, e.sprRow, "", 0, 0, 0, False)
    End Sub

    ''' <summary>
    ''' Decides whether the change menu item is offered for a row, based on the 항/목 pair.
    ''' Oriental-medicine mode accepts a shorter 목 list under 항 "01". Under 항 "08", 목 "26" qualifies
    ''' only when Gu is "3".
    ''' </summary>
    Private Function MeonheoShow(Ymd As String, hCode As String, mCode As String, Gu As String) As Boolean
        ' Dates compare correctly as yyyyMMdd strings. Any date before 20130701 leaves the
        ' function with its default False.
        If Trim(Ymd) < "20130701" Then Exit Function

        If isHanbang = True Then
            Select Case Trim(hCode)
                Case "01"
                    Select Case Trim(mCode)
                        Case "10", "14", "20", "21", "24"
                            Return True
                    End Select
            End Select
        Else
            Select Case Trim(hCode)
                Case "01"
                    Select Case Trim(mCode)
                        Case "10", "14", "15", "20", "21", "24", "25", "33", "34", "36", "50"
                            Return True
                    End Select
                Case "06", "07"
                    Select Case Trim(mCode)
                        Case "12"
                            Return True
                    End Select
                Case "08"
                    Select Case Trim(mCode)
                        Case "26"
                            If Trim(Gu) = "3" Then
                                Return True
                            End If
                    End Select
                Case "09"
                    Select Case Trim(mCode)
                        Case "31"
                            Return True
                    End Select
            End Select
        End If

        Return False
    End Function


    ''' <summary>
    ''' A left click on column 2 opens the benefit-type combo. A right click on a data cell selects
    ''' that cell and builds the context menu.
    ''' </summary>
    Private Sub sprTreatment_CellClick(sender As Object, e As CellClickEventArgs) Handles sprTreatment.CellClick
        Dim locator As New ChartColumnLocator
        locator.Sheet = sprTreatment.ActiveSheet
        With locator.Sheet
            Dim ycs = New TagConverter(Of String, Integer)(AddressOf locator.GetColumnIndex)
            Dim cds As String
            Dim Ymd As String

            If e.Button = MouseButtons.Left Then
                Select Case e.Column
                    Case 2
                        GupyeoComboSet(e.Row, e.Column)
                End Select
            Else
                If e.Button = MouseButtons.Right Then
                    If e.ColumnHeader Then Exit Sub
                    cds = Trim(.Cells(e.Row, ycs("코드")).Value)
                    Dim myy As String
                    myy = Trim(.Cells(e.Row, ycs("명칭")).Value)
                    SetActiveCell_RClick(sprTreatment, e)
                    Ymd = Format(dtpYmd.Value, "yyyyMMdd")

                    If e.Column = ycs("명칭") Then
                    End If

                    ' All menu items are shown first, and the checks below then hide the ones that
                    ' do not apply.
                    mnuYsDelete.Visible = True
                    mnuYsAllDelete.Visible = True
                    mnuYsChamgoAdd.Visible = True
                    mnuYsChange.Visible = True
                    mnuMedInfoYs.Visible = True

                    ' When the sheet is blocked, bulk delete, reference add and drug info are
                    ' hidden. The menu then opens without the 항/목 and setting checks.
                    If IsBlockedSpread(sprTreatment, 0) Then
                        mnuYsAllDelete.Visible = False
                        mnuYsChamgoAdd.Visible = False
                        mnuMedInfoYs.Visible = False
                        mnubTrust.SetContextMenuEx(sprTreatment, mnuYsMenu)
                        Exit Sub
                    End If

                    Dim gCode As String
                    Dim hCode As String
                    Dim mCode As String

                    gCode = Trim(.Cells(e.Row, .Columns("G").Index).Value)
                    hCode = Trim(.Cells(e.Row, .Columns("항").Index).Value)
                    mCode = Trim(.Cells(e.Row, .Columns("목").Index).Value)

                    If MeonheoShow(Ymd, hCode, mCode, gCode) Then
                        mnuYsChange.Visible = True
                    Else
                        mnuYsChange.Visible = False
                    End If

                    ' Drug info stays hidden unless client setting 0002/84 starts with Y (in
                    ' either case) and yCodeSeek returns a non-blank result for the row's code.
                    mnuMedInfoYs.Visible = False
                    Dim rSetting As String = clientSetupRead("0002", "84")
                    If UCase(Strings.Left(rSetting, 1)) = "Y" Then
                        If yCodeSeek(cds) <> "" Then mnuMedInfoYs.Visible = True
                    End If

                    mnubTrust.SetContextMenuEx(sprTreatment, mnuYsMenu)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the G cell's drop-down on each click. The item list depends on ttlR.Yuhyung and,
    ''' for types 04/05 outside oriental-medicine mode, on ttlR.Ymd. For example, a Ymd of 20150101
    ''' adds A and B but not D or E, which need 20180401 or later.
    ''' </summary>
    Private Sub GupyeoComboSet(Row As Integer, Col As Integer)
        Dim gcC01 = New clsSpread.GcComboCellController(150, 600, 0, 0)

        gcC01.ColumnAdd("결과", 150)
        With sprTreatment.Sheets(0)
            Dim gucomboCellType As New GcComboBoxCellType
            gucomboCellType.ListColumns.Add("G")
            gucomboCellType.ListColumns(0).Width = 150

            gucomboCellType.DropDown.Width = 150
            gucomboCellType.DropDownMaxHeight = 600

            gcC01.ItemsAdd({"0 급  여"}, Nothing, Nothing)
            gcC01.ItemsAdd({"1 보험100%"}, Nothing, Nothing)
            gcC01.ItemsAdd({"2 비급여"}, Nothing, Nothing)
            gcC01.ItemsAdd({"3 100/100"}, Nothing, Nothing)
            gcC01.ItemsAdd({"5 삭  제"}, Nothing, Nothing)
            gcC01.ItemsAdd({"6 삭제(공상제외)"}, Nothing, Nothing)
            Select Case ttlR.Yuhyung
                Case "04", "05"
                    gcC01.ItemsAdd({"8 Self(지원실미전송)"}, Nothing, Nothing)
                    gcC01.ItemsAdd({"9 Free"}, Nothing, Nothing)
                    If isHanbang Then
                        gcC01.ItemsAdd({"E 100/90"}, Nothing, Nothing)
                    Else
                        If Trim(ttlR.Ymd) >= "20140401" Then
                            gcC01.ItemsAdd({"A 100/50"}, Nothing, Nothing)
                            gcC01.ItemsAdd({"B 100/80"}, Nothing, Nothing)
                            If Trim(ttlR.Ymd) >= "20180401" Then
                                gcC01.ItemsAdd({"D 100/30"}, Nothing, Nothing)
                                gcC01.ItemsAdd({"E 100/90"}, Nothing, Nothing)
                            End If
                        End If
                    End If
                Case "07"
                    gcC01.ItemsAdd({"7 자보환자납부액"}, Nothing, Nothing)
                    gcC01.ItemsAdd({"8 Free(지원실미전송)"}, Nothing, Nothing)
                    gcC01.ItemsAdd({"9 Free"}, Nothing, Nothing)
                Case Else
                    gcC01.ItemsAdd({"8 Free(지원실미전송)"}, Nothing, Nothing)
                    gcC01.ItemsAdd({"9 Free"}, Nothing, Nothing)
            End Select

            ' The new cell type must be in place before Alt+Down is sent, or the keystroke has no
            ' list to open.
            .Cells(Row, .Columns("G").Index).CellType = gcC01.gcComboCellType

            System.Windows.Forms.SendKeys.Send("%{Down}")
        End With
    End Sub

    ''' <summary>
    ''' Both key paths go to KeyDownEvent. The flag tells it whether the event came from KeyDown
    ''' (True) or from DialogKey (False).
    ''' </summary>
    Private Sub sprCb_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprTreatment.DialogKey
        KeyDownEvent(e, False)
    End Sub

    Private Sub sprCb_KeyDown(sender As Object, e As KeyEventArgs) Handles sprTreatment.KeyDown
        KeyDownEvent(e, True)
    End Sub

    ''' <summary>
    ''' Blank or non-numeric cells yield NotValue instead of raising a conversion error.
    ''' </summary>
    Friend Function NumericV(myCell As FarPoint.Win.Spread.Cell, NotValue As Decimal) As Decimal
        If IsNumeric(myCell.Value) Then
            Return myCell.Value
        Else
            Return NotValue
        End If
    End Function

    ''' <summary>
    ''' Recomputes one row from its current cells, writes the normalised values back, then refreshes
    ''' the grand total.
    ''' </summary>
    Private Sub kumakCalculate(Row As Integer)
        Dim locator As New DetailColumnLocator
        locator.Sheet = sprTreatment.ActiveSheet
        With locator.Sheet
            Dim ycs = New TagConverter(Of String, Integer)(AddressOf locator.GetColumnIndex)

            Dim hCode As String = Trim(.Cells(Row, ycs("항")).Value)
            Dim mCode As String = Trim(.Cells(Row, ycs("목")).Value)
            Dim yakGu As String = Trim(.Cells(Row, ycs("코드구분")).Value)
            Dim gGasan As String = Trim(.Cells(Row, ycs("가산구분")).Value)
            Dim Ilto As Double = NumericV(.Cells(Row, ycs("일투")), 0)
            Dim Haesu As Integer = Val(.Cells(Row, ycs("D")).Value)
            Dim ilhoe As Double = NumericV(.Cells(Row, ycs("일회투약")), 0)
            Dim Chongto As Integer = Val(.Cells(Row, ycs("총")).Value)
            Dim Danga As Integer = NumericV(.Cells(Row, ycs("단가")), 0)
            Dim Kumak As Integer = NumericV(.Cells(Row, ycs("금액")), 0)

            ' A zero or negative daily dose becomes 1, and a count below 1 becomes 1. This keeps
            ' the division below from being by zero and the amount from being zero or negative.
            If Ilto <= 0 Then Ilto = 1
            If Haesu < 1 Then Haesu = 1

            If Trim(yakGu) > "2" And Trim(gGasan) = "1" And (Trim(hCode) = "03" Or Trim(hCode) = "04") Then
                ilhoe = RoundD(Ilto / Haesu, 0, True, "")
            Else
                ilhoe = RoundD(Ilto / Haesu, 0, True, "")
            End If

            ' The amount is unit price × daily dose × total. For example, 100 × 3 × 5 = 1500. A
            ' blank total gives 0 through Val.
            Kumak = Danga * Ilto * Chongto

            .Cells(Row, ycs("일투")).Value = Ilto
            .Cells(Row, ycs("D")).Value = Haesu
            .Cells(Row, ycs("일회투약")).Value = ilhoe
            .Cells(Row, ycs("금액")).Value = Kumak
            totalCalculate()
        End With
    End Sub

    ''' <summary>
    ''' Adds the 금액 cell of every visible row up to the last data row, so hidden rows drop out of
    ''' the total. The sum is shown with thousands separators, for example 1500 + 2500 shows as
    ''' "4,000".
    ''' </summary>
    Private Sub totalCalculate()
        Dim Tkumak As Double = 0
        Dim Bkumak As Double = 0

        With sprTreatment.ActiveSheet
            For iRow As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If .Rows(iRow).Visible = False Then Continue For
                Bkumak = NumericV(.Cells(iRow, .Columns("금액").Index), 0)
                Tkumak = Tkumak + Bkumak
            Next
        End With

        txtKumak.Text = Format(Tkumak, "#,##0")
    End Sub

    ''' <summary>
    ''' Creates the seek class by reflection from pelnodexSeek.dll and searches by "전산코드". The
    ''' result comes back through SeekGubun. A blank result clears ysCode and returns False.
    ''' </summary>
    Private Function yCodesExist(yCode As String, Ymd As String, ByRef ysCode As String) As Boolean
        Dim clsS As Object
        Dim SeekGubun As String

        clsS = DllReflection("pelnodexSeek.dll", "clsSeek")

        SeekGubun = ""
        clsS.YsSearch(WSREC, myCon, "전산코드", yCode, SeekGubun, , True)
        clsS = Nothing

        If Trim(SeekGubun) = "" Then
            ysCode = ""
            Return False
        Else
            ysCode = SeekGubun
            Return True
        End If
    End Function

    ''' <summary>
    ''' Tries the silent lookup first. Only when that finds nothing does it open frmTrustCodeMake
    ''' for the user, and that happens only if firstSetting succeeds.
    ''' </summary>
    Private Function hiraCodeSeek(yCode As String, Ymd As String, ByRef ysCode As String) As Boolean
        hiraCodeSeek = False

        If yCodesExist(yCode, Ymd, ysCode) = True Then
            hiraCodeSeek = True
            Exit Function
        End If

        Dim obCode As New frmTrustCodeMake

        With obCode
            .Saup = ttlR.Saup
            .syCode = yCode
            .sYmd = Ymd
            .sysCode = ""
            If .firstSetting = True Then
                .ShowDialog()
                ysCode = Trim(.sysCode)
                ' A dialog that closes with a blank code counts as not found. The form is disposed
                ' on every path that reaches this point.
                If Trim(ysCode) <> "" Then hiraCodeSeek = True
            End If
        End With
        obCode.Dispose()
    End Function
End Class

' Sets up and drives the disease grid (sheet 0 of sprDisease) on the trust-treatment form. On
' entering a cell, EnterCell picks the column and builds that cell's drop-down list just in time.
' Some lists come from database tables and some are fixed. DialogKey runs Enter-key navigation
' across a row, Delete and Insert handling, and hands the finished row to skLeaveRow.
' diseaseSpreadInsert writes a trustDiseaseRecord into a row. Columns are always found by header
' tag through small colIndex lambdas rather than fixed indexes. That lets the column order change
' without breaking this code, as long as the tags stay the same.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon
Imports pelnodexModCommon.clsSpread
Imports pelnodexModComSpread
Imports pelnodexVarSetup
Imports System.Windows.Forms
Imports priveVik.modBill

Partial Public Class frmTrustTreatment

    Inherits DevComponents.DotNetBar.OfficeForm

#Region "상병내역스프레드"

    ''' <summary>
    ''' Builds the 과목 combo for one row from kt rows whose code lies strictly between the two
    ''' bounds, compared as strings. Each item's code is characters 3–4 of kt_code, so "1612" shows
    ''' as "12". The third, zero-width column holds "code name". If the query returns no rows, the
    ''' cell keeps its current type.
    ''' </summary>
    Sub skKwamokComboSet(ByVal Row As Integer)

        Dim SQL As String
        Dim dsData As DataTable
        SQL = " SELECT kt_code, kt_myung FROM kt "
        SQL = SQL & " WHERE kt_code > '1600' "
        SQL = SQL & " AND kt_code < '1700' "
        SQL = SQL & " ORDER BY kt_code ASC "
        dsData = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dsData.Rows.Count > 0 Then
            Dim gcCbx As New GcComboCellController(250, 700, 2, 0)

            gcCbx.ColumnAdd("코드", 40)
            gcCbx.ColumnAdd("명칭", 210)
            gcCbx.ColumnAdd("", 0)

            With sprDisease.Sheets(0)
                Dim lCol As Integer = .Columns("과목").Index
                For Each dr As DataRow In dsData.Rows
                    Dim kCode As String = Mid(Trim(dr("kt_code") & ""), 3, 2)
                    Dim kName As String = Trim(dr("kt_myung") & "")

                    gcCbx.ItemsAdd(New Object() {kCode, kName, String.Format("{0} {1}", kCode, kName)})
                Next
                .Cells(Row, lCol).CellType = gcCbx.gcComboCellType
            End With
        End If
        dsData = Nothing

    End Sub

    ''' <summary>
    ''' Fills the 특정기호 combo for a row. It first tries codes linked to the row's disease code
    ''' through VcodeInSkComboSet, and stops there if any are found. Otherwise it falls back to the
    ''' general br list.
    ''' </summary>
    Private Sub skSpecialComboSet(ByVal Row As Integer, skCode As String)

        If Trim(skCode) <> "" Then
            If VcodeInSkComboSet(Row, skCode) = True Then Exit Sub
        End If

        Dim SQL As String
        Dim dsData As DataTable

        Dim colIndex = Function(ColHeaderTag As String) As Integer
                           Return sprDisease.Sheets(0).Columns(ColHeaderTag).Index
                       End Function

        ' Fallback list: br codes starting with "06" whose characters 3–4 are not "00" and whose
        ' br_etc3 is not "1". The shown code drops the first two characters, so "061234" is listed
        ' as "1234".
        SQL = " SELECT br_code, br_myung FROM br "
        SQL = SQL & " WHERE LEFT(br_code,2) = '06' "
        SQL = SQL & " AND MID(br_code, 3, 2) <> '00' "
        SQL = SQL & " AND br_etc3 <> '1' "

        SQL = SQL & " ORDER BY br_code ASC "
        dsData = My_SELECT(myCon, SQL, WSREC.DBDir)
        Dim iRow As Integer

        If dsData.Rows.Count > 0 Then
            iRow = dsData.Rows.Count
            Dim gcCbx As New GcComboCellController(800, 700, 2, 0)

            gcCbx.ColumnAdd("코드", 60)
            gcCbx.ColumnAdd("명칭", 740)
            gcCbx.ColumnAdd("", 0)

            With sprDisease.Sheets(0)
                For Each dr As DataRow In dsData.Rows
                    Dim kCode As String = Mid(Trim(dr("br_code") & ""), 3)
                    Dim kName As String = Trim(dr("br_myung") & "")

                    gcCbx.ItemsAdd(New Object() {kCode, kName, String.Format("{0} {1}", kCode, kName)})
                Next
                .Cells(Row, colIndex("특정기호")).CellType = gcCbx.gcComboCellType
            End With
        End If
        dsData = Nothing

    End Sub

    ''' <summary>
    ''' Returns True after setting a combo of vcodeinsk entries matching the disease code, using the
    ''' longest prefix that has any rows. It returns False when no prefix of three or more
    ''' characters matches, and in that case leaves the cell unchanged.
    ''' </summary>
    Private Function VcodeInSkComboSet(Row As Long, skCode As String) As Boolean

        Dim gct As New ComboBoxCellType
        With gct
            .Editable = True
        End With

        Dim vList As New List(Of String)

        vList.Add("")
        Dim colIndex = Function(ColHeaderTag As String) As Integer
                           Return sprDisease.Sheets(0).Columns(ColHeaderTag).Index
                       End Function

        Dim gcCbx As GcComboCellController

        Dim SQL As String
        Dim dsData As DataTable

        Dim importSkcode As String

        ' Dots are stripped so the grid's display form "A01.23" is matched as "A0123".
        importSkcode = Replace(skCode, ".", "")
' Prefix back-off loop: each failed lookup drops the last character. "A0123" tries "A0123",
' "A012", then "A01", and on reaching "A0" returns False. This guarantees the loop ends.
Retry:

        If Len(importSkcode) < 3 Then
            Return False
        End If

        SQL = " SELECT vis_vcode, vis_vmyung FROM vcodeinsk "
        SQL = SQL & " WHERE vis_skcode = '" & Replace(Replace(Replace(importSkcode, ".", ""), "\", "\\"), "'", "''") & "' "
        SQL = SQL & " AND vis_gubun = '0' "
        SQL = SQL & " ORDER BY vis_vcode ASC "

        dsData = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dsData.Rows.Count = 0 Then
            dsData = Nothing
            importSkcode = Strings.Left(importSkcode, Len(importSkcode) - 1)
            GoTo Retry
        End If

        gcCbx = New GcComboCellController(800, 700, 2, 0)

        gcCbx.ColumnAdd("코드", 60)
        gcCbx.ColumnAdd("명칭", 740)
        gcCbx.ColumnAdd("", 0)

        With sprDisease.Sheets(0)
            For Each dr As DataRow In dsData.Rows
                Dim kCode As String = Trim(dr("vis_vcode") & "")
                Dim kName As String = Trim(dr("vis_vmyung") & "")

                gcCbx.ItemsAdd(New Object() {kCode, kName, String.Format("{0} {1}", kCode, kName)})
            Next
            .Cells(Row, colIndex("특정기호")).CellType = gcCbx.gcComboCellType
        End With

        dsData = Nothing

        Return True
    End Function
    ''' <summary>
    ''' Fixed list for the 상해외인 column. The first item is a space so the cell can be cleared. Each
    ''' entry's first character is the code, and DialogKey later reads only that first character
    ''' from the cell value.
    ''' </summary>
    Sub skSanghaeComboSet(ByVal Row As Integer, ByVal Col As Integer)

        Dim gcCbx As New GcComboCellController(300, 700, 0, 0)

        gcCbx.ColumnAdd("상해외인", 300)

        With sprDisease.Sheets(0)

            gcCbx.ItemsAdd(New Object() {" "})
            gcCbx.ItemsAdd(New Object() {"V V로 시작되는 상병"})
            gcCbx.ItemsAdd(New Object() {"W W로 시작되는 상병"})
            gcCbx.ItemsAdd(New Object() {"X X로 시작되는 상병"})
            gcCbx.ItemsAdd(New Object() {"Y Y로 시작되는 상병"})
            gcCbx.ItemsAdd(New Object() {"C 양한방협진"})
            gcCbx.ItemsAdd(New Object() {"D 자연분만중 기왕증진료"})
            gcCbx.ItemsAdd(New Object() {"E 정신과입원중 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"F 암,중증,산정특례 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"G 산모명세서와 분리청구하는 신생아 진료분"})
            gcCbx.ItemsAdd(New Object() {"H 의료급여 예약검사실시"})
            gcCbx.ItemsAdd(New Object() {"I 희귀난치성질환자 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"J 장기요양기관에서 원외처방"})
            gcCbx.ItemsAdd(New Object() {"K 타법령(산재,자보)입원중 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"L 결핵산정특례환자 가정간호(V231)"})
            gcCbx.ItemsAdd(New Object() {"M 투석정액, 틀니 타상병진료"})

            gcCbx.ItemsAdd(New Object() {"N 잠복결핵검진 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"O 의료급여정액 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"P 개방병원진료"})
            gcCbx.ItemsAdd(New Object() {"R 사람유두종바이러스이외 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"S 장기등 기증자 장기적출이외 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"T 난임치료이외 타상병진료"})
            gcCbx.ItemsAdd(New Object() {"2 보훈 상이처외 일반진료"})
            gcCbx.ItemsAdd(New Object() {"4 기타 타상병진료"})

            .Cells(Row, Col).CellType = gcCbx.gcComboCellType

        End With

    End Sub

    ''' <summary>
    ''' Outcome list for the 결과 column. The set of codes depends on whether Yuhyung is "08", so the
    ''' same digit can carry a different label in each set. Each entry starts with its code digit.
    ''' </summary>
    Sub skKyulkwaComboSet(ByVal Yuhyung As String, ByVal Row As Integer)

        Dim gcCbx As New GcComboCellController(120, 700, 0, 0)
        gcCbx.ColumnAdd("결과", 120)

        With sprDisease.Sheets(0)
            Dim lCol As Integer = .Columns("결과").Index

            If Trim(Yuhyung) = "08" Then
                gcCbx.ItemsAdd(New Object() {" "})
                gcCbx.ItemsAdd(New Object() {"1   치유"})
                gcCbx.ItemsAdd(New Object() {"2   사망"})
                gcCbx.ItemsAdd(New Object() {"3   전원"})
                gcCbx.ItemsAdd(New Object() {"4   중지"})
                gcCbx.ItemsAdd(New Object() {"5   계속"})
                gcCbx.ItemsAdd(New Object() {"6   요양중사망"})
                gcCbx.ItemsAdd(New Object() {"7   특진"})
            Else
                gcCbx.ItemsAdd(New Object() {" "})
                gcCbx.ItemsAdd(New Object() {"1   계속"})
                gcCbx.ItemsAdd(New Object() {"2   이송"})
                gcCbx.ItemsAdd(New Object() {"3   회송"})
                gcCbx.ItemsAdd(New Object() {"4   사망"})
                gcCbx.ItemsAdd(New Object() {"9   퇴원(종결)"})
            End If

            .Cells(Row, lCol).CellType = gcCbx.gcComboCellType

        End With

    End Sub

        ''' <summary>
        ''' Writes one record into the grid. With Row omitted (−1) it appends to the first row after
        ''' the last row holding data; otherwise it overwrites the given row.
        ''' </summary>
        Private Sub diseaseSpreadInsert(otdR As trustDiseaseRecord, Optional Row As Integer = -1)
            With sprDisease.Sheets(0)
                Dim colIndex = Function(ColHeaderTag As String) As Integer
                                   Return .Columns(ColHeaderTag).Index
                               End Function

                Dim iRow As Integer
                If Row < 0 Then
                    iRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                Else
                    iRow = Row
                End If

                ' Codes longer than three characters get a dot after the third, so "A0123" becomes
                ' "A01.23". Shorter codes are stored as they are.
                .Cells(iRow, colIndex("코드")).Value = If(Len(otdR.skCode) > 3, Strings.Left(otdR.skCode, 3) & "." & Mid(otdR.skCode, 4), otdR.skCode)

                .Cells(iRow, colIndex("명칭")).Value = otdR.skMyung
                .Cells(iRow, colIndex("P")).Value = otdR.Part
                .Cells(iRow, colIndex("과목")).Value = otdR.Kwamok
                ' Val turns the stored digits into a number and the mask inserts hyphens, so
                ' 12345678 becomes "1234-56-78". An empty or non-numeric value yields
                ' "0000-00-00".
                .Cells(iRow, colIndex("개시일자")).Value = Format(Val(otdR.Symd), "0000-00-00")
                .Cells(iRow, colIndex("결과")).Value = otdR.Result
                .Cells(iRow, colIndex("상해외인")).Value = otdR.Sanghae
                .Cells(iRow, colIndex("특정기호")).Value = Trim(otdR.specialCode)
                .Cells(iRow, colIndex("면허종류")).Value = otdR.docKind
                .Cells(iRow, colIndex("면허번호")).Value = otdR.docMeonheo
                .Cells(iRow, colIndex("User")).Value = otdR.inUser
                .Cells(iRow, colIndex("tlAuto")).Value = otdR.tlAuto
                .Cells(iRow, colIndex("Auto")).Value = otdR.Auto
            End With

        End Sub

        ''' <summary>
        ''' Puts the cursor on column 0 of the first row after the last data row, then gives the
        ''' grid focus so typing can start a new entry.
        ''' </summary>
        Private Sub diseaseSpreadLastFocus()
            With sprDisease.Sheets(0)
                Dim iRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

                .SetActiveCell(iRow, 0)

            End With
            sprDisease.Focus()
        End Sub


        ''' <summary>
        ''' Only right-clicks matter here. The clicked cell is made active first so the context menu
        ''' acts on that row.
        ''' </summary>
        Private Sub sprDisease_CellClick(sender As Object, e As CellClickEventArgs) Handles sprDisease.CellClick

            Dim Sheet As SheetView = sprDisease.ActiveSheet
            If Sheet.RowCount = 0 Then Exit Sub

            Dim icol = Function(ColHeader As String) As Integer
                           Return Sheet.Columns(ColHeader).Index
                       End Function


            If e.Button = Windows.Forms.MouseButtons.Right Then
                SetActiveCell_RClick(sprDisease, e)
                ' When IsBlockedSpread reports the grid as blocked, the delete-all and change
                ' items are hidden before the menu is shown.
                If IsBlockedSpread(sprDisease, 0) = True Then
                    mnuSkAllDelete.Visible = False
                    mnuSkChange.Visible = False
                    mnubTrust.SetContextMenuEx(sprDisease, mnuSkMenu)
                Else
                    Dim skCode As String = Trim(Sheet.Cells(e.Row, icol("코드")).Value)
                    Dim SYmd As String = Replace(Sheet.Cells(e.Row, icol("개시일자")).Text, "-", "")
                    ' The change item is offered only on the first row when it has a code and its
                    ' start date, with hyphens removed, is at or after the fixed threshold. The
                    ' comparison is between equal-length digit strings, so string order matches
                    ' number order.
                    If e.Row = 0 And Trim(skCode) <> "" And Trim(SYmd) >= "20130701" Then
                        mnuSkChange.Visible = True
                    Else
                        mnuSkChange.Visible = False
                    End If
                    mnubTrust.SetContextMenuEx(sprDisease, mnuSkMenu)
                End If
            End If


        End Sub

        ''' <summary>
        ''' HangulSet is called whenever a combo in the grid drops down.
        ''' </summary>
        Private Sub sprDisease_ComboDropDown(sender As Object, e As EditorNotifyEventArgs) Handles sprDisease.ComboDropDown
            Call HangulSet()
        End Sub

        Private Sub sprDisease_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprDisease.ComboCloseUp
            If sprDisease.ActiveSheetIndex <> 0 Then Exit Sub
            Dim Sheet As SheetView = sprDisease.Sheets(0)
            Dim icol = Function(ColHeader As String) As Integer
                           Return Sheet.Columns(ColHeader).Index
                       End Function

            Dim skCode As String = Trim(Sheet.Cells(e.Row, icol("코드")).Value)
            If skCode = "" Then Exit Sub

            Select Case e.Column
                Case Sheet.Columns("명칭").Index

            End Select
        End Sub

        ''' <summary>
        ''' Default block drag-and-drop is always cancelled. Only the sheet named 상병내역 gets the
        ''' custom move through SpreadDragDrop.
        ''' </summary>
        Private Sub sprDisease_DragDropBlock(sender As Object, e As DragDropBlockEventArgs) Handles sprDisease.DragDropBlock

            e.Cancel = True

            If sprDisease.ActiveSheet.SheetName = "상병내역" Then
                Call SpreadDragDrop(sprDisease.Sheets(0), e)
            End If
        End Sub

        Private Sub sprDisease_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprDisease.DialogKey

            Dim Sheet As SheetView = sprDisease.ActiveSheet

            Dim iRow As Integer = Sheet.ActiveRowIndex
            Dim iCol As Integer = Sheet.ActiveColumnIndex
            Dim colIndex = Function(ColHeader As String) As Integer
                               Return Sheet.Columns(ColHeader).Index
                           End Function


            ' Keyboard handling for the active row. The code, start date, first character of 상해외인
            ' and first four characters of 특정기호 are captured before any navigation changes the
            ' row.
            Select Case e.KeyCode
                Case Keys.Enter
                    Dim skCode As String = UCase(Sheet.Cells(iRow, colIndex("코드")).Value)
                    Dim SYmd As String = Replace(Sheet.Cells(iRow, colIndex("개시일자")).Text, "-", "")
                    Dim docSangHae As String = Strings.Left(Trim(Sheet.Cells(iRow, colIndex("상해외인")).Value), 1)
                    Dim docSpecial As String = Strings.Left(Trim(Sheet.Cells(iRow, colIndex("특정기호")).Value), 4)

                    Select Case iCol
                        Case colIndex("코드")
                            ' The code is forced to upper case and then resolved through
                            ' diseaseInsert. It is read again afterwards because diseaseInsert may
                            ' rewrite or clear it. A cleared code keeps the cursor in the code
                            ' cell.
                            Sheet.Cells(iRow, colIndex("코드")).Value = UCase(skCode)
                            If Trim(skCode) <> "" Then
                                Dim skMyung As String = Trim(Sheet.Cells(iRow, colIndex("명칭")).Value)
                                If Trim(skMyung) <> "" Then
                                    Call diseaseInsert(skCode, iRow, False, "")
                                Else
                                    Call diseaseInsert(skCode, iRow, False, "")
                                End If

                                skCode = Trim(Sheet.Cells(iRow, colIndex("코드")).Value)
                                If Trim(skCode) = "" Then
                                    Sheet.SetActiveCell(iRow, colIndex("코드"))
                                    Exit Sub
                                End If
                                ' When the name cell has a combo with more than two items, the
                                ' cursor moves there and Alt+Down is sent to open the list.
                                ' Otherwise the name step is skipped and the cursor goes to P.
                                If Sheet.Cells(iRow, colIndex("명칭")).CellType IsNot Nothing AndAlso
                                   TypeOf Sheet.Cells(iRow, colIndex("명칭")).CellType Is ComboBoxCellType AndAlso
                                   DirectCast(Sheet.Cells(iRow, colIndex("명칭")).CellType, ComboBoxCellType).Items.Length > 2 Then
                                    Sheet.SetActiveCell(iRow, colIndex("명칭"))
                                    Windows.Forms.SendKeys.Send("%{Down}")
                                Else
                                    Sheet.SetActiveCell(iRow, colIndex("P"))
                                End If

                            End If

                        Case colIndex("명칭"), colIndex("P")
                            Sheet.SetActiveCell(iRow, iCol + 1)
                        ' Start date, outcome and 상해외인 all jump straight to 특정기호, the last input
                        ' column in the Enter sequence.
                        Case colIndex("개시일자"), colIndex("결과"), colIndex("상해외인")
                            Sheet.SetActiveCell(iRow, colIndex("특정기호"))
                        Case colIndex("과목")
                            ' The subject is padded to two digits, so "5" becomes "05".
                            ' Non-numeric input becomes "00" through Val.
                            Sheet.Cells(iRow, colIndex("과목")).Value = Format(Val(Sheet.Cells(iRow, colIndex("과목")).Value), "00")
                            Sheet.SetActiveCell(iRow, iCol + 1)
                        Case colIndex("특정기호")
                            ' Finishing 특정기호 completes the row. skLeaveRow receives the values
                            ' captured above. If this is the sheet's last row, 100 more rows are
                            ' added before moving to column 0 of the next row.
                            Call skLeaveRow(skCode, iRow, SYmd, docSpecial, docSangHae)
                            If iRow + 1 < Sheet.RowCount Then
                            Else
                                Sheet.RowCount += 100
                            End If
                            Sheet.SetActiveCell(iRow + 1, 0)
                    End Select
                Case Keys.Delete
                    ' Delete acts only in the code column, and only for users whose aDelete flag
                    ' is "1"; everyone else gets a message and nothing is removed.
                    If Not iCol = colIndex("코드") Then Exit Sub
                    If Trim(nusrR.aDelete) <> "1" Then
                        MsgBox(CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbNewLine & vbNewLine & "권한관리자에게 문의하세요.!!")
                        Exit Sub
                    End If

                    Call skOneDelete(Sheet.ActiveRowIndex)

                Case Keys.Insert
                    If Trim(Sheet.Cells(iRow, colIndex("코드")).Value) = "" Then Exit Sub
                    ' Insert adds one blank row at the current index, pushing the current row
                    ' down. It does nothing on a row with no code.
                    Sheet.Rows.Add(iRow, 1)

            End Select


        End Sub

        Private Sub sprDisease_EditModeOn(sender As Object, e As EventArgs) Handles sprDisease.EditModeOn
            If sprDisease.ActiveSheetIndex <> 0 Then Exit Sub
            Call HangulSet()
        End Sub

        ''' <summary>
        ''' Combo lists are built on cell entry, so they always reflect the row's current code and
        ''' the header fields ttlR.Ymd and ttlR.Yuhyung. Sheets above index 1 and empty sheets are
        ''' ignored, and only sheet 0 has handlers.
        ''' </summary>
        Private Sub sprDisease_EnterCell(sender As Object, e As EnterCellEventArgs) Handles sprDisease.EnterCell
            If sprDisease.ActiveSheetIndex > 1 Then Exit Sub
            If sprDisease.ActiveSheet.RowCount = 0 Then Exit Sub

            Dim colIndex = Function(ColHeaderTag As String) As Integer
                               Return sprDisease.ActiveSheet.Columns(ColHeaderTag).Index
                           End Function
            Select Case sprDisease.ActiveSheetIndex
                Case 0
                    Dim skCode As String = Trim(sprDisease.Sheets(0).Cells(e.Row, colIndex("코드")).Value)
                    Select Case e.Column
                        Case colIndex("명칭")
                            ' The name combo needs a code to look up, so an empty code leaves the
                            ' cell as it is.
                            If Trim(skCode) = "" Then Exit Sub

                            Call skNameComboSet(skCode, ttlR.Ymd, e.Row, e.Column)
                        Case colIndex("과목")
                            skKwamokComboSet(e.Row)
                        Case colIndex("결과")
                            Call skKyulkwaComboSet(ttlR.Yuhyung, e.Row)
                        Case colIndex("상해외인")
                            skSanghaeComboSet(e.Row, e.Column)
                        Case colIndex("특정기호")
                            Call skSpecialComboSet(e.Row, skCode)

                    End Select


            End Select

        End Sub


#End Region

    End Class

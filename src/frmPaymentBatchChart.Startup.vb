' Startup for the batch payment chart form. The constructor clears the grids, selects the first
' tab of each tab control and calls CheckCare. firstSetting is the outside entry point: it fills
' the patient header fields and looks up the first visit date. It then calls listLoad and relabels
' rows in the second sheet of sprYongsu according to setup flags. listLoad clears the lists and
' picks a loader from the selected tab and the active sprList sheet.
Option Explicit On

Imports pelnodexCalculateStructure.modVariable
Imports pelnodexCalculateStructure.modFunctions
Imports pelnodexCalculateStructure.modStrucMessage
Imports pelnodexCalculateStructure.modLogs
Imports pelnodexControls.frmMessage

Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports csKioskPrint.modKioskPrint

Partial Public Class frmPaymentBatchChart
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Set to True only by the Load handler, so it reads False until the form has loaded.
    ''' </summary>
    Private FormLoadChk As Boolean = False


    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' 초기화 코드를 InitializeComponent()에 추가하세요.
        Call SpreadSetCursor(Me)

        ' 스프레드 화면초기화
        With sprList
            .Sheets(0).RowCount = 0
            .ActiveSheetIndex = 0
            .Sheets(1).RowCount = 0
        End With
        With sprList2
            .Sheets(0).RowCount = 0
        End With
        With sprYongsu
            .Sheets(0).RowCount = 0
            .ActiveSheetIndex = 0
            .Sheets(2).RowCount = 0
        End With
        ' With tab 0 and sprList sheet 0 active, the first listLoad call goes to chartList.
        tabBatch.SelectedTabIndex = 0
        tabYongsu.SelectedTabIndex = 0

        Call CheckCare()

    End Sub

    Private Sub frmPaymentBatchChart_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmPaymentBatchChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormLoadChk = True
    End Sub

    '****************************************************************************************************
    '   차트번호 외부 호출
    '****************************************************************************************************
    Sub firstSetting(ByVal Chart As String, ByVal Suname As String, ByVal Sex As String, ByVal Age As String)
        Dim sFrDay As String
        txtChart.Text = Chart
        txtSuname.Text = Suname
        txtSex.Text = Sex + "/" + Age
        ' If the chart has no non-cancelled batch rows, the lookup returns empty and today's date
        ' in yyyyMMdd form is used instead.
        sFrDay = snbFirstDateSeek(Chart)
        If Trim(sFrDay) = "" Then
            sFrDay = Format(Now, "yyyyMMdd")
        End If

        ''그리드 리스트 로드
        Call listLoad()

        Dim s As FarPoint.Win.Spread.SheetView
        ' Sheet 1 is the one sheet listLoad never clears, so the labels written here survive
        ' reloads.
        s = sprYongsu.Sheets(1)
        If UCase(WSREC.Setup238) = "Y" And UCase(WSREC.Setup104) = "Y" Then
            CellX(s, "정액수가", "항코드").Value = "정액수가"
        ElseIf UCase(WSREC.Setup238) = "Y" Then
            CellX(s, "정액수가", "항코드").Value = "정액수가"
        Else
            CellX(s, "정액수가", "항코드").Value = "정액수가"
        End If


        ' Only a Setup100 value of "T" renames these 항코드 cells; otherwise they keep their current
        ' text.
        If UCase(WSREC.Setup100) = "T" Then
            CellX(s, "한방시술및처치료", "항코드").Value = "한방시술료"
            CellX(s, "한방물리요법료", "항코드").Value = "한방물리요법료"
            CellX(s, "한약(첩약)", "항코드").Value = "한약(첩약)"
        End If
        s = Nothing
    End Sub

    ''최초 내원일 찾기
    Private Function snbFirstDateSeek(ByVal Chart As String) As String
        Dim Rs As DataTable
        Dim SQL As String

        ' Because of MIN, the query returns one row even when nothing matches, and IFNULL turns
        ' the NULL result into ''.
        SQL = " SELECT IFNULL(MIN(snb_fymd), '') AS firstdate FROM snbatch "
        ' Backslashes and single quotes are doubled so the chart number cannot end the string
        ' literal early.
        SQL = SQL & " WHERE snb_chart = '" & Replace(Replace(Chart, "\", "\\"), "'", "''") & "' "
        SQL = SQL & " AND snb_dc <> '1' "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)
        If Rs.Rows.Count = 0 Then
            Rs = Nothing
            snbFirstDateSeek = ""
            Exit Function
        Else
            ' Appending "" turns a DBNull value into an empty string before Trim.
            snbFirstDateSeek = Trim(Rs.Rows(0).Item("firstdate") & "")
            Rs = Nothing
            Exit Function
        End If
    End Function

    Private Sub listLoad()
        Dim Chart As String

        Chart = Trim(txtChart.Text)
        ' Nothing is cleared or loaded when no chart number is set.
        If Trim(Chart) = "" Then Exit Sub

        sprList2.Sheets(0).RowCount = 0


        For i As Integer = 0 To sprYongsu.Sheets.Count - 1 Step 1
            ' Skips sheet 1 so the labels set in firstSetting are kept.
            If i <> 1 Then sprYongsu.Sheets(i).RowCount = 0
        Next

        ' Tab 0 loads from the active sprList sheet (sheet 1 uses chartMoneyList, any other uses
        ' chartList), and tab 1 loads the payment history.
        Select Case tabBatch.SelectedTabIndex
            Case 0      '일괄수납
                Select Case sprList.ActiveSheetIndex
                    Case 1
                        Call chartMoneyList(Chart)
                    Case Else
                        Call chartList(Chart)
                End Select
            Case 1      '수납내역
                Call chartBatchList(Chart)
        End Select

    End Sub

End Class

' Lists payment batch records from the snbatch table in a spread grid. The constructor clears the
' grid, sets the date to now and hooks the chart textbox. Search calls listLoad, which disables
' the controls, fills the grid through initialList or ibwonList depending on chkInitial, trims
' empty rows and re-enables the controls. Closing the form disposes it, and the fill loop checks
' IsDisposed after each DoEvents.
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmPaymentBatchCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    Dim FormLoadChk As Boolean = False

    Public Sub New()

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

        SpreadSetCursor(Me)

        modPaymentBatchWork.txtChartEvent_Set(txtChart)

        sprList.Sheets(0).RowCount = 0
        dtpYmd.Value = System.DateTime.Now

        CheckCare()

    End Sub

    Dim CalculateCancel As Boolean = False

    Private Sub frmPaymentBatchCalculate_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        CalculateCancel = True
        Me.Dispose()
    End Sub

    Private Sub frmPaymentBatchCalculate_Load(sender As Object, e As EventArgs) Handles Me.Load
        USERNAME = pUsrR.ID
        FormLoadChk = True
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        listLoad()
    End Sub

    Friend Sub listLoad()
        ' Only the first space-separated token is used, so "1234 abc" searches chart "1234".
        Dim sChart As String = Trim(Split(Trim(txtChart.Text), " ")(0))

        EnabledControls(False)

        If chkInitial.Checked = True Then
            initialList(sChart)
        Else
            ibwonList(sChart)
        End If
        ' Closing the form during the DoEvents passes disposes it; nothing is left to fill.
        If IsDisposed Then Exit Sub
        With sprList.Sheets(0)
            ' Drops trailing empty rows by setting RowCount to the last row holding data plus one.
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With

        EnabledControls(True)

        nChecked = False

    End Sub

    Private Sub initialList(sChart As String)
        Dim dt As DataTable
        Dim sSql As String
        Dim Index, ListCount As Integer
        Dim ibwonR As modPaymentBatchWork.snbRecord

        sprList.Sheets(0).RowCount = 0

        sSql = " SELECT * FROM snbatch "
        sSql = sSql & " WHERE snb_initial = '1' "
        sSql = sSql & " AND snb_dc <> '1' "
        '잦은수정요청 211204 계산내역이 없는 자료는 제외하셰요...
        If UCase(WSREC.Setup251) = "Y" Then sSql = sSql & " And ( snb_snkumak > 0 or snb_restkumak > 0 )"

        ' Backslashes are doubled before single quotes so the chart embeds as a literal.
        If Trim(sChart) <> "" Then sSql = sSql & " AND snb_chart = '" & Replace(Replace(sChart, "\", "\\"), "'", "''") & "' "
        sSql = sSql & " ORDER BY snb_chart ASC, snb_ibymd ASC, snb_ymd ASC "

        dt = My_SELECT(myCon, sSql, WSREC.DBDir)
        ' With no rows the grid stays empty from the earlier reset.
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        ListCount = dt.Rows.Count

        For Each oRow As DataRow In dt.Rows
            Application.DoEvents()
            If IsDisposed Then Exit For
            ibwonR = snbReadFromRs(oRow)
            Call snbSpreadAdd(sprList.Sheets(0), ibwonR, True)
            Index += 1
            ' Percent is truncated, so row 3 of 8 gives Int(37.5) = 37.
            bar.Value = Int(((Index) / ListCount) * 100)
            bar.Text = bar.Value & "%"
        Next
        dt = Nothing
    End Sub

End Class

' Sets up the trust-treatment form for one patient. firstSetting creates the four trust tables,
' fills the two department combos and embeds the ward nursing form in a tab. It then copies the
' caller's arguments into the shared ttlR record and either loads that chart's data or only sets
' the date, and finally loads the list. The other helpers read ttlR, and trustClear resets it
' together with the grids.
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.csCombo
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmTrustTreatment
    Inherits DevComponents.DotNetBar.OfficeForm

    Public WithEvents cmbDpIndex As DevComponents.DotNetBar.Controls.ComboBoxEx

    ''' <summary>
    ''' The steps run in order: the tables are created before any loading reads them, and the combos
    ''' are filled before baseDisplay can select values in them. The function returns True whenever
    ''' it finishes.
    ''' </summary>
    Public Function firstSetting(ByVal Saup As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Suname As String, ByVal Sex As String, ByVal Age As String, ByVal Ibymd As String, ByVal bsCode As String, ByVal Ymd As String, ByVal Symd As String) As Boolean
        SpreadSetCursor(Me)

        baseTableCreate()
        dpCodeComboSet()
        dpIndexComboSet()

        wardNsShow()

        ' The record is reset first so that fields not passed in here, such as dpCode and dpIndex,
        ' start from their initialized values.
        ttlR.Initialize()

        With ttlR
            .Saup = Saup
            .Chart = Chart
            .Yuhyung = Yuhyung
            .Jinchal = Jinchal
            .Suname = Suname
            .Sex = Sex
            .Age = Age
            .Ibymd = Ibymd
            .bsCode = bsCode
            .Ymd = Ymd
            .Symd = Symd
        End With

        sprEvent = New pelnodexModCommon.Event_SpreadCodeSearch

        ' When the chart is blank or only spaces, no record is read and only the date picker is
        ' set. For example, Ymd "12345678" goes through Val and the "0000-00-00" format to become
        ' "1234-56-78".
        If Trim(ttlR.Chart) <> "" Then
            trustChartDateLoad(ttlR)
        Else
            dtpYmd.Value = Format(Val(Ymd), "0000-00-00")
        End If

        tabList.SelectedTabIndex = 0
        tabSeek.SelectedTabIndex = 0
        listLoad()

        ' formLoaded becomes True only after the list has loaded.
        formLoaded = True
        Return True
    End Function

    Private Sub wardNsShow()
        With frmWardNsCopy
            ' A form must be non-top-level before WinForms lets it be added to another control's
            ' Controls collection.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            .Show()
        End With

        tabcp간호기록.Controls.Add(frmWardNsCopy)
    End Sub

    Private Sub baseTableCreate()
        TableCreate(myCon, "", WSREC.DBDir, "trustlist")
        TableCreate(myCon, "", WSREC.DBDir, "trusttreatment")
        TableCreate(myCon, "", WSREC.DBDir, "trustdisease")
        TableCreate(myCon, "", WSREC.DBDir, "trustmemo")
    End Sub
    Private Sub baseDisplay(ByVal otlR As trustListRecord)
        txtChart.Text = otlR.Chart
        txtYuhyung.Text = otlR.Yuhyung
        txtSuname.Text = otlR.Suname
        txtSex.Text = otlR.Sex & "/" & otlR.Age
        txtIbymd.Text = Format(Val(otlR.Ibymd), "0000-00-00")
        ' Val drops any leading zeros and the nine-digit pattern pads them back, so 123456789
        ' shows as "123/4567/89".
        txtBscode.Text = Format(Val(otlR.bsCode), "000/0000/00")
        dtpYmd.Value = Format(Val(otlR.Ymd), "0000-00-00")

        SelectedValue(cmbDpCode, 0) = otlR.dpCode
        SelectedValue(cmbDpIndex, 0) = otlR.dpIndex
    End Sub

    ''' <summary>
    ''' dp_chamgo is read as consecutive two-digit fields chosen by Yuhyung. With dpChamgo
    ''' "1015202530", "06" reads characters 5-6 and gives 20, and any other type reads the first two
    ''' characters and gives 10. A string too short for the field gives 0.
    ''' </summary>
    Private Function dpGasanPerSeek(ByVal dpChamgo As String, ByVal Yuhyung As String) As Integer
        dpGasanPerSeek = 0

        Select Case Trim(Yuhyung)
            Case "05"
                dpGasanPerSeek = Val(Mid(dpChamgo, 3, 2))
            Case "06"
                dpGasanPerSeek = Val(Mid(dpChamgo, 5, 2))
            Case "07"
                dpGasanPerSeek = Val(Mid(dpChamgo, 7, 2))
            Case "08"
                dpGasanPerSeek = Val(Mid(dpChamgo, 9, 2))
            Case Else
                dpGasanPerSeek = Val(Strings.Left(dpChamgo, 2))
        End Select

    End Function

    Private Sub dpCodeComboSet()
        With cmbDpCode
            .Items.Clear()
        End With

        Dim strSQL As String = ""
        Dim dpCode As String, dpYoyangKiho As String, dpChamgo As String
        Dim SELECT_dpList As DataTable
        strSQL = ""
        strSQL += vbLf & " SELECT dp_code, dp_myung, dp_yoyangkiho, dp_chamgo FROM dp "
        strSQL += vbLf & " WHERE dp_gubun = '04'"
        strSQL += vbLf & " AND dp_code <> '00'"
        strSQL += vbLf & " ORDER BY dp_code ASC"
        SELECT_dpList = My_SELECT(myCon, strSQL, WSREC.DBDir)
        ' When no rows match, the combo stays empty and the method exits early.
        If SELECT_dpList.Rows.Count < 1 Then
            SELECT_dpList = Nothing
            Exit Sub
        End If
        For Each SLIST As DataRow In SELECT_dpList.Rows
            dpCode = Trim(SLIST.Item("dp_code") & "")
            dpYoyangKiho = Trim(SLIST.Item("dp_yoyangkiho") & "")
            dpChamgo = Trim(SLIST.Item("dp_chamgo") & "")

            ' HLeft fixes the code to width 5 so the names line up, and the code, yoyangkiho and
            ' chamgo values are stored with each item.
            ItemsAdd(cmbDpCode, HLeft(dpCode, 5, False) & " " & Trim(SLIST.Item("dp_myung") & ""), dpCode, dpYoyangKiho, dpChamgo)
        Next
        SELECT_dpList = Nothing
    End Sub

    Private Sub dpIndexComboSet()
        With cmbDpIndex
            .Items.Clear()
        End With

        ' The values are the digit strings "0" to "4", which baseDisplay uses to select an item
        ' from otlR.dpIndex.
        ItemsAdd(cmbDpIndex, "0 해당없음", "0")
        ItemsAdd(cmbDpIndex, "1 타상병위탁진료", "1")
        ItemsAdd(cmbDpIndex, "2 틀니위탁진료", "2")
        ItemsAdd(cmbDpIndex, "3 임플란트위탁진료", "3")
        ItemsAdd(cmbDpIndex, "4 틀니수리위탁진료", "4")
    End Sub

    Private Sub trustClear()
        txtChart.Text = ""
        txtYuhyung.Text = ""
        txtSuname.Text = ""
        txtSex.Text = ""
        txtIbymd.Text = ""
        txtBscode.Text = ""

        ttlR.Initialize()

        Dim sheet As SheetView

        ' Removing all rows first discards the old cell contents. The disease grid then gets 30
        ' blank rows and the treatment grid 999, while the memo and history grids stay empty.
        sheet = sprDisease.Sheets(0)
        If sheet.RowCount > 0 Then sheet.RemoveRows(0, sheet.RowCount)
        sheet.RowCount = 30
        sheet = Nothing

        sheet = sprTreatment.Sheets(0)
        If sheet.RowCount > 0 Then sheet.RemoveRows(0, sheet.RowCount)
        sheet.RowCount = 999
        sheet = Nothing

        sheet = sprMemo.Sheets(0)
        If sheet.RowCount > 0 Then sheet.RemoveRows(0, sheet.RowCount)
        sheet.RowCount = 0
        sheet = Nothing

        sheet = sprHistory.Sheets(0)
        If sheet.RowCount > 0 Then sheet.RemoveRows(0, sheet.RowCount)
        sheet.RowCount = 0
        sheet = Nothing

        tabSeek.SelectedTabIndex = 0
        txtKumak.Text = ""
    End Sub

    Private Sub trustChartDateLoad(ByVal ottlR As trustListRecord)
        ' The record read for the chart replaces ttlR, so trustChartLoad and later helpers work on
        ' the loaded values instead of the arguments.
        ttlR = tlReadFromChart(ottlR)

        trustChartLoad(ttlR)
    End Sub
End Class

Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon

''' <summary>
''' 간호기록: the nursing records (table wardns) of one admission on one day. frmTrustTreatment makes it as a
''' field and shows it in its 간호기록 tab, so the constructor only builds the grid; nsList reads the rows.
''' </summary>
Public Class frmWardNs
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend WithEvents sprWardNs As FpSpread

    Public Sub New()
        Text = "간호기록"
        sprWardNs = New FpSpread With {.Dock = DockStyle.Fill}
        Dim sheet As New SheetView With {.SheetName = "간호기록", .ColumnCount = 3, .RowCount = 0, .OperationMode = OperationMode.ReadOnly}
        Dim heads() As String = {"시간", "간호기록", "작성자"}, widths() As Integer = {50, 360, 70}
        For c As Integer = 0 To 2
            sheet.Columns(c).Label = heads(c)
            sheet.Columns(c).Width = widths(c)
        Next
        sheet.Columns(1).CellType = New CellType.TextCellType With {.Multiline = True, .WordWrap = True}
        sprWardNs.Sheets.Add(sheet)
        Controls.Add(sprWardNs)
    End Sub

    ''' <summary>Lists the records of the admission (Chart, Ibymd) written on Ymd, by time.</summary>
    Public Sub nsList(Chart As String, Ibymd As String, Ymd As String)
        Dim dt As New DataTable
        If Not String.Equals(myCon.Database, WSREC.DBDir, StringComparison.OrdinalIgnoreCase) Then myCon.ChangeDatabase(WSREC.DBDir)
        Using da As New MySqlDataAdapter(" SELECT wn_time, wn_record, wn_nurse FROM wardns WHERE wn_chart = @chart AND wn_ibymd = @ibymd AND wn_ymd = @ymd AND wn_dc <> '1' ORDER BY wn_time, wn_auto", myCon)
            da.SelectCommand.Parameters.AddWithValue("@chart", Trim(Chart))
            da.SelectCommand.Parameters.AddWithValue("@ibymd", Trim(Ibymd))
            da.SelectCommand.Parameters.AddWithValue("@ymd", Trim(Ymd))
            da.Fill(dt)
        End Using

        With sprWardNs.Sheets(0)
            .RowCount = dt.Rows.Count
            For r As Integer = 0 To dt.Rows.Count - 1
                .Cells(r, 0).Value = Format(Val(dt.Rows(r)("wn_time") & ""), "00:00")
                .Cells(r, 1).Value = Trim(dt.Rows(r)("wn_record") & "")
                .Cells(r, 2).Value = Trim(dt.Rows(r)("wn_nurse") & "")
                .Rows(r).Height = .GetPreferredRowHeight(r)
            Next
        End With
        dt.Dispose()
    End Sub
End Class

Imports Dapper
Imports MySql.Data.MySqlClient

''' <summary> 코드표 편집 화면: 그룹(코드 앞 2자리)의 행을 고치고 저장한다. 그룹 머리행 "00" 은 보이지 않는다. </summary>
Public Class frmCodeTable
    Inherits Form

    Private ReadOnly con As MySqlConnection
    Private ReadOnly tbl As String, group As String
    Private ReadOnly cols() As String
    ''' <summary>
    ''' Holds the codes as they were loaded, without the group prefix, so that saving can delete
    ''' rows that were removed from the grid.
    ''' </summary>
    Private oldCodes As New List(Of String)
    Friend WithEvents grdCode As New DataGridView With {.Dock = DockStyle.Fill, .RowHeadersWidth = 24}
    Friend WithEvents btnSave As New Button With {.Text = "저장(&S)", .Dock = DockStyle.Right}
    Friend WithEvents btnExit As New Button With {.Text = "닫기(&X)", .Dock = DockStyle.Right}

    ''' <summary>
    ''' cols(0) must be the code column and heads needs at least as many entries as cols; the grid
    ''' is loaded here, before the form is shown.
    ''' </summary>
    Public Sub New(con As Object, tbl As String, group As String, title As String, cols() As String, heads() As String)
        Me.con = con : Me.tbl = tbl : Me.group = group : Me.cols = cols
        Text = title
        Size = New Size(560, 420)
        StartPosition = FormStartPosition.CenterScreen
        Dim pnl As New Panel With {.Dock = DockStyle.Bottom, .Height = 32}
        pnl.Controls.AddRange(New Control() {btnSave, btnExit})
        Controls.AddRange(New Control() {grdCode, pnl})
        For i As Integer = 0 To cols.Length - 1
            grdCode.Columns.Add(cols(i), heads(i))
        Next
        grdCode.Columns(0).Width = 60
        codeLoad()
    End Sub

    Private Sub codeLoad()
        ' Stored codes are the two-character group followed by the code, so MID(...,3) strips the
        ' prefix and "00" (the group header) is left out; with group "23", kt_code "2305" shows as
        ' "05".
        Dim sql As String = "SELECT MID(" & cols(0) & ", 3) AS code, " & String.Join(", ", cols.Skip(1)) & " FROM " & tbl &
                            " WHERE LEFT(" & cols(0) & ", 2) = @group AND MID(" & cols(0) & ", 3) <> '00' ORDER BY " & cols(0)
        Dim dt As New DataTable
        dt.Load(con.ExecuteReader(sql, New With {group}))
        grdCode.Rows.Clear()
        oldCodes.Clear()
        For Each dr As DataRow In dt.Rows
            ' The row values line up with the grid columns because the query puts the code first
            ' and then the other columns in cols order.
            grdCode.Rows.Add(dr.ItemArray.Select(Function(v) Trim(v & "")).ToArray())
            oldCodes.Add(Trim(dr("code") & ""))
        Next
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim codes As New List(Of String)
        For Each row As DataGridViewRow In grdCode.Rows
            ' The new-row placeholder and rows with a blank code are skipped; a row whose code was
            ' cleared is therefore missing from codes, and its stored row is deleted below.
            If row.IsNewRow OrElse Trim(row.Cells(0).Value & "") = "" Then Continue For
            Dim p As New DynamicParameters()
            p.Add("code", group & Trim(row.Cells(0).Value & ""))
            For i As Integer = 1 To cols.Length - 1
                p.Add(cols(i), Trim(row.Cells(i).Value & ""))
            Next
            Dim sets As String = String.Join(", ", cols.Skip(1).Select(Function(c) c & " = @" & c))
            ' Execute returns the number of affected rows, and when it is 0 the same parameters
            ' are used to insert the row instead.
            If con.Execute("UPDATE " & tbl & " SET " & sets & " WHERE " & cols(0) & " = @code", p) = 0 Then
                con.Execute("INSERT INTO " & tbl & " (" & String.Join(", ", cols) & ") VALUES (@code, " &
                            String.Join(", ", cols.Skip(1).Select(Function(c) "@" & c)) & ")", p)
            End If
            codes.Add(Trim(row.Cells(0).Value & ""))
        Next
        ' Codes that were loaded but are no longer in the grid are deleted, so editing a code
        ' inserts the new code and deletes the old one.
        For Each code As String In oldCodes.Except(codes)
            con.Execute("DELETE FROM " & tbl & " WHERE " & cols(0) & " = @code", New With {.code = group & code})
        Next
        ' Reloading brings oldCodes back in line with the table, which the next save depends on.
        codeLoad()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub
End Class

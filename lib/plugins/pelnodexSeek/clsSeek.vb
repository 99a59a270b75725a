Imports Dapper
Imports MySql.Data.MySqlClient

''' <summary> 코드 검색 </summary>
Public Class clsSeek

    ''' <summary> 기관(dp) 검색 화면: dp_gubun = dpGubun 인 기관을 명칭/코드로 찾아 고른 코드를 dpCode 로 돌려준다. </summary>
    Public Sub dpSearch(ByVal wsRec As Object, ByVal con As Object, ByVal findText As String, ByVal dpGubun As String, ByRef dpCode As String)
        ' The connection is cast to MySqlConnection so Dapper's extension methods can be used on
        ' it.
        Dim c As MySqlConnection = con
        Dim db As String = wsRec.DBDir
        Dim frm As New Form With {.Text = "기관 검색", .Size = New Size(600, 450), .StartPosition = FormStartPosition.CenterScreen}
        Dim txtFind As New TextBox With {.Name = "txtFind", .Dock = DockStyle.Top, .Text = findText}
        Dim grd As New DataGridView With {.Name = "grdDp", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                          .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False}
        Dim btnOk As New Button With {.Text = "선택(&S)", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
        ' Adding the Fill grid first makes it dock last, so it takes the space left between the
        ' top text box and the bottom button.
        frm.Controls.AddRange(New Control() {grd, txtFind, btnOk})
        frm.AcceptButton = btnOk
        ' The query reruns on every keystroke; the text is wrapped in % so it matches anywhere in
        ' the name, code or care number, empty text lists the whole group, and code '00' is left
        ' out.
        Dim load As Action = Sub()
                                 Dim dt As New DataTable
                                 dt.Load(c.ExecuteReader("SELECT dp_code AS 코드, dp_myung AS 기관명, dp_yoyangkiho AS 요양기호 FROM " & db & ".dp" &
                                         " WHERE dp_gubun = @dpGubun AND dp_code <> '00' AND (dp_myung LIKE @f OR dp_code LIKE @f OR dp_yoyangkiho LIKE @f)" &
                                         " ORDER BY dp_code", New With {dpGubun, .f = "%" & Trim(txtFind.Text) & "%"}))
                                 grd.DataSource = dt
                             End Sub
        AddHandler txtFind.TextChanged, Sub() load()
        ' A double-click closes the dialog as OK, just like the select button.
        AddHandler grd.CellDoubleClick, Sub() frm.DialogResult = DialogResult.OK
        load()
        ' dpCode changes only on OK with a current row; otherwise it keeps its incoming value.
        If frm.ShowDialog() = DialogResult.OK AndAlso grd.CurrentRow IsNot Nothing Then
            dpCode = Trim(grd.CurrentRow.Cells(0).Value & "")
        End If
        ' A form closed after ShowDialog is not disposed automatically, so it is disposed here.
        frm.Dispose()
    End Sub

    ''' <summary> 수가코드 검색: mode "전산코드" 는 심평원 코드(jk_ycode)로 원내코드(jk_code = ys_code)를 찾아 Result 로 돌려준다. </summary>
    Public Sub YsSearch(ByVal wsRec As Object, ByVal con As Object, ByVal mode As String, ByVal Code As String, ByRef Result As String,
                        Optional ByVal Ymd As String = "", Optional ByVal notShow As Boolean = False)
        Dim c As MySqlConnection = con
        ' Result is cleared first, so any mode other than "전산코드" returns an empty string.
        Result = ""
        If mode = "전산코드" Then
            ' The join keeps only jk rows whose code exists in ys, and the latest jk_ymd wins;
            ' when nothing matches, the Nothing result becomes "" through & "" before Trim.
            Result = Trim(c.ExecuteScalar(Of String)("SELECT jk_code FROM " & wsRec.DBDir & ".jk INNER JOIN " & wsRec.DBDir & ".ys ON ys_code = jk_code" &
                                                     " WHERE jk_ycode = @Code ORDER BY jk_ymd DESC LIMIT 1", New With {Code}) & "")
        End If
    End Sub
End Class

Imports pelnodexModCommon.modCommon

''' <summary> 공용 화면 </summary>
Public Class clsCommon

    ''' <summary> 출력 위치 설정: section 의 왼쪽여백, 위여백, 가로칸수, 세로칸수를 고쳐 이 PC 의 설정(clientsetup.ini)에 저장한다. </summary>
    Public Sub PrintPageSetup(ByVal section As String, ByVal printerName As String, ByVal paperName As String,
                              ByVal pLeft As String, ByVal pTop As String, ByVal pRow As String, ByVal pCol As String)
        ' Each key is used both as the dialog label and as the ini key name, in the same order as
        ' values.
        Dim keys() As String = {"왼쪽여백", "위여백", "가로칸수", "세로칸수"}
        Dim values() As String = {pLeft, pTop, pRow, pCol}
        Using frm As New Form With {.Text = section & " 출력 위치 설정", .Size = New Size(260, 200), .StartPosition = FormStartPosition.CenterScreen,
                                    .FormBorderStyle = FormBorderStyle.FixedDialog}
            Dim txt(3) As TextBox
            For i As Integer = 0 To 3
                frm.Controls.Add(New Label With {.Text = keys(i), .Location = New Point(12, 14 + i * 28), .Width = 80})
                txt(i) = New TextBox With {.Name = "txt" & i, .Text = values(i), .Location = New Point(100, 10 + i * 28), .Width = 120}
                frm.Controls.Add(txt(i))
            Next
            Dim btnSave As New Button With {.Text = "저장(&S)", .Location = New Point(100, 125), .DialogResult = DialogResult.OK}
            frm.Controls.Add(btnSave)
            frm.AcceptButton = btnSave
            ' Closing the dialog any way other than Save returns without writing anything.
            If frm.ShowDialog() <> DialogResult.OK Then Return
            For i As Integer = 0 To 3
                ' Val stores only the leading number, so "12.5mm" is saved as "12.5" and blank or
                ' non-numeric text as "0"; each call rewrites the whole file, so one save writes
                ' it four times.
                clientSetupWrite(section, keys(i), CStr(Val(txt(i).Text)))
            Next
        End Using
    End Sub

    ' key=value in [section] of clientsetup.ini beside the exe (the file clientSetupRead reads).
    Private Sub clientSetupWrite(section As String, key As String, value As String)
        Dim path As String = IO.Path.Combine(BasePath, "clientsetup.ini")
        Dim lines As New List(Of String)
        If IO.File.Exists(path) Then lines.AddRange(IO.File.ReadAllLines(path))
        ' The section header is found by an exact, case-sensitive match of the trimmed line.
        Dim sec As Integer = lines.FindIndex(Function(l) Trim(l) = "[" & section & "]")
        ' A missing section is added at the end of the file, and its keys follow it.
        If sec < 0 Then
            lines.Add("[" & section & "]")
            sec = lines.Count - 1
        End If
        Dim i As Integer = sec + 1
        ' The scan ends at the next line that starts with "[", which marks the end of this
        ' section.
        Do While i < lines.Count AndAlso Not Trim(lines(i)).StartsWith("[")
            ' A key matches on the trimmed text before its first "="; the first match is rewritten
            ' and the file is saved at once.
            If lines(i).Contains("=") AndAlso Trim(lines(i).Substring(0, lines(i).IndexOf("="c))) = key Then
                lines(i) = key & "=" & value
                IO.File.WriteAllLines(path, lines)
                Return
            End If
            i += 1
        Loop
        ' If the key is not found, it is inserted at the end of the section, before the next
        ' header or at the end of the file; for example, a missing file becomes "[section]"
        ' followed by "key=value".
        lines.Insert(i, key & "=" & value)
        IO.File.WriteAllLines(path, lines)
    End Sub
End Class

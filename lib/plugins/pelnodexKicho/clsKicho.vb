''' <summary> 기초코드 등록 </summary>
Public Class clsKicho

    ''' <summary> 기타코드(kt) 등록: group 의 코드(kt_code = group + 코드)를 편집한다. 23 할인사유, 24 미수사유 </summary>
    Public Sub Kt(ByVal wsRec As Object, ByVal con As Object, ByVal group As String, Optional ByVal gubun As String = "",
                  Optional ByVal usrR As Object = Nothing)
        Using frm As New frmCodeTable(con, wsRec.DBDir & ".kt", group, "기타코드 등록 (" & group & ")",
                                      New String() {"kt_code", "kt_myung", "kt_kita"}, New String() {"코드", "명칭", "비율"})
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary> 은행코드(br) 등록: group "50" 통장 계좌 </summary>
    Public Sub Br(ByVal wsRec As Object, ByVal con As Object, ByVal group As String, Optional ByVal gubun As String = "",
                  Optional ByVal usrR As Object = Nothing)
        Using frm As New frmCodeTable(con, wsRec.DBDir & ".br", group, "은행코드 등록 (" & group & ")",
                                      New String() {"br_code", "br_myung", "br_toyak", "br_username"}, New String() {"코드", "은행명", "계좌번호", "예금주"})
            frm.ShowDialog()
        End Using
    End Sub
End Class

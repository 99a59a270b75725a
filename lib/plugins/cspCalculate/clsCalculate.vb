''' <summary> 계산 보조 </summary>
Public Class clsCalculate

    ''' <summary> 현금영수증 정보(wj_etc10 "확인번호|용도구분|신분확인") 를 나눈다. 없는 항목은 그대로 둔다. </summary>
    Public Sub cashDataSlice(ByVal data As String, ByRef checkNo As String, ByRef cashYongGubun As String, ByRef spinYn As String)
        Dim s() As String = Split(data & "", "|")
        checkNo = Trim(s(0))
        If s.Length > 1 Then cashYongGubun = Trim(s(1))
        If s.Length > 2 Then spinYn = Trim(s(2))
    End Sub
End Class

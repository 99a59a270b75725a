Imports Terminal

''' <summary> 신용카드 승인/취소 (단말기). 결과는 "|" 로 나눈 응답 문자열로 돌려준다. </summary>
Public Class clsCardAuth

    ''' <summary> KOCES 사인패드 승인 </summary>
    Public Sub KOCES_cardSet(ByVal usrR As Object, ByVal Saup As String, ByVal Amount As Object, ByRef resultString As String,
                             ByVal Duty As Object, ByVal Halbu As Object, Optional ByVal kioskAC As Boolean = False)
        ' Approval is passed to vanResult with approve True and no earlier approval number, so
        ' Halbu is echoed into field 5 of the response when the terminal succeeds.
        resultString = vanResult(True, Amount, Halbu, "")
    End Sub

    ''' <summary> FDIK(하이브릿지) 승인 </summary>
    Public Sub FDIK_cardSet(ByVal usrR As Object, ByVal Saup As String, ByVal Amount As Object, ByRef resultString As String,
                            ByVal Duty As Object)
        ' No installment value is passed in here, so field 5 of a successful response is always
        ' "00".
        resultString = vanResult(True, Amount, "00", "")
    End Sub

    ''' <summary> KOCES 사인패드 취소 </summary>
    Public Sub KOCES_CardCancelSet(ByVal usrR As Object, ByVal Saup As String, ByVal Halbu As Object, ByVal prevYmd As String,
                                   ByVal prevAuthNum As String, ByVal Amount As Object, ByVal TrackData As String,
                                   ByRef resultString As String)
        ' A cancel passes approve False and the earlier approval number to the terminal, and the
        ' response has the same 33-field layout as an approval.
        resultString = vanResult(False, Amount, Halbu, prevAuthNum)
    End Sub

    ''' <summary> NP 승인("1")/취소("2"): "1|카드번호=유효기간|카드명|승인일시|승인번호|발급사|발급사명|매입사|매입사명|카드정보", 실패는 "0|메시지" </summary>
    Public Sub NP_CardSet(ByVal usrR As Object, ByVal Saup As String, ByVal mode As String, ByVal Amount As Object,
                          ByRef resultString As String, ByVal Duty As Object, ByVal Halbu As Object, ByVal kioskAC As Boolean,
                          ByVal svc As String, ByVal prevAuthNum As String)
        Dim authNum As String = "", authTime As String = "", message As String = ""
        ' Only a trimmed mode of "1" approves, and any other value goes to the terminal as a
        ' cancel; Val turns a non-numeric Amount into 0.
        If Not VanTerminal.Request(Trim(mode) = "1", Val(Amount), prevAuthNum, authNum, authTime, message) Then
            resultString = "0|" & message
            Return
        End If
        ' A success line has ten fields, but only field 3 (the raw approval time) and field 4 (the
        ' approval number) are filled.
        resultString = Join(New String() {"1", "", "", authTime, authNum, "", "", "", "", ""}, "|")
    End Sub

    ''' <summary> KOCES/FDIK 응답: 0 응답코드, 1 카드번호=유효기간, 2 카드명, 3 승인일자(yyMMdd), 4 승인번호, 5 할부, ... 9 메시지, ... 32 </summary>
    Private Function vanResult(approve As Boolean, Amount As Object, Halbu As Object, prevAuthNum As String) As String
        Dim authNum As String = "", authTime As String = "", message As String = ""
        ' r(32) gives 33 slots, 0 to 32, all set to empty strings, so Join always yields 32
        ' separators even when only a few fields are set.
        Dim r(32) As String
        For i As Integer = 0 To 32
            r(i) = ""
        Next
        If VanTerminal.Request(approve, Val(Amount), prevAuthNum, authNum, authTime, message) Then
            r(0) = "0000"
            r(1) = ""
            ' Mid skips the first two characters and keeps the next six, so a time that starts
            ' with a four-digit year gives the yyMMdd the layout expects.
            r(3) = Mid(authTime, 3, 6)
            r(4) = authNum
            r(5) = Halbu & ""
        Else
            r(0) = "9999"
        End If
        ' The terminal's message goes into field 9 on success and failure alike, and on failure
        ' field 0 is the only other field that is set.
        r(9) = message
        Return Join(r, "|")
    End Function
End Class

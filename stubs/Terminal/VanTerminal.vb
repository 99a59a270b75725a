' Stand-in for the card and cash-receipt terminal and its VAN link (KOCES, ITInT, NP, FDIK), which
' can't be had here. The plug-ins pelnodexCashAuth and pelnodexCardAuth send it their requests. It
' answers from what it is given: an approval, or a cancel of an earlier approval number, gets an
' approval number and time made for that request. A request without an amount, or a cancel
' without the approval number it cancels, is refused with the terminal's message. No card is read.
Namespace Terminal
    Public Class VanTerminal
        Private Shared seq As Integer

        Public Shared Function Request(approve As Boolean, amount As Double, prevAuthNum As String,
                                       ByRef authNum As String, ByRef authTime As String, ByRef message As String) As Boolean
            If amount <= 0 Then
                message = "승인금액을 확인하세요."
                Return False
            End If
            If Not approve AndAlso Trim(prevAuthNum & "") = "" Then
                message = "원승인번호가 없습니다."
                Return False
            End If
            seq = (seq + 1) Mod 100
            Dim t As DateTime = Now
            authNum = t.ToString("HHmmss") & seq.ToString("00")
            authTime = t.ToString("yyyyMMddHHmmss")
            message = If(approve, "정상승인", "정상취소")
            Return True
        End Function
    End Class
End Namespace

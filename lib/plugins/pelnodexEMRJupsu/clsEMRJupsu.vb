Imports System.Threading.Tasks
Imports Messaging
Imports pelnodexModCommon.modCommon

''' <summary> 메디홈 접수 연동: 실손보험 청구 안내(SMS / 카카오톡), 중간수납 안내 SMS. 메시지는 메디홈 게이트웨이로 보낸다. </summary>
Public Class clsEMRJupsu

    Public Sub New()
        MediHomeGateway.Connection = myCon
        MediHomeGateway.Database = WSREC.DBDir
    End Sub

    ''' <summary> 실손보험 청구 안내 SMS </summary>
    Public Function MHClientSendSMS(ByVal cmd As String, ByVal Yoyangno As String, ByVal Chart As String, ByVal Jinchal As String,
                                    ByVal Tag As String) As Task
        MediHomeGateway.Send(cmd, Yoyangno, Chart, "", Jinchal & "|" & Tag)
        Return Task.CompletedTask
    End Function

    ''' <summary> 실손보험 청구 안내 카카오톡 (템플릿 tmpl) </summary>
    Public Function MHClientKaKaoSend(ByVal cmd As String, ByVal Yoyangno As String, ByVal Chart As String, ByVal Jinchal As String,
                                      ByVal Tag As String, ByVal tmpl As String) As Task
        MediHomeGateway.Send(cmd, Yoyangno, Chart, "", Jinchal & "|" & Tag & "|" & tmpl)
        Return Task.CompletedTask
    End Function

    ''' <summary> 중간수납 / 퇴원수납 결제 안내 SMS: 결제 링크 인자(JSON), 금액, QR 주소를 받는 사람 번호로 보낸다. </summary>
    Public Sub MHMiddleSunapSMS(ByVal cmd As String, ByVal Chart As String, ByVal Suname As String, ByVal Yoyangno As String,
                                ByVal LinkArgs As String, ByVal SunapGubun As String, ByVal DeptCode As String, ByVal DrName As String,
                                ByVal MisuGigan As String, ByVal SunapKumak As Object, ByVal QRurl As String, ByVal HPnums As String,
                                ByVal snbAuto As Object)
        MediHomeGateway.Send(cmd, Yoyangno, Chart, HPnums,
                             String.Join("|", Suname, SunapGubun, DeptCode, DrName, MisuGigan, SunapKumak, QRurl, snbAuto, LinkArgs))
    End Sub
End Class

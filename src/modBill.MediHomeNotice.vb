' Sends a patient an SMS or KakaoTalk payment notice once a paid amount reaches a configured
' threshold, then records that the notice went out. It also holds two small late-bound UI helpers.
' The send path passes through a chain of gates: amount threshold, the 차세대 flag, a non-empty first
' field of CIcorpName, personal-info or written consent, and the first character of CIsms. Any
' failed gate exits silently. Being Async Sub, medihomeAlim cannot be awaited, so callers return
' before the send and record finish.
Option Strict Off
Option Explicit On
Imports csKioskPrint.modEuc_kr
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json

Partial Module modBill

    Private Async Sub medihomeAlim(Saup As String, Chart As String, Jinchal As String, Kumak As Double, YY As String, snNum As String, Optional snEtc3 As String = "")

        ' Only the first slash-separated field is read, at the non-empty check below, where it
        ' acts as an on/off switch.
        Dim Sms() As String = Split(pelnodexModCommon.modCommon.BaseListR.실손보험청구.CIcorpName, "/")
        Dim strSms As String = ""
        ' For example, Saup "01" gives the tag "01/수납", which both send calls receive.
        Dim strTag = Saup & "/" & "수납"

        ' The fourth slash-separated field holds the threshold: "a/b/c/30000" gives 30000, and
        ' "a/b" falls back to 10000. Val returns 0 for non-numeric text, which lets every amount
        ' pass.
        Dim vData3() As String = Split(pelnodexModCommon.modCommon.BaseListR.실손보험청구.CIport, "/")
        Dim 기준가 As Double
        If vData3.Length > 3 AndAlso vData3(3) IsNot Nothing Then
            기준가 = Val(vData3(3))
        Else
            기준가 = 10000
        End If

        ' With the default threshold, a Kumak of 10000 proceeds and 9999 exits.
        If Kumak >= 기준가 Then
            ' Taken together, the two tests mean the notice is skipped only when the trimmed
            ' snEtc3 equals "1".
            If Trim(snEtc3 & "") = "" Or Trim(snEtc3 & "") <> "1" Then '차세대가 아니면
                If Sms(0) <> "" Then
                    Dim vSMS As String = pelnodexModCommon.modCommon.BaseListR.실손보험청구.CIsms
                    Dim JuminNo As String = pelnodexModCommon.modCommon.wjJuminSeek(Chart, "")
                    ' A successful lookup sends directly; otherwise the written-consent flag below
                    ' decides.
                    If PIInfoSeek3(pelnodexModCommon.modCommon.WKSREC(Saup).Yoyangno, JuminNo) Then

                        ' Only a CIsms starting with "2" or "5" enables sending.
                        If Left(vSMS, 1) = "2" Or Left(vSMS, 1) = "5" Then
                            Try
                                ' An SMSGubun other than 1 or 2 sends nothing and records
                                ' nothing.
                                If pelnodexModCommon.modCommon.BaseListR.실손보험청구.SMSGubun = "1" Then
                                    Await pelnodexModCommon.modCommon.Ref.PelnodexEMRJupsu.MHClientSendSMS("SendSMSData", pelnodexModCommon.modCommon.WKSREC(Saup).Yoyangno, Chart, Jinchal, strTag)

                                ElseIf pelnodexModCommon.modCommon.BaseListR.실손보험청구.SMSGubun = "2" Then
                                    ' The Kakao path passes an extra "7" argument that the SMS
                                    ' path does not.
                                    Await pelnodexModCommon.modCommon.Ref.PelnodexEMRJupsu.MHClientKaKaoSend("SendKakao", pelnodexModCommon.modCommon.WKSREC(Saup).Yoyangno, Chart, Jinchal, strTag, "7")

                                Else
                                    Exit Try
                                End If
                                ' Recorded only after the send returns; a send that throws is
                                ' logged and leaves no record.
                                Call MediHomeSMSSendInsert(Chart, snNum, YY)
                            Catch ex As Exception
                                ' The exception is logged and not rethrown, so it does not escape
                                ' from the Async Sub.
                                pelnodexModCommon.modCommon.ErrLog2("medihomeAlim - " & ex.Message)
                            End Try

                        Else

                            Exit Sub

                        End If

                    Else
                        ' This is the fallback for a failed lookup, with the same channel and
                        ' recording logic as above.
                        If pelnodexModCommon.modCommon.BaseListR.개인정보동의.서면수취 Then
                            If Left(vSMS, 1) = "2" Or Left(vSMS, 1) = "5" Then
                                Try
                                    If pelnodexModCommon.modCommon.BaseListR.실손보험청구.SMSGubun = "1" Then
                                        Await pelnodexModCommon.modCommon.Ref.PelnodexEMRJupsu.MHClientSendSMS("SendSMSData", pelnodexModCommon.modCommon.WKSREC(Saup).Yoyangno, Chart, Jinchal, strTag)

                                    ElseIf pelnodexModCommon.modCommon.BaseListR.실손보험청구.SMSGubun = "2" Then
                                        Await pelnodexModCommon.modCommon.Ref.PelnodexEMRJupsu.MHClientKaKaoSend("SendKakao", pelnodexModCommon.modCommon.WKSREC(Saup).Yoyangno, Chart, Jinchal, strTag, "7")

                                    Else
                                        Exit Try
                                    End If
                                    Call MediHomeSMSSendInsert(Chart, snNum, YY)
                                Catch ex As Exception
                                    pelnodexModCommon.modCommon.ErrLog2("medihomeAlim - " & ex.Message)
                                End Try

                            Else

                                Exit Sub

                            End If

                        Else
                            Exit Sub

                        End If

                    End If

                Else
                    Exit Sub
                End If

            Else
                Exit Sub
            End If

        Else

            Exit Sub

        End If

    End Sub

End Module


Module modShareModule

    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Long
    ''' <summary>
    ''' With wParam -1 (TRUE), EM_FMTLINES makes the edit control insert soft line-break characters
    ''' at its wrap points.
    ''' </summary>
    Public Const EM_FMTLINES As Integer = &HC8

    'MEMO 메모박스 자동개행시키기
    Public Sub textBoxAutoReturn(txtObj As Object)
        ' The control is late-bound, so it must expose Text and Handle; an empty box is skipped.
        If txtObj.Text <> "" Then SendMessage(txtObj.Handle, EM_FMTLINES, -1, 0)
    End Sub

    '한글On
    Public Sub HanOn(Src As Object)
        ' A new COM instance is created by ProgID on each call and released when With ends.
        With CreateObject("prjCommon.clsCommon")
            Call .HanOn(Src)
        End With
    End Sub

End Module

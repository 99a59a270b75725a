' Stand-in for the COM class prjCommon.clsCommon that modShareModule.HanOn makes with CreateObject.
' Mono has no COM: its CreateObject finds this class by its ProgId in the DLLs beside the exe.
Imports System.Runtime.InteropServices

''' <summary> 공용 (CreateObject("prjCommon.clsCommon")) </summary>
<ProgId("prjCommon.clsCommon")>
Public Class clsCommon

    ''' <summary> 한글 입력 상태로 바꾼다. </summary>
    Public Sub HanOn(ByVal Src As Object)
        Src.ImeMode = ImeMode.Hangul
    End Sub
End Class

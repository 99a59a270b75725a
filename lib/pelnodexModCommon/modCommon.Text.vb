Namespace pelnodexModCommon
    Partial Public Module modCommon

        ''' <summary>Length in bytes as the message gateways count it: a Korean (non-ASCII) character is two.</summary>
        Public Function HLen(text As String) As Integer
            Return (text & "").Sum(Function(c) If(AscW(c) > 127, 2, 1))
        End Function

        ''' <summary>A typed code made plain: full-width letters and digits (as a Korean IME types them) made half-width.</summary>
        Public Function NumFormat(code As String) As String
            Return StrConv(code & "", VbStrConv.Narrow)
        End Function

        ''' <summary>The lines of a text box as they stand.</summary>
        Public Function Text_Return(box As TextBoxBase) As String()
            Return box.Lines
        End Function

        Private lastPump As Date
        ''' <summary>Lets the screen handle its clicks while a long fill runs, at most once every ms milliseconds.</summary>
        Public Sub DoEvents(ms As Integer)
            If (Date.Now - lastPump).TotalMilliseconds < ms Then Exit Sub
            Application.DoEvents()
            lastPump = Date.Now
        End Sub

        ''' <summary>The department name of room jinchal on ymd, with its doctor's name and code.</summary>
        Public Function jinchalMyungSeek2(jinchal As String, ymd As String, Optional ByRef drName As String = "", Optional ByRef kind As String = "",
                                          Optional ByRef drCode As String = "", Optional ByRef meonheo As String = "") As String
            Dim kwamok As String = ""
            drName = jinchalMyungSeek(jinchal, ymd, kwamok, kind, meonheo)
            drCode = jinchal
            Return ktMyungSeek("16" & kwamok)
        End Function

    End Module
End Namespace

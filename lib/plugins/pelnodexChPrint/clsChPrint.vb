''' <summary> 처방전 인쇄: 수납 자료(snRecord)의 약 항목을 교부번호별로 낸다. </summary>
Public Class clsChPrint

    ''' <summary>
    ''' The receipt record is turned into text lines first, and the same lines are then drawn either
    ''' to a PNG file or to a printer.
    ''' </summary>
    Public Sub chPrint(ByVal con As Object, ByVal wsRec As Object, ByVal wksRec As Object, ByVal snR As Object, ByVal usrR As Object,
                       ByVal rePrint As Boolean, ByVal Gyobu As Object, ByVal magamGu As Object,
                       Optional ByVal o1 As Object = Nothing, Optional ByVal o2 As Object = Nothing, Optional ByVal o3 As Object = Nothing,
                       Optional ByVal o4 As Object = Nothing, Optional ByVal o5 As Object = Nothing, Optional ByVal o6 As Object = Nothing,
                       Optional ByVal o7 As Object = Nothing, Optional ByVal prtDialog As Boolean = True,
                       Optional ByVal prtImg As Boolean = False, Optional ByVal printerName As String = "")
        ' The hospital record is chosen by the numeric value of snR.Saup, so a non-numeric Saup
        ' selects index 0.
        Dim hos As Object = wksRec(CInt(Val(snR.Saup)))
        Dim lines As New List(Of String)
        lines.Add(hos.SangHo & "  (요양기관기호 " & hos.Yoyangno & ")  " & hos.TelNo)
        ' Gyobu is padded to five digits, so 42 prints as "00042".
        lines.Add("교부번호: " & snR.Ymd & "-" & Format(Val(Gyobu), "00000"))
        lines.Add("환자: " & snR.Chart & " " & snR.Suname)
        lines.Add("")
        If snR.slR IsNot Nothing Then
            ' Items start at index 1 and slot 0 is never read; if UBound is 0, the prescription
            ' has no item lines.
            For i As Integer = 1 To UBound(snR.slR)
                Dim sl As Object = snR.slR(i)
                ' Only items with a non-blank Yakgu are printed.
                If Trim(sl.Yakgu & "") = "" Then Continue For
                lines.Add(sl.ysCode & "  " & sl.ysMyung & "   " & sl.Ilto & " × " & sl.Haesu & " × " & sl.Chongto)
            Next
        End If
        ' One drawing routine serves both outputs so they match; lines are 20 pixels apart from y
        ' 80, so the tenth line (index 9) is drawn at y 260.
        Dim draw = Sub(g As Graphics)
                       Using f As New Font("NanumGothic", 10), fb As New Font("NanumGothic", 16, FontStyle.Bold)
                           g.DrawString("처 방 전", fb, Brushes.Black, 340, 30)
                           For i As Integer = 0 To lines.Count - 1
                               g.DrawString(lines(i), f, Brushes.Black, 40, 80 + i * 20)
                           Next
                       End Using
                   End Sub
        If prtImg Then
            ' The image is 850 by 1100 on a white background and goes to the temp folder as
            ' ch_<chart>_<gyobu>.png; it returns before any printing.
            Using bmp As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                draw(g)
                bmp.Save(IO.Path.Combine(IO.Path.GetTempPath(), "ch_" & snR.Chart & "_" & Gyobu & ".png"), Imaging.ImageFormat.Png)
            End Using
            Return
        End If
        Using doc As New Printing.PrintDocument
            ' A blank printer name leaves the document on the system's default printer.
            If Trim(printerName) <> "" Then doc.PrinterSettings.PrinterName = printerName
            ' The handler never sets HasMorePages, so the document is a single page.
            AddHandler doc.PrintPage, Sub(s, e) draw(e.Graphics)
            doc.Print()
        End Using
    End Sub
End Class

Imports System.Drawing.Printing

Namespace pelnodexModCommon
    ' The printer chosen by name (the receipts' PrintDocument).
    Partial Public Module modCommon
        ''' <summary>The installed printers' names (on Windows read as WMI Win32_Printer objects).</summary>
        Public ReadOnly Property Win32_PrinterObj As String()
            Get
                Return PrinterSettings.InstalledPrinters.Cast(Of String)().ToArray()
            End Get
        End Property

        ''' <summary>
        ''' The installed printer that dev (a printer name or part of it) names; when none does, the
        ''' default printer, with a message when showMsg.
        ''' </summary>
        Public Function Get_PrinterName(dev As String, printers As Object, showMsg As Boolean) As String
            Dim names As List(Of String) = CType(printers, IEnumerable).Cast(Of Object)().Select(Function(p) CStr(p)).ToList()
            Dim hit As String = names.FirstOrDefault(Function(n) String.Equals(n, Trim(dev), StringComparison.OrdinalIgnoreCase))
            If hit Is Nothing Then hit = names.FirstOrDefault(Function(n) n.IndexOf(Trim(dev), StringComparison.OrdinalIgnoreCase) >= 0)
            If hit Is Nothing Then
                hit = New PrinterSettings().PrinterName
                If showMsg Then MsgBox("[" & dev & "] 프린터를 찾을 수 없어 기본 프린터로 출력합니다.", MsgBoxStyle.Information)
            End If
            Return hit
        End Function
    End Module
End Namespace

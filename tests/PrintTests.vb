Imports pelnodexModCommon.modCommon
Imports pelnodexCalculateStructure.clsCalculateStructure

' Receipt printing (modYoungsuPrint.printSet) as its callers reach it, on the machine's printer:
' CUPS with the PDF printer, each job a PDF in ~/PDF read back with pdftotext. The receipt is a
' row of sn2026/st2026 of chart 98200091 (a name of its own per test), deleted afterwards; the
' form letter comes from [영수증] 양식 of clientsetup.ini beside the exe, restored afterwards.
Public Class PrintTests
    Implements IDisposable

    Private ReadOnly suname As String = "T82" & Guid.NewGuid().ToString("N").Substring(0, 6)
    Private ReadOnly snAuto As Double
    Private ReadOnly ini As String, iniText As String
    Private ReadOnly start As Date = Now.AddSeconds(-1)

    Public Sub New()
        LibFixture.Start()
        ini = IO.Path.Combine(BasePath, "clientsetup.ini")
        iniText = If(IO.File.Exists(ini), IO.File.ReadAllText(ini), Nothing)
        TableCreate(myCon, "sunap", WSREC.DBDir, "sn2026", "st2026", "sl2026")
        DpExecute(myCon, "INSERT INTO sn2026 (sn_saup, sn_weibgu, sn_ymd, sn_number, sn_chart, sn_yuhyung, sn_sunapgu, sn_magamgu, sn_jinchal, sn_cash, sn_fymd, sn_lymd," &
                  " sn_wonsunapkumak, sn_chongkumak, sn_chungkumak, sn_boninkumak, sn_chong, sn_suname, sn_kwamok, sn_username, sn_time)" &
                  " VALUES ('01', '2', '20261201', '20261299091', '98200091', '04', '1', '2', '01', 12340, '20261201', '20261201', 12340, 41130, 28790, 12340, 41130, @suname, '내과', 'admin', '09:00:00')",
                  New With {suname}, WSREC.DBDir)
        snAuto = CDbl(Scalar("SELECT MAX(sn_auto) FROM sn2026 WHERE sn_chart = '98200091'", Nothing))
        DpExecute(myCon, "INSERT INTO st2026 (st_snauto, st_ymd, st_sunapgu, st_chongkumak, st_boninkumak, st_chungkumak, st_allchongkumak, st_gchong, st_gchongchung, st_gjin, st_gjinchung, st_bonindex, st_ilsu)" &
                  " VALUES (@snAuto, '20261201', '1', 41130, 12340, 28790, 41130, 12340, 28790, 12340, 28790, 30, 1)", New With {snAuto}, WSREC.DBDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DpExecute(myCon, "DELETE FROM st2026 WHERE st_snauto IN (SELECT sn_auto FROM sn2026 WHERE sn_chart = '98200091')", Nothing, WSREC.DBDir)
        DpExecute(myCon, "DELETE FROM sn2026 WHERE sn_chart = '98200091'", Nothing, WSREC.DBDir)
        If iniText Is Nothing Then IO.File.Delete(ini) Else IO.File.WriteAllText(ini, iniText)
    End Sub

    Private Sub FormLetter(letter As String)
        IO.File.WriteAllText(ini, "[영수증]" & vbCrLf & "양식=" & letter & vbCrLf)
    End Sub

    ' The text of the PDF printed since the test began that holds the patient's name ("" after 30 s).
    Private Function Printed() As String
        Dim dir As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Do While Now < start.AddSeconds(30)
            For Each pdf In New IO.DirectoryInfo(dir).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= start AndAlso x.Length > 0)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim t = p.StandardOutput.ReadToEnd() : p.WaitForExit()
                If t.Contains(suname) Then Return t
            Next
            Threading.Thread.Sleep(500)
        Loop
        Return ""
    End Function

    ' The receipt as the receipt screen hands it to printSet (yongsuPrint), read back as yongsuRePrint reads it.
    Private Function Receipt() As snRecord
        Dim osnR As New snRecord
        Assert.True(modBill.sunapTableRead(snAuto, "20261201", osnR, "", "", "", True, False))
        modBill.baseYongsuTypeSetting(osnR.Weibgu, osnR.Hanbang, osnR.Lymd)
        Return osnR
    End Function

    <Fact>
    Public Sub ReprintFromTheListPrintsTheSavedReceiptOnTheDrawnForm()
        FormLetter("1")
        Assert.True(modBill.yongsuRePrint(snAuto, "20261201"))
        Dim text = Printed()
        Assert.Contains("진료비 계산서", text)
        Assert.Contains("재발행", text)
        Assert.Contains("2026-12-01 ~ 2026-12-01", text)
        Assert.Contains("41,130", text)
        Assert.Contains("12,340", text)
        Assert.Contains("28,790", text)
        Assert.Contains("공급자보관용", text)
    End Sub

    ' The private-insurance claim copy (실손보험, MediHub): the receipt as an image on the printer the
    ' caller names, printed as the original, not as a reprint.
    <Fact>
    Public Sub TheInsuranceClaimCopyGoesToTheNamedPrinterAsTheOriginal()
        FormLetter("1")
        BaseListR.실손보험청구.CIcorpName = "T82보험"
        Try
            Assert.True(modBill.yongsuRePrint(snAuto, "20261201", False, False, True, "PDF"))
        Finally
            BaseListR.실손보험청구.CIcorpName = ""
        End Try
        Dim text = Printed()
        Assert.Contains("진료비 계산서", text)
        Assert.Contains("12,340", text)
        Assert.DoesNotContain("재발행", text)
    End Sub

    <Fact>
    Public Sub AHealthCheckReceiptHasItsOwnHeading()
        FormLetter("L")
        modYoungsuPrint.printSet(Receipt(), 0, 0, 0, 0, False, "", True)
        Dim text = Printed()
        Assert.Contains("건강검진 영수증", text)
        Assert.DoesNotContain("진료비 계산서", text)
        Assert.DoesNotContain("재발행", text)
    End Sub

    ' Forms I, K and M are the data alone, for paper with the form printed on it.
    <Fact>
    Public Sub APrePrintedFormGetsTheDataWithoutTheForm()
        FormLetter("M")
        modYoungsuPrint.printSet(Receipt(), 0, 0, 0, 0, False, "", False)
        Dim text = Printed()
        Assert.Contains("2026-12-01 ~ 2026-12-01", text)
        Assert.Contains("41,130", text)
        Assert.DoesNotContain("진료비 계산서", text)
    End Sub

    ' A 한방 visit printed on its own (yongsuType 2) takes the 한방 form.
    <Fact>
    Public Sub AHanbangVisitPrintsTheHanbangForm()
        FormLetter("1")
        Dim r = Receipt(), hanbangYn = WSREC.HanbangYn
        WSREC.HanbangYn = True
        Try
            r.Hanbang = True
            modBill.baseYongsuTypeSetting(r.Weibgu, r.Hanbang, r.Lymd)
            modYoungsuPrint.printSet(r, 0, 0, 0, 0, False, "", False)
        Finally
            WSREC.HanbangYn = hanbangYn
            modBill.baseYongsuTypeSetting(r.Weibgu, False, r.Lymd)
        End Try
        Dim text = Printed()
        Assert.Contains("한방진료비", text)
        Assert.Contains("41,130", text)
    End Sub

    <Fact>
    Public Sub TheTextReceiptDIsWrittenForTheLinePrinter()
        FormLetter("D")
        Dim file As String = IO.Path.Combine(Environment.CurrentDirectory, "영수증")
        Try
            modYoungsuPrint.printSet(Receipt(), 0, 0, 0, 0, False, "", False)
            Dim text = IO.File.ReadAllText(file)
            Assert.Contains(suname, text)
            Assert.Contains("외래 진료비 계산서영수증", text)
            Assert.Contains("12,340", text)
            Assert.Contains("41,130", text)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class

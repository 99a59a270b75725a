Imports MySql.Data.MySqlClient
Imports priveVik.modBill
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup

''' <summary>
''' The bill as text lines, for the batch-payment screens: BillBatchGaesan calculates a period
''' through the receipt screen's own calculation and returns it as the lines the batch parsers
''' read; saveStart stores a receipt handed over as lines (frmPaymentBatchWork.ReceiptLines) through
''' modBill.saveTable.
''' </summary>
Public Class clsBill

    ''' <summary>The 35 receipt categories of stRecord in the order of the stbatch columns (1 to 35).</summary>
    Private Shared ReadOnly stNames() As String = {"", "jinR", "ib1R", "ib2R", "ibR", "dietR", "toyak1R", "toyak2R", "jusa1R", "jusa2R", "machiR", "susulR",
        "labR", "xrayR", "xraychiryoR", "jaeryoR", "ihakR", "jongR", "bloodR", "ctR", "mriR", "petR", "sonoR", "boR", "certR", "kitaR", "ldrgR",
        "hsisulR", "hmulriR", "hchupyakR", "belowR", "npR", "ldrgchongR", "wdrgR", "drgR", "totalR"}

    ''' <summary>The fields of the receipt line of frmPaymentBatchWork.snMakingLine, in order.</summary>
    Private Shared ReadOnly snNames() As String = Split("jobGubun btnGubun Saup Weibgu Chart Suname Yuhyung Jinchal drgCode bsCode Jongbl Ymd Symd Eymd Ilsu Gonghyu " &
        "sunapGu magamGu Jymd jAuto ChongKumak chungKumak boninKumak bigupKumak wonSunapKumak Cash Card misuKumak MisuSayu dcKumak DcSayu Hbymd hbKumak hbSayu " &
        "Duty gongKumak vatKumak MisuTot CashYongKumak cashYongGubun spinYn sinbunNum notNapbu tongYn TongJangNum TongInname TongInymd TongBank TongAccount " &
        "TongAcctName TongKumak kiCash kiCard kiMisu kiDc kiHb kiCashYong JangKumak DaebulKumak sanghanKumak All100 Chong BChung AChong BChong jiwonKumak " &
        "pregKumak pregBigup drugMargin Schong Username Chamgo cashAuth cardAuth AuthMsg AuthPrint ComputerName rePrint cashYongNum notPayKumak Ending", " ")

    ''' <summary>The header fields of the category-total line of frmPaymentBatchWork.stMakingLine ("-" = a field not read).</summary>
    Private Shared ReadOnly stHeadNames() As String = Split("bonIndex - drugMargin Schong ChongKumak bonKumak chungKumak JangKumak jiwonKumak allKumak bigupKumak " &
        "AllChongKumak AChongKumak BChongKumak bChungKumak pregKumak pregBigup DaebulKumak sangKumak", " ")

    ''' <summary>The fields of an item line (frmPaymentBatchWork.slMakingLine; BillBatchGaesan puts a sequence number in front).</summary>
    Private Shared ReadOnly slNames() As String = Split("ysCode yCode ysMyung Yakgu hCode mCode Gasan ysGu Gu Wecode Ilto Haesu Chongto hToyak Danga Kumak mDanga " &
        "cDanga drugMargin addCode bonKumak chungKumak allKumak selectKumak bigupKumak Fymd Lymd dpGubun dpCode dpYoyangkiho ohCode omCode Saup Hanbang", " ")

    ''' <summary>
    ''' Calculates the inpatient bill of Chart over Fymd..Lymd exactly as the receipt screen's 계산
    ''' does (frmYongsu.yongsuCalculate, both departments joined into Sections(0)) and returns it
    ''' as the three texts that frmPaymentBatchCalculate.BillSummaryParse/.ItemLinesMenus parse: the summary line (28 fields),
    ''' the category totals (a header line and the 35 categories: Bon, Chung, All100, Bigup,
    ''' selectKumak) and the item lines (a sequence number and 34 fields). bonType (a period of
    ''' excluded days) needs nothing else: the summary's bonKumak is already the patient's share.
    ''' </summary>
    Public Function BillBatchGaesan(con As MySqlConnection, wsR As clsVarSetup.wsRecord, wksR() As clsVarSetup.wksRecord,
                                    Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String,
                                    Ymd As String, Fymd As String, Lymd As String,
                                    ByRef snbLine As String, ByRef stbLine As String, ByRef slbLine As String,
                                    usrR As clsVarSetup.userRecord, Optional lblInfo As Object = Nothing, Optional bonType As Boolean = False, Optional appPath As String = "") As Boolean
        Dim b As billRecord
        b.Initialize()
        b.Saup = Saup : b.Weibgu = Weibgu : b.Chart = Chart : b.Yuhyung = Yuhyung : b.Jinchal = Jinchal
        b.Ymd = Ymd : b.Symd = Fymd : b.Eymd = Lymd

        ' The receipt year's tables, as frmYongsu.firstSetting makes them (the calculation numbers the receipt from sn<yyyy>).
        For Each t As String In {"sn", "st", "sl"} : TableExist(con, "sunap", WSREC.DBDir, t & Left(Ymd, 4), True) : Next
        Dim saveType As Integer = modBill.yongsuType
        Dim f As New frmYongsu
        Dim s As snRecord
        Try
            ReDim f.Sections(2)
            f.billR = b
            modBill.yongsuType = 4
            f.yongsuCalculate(YuConv:=True, ySymd:=Fymd, yEymd:=Lymd, lblInfo:=lblInfo)
            s = f.Sections(0)
        Finally
            modBill.yongsuType = saveType
            f.Dispose()
        End Try

        Dim addKumak As Double = 0
        For i As Integer = 1 To UBound(s.slR)
            If Trim(s.slR(i).addCode) = "1" Then addKumak += s.slR(i).Kumak
        Next
        snbLine = Join(New String() {s.Gonghyu, s.Kwamok, s.drgCode, s.Jongbl, s.ChongKumak, s.chungKumak, s.boninKumak, s.bigupKumak, s.JangKumak,
                                     s.jiwonKumak, s.pregKumak, s.pregBigup, s.DaebulKumak, s.sanghanKumak, s.All100, s.Chong, s.BChung, s.AChong, s.BChong,
                                     s.drugMargin, s.Schong, s.Duty, s.Ilsu, s.bBonKumak, addKumak, s.Gongsang, s.vCode, s.notPayKumak}, vbTab)

        With s.Str
            stbLine = Join(New String() {.bonIndex, .Ilsu, .Schong, .ChongKumak, .bonKumak, .chungKumak, .bigupKumak, .JangKumak, .jiwonKumak, .allKumak,
                                         .AllChongKumak, .AChongKumak, .BChongKumak, .bChungKumak, .pregKumak, .pregBigup, .DaebulKumak, .sangKumak, .drugMargin}, vbTab)
        End With
        For i As Integer = 1 To 35
            Dim h As stSubRecord = stSubGet(s.Str, i)
            stbLine &= vbCrLf & h.Bon & vbTab & h.Chung & vbTab & h.All100 & vbTab & h.Bigup & vbTab & h.selectKumak
        Next

        Dim lines As New List(Of String)
        For i As Integer = 1 To UBound(s.slR)
            Dim box As Object = s.slR(i)
            lines.Add(i & vbTab & Join(slNames.Select(Function(n) GetType(slRecord).GetField(n).GetValue(box) & "").ToArray(), vbTab))
        Next
        slbLine = Join(lines.ToArray(), vbCrLf)

        Return s.ChongKumak <> 0
    End Function

    ''' <summary>
    ''' Saves a receipt handed over as lines (frmPaymentBatchWork.ReceiptLines: receipt line, category line,
    ''' item lines) with modBill.saveTable: the cash-receipt, card, bank-transfer and unpaid records
    ''' are set from the receipt's amounts first. snAuto gets the new receipt's sn_auto. notSave
    ''' only numbers the receipt, notPrint marks it not to print.
    ''' </summary>
    Public Function saveStart(con As MySqlConnection, wsR As clsVarSetup.wsRecord, wksR() As clsVarSetup.wksRecord,
                              snLine As String, stLine As String, slLine As String, ByRef snAuto As Double,
                              usrR As clsVarSetup.userRecord, kioskAC As Boolean, appPath As String,
                              notPrevSetting As Boolean, notSave As Boolean, notPrint As Boolean, logIndex As String) As Boolean
        Dim osnR As snRecord
        osnR.Initialize()
        Dim box As ValueType = osnR
        Dim sArr() As String = Split(snLine, vbTab)
        For i As Integer = 0 To Math.Min(UBound(sArr), UBound(snNames))
            fieldSet(box, snNames(i), sArr(i))
        Next
        osnR = CType(box, snRecord)
        osnR.Fymd = osnR.Symd : osnR.Lymd = osnR.Eymd
        osnR.notSave = notSave : osnR.notPrint = notPrint

        ' Category line: the header, then categories 1 to 23, 25 to 35 and 24 last.
        Dim lArr() As String = Split(stLine, vbCrLf)
        box = osnR.Str
        sArr = Split(lArr(0), vbTab)
        For i As Integer = 0 To Math.Min(UBound(sArr), UBound(stHeadNames))
            If stHeadNames(i) <> "-" Then fieldSet(box, stHeadNames(i), sArr(i))
        Next
        osnR.Str = CType(box, stRecord)
        For k As Integer = 1 To Math.Min(UBound(lArr), 35)
            Dim h As stSubRecord
            sArr = Split(lArr(k), vbTab)
            If UBound(sArr) < 3 Then Continue For
            h.Bon = myVal(sArr(0)) : h.Chung = myVal(sArr(1)) : h.All100 = myVal(sArr(2)) : h.Bigup = myVal(sArr(3))
            stSubSet(osnR.Str, If(k <= 23, k, If(k = 35, 24, k + 1)), h)
        Next
        osnR.Str.Ilsu = osnR.Ilsu

        ' Item lines from index 1.
        For Each l As String In Split(slLine, vbCrLf)
            If Trim(l) = "" Then Continue For
            sArr = Split(l, vbTab)
            Dim sl As slRecord
            sl.Initialize()
            box = sl
            For i As Integer = 0 To Math.Min(UBound(sArr), UBound(slNames))
                fieldSet(box, slNames(i), sArr(i))
            Next
            ReDim Preserve osnR.slR(UBound(osnR.slR) + 1)
            osnR.slR(UBound(osnR.slR)) = CType(box, slRecord)
        Next

        If UCase(osnR.tongYn) = "Y" Then
            osnR.Tongjang = osnR.TongJangNum : osnR.bankInDate = osnR.TongInymd : osnR.bankInName = osnR.TongInname
            If tjRecordSetting(osnR) = False Then Return False
            osnR.tjR.inKumak = osnR.TongKumak
        End If
        If osnR.cashAuth > 0 Then cashRecordSetting(osnR)
        If osnR.cardAuth Then cardRecordSetting(osnR)
        If osnR.misuKumak > 0 Then misuRecordSetting(osnR)

        If saveTable(osnR, logIndex, kioskAC, notPrevSetting) = False Then Return False
        snAuto = osnR.Auto
        Return True
    End Function

    ''' <summary>Category i (1 to 35, stbatch order) of an stRecord.</summary>
    Private Shared Function stSubGet(st As stRecord, i As Integer) As stSubRecord
        Return CType(GetType(stRecord).GetField(stNames(i)).GetValue(st), stSubRecord)
    End Function

    Private Shared Sub stSubSet(ByRef st As stRecord, i As Integer, h As stSubRecord)
        Dim box As ValueType = st
        GetType(stRecord).GetField(stNames(i)).SetValue(box, h)
        st = CType(box, stRecord)
    End Sub

    ''' <summary>
    ''' Sets field name of a boxed record from its text: a number, True/"1" for a flag, or the text.
    ''' The box is held As ValueType, as VB copies a boxed structure held As Object on each pass.
    ''' </summary>
    Private Shared Sub fieldSet(box As ValueType, name As String, text As String)
        Dim fi = box.GetType().GetField(name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
        If fi Is Nothing Then Exit Sub
        If fi.FieldType Is GetType(String) Then
            fi.SetValue(box, text)
        ElseIf fi.FieldType Is GetType(Boolean) Then
            fi.SetValue(box, Trim(text) = "1" OrElse UCase(Trim(text)) = "TRUE")
        Else
            fi.SetValue(box, Convert.ChangeType(myVal(text), fi.FieldType))
        End If
    End Sub

End Class

Imports priveVik.modBill
Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon

Partial Public Class frmYongsu

    ''' <summary>The patient share of the slices already calculated, by ceiling period (Startymd).</summary>
    Private limitBonKumak As New Dictionary(Of String, Double)

    ''' <summary>
    ''' Calculates slice CalculateRec.tlR(i) of the bill: the fee calculation over the slice's days,
    ''' the out-of-pocket ceiling when the slice carries one (Sang 1/2), the pregnancy support of a
    ''' medical-aid inpatient when the care system is set, then adds it into Sections(1), or
    ''' Sections(2) for 한방, and its totals into CalculateRec. An Exception slice (days of the
    ''' ceiling period before the bill) only counts toward the ceiling. Returns True when the slice
    ''' had charge lines.
    ''' </summary>
    Private Function sliceCalculate(ByRef CalculateRec As accountReceiptRecord, ByVal i As Integer, ByRef Sections() As snRecord, ByVal jinchal As String,
                                    ByVal lblInfo As Object, ByVal notLimitCheck As Boolean, ByVal hanbang As Boolean, ByVal smartCheck As Boolean, ByVal Ibymd As String,
                                    ByVal yongsuType As Integer, ByVal nhicList As Boolean, ByVal tnonMsgBox As Boolean) As Boolean
        Dim acR As accountCalculateRecord
        Dim tlR As termListRecord = CalculateRec.tlR(i)

        If i = 1 Then limitBonKumak.Clear()
        acR.Initialize()
        acR.clR.Saup = billR.Saup : acR.clR.Weibgu = billR.Weibgu : acR.clR.Chart = billR.Chart : acR.clR.Yuhyung = billR.Yuhyung
        acR.clR.Symd = tlR.Symd : acR.clR.Eymd = tlR.Eymd : acR.clR.Startymd = tlR.Startymd
        acR.itR.Ibymd = Ibymd : acR.Jinchal = jinchal

        If lblInfo IsNot Nothing Then lblInfo.Text = billR.Chart & " " & tlR.Symd & " ~ " & tlR.Eymd : Application.DoEvents()

        If Not accountCalculate(myCon, acR, billR.dataIndex) Then Return False

        Dim prevBon As Double = 0
        limitBonKumak.TryGetValue(tlR.Startymd, prevBon)
        If tlR.Sang > 0 And Not notLimitCheck Then limitKumakCalculate(prevBonKumakSeek(tlR.Startymd, acR.itR.Ibymd), prevBon, 0, acR)
        limitBonKumak(tlR.Startymd) = prevBon + acR.totR.bonKumak
        If tlR.Exception Then Return True

        If Trim(billR.Yuhyung) = "05" And Trim(billR.Weibgu) = "1" And modBill.clsCareObject IsNot Nothing Then
            acR.totR.pregRest = getdmdRest(WKSREC(CInt(Val(billR.Saup))).Yoyangno, acR.wjR.Jumin, acR.wjR.Suname, "", "", "")
            pregKumakCalculate(acR)
        End If

        snRecordSetting(Sections(If(acR.swR.Hanbang, 2, 1)), acR, modBill.jobGubun, hanbang, acR.swR.Hanbang)

        With CalculateRec.totR
            .chongKumak += acR.totR.chongKumak : .bonKumak += acR.totR.bonKumak : .chungKumak += acR.totR.chungKumak
            .jangKumak += acR.totR.jangKumak : .bigupKumak += acR.totR.bigupKumak : .Kumak3 += acR.totR.Kumak3
            .daebulKumak += acR.totR.daebulKumak : .sangKumak += acR.totR.sangKumak : .jiwonKumak += acR.totR.jiwonKumak
            .aChongKumak += acR.totR.aChongKumak : .bChongKumak += acR.totR.bChongKumak : .bChungKumak += acR.totR.bChungKumak
            .drugMargin += acR.totR.drugMargin : .sChong += acR.totR.sChong : .allChongKumak += acR.totR.allChongKumak
            .drgCode = acR.totR.drgCode : .Duty = acR.totR.Duty
        End With
        CalculateRec.jinryoIlsu += acR.jinryoIlsu
        CalculateRec.apiR = acR.apiR

        Return True
    End Function

    ''' <summary>
    ''' The covered patient share (st_boninkumak) of the receipts of insurance type 04 stored in
    ''' the ceiling year before the admission (from Startymd to the day before Ibymd).
    ''' </summary>
    Private Function prevBonKumakSeek(Startymd As String, Ibymd As String) As Double
        Dim yy As String = Mid(Startymd, 1, 4)
        If Not TableExist(myCon, "sunap", WSREC.DBDir, "sn" & yy) Or Not TableExist(myCon, "", WSREC.DBDir, "st" & yy) Then Return 0
        Dim sql As String = "SELECT IFNULL(SUM(st_boninkumak), 0) FROM sn" & yy & " JOIN st" & yy & " ON st_snauto = sn_auto" &
            " WHERE sn_chart = @Chart AND sn_yuhyung = '04' AND sn_fymd >= @Startymd AND sn_lymd < @Ibymd AND sn_sunapgu < '5' AND IFNULL(sn_etc6, '') <> '1'"
        Return DpQuery(Of Double)(myCon, sql, New With {.Chart = billR.Chart, Startymd, Ibymd}, WSREC.DBDir).FirstOrDefault()
    End Function

End Class

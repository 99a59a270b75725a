' Builds and prints patient billing detail statements, keeps per-visit rows in the sd table in
' step with payment status, and opens the account detail viewer. detailPrintReady turns a
' calculated visit (snRecord) into a detailPrintRecord by copying its header fields and hospital
' data. It then fills the item list through detailCodeAdd, which uses detailCodeRecordSetting and
' detailCodeInsert, and derives the remaining totals before a late-bound printer class from
' cspAccountDetail.dll receives the record. Shared module state (myCon, WSREC, WKSREC, BasePath)
' supplies the database connection and site settings to every database and DLL call here.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports pelnodexCalculateStructure.hjStructure
Imports pelnodexCalculateStructure
Imports cspClass
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Imaging
Imports pelnodexVarSetup.modVarSetup
Imports pelnodexModCommon.hjCommonEnum
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.modDbFunction
Imports clsVarSetUp = pelnodexVarSetup.clsVarSetup
Imports clsVarSetupForAgent = pelnodexVarSetup.clsAgentSetup
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Imports System.Data.SqlTypes
Imports ThoughtWorks.QRCode.Codec.QRCodeEncoder

Partial Module modBill
#Region "Enum"
    ''' <summary>
    ''' Holds the keys and flags of one billing visit (business unit, ward/outpatient code, chart,
    ''' type, visit, date range) plus unpaid total and admission/discharge dates.
    ''' </summary>
    Public Structure billRecord
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ymd As String
        Dim Symd As String
        Dim Eymd As String
        Dim Jinch As Boolean
        Dim Sex As String
        Dim Age As String
        Dim Kwamok As String
        Dim kwaMyung As String
        Dim checkNO As String ''' 접수번호
        Dim cashYongGubun As String '''  '3'low
        Dim spinYn As String
        Dim totalMisuKumak As Double

        Dim bohunGubun As String
        Dim dataIndex As String
        Dim coronaIndex As String  '''저장값
        Dim FIbymd As String
        Dim Ibymd As String
        Dim Teymd As String

        Dim itGubun As String  ''1 일반
        Dim Hanbang As Boolean

        ''' <summary>
        ''' Resets every field; dataIndex and coronaIndex restart at "0" rather than an empty
        ''' string, so code reading them as a number gets zero.
        ''' </summary>
        Public Sub Initialize()
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Ymd = ""
            Symd = ""
            Eymd = ""
            Jinch = False
            Sex = ""
            Age = ""
            Kwamok = ""
            kwaMyung = ""
            checkNO = ""
            cashYongGubun = ""
            spinYn = ""
            totalMisuKumak = 0

            bohunGubun = ""
            dataIndex = "0"
            coronaIndex = "0"
            FIbymd = ""
            Ibymd = ""
            Teymd = ""

            itGubun = ""
            Hanbang = False
        End Sub
    End Structure
    ''' <summary>
    ''' Collects the amounts of an earlier payment (cash, card, unpaid, discount, insurer and
    ''' patient shares and so on) together with the closing code of that payment.
    ''' </summary>
    Public Structure prevSunapRecord
        Dim Cash As Double
        Dim CashYongKumak As Double
        Dim Card As Double
        Dim misuKumak As Double
        Dim dcKumak As Double
        Dim hbKumak As Double  '''한방금액
        Dim ChongKumak As Double
        Dim chungKumak As Double
        Dim boninKumak As Double '''.Bohunkum
        Dim bigupKumak As Double '''.Bigup
        Dim JangKumak As Double
        Dim jiwonKumak As Double '''.JiwonKum
        Dim pregKumak As Double '''.StoryKum
        Dim DaebulKumak As Double '''.Daebul
        Dim sanghanKumak As Double  '''상한금
        Dim All100 As Double
        Dim Chong As Double
        Dim BChung As Double '''분담금
        Dim AChong As Double '''계약건수
        Dim BChong As Double '''수술건수
        Dim misuSunap As Double '''미수금액
        Dim hbSunapKumak As Double '''.Sunap
        Dim prevMagamGu As String

        ''' <summary>
        ''' Sets every amount to zero and the closing code to empty, so a reused record carries
        ''' nothing from a previous payment.
        ''' </summary>
        Public Sub Initialize()
            Cash = 0
            CashYongKumak = 0
            Card = 0
            misuKumak = 0
            dcKumak = 0
            hbKumak = 0
            ChongKumak = 0
            chungKumak = 0
            boninKumak = 0
            bigupKumak = 0
            JangKumak = 0
            jiwonKumak = 0
            pregKumak = 0
            DaebulKumak = 0
            sanghanKumak = 0
            All100 = 0
            Chong = 0
            BChung = 0
            AChong = 0
            BChong = 0
            misuSunap = 0
            hbSunapKumak = 0
            prevMagamGu = ""
        End Sub
    End Structure
#End Region

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted MySQL literal through
    ''' MySqlHelper.EscapeString; Nothing becomes an empty string, so the WHERE clause then matches
    ''' only rows holding an empty value.
    ''' </summary>
    Private Function sdSqlValue(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Acts on the sd rows that match all six visit keys, with sd_ymd taken from osnR.Jymd: gubun 0
    ''' marks them paid (sd_sunapchk '1'), 1 marks them unpaid ('0') and 2 deletes them. Any other
    ''' gubun runs no statement.
    ''' </summary>
    Public Sub sdUpdate(ByVal osnR As clsCalculateStructure.snRecord, Optional gubun As Integer = 0)
        Dim qrySt As String
        Select Case gubun
            Case 0
                qrySt = String.Format(" UPDATE sd SET sd_sunapchk = '1'
                     WHERE sd_saup = '{0}' 
                     AND sd_weibgu = '{1}' 
                     AND sd_chart = '{2}'
                     AND sd_yuhyung = '{3}'
                     AND sd_jinchal = '{4}'
                     AND sd_ymd = '{5}' ", sdSqlValue(osnR.Saup), sdSqlValue(osnR.Weibgu), sdSqlValue(osnR.Chart), sdSqlValue(osnR.Yuhyung), sdSqlValue(osnR.Jinchal), sdSqlValue(osnR.Jymd))
                Call My_EXECUTE(myCon, qrySt, WSREC.DBDir)
            Case 1
                qrySt = String.Format(" UPDATE sd SET sd_sunapchk = '0'
                     WHERE sd_saup = '{0}' 
                     AND sd_weibgu = '{1}' 
                     AND sd_chart = '{2}'
                     AND sd_yuhyung = '{3}'
                     AND sd_jinchal = '{4}'
                     AND sd_ymd = '{5}' ", sdSqlValue(osnR.Saup), sdSqlValue(osnR.Weibgu), sdSqlValue(osnR.Chart), sdSqlValue(osnR.Yuhyung), sdSqlValue(osnR.Jinchal), sdSqlValue(osnR.Jymd))
                Call My_EXECUTE(myCon, qrySt, WSREC.DBDir)
            ' Removes the rows outright instead of resetting the flag, for the case flagged when a
            ' receipt date is entered.
            Case 2
                '''접수일 입력때 이건으로 들어오면 삭제
                qrySt = " DELETE FROM sd "
                qrySt = qrySt & " WHERE sd_saup = '" & sdSqlValue(osnR.Saup) & "' "
                qrySt = qrySt & " AND sd_weibgu = '" & sdSqlValue(osnR.Weibgu) & "' "
                qrySt = qrySt & " AND sd_chart = '" & sdSqlValue(osnR.Chart) & "' "
                qrySt = qrySt & " AND sd_yuhyung = '" & sdSqlValue(osnR.Yuhyung) & "' "
                qrySt = qrySt & " AND sd_jinchal = '" & sdSqlValue(osnR.Jinchal) & "' "
                qrySt = qrySt & " AND sd_ymd = '" & sdSqlValue(osnR.Jymd) & "' "
                Call My_EXECUTE(myCon, qrySt, WSREC.DBDir)
        End Select

    End Sub

    Public Class snchkRecord
        Public Property snKumak5 As String
        ''' <summary>
        ''' 진찰료조정 Snchk에 기재하기위함
        ''' </summary>
        Public Property snEtc3 As String
    End Class

    ''' <summary>
    ''' 진료비세부내역서 
    ''' </summary>
    ''' <param name="osnR"></param>
    Public Sub detailPrintReady(ByVal osnR As clsCalculateStructure.snRecord, Optional ByVal prtImg As Boolean = False,
                                Optional ByRef returnStr As String = "", Optional ByVal FILE_NM As String = "")
        Dim dprtRec As clsCalculateStructure.detailPrintRecord

        ' Initialize runs before any field is set, so fields not assigned below keep their reset
        ' values.
        dprtRec = New clsCalculateStructure.detailPrintRecord
        dprtRec.Initialize()
        dprtRec.Saup = Trim(osnR.Saup)
        dprtRec.Weibgu = Trim(osnR.Weibgu)
        dprtRec.Chart = Trim(osnR.Chart)
        dprtRec.Yuhyung = Trim(osnR.Yuhyung)
        dprtRec.Symd = Trim(osnR.Fymd)
        dprtRec.Eymd = Trim(osnR.Lymd)
        dprtRec.Suname = Trim(osnR.Suname)
        dprtRec.Sex = ""
        dprtRec.Jongbl = Trim(osnR.Jongbl)
        dprtRec.Gongsang = Trim(osnR.Gongsang)
        dprtRec.yuhyungMyung = CodeMyungSeek("유형", osnR.Yuhyung, False, "", False)

        ' Hospital name, phone, business number and representative come from the site setup
        ' indexed by the visit's business unit, so Saup must be a valid key of WKSREC.
        dprtRec.hosName = WKSREC(dprtRec.Saup).SangHo   '''의료기관 명칭 
        dprtRec.hosTel = WKSREC(dprtRec.Saup).TelNo     '''의료기관 전화번호 
        dprtRec.hosSaupNO = WKSREC(dprtRec.Saup).SaupNo '''의료기관 사업자번호 
        dprtRec.hosDaepyo = WKSREC(dprtRec.Saup).Daepyo '''의료기관 대표자명 

        dprtRec.barcodeNumber = ""   '''바코드 출력 번호
        dprtRec.barcodeFile = ""
        dprtRec.imgBarcode = Nothing

        ' The guardian on the statement is the patient themselves, with relation "본인".
        dprtRec.guadianName = Trim(osnR.Suname)
        dprtRec.guadianRelation = "본인"
        dprtRec.Pymd = Format(Now, "yyyyMMdd")
        ' Start and end dates are yyyyMMdd text; myVal makes them numbers, and the "0000-00-00"
        ' mask puts dashes between year, month and day, giving "yyyy-MM-dd ~ yyyy-MM-dd".
        dprtRec.pGigan = Format(myVal(dprtRec.Symd), "0000-00-00") & " ~ " & Format(myVal(dprtRec.Eymd), "0000-00-00")

        dprtRec.bsCode = Trim(osnR.bsCode)
        ' Fills dprtRec.dclR with one row per item of osnR.slR and adds each item's amounts into
        ' dprtRec.tstsR, so the item totals exist before the subtraction below.
        detailCodeAdd(dprtRec.dclR, osnR.slR, dprtRec.tstsR)

        ' These totals come from the visit's summary structure; the whole amount includes the
        ' full-cost, non-covered and p-prefixed amounts, and the patient share includes the
        ' support amount.
        dprtRec.dstsR.chongKumak = osnR.Str.ChongKumak + osnR.Str.allKumak + osnR.Str.bigupKumak + osnR.Str.pChongKumak
        dprtRec.dstsR.bonKumak = osnR.Str.bonKumak + osnR.Str.jiwonKumak + osnR.Str.pBonKumak
        dprtRec.dstsR.chungKumak = osnR.Str.chungKumak + osnR.Str.pChungKumak
        dprtRec.dstsR.allKumak = osnR.Str.allKumak
        dprtRec.dstsR.bigupKumak = osnR.Str.bigupKumak

        '''총진행금액  총진료비금액에서 각금액  뺀금액은 건강보험공단부담금액 + 환자부담금액
        dprtRec.rstsR.chongKumak += dprtRec.tstsR.chongKumak - dprtRec.dstsR.chongKumak
        ' Each remainder is the item-list total minus the summary total, e.g. item patient share
        ' 12000 and summary patient share 9000 leave 3000; the whole-amount line just above adds
        ' its difference to the value left by Initialize.
        dprtRec.rstsR.bonKumak = dprtRec.tstsR.bonKumak - dprtRec.dstsR.bonKumak
        dprtRec.rstsR.chungKumak = dprtRec.tstsR.chungKumak - dprtRec.dstsR.chungKumak
        dprtRec.rstsR.allKumak = dprtRec.tstsR.allKumak - dprtRec.dstsR.allKumak
        dprtRec.rstsR.bigupKumak = dprtRec.tstsR.bigupKumak - dprtRec.dstsR.bigupKumak

        ' Treats UBound as the item count, as detailCodeInsert appends after the current upper
        ' bound, and rounds up at 20 rows a page: 45 items give 45 \ 20 = 2 plus 1 for the
        ' remainder 5, so 3 pages; 40 items give exactly 2.
        dprtRec.Pages = UBound(dprtRec.dclR) \ 20  ''/페이지당 20건
        If UBound(dprtRec.dclR) Mod 20 > 0 Then dprtRec.Pages = dprtRec.Pages + 1
        Dim ob As Object
        ' The printer class is loaded by name from the DLL, and Print is bound only at run time,
        ' which Option Strict Off permits; prtImg, returnStr and FILE_NM are handed on to it
        ' unchanged.
        ob = DllRef("cspAccountDetail.dll", "clsAccountDetailPrint", dprtRec, 1, False)
        ob.Print(prtImg, returnStr, FILE_NM)
        ob = Nothing
    End Sub
    ''' <summary>
    ''' Walks oslR from index 1 to its upper bound, so index 0 is never read and an array whose
    ''' upper bound is 0 adds nothing.
    ''' </summary>
    Public Sub detailCodeAdd(ByRef dclR() As clsCalculateStructure.detailCodeListRecord, ByRef oslR() As clsCalculateStructure.slRecord, ByRef tstsR As clsCalculateStructure.snTotalSubRecord)
        Dim ii As Long, nn As Long
        Dim odclR As clsCalculateStructure.detailCodeListRecord

        odclR = New clsCalculateStructure.detailCodeListRecord

        ' The New record made above is replaced on every pass by the one detailCodeRecordSetting
        ' returns.
        nn = UBound(oslR)
        For ii = 1 To nn
            odclR = detailCodeRecordSetting(oslR(ii))
            detailCodeInsert(dclR, odclR)

            ' Running totals are added to whatever tstsR already holds, so the caller must pass a
            ' fresh or zeroed total record.
            tstsR.chongKumak = tstsR.chongKumak + odclR.Kumak
            tstsR.bonKumak = tstsR.bonKumak + odclR.bonKumak
            tstsR.chungKumak = tstsR.chungKumak + odclR.chungKumak
            tstsR.allKumak = tstsR.allKumak + odclR.allKumak
            tstsR.selectKumak = tstsR.selectKumak + odclR.selectKumak
            tstsR.bigupKumak = tstsR.bigupKumak + odclR.bigupKumak
        Next
    End Sub
    ''' <summary>
    ''' Copies one calculated item into a fresh, initialized print row, field by field.
    ''' </summary>
    Private Function detailCodeRecordSetting(ByVal oslR As clsCalculateStructure.slRecord) As clsCalculateStructure.detailCodeListRecord
        Dim odclR As clsCalculateStructure.detailCodeListRecord
        odclR = New clsCalculateStructure.detailCodeListRecord
        odclR.Initialize()
        odclR.ysCode = oslR.ysCode
        odclR.yCode = oslR.yCode
        odclR.ysMyung = oslR.ysMyung
        odclR.Yakgu = oslR.Yakgu
        odclR.hCode = oslR.hCode
        odclR.mCode = oslR.mCode
        odclR.Gasan = oslR.Gasan
        odclR.ysGu = oslR.ysGu
        odclR.Gu = oslR.Gu
        odclR.Wecode = oslR.Wecode
        odclR.Ilto = oslR.Ilto
        odclR.Haesu = oslR.Haesu
        odclR.Chongto = oslR.Chongto
        odclR.hToyak = oslR.hToyak
        odclR.Danga = oslR.Danga
        odclR.Kumak = oslR.Kumak
        odclR.mDanga = oslR.mDanga
        odclR.cDanga = oslR.cDanga
        odclR.drugMargin = oslR.drugMargin
        odclR.addCode = oslR.addCode
        odclR.bonKumak = oslR.bonKumak
        odclR.chungKumak = oslR.chungKumak
        odclR.allKumak = oslR.allKumak
        odclR.selectKumak = oslR.selectKumak
        odclR.bigupKumak = oslR.bigupKumak
        odclR.Fymd = oslR.Fymd
        odclR.Lymd = oslR.Lymd
        odclR.dpGubun = oslR.dpGubun
        odclR.dpCode = oslR.dpCode
        odclR.dpYoyangkiho = oslR.dpYoyangkiho
        odclR.ohCode = oslR.ohCode
        odclR.omCode = oslR.omCode
        odclR.Saup = oslR.Saup
        odclR.Hanbang = oslR.Hanbang
        ' The row's date Ymd comes from the item's start date Symd.
        odclR.Ymd = oslR.Symd

        Return odclR
    End Function
    ''' <summary>
    ''' Appends odclR as a new last element, growing dclR by one with ReDim Preserve on each call;
    ''' dclR must already be an array for UBound to work.
    ''' </summary>
    Public Sub detailCodeInsert(ByRef dclR() As clsCalculateStructure.detailCodeListRecord, ByRef odclR As clsCalculateStructure.detailCodeListRecord)
        Dim ntemp As Integer
        Dim fndGubun As Boolean = False
        ntemp = UBound(dclR)
        ' fndGubun is never set to True, so this branch always runs and identical items become
        ' separate rows rather than being merged.
        If fndGubun = False Then
            ntemp = ntemp + 1
            ReDim Preserve dclR(0 To ntemp)
            dclR(ntemp) = odclR
            If Trim(dclR(ntemp).Fymd) = "" Then dclR(ntemp).Fymd = odclR.Fymd
            If Trim(dclR(ntemp).Lymd) = "" Then dclR(ntemp).Lymd = odclR.Lymd
        End If
    End Sub
    ''' <summary>
    ''' 용수로 기준에 따라 변경 설정일 기준 
    ''' </summary>
    ''' <param name="tyongsuType"></param>
    ''' <param name="Ymd"></param>
    ''' <returns></returns>
    Public Function yongsuTypeCheck(ByVal tyongsuType As Integer, ByVal Ymd As String) As Integer
        ' Only types 3 and 4 can change, and only to 1; every other type comes back as passed in.
        Dim rtn As Integer : rtn = tyongsuType
        Select Case rtn
            Case 3, 4
                ' Both dates go through Val and the "0000-00-00" mask, so text that is not numeric
                ' yields "0000-00-00", fails IsDate and leaves the type unchanged.
                If IsDate(Format(Val(WSREC.accTypeDate), "0000-00-00")) AndAlso
         IsDate(Format(Val(Ymd), "0000-00-00")) Then
                    ' Compares trimmed yyyyMMdd strings, which order like dates when both have
                    ' eight digits: type 3 or 4 with a setup date later than Ymd returns 1.
                    If Trim(WSREC.accTypeDate) > Trim(Ymd) Then
                        tyongsuType = 1
                    End If
                End If
        End Select
        Return tyongsuType
    End Function
    Public Sub accountDetailShow(ByVal tusrR As clsVarSetUp.userRecord, ByVal Saup As String, ByVal Weibgu As String,
                                 ByVal Chart As String, ByVal Yuhyung As String, ByVal Ymd As String,
                                 ByVal Ibymd As String, Optional dataIndex As String = "0",
                                 Optional Symd As String = "", Optional Eymd As String = "")
        Dim AccountDetail As Object = New Object
        Dim mycaseGubun As Boolean = False

        '''지역/장애인내역 '''장애인내역에 보훈금액까지 포함
        If Trim(Weibgu) = "2" AndAlso UCase(WKSREC(Saup).kSetup11) = "Y" Then
            ' The flag is set only for ward code "2" when setup option kSetup11 is "Y" in either
            ' case, and it tells the detail view to include the veteran amount in the disability
            ' breakdown.
            mycaseGubun = True
        End If

        ' The account detail class is created by reflection from the DLL and replaces the
        ' placeholder object made above.
        AccountDetail = DllReflection("cspAccountDetail.dll", "clsAccountDetail")
        ' accountDetailLoad receives the shared connection and setup records along with the visit
        ' keys; Ibymd is passed last here, after Symd and Eymd, unlike in this method's own
        ' parameter list.
        AccountDetail.accountDetailLoad(myCon, WSREC, WKSREC, tusrR,
                           Saup, Weibgu, Chart, Yuhyung, Ymd, BasePath, mycaseGubun, dataIndex, Symd, Eymd, Ibymd)
        AccountDetail = Nothing
    End Sub
End Module

Imports System.Reflection
Imports Dapper
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

''' <summary>
''' 입원환자 일괄수납(배치수납): the records, readers, look-ups and writers that the frmPaymentBatch* screens share.
''' Tables: snbatch (월별 청구), snbatchlist (수납), snbatchmoney (보증금/선납금), stbatch/slbatch (계산내역), snbaseinfo (기본정보).
''' </summary>
Public Module modPaymentBatchWork

#Region "Records"
    Public Class PaymentBatchWork
    End Class

    ''' <summary>snbatch: one bill (월/기간) of an admission.</summary>
    Public Structure snbRecord
        Dim Auto As Double
        ''' <summary>
        ''' Auto 0 marks a bill that has not been saved yet: snbTableAdd inserts it when Auto is 0
        ''' and writes the new key back here, and updates the row with this key otherwise.
        ''' </summary>
        Dim itAuto As Double
        Dim Initial As String       '1 초기미납
        Dim Check As String         '0 미수납, 1 일부수납, 2 완납
        Dim careCheck As String
        Dim Index As String         '1 분할기간, 2 제외일자
        Dim Kind As String          '0 실비, 1 약정
        Dim Calculated As String    '초기미납: 1 계산됨
        Dim Dc As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Suname As String
        Dim Sex As String
        Dim Age As String
        Dim bsCode As String
        Dim Jongbl As String
        Dim Jabo As String
        Dim Gongsang As String
        Dim Gonghyu As String
        Dim Kwamok As String
        Dim drgCode As String
        Dim vCode As String
        Dim Ymd As String           '수납예정일
        Dim Ibymd As String
        Dim Teymd As String
        Dim teTime As String
        Dim Ym As String
        Dim Fymd As String
        Dim Lymd As String
        Dim calDay As String
        Dim snDay As String
        Dim calMethod As String
        Dim notCalculate As String
        Dim addBigup As String
        Dim Duty As String
        Dim Chamgo As String
        Dim baseChamgo As String
        Dim guardianName As String
        Dim guardianTel As String
        Dim guardianName2 As String
        Dim guardianTel2 As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        ''' <summary>
        ''' rsRead skips Boolean fields and snbColumns does not list these two, so Checked and
        ''' reCalculate are never read from or written to snbatch here; they hold screen state only.
        ''' </summary>
        Dim Checked As Boolean
        Dim reCalculate As Boolean
        Dim Ilsu As Double
        Dim chongKumak As Double
        Dim chungKumak As Double
        Dim bonKumak As Double
        Dim bigupKumak As Double
        Dim jangKumak As Double
        Dim jiwonKumak As Double
        Dim pregKumak As Double
        Dim pregBigup As Double
        Dim daebulKumak As Double
        Dim sangKumak As Double
        Dim all100 As Double
        Dim Chong As Double
        Dim bChung As Double
        Dim aChong As Double
        Dim bChong As Double
        Dim drugMargin As Double
        Dim sChong As Double
        Dim bbonKumak As Double
        Dim notPayKumak As Double
        Dim engageKumak As Double
        Dim addKumak As Double
        Dim exceptionKumak As Double
        Dim snKumak As Double
        ''' <summary>
        ''' restKumak is the bill's unpaid balance. snbTableAdd sets it to snKumak for a new bill
        ''' and moves it by the change in snKumak on a recalculation.
        ''' </summary>
        Dim restKumak As Double
        Dim dcKumak As Double
        Dim careKumak As Double
        Dim daiperKumak As Double
        Dim etcKumak As Double
        ''' <summary>
        ''' careTotal is never taken from the caller: snbTableAdd recomputes it as careKumak +
        ''' daiperKumak + etcKumak before each write.
        ''' </summary>
        Dim careTotal As Double
        Dim careRest As Double
        Dim daiperRest As Double
        Dim etcRest As Double
        Dim dcCareKumak As Double
        Dim dcDaiperKumak As Double
        Dim dcEtcKumak As Double
        Dim dcPer As Double
        Dim dcBigupPer As Double
        Dim dcCarePer As Double
        Dim dcDaiperPer As Double
        Dim dcEtcPer As Double
        Dim baseEngageKumak As Double
        Dim baseEngageDayKumak As Double
        Dim baseCareKumak As Double
        Dim baseCareDayKumak As Double
        Dim baseDaiperKumak As Double
        Dim baseDaiperDayKumak As Double
        Dim baseEtcKumak As Double
        Dim baseEtcDayKumak As Double

        ''' <summary>
        ''' The init argument is not read. A VB structure cannot declare a parameterless Sub New, so
        ''' New snbRecord(True) is how callers get Initial, Check, careCheck, Index, Calculated and
        ''' Dc set to "0" and the other strings set to "" instead of Nothing.
        ''' </summary>
        Public Sub New(init As Boolean)
            Initial = "0" : Check = "0" : careCheck = "0" : Index = "0" : Kind = "" : Calculated = "0" : Dc = "0"
            Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Jinchal = "" : Suname = "" : Sex = "" : Age = ""
            bsCode = "" : Jongbl = "" : Jabo = "" : Gongsang = "" : Gonghyu = "" : Kwamok = "" : drgCode = "" : vCode = ""
            Ymd = "" : Ibymd = "" : Teymd = "" : teTime = "" : Ym = "" : Fymd = "" : Lymd = "" : calDay = "" : snDay = ""
            calMethod = "" : notCalculate = "" : addBigup = "" : Duty = "" : Chamgo = "" : baseChamgo = ""
            guardianName = "" : guardianTel = "" : guardianName2 = "" : guardianTel2 = ""
            Etc1 = "" : Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = ""
        End Sub
    End Structure

    ''' <summary>snbatchlist: one payment against a bill (section 0 진료비, 1 케어).</summary>
    Public Structure snblRecord
        Dim Auto As Double
        Dim snbAuto As Double
        Dim snAuto As Double
        Dim Section As String
        Dim Seq As Integer
        Dim Snymd As String
        Dim Check As String
        Dim careCheck As String
        Dim Sunapgu As String
        Dim Tongyn As String
        Dim inUser As String
        Dim cashKumak As Double
        Dim cashYongKumak As Double
        Dim cardKumak As Double
        Dim dcKumak As Double
        Dim misuKumak As Double
        Dim restKumak As Double
        Dim sdcKumak As Double
        Dim depositKumak As Double
        Dim depositRest As Double
        Dim careKumak As Double
        Dim daiperKumak As Double
        Dim etcKumak As Double
        Dim careTotal As Double
        Dim careRest As Double
        Dim daiperRest As Double
        Dim etcRest As Double
        Dim careCashKumak As Double
        Dim careCardKumak As Double
        Dim careDcKumak As Double
        Dim careSDcKumak As Double
        Dim daiperCashKumak As Double
        Dim daiperCardKumak As Double
        Dim daiperDcKumak As Double
        Dim daiperSDcKumak As Double
        Dim etcCashKumak As Double
        Dim etcCardKumak As Double
        Dim etcDcKumak As Double
        Dim etcSDcKumak As Double
        Dim prevCashKumak As Double     'not stored: the bill's payments before this one
        Dim prevCashYongKumak As Double
        Dim prevCardKumak As Double
        Dim prevDcKumak As Double

        ''' <summary>
        ''' Only the string fields are given "" here. Seq, the keys and all amounts keep the
        ''' structure default of zero until rsRead or the caller fills them.
        ''' </summary>
        Public Sub New(init As Boolean)
            Section = "" : Snymd = "" : Check = "" : careCheck = "" : Sunapgu = "" : Tongyn = "" : inUser = ""
        End Sub
    End Structure

    ''' <summary>slbatch: one item line of a bill.</summary>
    Public Structure slbRecord
        Dim snbAuto As Double
        Dim Seq As Integer
        Dim ysCode As String
        Dim yCode As String
        Dim ysMyung As String
        Dim Yakgu As String
        Dim hCode As String
        Dim mCode As String
        Dim Gasan As String
        Dim ysGu As String
        Dim Gu As String
        Dim Wecode As String
        Dim Ilto As Double
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim hToyak As Double
        Dim Danga As Double
        Dim Kumak As Double
        Dim mDanga As Double
        Dim cDanga As Double
        Dim drugMargin As Double
        Dim addCode As String
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim allKumak As Double
        Dim selectKumak As Double
        Dim bigupKumak As Double
        Dim Fymd As String
        Dim Lymd As String
        Dim dpGubun As String
        Dim dpCode As String
        Dim dpYoyangkiho As String
        Dim ohCode As String
        Dim omCode As String
        Dim Saup As String
        Dim Hanbang As String

        Public Sub New(init As Boolean)
            ysCode = "" : yCode = "" : ysMyung = "" : Yakgu = "" : hCode = "" : mCode = "" : Gasan = "" : ysGu = "" : Gu = "" : Wecode = ""
            addCode = "" : Fymd = "" : Lymd = "" : dpGubun = "" : dpCode = "" : dpYoyangkiho = "" : ohCode = "" : omCode = "" : Saup = "" : Hanbang = ""
        End Sub
    End Structure

    ''' <summary>stbatch: a bill's totals, by 35 항목 (hkR(1..35)) and in all.</summary>
    Public Structure stbRecord
        Dim snbAuto As Double
        Dim bonIndex As String
        Dim Ilsu As Double
        Dim sChong As Double
        Dim chongKumak As Double
        Dim bonKumak As Double
        Dim chungKumak As Double
        Dim bigupKumak As Double
        Dim jangKumak As Double
        Dim jiwonKumak As Double
        Dim allKumak As Double
        Dim allChongKumak As Double
        Dim aChongKumak As Double
        Dim bChongKumak As Double
        Dim bChungKumak As Double
        Dim pregKumak As Double
        Dim pregBigup As Double
        Dim daebulKumak As Double
        Dim sangKumak As Double
        Dim drugMargin As Double
        Dim hkR() As pelnodexCalculateStructure.clsCalculateStructure.stSubRecord

        Public Sub New(init As Boolean)
            bonIndex = ""
            ' ReDim hkR(35) creates 36 elements. Index 0 is left unused, so hkR(1..35) line up
            ' with stbGroups(0..34) in stbReadFromRs.
            ReDim hkR(35)
        End Sub
    End Structure

    ''' <summary>snbatchmoney: 보증금/선납금 (section 0) and their uses and refunds (section 1).</summary>
    Public Structure snbmRecord
        Dim Auto As Double
        Dim Section As String
        Dim Kind As String          '0 보증금, 1 선납금, 3 환불
        Dim itAuto As Double
        Dim Chart As String
        ''' <summary>
        ''' For a section "1" row (a use or a refund), snbmAuto holds the snbm_auto of the section
        ''' "0" deposit it draws on. depositRestSeek uses this link to find the Kind of a use.
        ''' </summary>
        Dim snbmAuto As Double
        Dim Seq As Integer
        Dim snblAuto As Double
        Dim Ymd As String
        Dim Check As String
        Dim depositKumak As Double
        Dim depositRest As Double
        Dim Name As String
        Dim Dc As String
        Dim inUser As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Sunapgu As String

        Public Sub New(init As Boolean)
            ' Check and Dc start at "0", so a new row that is saved without setting them is
            ' neither fully used nor cancelled.
            Section = "" : Kind = "" : Chart = "" : Ymd = "" : Check = "0" : Name = "" : Dc = "0" : inUser = ""
            Saup = "" : Weibgu = "" : Yuhyung = "" : Jinchal = "" : Sunapgu = ""
        End Sub
    End Structure

    ''' <summary>snbaseinfo (환자별 기본정보) with the admission (it/ich) and the period being billed.</summary>
    Public Structure snBaseInfoRecord
        Dim itAuto As Double
        Dim Chart As String
        Dim Ibymd As String
        Dim Ymd As String
        Dim lastYmd As String
        Dim Kind As String
        Dim engageKumak As Double
        Dim engageDayKumak As Double
        Dim calMethod As String
        Dim calDay As String
        Dim snDay As String
        Dim notCalculate As String
        Dim addBigup As String
        Dim careKumak As Double
        Dim careDayKumak As Double
        Dim daiperKumak As Double
        Dim daiperDayKumak As Double
        Dim etcKumak As Double
        Dim etcDayKumak As Double
        Dim guardianName As String
        Dim guardianTel As String
        Dim guardianName2 As String
        Dim guardianTel2 As String
        Dim dcPer As Double
        Dim dcBigupPer As Double
        Dim dcCarePer As Double
        Dim dcDaiperPer As Double
        Dim dcEtcPer As Double
        Dim Chamgo As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Yuhyung As String
        Dim Jongbl As String
        ''' <summary>
        ''' ibwonYuhyungSeek reads Jabo as well as writing it. A non-blank Jabo on entry restricts
        ''' the ich lookup to that exact ch_jabo, and a blank one restricts it to ch_jabo &lt; '1'.
        ''' </summary>
        Dim Jabo As String
        Dim Jinchal As String
        Dim Gongsang As String
        Dim Suname As String
        Dim Sex As String
        Dim Age As String
        Dim bsCode As String
        Dim Jumin As String
        Dim Teymd As String
        Dim teTime As String
        ''' <summary>
        ''' Symd and Eymd bound the period being billed. ibwonYuhyungSeek looks for a qualification
        ''' that overlaps Symd..Eymd, not one in force on a single day.
        ''' </summary>
        Dim Symd As String
        Dim Eymd As String
        Dim Snymd As String
        Dim Ym As String

        Public Sub New(init As Boolean)
            Chart = "" : Ibymd = "" : Ymd = "" : lastYmd = "" : Kind = "" : calMethod = "" : calDay = "" : snDay = "" : notCalculate = "" : addBigup = ""
            guardianName = "" : guardianTel = "" : guardianName2 = "" : guardianTel2 = "" : Chamgo = ""
            Etc1 = "" : Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = ""
            Saup = "" : Weibgu = "" : Yuhyung = "" : Jongbl = "" : Jabo = "" : Jinchal = "" : Gongsang = "" : Suname = "" : Sex = "" : Age = ""
            bsCode = "" : Jumin = "" : Teymd = "" : teTime = "" : Symd = "" : Eymd = "" : Snymd = "" : Ym = ""
        End Sub
    End Structure
#End Region

#Region "Readers"
    ' The field names are the column names without their prefix (snbR.careRest <-> snb_carerest), so a reader
    ' fills each field from prefix & name where the row holds that column (callers also pass partial SELECTs and joins).
    Private Function rsRead(Of T As Structure)(r As T, dr As DataRow, prefix As String) As T
        Dim o As ValueType = r  ' As Object, VB would hand SetValue a copy of the box
        ' Each public field is tried against the prefix plus its lowercased name, so snb_ +
        ' careRest gives snb_carerest. A field with no such column keeps the value from New(True).
        For Each f As FieldInfo In GetType(T).GetFields()
            Dim col As String = prefix & f.Name.ToLower
            If Not dr.Table.Columns.Contains(col) Then Continue For
            If f.FieldType Is GetType(String) Then
                ' Concatenating with "" turns DBNull into "" before the Trim, so a null text
                ' column reads as an empty string.
                f.SetValue(o, Trim(dr(col) & ""))
            ElseIf Not f.FieldType.IsArray And f.FieldType IsNot GetType(Boolean) Then
                ' Val reads the leading number, and a null or blank cell gives 0. ChangeType then
                ' fits the Double to the field's type, so Val's 3.0 becomes 3 for the Integer Seq.
                ' Array fields such as stbRecord.hkR and Boolean fields are left untouched.
                f.SetValue(o, Convert.ChangeType(Val(dr(col) & ""), f.FieldType))
            End If
        Next
        ' Unboxing copies the modified box into the returned value. The r passed in is not
        ' changed, so callers must use the return value.
        Return DirectCast(o, T)
    End Function

    Public Function snbReadFromRs(dr As DataRow) As snbRecord
        Dim snbR As snbRecord = rsRead(New snbRecord(True), dr, "snb_")
        ' A blank snb_index is normalised to "0", the same default New(True) gives, so comparisons
        ' on Index see one value for "not split".
        If snbR.Index = "" Then snbR.Index = "0"
        ' 초기미납은 계산하면 진료비 내역(총액)이 채워진다.
        snbR.Calculated = If(snbR.chongKumak <> 0 Or snbR.sChong <> 0, "1", "0")
        Return snbR
    End Function

    ''' <summary>Reads a live (not cancelled) bill; False when it is gone, e.g. after a recalculation.</summary>
    Public Function snbReadFromAuto(ByRef snbR As snbRecord, snbAuto As Double) As Boolean
        ' snbTableRemove's cancel sets snb_dc to '1', so a cancelled bill gives False and the
        ' caller's snbR is left exactly as passed.
        Dim dt As DataTable = pbTable(" SELECT * FROM snbatch WHERE snb_auto = @snbAuto AND snb_dc <> '1' ", New With {snbAuto})
        If dt.Rows.Count = 0 Then Return False
        snbR = snbReadFromRs(dt.Rows(0))
        Return True
    End Function

    Public Function snblReadFromDR(dr As DataRow) As snblRecord
        Return rsRead(New snblRecord(True), dr, "snbl_")
    End Function

    Public Function slbReadFromRs(dr As DataRow) As slbRecord
        Return rsRead(New slbRecord(True), dr, "slb_")
    End Function

    ' stbatch column groups of hkR(1..35): stb_g?, stb_g?chung, stb_g?all, stb_b?, stb_s_? = Bon, Chung, All100, Bigup, selectKumak.
    Private ReadOnly stbGroups() As String = Split("jin ib1 ib2 ib diet toyak1 toyak2 jusa1 jusa2 machi susul lab xray xraychiryo jaeryo ihak jong blood ct mri pet sono bo _cert kita ldrg hansisul hanmulri hanchupyak below np ldrgchong wdrg drg chong")

    Public Function stbReadFromRs(dr As DataRow) As stbRecord
        Dim stbR As stbRecord = rsRead(New stbRecord(True), dr, "stb_")
        ' hkR(i) takes the group stbGroups(i - 1). At i = 1 the group is jin, read from stb_gjin,
        ' stb_gjinchung, stb_gjinall, stb_bjin and stb_s_jin. At i = 24 it is _cert, read from
        ' stb_g_cert, stb_g_certchung, stb_g_certall, stb_b_cert and stb_s_cert.
        For i As Integer = 1 To 35
            Dim g As String = stbGroups(i - 1)
            ' These lookups do not check Columns.Contains the way rsRead does. A DataRow indexed
            ' by a missing column name throws, so the row must carry all 175 group columns (35 ×
            ' 5).
            stbR.hkR(i).Bon = Val(dr("stb_g" & g) & "")
            stbR.hkR(i).Chung = Val(dr("stb_g" & g & "chung") & "")
            stbR.hkR(i).All100 = Val(dr("stb_g" & g & "all") & "")
            stbR.hkR(i).Bigup = Val(dr("stb_b" & g) & "")
            ' Only the selectKumak column drops the leading underscore: "_cert" gives stb_s_cert,
            ' while the other four columns keep it (stb_g_cert, stb_b_cert).
            stbR.hkR(i).selectKumak = Val(dr("stb_s_" & g.TrimStart("_"c)) & "")
        Next
        Return stbR
    End Function

    Public Function stbReadFromAuto(ByRef stbR As stbRecord, snbAuto As Double) As Boolean
        ' There is no ORDER BY. If several stbatch rows share one snbAuto, the first row the
        ' server returns is the one read.
        Dim dt As DataTable = pbTable(" SELECT * FROM stbatch WHERE stb_snbauto = @snbAuto ", New With {snbAuto})
        If dt.Rows.Count = 0 Then Return False
        stbR = stbReadFromRs(dt.Rows(0))
        Return True
    End Function

    Public Function snbmReadFromRs(dr As DataRow) As snbmRecord
        Return rsRead(New snbmRecord(True), dr, "snbm_")
    End Function

    Public Function baseInfoReadFromDR(dr As DataRow) As snBaseInfoRecord
        ' The sinfo_ prefix means rsRead ignores the joined it_ columns. baseInfoReadFromChart
        ' copies those fields by hand after this call.
        Return rsRead(New snBaseInfoRecord(True), dr, "sinfo_")
    End Function

    ''' <summary>The 기본정보 of the admission in force on Ymd, with the patient's name, room and discharge from it.</summary>
    Public Function baseInfoReadFromChart(itAuto As Double, Chart As String, Ibymd As String, Ymd As String, ByRef sinfoR As snBaseInfoRecord) As Boolean
        Dim sql As String = ""
        sql &= " SELECT * FROM snbaseinfo LEFT JOIN it ON it_auto = sinfo_itauto "
        sql &= " WHERE sinfo_itauto = @itAuto AND sinfo_chart = @Chart AND sinfo_ibymd = @Ibymd "
        sql &= " AND sinfo_ymd <= @Ymd AND sinfo_lastymd >= @Ymd "
        ' The rows must cover Ymd (sinfo_ymd <= Ymd <= sinfo_lastymd). When several overlap, the
        ' one that starts latest wins.
        sql &= " ORDER BY sinfo_ymd DESC LIMIT 1 "
        Dim dt As DataTable = pbTable(sql, New With {itAuto, Chart, Ibymd, Ymd})
        If dt.Rows.Count = 0 Then Return False
        Dim row As DataRow = dt.Rows(0)
        sinfoR = baseInfoReadFromDR(row)
        ' The join is a LEFT JOIN, so a missing it row leaves these it_ columns null. They then
        ' read as "" through the & "" guard.
        sinfoR.Suname = Trim(row("it_suname") & "")
        sinfoR.Sex = Trim(row("it_sex") & "")
        sinfoR.bsCode = Trim(row("it_bscode") & "")
        sinfoR.Teymd = Trim(row("it_teymd") & "")
        sinfoR.teTime = Trim(row("it_tetime") & "")
        sinfoR.Gongsang = Trim(row("it_gongsang") & "")
        ' The first three characters of AgeCalculate's result, for Ymd against the birthday, are
        ' read as a number and stored in the String field Age.
        sinfoR.Age = Val(Strings.Left(AgeCalculate(Ymd, Trim(row("it_birthday") & "")), 3))
        Return True
    End Function
#End Region

#Region "Look-ups"
    ' A SELECT with @name parameters from prm, in WSREC.DBDir, as a DataTable for the readers above.
    Private Function pbTable(sql As String, prm As Object) As DataTable
        ' Every look-up and reader goes through here on the shared myCon. The connection is opened
        ' on demand and left open for the next call.
        If myCon.State <> ConnectionState.Open Then myCon.Open()
        ' The database is switched only when its name differs, ignoring case, so repeated calls
        ' against WSREC.DBDir do not issue ChangeDatabase each time.
        If Not String.Equals(myCon.Database, WSREC.DBDir, StringComparison.OrdinalIgnoreCase) Then myCon.ChangeDatabase(WSREC.DBDir)
        Dim dt As New DataTable
        ' Dapper binds each property of the anonymous prm object to the @name of the same name.
        ' This is why callers build New With {snbAuto} and similar to match @snbAuto.
        Using rd As IDataReader = myCon.ExecuteReader(sql, prm)
            dt.Load(rd)
        End Using
        Return dt
    End Function

    ''' <summary>Numeric value of a cell or text such as "1,234,567" or "-5,000"; blank or not numeric gives 0.</summary>
    Public Function tVal(value As Object) As Double
        ' The commas are removed before Val because Val stops at the first character it cannot
        ' read. "1,234,567" gives 1234567 and "-5,000" gives -5000, while "abc" or a null gives 0.
        Return Val(Replace(Trim(value & ""), ",", ""))
    End Function

    ''' <summary>병동/병실/병상: "WWWRRRRBB" is shown as "WWW/RRRR/BB".</summary>
    Public Function BscodeStr(bsCode As String) As String
        If Trim(bsCode) = "" Then Return ""
        ' The code is split by position: "101020301" becomes "101/0203/01". Anything past the
        ' seventh character goes to the last part, and a code shorter than nine characters gives
        ' short or empty parts.
        Return Trim(Strings.Left(bsCode, 3)) & "/" & Trim(Mid(bsCode, 4, 4)) & "/" & Trim(Mid(bsCode, 8))
    End Function

    Public Function baseKindNameSeek(Kind As String) As String
        Select Case Trim(Kind)
            ' Only "0" and "1" have names. Any other code, including blank, falls through to "".
            Case "0" : Return "실비"
            Case "1" : Return "약정"
        End Select
        Return ""
    End Function

    Public Function baseMethodNameSeek(calMethod As String) As String
        Select Case Trim(calMethod)
            Case "0" : Return "입원일자"
            Case "1" : Return "월말기준"
            Case "2" : Return "특정일자"
        End Select
        Return ""
    End Function

    ''' <summary>항 name: kt_code hCode & "00".</summary>
    Public Function hCodeNameSeek(hCode As String) As String
        ' The 항 code is padded with "00" to form the kt key, so hCode "03" looks up kt_code
        ' "0300". An unknown code gives "".
        Dim dt As DataTable = pbTable(" SELECT kt_myung FROM kt WHERE kt_code = @code ", New With {.code = Trim(hCode) & "00"})
        If dt.Rows.Count = 0 Then Return ""
        Return Trim(dt.Rows(0)("kt_myung") & "")
    End Function

    ''' <summary>
    ''' 진료비 미납금액 of a chart; careRest gets the 케어 미납 (간병비+기저귀+기타), daiperRest and etcRest its parts.
    ''' mode 0/2: bills due before the year Ymd ("" = all bills); mode 1/3: bills due by the date Ymd (3: of the admission Ibymd).
    ''' asOf: the balance as it stood on Ymd, so payments made after Ymd are added back.
    ''' </summary>
    Public Function restKumakSeek(Chart As String, ByRef careRest As Double, Ymd As String, mode As Integer, asOf As Boolean,
                                  ByRef daiperRest As Double, ByRef etcRest As Double, Optional Ibymd As String = "") As Double
        Dim sWhere As String = " WHERE snb_chart = @Chart AND snb_dc <> '1' "
        ' The Ibymd filter is added whenever Ibymd is non-blank, whatever the mode, so passing it
        ' narrows modes 0 to 2 to one admission as well.
        If Trim(Ibymd) <> "" Then sWhere &= " AND snb_ibymd = @Ibymd "
        Select Case mode
            Case 1, 3
                sWhere &= " AND snb_ymd <= @Ymd "
            Case Else
                ' For modes 0 and 2, Ymd holds a year and is compared with that year's first day,
                ' so only bills due in earlier years count. A blank Ymd adds no date limit.
                If Trim(Ymd) <> "" Then sWhere &= " AND snb_ymd < CONCAT(@Ymd, '0101') "
        End Select
        Dim prm = New With {Chart, Ymd, Ibymd}

        Dim sql As String = ""
        sql &= " SELECT IFNULL(SUM(snb_restkumak), 0) AS rest, IFNULL(SUM(snb_carerest), 0) AS care, "
        sql &= " IFNULL(SUM(snb_daiperrest), 0) AS daiper, IFNULL(SUM(snb_etcrest), 0) AS etc FROM snbatch " & sWhere
        ' SUM wrapped in IFNULL always returns exactly one row, even when no bill matches, so
        ' Rows(0) is safe and empty input gives 0 in every total.
        Dim r As DataRow = pbTable(sql, prm).Rows(0)
        Dim rest As Double = Val(r("rest") & "")
        Dim care As Double = Val(r("care") & "")
        daiperRest = Val(r("daiper") & "")
        etcRest = Val(r("etc") & "")

        ' Going back to a past balance only makes sense for a cut-off date, so asOf is applied
        ' only for modes 1 and 3 with a non-blank Ymd. Otherwise the current stored balances are
        ' returned.
        If asOf And Trim(Ymd) <> "" And (mode = 1 Or mode = 3) Then
            sql = ""
            sql &= " SELECT IFNULL(SUM(snbl_cashkumak + snbl_cashyongkumak + snbl_cardkumak + snbl_dckumak), 0) AS rest, "
            sql &= " IFNULL(SUM(snbl_carecashkumak + snbl_carecardkumak + snbl_caredckumak), 0) AS care, "
            sql &= " IFNULL(SUM(snbl_daipercashkumak + snbl_daipercardkumak + snbl_daiperdckumak), 0) AS daiper, "
            sql &= " IFNULL(SUM(snbl_etccashkumak + snbl_etccardkumak + snbl_etcdckumak), 0) AS etc "
            sql &= " FROM snbatchlist INNER JOIN snbatch ON snb_auto = snbl_snbauto " & sWhere
            ' The same bill filter (sWhere) is reused through the join, and only live payments
            ' dated after Ymd are added back. This undoes what was paid after the cut-off date.
            sql &= " AND snbl_dc <> '1' AND snbl_snymd > @Ymd "
            r = pbTable(sql, prm).Rows(0)
            rest += Val(r("rest") & "")
            care += Val(r("care") & "")
            daiperRest += Val(r("daiper") & "")
            etcRest += Val(r("etc") & "")
        End If

        ' careRest is the sum of the three care parts. For example, care 10000, daiper 2000 and
        ' etc 500 give careRest 12500. The return value carries only the 진료비 balance.
        careRest = care + daiperRest + etcRest
        Return rest
    End Function

    ''' <summary>
    ''' 남은 보증금 (Kind "0") or 선납금 (Kind "1") of a chart (and admission itAuto when not 0).
    ''' asOf: the balance on Ymd, that is money paid in by Ymd less what was used or refunded by Ymd.
    ''' </summary>
    Public Function depositRestSeek(Kind As String, Chart As String, Optional itAuto As Double = 0, Optional Ymd As String = "", Optional asOf As Boolean = False) As Double
        Dim sql As String = ""
        If asOf Then
            ' With asOf set, deposits (section "0") count as plus and uses or refunds (section
            ' "1") count as minus, up to Ymd. For example, 500000 paid in and 200000 used by Ymd
            ' give 300000.
            sql &= " SELECT IFNULL(SUM(IF(snbm_section = '0', snbm_depositkumak, -snbm_depositkumak)), 0) FROM snbatchmoney "
            sql &= " WHERE snbm_chart = @Chart AND snbm_dc <> '1' AND snbm_ymd <= @Ymd "
            sql &= " AND ( ( snbm_section = '0' AND snbm_kind = @Kind ) "
            ' A section "1" row carries no deposit Kind of its own that is used here, so it is
            ' matched through snbm_snbmauto to a section "0" row of the requested Kind.
            sql &= " OR ( snbm_section = '1' AND snbm_snbmauto IN ( SELECT b.snbm_auto FROM snbatchmoney b WHERE b.snbm_section = '0' AND b.snbm_kind = @Kind ) ) ) "
        Else
            ' Without asOf, the stored snbm_depositrest of each live deposit is summed. Rows with
            ' check '2' are left out.
            sql &= " SELECT IFNULL(SUM(snbm_depositrest), 0) FROM snbatchmoney "
            sql &= " WHERE snbm_section = '0' AND snbm_kind = @Kind AND snbm_chart = @Chart "
            sql &= " AND snbm_check <> '2' AND snbm_dc <> '1' "
        End If
        ' The admission filter is appended last, so it narrows both branches. Both end in a
        ' complete condition, so the appended AND joins cleanly.
        If itAuto <> 0 Then sql &= " AND snbm_itauto = @itAuto "
        Return Val(pbTable(sql, New With {Kind, Chart, itAuto, Ymd}).Rows(0)(0) & "")
    End Function

    ''' <summary>Patient (wj) by chart, with the age on Ymd; False when the chart is unknown.</summary>
    Public Function injukSeek(Chart As String, Ymd As String, ByRef Suname As String, ByRef Sex As String, ByRef Age As String) As Boolean
        ' When the chart is unknown, the function returns False and the ByRef Suname, Sex and Age
        ' keep what the caller passed.
        Dim dt As DataTable = pbTable(" SELECT wj_suname, wj_sex, wj_birthday FROM wj WHERE wj_chart = @Chart ", New With {Chart})
        If dt.Rows.Count = 0 Then Return False
        Suname = Trim(dt.Rows(0)("wj_suname") & "")
        Sex = Trim(dt.Rows(0)("wj_sex") & "")
        Age = Val(Strings.Left(AgeCalculate(Ymd, Trim(dt.Rows(0)("wj_birthday") & "")), 3))
        Return True
    End Function

    ''' <summary>The admission and its 자격 (ich, 주자격) in force on Ymd; False when there is none.</summary>
    Public Function ibwonSeek(itAuto As Double, Chart As String, Ibymd As String, Ymd As String,
                              ByRef Saup As String, ByRef Weibgu As String, ByRef Yuhyung As String, ByRef Jongbl As String) As Boolean
        Dim sql As String = ""
        sql &= " SELECT ch_saup, ch_yuhyung, ch_etc2 FROM it, ich "
        sql &= " WHERE it_auto = ch_itauto AND it_auto = @itAuto AND it_chart = @Chart AND it_ibymd = @Ibymd "
        ' An empty ch_endymd means the qualification is still open, so it matches every Ymd from
        ' its start onward.
        sql &= " AND ch_startymd <= @Ymd AND ( ch_endymd = '' OR ch_endymd >= @Ymd ) "
        ' ch_jabo is compared as text, so only values sorting before '1' (such as '0' or blank)
        ' qualify.
        sql &= " AND ch_jabo < '1' "
        ' When several qualifications are in force on Ymd, the one that starts latest wins.
        sql &= " ORDER BY ch_startymd DESC LIMIT 1 "
        Dim dt As DataTable = pbTable(sql, New With {itAuto, Chart, Ibymd, Ymd})
        If dt.Rows.Count = 0 Then Return False
        Saup = Trim(dt.Rows(0)("ch_saup") & "")
        ' Weibgu is not read from the row. It is set to "1" whenever a qualification is found.
        Weibgu = "1"
        Yuhyung = Trim(dt.Rows(0)("ch_yuhyung") & "")
        Jongbl = Trim(dt.Rows(0)("ch_etc2") & "")
        Return True
    End Function

    ''' <summary>진찰(진료실) of the admission on Ymd from the 병실이력 (bsh), else from it; bsCode gets the room on Ymd.</summary>
    Public Function ibwonJinchalSeek(itAuto As Double, Chart As String, Ibymd As String, Ymd As String, ByRef bsCode As String) As String
        ' A non-empty result from bshJinchalSeek wins. bsCode is overwritten from it_bscode only
        ' on the fallback path below.
        Dim Jinchal As String = bshJinchalSeek(myCon, Chart, Ibymd, Ymd, bsCode)
        If Jinchal <> "" Then Return Jinchal
        Dim dt As DataTable = pbTable(" SELECT it_jinchal, it_bscode FROM it WHERE it_chart = @Chart AND it_ibymd = @Ibymd ", New With {Chart, Ibymd})
        If dt.Rows.Count = 0 Then Return ""
        bsCode = Trim(dt.Rows(0)("it_bscode") & "")
        Return Trim(dt.Rows(0)("it_jinchal") & "")
    End Function

    ''' <summary>본인부담율 및 종별: 사업, 유형, 종별 and 자보 of the admission's 자격 (ich) for Symd..Eymd.</summary>
    Public Sub ibwonYuhyungSeek(ByRef sinfoR As snBaseInfoRecord)
        Dim sql As String = ""
        sql &= " SELECT ch_saup, ch_yuhyung, ch_etc2, ch_jabo FROM ich "
        ' The test is an overlap test: a qualification that started by Eymd and had not ended
        ' before Symd matches, even if it covers only part of the period.
        sql &= " WHERE ch_itauto = @itAuto AND ch_startymd <= @Eymd AND ( ch_endymd = '' OR ch_endymd >= @Symd ) "
        sql &= If(Trim(sinfoR.Jabo) <> "", " AND ch_jabo = @Jabo ", " AND ch_jabo < '1' ")
        sql &= " ORDER BY ch_startymd DESC LIMIT 1 "
        Dim dt As DataTable = pbTable(sql, New With {sinfoR.itAuto, sinfoR.Symd, sinfoR.Eymd, sinfoR.Jabo})
        ' When no qualification matches, sinfoR is left as it was, so a caller's earlier Saup,
        ' Yuhyung, Jongbl and Jabo survive.
        If dt.Rows.Count = 0 Then Exit Sub
        sinfoR.Saup = Trim(dt.Rows(0)("ch_saup") & "")
        sinfoR.Weibgu = "1"
        sinfoR.Yuhyung = Trim(dt.Rows(0)("ch_yuhyung") & "")
        sinfoR.Jongbl = Trim(dt.Rows(0)("ch_etc2") & "")
        sinfoR.Jabo = Trim(dt.Rows(0)("ch_jabo") & "")
    End Sub

    ''' <summary>퇴원일자 of the admission ("" while admitted), with the name, room, resident number and 퇴원시간.</summary>
    Public Function teymdSeek(Chart As String, Ibymd As String, ByRef Suname As String, ByRef bsCode As String, ByRef Jumin As String, ByRef teTime As String) As String
        Dim sql As String = ""
        sql &= " SELECT it_teymd, it_tetime, it_suname, it_bscode, " & Decryptsql("wj_jumin", "wj_jumin") & ", wj_enctype "
        sql &= " FROM it LEFT JOIN wj ON wj_chart = it_chart "
        ' When one chart has several it rows with the same admission date, the one with the
        ' highest it_auto is used.
        sql &= " WHERE it_chart = @Chart AND it_ibymd = @Ibymd ORDER BY it_auto DESC LIMIT 1 "
        Dim dt As DataTable = pbTable(sql, New With {Chart, Ibymd})
        ' "" is returned both when the admission is missing and when it has no discharge date yet.
        ' On a missing row the ByRef fields are left unchanged.
        If dt.Rows.Count = 0 Then Return ""
        Dim row As DataRow = dt.Rows(0)
        Suname = Trim(row("it_suname") & "")
        bsCode = Trim(row("it_bscode") & "")
        ' The resident number is selected through the expression Decryptsql builds, then passed
        ' with its wj_enctype to DecryptValue before it is stored in Jumin.
        Jumin = DecryptValue(Trim(row("wj_jumin") & ""), Trim(row("wj_enctype") & ""))
        teTime = Trim(row("it_tetime") & "")
        Return Trim(row("it_teymd") & "")
    End Function

    ''' <summary>Total received on a bill (진료비 and 케어, cancelled payments left out); onlyJinryo: the 진료비 section only.</summary>
    Public Function snblSunapKumakSeek(snbAuto As Double, onlyJinryo As Boolean) As Double
        Dim sql As String = ""
        sql &= " SELECT IFNULL(SUM(snbl_cashkumak + snbl_cashyongkumak + snbl_cardkumak + snbl_dckumak "
        sql &= " + snbl_carecashkumak + snbl_carecardkumak + snbl_caredckumak + snbl_daipercashkumak + snbl_daipercardkumak + snbl_daiperdckumak "
        sql &= " + snbl_etccashkumak + snbl_etccardkumak + snbl_etcdckumak), 0) FROM snbatchlist "
        sql &= " WHERE snbl_snbauto = @snbAuto AND snbl_dc <> '1' "
        ' Section "0" holds the 진료비 payments. Without onlyJinryo, the care-section rows are summed
        ' as well.
        If onlyJinryo Then sql &= " AND snbl_section = '0' "
        Return Val(pbTable(sql, New With {snbAuto}).Rows(0)(0) & "")
    End Function

    ''' <summary>Next snbl_seq of the bill in the section.</summary>
    Public Function snblSeqSeek(snbAuto As Double, Section As String) As Integer
        ' The next sequence number is one past the current highest in that bill and section. It
        ' starts at 1 when there are none, and seqs 1, 2 and 4 give 5.
        Dim sql As String = " SELECT IFNULL(MAX(snbl_seq), 0) + 1 FROM snbatchlist WHERE snbl_snbauto = @snbAuto AND snbl_section = @Section "
        Return CInt(Val(pbTable(sql, New With {snbAuto, Section}).Rows(0)(0) & ""))
    End Function

    ''' <summary>Next snbm_seq among the rows of the section drawn on 보증금/선납금 snbmAuto.</summary>
    Public Function snbmMaxSeqSeek(snbmAuto As Double, Section As String, itAuto As Double, Chart As String) As Integer
        Dim sql As String = ""
        sql &= " SELECT IFNULL(MAX(snbm_seq), 0) + 1 FROM snbatchmoney "
        ' The maximum is taken only among rows that match all four keys, so numbering restarts for
        ' each deposit, section, admission and chart.
        sql &= " WHERE snbm_snbmauto = @snbmAuto AND snbm_section = @Section AND snbm_itauto = @itAuto AND snbm_chart = @Chart "
        Return CInt(Val(pbTable(sql, New With {snbmAuto, Section, itAuto, Chart}).Rows(0)(0) & ""))
    End Function
#End Region

#Region "Writers"
    ' The snbatch columns a bill is written to; each takes the record field of the same name.
    Private ReadOnly snbColumns() As String = Split("snb_itauto snb_initial snb_check snb_carecheck snb_index snb_saup snb_weibgu snb_chart snb_yuhyung snb_jinchal snb_jabo " &
        "snb_ymd snb_ibymd snb_ym snb_fymd snb_lymd snb_suname snb_sex snb_age snb_bscode snb_gonghyu snb_kwamok snb_drgcode snb_jongbl snb_ilsu " &
        "snb_chongkumak snb_chungkumak snb_bonkumak snb_bigupkumak snb_jangkumak snb_jiwonkumak snb_pregkumak snb_pregbigup snb_daebulkumak snb_sangkumak " &
        "snb_all100 snb_chong snb_bchung snb_achong snb_bchong snb_drugmargin snb_schong snb_bbonkumak snb_duty snb_chamgo snb_dc snb_kind snb_engagekumak snb_addkumak " &
        "snb_calday snb_snday snb_carekumak snb_daiperkumak snb_etckumak snb_snkumak snb_restkumak snb_caretotal snb_carerest snb_daiperrest snb_etcrest " &
        "snb_guardianname snb_guardiantel snb_guardianname2 snb_guardiantel2 snb_baseengagekumak snb_baseengagedaykumak snb_basecarekumak snb_basecaredaykumak " &
        "snb_basedaiperkumak snb_basedaiperdaykumak snb_baseetckumak snb_baseetcdaykumak snb_etc1 snb_etc2 snb_etc3 snb_etc4 snb_etc5")

    ''' <summary>
    ''' Saves a calculated bill: a new one (Auto 0) is inserted unpaid and its key is written back into snbR.Auto;
    ''' a recalculated one keeps its key and payments, its 미납금액 moving by the change of its 수납예정금액.
    ''' </summary>
    Public Sub snbTableAdd(ByRef snbR As snbRecord, usr As userRecord)
        Dim logKind As SaveLogKind = SaveLogKind.Insert
        ' A new bill starts unpaid: both check flags are set to "0" and the whole 수납예정금액 is
        ' outstanding.
        If snbR.Auto = 0 Then
            snbR.Check = "0"
            snbR.careCheck = "0"
            snbR.restKumak = snbR.snKumak
        Else
            logKind = SaveLogKind.Update
            Dim dt As DataTable = pbTable(" SELECT snb_snkumak, snb_restkumak FROM snbatch WHERE snb_auto = @Auto ", New With {snbR.Auto})
            ' The saved balance moves by the change in snKumak, so payments already made still
            ' count. With old snKumak 300000, old rest 100000 and new snKumak 280000, the new rest
            ' is 80000. If no row is found, restKumak keeps the caller's value.
            If dt.Rows.Count > 0 Then snbR.restKumak = Val(dt.Rows(0)("snb_restkumak") & "") - (Val(dt.Rows(0)("snb_snkumak") & "") - snbR.snKumak)
            ' Only a paid bill that now has a balance drops to partial ("2" to "1"), and only a
            ' partial bill cleared to zero is marked paid. A bill at "0" keeps "0" even if its
            ' balance changes.
            Select Case Trim(snbR.Check)
                Case "2"
                    If snbR.restKumak <> 0 Then snbR.Check = "1"
                Case "1"
                    If snbR.restKumak = 0 Then snbR.Check = "2"
            End Select
        End If
        snbR.careTotal = snbR.careKumak + snbR.daiperKumak + snbR.etcKumak

        Dim prm As New Dictionary(Of String, Object)
        For Each col As String In snbColumns
            ' Mid(col, 5) drops "snb_", so "snb_carerest" is matched case-insensitively to
            ' careRest. A column with no matching field makes GetField return Nothing and this
            ' line throws, so every name in snbColumns needs a field.
            prm(col) = GetType(snbRecord).GetField(Mid(col, 5), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(snbR)
        Next
        ' snb_auto is kept out of snbColumns so that the INSERT lets the database assign the key.
        ' It is added only as the WHERE parameter of the UPDATE.
        prm("snb_auto") = snbR.Auto
        prm("snb_inuser") = usr.ID

        Dim sql As String = ""
        If snbR.Auto = 0 Then
            sql &= " INSERT INTO snbatch ( " & Join(snbColumns, ", ") & ", snb_inuser, snb_indate ) "
            sql &= " VALUES ( @" & Join(snbColumns, ", @") & ", @snb_inuser, DATE_FORMAT(now(),'%Y%m%d%H%i%s') ) "
            DpExecute(myCon, sql, prm, WSREC.DBDir)
            ' MySQL's LAST_INSERT_ID is kept per connection, so it has to run on the same myCon
            ' directly after the INSERT to return this bill's key.
            snbR.Auto = DpQuery(Of Double)(myCon, " SELECT LAST_INSERT_ID() ", Nothing, WSREC.DBDir).First()
        Else
            sql &= " UPDATE snbatch SET " & Join(snbColumns.Select(Function(c) c & " = @" & c).ToArray, ", ")
            sql &= " WHERE snb_auto = @snb_auto "
            DpExecute(myCon, sql, prm, WSREC.DBDir)
        End If

        ' The log runs after the write, with the key in the filter, so a new bill is logged under
        ' the Auto just written back into snbR.
        CsLog.Save(WSREC.DBDir, "snbatch", logKind, usr.ID, String.Format("AND snb_auto = {0}", snbR.Auto))
    End Sub

    ''' <summary>
    ''' Removes a bill's calculation (stbatch, slbatch). Before a recalculation (userCancel False) the bill itself stays
    ''' and snbTableAdd rewrites it; 계산취소 (userCancel True) cancels the bill, or for 초기미납 clears only its calculated amounts.
    ''' </summary>
    Public Sub snbTableRemove(userId As String, ByRef snbR As snbRecord, userCancel As Boolean)
        Dim prm = New With {snbR.Auto, userId}
        ' The calculation details are deleted first and unconditionally, so both a recalculation
        ' and a cancel start from no stbatch or slbatch rows for the bill.
        DpExecute(myCon, " DELETE FROM stbatch WHERE stb_snbauto = @Auto ", prm, WSREC.DBDir)
        DpExecute(myCon, " DELETE FROM slbatch WHERE slb_snbauto = @Auto ", prm, WSREC.DBDir)
        ' On a recalculation the snbatch row, its key and its payments stay, and snbTableAdd then
        ' updates it in place.
        If Not userCancel Then Exit Sub

        Dim sql As String = ""
        ' A 초기미납 bill is kept but has its calculated amounts zeroed. snbReadFromRs then gives
        ' Calculated "0" for it, and it stays visible to snbReadFromAuto.
        If Trim(snbR.Initial) = "1" Then
            sql &= " UPDATE snbatch SET snb_chongkumak = 0, snb_chungkumak = 0, snb_bonkumak = 0, snb_bigupkumak = 0, snb_jangkumak = 0, "
            sql &= " snb_jiwonkumak = 0, snb_pregkumak = 0, snb_pregbigup = 0, snb_daebulkumak = 0, snb_sangkumak = 0, snb_all100 = 0, snb_chong = 0, "
            sql &= " snb_bchung = 0, snb_achong = 0, snb_bchong = 0, snb_drugmargin = 0, snb_schong = 0, snb_bbonkumak = 0, snb_addkumak = 0 "
        Else
            ' Other bills are soft-cancelled, with the user and a timestamp recorded. From then on
            ' the snb_dc <> '1' filters in the readers and look-ups leave them out.
            sql &= " UPDATE snbatch SET snb_dc = '1', snb_dcuser = @userId, snb_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        End If
        sql &= " WHERE snb_auto = @Auto "
        DpExecute(myCon, sql, prm, WSREC.DBDir)
        CsLog.Save(WSREC.DBDir, "snbatch", SaveLogKind.Cancel, userId, String.Format("AND snb_auto = {0}", snbR.Auto))
    End Sub
#End Region

#Region "Screens"
    ''' <summary>True when the sheet has a block selection (more than one row); callers then go through IsSelected rows.</summary>
    Public Function IsBlocked_Spread(spr As FarPoint.Win.Spread.FpSpread, sheetIndex As Integer) As Boolean
        Dim n As Integer = 0
        With spr.Sheets(sheetIndex)
            For r As Integer = 0 To .RowCount - 1
                ' Only the active column is checked, and the loop stops at the second selected
                ' row. One selected row or none gives False.
                If .IsSelected(r, .ActiveColumnIndex) Then n += 1
                If n > 1 Then Return True
            Next
        End With
        Return False
    End Function

    ''' <summary>Chart box: ALL clears it (전체 조회); the search button or Enter looks the patient up and shows "chart name".</summary>
    Public Sub txtChartEvent_Set(txt As DevComponents.DotNetBar.Controls.TextBoxX)
        ' The lambdas capture txt, so each handler acts on its own box even when several boxes are
        ' wired up.
        AddHandler txt.ButtonCustomClick, Sub(sender, e) txt.Text = ""
        AddHandler txt.ButtonCustom2Click, Sub(sender, e) chartTextSeek(txt)
        AddHandler txt.KeyDown, Sub(sender, e)
                                    If e.KeyCode = Keys.Enter Then chartTextSeek(txt)
                                End Sub
    End Sub

    Private Sub chartTextSeek(txt As DevComponents.DotNetBar.Controls.TextBoxX)
        ' Only the first word is searched, so a box already showing "chart name" can be searched
        ' again and resolves to the same chart.
        Dim word As String = Trim(Split(Trim(txt.Text) & " ", " ")(0))
        If word = "" Then Exit Sub
        ' The word must equal a chart number or a name exactly. When several patients match, the
        ' lowest chart number wins, and no match leaves the box text unchanged.
        Dim dt As DataTable = pbTable(" SELECT wj_chart, wj_suname FROM wj WHERE wj_chart = @word OR wj_suname = @word ORDER BY wj_chart LIMIT 1 ", New With {word})
        If dt.Rows.Count = 0 Then Exit Sub
        txt.Text = Trim(dt.Rows(0)("wj_chart") & "") & " " & Trim(dt.Rows(0)("wj_suname") & "")
    End Sub

    ' The admission of the chart that Ymd falls in (it_ibymd, it_teymd, it_gubun, it_jinchal), or Nothing.
    Private Function ibwonRowSeek(Chart As String, Ymd As String) As DataRow
        ' The latest admission starting on or before Ymd is returned. Its discharge date is
        ' returned for the caller and not used as a filter here.
        Dim dt As DataTable = pbTable(" SELECT it_ibymd, it_teymd, it_gubun, it_jinchal FROM it WHERE it_chart = @Chart AND it_ibymd <= @Ymd ORDER BY it_ibymd DESC LIMIT 1 ", New With {Chart, Ymd})
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ' The receipt screen set up for the inpatient's period Fymd..Lymd (Lymd "" = today), as frmReceipInjuk does.
    Private Function yongsuOpen(usr As userRecord, Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, Fymd As String, Lymd As String) As frmYongsu
        Dim b As New modBill.billRecord
        b.Initialize()
        b.Weibgu = Weibgu
        b.Chart = Chart
        b.Yuhyung = Yuhyung
        ' A blank Lymd means today, and a blank Fymd collapses the period to that one day, so
        ' Symd..Eymd is always a valid range.
        b.Ymd = If(Trim(Lymd) = "", Format(Date.Now, "yyyyMMdd"), Trim(Lymd))
        b.Symd = If(Trim(Fymd) = "", b.Ymd, Trim(Fymd))
        b.Eymd = b.Ymd
        ' The admission is looked up at the period's start, Symd, not at Ymd.
        Dim it As DataRow = ibwonRowSeek(Chart, b.Symd)
        If it IsNot Nothing Then
            b.Ibymd = Trim(it("it_ibymd") & "")
            b.FIbymd = b.Ibymd
            b.Teymd = Trim(it("it_teymd") & "")
            b.itGubun = Trim(it("it_gubun") & "")
            ' A passed Jinchal wins. The admission's own it_jinchal is used only when the caller
            ' gave none.
            If Trim(Jinchal) = "" Then Jinchal = Trim(it("it_jinchal") & "")
        End If
        b.Jinchal = Jinchal
        b.Saup = If(Trim(Saup) = "", jinchalSaupSeek(Jinchal, b.Ymd), Saup)
        b.Jinch = True
        b.Kwamok = jinchalKwamokSeek(Jinchal, b.Ymd)
        b.kwaMyung = ktMyungSeek("16" & b.Kwamok)
        ' Kwamok is compared as text, so "85" sets Hanbang and "12" does not.
        b.Hanbang = Trim(b.Kwamok) >= "80"

        ' modBill.CurrentUser is set before the form is created and firstSetting runs.
        modBill.CurrentUser = usr
        Dim f As New frmYongsu
        f.billR = b
        ' When firstSetting(0) fails, Nothing is returned and the caller shows no form.
        If f.firstSetting(0) = False Then Return Nothing
        Return f
    End Function

    ''' <summary>영수증: the receipt screen for the patient's period.</summary>
    Public Sub callAccounting(usr As userRecord, Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, Fymd As String, Lymd As String)
        Dim f As frmYongsu = yongsuOpen(usr, Saup, Weibgu, Chart, Yuhyung, Jinchal, Fymd, Lymd)
        ' The form is shown modeless, so this returns at once.
        If f IsNot Nothing Then f.Show()
    End Sub

    ''' <summary>진료비세부내역서 for the period Fymd..Lymd (Lymd "" = today).</summary>
    Public Sub callAccountDetail(usr As userRecord, Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Fymd As String, Lymd As String)
        Dim Ymd As String = If(Trim(Lymd) = "", Format(Date.Now, "yyyyMMdd"), Trim(Lymd))
        ' The admission is found at Fymd, or at the end date when Fymd is blank. Ibymd is "" when
        ' none exists.
        Dim it As DataRow = ibwonRowSeek(Chart, If(Trim(Fymd) = "", Ymd, Fymd))
        Dim Ibymd As String = If(it Is Nothing, "", Trim(it("it_ibymd") & ""))
        accountDetailShow(usr, Saup, Weibgu, Chart, Yuhyung, Ymd, Ibymd, "0", Fymd, Ymd)
    End Sub

    ''' <summary>진료비납입확인서: the receipt screen of the patient's current admission with 납부확인서 printing ticked for its receipt list.</summary>
    Public Sub callPayList(usr As userRecord, Chart As String, Yuhyung As String)
        ' Blank Saup, Fymd and Lymd make yongsuOpen use today for the period and derive Saup from
        ' the 진찰 of the admission found on that day.
        Dim f As frmYongsu = yongsuOpen(usr, "", "1", Chart, Yuhyung, "", "", "")
        If f Is Nothing Then Exit Sub
        ' The box is ticked after firstSetting has run and before Show, so the form opens with it
        ' checked.
        f.chkNapbu.Checked = True
        f.Show()
    End Sub
#End Region

End Module

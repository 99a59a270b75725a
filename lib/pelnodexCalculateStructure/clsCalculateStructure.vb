Namespace pelnodexCalculateStructure

    ''' <summary>
    ''' The records of a bill: the receipt (snRecord) with its category totals (stRecord), lines
    ''' (slRecord), diagnoses, payments and the calculation's working records. Arrays of lines
    ''' start at index 1; Initialize() clears a record and leaves each array with its slot 0 only.
    ''' </summary>
    Public Class clsCalculateStructure

        ''' <summary>One receipt category: patient share (Bon), insurer share (Chung), 100/100 (All100), non-covered (Bigup), selective doctor fee.</summary>
        Public Structure stSubRecord
            ''' <summary>
            ''' A default stSubRecord already holds zeros in all five Double amounts, so Initialize
            ''' matters when a record is reused: it wipes amounts left over from an earlier
            ''' calculation. Nothing here keeps selectKumak tied to the other four.
            ''' </summary>
            Public Bon, Chung, All100, Bigup, selectKumak As Double
            ''' <summary>
            ''' Initialize changes the structure it is called on in place. Called on a field such as
            ''' jinR or an array element such as slR(1), it resets the stored record. Called on a
            ''' copy returned by a function or property, it resets only that copy.
            ''' </summary>
            Public Sub Initialize()
                Bon = 0 : Chung = 0 : All100 = 0 : Bigup = 0 : selectKumak = 0
            End Sub
        End Structure

        ''' <summary>The category totals of a receipt (table st&lt;yyyy&gt;): the 35 categories and the receipt's totals.</summary>
        Public Structure stRecord
            ''' <summary>
            ''' Until Initialize runs, a freshly declared stRecord holds Nothing in each of these
            ''' string fields, not "". Any code that calls a string member on them first would throw
            ''' a NullReferenceException.
            ''' </summary>
            Public snAuto, Ymd, sunapGu, bonIndex, inCode, Etc4, Etc5, Gongsang, vCode As String
            ''' <summary>
            ''' These receipt-level totals sit beside the per-category sub-records below. Nothing in
            ''' this structure keeps them equal to the sum of the categories, so code that fills one
            ''' set has to fill the other.
            ''' </summary>
            Public drugMargin, Schong, ChongKumak, bonKumak, chungKumak, JangKumak, jiwonKumak, allKumak, bigupKumak, AllChongKumak, AChongKumak, BChongKumak As Double
            Public bChungKumak, pregKumak, pregBigup, DaebulKumak, sangKumak, boBonKumak, pChongKumak, pBonKumak, pChungKumak, pBChungKumak, gasanYul, g100 As Double
            Public b100, gSun, bSun, inKumak, gasanKumak, gasanKumakChung, gBon, bBon, gChung, BChung, Etc1, Etc2 As Double
            Public Etc3, addBigup As Double
            ''' <summary>
            ''' Ilsu is Integer here but Double in snRecord and message4InRecord, so copying between
            ''' them converts the type. A Double with a fraction is rounded to the nearest whole
            ''' number (ties to even) when stored here.
            ''' </summary>
            Public Ilsu As Integer
            ''' <summary>
            ''' Each category is a value-type field, so an assignment like jinR.Bon += x updates the
            ''' stored record directly. Reading jinR into a local, changing the local and not
            ''' writing it back leaves this record unchanged.
            ''' </summary>
            Public jinR, ib1R, ib2R, ibR, dietR, toyak1R, toyak2R, jusa1R, jusa2R, machiR As stSubRecord
            Public susulR, labR, xrayR, xraychiryoR, jaeryoR, ihakR, jongR, bloodR, ctR, mriR As stSubRecord
            Public petR, sonoR, boR, certR, kitaR, hsisulR, hmulriR, hchupyakR, ldrgR, belowR As stSubRecord
            Public npR, ldrgchongR, wdrgR, drgR, totalR As stSubRecord
            ''' <summary>
            ''' gKumak and bKumak are arrays, so they are references even inside this value type.
            ''' Assigning one stRecord to another copies only the reference, and both records then
            ''' share the same slots until one of them runs Initialize again.
            ''' </summary>
            Public gKumak() As Double
            Public bKumak() As Double
            ''' <summary>
            ''' Initialize clears the scalars first, then resets each sub-record in place, and
            ''' reallocates the two arrays last. After it returns, every string is "", every amount
            ''' is 0 and both arrays exist.
            ''' </summary>
            Public Sub Initialize()
                snAuto = "" : Ymd = "" : sunapGu = "" : bonIndex = "" : inCode = "" : Etc4 = "" : Etc5 = "" : Gongsang = ""
                vCode = "" : drugMargin = 0 : Schong = 0 : ChongKumak = 0 : bonKumak = 0 : chungKumak = 0 : JangKumak = 0
                jiwonKumak = 0 : allKumak = 0 : bigupKumak = 0 : AllChongKumak = 0 : AChongKumak = 0 : BChongKumak = 0
                bChungKumak = 0 : pregKumak = 0 : pregBigup = 0 : DaebulKumak = 0 : sangKumak = 0 : boBonKumak = 0 : pChongKumak = 0
                pBonKumak = 0 : pChungKumak = 0 : pBChungKumak = 0 : gasanYul = 0 : g100 = 0 : b100 = 0 : gSun = 0 : bSun = 0
                inKumak = 0 : gasanKumak = 0 : gasanKumakChung = 0 : gBon = 0 : bBon = 0 : gChung = 0 : BChung = 0 : Etc1 = 0
                Etc2 = 0 : Etc3 = 0 : addBigup = 0 : Ilsu = 0 : jinR.Initialize() : ib1R.Initialize() : ib2R.Initialize()
                ibR.Initialize() : dietR.Initialize() : toyak1R.Initialize() : toyak2R.Initialize() : jusa1R.Initialize()
                jusa2R.Initialize() : machiR.Initialize() : susulR.Initialize() : labR.Initialize() : xrayR.Initialize()
                xraychiryoR.Initialize() : jaeryoR.Initialize() : ihakR.Initialize() : jongR.Initialize() : bloodR.Initialize()
                ctR.Initialize() : mriR.Initialize() : petR.Initialize() : sonoR.Initialize() : boR.Initialize() : certR.Initialize()
                kitaR.Initialize() : hsisulR.Initialize() : hmulriR.Initialize() : hchupyakR.Initialize() : ldrgR.Initialize()
                belowR.Initialize() : npR.Initialize() : ldrgchongR.Initialize() : wdrgR.Initialize() : drgR.Initialize()
                ' ReDim without Preserve allocates a fresh array of six zeros, indices 0 to 5, and
                ' points only this record at it. Another stRecord that shared the old array keeps
                ' the old values. Index 6 or above throws IndexOutOfRangeException.
                totalR.Initialize() : ReDim gKumak(5) : ReDim bKumak(5)
            End Sub
        End Structure

        ''' <summary>One category as the calculation adds it up.</summary>
        Public Structure snTotalSubRecord
            ''' <summary>
            ''' Unlike stSubRecord, this sub-record stores chongKumak as its own field. Nothing here
            ''' keeps it equal to bonKumak + chungKumak, so whoever adds to the shares must add to
            ''' chongKumak as well.
            ''' </summary>
            Public bonKumak, chungKumak, bigupKumak, allKumak, selectKumak, chongKumak As Double
            Public Sub Initialize()
                bonKumak = 0 : chungKumak = 0 : bigupKumak = 0 : allKumak = 0 : selectKumak = 0 : chongKumak = 0
            End Sub
        End Structure

        ''' <summary>The calculation's category totals (frmYongsu.stRecordAdd adds them into an stRecord).</summary>
        Public Structure snTotalRecord
            ''' <summary>
            ''' snTotalRecord has no arrays, only strings, Doubles and value-type sub-records.
            ''' Assigning it therefore yields a fully independent copy, unlike stRecord and
            ''' snRecord.
            ''' </summary>
            Public bonIndex, Gongsang, vCode As String
            Public sChong, chongKumak, bonKumak, chungKumak, bigupKumak, JangKumak, jiwonKumak, allKumak, AllChongKumak, AChongKumak, BChongKumak, bChungKumak As Double
            Public pregKumak, pregBigup, DaebulKumak, sangKumak, drugMargin, boBonKumak, gasanYul, addBigup, pChongKumak, pChungKumak, pBonKumak, pBChungKumak As Double
            ''' <summary>
            ''' The category fields use different names from stRecord's: Jin here, jinR there;
            ''' certKumak here, certR there. Code that moves totals from one to the other must pair
            ''' them by hand, and a renamed field will not be caught by matching names.
            ''' </summary>
            Public Jin, Ib1, Ib2, Ib, Diet, Toyak1, Toyak2, Jusa1, Jusa2, Machi As snTotalSubRecord
            Public Susul, Lab, Xray, XrayChiryo, Jaeryo, Ihak, Jong, Blood, CT, MRI As snTotalSubRecord
            Public PET, Sono, Bo, certKumak, Kita, hSisul, hMulri, hChupyak, ldrgKumak, belowKumak As snTotalSubRecord
            ''' <summary>
            ''' Besides the 35 categories, gasanKumak is a whole sub-record here, whereas stRecord's
            ''' gasanKumak is a single Double. Only one of its amounts can be carried across without
            ''' losing the others.
            ''' </summary>
            Public npKumak, ldrgChongKum, wdrgKumak, drgKumak, Total, gasanKumak As snTotalSubRecord
            ''' <summary>
            ''' Because no arrays are involved, Initialize here allocates nothing. It only
            ''' overwrites values, which makes it cheap to call before each calculation.
            ''' </summary>
            Public Sub Initialize()
                bonIndex = "" : Gongsang = "" : vCode = "" : sChong = 0 : chongKumak = 0 : bonKumak = 0 : chungKumak = 0
                bigupKumak = 0 : JangKumak = 0 : jiwonKumak = 0 : allKumak = 0 : AllChongKumak = 0 : AChongKumak = 0 : BChongKumak = 0
                bChungKumak = 0 : pregKumak = 0 : pregBigup = 0 : DaebulKumak = 0 : sangKumak = 0 : drugMargin = 0 : boBonKumak = 0
                gasanYul = 0 : addBigup = 0 : pChongKumak = 0 : pChungKumak = 0 : pBonKumak = 0 : pBChungKumak = 0 : Jin.Initialize()
                Ib1.Initialize() : Ib2.Initialize() : Ib.Initialize() : Diet.Initialize() : Toyak1.Initialize() : Toyak2.Initialize()
                Jusa1.Initialize() : Jusa2.Initialize() : Machi.Initialize() : Susul.Initialize() : Lab.Initialize() : Xray.Initialize()
                XrayChiryo.Initialize() : Jaeryo.Initialize() : Ihak.Initialize() : Jong.Initialize() : Blood.Initialize()
                CT.Initialize() : MRI.Initialize() : PET.Initialize() : Sono.Initialize() : Bo.Initialize() : certKumak.Initialize()
                Kita.Initialize() : hSisul.Initialize() : hMulri.Initialize() : hChupyak.Initialize() : ldrgKumak.Initialize()
                belowKumak.Initialize() : npKumak.Initialize() : ldrgChongKum.Initialize() : wdrgKumak.Initialize() : drgKumak.Initialize()
                Total.Initialize() : gasanKumak.Initialize()
            End Sub
        End Structure

        ''' <summary>One item line of a receipt (table sl&lt;yyyy&gt;).</summary>
        Public Structure slRecord
            ''' <summary>
            ''' Codes and dates (Fymd, Lymd, Symd) are strings. Any ordering or range check on the
            ''' dates depends on the text format callers store, not on a date type.
            ''' </summary>
            Public snAuto, ysCode, yCode, ysMyung, Yakgu, hCode, mCode, Gasan, ysGu, Gu, Wecode, addCode As String
            Public Fymd, Lymd, Symd, dpGubun, dpCode, dpYoyangkiho, ohCode, omCode, Saup, Hanbang, exCode, Bohoon As String
            Public outMed, notAdd, Chamgo, U100, ehCode, emCode, bonIndex As String
            ''' <summary>
            ''' No amount here is derived. Kumak, Danga and the share fields are stored exactly as
            ''' assigned, so changing Danga or Chongto does not update Kumak or the shares.
            ''' </summary>
            Public Ilto, Haesu, Chongto, hToyak, Danga, Kumak, mDanga, cDanga, drugMargin, bonKumak, chungKumak, allKumak As Double
            Public selectKumak, bigupKumak As Double
            ''' <summary>
            ''' Seq orders the lines of a receipt. Of the line-level structures in this class, only
            ''' slRecord has it; treatmentRecord and detailCodeListRecord do not.
            ''' </summary>
            Public Seq, Gyobu As Integer
            ''' <summary>
            ''' Resets a line to empty strings and zero amounts. The array element slR(0) is reset
            ''' this way by snRecord.Initialize, leaving it blank and unused.
            ''' </summary>
            Public Sub Initialize()
                snAuto = "" : ysCode = "" : yCode = "" : ysMyung = "" : Yakgu = "" : hCode = "" : mCode = "" : Gasan = ""
                ysGu = "" : Gu = "" : Wecode = "" : addCode = "" : Fymd = "" : Lymd = "" : Symd = "" : dpGubun = "" : dpCode = ""
                dpYoyangkiho = "" : ohCode = "" : omCode = "" : Saup = "" : Hanbang = "" : exCode = "" : Bohoon = "" : outMed = ""
                notAdd = "" : Chamgo = "" : U100 = "" : ehCode = "" : emCode = "" : bonIndex = "" : Ilto = 0 : Haesu = 0
                Chongto = 0 : hToyak = 0 : Danga = 0 : Kumak = 0 : mDanga = 0 : cDanga = 0 : drugMargin = 0 : bonKumak = 0
                chungKumak = 0 : allKumak = 0 : selectKumak = 0 : bigupKumak = 0 : Seq = 0 : Gyobu = 0
            End Sub
        End Structure

        ''' <summary>One charge line as the calculation read and split it.</summary>
        Public Structure treatmentRecord
            ''' <summary>
            ''' treatmentRecord shares most of its fields with slRecord. It has no snAuto, Seq,
            ''' Hanbang, outMed, ehCode, emCode or Symd, has Ymd instead, and spells jkGu and
            ''' extendCode where slRecord has ysGu and exCode.
            ''' </summary>
            Public ysCode, yCode, ysMyung, Yakgu, hCode, mCode, Gasan, jkGu, Gu, Wecode, addCode, Fymd As String
            Public Lymd, Ymd, dpGubun, dpCode, dpYoyangkiho, ohCode, omCode, Saup, extendCode, Bohoon, notAdd, Chamgo As String
            Public U100, bonIndex As String
            Public Ilto, Haesu, Chongto, hToyak, Danga, Kumak, mDanga, cDanga, drugMargin, bonKumak, chungKumak, allKumak As Double
            Public selectKumak, bigupKumak As Double
            ''' <summary>
            ''' Gyobu is Integer here and in slRecord, but Double in jrRecord and String in
            ''' message4InRecord. Moving it between these records converts its type each time.
            ''' </summary>
            Public Gyobu As Integer
            ''' <summary>
            ''' Every field is reset here. Since treatmentRecord holds no arrays,
            ''' trR(k).Initialize() fully blanks a line without affecting any other element.
            ''' </summary>
            Public Sub Initialize()
                ysCode = "" : yCode = "" : ysMyung = "" : Yakgu = "" : hCode = "" : mCode = "" : Gasan = "" : jkGu = ""
                Gu = "" : Wecode = "" : addCode = "" : Fymd = "" : Lymd = "" : Ymd = "" : dpGubun = "" : dpCode = "" : dpYoyangkiho = ""
                ohCode = "" : omCode = "" : Saup = "" : extendCode = "" : Bohoon = "" : notAdd = "" : Chamgo = "" : U100 = ""
                bonIndex = "" : Ilto = 0 : Haesu = 0 : Chongto = 0 : hToyak = 0 : Danga = 0 : Kumak = 0 : mDanga = 0 : cDanga = 0
                drugMargin = 0 : bonKumak = 0 : chungKumak = 0 : allKumak = 0 : selectKumak = 0 : bigupKumak = 0 : Gyobu = 0
            End Sub
        End Structure

        ''' <summary>One diagnosis of a receipt.</summary>
        Public Structure skRecord
            ''' <summary>
            ''' skRecord and diseaseRecord hold the same eleven string fields, except docType here
            ''' versus docKind there. SpecialCode and specialCode are the same identifier to Visual
            ''' Basic, which ignores case.
            ''' </summary>
            Public skCode, skGubun, skMyung, Kwamok, Symd, Sanghae, SpecialCode, Result, Part, docType, docMeonheo As String
            Public Sub Initialize()
                skCode = "" : skGubun = "" : skMyung = "" : Kwamok = "" : Symd = "" : Sanghae = "" : SpecialCode = ""
                Result = "" : Part = "" : docType = "" : docMeonheo = ""
            End Sub
        End Structure

        ''' <summary>One diagnosis as the calculation read it.</summary>
        Public Structure diseaseRecord
            ''' <summary>
            ''' All fields are strings. A copy made by assignment is effectively independent, since
            ''' a string cannot be changed in place.
            ''' </summary>
            Public skCode, skGubun, skMyung, Kwamok, Symd, Sanghae, specialCode, Result, Part, docKind, docMeonheo As String
            Public Sub Initialize()
                skCode = "" : skGubun = "" : skMyung = "" : Kwamok = "" : Symd = "" : Sanghae = "" : specialCode = ""
                Result = "" : Part = "" : docKind = "" : docMeonheo = ""
            End Sub
        End Structure

        ''' <summary>
        ''' cashRecord holds only strings, Doubles and one Integer, so an assignment copies it
        ''' whole. snRecord embeds it by value as cashR.
        ''' </summary>
        Public Structure cashRecord
            Public Gubun, Ymd, Cancel, sunapGu, Saup, Weibgu, Chart, Yuhyung, Jinchal, Suname, Jumin, Okymd As String
            Public AuthNum, prevAuthNum, prevOkymd, ResCode, authErrorMsg, cancelReason, cardNO, endTerm, Allot, cardPass, ptCardCd, ptCardNo As String
            Public Username, Fymd, Lymd, cashYongGubun, spinYn, vanGu As String
            ''' <summary>
            ''' Cash, Kumak, Vat and svcKumak are separate stored values. No code in this structure
            ''' works out Vat or svcKumak from Kumak.
            ''' </summary>
            Public Number, Cash, Kumak, Vat, svcKumak As Double
            Public cashType As Integer
            ''' <summary>
            ''' Initialize sets cashType to 0. Code reading cashType cannot tell a reset record from
            ''' one whose type was deliberately set to 0.
            ''' </summary>
            Public Sub Initialize()
                Gubun = "" : Ymd = "" : Cancel = "" : sunapGu = "" : Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = ""
                Jinchal = "" : Suname = "" : Jumin = "" : Okymd = "" : AuthNum = "" : prevAuthNum = "" : prevOkymd = ""
                ResCode = "" : authErrorMsg = "" : cancelReason = "" : cardNO = "" : endTerm = "" : Allot = "" : cardPass = ""
                ptCardCd = "" : ptCardNo = "" : Username = "" : Fymd = "" : Lymd = "" : cashYongGubun = "" : spinYn = ""
                vanGu = "" : Number = 0 : Cash = 0 : Kumak = 0 : Vat = 0 : svcKumak = 0 : cashType = 0
            End Sub
        End Structure

        ''' <summary>
        ''' cardRecord has no arrays or nested structures. snRecord embeds it by value as cardR, so
        ''' copying a receipt duplicates its card data.
        ''' </summary>
        Public Structure cardRecord
            Public Ymd, Cancel, sunapGu, Saup, Weibgu, Chart, Yuhyung, Jinchal, Suname, AuthDate, AuthNum, prevAuthNum As String
            Public prevOkymd, cardNO, endTerm, Halbu, memberNum, ddCflag, ddcNumber, resMsg, cardNm, Balgub, balgubMyung, Meaib As String
            Public meaibMyung, Notice, ocbResCode, broadMsg, Username, Etc1, Etc2, Etc3, Etc4, Etc5, acctType, smCode As String
            Public custID, Draft, track21, track22, cardInfo, Msg1, customName, Msg2, TrackData, Gift, Junmun, Sugi As String
            Public vanGu As String
            ''' <summary>
            ''' cardRecord names its main amount Amount, where cashRecord uses Kumak. Code that
            ''' handles both must read a different field for each.
            ''' </summary>
            Public Number, Amount, Vat, svcKumak, Tax, servFee As Double
            Public Sub Initialize()
                Ymd = "" : Cancel = "" : sunapGu = "" : Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Jinchal = ""
                Suname = "" : AuthDate = "" : AuthNum = "" : prevAuthNum = "" : prevOkymd = "" : cardNO = "" : endTerm = ""
                Halbu = "" : memberNum = "" : ddCflag = "" : ddcNumber = "" : resMsg = "" : cardNm = "" : Balgub = ""
                balgubMyung = "" : Meaib = "" : meaibMyung = "" : Notice = "" : ocbResCode = "" : broadMsg = "" : Username = ""
                Etc1 = "" : Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = "" : acctType = "" : smCode = "" : custID = ""
                Draft = "" : track21 = "" : track22 = "" : cardInfo = "" : Msg1 = "" : customName = "" : Msg2 = "" : TrackData = ""
                Gift = "" : Junmun = "" : Sugi = "" : vanGu = "" : Number = 0 : Amount = 0 : Vat = 0 : svcKumak = 0 : Tax = 0
                servFee = 0
            End Sub
        End Structure

        ''' <summary>
        ''' misuRecord keeps its row keys as strings and Doubles, matching snRecord's Auto and
        ''' jAuto.
        ''' </summary>
        Public Structure misuRecord
            Public Chart, Ymd, prevYmd, Gubun, Jymd, Saup, Weibgu, Yuhyung, Jinchal, Suname, Fymd, Lymd As String
            Public snYmd, EndY, Tongjang, Etc1, Etc2, Etc3, Etc4, Etc5 As String
            ''' <summary>
            ''' snAuto, prevAuto and jAuto are Double. They compare exactly only while the whole
            ''' numbers stay below 2^53. misuKumak and restKumak are stored separately, and nothing
            ''' here derives one from the other or from Cash and Card.
            ''' </summary>
            Public snAuto, prevAuto, jAuto, misuKumak, restKumak, Cash, Card, Cashyong, dcKumak As Double
            Public Sub Initialize()
                Chart = "" : Ymd = "" : prevYmd = "" : Gubun = "" : Jymd = "" : Saup = "" : Weibgu = "" : Yuhyung = ""
                Jinchal = "" : Suname = "" : Fymd = "" : Lymd = "" : snYmd = "" : EndY = "" : Tongjang = "" : Etc1 = ""
                Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = "" : snAuto = 0 : prevAuto = 0 : jAuto = 0 : misuKumak = 0
                restKumak = 0 : Cash = 0 : Card = 0 : Cashyong = 0 : dcKumak = 0
            End Sub
        End Structure

        ''' <summary>
        ''' Here Etc1 and Etc2 are Double while Etc3 to Etc5 are String. In most other records of
        ''' this class, every EtcN is a string.
        ''' </summary>
        Public Structure tongJangRecord
            Public Chart, Ymd, inDate, inName, Account, Bank, accName, Etc3, Etc4, Etc5, Num1 As String
            ''' <summary>
            ''' inKumak is the deposited amount as a Double. It is reset to 0 along with snAuto,
            ''' Etc1 and Etc2.
            ''' </summary>
            Public snAuto, inKumak, Etc1, Etc2 As Double
            Public Sub Initialize()
                Chart = "" : Ymd = "" : inDate = "" : inName = "" : Account = "" : Bank = "" : accName = "" : Etc3 = ""
                Etc4 = "" : Etc5 = "" : Num1 = "" : snAuto = 0 : inKumak = 0 : Etc1 = 0 : Etc2 = 0
            End Sub
        End Structure

        ''' <summary>
        ''' The approval date and time are held as two separate strings, APRVymd and APRVtime.
        ''' Combining them into one moment is left to the code that reads them.
        ''' </summary>
        Public Structure MediSunapRecord
            Public Chart, DeptCd, DrCd, RETcd, APRVno, APRVymd, APRVtime, Halbu, AcquireCd, PayID As String
            ''' <summary>
            ''' APRVamt and DCamt are independent Doubles. Nothing here subtracts one from the
            ''' other.
            ''' </summary>
            Public snAuto, APRVamt, DCamt As Double
            Public Sub Initialize()
                Chart = "" : DeptCd = "" : DrCd = "" : RETcd = "" : APRVno = "" : APRVymd = "" : APRVtime = "" : Halbu = ""
                AcquireCd = "" : PayID = "" : snAuto = 0 : APRVamt = 0 : DCamt = 0
            End Sub
        End Structure

        ''' <summary>
        ''' The field names are close to MediSunapRecord's but not the same: AcquiredCD here versus
        ''' AcquireCd there. Copying between the two must pair these by hand.
        ''' </summary>
        Public Structure MediCardRecord
            Public Saup, Ymd, Weibgu, Chart, Yuhyung, Suname, AprvNo, AprvYmd, Jinchal, AcquiredCD, PayID, AprvCancel As String
            ''' <summary>
            ''' snAuto, Number and Kumak are Doubles reset to 0. Kumak is this record's amount, not
            ''' an APRVamt-style field.
            ''' </summary>
            Public snAuto, Number, Kumak As Double
            Public Sub Initialize()
                Saup = "" : Ymd = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Suname = "" : AprvNo = "" : AprvYmd = ""
                Jinchal = "" : AcquiredCD = "" : PayID = "" : AprvCancel = "" : snAuto = 0 : Number = 0 : Kumak = 0
            End Sub
        End Structure

        ''' <summary>
        ''' Many fields repeat with an adm or can prefix: Gyobu and admGyobu; dmdRest, admdmdRest
        ''' and candmdRest; pregRest, admpregRest and canpregRest. Each is a separate value, and
        ''' nothing here copies one set into another.
        ''' </summary>
        Public Structure message4InRecord
            Public Saup, Weibgu, Chart, Yuhyung, Ibymd, Chymd, Teymd, Jabo, Kwamok, Gubun, Jumin, Suname As String
            Public Jongbl, skCode, outKiho, inGubun, GyobuYN, Gyobu, disNumber, SpecialCode, requestYn, clientInfo, clientJumin, sendDate As String
            Public admType, admNumber, admskCode, adminGubun, admGyobuYN, admGyobu, admdisNumber, admSpecialcode, admDate, admProgram, canType, canDate As String
            Public canclientInfo, canclientJumin, Etc1, Etc2, Etc3, Etc4, Etc5, pregYn, admpregYn As String
            ''' <summary>
            ''' Ilsu and toyakIlsu are Double here, while stRecord.Ilsu and the
            ''' accountCalculateRecord day counts are Integer. Transfers between them round.
            ''' </summary>
            Public Auto, Ilsu, toyakIlsu, bonKumak, dmdKumak, chungKumak, dmdRest, admIlsu, admToyakIlsu, admbonKumak, admdmdKumak, admchungKumak As Double
            Public admdmdRest, candmdRest, pregKumak, pregBigup, pregRest, admpregKumak, admpregBigup, admpregRest, canpregRest, m2pregRest As Double
            ''' <summary>
            ''' Initialize resets the plain, adm and can groups together. Clearing only one group
            ''' means assigning those fields directly.
            ''' </summary>
            Public Sub Initialize()
                Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Ibymd = "" : Chymd = "" : Teymd = "" : Jabo = ""
                Kwamok = "" : Gubun = "" : Jumin = "" : Suname = "" : Jongbl = "" : skCode = "" : outKiho = "" : inGubun = ""
                GyobuYN = "" : Gyobu = "" : disNumber = "" : SpecialCode = "" : requestYn = "" : clientInfo = "" : clientJumin = ""
                sendDate = "" : admType = "" : admNumber = "" : admskCode = "" : adminGubun = "" : admGyobuYN = "" : admGyobu = ""
                admdisNumber = "" : admSpecialcode = "" : admDate = "" : admProgram = "" : canType = "" : canDate = ""
                canclientInfo = "" : canclientJumin = "" : Etc1 = "" : Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = "" : pregYn = ""
                admpregYn = "" : Auto = 0 : Ilsu = 0 : toyakIlsu = 0 : bonKumak = 0 : dmdKumak = 0 : chungKumak = 0 : dmdRest = 0
                admIlsu = 0 : admToyakIlsu = 0 : admbonKumak = 0 : admdmdKumak = 0 : admchungKumak = 0 : admdmdRest = 0
                candmdRest = 0 : pregKumak = 0 : pregBigup = 0 : pregRest = 0 : admpregKumak = 0 : admpregBigup = 0 : admpregRest = 0
                canpregRest = 0 : m2pregRest = 0
            End Sub
        End Structure

        ''' <summary>One slice of a bill's period: the ceiling period's first day (Startymd), Sang 0 no ceiling / 1 part of a ceiling period / 2 to its end, Exception for days before the bill.</summary>
        Public Structure termListRecord
            ''' <summary>
            ''' Symd and Eymd bound the slice and Startymd holds the ceiling period's first day. All
            ''' three are strings, so the slice order depends on how they are formatted.
            ''' </summary>
            Public Startymd, Symd, Eymd As String
            ''' <summary>
            ''' Initialize sets Sang to 0 and Exception to False. A reset slice therefore reads as
            ''' "no ceiling" and "not before the bill" until a caller sets them.
            ''' </summary>
            Public Sang As Integer
            Public Exception As Boolean
            Public Sub Initialize()
                Startymd = "" : Symd = "" : Eymd = "" : Sang = 0 : Exception = False
            End Sub
        End Structure

        ''' <summary>
        ''' Only strings, so a default instance holds Nothing in every field until Initialize sets
        ''' them to "".
        ''' </summary>
        Public Structure wjtRecord
            Public Chart, Suname, Jumin, Wj22, Wj23, Wj24 As String
            Public Sub Initialize()
                Chart = "" : Suname = "" : Jumin = "" : Wj22 = "" : Wj23 = "" : Wj24 = ""
            End Sub
        End Structure

        ''' <summary>
        ''' Only strings. The dates Ibymd and itTeymd are kept as text like every other date in this
        ''' class.
        ''' </summary>
        Public Structure ittRecord
            Public Chart, Ibymd, Gubun, Bscode, Drgcode, It6, It14, It17, It30, itTeymd As String
            Public Sub Initialize()
                Chart = "" : Ibymd = "" : Gubun = "" : Bscode = "" : Drgcode = "" : It6 = "" : It14 = "" : It17 = "" : It30 = ""
                itTeymd = ""
            End Sub
        End Structure

        ''' <summary>A receipt (table sn&lt;yyyy&gt;) with its category totals (Str), lines (slR), diagnoses (skR) and payment records.</summary>
        Public Structure snRecord
            ''' <summary>
            ''' A receipt mixes header strings, amounts, flags, embedded payment records, a
            ''' category-total record and two line arrays. Its Initialize is what makes a fresh or
            ''' reused snRecord ready to fill.
            ''' </summary>
            Public Saup, Weibgu, Ymd, Chart, Yuhyung, sunapGu, magamGu, Jinchal, Suname, Fymd, Lymd, Symd As String
            Public Eymd, TongJangNum, TongBank, TongAccount, TongAcctName, TongInymd, TongInname, ComputerName, AuthMsg, Jymd, Num1, Num2 As String
            Public Time, Username, memoMent, Chamgo, MisuSayu, dcSayu, Hbymd, hbSayu, cashYongGubun, sinbunNum, cashYongNum, spinYn As String
            Public prevMagamGu, Gonghyu, Kwamok, kwaMyung, drgCode, bsCode, Jongbl, Pymd, saupNO, Sangho, Daepyo, Juso As String
            Public Gongsang, vCode, yType, tongYn, Tongjang, bankInDate, bankInName, Duty, Etc3, Etc4, Etc5, Etc6 As String
            Public Etc7, Etc8, Etc9, Etc10, Etc12, Etc13, Etc14, dataIndex, cardManual, MediSunapBool, Ending, coronaIndex As String
            Public itGubun, skCode, skCode2, skKwamok, nhicVCode As String
            ''' <summary>
            ''' Each payment amount (Cash, Card, CashYongKumak, misuKumak, dcKumak, hbKumak) has a
            ''' prev and a ki counterpart below, such as prevCash and kiCash. All are independent
            ''' fields, and no code here sums them into kiTotal.
            ''' </summary>
            Public Auto, Number, jAuto, advanceMinusKumak, TongKumak, Cash, Card, CashYongKumak, misuKumak, dcKumak, hbKumak, wonSunapKumak As Double
            Public MisuTot, ChongKumak, chungKumak, boninKumak, bigupKumak, JangKumak, DaebulKumak, sanghanKumak, All100, Chong, BChung, AChong As Double
            Public BChong, jiwonKumak, pregKumak, pregBigup, drugMargin, Schong, bBonKumak, addBigup, notPayKumak, exemptKumak, prevChong, prevChung As Double
            Public PrevBon, prevBigup, prevJang, prevDaebul, prevSang, prevAll100, prevAllChong, prevBChung, prevAChong, prevBChong, prevCash, prevCashYong As Double
            Public prevCard, prevDc, prevMisu, prevHb, kiCash, kiCashYong, kiCard, kiDc, kiMisu, kiHb, kiTotal, restKumak As Double
            Public snKumak, notNapbu, gongKumak, vatKumak, Ilsu, toyakIlsu, etcKumak1, etcKumak2, etcKumak3, etcKumak4, etcKumak5 As Double
            ''' <summary>
            ''' These three Integers are reset to 0. Any meaning given to 0 versus other values lies
            ''' in the code that sets them.
            ''' </summary>
            Public jobGubun, btnGubun, cashAuth As Integer
            ''' <summary>
            ''' Initialize turns every flag off. A fresh receipt starts with calculateTrue, stExist,
            ''' slExist, cashExist and the other Exist flags all False.
            ''' </summary>
            Public Hanbang, cardAuth, notSave, notPrint, rePrint, napbuChecked, submitChecked, stExist, slExist, tjExist, cashExist, cardExist As Boolean
            Public misuExist, prevExist, calculateTrue, mainKwamok, AuthPrint As Boolean
            ''' <summary>
            ''' The payment records are embedded by value. Copying an snRecord duplicates them, and
            ''' Initialize resets each one in place.
            ''' </summary>
            Public cashR As cashRecord
            Public cardR As cardRecord
            Public misuR As misuRecord
            Public tjR As tongJangRecord
            Public MediSunapR As MediSunapRecord
            ''' <summary>
            ''' Str is embedded by value, but its gKumak and bKumak arrays are still references. A
            ''' copied snRecord shares them with the original.
            ''' </summary>
            Public Str As stRecord
            ''' <summary>
            ''' Per the class convention, slot 0 stays blank and lines start at 1, so UBound(slR) is
            ''' 0 right after Initialize. Growing either array needs ReDim Preserve, because a plain
            ''' ReDim drops every line already stored.
            ''' </summary>
            Public slR() As slRecord
            Public skR() As skRecord
            ''' <summary>
            ''' After Initialize, every string is "", every amount 0 and every flag False. slR and
            ''' skR each hold one blank slot 0, and arrays previously shared with a copy are left to
            ''' that copy.
            ''' </summary>
            Public Sub Initialize()
                Saup = "" : Weibgu = "" : Ymd = "" : Chart = "" : Yuhyung = "" : sunapGu = "" : magamGu = "" : Jinchal = ""
                Suname = "" : Fymd = "" : Lymd = "" : Symd = "" : Eymd = "" : TongJangNum = "" : TongBank = "" : TongAccount = ""
                TongAcctName = "" : TongInymd = "" : TongInname = "" : ComputerName = "" : AuthMsg = "" : Jymd = "" : Num1 = ""
                Num2 = "" : Time = "" : Username = "" : memoMent = "" : Chamgo = "" : MisuSayu = "" : dcSayu = "" : Hbymd = ""
                hbSayu = "" : cashYongGubun = "" : sinbunNum = "" : cashYongNum = "" : spinYn = "" : prevMagamGu = ""
                Gonghyu = "" : Kwamok = "" : kwaMyung = "" : drgCode = "" : bsCode = "" : Jongbl = "" : Pymd = "" : saupNO = ""
                Sangho = "" : Daepyo = "" : Juso = "" : Gongsang = "" : vCode = "" : yType = "" : tongYn = "" : Tongjang = ""
                bankInDate = "" : bankInName = "" : Duty = "" : Etc3 = "" : Etc4 = "" : Etc5 = "" : Etc6 = "" : Etc7 = ""
                Etc8 = "" : Etc9 = "" : Etc10 = "" : Etc12 = "" : Etc13 = "" : Etc14 = "" : dataIndex = "" : cardManual = ""
                MediSunapBool = "" : Ending = "" : coronaIndex = "" : itGubun = "" : skCode = "" : skCode2 = "" : skKwamok = ""
                nhicVCode = "" : Auto = 0 : Number = 0 : jAuto = 0 : advanceMinusKumak = 0 : TongKumak = 0 : Cash = 0
                Card = 0 : CashYongKumak = 0 : misuKumak = 0 : dcKumak = 0 : hbKumak = 0 : wonSunapKumak = 0 : MisuTot = 0
                ChongKumak = 0 : chungKumak = 0 : boninKumak = 0 : bigupKumak = 0 : JangKumak = 0 : DaebulKumak = 0 : sanghanKumak = 0
                All100 = 0 : Chong = 0 : BChung = 0 : AChong = 0 : BChong = 0 : jiwonKumak = 0 : pregKumak = 0 : pregBigup = 0
                drugMargin = 0 : Schong = 0 : bBonKumak = 0 : addBigup = 0 : notPayKumak = 0 : exemptKumak = 0 : prevChong = 0
                prevChung = 0 : PrevBon = 0 : prevBigup = 0 : prevJang = 0 : prevDaebul = 0 : prevSang = 0 : prevAll100 = 0
                prevAllChong = 0 : prevBChung = 0 : prevAChong = 0 : prevBChong = 0 : prevCash = 0 : prevCashYong = 0
                prevCard = 0 : prevDc = 0 : prevMisu = 0 : prevHb = 0 : kiCash = 0 : kiCashYong = 0 : kiCard = 0 : kiDc = 0
                kiMisu = 0 : kiHb = 0 : kiTotal = 0 : restKumak = 0 : snKumak = 0 : notNapbu = 0 : gongKumak = 0 : vatKumak = 0
                Ilsu = 0 : toyakIlsu = 0 : etcKumak1 = 0 : etcKumak2 = 0 : etcKumak3 = 0 : etcKumak4 = 0 : etcKumak5 = 0
                jobGubun = 0 : btnGubun = 0 : cashAuth = 0 : Hanbang = False : cardAuth = False : notSave = False : notPrint = False
                rePrint = False : napbuChecked = False : submitChecked = False : stExist = False : slExist = False : tjExist = False
                cashExist = False : cardExist = False : misuExist = False : prevExist = False : calculateTrue = False
                mainKwamok = False : AuthPrint = False : cashR.Initialize() : cardR.Initialize() : misuR.Initialize()
                ' ReDim must come before slot 0's Initialize. ReDim creates a new element whose
                ' strings are Nothing, and Initialize then sets them to "" on the new array rather
                ' than the old one.
                tjR.Initialize() : MediSunapR.Initialize() : Str.Initialize() : ReDim slR(0) : slR(0).Initialize() : ReDim skR(0) : skR(0).Initialize()
            End Sub
        End Structure

        ''' <summary>What to calculate: business unit, visit type (Weibgu 1 inpatient / 2 outpatient), chart, insurance type, period, ceiling period start and ceiling kind.</summary>
        Public Structure calcListRecord
            ''' <summary>
            ''' Symd, Eymd and Startymd have the same names and String type as in termListRecord, so
            ''' a slice's dates can be copied across field by field.
            ''' </summary>
            Public Saup, Weibgu, Chart, Yuhyung, Symd, Eymd, Startymd, sangGubun As String
            Public Sub Initialize()
                Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Symd = "" : Eymd = "" : Startymd = "" : sangGubun = ""
            End Sub
        End Structure

        ''' <summary>The admission of an inpatient calculation.</summary>
        Public Structure calcIbwonRecord
            ''' <summary>
            ''' Admission dates (Ibymd, Chungymd, Teymd) are strings. Only the fields listed are
            ''' reset; there are no amounts here.
            ''' </summary>
            Public Jinchal, Ibymd, Chungymd, Teymd, Jaboyn, Kwamok, Gubun As String
            Public Sub Initialize()
                Jinchal = "" : Ibymd = "" : Chungymd = "" : Teymd = "" : Jaboyn = "" : Kwamok = "" : Gubun = ""
            End Sub
        End Structure

        ''' <summary>The patient of a calculation.</summary>
        Public Structure calcPersonRecord
            ''' <summary>
            ''' Three strings about the patient, reset to "". An accountCalculateRecord embeds this
            ''' by value as wjR.
            ''' </summary>
            Public Suname, Jumin, Jongbl As String
            Public Sub Initialize()
                Suname = "" : Jumin = "" : Jongbl = ""
            End Sub
        End Structure

        ''' <summary>Base amounts by base code (the default of frmYongsu's baseDangaSeek calls).</summary>
        Public Structure calcBaseRecord
            ''' <summary>
            ''' KiYs is an array, so two calcBaseRecord copies share the same base amounts until one
            ''' of them runs Initialize again.
            ''' </summary>
            Public KiYs() As Double
            Public Sub Initialize()
                ' ReDim KiYs(999) gives 1000 zeroed slots, indices 0 to 999. A base code is usable
                ' as an index only in that range; 1000 throws IndexOutOfRangeException. Each call
                ' allocates a new array and discards earlier amounts.
                ReDim KiYs(999)
            End Sub
        End Structure

        ''' <summary>Calculation switches; Hanbang when the department is 한방 (code 80 and above).</summary>
        Public Structure calcSwitchRecord
            ''' <summary>
            ''' Hanbang is Boolean here and in snRecord, but String in slRecord,
            ''' detailCodeListRecord and wjRecord. The types differ, so these fields cannot be
            ''' assigned across without conversion.
            ''' </summary>
            Public Sw3, Sw6 As String
            Public Hanbang As Boolean
            Public Sub Initialize()
                Sw3 = "" : Sw6 = "" : Hanbang = False
            End Sub
        End Structure

        ''' <summary>The visit a calculation belongs to: insurance class, public-expense code, reception row (jr_auto) and its date.</summary>
        Public Structure calcApiRecord
            ''' <summary>
            ''' Jongbl, Gongsang and Ymd are strings, and jrAuto is a Double row number.
            ''' accountCalculateRecord and accountReceiptRecord each embed their own copy.
            ''' </summary>
            Public Jongbl, Gongsang, Ymd As String
            ''' <summary>
            ''' jrAuto is 0 after Initialize, so a visit not yet set reads as row 0.
            ''' </summary>
            Public jrAuto As Double
            Public Sub Initialize()
                Jongbl = "" : Gongsang = "" : Ymd = "" : jrAuto = 0
            End Sub
        End Structure

        ''' <summary>The totals of a calculation: chongKumak covered (patient + insurer), bonKumak patient share, chungKumak insurer share, bigupKumak non-covered, Kumak3 100/100, allChongKumak everything, sangKumak over the ceiling.</summary>
        Public Structure calcTotalRecord
            ''' <summary>
            ''' These are string flags that travel with the totals. A receipt's totals
            ''' (accountReceiptRecord.totR) and a slice's totals (accountCalculateRecord.totR) use
            ''' this same structure.
            ''' </summary>
            Public drgCode, Duty, pregYn, Gonghyu, Night, vCode, yType As String
            ''' <summary>
            ''' Every total is stored independently. No code here keeps allChongKumak equal to
            ''' chongKumak + bigupKumak + Kumak3, so the calculation must set each one.
            ''' </summary>
            Public chongKumak, bonKumak, chungKumak, jangKumak, bigupKumak, Kumak3, Kumak4, daebulKumak, sangKumak, aChongKumak, bChongKumak, bChungKumak As Double
            Public drugMargin, sChong, allChongKumak, jiwonKumak, pregDayKumak, pregBigup, pregRest, pregKumak, sBonKumak, boBonKumak, pChongKumak, pChungKumak As Double
            Public pBonKumak, pBChungKumak, coronaBigupKumak, pCoronaJiwonKumak, bBonKumak, addBigup, notPayKumak, exemptKumak As Double
            ''' <summary>
            ''' Resets all strings and amounts. There are no arrays, so a copied calcTotalRecord is
            ''' independent and summing slices into another instance does not alias them.
            ''' </summary>
            Public Sub Initialize()
                drgCode = "" : Duty = "" : pregYn = "" : Gonghyu = "" : Night = "" : vCode = "" : yType = "" : chongKumak = 0
                bonKumak = 0 : chungKumak = 0 : jangKumak = 0 : bigupKumak = 0 : Kumak3 = 0 : Kumak4 = 0 : daebulKumak = 0
                sangKumak = 0 : aChongKumak = 0 : bChongKumak = 0 : bChungKumak = 0 : drugMargin = 0 : sChong = 0 : allChongKumak = 0
                jiwonKumak = 0 : pregDayKumak = 0 : pregBigup = 0 : pregRest = 0 : pregKumak = 0 : sBonKumak = 0 : boBonKumak = 0
                pChongKumak = 0 : pChungKumak = 0 : pBonKumak = 0 : pBChungKumak = 0 : coronaBigupKumak = 0 : pCoronaJiwonKumak = 0
                bBonKumak = 0 : addBigup = 0 : notPayKumak = 0 : exemptKumak = 0
            End Sub
        End Structure

        ''' <summary>One calculation (a slice of a bill): its inputs, lines, diagnoses, category totals and totals.</summary>
        Public Structure accountCalculateRecord
            ''' <summary>
            ''' jinryoIlsu and toyakIlsu are Integer day counts. Firstymd is a date kept as a
            ''' string.
            ''' </summary>
            Public Jinchal, Firstymd As String
            Public jinryoIlsu, toyakIlsu As Integer
            Public clR As calcListRecord
            Public itR As calcIbwonRecord
            Public wjR As calcPersonRecord
            ''' <summary>
            ''' kbysR carries the KiYs array. Assigning one accountCalculateRecord to another shares
            ''' the base amounts until one is initialized again.
            ''' </summary>
            Public kbysR As calcBaseRecord
            Public totR As calcTotalRecord
            Public sntR As snTotalRecord
            Public swR As calcSwitchRecord
            Public apiR As calcApiRecord
            ''' <summary>
            ''' trR and dsR follow the class convention of a blank slot 0 with lines from 1. After
            ''' Initialize, UBound of each is 0, meaning no lines yet.
            ''' </summary>
            Public trR() As treatmentRecord
            Public dsR() As diseaseRecord
            ''' <summary>
            ''' Initialize resets every embedded record in place, then rebuilds both arrays with a
            ''' blank slot 0.
            ''' </summary>
            Public Sub Initialize()
                Jinchal = "" : Firstymd = "" : jinryoIlsu = 0 : toyakIlsu = 0 : clR.Initialize() : itR.Initialize() : wjR.Initialize()
                ' kbysR.Initialize() allocates a fresh 1000-element base array on every call, so
                ' resetting a calculation also discards base amounts loaded for an earlier one.
                kbysR.Initialize() : totR.Initialize() : sntR.Initialize() : swR.Initialize() : apiR.Initialize() : ReDim trR(0) : trR(0).Initialize()
                ReDim dsR(0) : dsR(0).Initialize()
            End Sub
        End Structure

        ''' <summary>A whole bill: its slices (tlR from 1) and the sum of their totals.</summary>
        Public Structure accountReceiptRecord
            ''' <summary>
            ''' jinryoIlsu is Integer, matching accountCalculateRecord.jinryoIlsu, so slice day
            ''' counts can be added across without conversion.
            ''' </summary>
            Public jinryoIlsu As Integer
            Public totR As calcTotalRecord
            Public apiR As calcApiRecord
            ''' <summary>
            ''' tlR keeps slot 0 blank. After Initialize, UBound(tlR) is 0; with three slices filled
            ''' at 1, 2 and 3, UBound is 3.
            ''' </summary>
            Public tlR() As termListRecord
            Public Sub Initialize()
                ' ReDim tlR(0) drops every previous slice. Initialize slot 0 runs after it so the
                ' new blank element holds "" rather than Nothing.
                jinryoIlsu = 0 : totR.Initialize() : apiR.Initialize() : ReDim tlR(0) : tlR(0).Initialize()
            End Sub
        End Structure

        ''' <summary>
        ''' jrRecord holds only strings and Doubles, so an assignment copies it whole.
        ''' </summary>
        Public Structure jrRecord
            Public Saup, Weibgu, Chart, Yuhyung, Jinchal, Dd, Ymd, Chojae, Yewe, Time, Username, Suname As String
            Public Jumin, birthDay, SaupKiho, Jungno, Piboname, Jongbl, SisulKiho, Kwamok, Sex, Etc6, Etc7, Etc8 As String
            Public Etc9, Etc10, Etc11, Etc13, Etc14, Etc15, Etc20, Etc21, Etc22, Etc23, Etc24, Etc25 As String
            Public docJinchal, docKind, docMeonheo, encType, skCode, skKwamok, Gongje, Gongsang, ChkTime, sjHuhyu, sjGubun, Stat As String
            Public Simsa, Gongdong, Jy, Caltext, Jr1, Jr2, Jr3, Jr4, Jr12, Jr13, jrEtc1, jrEtc2 As String
            Public jrEtc7, jrEtc8, jrEtc9, Vcode, Np, disNumber, docDate, docUser, inCert, docCert, bohunGubun, Pulv As String
            ''' <summary>
            ''' Gyobu is Double here but Integer in slRecord and treatmentRecord. Auto, like
            ''' snRecord.Auto, is a Double row number.
            ''' </summary>
            Public Auto, Age, Toyak, Chong, Bon, Chung, Bigub, Gyobu, Chongto, Gigan, teChongto As Double
            Public Sub Initialize()
                Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Jinchal = "" : Dd = "" : Ymd = "" : Chojae = ""
                Yewe = "" : Time = "" : Username = "" : Suname = "" : Jumin = "" : birthDay = "" : SaupKiho = "" : Jungno = ""
                Piboname = "" : Jongbl = "" : SisulKiho = "" : Kwamok = "" : Sex = "" : Etc6 = "" : Etc7 = "" : Etc8 = ""
                Etc9 = "" : Etc10 = "" : Etc11 = "" : Etc13 = "" : Etc14 = "" : Etc15 = "" : Etc20 = "" : Etc21 = "" : Etc22 = ""
                Etc23 = "" : Etc24 = "" : Etc25 = "" : docJinchal = "" : docKind = "" : docMeonheo = "" : encType = ""
                skCode = "" : skKwamok = "" : Gongje = "" : Gongsang = "" : ChkTime = "" : sjHuhyu = "" : sjGubun = ""
                Stat = "" : Simsa = "" : Gongdong = "" : Jy = "" : Caltext = "" : Jr1 = "" : Jr2 = "" : Jr3 = "" : Jr4 = ""
                Jr12 = "" : Jr13 = "" : jrEtc1 = "" : jrEtc2 = "" : jrEtc7 = "" : jrEtc8 = "" : jrEtc9 = "" : Vcode = ""
                Np = "" : disNumber = "" : docDate = "" : docUser = "" : inCert = "" : docCert = "" : bohunGubun = ""
                Pulv = "" : Auto = 0 : Age = 0 : Toyak = 0 : Chong = 0 : Bon = 0 : Chung = 0 : Bigub = 0 : Gyobu = 0 : Chongto = 0
                Gigan = 0 : teChongto = 0
            End Sub
        End Structure

        ''' <summary>
        ''' Line fields like slRecord's, but with Ymd and no snAuto, Seq, Symd or the other
        ''' receipt-only codes. Hanbang is a string here.
        ''' </summary>
        Public Structure detailCodeListRecord
            Public Ymd, ysCode, yCode, ysMyung, Yakgu, hCode, mCode, Gasan, ysGu, Gu, Wecode, addCode As String
            Public Fymd, Lymd, dpGubun, dpCode, dpYoyangkiho, ohCode, omCode, Saup, Hanbang As String
            ''' <summary>
            ''' Amounts are stored as assigned. Nothing here derives Kumak from Danga or the shares
            ''' from Kumak.
            ''' </summary>
            Public Ilto, Haesu, Chongto, hToyak, Danga, Kumak, mDanga, cDanga, drugMargin, bonKumak, chungKumak, allKumak As Double
            Public selectKumak, bigupKumak As Double
            Public Sub Initialize()
                Ymd = "" : ysCode = "" : yCode = "" : ysMyung = "" : Yakgu = "" : hCode = "" : mCode = "" : Gasan = ""
                ysGu = "" : Gu = "" : Wecode = "" : addCode = "" : Fymd = "" : Lymd = "" : dpGubun = "" : dpCode = ""
                dpYoyangkiho = "" : ohCode = "" : omCode = "" : Saup = "" : Hanbang = "" : Ilto = 0 : Haesu = 0 : Chongto = 0
                hToyak = 0 : Danga = 0 : Kumak = 0 : mDanga = 0 : cDanga = 0 : drugMargin = 0 : bonKumak = 0 : chungKumak = 0
                allKumak = 0 : selectKumak = 0 : bigupKumak = 0
            End Sub
        End Structure

        ''' <summary>
        ''' detailPrintRecord holds strings, a page count, an image reference, three embedded
        ''' sub-totals and a line array.
        ''' </summary>
        Public Structure detailPrintRecord
            Public Saup, Weibgu, Chart, Yuhyung, Symd, Eymd, Suname, Sex, Jongbl, Gongsang, yuhyungMyung, hosName As String
            Public hosTel, hosSaupNO, hosDaepyo, barcodeNumber, barcodeFile, guadianName, guadianRelation, Pymd, pGigan, bsCode As String
            Public Pages As Integer
            ''' <summary>
            ''' imgBarcode is a reference. Copying the record shares the same Image object, and
            ''' Initialize only sets the reference to Nothing.
            ''' </summary>
            Public imgBarcode As Image
            ''' <summary>
            ''' The three totals are embedded by value as snTotalSubRecord, so each copy of the
            ''' print record has its own amounts.
            ''' </summary>
            Public tstsR, dstsR, rstsR As snTotalSubRecord
            ''' <summary>
            ''' dclR keeps the class convention of a blank slot 0 after Initialize. Adding lines
            ''' needs ReDim Preserve to keep earlier ones.
            ''' </summary>
            Public dclR() As detailCodeListRecord
            Public Sub Initialize()
                Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Symd = "" : Eymd = "" : Suname = "" : Sex = "" : Jongbl = ""
                Gongsang = "" : yuhyungMyung = "" : hosName = "" : hosTel = "" : hosSaupNO = "" : hosDaepyo = "" : barcodeNumber = ""
                barcodeFile = "" : guadianName = "" : guadianRelation = "" : Pymd = "" : pGigan = "" : bsCode = "" : Pages = 0
                ' Pages returns to 0 and imgBarcode to Nothing here. dclR is rebuilt so only slot
                ' 0 exists, and it is blank.
                imgBarcode = Nothing : tstsR.Initialize() : dstsR.Initialize() : rstsR.Initialize() : ReDim dclR(0) : dclR(0).Initialize()
            End Sub
        End Structure

        ''' <summary>
        ''' All fields are strings except Auto, a Double. A default instance holds Nothing in each
        ''' string until Initialize.
        ''' </summary>
        Public Structure wjRecord
            Public Chart, Suname, Jumin, Tel, Post, Bunji, Juso, hpTel, Email, birthDay, ptSeq, Gongje As String
            Public Fymd, Lymd, Chamgo, Kwamok, Jinchal, Xray, ibDC, weDC, Mansung, Hanbang, bigupChk, Marry As String
            Public motherJumin, motherName, Pregnant, Etc4, Etc8, Etc9, Etc10, Etc11, Etc12, Etc13, Etc14, Etc15 As String
            Public Um, Black, Memo, Wekuk As String
            ''' <summary>
            ''' Auto is Double, like the other row numbers in this class, and is reset to 0.
            ''' </summary>
            Public Auto As Double
            Public Sub Initialize()
                Chart = "" : Suname = "" : Jumin = "" : Tel = "" : Post = "" : Bunji = "" : Juso = "" : hpTel = "" : Email = ""
                birthDay = "" : ptSeq = "" : Gongje = "" : Fymd = "" : Lymd = "" : Chamgo = "" : Kwamok = "" : Jinchal = ""
                Xray = "" : ibDC = "" : weDC = "" : Mansung = "" : Hanbang = "" : bigupChk = "" : Marry = "" : motherJumin = ""
                motherName = "" : Pregnant = "" : Etc4 = "" : Etc8 = "" : Etc9 = "" : Etc10 = "" : Etc11 = "" : Etc12 = ""
                Etc13 = "" : Etc14 = "" : Etc15 = "" : Um = "" : Black = "" : Memo = "" : Wekuk = "" : Auto = 0
            End Sub
        End Structure

        ''' <summary>
        ''' Six of these seven fields share their names and String type with snRecord (Saup, Weibgu,
        ''' Chart, Yuhyung, Jinchal, Ymd). Dd has no snRecord counterpart but matches jrRecord.Dd.
        ''' </summary>
        Public Structure reSnRecord
            Public Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, Dd As String
            Public Sub Initialize()
                Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Jinchal = "" : Ymd = "" : Dd = ""
            End Sub
        End Structure
    End Class

End Namespace

' Builds receipt records for the frmYongsu form from a calculated account record, and works out
' how much of the patient's own charge goes over a yearly ceiling. snRecordSetting copies header
' fields from the form-level billR and adds the totals in acR.totR into an snRecord. It then
' appends detail rows through stRecordAdd, slRecordAdd and skRecordAdd. limitKumakCalculate gets a
' ceiling amount from LimitKumakSeek, which reads the jk table, and writes the excess into
' acR.totR.sangKumak and acR.sntR.sangKumak. snRecordSetting subtracts that field, so for the
' excess to reach the receipt totals, limitKumakCalculate must run on acR before snRecordSetting.
' The methods share billR, Admission, WSREC, WKSREC and myCon.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports pelnodexControls.clsControls

Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm


    ''' <summary>
    ''' Fills osnR for one account piece. The amount fields use +=, so calling it again with the
    ''' same osnR sums several pieces into one receipt. Header fields such as Ymd, Chart and Number
    ''' are overwritten on each call. The slR and skR arrays only grow, through appends.
    ''' </summary>
    Private Sub snRecordSetting(ByRef osnR As snRecord,
                                acR As accountCalculateRecord,
                                jobGubun As String,
                        hanIbwon As Boolean,
                        Optional tHanbang As Boolean = False)

        osnR.jobGubun = jobGubun
        Dim kwamokYmd As String

        With osnR

            ' When billR.Weibgu is "1", the department depends on whether hanIbwon and tHanbang
            ' are equal. If they are equal, it takes acR.itR.Jinchal, or the bshJinchalSeek result
            ' when the "영수증진료실설정" base-list entry is present. If they differ, it takes acR.Jinchal
            ' when that entry is present, and otherwise only fills a blank department.
            If (Trim(billR.Weibgu) = "1") Then
                If (hanIbwon = True) Then
                    If (tHanbang = True) Then
                        osnR.Jinchal = acR.itR.Jinchal
                        If (clsBaseList.Exists("영수증진료실설정", "사용")) Then osnR.Jinchal = bshJinchalSeek(myCon, acR.clR.Chart, acR.itR.Ibymd, acR.clR.Eymd)
                    Else
                        '//수정진료실
                        If (clsBaseList.Exists("영수증진료실설정", "사용")) Then
                            osnR.Jinchal = acR.Jinchal
                        Else
                            ' A department left by an earlier call on the same osnR is kept;
                            ' acR.Jinchal is used only while it is still blank.
                            If (Trim(osnR.Jinchal) = "") Then osnR.Jinchal = acR.Jinchal
                        End If
                    End If
                Else
                    If (tHanbang = True) Then
                        If (clsBaseList.Exists("영수증진료실설정", "사용")) Then
                            osnR.Jinchal = acR.Jinchal
                        Else
                            If (Trim(osnR.Jinchal) = "") Then osnR.Jinchal = acR.Jinchal
                        End If
                    Else
                        osnR.Jinchal = acR.itR.Jinchal
                        If (clsBaseList.Exists("영수증진료실설정", "사용")) Then osnR.Jinchal = bshJinchalSeek(myCon, acR.clR.Chart, acR.itR.Ibymd, acR.clR.Eymd)
                    End If
                End If

                '//20160118
                If (Trim(osnR.Jinchal) <> "" And Trim(osnR.Saup) = "") Then
                    ' The business unit is derived from the department only when a department is
                    ' known and no unit is set yet. The date is acR.Firstymd when it is non-blank,
                    ' otherwise acR.clR.Symd, and the same date is used for the Kwamok lookup
                    ' below.
                    osnR.Saup = DoctorSaupSeek3(osnR.Jinchal, If(Trim(acR.Firstymd) <> "", acR.Firstymd, acR.clR.Symd))
                End If

                osnR.itGubun = Trim(acR.itR.Gubun)
                kwamokYmd = If(Trim(acR.Firstymd) <> "", acR.Firstymd, acR.clR.Symd)

            Else
                ' For any other Weibgu value, the department and business unit come straight from
                ' billR, with acR.Jinchal as the fallback for a blank department.
                osnR.Jinchal = billR.Jinchal       '// 진료과
                If (Trim(osnR.Jinchal) = "") Then osnR.Jinchal = acR.Jinchal
                osnR.Saup = billR.Saup             '//사업장
                kwamokYmd = acR.clR.Symd
            End If

            .Weibgu = billR.Weibgu     '// 외래/입원 구분

            .Ymd = billR.Ymd           '// 영수증 발생 일자
            .Chart = billR.Chart        '// 차트번호
            .Yuhyung = billR.Yuhyung   '// 유형
            .Fymd = billR.Symd
            .Lymd = billR.Eymd
            ' The gross total adds the covered total, the non-covered amount, Kumak3 and the
            ' p-prefixed total from the same totR.
            .ChongKumak += acR.totR.chongKumak + acR.totR.bigupKumak + acR.totR.Kumak3 + acR.totR.pChongKumak
            .chungKumak += acR.totR.chungKumak + acR.totR.pChungKumak '// 총 금액수
            ' Patient charge is built by adding and subtracting totR fields. For example,
            ' boBonKumak 10000, sangKumak 2000, jiwonKumak 1000, bigupKumak 5000, Kumak3 3000 and
            ' all others 0 give 10000 - 2000 - 1000 + 5000 + 3000 = 15000 added to boninKumak.
            .boninKumak += acR.totR.boBonKumak -                    '// 본인 부담금
                                 acR.totR.sangKumak -
                                 acR.totR.jiwonKumak -
                                 acR.totR.daebulKumak +
                                 acR.totR.bigupKumak +
                                 acR.totR.Kumak3 -
                                 acR.totR.pregKumak +
                                 acR.totR.pBonKumak -
                                 acR.totR.coronaBigupKumak -
                                 acR.totR.pCoronaJiwonKumak

            .bigupKumak += acR.totR.bigupKumak
            .JangKumak += acR.totR.jangKumak  '// 장려금??
            .jiwonKumak += acR.totR.jiwonKumak + acR.totR.pCoronaJiwonKumak
            .pregKumak += acR.totR.pregKumak
            .pregBigup += acR.totR.pregBigup  '//20160513
            .DaebulKumak += acR.totR.daebulKumak  '// 대불금
            .sanghanKumak += acR.totR.sangKumak '// 총상한초과 금액
            .All100 += acR.totR.Kumak3

            .Chong += acR.totR.allChongKumak                  '// 청구분 총 금액수

            '// 급여의 총본인 일부보 금액
            .BChung += acR.totR.bChungKumak +
                                 acR.totR.pBChungKumak '// 본인부담 일부부담
            .AChong += acR.totR.aChongKumak
            .BChong += acR.totR.bChongKumak

            .drugMargin += acR.totR.drugMargin

            .Schong += acR.totR.sChong         '// 본인부담상한액하 초과액본인 부담

            .Ilsu += acR.jinryoIlsu              '// 실제진료일수
            .toyakIlsu += acR.toyakIlsu

            .bBonKumak += acR.totR.bBonKumak '// 비급여 본인부담금(selectKumak제외한 비급여본인결제액)  과거 관계로 처리
            .addBigup += acR.totR.addBigup  '// 추가 1끼니 식대

            .Suname = Trim(acR.wjR.Suname)
            .Gonghyu = acR.totR.Gonghyu

            ' A night flag turns Gonghyu into "2" unless it is already "1", so "1" takes
            ' precedence over the night marker.
            If (Trim(.Gonghyu) <> "1" And Trim(acR.totR.Night) = "1") Then
                .Gonghyu = "2"
            End If

            ' Uses the department settled above and kwamokYmd, which the Weibgu branch has set.
            ' kwaMyung is later looked up with "16" prefixed to this Kwamok.
            .Kwamok = KwamokSeek(myCon, osnR.Jinchal, kwamokYmd)

            .drgCode = acR.totR.drgCode   '//20171010

            .bsCode = Admission.Bscode
            .Jongbl = acR.apiR.Jongbl
            .Pymd = Format(DateTime.Now, "yyyyMMdd")  ' 발행 접수일자

            ' WKSREC is indexed by the numeric business unit. When Saup is blank or 0, the
            ' business number, name, representative and address keep whatever values osnR already
            ' had.
            If (Val(.Saup) > 0) Then
                .saupNO = WKSREC(CInt(.Saup)).SaupNo    '//사업자번호
                .Sangho = WKSREC(CInt(.Saup)).SangHo    '//상호
                .Daepyo = WKSREC(CInt(.Saup)).Daepyo    '//대표자
                .Juso = WKSREC(CInt(.Saup)).Address     '//주소
            End If

            '//2015-02-20
            .Duty = acR.totR.Duty       '//의료원장코드 2015-01-20
            '//2017-06-01
            .Gongsang = acR.apiR.Gongsang

            .vCode = acR.totR.vCode '//2017년 4월

            '//2021-01-01
            .yType = acR.totR.yType '//산정특례 2020-08월추가.

            .notPayKumak += acR.totR.notPayKumak

            '//2017-01-20
            .kwaMyung = ktMyungSeek("16" & osnR.Kwamok) '//2020년변경  "15"

            .Hanbang = tHanbang
            '//2014-01-20
            If (Trim(.Weibgu) = "2") Then
                ' For Weibgu "2" the auto flag and date come from acR.apiR; for every other value
                ' they come from Admission.It30 and Admission.Ibymd.
                .jAuto = acR.apiR.jrAuto
                .Jymd = acR.apiR.Ymd
            Else
                .jAuto = Val(Admission.It30)
                .Jymd = Admission.Ibymd
            End If

            ' sunapGu is "3" for Weibgu "1" unless the it table row for this chart and admission
            ' date has it_gubun "2", in which case it is "2". For every other Weibgu value it is
            ' "1".
            If (Trim(.Weibgu) = "1") Then

                '//2020년 2월 27일
                'sunapGu 1=선결제 2=확인결제 3=외래수진추가
                .sunapGu = "3"
                '//제증명 수납 구분 MEDICAL_REQ  재정보정 20200922(화)  mREQ
                If (ItData.GetModel(" it_gubun ", " AND it_chart = '" & Replace(.Chart, "'", "''") & "' AND it_ibymd = '" & Replace(acR.itR.Ibymd, "'", "''") & "' ").gubun = "2") Then
                    .sunapGu = "2"
                End If

            Else
                'sunapGu 1=선결제 2=확인결제 3=외래수진추가
                .sunapGu = "1"
            End If

            '//2018년 7월 산정특례 보정
            '//2018년 8월 아프리카돼지열병 관련 보호복 비급여 따른 추가
            .magamGu = magamGubunCheck()

            ' These calls append acR's detail rows to osnR's arrays rather than replace them, so
            ' repeated calls on one osnR keep earlier rows.
            stRecordAdd(osnR.Str, acR.sntR, acR.jinryoIlsu)
            slRecordAdd(osnR.slR, acR.trR, acR.apiR.Gongsang, acR.swR.Hanbang)
            skRecordAdd(osnR.skR, acR.dsR)

            ' The receipt number is looked up for the receipt date and converted with Val, so a
            ' non-numeric result becomes 0.
            .Number = Val(maxYongsuNumberSeek(.Ymd))  '//2016년 6월 5일
            .skCode = ""
            .skCode2 = ""
            .skKwamok = ""
            ' The disease array is read from index 1, with index 0 unused. skCode takes the first
            ' diagnosis and skCode2 the second, each with dots removed, e.g. "A01.1" becomes
            ' "A011". With no diagnoses both stay blank.
            If (UBound(acR.dsR) > 0) Then
                .skCode = Replace(acR.dsR(1).skCode, ".", "")
                .skKwamok = Trim(acR.dsR(1).Kwamok)
            End If
            If (UBound(acR.dsR) > 1) Then .skCode2 = Replace(acR.dsR(2).skCode, ".", "")
            '//20180416(월) 국민, 건강보험 여부 변수
            If (Trim(.nhicVCode) = "") Then

                ' nhicVCode is only set when it is still blank, so once "1" it stays "1" on later
                ' calls. It becomes "1" when Sw3 or Sw6 is "Y" or "S", in either case.
                If (UCase(acR.swR.Sw6) = "Y" Or UCase(acR.swR.Sw6) = "S" Or UCase(acR.swR.Sw3) = "S" Or UCase(acR.swR.Sw3) = "Y") Then
                    .nhicVCode = "1"
                End If

            End If

            '//2018-04-18
            .dataIndex = billR.dataIndex
            '//2020년 3월
            .coronaIndex = billR.coronaIndex
            '//2019-01-13
            .exemptKumak += acR.totR.exemptKumak

            ' etcKumak3 copies the running exemptKumak total, not just this piece's share.
            .etcKumak3 = .exemptKumak
            .Username = CurrentUser.ID

        End With

    End Sub


    ''' <summary>
    ''' Sets the over-ceiling part of the patient's own charge on acR. prevBonKumak and pbonKumak
    ''' are amounts already charged, and acR.totR.bonKumak is the current charge. When neither
    ''' branch applies, sangKumak keeps its existing value.
    ''' </summary>
    Private Sub limitKumakCalculate(ByVal prevBonKumak As Double,
                                    ByVal pbonKumak As Double,
                                    ByVal psangKumak As Double,
                                    ByRef acR As accountCalculateRecord)

        ' The calculation is skipped when Setup242 is "Y", or when it is "P" and Admission.It14 is
        ' "9", and in both cases clR.Startymd is not earlier than Setup162. Dates are yyyyMMdd
        ' strings, so the string comparison follows date order.
        If (Not ((UCase(WSREC.Setup242) = "Y" And Trim(acR.clR.Startymd) >= Trim(WSREC.Setup162)) Or _
                            (UCase(WSREC.Setup242) = "P" And Trim(acR.clR.Startymd) >= Trim(WSREC.Setup162) And Trim(Admission.It14) = "9"))) Then


            Dim bohumKumak As Double = LimitKumakSeek(acR.clR.Startymd, acR.clR.Saup, acR.clR.sangGubun)
            Dim totalBonKumak As Double = pbonKumak


            '//2019년 7월 한도액 적용
            If (Microsoft.VisualBasic.Left(acR.clR.Startymd, 4) = Microsoft.VisualBasic.Left(acR.itR.Ibymd, 4)) Then totalBonKumak += prevBonKumak

            ' Example: ceiling 1,000,000, prior total 900,000 and current 200,000. The first test
            ' fails, and 1,100,000 exceeds the ceiling, so sangKumak = 1,100,000 - 1,000,000 =
            ' 100,000. With a prior total of 1,050,000 the whole current 200,000 becomes
            ' sangKumak.
            If (totalBonKumak > bohumKumak) Then
                '//이전 거래내역으로 회차가 넘어갔을 때
                acR.totR.sangKumak = acR.totR.bonKumak
                acR.sntR.sangKumak = acR.totR.sangKumak
            ElseIf ((totalBonKumak + acR.totR.bonKumak) > bohumKumak) Then
                '//본거래에서 회차가 넘어갔을 때
                acR.totR.sangKumak = totalBonKumak + acR.totR.bonKumak - bohumKumak
                acR.sntR.sangKumak = acR.totR.sangKumak
            End If

        End If


    End Sub
    ''' <summary>
    ''' Appends one slRecord per treatment row to oslR. Both arrays treat index 0 as unused, so
    ''' copying starts at otrR(1) and new rows go after the current upper bound. An otrR with upper
    ''' bound 0 adds nothing.
    ''' </summary>
    Private Sub slRecordAdd(ByRef oslR() As slRecord,
                        ByRef otrR() As treatmentRecord,
                        Optional ByVal Gongsang As String = "",
                        Optional ByVal tHanbang As Boolean = False)
        Dim slU As Long = UBound(oslR)
        Dim trU As Long = UBound(otrR)
        Dim i As Long
        Dim hmCODE As String

        For i = 1 To trU
            slU = slU + 1
            ReDim Preserve oslR(slU)

            With oslR(slU)
                .ysCode = Trim(otrR(i).ysCode)
                .yCode = Trim(otrR(i).yCode)
                .ysMyung = Trim(otrR(i).ysMyung)
                .Yakgu = Trim(otrR(i).Yakgu)
                .hCode = Trim(otrR(i).hCode)
                .mCode = Trim(otrR(i).mCode)
                .Gasan = Trim(otrR(i).Gasan)
                .ysGu = Trim(otrR(i).jkGu)
                .Gu = Trim(otrR(i).Gu)
                .Wecode = Trim(otrR(i).Wecode)
                .Ilto = otrR(i).Ilto
                .Haesu = otrR(i).Haesu
                .Chongto = otrR(i).Chongto
                .hToyak = otrR(i).hToyak
                .Danga = otrR(i).Danga
                ' The amount is recomputed from unit price × daily quantity × total count rather
                ' than copied. For example, Danga 1000, Ilto 2 and Chongto 3 give RoundD(6000).
                ' Haesu is not part of it.
                .Kumak = RoundD(.Danga * .Ilto * .Chongto)
                .mDanga = otrR(i).mDanga
                .cDanga = otrR(i).cDanga
                .drugMargin = otrR(i).drugMargin
                .ohCode = Trim(otrR(i).ohCode)
                .omCode = Trim(otrR(i).omCode)
                .dpGubun = Trim(otrR(i).dpGubun)
                .dpCode = Trim(otrR(i).dpCode)
                .dpYoyangkiho = Trim(otrR(i).dpYoyangkiho)

                .Symd = Trim(otrR(i).Ymd)
                .exCode = Trim(otrR(i).extendCode)
                .addCode = Trim(otrR(i).addCode)

                .Bohoon = Trim(otrR(i).Bohoon)  '//2014-11-20 사후사전구분

                '//20151229
                .outMed = "0"
                ' Flags the row with "1" only when both the item code and the sub code are "03";
                ' every other row gets "0".
                If (Trim(.hCode) = "03" And Trim(.mCode) = "03") Then .outMed = "1"

                '//2014년 5월
                .notAdd = Trim(otrR(i).notAdd)
                ' Normalises notAdd so that anything other than "1", including blank, is stored as
                ' "0".
                If (Trim(.notAdd) <> "1") Then .notAdd = "0"

                .Chamgo = Trim(otrR(i).Chamgo)

                '//2015-01-20
                .Gyobu = CInt(otrR(i).Gyobu)

                '//2015-12-01
                .U100 = otrR(i).U100

                '//2014년 06월 23일
                hmCODE = hmCodeSeek(.ohCode, .omCode, .Yakgu, .Gu, .dpGubun, Gongsang, .U100)
                ' The lookup result is split positionally: characters 1–2 go to ehCode and
                ' characters 3–4 go to emCode. A shorter result leaves these short or blank.
                .ehCode = Mid(hmCODE, 1, 2)
                .emCode = Mid(hmCODE, 3, 2)

                '//2018-08-28
                .bonKumak = otrR(i).bonKumak
                .chungKumak = otrR(i).chungKumak
                .allKumak = otrR(i).allKumak
                .selectKumak = otrR(i).selectKumak
                .bigupKumak = otrR(i).bigupKumak

                .Hanbang = If(tHanbang, "1", "0")

                '//2019-02-14
                .bonIndex = otrR(i).bonIndex

                .Fymd = otrR(i).Fymd
                .Lymd = otrR(i).Lymd

                .Saup = otrR(i).Saup

            End With

        Next

    End Sub

    ''' <summary>
    ''' Appends one skRecord per diagnosis from odsR(1) onward after oskR's current upper bound,
    ''' trimming each text field.
    ''' </summary>
    Private Sub skRecordAdd(ByRef oskR() As skRecord,
                            ByRef odsR() As diseaseRecord)
        Dim skU As Long = UBound(oskR)
        Dim dsU As Long = UBound(odsR)
        Dim i As Long

        For i = 1 To dsU
            skU = skU + 1
            ReDim Preserve oskR(skU)

            With oskR(skU)
                .skCode = Trim(odsR(i).skCode)
                .skGubun = Trim(odsR(i).skGubun)
                ' The first diagnosis of each call is forced to category "1", even when oskR
                ' already held rows from an earlier call.
                If (i = 1) Then .skGubun = "1" '//2018년 6월

                ' Any category other than "1" or "3" becomes "2". For example, "4" or blank gives
                ' "2".
                If (Trim(.skGubun) <> "1" And Trim(.skGubun) <> "3") Then .skGubun = "2" '//2015년 1.6일
                .skMyung = Trim(odsR(i).skMyung)
                .Kwamok = Trim(odsR(i).Kwamok)

                .Symd = Trim(odsR(i).Symd)
                .Sanghae = Trim(odsR(i).Sanghae)

                .SpecialCode = Trim(odsR(i).specialCode)

                .Result = Trim(odsR(i).Result)
                .Part = Trim(odsR(i).Part)
                .docType = Trim(odsR(i).docKind) '//2017년 9월 셔틀링 구분
                .docMeonheo = Trim(odsR(i).docMeonheo)
            End With

        Next

    End Sub

    ''' <summary>
    ''' Returns the ceiling amount for a date and business unit. Saup must convert with CInt,
    ''' because it indexes WKSREC. The jk code is one of three variants chosen by WKSREC's kSetup10
    ''' being "M" and by WSREC.CityYn. The suffix is "193", except for dates from 20100101 up to but
    ''' not including 20140101 with sangGubun 1 ("252") or 2 ("253").
    ''' </summary>
    Private Function LimitKumakSeek(ByVal Ymd As String,
                                    ByVal Saup As String,
                                    Optional ByVal sangGubun As String = "") As Double
        Dim Ju7 As Double
        Dim tmp As DataTable
        Dim Jk As String
        Dim s As String

        '//1월 최근값은 2014년 2월 19일 이후
        If (Trim(Ymd) >= "20140101") Then
            If (UCase(WKSREC(CInt(Saup)).kSetup10) = "M") Then
                If (WSREC.CityYn) Then Jk = "ZZZ92193"
                If (WSREC.CityYn = False) Then Jk = "ZZZ93193"
            Else
                Jk = "ZZZ91193"
            End If
        Else

            '//2010-02-01
            If (Trim(Ymd) < "20100101" Or Val(sangGubun) = 0) Then
                ' Dates before 20100101, or a sangGubun of 0 or non-numeric, use the same "193"
                ' codes as dates from 20140101 on.
                If (UCase(WKSREC(CInt(Saup)).kSetup10) = "M") Then
                    If (WSREC.CityYn) Then Jk = "ZZZ92193"
                    If (WSREC.CityYn = False) Then Jk = "ZZZ93193"
                Else
                    Jk = "ZZZ91193"
                End If
            Else
                If (Val(sangGubun) = 1) Then
                    '//일반폐암 은행
                    If (UCase(WKSREC(CInt(Saup)).kSetup10) = "M") Then
                        If (WSREC.CityYn) Then Jk = "ZZZ92252"
                        If (WSREC.CityYn = False) Then Jk = "ZZZ93252"
                    Else
                        Jk = "ZZZ91252"
                    End If
                ElseIf (Val(sangGubun) = 2) Then
                    '//대장암
                    If (UCase(WKSREC(CInt(Saup)).kSetup10) = "M") Then
                        If (WSREC.CityYn) Then Jk = "ZZZ92253"
                        If (WSREC.CityYn = False) Then Jk = "ZZZ93253"
                    Else
                        Jk = "ZZZ91253"
                    End If
                Else
                    If (UCase(WKSREC(CInt(Saup)).kSetup10) = "M") Then
                        If (WSREC.CityYn) Then Jk = "ZZZ92193"
                        If (WSREC.CityYn = False) Then Jk = "ZZZ93193"
                    Else
                        Jk = "ZZZ91193"
                    End If
                End If
            End If

        End If

        Ju7 = 0
        s = ""
        ' Takes jk_bodanga from rows with this code effective on or before Ymd, newest first, so
        ' row 0 holds the value in force on that date.
        s = s & vbLf & "SELECT jk_bodanga FROM jk "
        s = s & vbLf & "WHERE jk_code = '" & Jk & "' "
        s = s & vbLf & "AND jk_ymd <= '" & Replace(Ymd, "'", "''") & "' "
        s = s & vbLf & "ORDER BY jk_ymd DESC "

        tmp = My_SELECT(myCon, s, WSREC.DBDir)
        ' No matching row, or a non-numeric value, yields 0.
        If (tmp.Rows.Count = 0) Then
            Ju7 = 0
        Else
            If (IsNumeric(Trim(tmp.Rows(0)("jk_bodanga") & ""))) Then
                Ju7 = CType(CDec(Trim(tmp.Rows(0)("jk_bodanga") & "")), Double)
            Else
                Ju7 = 0
            End If
        End If
        tmp = Nothing

        LimitKumakSeek = Ju7

    End Function

    Private Function LimitCheck(ByVal Startymd As String) As Double
        Dim tmp As Double = 0

        Return tmp
    End Function

    Private Sub limitSpreadAdd(ByVal Symd As String,
                     ByVal Eymd As String,
                     ByVal ChongKumak As Double,
                     ByVal chungKumak As Double,
                     ByVal boBonKumak As Double,
                     ByVal sangKumak As Double,
                     ByVal jiwonKumak As Double,
                     ByVal JangKumak As Double,
                     ByVal bigupKumak As Double,
                     ByVal allKumak As Double,
                     ByVal Sang As Integer,
                     ByVal Startymd As String)


    End Sub


    '//2021-11-15
    Private Function getdmdRest(ByVal Yoyangkiho As String,
                           ByVal Jumin As String,
                           ByVal Suname As String,
                           ByVal Baby As String,
                           ByVal motherJumin As String,
                           ByVal motherName As String,
                           Optional ByVal pregRest As Double = 0) As Double

        Dim result As Double

        ' clsCareObject is held as Object, so getdmdRest is bound at run time. The Setup158,
        ' Setup159, Setup160, Setup62 and Setup63 settings are passed through trimmed, and result
        ' is handed over to receive the amount.
        Dim a As Object = modBill.clsCareObject

        Dim retValue As Boolean = a.getdmdRest(Nothing,
                                               Trim(WSREC.Setup158),
                                               Yoyangkiho,
                                               Jumin,
                                               Suname,
                                               Trim(WSREC.Setup159),
                                               Trim(WSREC.Setup160),
                                               Trim(WSREC.Setup62),
                                               Trim(WSREC.Setup63),
                                               result,
                                               Baby,
                                               motherJumin,
                                               motherName,
                                               pregRest)

        ' The amount is used only when the call returns True; otherwise the function returns 0.
        If (retValue = True) Then
            getdmdRest = result
        Else
            getdmdRest = 0
        End If

    End Function


End Class

' Merges billing calculation results and runs the receipt form's reset and save steps.
' snRecordJoin folds one section's record into a destination record: it copies header fields once,
' sums the amounts, then calls stRecordJoin for the per-category subtotals, and slRecordJoin and
' slSort for the line items. slRecordInsert is the single path by which a line item enters a list:
' it either adds its Chongto to a matching line or appends it. yongsuClear rebuilds the form state
' from billR and modBill, and yongsuSave writes the sections chosen by the receipt type and can
' then register a check number.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports pelnodexModCommon
Imports pelnodexModComSpread
Partial Public Class frmYongsu
	Inherits DevComponents.DotNetBar.OfficeForm
	
    ''' <summary>
    ''' Lists are used from index 1, and index 0 is never read. slR is ByRef because appending
    ''' replaces the array. Two lines with equal keys and Chongto 2 and 3 end up as one line with
    ''' Chongto 5. All other fields of the existing line keep their first values.
    ''' </summary>
    Private Sub slRecordInsert(ByRef slR() As pelnodexCalculateStructure.clsCalculateStructure.slRecord, ByRef oslR As pelnodexCalculateStructure.clsCalculateStructure.slRecord, Optional ByVal notLimitCheck As Boolean = False)
        Dim Index As Integer
        Dim chkData, Lup As String
        Dim Llup As String
        Dim chk As Boolean

        ' A line without an hCode or an mCode never enters the list.
        If Trim(oslR.hCode) = "" Or Trim(oslR.mCode) = "" Then Exit Sub
        ' The test compares text, so with notLimitCheck set, a Gu of "0" or an empty Gu sorts
        ' below "1" and the line is dropped. Without notLimitCheck, Gu is not filtered.
        If notLimitCheck And Trim(oslR.Gu) < "1" Then Exit Sub

        ' The match key is the concatenation of these fields, with a "|" around the numbers so that
        ' different numbers cannot run together into the same text. Danga, Ilto and Haesu are
        ' appended untrimmed, so their formatting must be identical for two lines to merge.
        Lup = Trim(oslR.ysCode) & Trim(oslR.yCode) & Trim(oslR.hCode) & Trim(oslR.mCode) & "|" & oslR.Danga
        Lup = Lup & "|" & Trim(oslR.Wecode) & Trim(oslR.Gu) & "|" & oslR.Ilto & "|" & oslR.Haesu

        Dim lu As Long
        chk = False

        ' If slR holds only index 0, the loop does not run and the record is appended at index 1.
        lu = UBound(slR)
        For Index = 1 To lu
            With slR(Index)
                chkData = Trim(.ysCode) & Trim(.yCode) & Trim(.hCode) & Trim(.mCode) & "|" & .Danga
                chkData = chkData & "|" & Trim(.Wecode) & Trim(.Gu) & "|" & .Ilto & "|" & .Haesu
                ' Only the first matching line is updated. Because a line is merged on entry, a
                ' list built only through this method holds no two lines with the same key.
                If chkData = Lup Then
                    .Chongto = .Chongto + oslR.Chongto
                    chk = True
                    Exit For
                End If
            End With
        Next
        If chk = False Then
            lu = lu + 1
            ' ReDim Preserve builds a new array one element longer with the old contents, and the
            ' ByRef parameter hands that array back to the caller.
            ReDim Preserve slR(lu)
            slR(lu) = oslR
        End If
    End Sub

    ''' <summary>
    ''' Each source line from index 1 upward goes through slRecordInsert with notLimitCheck left
    ''' False, so source lines are merged on the key but never dropped for their Gu value.
    ''' </summary>
    Private Sub slRecordJoin(ByRef dslR() As pelnodexCalculateStructure.clsCalculateStructure.slRecord, ByRef sslR() As pelnodexCalculateStructure.clsCalculateStructure.slRecord)
        Dim Lup, Lu As Long
        Lu = UBound(sslR)
        For Lup = 1 To Lu
            slRecordInsert(dslR, sslR(Lup))
        Next
    End Sub

    ''' <summary>
    ''' An exchange sort from index 1, comparing a key built from untrimmed fields as plain text, so
    ''' padding and field width decide the order. Without padding, hCode "A" with mCode "2" sorts
    ''' after mCode "10", because "2" &gt; "1". The sort is not stable, and its cost grows with the
    ''' square of the line count.
    ''' </summary>
    Private Sub slSort(ByRef slR() As pelnodexCalculateStructure.clsCalculateStructure.slRecord)
        Dim tslR As pelnodexCalculateStructure.clsCalculateStructure.slRecord
        Dim Lu As Long
        Dim Lup As Long
        Dim Lup1 As Long
        Dim Llup, Llup1 As String
        Lu = UBound(slR)

        For Lup = 1 To Lu - 1
            For Lup1 = Lup + 1 To Lu
                Llup = slR(Lup).hCode & slR(Lup).mCode & slR(Lup).Yakgu & slR(Lup).yCode & slR(Lup).Ilto
                Llup1 = slR(Lup1).hCode & slR(Lup1).mCode & slR(Lup1).Yakgu & slR(Lup1).yCode & slR(Lup1).Ilto
                If Llup > Llup1 Then
                    tslR = slR(Lup1)
                    slR(Lup1) = slR(Lup)
                    slR(Lup) = tslR
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Folds one snTotalRecord into a running stRecord summary. Each of the 35 category sub-records
    ''' is added through stSubRecordAdd. The day count comes from the Ilsu argument rather than from
    ''' osntR.
    ''' </summary>
    Private Sub stRecordAdd(ByRef ostR As pelnodexCalculateStructure.clsCalculateStructure.stRecord, ByRef osntR As pelnodexCalculateStructure.clsCalculateStructure.snTotalRecord, ByRef Ilsu As Integer)

        stSubRecordAdd(ostR.jinR, osntR.Jin)
        stSubRecordAdd(ostR.ib1R, osntR.Ib1)
        stSubRecordAdd(ostR.ib2R, osntR.Ib2)
        stSubRecordAdd(ostR.ibR, osntR.Ib)
        stSubRecordAdd(ostR.dietR, osntR.Diet)
        stSubRecordAdd(ostR.toyak1R, osntR.Toyak1)
        stSubRecordAdd(ostR.toyak2R, osntR.Toyak2)
        stSubRecordAdd(ostR.jusa1R, osntR.Jusa1)
        stSubRecordAdd(ostR.jusa2R, osntR.Jusa2)
        stSubRecordAdd(ostR.machiR, osntR.Machi)
        stSubRecordAdd(ostR.susulR, osntR.Susul)
        stSubRecordAdd(ostR.labR, osntR.Lab)
        stSubRecordAdd(ostR.xrayR, osntR.Xray)
        stSubRecordAdd(ostR.xraychiryoR, osntR.XrayChiryo)
        stSubRecordAdd(ostR.jaeryoR, osntR.Jaeryo)
        stSubRecordAdd(ostR.ihakR, osntR.Ihak)
        stSubRecordAdd(ostR.jongR, osntR.Jong)
        stSubRecordAdd(ostR.bloodR, osntR.Blood)
        stSubRecordAdd(ostR.ctR, osntR.CT)
        stSubRecordAdd(ostR.mriR, osntR.MRI)
        stSubRecordAdd(ostR.petR, osntR.PET)
        stSubRecordAdd(ostR.sonoR, osntR.Sono)
        stSubRecordAdd(ostR.boR, osntR.Bo)
        stSubRecordAdd(ostR.kitaR, osntR.Kita)
        stSubRecordAdd(ostR.hsisulR, osntR.hSisul)
        stSubRecordAdd(ostR.hmulriR, osntR.hMulri)
        stSubRecordAdd(ostR.hchupyakR, osntR.hChupyak)
        stSubRecordAdd(ostR.ldrgR, osntR.ldrgKumak)
        stSubRecordAdd(ostR.belowR, osntR.belowKumak)
        stSubRecordAdd(ostR.certR, osntR.certKumak)
        stSubRecordAdd(ostR.npR, osntR.npKumak)
        stSubRecordAdd(ostR.ldrgchongR, osntR.ldrgChongKum)
        stSubRecordAdd(ostR.wdrgR, osntR.wdrgKumak)
        stSubRecordAdd(ostR.drgR, osntR.drgKumak)
        stSubRecordAdd(ostR.totalR, osntR.Total)

        ' bonIndex is overwritten rather than summed, so the last record added decides it.
        ostR.bonIndex = osntR.bonIndex
        ostR.Ilsu = ostR.Ilsu + Ilsu
        ostR.Schong = ostR.Schong + osntR.sChong
        ostR.ChongKumak = ostR.ChongKumak + osntR.chongKumak
        ostR.bonKumak = ostR.bonKumak + osntR.bonKumak
        ostR.chungKumak = ostR.chungKumak + osntR.chungKumak
        ostR.bigupKumak = ostR.bigupKumak + osntR.bigupKumak
        ostR.JangKumak = ostR.JangKumak + osntR.JangKumak
        ostR.jiwonKumak = ostR.jiwonKumak + osntR.jiwonKumak
        ostR.allKumak = ostR.allKumak + osntR.allKumak
        ostR.AllChongKumak = ostR.AllChongKumak + osntR.AllChongKumak
        ostR.AChongKumak = ostR.AChongKumak + osntR.AChongKumak
        ostR.BChongKumak = ostR.BChongKumak + osntR.BChongKumak
        ostR.bChungKumak = ostR.bChungKumak + osntR.bChungKumak
        ostR.pregKumak = ostR.pregKumak + osntR.pregKumak
        ostR.pregBigup = ostR.pregBigup + osntR.pregBigup
        ostR.DaebulKumak = ostR.DaebulKumak + osntR.DaebulKumak
        ostR.sangKumak = ostR.sangKumak + osntR.sangKumak
        ostR.drugMargin = ostR.drugMargin + osntR.drugMargin
        ostR.boBonKumak = ostR.boBonKumak + osntR.boBonKumak

        ' gasanYul is a rate and is taken from the latest record. The source's gasanKumak is a
        ' sub-structure whose bonKumak and chungKumak parts are summed into two separate
        ' destination fields.
        ostR.gasanYul = osntR.gasanYul
        ostR.gasanKumak = ostR.gasanKumak + osntR.gasanKumak.bonKumak
        ostR.gasanKumakChung = ostR.gasanKumakChung + osntR.gasanKumak.chungKumak

        ostR.addBigup = ostR.addBigup + osntR.addBigup       '/*본인부담금 추가부담*/
        ' Gongsang and vCode are also overwritten, so the latest record's values win.
        ostR.Gongsang = osntR.Gongsang
        ostR.vCode = osntR.vCode

        ostR.pChongKumak = ostR.pChongKumak + osntR.pChongKumak
        ostR.pChungKumak = ostR.pChungKumak + osntR.pChungKumak
        ostR.pBonKumak = ostR.pBonKumak + osntR.pBonKumak
        ostR.pBChungKumak = ostR.pBChungKumak + osntR.pBChungKumak
    End Sub

    ''' <summary>
    ''' Maps total-record field names onto sub-record names: bonKumak to Bon, chungKumak to Chung,
    ''' bigupKumak to Bigup, allKumak to All100, and selectKumak to selectKumak.
    ''' </summary>
    Private Sub stSubRecordAdd(ByRef hkR As pelnodexCalculateStructure.clsCalculateStructure.stSubRecord, ByRef subR As pelnodexCalculateStructure.clsCalculateStructure.snTotalSubRecord)
        hkR.Bon = hkR.Bon + subR.bonKumak
        hkR.Chung = hkR.Chung + subR.chungKumak
        hkR.Bigup = hkR.Bigup + subR.bigupKumak
        hkR.All100 = hkR.All100 + subR.allKumak
        hkR.selectKumak = hkR.selectKumak + subR.selectKumak
    End Sub

    ''' <summary>
    ''' An empty Saup marks the destination as not yet filled. The first source joined supplies all
    ''' header fields, and later sources only add amounts. If that first source itself has an empty
    ''' Saup, the next join overwrites the header again.
    ''' </summary>
    Private Sub snRecordJoin(ByRef dsnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord, ByRef ssnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord)
        If Trim(dsnR.Saup) = "" Then
            dsnR.jobGubun = ssnR.jobGubun   '/*사업장구분*/
            dsnR.Saup = ssnR.Saup
            dsnR.Weibgu = ssnR.Weibgu   '/*외래구분=1,입원=2*/
            dsnR.Ymd = ssnR.Ymd
            dsnR.Chart = ssnR.Chart
            dsnR.Yuhyung = ssnR.Yuhyung  '/*자격구분:1=건보,2=의료급여*/
            dsnR.Jinchal = ssnR.Jinchal
            dsnR.Fymd = ssnR.Fymd   '/*입내원일*/
            dsnR.Lymd = ssnR.Lymd   '/*퇴원일*/
            dsnR.Suname = Trim(ssnR.Suname)   '/*수진자명*/
            dsnR.Gonghyu = ssnR.Gonghyu   '/*공단코드1*/
            dsnR.Kwamok = ssnR.Kwamok   '/*과목*/
            dsnR.drgCode = ssnR.drgCode   '/*D R G코드*/
            dsnR.bsCode = ssnR.bsCode   '/*본인부담율코드*/
            dsnR.Jongbl = ssnR.Jongbl   '/*총진료비종별*/
            dsnR.Pymd = ssnR.Pymd   '/*전출일시*/
            dsnR.saupNO = ssnR.saupNO   '/*청구사업장번호*/
            dsnR.Sangho = ssnR.Sangho   '/*청구사업장명*/
            dsnR.Daepyo = ssnR.Daepyo   '/*청구사업장대표자*/
            dsnR.Juso = ssnR.Juso   '/*청구사업장주소*/
            dsnR.Duty = ssnR.Duty     '/*청구사업장전화번호*/
            dsnR.Gongsang = ssnR.Gongsang
            dsnR.vCode = ssnR.vCode
            dsnR.kwaMyung = ssnR.kwaMyung
            dsnR.Hanbang = ssnR.Hanbang
            dsnR.sunapGu = ssnR.sunapGu
            dsnR.magamGu = ssnR.magamGu

            ' This overrides the jobGubun copied above, so the header ends up with modBill's
            ' current jobGubun, not the source's.
            dsnR.jobGubun = modBill.jobGubun
            dsnR.Number = ssnR.Number
            dsnR.itGubun = ssnR.itGubun
            dsnR.yType = ssnR.yType
            dsnR.skCode = ssnR.skCode
            dsnR.skCode2 = ssnR.skCode2
            dsnR.skKwamok = ssnR.skKwamok
            dsnR.nhicVCode = ssnR.nhicVCode
            dsnR.jAuto = ssnR.jAuto
            dsnR.Jymd = ssnR.Jymd
            dsnR.dataIndex = ssnR.dataIndex
            dsnR.coronaIndex = ssnR.coronaIndex
            dsnR.Username = ssnR.Username
        End If

        ' Money and day-count fields are summed on every join, including the one that filled the
        ' header.
        dsnR.ChongKumak = dsnR.ChongKumak + ssnR.ChongKumak
        dsnR.chungKumak = dsnR.chungKumak + ssnR.chungKumak
        dsnR.boninKumak = dsnR.boninKumak + ssnR.boninKumak
        dsnR.bigupKumak = dsnR.bigupKumak + ssnR.bigupKumak
        dsnR.JangKumak = dsnR.JangKumak + ssnR.JangKumak
        dsnR.jiwonKumak = dsnR.jiwonKumak + ssnR.jiwonKumak
        dsnR.pregKumak = dsnR.pregKumak + ssnR.pregKumak
        dsnR.pregBigup = dsnR.pregBigup + ssnR.pregBigup
        dsnR.DaebulKumak = dsnR.DaebulKumak + ssnR.DaebulKumak
        dsnR.sanghanKumak = dsnR.sanghanKumak + ssnR.sanghanKumak
        dsnR.All100 = dsnR.All100 + ssnR.All100
        dsnR.Chong = dsnR.Chong + ssnR.Chong
        dsnR.BChung = dsnR.BChung + ssnR.BChung
        dsnR.AChong = dsnR.AChong + ssnR.AChong
        dsnR.BChong = dsnR.BChong + ssnR.BChong
        dsnR.drugMargin = dsnR.drugMargin + ssnR.drugMargin
        dsnR.Schong = dsnR.Schong + ssnR.Schong
        dsnR.Ilsu = dsnR.Ilsu + ssnR.Ilsu
        dsnR.toyakIlsu = dsnR.toyakIlsu + ssnR.toyakIlsu
        dsnR.bBonKumak = dsnR.bBonKumak + ssnR.bBonKumak

        dsnR.addBigup = dsnR.addBigup + ssnR.addBigup       '/*본인부담금 추가부담*/
        dsnR.notPayKumak = dsnR.notPayKumak + ssnR.notPayKumak    '/*전액본인부담총금액*/
        dsnR.exemptKumak = dsnR.exemptKumak + ssnR.exemptKumak    '/*감면대상금액*/
        dsnR.etcKumak3 = dsnR.etcKumak3 + ssnR.etcKumak3

        ' Category totals are joined first, then the line items are merged. The whole list is
        ' sorted again after each join, so the destination list is ordered after every call.
        Call stRecordJoin(dsnR.Str, ssnR.Str)
        Call slRecordJoin(dsnR.slR, ssnR.slR)
        Call slSort(dsnR.slR)
    End Sub


    ''' <summary>
    ''' Adds one stRecord into another with the same 35 categories as stRecordAdd, but the source
    ''' here is already an stRecord, so Ilsu and gasanKumak are summed directly. Unlike stRecordAdd,
    ''' bonIndex is left untouched.
    ''' </summary>
    Private Sub stRecordJoin(ByRef dstR As pelnodexCalculateStructure.clsCalculateStructure.stRecord, ByRef sstR As pelnodexCalculateStructure.clsCalculateStructure.stRecord)
        stSubRecordJoin(dstR.jinR, sstR.jinR)
        stSubRecordJoin(dstR.ib1R, sstR.ib1R)
        stSubRecordJoin(dstR.ib2R, sstR.ib2R)
        stSubRecordJoin(dstR.ibR, sstR.ibR)
        stSubRecordJoin(dstR.dietR, sstR.dietR)
        stSubRecordJoin(dstR.toyak1R, sstR.toyak1R)
        stSubRecordJoin(dstR.toyak2R, sstR.toyak2R)
        stSubRecordJoin(dstR.jusa1R, sstR.jusa1R)
        stSubRecordJoin(dstR.jusa2R, sstR.jusa2R)
        stSubRecordJoin(dstR.machiR, sstR.machiR)
        stSubRecordJoin(dstR.susulR, sstR.susulR)
        stSubRecordJoin(dstR.labR, sstR.labR)
        stSubRecordJoin(dstR.xrayR, sstR.xrayR)
        stSubRecordJoin(dstR.xraychiryoR, sstR.xraychiryoR)
        stSubRecordJoin(dstR.jaeryoR, sstR.jaeryoR)
        stSubRecordJoin(dstR.ihakR, sstR.ihakR)
        stSubRecordJoin(dstR.jongR, sstR.jongR)
        stSubRecordJoin(dstR.bloodR, sstR.bloodR)
        stSubRecordJoin(dstR.ctR, sstR.ctR)
        stSubRecordJoin(dstR.mriR, sstR.mriR)
        stSubRecordJoin(dstR.petR, sstR.petR)
        stSubRecordJoin(dstR.sonoR, sstR.sonoR)
        stSubRecordJoin(dstR.boR, sstR.boR)
        stSubRecordJoin(dstR.kitaR, sstR.kitaR)
        stSubRecordJoin(dstR.hsisulR, sstR.hsisulR)
        stSubRecordJoin(dstR.hmulriR, sstR.hmulriR)
        stSubRecordJoin(dstR.hchupyakR, sstR.hchupyakR)
        stSubRecordJoin(dstR.ldrgR, sstR.ldrgR)
        stSubRecordJoin(dstR.belowR, sstR.belowR)
        stSubRecordJoin(dstR.certR, sstR.certR)
        stSubRecordJoin(dstR.npR, sstR.npR)
        stSubRecordJoin(dstR.ldrgchongR, sstR.ldrgchongR)
        stSubRecordJoin(dstR.wdrgR, sstR.wdrgR)
        stSubRecordJoin(dstR.drgR, sstR.drgR)
        stSubRecordJoin(dstR.totalR, sstR.totalR)

        dstR.Ilsu = dstR.Ilsu + sstR.Ilsu
        dstR.Schong = dstR.Schong + sstR.Schong

        dstR.ChongKumak = dstR.ChongKumak + sstR.ChongKumak
        dstR.bonKumak = dstR.bonKumak + sstR.bonKumak
        dstR.chungKumak = dstR.chungKumak + sstR.chungKumak
        dstR.bigupKumak = dstR.bigupKumak + sstR.bigupKumak
        dstR.JangKumak = dstR.JangKumak + sstR.JangKumak
        dstR.jiwonKumak = dstR.jiwonKumak + sstR.jiwonKumak
        dstR.allKumak = dstR.allKumak + sstR.allKumak
        dstR.AllChongKumak = dstR.AllChongKumak + sstR.AllChongKumak
        dstR.AChongKumak = dstR.AChongKumak + sstR.AChongKumak
        dstR.BChongKumak = dstR.BChongKumak + sstR.BChongKumak
        dstR.bChungKumak = dstR.bChungKumak + sstR.bChungKumak
        dstR.pregKumak = dstR.pregKumak + sstR.pregKumak
        dstR.pregBigup = dstR.pregBigup + sstR.pregBigup
        dstR.DaebulKumak = dstR.DaebulKumak + sstR.DaebulKumak
        dstR.sangKumak = dstR.sangKumak + sstR.sangKumak
        dstR.drugMargin = dstR.drugMargin + sstR.drugMargin
        dstR.boBonKumak = dstR.boBonKumak + sstR.boBonKumak

        ' gasanYul, Gongsang and vCode are taken from the source, so the last record joined
        ' decides them.
        dstR.gasanYul = sstR.gasanYul
        dstR.gasanKumak = dstR.gasanKumak + sstR.gasanKumak
        dstR.gasanKumakChung = dstR.gasanKumakChung + sstR.gasanKumakChung

        dstR.addBigup = dstR.addBigup + sstR.addBigup       '/*본인부담금 추가부담*/
        dstR.Gongsang = sstR.Gongsang
        dstR.vCode = sstR.vCode

        dstR.pChongKumak = dstR.pChongKumak + sstR.pChongKumak
        dstR.pChungKumak = dstR.pChungKumak + sstR.pChungKumak
        dstR.pBonKumak = dstR.pBonKumak + sstR.pBonKumak
        dstR.pBChungKumak = dstR.pBChungKumak + sstR.pBChungKumak
    End Sub

    ''' <summary>
    ''' Adds the five amounts field by field, with matching names on both sides.
    ''' </summary>
    Private Sub stSubRecordJoin(ByRef hkR As pelnodexCalculateStructure.clsCalculateStructure.stSubRecord, ByRef subR As pelnodexCalculateStructure.clsCalculateStructure.stSubRecord)
        hkR.Bon = hkR.Bon + subR.Bon
        hkR.Chung = hkR.Chung + subR.Chung
        hkR.Bigup = hkR.Bigup + subR.Bigup
        hkR.All100 = hkR.All100 + subR.All100
        hkR.selectKumak = hkR.selectKumak + subR.selectKumak
    End Sub

    
    ''' <summary>
    ''' Returns "1", "2" or "3" by comparing the current clock time with the closing hours. With
    ''' start 09:00 and end 18:00, 10:00 gives "2", 19:30 gives "3" and 08:15 gives "1". Times are
    ''' "HH:mm" text, and comparing them as strings orders them correctly only while they are
    ''' zero-padded 24-hour values.
    ''' </summary>
    Private Function magamGubunCheck() As String
        Dim lastdayKumak, magamTime As String
        Dim Startime, Endtime As String

        ' The time check applies only when the setting for the billing business (indexed by CInt
        ' of billR.Saup) is "M" or Setup173 is "Y". Otherwise the result is always "2".
        If UCase(WKSREC(CInt(billR.Saup)).kSetup10) <> "M" And UCase(WSREC.Setup173) <> "Y" Then
            magamGubunCheck = "2"
            Exit Function
        End If

        ' billR.Ymd is read as an eight-digit date and formatted with dashes before CDate. Weekday
        ' counts from Sunday by default, so 7 means Saturday, which uses the SMagam end time.
        lastdayKumak = Weekday(CDate(Format(modCommon.myVal(billR.Ymd), "0000-00-00")))

        '월-금-일
        Startime = Mid(WSREC.PMagam, 1, 5)
        If Trim(Startime) = "" Then Startime = "09:00"
        If lastdayKumak = 7 Then
            Endtime = Mid(WSREC.SMagam, 1, 5)
            If Trim(Endtime) = "" Then Endtime = "13:00"
        Else
            Endtime = Mid(WSREC.PMagam, 7, 5)
            If Trim(Endtime) = "" Then Endtime = "18:00"
        End If

        '-----------------------------------------------
        magamTime = Format(Now, "HH:mm")
        If Startime <= magamTime And magamTime < Endtime Then
            magamGubunCheck = "2"
        ElseIf Trim(Endtime) <= magamTime And magamTime < "24:00" Then
            magamGubunCheck = "3"
        ElseIf "00:00" <= magamTime And magamTime < Startime Then
            magamGubunCheck = "1"
        Else
            magamGubunCheck = "2"
        End If
    End Function
    
    Public Sub mDelete()

    End Sub
    ''' <summary>
    ''' Resets the receipt form for billR's current patient. It clears inputs, disables save, print
    ''' and card authorization, fetches the next check number, and sets the option buttons from
    ''' billR's flags. It then refreshes the unpaid total and the next receipt number, and clears
    ''' the grids. baseYongsuTypeSetting must run before yongsuFormSetting, because the layout reads
    ''' the modBill.yongsuType it sets.
    ''' </summary>
    Public Sub yongsuClear()
        CType(txtKwamok, TextBox).Text = ""
        chkGonghyu.Checked = False
        chkNight.Checked = False
        CType(txtChamgo, TextBox).Text = ""
        chkBank.Checked = False
        cmbBank.Text = ""
        dtpBankDate.Text = Now
        CType(txtPerson, TextBox).Text = ""
        CType(txtBankKumak, TextBox).Text = ""
        CType(txtCardNm, TextBox).Text = ""
        CType(txtCardNO, TextBox).Text = ""
        CType(txtCardAuth, TextBox).Text = ""
        CType(txtHalbu, TextBox).Text = ""
        CType(txtIlsu, TextBox).Text = ""
        chkChange.Checked = False

        CType(cmdSave, Control).Enabled = False
        CType(cmdPrint, Control).Enabled = False
        CType(cmdCashCardAuth, Control).Enabled = False

        billR.checkNO = modBill.wjCheckNoSeek(billR.Chart, billR.cashYongGubun, billR.spinYn)
        CType(txtCheckNO, TextBox).Text = billR.checkNO
        ' Val turns a blank or non-numeric cashYongGubun into 0, which selects optCashGubun1_1.
        If Val(billR.cashYongGubun) = 1 Then
            optCashGubun1_2.Checked = True
        Else
            optCashGubun1_1.Checked = True
        End If

        If Val(billR.spinYn) = 1 Then
            optCashGubun2_1.Checked = True
        Else
            optCashGubun2_2.Checked = True
        End If

        ' The card fields are cleared a second time, together with the authorization number and
        ' the manual-entry flag.
        CType(txtCardAuth, TextBox).Text = ""
        CType(txtCardNm, TextBox).Text = ""
        CType(txtCardNO, TextBox).Text = ""
        CType(txtHalbu, TextBox).Text = ""
        CType(txtAuthNum, TextBox).Text = ""
        chkCardManual.Checked = False

        chkEnd.Checked = False

        cmbIndex.Text = ""
        chkCorona.Checked = False
        misuTotalDisplay()
        ' The receipt number comes from modBill for billR's date, so it follows whatever
        ' modBill.maxYongsuNumberSeek returns for that day.
        txtNumber.Text = modBill.maxYongsuNumberSeek(billR.Ymd)

        spreadClear()
        modBill.baseYongsuTypeSetting(billR.Weibgu, billR.Hanbang, billR.Eymd)
        yongsuFormSetting(modBill.yongsuType)
    End Sub
    Private Sub misuTotalDisplay()
        billR.totalMisuKumak = modBill.misuTotalSeek(billR.Chart)
        CType(txtMisuKumak, TextBox).Text = Format(billR.totalMisuKumak, "#,###")
    End Sub
    ''' <summary>
    ''' ClearRange takes row, column, row count, column count and a data-only flag. Each detail grid
    ''' loses five columns from column 2 across all rows, while formatting is kept. The amount grid
    ''' is cleared by named rows starting at the "양방" column: one total row, one patient-share row,
    ''' and a block of 23 rows.
    ''' </summary>
    Private Sub spreadClear()
        With sprAll.ActiveSheet
            .ClearRange(0, 2, .RowCount, 5, True)
        End With
        With sprYangbang.ActiveSheet
            .ClearRange(0, 2, .RowCount, 5, True)
        End With
        With sprHanBang.ActiveSheet
            .ClearRange(0, 2, .RowCount, 5, True)
        End With

        With sprKumak.ActiveSheet
            .ClearRange(.Rows.Item("진료총액").Index, .Columns.Item("양방").Index, 1, 4, True)
            CellX(sprKumak.ActiveSheet, "진료비총액", "한방").Value = ""
            .ClearRange(.Rows.Item("환자부담").Index, .Columns.Item("양방").Index, 1, 4, True)
            CellX(sprKumak.ActiveSheet, "환자부담총액", "한방").Value = ""

            .ClearRange(.Rows.Item("장애인의료비").Index, .Columns.Item("양방").Index, 23, 4, True)
        End With
    End Sub
    ''' <summary>
    ''' Returns False if saveReady rejects the input or any table save fails. It returns True
    ''' without saving when chkNapbu or chkSubmit is checked.
    ''' </summary>
    Public Function yongsuSave(ByVal tyongsuType As Integer, ByVal tbtnGubun As Integer, ByVal logIndex As String) As Boolean

        Dim stR As pelnodexCalculateStructure.clsCalculateStructure.stRecord
        Dim Lup As Integer

        If saveReady(tyongsuType, tbtnGubun) = False Then
            yongsuSave = False
            Exit Function
        End If

        If chkNapbu.Checked = True Or chkSubmit.Checked = True Then
            yongsuSave = True
            Exit Function
        End If
        '/*SN리코드를 테이블에 저장*/
        Select Case tyongsuType
            ' Type 1 saves Sections(1), type 2 saves Sections(2), type 3 saves both in that order,
            ' and type 4 saves Sections(0). Any other type saves nothing and carries on. For type
            ' 3, if Sections(2) fails, Sections(1) has already been written.
            Case 1
                If modBill.saveTable(Sections(1), logIndex, False, False) = False Then
                    yongsuSave = False
                    Exit Function
                End If
            Case 2
                If modBill.saveTable(Sections(2), logIndex, False, False) = False Then
                    yongsuSave = False
                    Exit Function
                End If
            Case 3
                If modBill.saveTable(Sections(1), logIndex, False, False) = False Then
                    yongsuSave = False
                    Exit Function
                End If
                If modBill.saveTable(Sections(2), logIndex, False, False) = False Then
                    yongsuSave = False
                    Exit Function
                End If
            Case 4
                If modBill.saveTable(Sections(0), logIndex, False, False) = False Then
                    yongsuSave = False
                    Exit Function
                End If
        End Select

        ' This runs after the section save only when Sections(0) has Weibgu "2", and its outcome
        ' does not change the return value.
        If Trim(Sections(0).Weibgu) = "2" Then
            modBill.sdUpdate(Sections(0), 0)
        End If

        ' When chkChange is checked, the check number from the form is written back through
        ' modBill with the two cash options. A blank number or the one fixed number below returns
        ' True without any update.
        If chkChange.Checked = True Then
            Dim ChkNo, mgubun, bgubun As String

            ChkNo = Trim(CType(txtCheckNO, TextBox).Text)

            ' These strings receive numeric values under Option Strict Off, so they hold "0" or
            ' "1". The normalization below makes sure each ends up as exactly "0" or "1" before
            ' the update.
            mgubun = 0
            If optCashGubun1_2.Checked = True Then mgubun = 1

            bgubun = "1" '자동입력
            If optCashGubun2_2.Checked = True Then bgubun = 0

            If Trim(ChkNo) = "" Then
                yongsuSave = True
                Exit Function
            ElseIf Trim(ChkNo) = "0100001234" Then
                yongsuSave = True
                Exit Function
            End If

            If Trim(mgubun) <> "1" Then
                mgubun = "0"
            End If

            If Trim(bgubun) <> "0" Then
                bgubun = "1"
            End If

            ' The update's result is not inspected, so the function returns True once the tables
            ' have been saved.
            Call modBill.checkNOUpdate(billR.Chart, ChkNo, mgubun, bgubun)
        End If
        yongsuSave = True
    End Function
    
End Class

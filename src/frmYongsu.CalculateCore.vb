' Splits a billing period into dated slices, computes each slice, and merges the per-section
' results into the receipt totals shown on the form. calculateCore reads the shared billR,
' Admission and WSREC records. It builds the slice list either with limitSlice or as one slice
' covering the whole period. It runs sliceCalculate on every slice, then folds Sections(1) and
' Sections(2) into Sections(0) and re-enables the form's buttons. pregKumakCalculate works on a
' single accountCalculateRecord and fills the shared careR record from it.
Imports priveVik.modBill
Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon

Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns False when no slice calculates, leaving every ByRef output untouched. When YuConv is
    ''' True, ySymd/yEymd overwrite billR's period before calculating, and the totals are copied
    ''' back into the ByRef arguments afterwards.
    ''' </summary>
    Private Function calculateCore(Optional ByRef YuConv As Boolean = False, Optional ByRef ySymd As String = "", Optional ByRef yEymd As String = "", _
            Optional ByRef yChongKumak As Double = 0, Optional ByRef yBonKumak As Double = 0, Optional ByRef yChungKumak As Double = 0, Optional ByRef yJangKumak As Double = 0, Optional ByRef yBigup As Double = 0,
            Optional ByRef yAll100 As Double = 0, Optional ByRef yDaebulKumak As Double = 0, Optional ByRef yAChongKumak As Double = 0, Optional ByRef yBChongKumak As Double = 0, _
            Optional ByRef yChong As Double = 0, Optional ByRef yBChungKumak As Double = 0, Optional ByRef sunapGu As String = "", Optional ByRef yJiwonKumak As Double = 0, Optional ByRef ySChong As Double = 0, _
            Optional ByRef yDrugMargin As Double = 0, Optional ByRef yIlsu As Long = 0, Optional ByRef yKwamok As String = "", Optional ByRef yJongbl As String = "", Optional ByRef yDRGCode As String = "" _
            , Optional ByRef yDuty As String = "", Optional lblInfo As Object = Nothing, Optional notLimitCheck As Boolean = False, Optional smartCheck As Boolean = False, Optional nhicList As Boolean = False, Optional tnonMsgBox As Boolean = False) As Boolean

        Dim divideCount As Integer, i As Integer, chk As Boolean, CalculateRec As New accountReceiptRecord

        ' Controls stay disabled until both return paths re-enable them.
        controlEnabled(False)

        If YuConv Then
            billR.Symd = ySymd
            billR.Eymd = yEymd
        End If

        WSREC.Local = WKSREC(billR.Saup).kSetup10

        ' For inpatient billing (Weibgu "1") without an admission date, injukSetting runs first,
        ' because the later steps read Admission.Ibymd.
        If Trim(billR.Weibgu) = "1" And Admission.Ibymd = "" Then injukSetting()

        Dim jinchal As String = billR.Jinchal
        If Trim(billR.Weibgu) = "1" Then jinchal = ""

        Dim hanbang As Boolean = False

        If Trim(billR.Weibgu) = "1" Then hanbang = hanbangIbwonSeek(Admission.Chart, Admission.Ibymd, billR.Symd, 0)

        CalculateRec.Initialize()
        ' Only inpatient bills of Yuhyung "04" ending on or after 20040701 can be split by
        ' limitSlice. Each GoTo below skips the split and falls through to a single whole-period
        ' slice.
        If Trim(billR.Weibgu) = "1" And Trim(billR.Yuhyung) = "04" And Trim(billR.Eymd) >= "20040701" Then
            If notLimitCheck Then GoTo [Calculate]
            If UCase(WSREC.Setup242) = "Y" And Trim(billR.Symd) >= Trim(WSREC.Setup162) Then GoTo [Calculate]
            If UCase(WSREC.Setup242) = "P" And Trim(billR.Symd) >= Trim(WSREC.Setup162) And Trim(Admission.It14) = "9" Then GoTo [Calculate]
            If clsBaseList.Exists("GUM", "상한제분리") Then GoTo [Calculate]

            ' For admissions from 20120701 onward, the It17/It6 pair decides the skip; for earlier
            ' admissions, any non-blank Drgcode does.
            If Trim(Admission.Ibymd) >= "20120701" And Trim(billR.Yuhyung) = "04" Then
                If Trim(Admission.It17) = "4" And Trim(Admission.It6) = "1" Then GoTo [Calculate]
            Else
                If Trim(Admission.Drgcode) <> "" Then GoTo [Calculate]
            End If

            limitSlice(CalculateRec.tlR, billR.Symd, billR.Eymd, billR.Saup)
        Else
' tlR is used from index 1, so index 0 stays unused and UBound equals the slice count.
[Calculate]:
            ReDim Preserve CalculateRec.tlR(1)
            CalculateRec.tlR(1).Initialize()
            With CalculateRec.tlR(1)
                .Symd = billR.Symd : .Eymd = billR.Eymd
            End With
        End If

        divideCount = UBound(CalculateRec.tlR)

        Dim yongsuType As Integer = modBill.yongsuType : Dim takTest As Boolean = False

        ' A slice that fails does not stop the loop. The bill succeeds if at least one slice
        ' returns True.
        For i = 1 To divideCount
            chk = sliceCalculate(CalculateRec, i, Sections, jinchal, lblInfo, notLimitCheck, hanbang, smartCheck, Admission.Ibymd,
                                 yongsuType,
                                 nhicList,
                                 tnonMsgBox)
            If chk = True Then takTest = True
        Next i

        If takTest = False Then controlEnabled(True) : Return False

        ' For hanbang admissions, Sections(2) becomes the main section and is merged into
        ' Sections(0) before Sections(1); otherwise the order is reversed. yongsuType 1 merges
        ' only Sections(1), 2 merges only Sections(2), and 3 or 4 merge both.
        If hanbang Then
            Sections(1).mainKwamok = False : Sections(2).mainKwamok = True

            If modBill.yongsuType = 2 Or modBill.yongsuType = 3 Or modBill.yongsuType = 4 Then snRecordJoin(Sections(0), Sections(2))
            If modBill.yongsuType = 1 Or modBill.yongsuType = 3 Or modBill.yongsuType = 4 Then snRecordJoin(Sections(0), Sections(1))
        Else
            Sections(1).mainKwamok = True : Sections(2).mainKwamok = False

            If modBill.yongsuType = 1 Or modBill.yongsuType = 3 Or modBill.yongsuType = 4 Then snRecordJoin(Sections(0), Sections(1))
            If modBill.yongsuType = 2 Or modBill.yongsuType = 3 Or modBill.yongsuType = 4 Then snRecordJoin(Sections(0), Sections(2))
        End If

        ' A section counts as calculated only when its ChongKumak is non-zero, so a zero-total
        ' section is flagged False even though sliceCalculate ran.
        If Sections(0).ChongKumak = 0 Then Sections(0).calculateTrue = False Else Sections(0).calculateTrue = True
        If Sections(1).ChongKumak = 0 Then Sections(1).calculateTrue = False Else Sections(1).calculateTrue = True
        If Sections(2).ChongKumak = 0 Then Sections(2).calculateTrue = False Else Sections(2).calculateTrue = True

        controlEnabled(True)

        cmdSave.Enabled = True : cmdPrint.Enabled = True : cmdCashCardAuth.Enabled = True

        ' For an outpatient bill spanning more than one day, only printing stays available; saving
        ' and cash card authorisation are disabled.
        If Trim(billR.Weibgu) = "2" And Trim(billR.Symd) <> Trim(billR.Eymd) Then
            cmdSave.Enabled = False : cmdCashCardAuth.Enabled = False
        End If

        calculateCore = True

        If YuConv Then yChongKumak = CalculateRec.totR.chongKumak : yBonKumak = CalculateRec.totR.bonKumak : yChungKumak = CalculateRec.totR.chungKumak : yJangKumak = CalculateRec.totR.jangKumak
        ' The returned yDaebulKumak is the sum of daebulKumak and sangKumak, not daebulKumak
        ' alone.
        If YuConv Then yBigup = CalculateRec.totR.bigupKumak : yAll100 = CalculateRec.totR.Kumak3 : yDaebulKumak = CalculateRec.totR.daebulKumak + CalculateRec.totR.sangKumak : yAChongKumak = CalculateRec.totR.aChongKumak
        If YuConv Then yBChongKumak = CalculateRec.totR.bChongKumak
        If YuConv Then yBChungKumak = CalculateRec.totR.bChungKumak
        If YuConv Then yDrugMargin = CalculateRec.totR.drugMargin : ySChong = CalculateRec.totR.sChong : yChong = CalculateRec.totR.allChongKumak : yIlsu = CalculateRec.jinryoIlsu
        If YuConv Then yKwamok = billR.Kwamok : yJongbl = CalculateRec.apiR.Jongbl : yDRGCode = CalculateRec.totR.drgCode
        ' yDuty is "Y" only when totR.Duty trims to "1"; any other value gives "N".
        If YuConv Then yDuty = "N" : If Trim(CalculateRec.totR.Duty) = "1" Then yDuty = "Y"
        If YuConv Then yJiwonKumak = CalculateRec.totR.jiwonKumak
    End Function

    ''' <summary>
    ''' Appends slices to tlR starting from index 1. Dates are yyyyMMdd strings, so plain string
    ''' comparison orders them. Periods are half-years before 2009 and calendar years from 2009.
    ''' Example: admission 20190101, Symd 20190601, Eymd 20200215 gives 20190101–20190531 (Sang 1,
    ''' Exception), 20190601–20191231 (Sang 2) and 20200101–20200215 (Sang 1).
    ''' </summary>
    Private Sub limitSlice(ByRef tlR() As termListRecord, Symd As String, Eymd As String, Saup As String)
        Dim i As Integer = 0, temp1 As String, temp2 As String, temp3 As String, temp6 As String

        ' When kSetup4 is "Y" and the bill starts in 2020 or later, no splitting happens: one Sang
        ' 0 slice covers Symd to Eymd.
        If UCase(WKSREC(Saup).kSetup4) = "Y" And Trim(Symd) >= "20200101" Then
            i = i + 1
            ReDim Preserve tlR(i)
            tlR(i).Initialize()
            With tlR(i)
                .Startymd = Symd : .Sang = 0
                .Symd = Symd : .Eymd = Eymd
            End With
        Else
            ' For admissions before 20040701, days billed before that date get their own slice
            ' ending 20040630. Period counting then begins at 20040701.
            If Trim(Admission.Ibymd) < "20040701" Then
                If Trim(Symd) < "20040701" Then
                    i = i + 1
                    ReDim Preserve tlR(i)
                    tlR(i).Initialize()
                    With tlR(i)
                        .Startymd = Symd : .Sang = 0
                        .Symd = Symd : .Eymd = "20040630"
                    End With
                End If
                temp1 = "20040701"
            Else
                temp1 = Admission.Ibymd
            End If

            ' Walks forward period by period until it reaches the one containing Symd. Example:
            ' start 20080315 gives 20080315–20080915 and 20080916–20090316, then yearly periods
            ' from 20090317–20091231 onward. temp1 ends as that period's start and temp2 as its
            ' end.
            While True
                If Trim(temp1) >= "20090101" Then
                    temp2 = Mid(temp1, 1, 4) & "1231"
                Else
                    temp2 = Format(DateAdd("m", 6, Format(myVal(temp1), "0000-00-00")), "yyyyMMdd")
                End If
                If Trim(Symd) <= Trim(temp2) Then Exit While

                temp1 = Format(DateAdd("d", 1, Format(myVal(temp2), "0000-00-00")), "yyyyMMdd")
            End While

            temp6 = Trim(temp1)

            ' When Symd falls inside its period, the days between the period start and Symd are
            ' emitted as Exception slices.
            If Trim(Symd) > Trim(temp6) Then
                ' A period that straddles 20070701 is cut at 20070630 (Sang 2), and counting
                ' restarts at 20070701.
                If Trim(temp6) < "20070701" And (Trim(temp2) >= "20070701" And Trim(Eymd) >= "20070701") Then
                    If Trim(Symd) < "20070701" Then
                        i = i + 1
                        ReDim Preserve tlR(i)
                        tlR(i).Initialize()
                        With tlR(i)
                            .Startymd = temp6 : .Sang = 1
                            .Symd = temp1 : .Eymd = Format(DateAdd("d", -1, Format(myVal(Symd), "0000-00-00")), "yyyyMMdd")
                            .Exception = True
                        End With
                        temp1 = Symd
                    End If

                    i = i + 1
                    ReDim Preserve tlR(i)
                    tlR(i).Initialize()
                    With tlR(i)
                        .Startymd = temp6 : .Sang = 2
                        .Symd = temp1 : .Eymd = "20070630"
                        .Exception = True
                    End With
                    temp1 = "20070701"
                    temp6 = temp1

                    If Trim(Symd) > "20070701" Then
                        i = i + 1
                        ReDim Preserve tlR(i)
                        With tlR(i)
                            .Startymd = "20070701" : .Sang = 1
                            .Symd = "20070701" : .Eymd = Format(DateAdd("d", -1, Format(myVal(Symd), "0000-00-00")), "yyyyMMdd")
                            .Exception = True
                        End With
                        temp1 = Symd
                    End If
                Else
                    ' Sang is reset to 0 for periods starting in 2020 or later under kSetup4 "Y",
                    ' matching the rule used for the later slices.
                    i = i + 1
                    ReDim Preserve tlR(i)
                    tlR(i).Initialize()
                    With tlR(i)
                        .Startymd = temp6 : .Sang = 1
                        .Symd = temp6 : .Eymd = Format(DateAdd("d", -1, Format(myVal(Symd), "0000-00-00")), "yyyyMMdd")
                        .Exception = True
                        If UCase(WKSREC(Saup).kSetup4) = "Y" And Trim(.Startymd) >= "20200101" Then .Sang = 0
                        temp1 = Symd
                    End With
                End If
            End If

            ' Emits one slice per period until Eymd is reached. temp6 holds the current period
            ' start and temp1 the first unsliced day.
            While True
                If Trim(temp6) >= "20090101" Then
                    temp3 = Mid(temp6, 1, 4) & "1231"
                Else
                    temp3 = Format(DateAdd("m", 6, Format(myVal(temp6), "0000-00-00")), "yyyyMMdd")
                End If

                ' Eymd falls inside the current period, so this is the last slice; a 20070701 cut
                ' may come before it.
                If Trim(Eymd) <= Trim(temp3) Then
                    If Trim(temp1) < "20070701" And Trim(Eymd) >= "20070701" Then
                        i = i + 1
                        ReDim Preserve tlR(i)
                        tlR(i).Initialize()
                        With tlR(i)
                            .Startymd = temp6 : .Sang = 2
                            .Symd = temp1 : .Eymd = "20070630"
                            temp1 = "20070701"
                            temp6 = temp1
                        End With
                    End If
                    ' Stops when the 20070701 cut already covers every day up to Eymd.
                    If Trim(temp1) > Trim(Eymd) Then Exit While

                    i = i + 1
                    ReDim Preserve tlR(i)
                    tlR(i).Initialize()
                    With tlR(i)
                        .Startymd = temp6
                        .Sang = 1
                        ' A last slice that ends exactly on its period end is marked Sang 2, like
                        ' a full period.
                        If Trim(Eymd) = Trim(temp3) Then .Sang = 2
                        .Symd = temp1
                        .Eymd = Eymd
                        If UCase(WKSREC(Saup).kSetup4) = "Y" And Trim(.Startymd) >= "20200101" Then .Sang = 0
                    End With

                    Exit While
                Else
                    If Trim(temp6) < "20070701" And Trim(temp3) >= "20070701" Then
                        i = i + 1
                        ReDim Preserve tlR(i)
                        tlR(i).Initialize()
                        With tlR(i)
                            .Startymd = temp6 : .Sang = 2
                            .Symd = temp1 : .Eymd = "20070630"
                            temp1 = "20070701"
                            temp6 = temp1
                        End With
                    End If

                    i = i + 1
                    ReDim Preserve tlR(i)
                    tlR(i).Initialize()
                    With tlR(i)
                        .Startymd = temp6
                        .Sang = 2
                        .Symd = temp1 : .Eymd = temp3

                        If UCase(WKSREC(Saup).kSetup4) = "Y" And Trim(.Startymd) >= "20200101" Then .Sang = 0
                    End With

                    temp6 = Format(DateAdd("d", 1, Format(myVal(temp3), "0000-00-00")), "yyyyMMdd")
                    temp1 = temp6
                End If
            End While
        End If
    End Sub

    ''' <summary>
    ''' Works out pregKumak from the non-covered amounts (Kumak3 + Kumak4). It is capped at the
    ''' remaining allowance pregRest and is subtracted from sBonKumak. Nothing is deducted when
    ''' pregRest is zero or negative.
    ''' </summary>
    Private Sub pregKumakCalculate(ByRef acR As accountCalculateRecord)
        Dim pregKumak As Double

        With acR.totR
            .pregDayKumak = baseDangaSeek("248", acR.clR.Symd, acR.clR.Yuhyung, acR.kbysR.KiYs(248))

            ' pregBigup keeps this rounded sum even when pregKumak is later capped or topped up.
            pregKumak = RoundD(.Kumak3 + .Kumak4, 1, True, "-")

            .pregBigup = pregKumak

            If .pregRest > 0 Then
                If pregKumak >= .pregRest Then
                    .pregKumak = .pregRest
                Else
                    ' If the sum is below pregRest, the patient share bonKumak is added, still
                    ' capped at pregRest. Example: pregRest 100000, sum 30000 and bonKumak 50000
                    ' give pregKumak 80000.
                    If pregKumak + .bonKumak >= .pregRest Then
                        .pregKumak = .pregRest
                    Else
                        .pregKumak = pregKumak + .bonKumak
                    End If
                End If

                ' Before 20110401, pregKumak is further limited to jinryoIlsu days multiplied by
                ' the daily amount looked up for code "248".
                If Trim(acR.clR.Symd) < "20110401" Then
                    If .pregKumak > acR.jinryoIlsu * .pregDayKumak Then .pregKumak = acR.jinryoIlsu * .pregDayKumak
                End If

                .sBonKumak = .sBonKumak - .pregKumak
            End If
        End With

        ' careR is a shared record, and every field is assigned here, so values from an earlier
        ' call do not carry over.
        careR.Auto = 0 : careR.Saup = acR.clR.Saup : careR.Weibgu = acR.clR.Weibgu : careR.Chart = acR.clR.Chart
        careR.Yuhyung = acR.clR.Yuhyung : careR.Ibymd = acR.itR.Ibymd : careR.Chymd = acR.itR.Chungymd : careR.Teymd = acR.itR.Teymd
        careR.Jabo = acR.itR.Jaboyn : careR.Kwamok = acR.itR.Kwamok : careR.Gubun = 0 : careR.Jumin = acR.wjR.Jumin
        careR.Suname = acR.wjR.Suname : careR.Jongbl = acR.wjR.Jongbl : careR.Ilsu = acR.jinryoIlsu : careR.toyakIlsu = acR.toyakIlsu
        careR.bonKumak = acR.totR.bonKumak : careR.chungKumak = acR.totR.chungKumak : careR.dmdKumak = 0 : careR.dmdRest = 0
        careR.skCode = ""
        ' skCode comes from the first diagnosis row with its dots removed, and stays blank when
        ' dsR has no entries past index 0.
        If UBound(acR.dsR) > 0 Then careR.skCode = Replace(acR.dsR(1).skCode, ".", "")
        careR.outKiho = ""
        careR.inGubun = 0
        careR.inGubun = Trim(Admission.Gubun)
        ' Any Admission.Gubun other than "1" is stored as "2".
        If Trim(careR.inGubun) <> "1" Then careR.inGubun = "2"
        careR.GyobuYN = "N" : careR.Gyobu = "" : careR.disNumber = "" : careR.SpecialCode = ""
        careR.requestYn = "N" : careR.clientInfo = "" : careR.clientJumin = "" : careR.sendDate = ""
        careR.admProgram = "ADM_PROGRAM_ID"
        careR.pregYn = acR.totR.pregYn : careR.pregKumak = acR.totR.pregKumak : careR.pregBigup = acR.totR.pregBigup
        careR.pregRest = acR.totR.pregRest : careR.m2pregRest = acR.totR.pregRest
        ' careR is passed on to nMessage4InSave only for inpatient (Weibgu "1") records.
        If Trim(acR.clR.Weibgu) = "1" Then modBill.nMessage4InSave(careR)
    End Sub
End Class

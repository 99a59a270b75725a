' Turns the tab- and line-delimited text that a bill calculation produces for one visit into
' stored batch records. yongsuGaesan runs clsBill.BillBatchGaesan, which fills three text lines.
' The summary line is parsed into the snbRecord and saved first. Only when that succeeds are the
' detail block and the third line parsed. The detail block becomes an stbRecord made of a totals
' line plus 35 category lines, and it is written to the stbatch table. All steps share the
' form-level connection myCon and the settings in WSREC, WKSREC and APPPATH.
Imports priveVik.modPaymentBatchWork
Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon

Partial Public Class frmPaymentBatchCalculate
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Calculates one visit's bill and stores its three result parts. A later part is never parsed
    ''' if the summary line is rejected, so no detail rows exist without an accepted summary.
    ''' </summary>
    Friend Shared Sub yongsuGaesan(ByVal snbR As snbRecord, ByVal cUsrR As pelnodexVarSetup.clsVarSetup.userRecord)
        Dim snbLine As String = ""
        Dim stbLine As String = ""
        Dim slbLine As String = ""
        Dim bonType As Boolean = False
        ' bonType is True only when Initial is not "1" and Index is "2". For example, Initial "0"
        ' with Index "2" gives True, while Initial "1" gives False whatever Index holds.
        If Trim(snbR.Initial) <> "1" Then
            If Trim(snbR.Index) = "2" Then
                bonType = True
            End If
        End If
        Dim tmp1 As New clsBill
        ' The three line strings start empty. The parse steps below read snbLine, stbLine and
        ' slbLine after this call, so they are expected to be filled by it.
        tmp1.BillBatchGaesan(myCon, WSREC, WKSREC, snbR.Saup, snbR.Weibgu, snbR.Chart, snbR.Yuhyung, snbR.Jinchal, snbR.Ymd, snbR.Fymd, snbR.Lymd, snbLine, stbLine, slbLine, cUsrR, Nothing, bonType, APPPATH)
        ' A False result covers a blank line, a short line or a rejected visit. In each case the
        ' detail parses below are skipped.
        If snbLineToType(snbR, snbLine, cUsrR) = False Then
            Exit Sub
        End If
        ' Both detail parses take snbR.Auto as the key that links their rows to the summary. They
        ' run only after snbLineToType has stored the summary.
        stbLineToType(snbR.Auto, stbLine)
        slbLineToType(snbR.Auto, slbLine, snbR.Kind)
    End Sub

    ''' <summary>
    ''' Fills snbR from one tab-separated line of 28 fields in a fixed order, then stores it with
    ''' snbTableAdd. snbR is ByRef, so its fields are already overwritten even when the function
    ''' later returns False.
    ''' </summary>
    Private Shared Function snbLineToType(ByRef snbR As snbRecord, snbLine As String, ByVal cUsrR As pelnodexVarSetup.clsVarSetup.userRecord) As Boolean
        Dim sArr() As String
        ' An empty line, or one with fewer than 28 tab-separated fields, returns False so the
        ' caller skips the rest of this visit.
        If Trim(snbLine) = "" Then Return False
        sArr = Split(snbLine, vbTab)
        If UBound(sArr) < 27 Then
            Return False
        End If
        Dim I As Integer = 0
        snbR.Gonghyu = sArr(I) : I = I + 1
        snbR.Kwamok = sArr(I) : I = I + 1
        snbR.drgCode = sArr(I) : I = I + 1
        snbR.Jongbl = sArr(I) : I = I + 1

        ' Each amount is reset to 0 first and then taken only if numeric. A blank or non-numeric
        ' field therefore reads as zero and never raises a conversion error.
        snbR.chongKumak = 0
        If IsNumeric(sArr(I)) Then snbR.chongKumak = CDec(sArr(I))
        I = I + 1

        snbR.chungKumak = 0
        If IsNumeric(sArr(I)) Then snbR.chungKumak = CDec(sArr(I))
        I = I + 1

        snbR.bonKumak = 0
        If IsNumeric(sArr(I)) Then snbR.bonKumak = CDec(sArr(I))
        I = I + 1

        snbR.bigupKumak = 0
        If IsNumeric(sArr(I)) Then snbR.bigupKumak = CDec(sArr(I))
        I = I + 1

        snbR.jangKumak = 0
        If IsNumeric(sArr(I)) Then snbR.jangKumak = CDec(sArr(I))
        I = I + 1

        snbR.jiwonKumak = 0
        If IsNumeric(sArr(I)) Then snbR.jiwonKumak = CDec(sArr(I))
        I = I + 1

        snbR.pregKumak = 0
        If IsNumeric(sArr(I)) Then snbR.pregKumak = CDec(sArr(I))
        I = I + 1

        snbR.pregBigup = 0
        If IsNumeric(sArr(I)) Then snbR.pregBigup = CDec(sArr(I))
        I = I + 1

        snbR.daebulKumak = 0
        If IsNumeric(sArr(I)) Then snbR.daebulKumak = CDec(sArr(I))
        I = I + 1

        snbR.sangKumak = 0
        If IsNumeric(sArr(I)) Then snbR.sangKumak = CDec(sArr(I))
        I = I + 1

        snbR.all100 = 0
        If IsNumeric(sArr(I)) Then snbR.all100 = CDec(sArr(I))
        I = I + 1

        snbR.Chong = 0
        If IsNumeric(sArr(I)) Then snbR.Chong = CDec(sArr(I))
        I = I + 1

        snbR.bChung = 0
        If IsNumeric(sArr(I)) Then snbR.bChung = CDec(sArr(I))
        I = I + 1

        snbR.aChong = 0
        If IsNumeric(sArr(I)) Then snbR.aChong = CDec(sArr(I))
        I = I + 1

        snbR.bChong = 0
        If IsNumeric(sArr(I)) Then snbR.bChong = CDec(sArr(I))
        I = I + 1

        snbR.drugMargin = 0
        If IsNumeric(sArr(I)) Then snbR.drugMargin = CDec(sArr(I))
        I = I + 1

        snbR.sChong = 0
        If IsNumeric(sArr(I)) Then snbR.sChong = CDec(sArr(I))
        I = I + 1

        ' Field 21 (Duty) is text, sitting between the numeric sChong and Ilsu fields.
        snbR.Duty = sArr(I) : I = I + 1

        snbR.Ilsu = 0
        If IsNumeric(sArr(I)) Then snbR.Ilsu = CDec(sArr(I))
        I = I + 1

        snbR.bbonKumak = 0
        If IsNumeric(sArr(I)) Then snbR.bbonKumak = CDec(sArr(I))
        I = I + 1

        ' Field 24 is read only for Kind "1", and even there only when addBigup is not "1".
        ' Otherwise addKumak copies bigupKumak. snKumak is left untouched when Initial is "1".
        Select Case Trim(snbR.Kind)
            Case "1"
                snbR.addKumak = 0
                If Trim(snbR.addBigup) = "1" Then
                    snbR.addKumak = snbR.bigupKumak
                Else
                    If IsNumeric(sArr(I)) Then snbR.addKumak = CDec(sArr(I))
                End If
                If Trim(snbR.Initial) <> "1" Then
                    snbR.snKumak = snbR.engageKumak + snbR.addKumak
                End If
            Case Else
                If Trim(snbR.Initial) <> "1" Then
                    snbR.snKumak = snbR.bonKumak
                End If
        End Select
        ' Field 24 is consumed whether or not its branch read it, which keeps fields 25 to 27
        ' aligned for every Kind.
        I = I + 1

        snbR.Gongsang = sArr(I) : I = I + 1

        snbR.vCode = sArr(I) : I = I + 1

        snbR.notPayKumak = 0
        If IsNumeric(sArr(I)) Then snbR.notPayKumak = CDec(sArr(I))
        I = I + 1

        ' For Kind "1" with no day count, Ilsu becomes the inclusive span from Fymd to Lymd. The
        ' yyyymmdd numbers are formatted with dashes so DateDiff can read them. Equal first and
        ' last days give 0 + 1 = 1, and a gap of three days gives 4.
        If Trim(snbR.Kind) = "1" And snbR.Ilsu = 0 Then
            snbR.Ilsu = DateDiff("d", Format(Val(snbR.Fymd), "0000-00-00"), Format(Val(snbR.Lymd), "0000-00-00")) + 1
        End If

        ' A visit that is not Kind "1", has a Teymd value, and has both a zero total and zero days
        ' is rejected here, before anything is stored.
        If Trim(snbR.Kind) <> "1" And Trim(snbR.Teymd) <> "" Then
            If snbR.chongKumak = 0 Then
                If snbR.Ilsu = 0 Then
                    Return False
                End If
            End If
        End If

        snbTableAdd(snbR, cUsrR)
        Return True
    End Function

    ''' <summary>
    ''' Parses the detail block into an stbRecord keyed by snbAuto and writes it. Returns False
    ''' without writing when the block is blank, has fewer than 36 lines, or its first line has
    ''' fewer than 19 tab fields.
    ''' </summary>
    Private Shared Function stbLineToType(ByVal snbAuto As Double, ByVal stbLine As String) As Boolean
        Dim sArr() As String
        Dim pArr() As String
        Dim stbR As New modPaymentBatchWork.stbRecord(True)

        If Trim(stbLine) = "" Then Return False
        sArr = Split(stbLine, vbCrLf)
        If UBound(sArr) < 35 Then
            Return False
        End If
        pArr = Split(sArr(0), vbTab)
        If UBound(pArr) < 18 Then
            Return False
        End If
        ' pArr positions 0 to 18 map one-to-one onto the 19 summary columns at the end of the
        ' insert. Position 0 is text, and every other position becomes zero when it is not
        ' numeric.
        stbR.snbAuto = snbAuto
        stbR.bonIndex = pArr(0)
        stbR.Ilsu = 0
        If IsNumeric(pArr(1)) Then stbR.Ilsu = CDec(pArr(1))
        stbR.sChong = 0
        If IsNumeric(pArr(2)) Then stbR.sChong = CDec(pArr(2))
        stbR.chongKumak = 0
        If IsNumeric(pArr(3)) Then stbR.chongKumak = CDec(pArr(3))
        stbR.bonKumak = 0
        If IsNumeric(pArr(4)) Then stbR.bonKumak = CDec(pArr(4))
        stbR.chungKumak = 0
        If IsNumeric(pArr(5)) Then stbR.chungKumak = CDec(pArr(5))
        stbR.bigupKumak = 0
        If IsNumeric(pArr(6)) Then stbR.bigupKumak = CDec(pArr(6))
        stbR.jangKumak = 0
        If IsNumeric(pArr(7)) Then stbR.jangKumak = CDec(pArr(7))
        stbR.jiwonKumak = 0
        If IsNumeric(pArr(8)) Then stbR.jiwonKumak = CDec(pArr(8))
        stbR.allKumak = 0
        If IsNumeric(pArr(9)) Then stbR.allKumak = CDec(pArr(9))
        stbR.allChongKumak = 0
        If IsNumeric(pArr(10)) Then stbR.allChongKumak = CDec(pArr(10))
        stbR.aChongKumak = 0
        If IsNumeric(pArr(11)) Then stbR.aChongKumak = CDec(pArr(11))
        stbR.bChongKumak = 0
        If IsNumeric(pArr(12)) Then stbR.bChongKumak = CDec(pArr(12))
        stbR.bChungKumak = 0
        If IsNumeric(pArr(13)) Then stbR.bChungKumak = CDec(pArr(13))
        stbR.pregKumak = 0
        If IsNumeric(pArr(14)) Then stbR.pregKumak = CDec(pArr(14))
        stbR.pregBigup = 0
        If IsNumeric(pArr(15)) Then stbR.pregBigup = CDec(pArr(15))
        stbR.daebulKumak = 0
        If IsNumeric(pArr(16)) Then stbR.daebulKumak = CDec(pArr(16))
        stbR.sangKumak = 0
        If IsNumeric(pArr(17)) Then stbR.sangKumak = CDec(pArr(17))
        stbR.drugMargin = 0
        If IsNumeric(pArr(18)) Then stbR.drugMargin = CDec(pArr(18))

        ' A category line with fewer than four fields leaves that hkR entry as the constructor set
        ' it, and the row is still written.
        For I As Integer = 1 To 35
            stbLineSubToType(stbR.hkR(I), sArr(I))
        Next
        stbTableAdd(stbR)
        Return True
    End Function

    ''' <summary>
    ''' Builds one REPLACE INTO statement for the stbatch table. A row that clashes on a primary or
    ''' unique key is overwritten instead of added again.
    ''' </summary>
    Private Shared Sub stbTableAdd(ByVal stbR As stbRecord)
        Dim sqlpc As String = " REPLACE INTO stbatch "

        ' 35 groups of five columns follow, with hkR(1) feeding the jin group and hkR(35) the
        ' chong group. Inside each group the order Bon, Chung, All100, Bigup, selectKumak must
        ' match the value loop below.
        sqlpc = sqlpc & " ( stb_snbauto, stb_gjin, stb_gjinchung, stb_gjinall, stb_bjin, stb_s_jin, "
        sqlpc = sqlpc & " stb_gib1, stb_gib1chung, stb_gib1all, stb_bib1, stb_s_ib1, stb_gib2, "
        sqlpc = sqlpc & " stb_gib2chung, stb_gib2all, stb_bib2, stb_s_ib2, "
        sqlpc = sqlpc & " stb_gib, stb_gibchung , stb_giball, stb_bib, stb_s_ib, "
        sqlpc = sqlpc & " stb_gdiet, stb_gdietchung, stb_gdietall, stb_bdiet, stb_s_diet, "
        sqlpc = sqlpc & " stb_gtoyak1, stb_gtoyak1chung, stb_gtoyak1all, stb_btoyak1, stb_s_toyak1, "
        sqlpc = sqlpc & " stb_gtoyak2, stb_gtoyak2chung, stb_gtoyak2all, stb_btoyak2, stb_s_toyak2,  "
        sqlpc = sqlpc & " stb_gjusa1, stb_gjusa1chung, stb_gjusa1all, stb_bjusa1, stb_s_jusa1, "
        sqlpc = sqlpc & " stb_gjusa2, stb_gjusa2chung, stb_gjusa2all, stb_bjusa2, stb_s_jusa2, "
        sqlpc = sqlpc & " stb_gmachi, stb_gmachichung, stb_gmachiall, stb_bmachi, stb_s_machi, "
        sqlpc = sqlpc & " stb_gsusul, stb_gsusulchung, stb_gsusulall, stb_bsusul, stb_s_susul, "
        sqlpc = sqlpc & " stb_glab, stb_glabchung, stb_glaball, stb_blab, stb_s_lab, "
        sqlpc = sqlpc & " stb_gxray, stb_gxraychung, stb_gxrayall, stb_bxray, stb_s_xray, "
        sqlpc = sqlpc & " stb_gxraychiryo, stb_gxraychiryochung, stb_gxraychiryoall, stb_bxraychiryo, stb_s_xraychiryo, "
        sqlpc = sqlpc & " stb_gjaeryo, stb_gjaeryochung, stb_gjaeryoall, stb_bjaeryo, stb_s_jaeryo,  "
        sqlpc = sqlpc & " stb_gihak, stb_gihakchung, stb_gihakall, stb_bihak, stb_s_ihak, "
        sqlpc = sqlpc & " stb_gjong, stb_gjongchung, stb_gjongall, stb_bjong, stb_s_jong, "
        sqlpc = sqlpc & " stb_gblood, stb_gbloodchung, stb_gbloodall, stb_bblood, stb_s_blood, "
        sqlpc = sqlpc & " stb_gct, stb_gctchung , stb_gctall, stb_bct, stb_s_ct, "
        sqlpc = sqlpc & " stb_gmri, stb_gmrichung, stb_gmriall, stb_bmri, stb_s_mri, "
        sqlpc = sqlpc & " stb_gpet, stb_gpetchung, stb_gpetall, stb_bpet, stb_s_pet, "
        sqlpc = sqlpc & " stb_gsono, stb_gsonochung, stb_gsonoall, stb_bsono , stb_s_sono, "
        sqlpc = sqlpc & " stb_gbo, stb_gbochung, stb_gboall, stb_bbo, stb_s_bo, "
        sqlpc = sqlpc & " stb_g_cert, stb_g_certchung, stb_g_certall, stb_b_cert, stb_s_cert, "
        sqlpc = sqlpc & " stb_gkita, stb_gkitachung, stb_gkitaall, stb_bkita, stb_s_kita, "
        sqlpc = sqlpc & " stb_gldrg, stb_gldrgchung, stb_gldrgall, stb_bldrg, stb_s_ldrg, "
        sqlpc = sqlpc & " stb_ghansisul, stb_ghansisulchung, stb_ghansisulall, stb_bhansisul, stb_s_hansisul, "
        sqlpc = sqlpc & " stb_ghanmulri, stb_ghanmulrichung, stb_ghanmulriall, stb_bhanmulri, stb_s_hanmulri, "
        sqlpc = sqlpc & " stb_ghanchupyak, stb_ghanchupyakchung, stb_ghanchupyakall, stb_bhanchupyak, stb_s_hanchupyak, "
        sqlpc = sqlpc & " stb_gbelow, stb_gbelowchung, stb_gbelowall, stb_bbelow, stb_s_below, "
        sqlpc = sqlpc & " stb_gnp, stb_gnpchung, stb_gnpall, stb_bnp, stb_s_np, "
        sqlpc = sqlpc & " stb_gldrgchong, stb_gldrgchongchung, stb_gldrgchongall, stb_bldrgchong, stb_s_ldrgchong, "
        sqlpc = sqlpc & " stb_gwdrg, stb_gwdrgchung, stb_gwdrgall, stb_bwdrg, stb_s_wdrg, "
        sqlpc = sqlpc & " stb_gdrg, stb_gdrgchung, stb_gdrgall, stb_bdrg, stb_s_drg, "
        sqlpc = sqlpc & " stb_gchong, stb_gchongchung, stb_gchongall, stb_bchong, stb_s_chong, "

        ' Nineteen summary columns close the list, making 1 + 175 + 19 = 195 columns. The VALUES
        ' part must supply the same count in the same order.
        sqlpc = sqlpc & " stb_bonindex, stb_ilsu, stb_schong, stb_chongkumak, stb_bonkumak, stb_chungkumak, stb_bigupkumak, stb_jangkumak, stb_jiwonkumak, stb_allkumak, "
        sqlpc = sqlpc & " stb_allchongkumak, stb_achongkumak, stb_bchongkumak, stb_bchungkumak, stb_pregkumak, stb_pregbigup, stb_daebulkumak, stb_sangkumak, stb_drugmargin )"

        sqlpc = sqlpc & " VALUES ( "


        sqlpc = sqlpc & " " & stbR.snbAuto & ", "
        ' Adding or removing a category means changing this bound, the column list, the 35-line
        ' check and the parse loop together.
        For I As Integer = 1 To 35
            sqlpc = sqlpc & " " & stbR.hkR(I).Bon & ", " & stbR.hkR(I).Chung & ", " & stbR.hkR(I).All100 & ", " & stbR.hkR(I).Bigup & ", " & stbR.hkR(I).selectKumak & ", "
        Next I

        ' bonIndex is the only quoted value. Backslashes and single quotes are doubled so the text
        ' stays inside its SQL literal, while the amounts are concatenated unquoted.
        sqlpc = sqlpc & " '" & Replace(Replace(stbR.bonIndex, "\", "\\"), "'", "''") & "', " & stbR.Ilsu & ", " & stbR.sChong & ", " & stbR.chongKumak & ", " & stbR.bonKumak & ", " & stbR.chungKumak & ", " & stbR.bigupKumak & ", " & stbR.jangKumak & ", "
        sqlpc = sqlpc & " " & stbR.jiwonKumak & ", " & stbR.allKumak & ", " & stbR.allChongKumak & ", " & stbR.aChongKumak & ", " & stbR.bChongKumak & ", " & stbR.bChungKumak & ", " & stbR.pregKumak & ", "
        sqlpc = sqlpc & " " & stbR.pregBigup & ", " & stbR.daebulKumak & ", " & stbR.sangKumak & ", " & stbR.drugMargin & " ) "

        ' Runs the statement on the shared myCon connection, passing WSREC.DBDir along.
        My_EXECUTE(myCon, sqlpc, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Fills one category entry from a tab-separated sub-line of four or five amounts.
    ''' </summary>
    Private Shared Function stbLineSubToType(ByRef hkR As stSubRecord, stbLineSub As String) As Boolean
        Dim pArr() As String
        pArr = Split(stbLineSub, vbTab)
        ' Fewer than four fields returns False and leaves hkR unchanged.
        If UBound(pArr) < 3 Then
            Return False
        End If
        hkR.Bon = 0
        If IsNumeric(pArr(0)) Then hkR.Bon = CDec(pArr(0))
        hkR.Chung = 0
        If IsNumeric(pArr(1)) Then hkR.Chung = CDec(pArr(1))
        hkR.All100 = 0
        If IsNumeric(pArr(2)) Then hkR.All100 = CDec(pArr(2))
        hkR.Bigup = 0
        If IsNumeric(pArr(3)) Then hkR.Bigup = CDec(pArr(3))
        hkR.selectKumak = 0
        ' The fifth field is optional, and AndAlso avoids indexing it when absent. For example,
        ' "10<tab>20<tab>0<tab>5" gives Bon 10, Chung 20, All100 0, Bigup 5 and selectKumak 0.
        If UBound(pArr) >= 4 AndAlso IsNumeric(pArr(4)) Then hkR.selectKumak = CDec(pArr(4))
        Return True
    End Function

End Class

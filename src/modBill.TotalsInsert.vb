' Writes one row of closed-out bill totals for a single receipt record into a MySQL table whose
' name the caller passes in. stTableInsert first copies the record's key fields (auto number,
' date, payment category) onto its totals block. It then builds one REPLACE INTO statement,
' assembling the column list and the value list in matching order, and hands it to My_EXECUTE.
' Text values pass through EscapeSqlText before being quoted, while numeric values are appended as
' their string form without quotes. Most charge categories contribute five columns each, taken
' from the Bon, Chung, All100, Bigup and selectKumak members of one per-category record.
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.modVar
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModComSpread.modComSpread
Imports MySql.Data.MySqlClient

Partial Module modBill

#Region "진료비 계산 마감(계산서)"
    ''' <summary>
    ''' osnR supplies every value. stTbl is spliced into the statement as the target table name, so
    ''' one routine can fill any table with this st_ column layout. Because the parameter is ByRef,
    ''' the key values copied below stay set on the caller's osnR.Str after the call.
    ''' </summary>
    Private Sub stTableInsert(ByRef osnR As snRecord, stTbl As String)
        With osnR.Str
            ' The three key fields are copied into the totals block first so the VALUES list can
            ' read them from .Str along with everything else. Without this step the row would
            ' carry whatever those fields held before.
            .snAuto = osnR.Auto
            .Ymd = osnR.Ymd
            .sunapGu = osnR.sunapGu

            Dim nsql As String = ""
            ' If the table has a primary or unique key and a row with the same key already exists,
            ' REPLACE makes MySQL delete that row and insert this one. Re-closing the same bill
            ' therefore overwrites the row instead of failing on a duplicate.
            nsql = nsql & " REPLACE INTO " & stTbl & " "
            nsql = nsql & " ( st_snauto, st_ymd, st_sunapgu, "
            ' Each five-column group follows the pattern g<name>, g<name>chung, g<name>all,
            ' b<name>, s_<name>. It lines up by position with Bon, Chung, All100, Bigup and
            ' selectKumak of the matching record in the VALUES part. For example, jinR.Bon = 1000
            ' and jinR.Chung = 4000 land in st_gjin = 1000 and st_gjinchung = 4000.
            nsql = nsql & " st_gjin, st_gjinchung, st_gjinall, st_bjin, st_s_jin, "
            nsql = nsql & " st_gib, st_gibchung, st_giball, st_bib, st_s_ib, "
            nsql = nsql & " st_gdiet, st_gdietchung, st_gdietall, st_bdiet, st_s_diet, "
            nsql = nsql & " st_gtoyak1, st_gtoyak1chung , st_gtoyak1all, st_btoyak1, st_s_toyak1, "
            nsql = nsql & " st_gtoyak2, st_gtoyak2chung, st_gtoyak2all, st_btoyak2, st_s_toyak2, "
            nsql = nsql & " st_gjusa1, st_gjusa1chung, st_gjusa1all, st_bjusa1, st_s_jusa1, "
            nsql = nsql & " st_gjusa2, st_gjusa2chung, st_gjusa2all, st_bjusa2, st_s_jusa2, "
            nsql = nsql & " st_gmachi, st_gmachichung, st_gmachiall, st_bmachi, st_s_machi, "
            nsql = nsql & " st_gsusul, st_gsusulchung, st_gsusulall, st_bsusul, st_s_susul, "
            nsql = nsql & " st_glab, st_glabchung, st_glaball, st_blab, st_s_lab, "
            nsql = nsql & " st_gxray, st_gxraychung, st_gxrayall, st_bxray, st_s_xray, "
            nsql = nsql & " st_gxraychiryo, st_gxraychiryochung, st_gxraychiryoall, st_bxraychiryo, st_s_xraychiryo, "
            nsql = nsql & " st_gjaeryo, st_gjaeryochung, st_gjaeryoall, st_bjaeryo, st_s_jaeryo, "
            ' Not every group has five columns: st_g100/st_b100 here and
            ' st_gsun/st_bsun/st_bonindex below are plain fields. Any column added or removed
            ' needs a value added or removed at the same position. A count mismatch makes MySQL
            ' reject the statement, and a same-count misordering silently shifts data into the
            ' wrong columns.
            nsql = nsql & " st_g100, st_b100, "
            nsql = nsql & " st_gihak, st_gihakchung, st_gihakall, st_bihak, st_s_ihak, "
            nsql = nsql & " st_gjong, st_gjongchung, st_gjongall, st_bjong, st_s_jong, "
            nsql = nsql & " st_gct, st_gctchung, st_gctall, st_bct, st_s_ct, "
            nsql = nsql & " st_gmri, st_gmrichung, st_gmriall, st_bmri, st_s_mri, "
            nsql = nsql & " st_gpet, st_gpetchung, st_gpetall, st_bpet, st_s_pet, "
            nsql = nsql & " st_gsono, st_gsonochung, st_gsonoall, st_bsono, st_s_sono, "
            nsql = nsql & " st_gbo, st_gbochung, st_gboall, st_bbo, st_s_bo, "
            nsql = nsql & " st_gblood, st_gbloodchung, st_gbloodall, st_bblood, st_s_blood, "
            nsql = nsql & " st_gsun, st_bsun, st_bonindex, "
            nsql = nsql & " st_gnp, st_gnpchung, st_gnpall, st_bnp, st_s_np, "
            nsql = nsql & " st_gdrg, st_gdrgchung, st_gdrgall, st_bdrg, st_s_drg, "
            nsql = nsql & " st_gldrg, st_gldrgchung, st_gldrgall, st_bldrg, st_s_ldrg, "
            nsql = nsql & " st_gkita, st_gkitachung, st_gkitaall, st_bkita, st_s_kita, "
            ' The g1..b5 columns pair up as gKumak(n) then bKumak(n) for n = 1 to 5. This single
            ' column line is filled by two value lines below, which then continue with inCode,
            ' inKumak and the gasan values.
            nsql = nsql & " st_g1, st_b1, st_g2, st_b2, st_g3, st_b3, st_g4, st_b4, st_g5, st_b5, st_incode, st_inkumak, st_gasanyul, st_gasankumak, st_gasankumakchung, "
            nsql = nsql & " st_gchong, st_gchongchung, st_gchongall, st_bchong, st_s_chong, "
            ' These fourteen columns take their values from two lines further down. st_etc4 and
            ' st_etc5 receive quoted text, while st_etc1 to st_etc3 receive unquoted numbers.
            nsql = nsql & " st_gbon, st_bbon, st_gchung, st_bchung, st_ilsu, st_daebul, st_sanghan, st_etc1, st_etc2, st_etc3, st_etc4, st_etc5, st_drugmargin, st_schong, "
            nsql = nsql & " st_ghansisul, st_ghansisulchung, st_ghansisulall, st_bhansisul, st_s_hansisul, st_ghanmulri, st_ghanmulrichung, st_ghanmulriall, st_bhanmulri, st_s_hanmulri, st_ghanchupyak, "
            nsql = nsql & " st_ghanchupyakchung, st_ghanchupyakall, st_bhanchupyak, st_s_hanchupyak, "
            ' These thirteen grand-total columns are filled in order by the two value lines
            ' starting at .ChongKumak, seven on the first and six on the second.
            nsql = nsql & " st_chongkumak, st_boninkumak, st_chungkumak, st_jangkumak, st_jiwonkumak, st_allkumak, st_bigupkumak, st_allchongkumak, st_achongkumak, st_bchongkumak, st_bchungkumak, st_pregkumak, st_pregbigup, "
            nsql = nsql & " st_gldrgChong, st_gldrgChongchung, st_gldrgChongall, st_bldrgChong, st_s_ldrgchong, "
            nsql = nsql & " st_gbelow, st_gbelowchung, st_gbelowall, st_bbelow, st_s_below, "
            nsql = nsql & " st_gwdrg, st_gwdrgchung, st_gwdrgall, st_bwdrg, st_s_wdrg, "
            nsql = nsql & " st_gib1, st_gib1chung, st_gib1all, st_bib1, st_s_ib1, "
            nsql = nsql & " st_gib2, st_gib2chung, st_gib2all, st_bib2, st_s_ib2, "
            nsql = nsql & " st_g_cert, st_g_certchung, st_g_certall, st_b_cert, st_s_cert ) "
            nsql = nsql & " VALUES ( "
            ' Key values come first, in the same order as st_snauto, st_ymd, st_sunapgu. The date
            ' and payment category go in as escaped quoted text, and the auto number as a bare
            ' number.
            nsql = nsql & " " & .snAuto & ", '" & EscapeSqlText(.Ymd) & "', '" & EscapeSqlText(.sunapGu) & "', "
            nsql = nsql & " " & .jinR.Bon & ", " & .jinR.Chung & ", " & .jinR.All100 & ", " & .jinR.Bigup & ", " & .jinR.selectKumak & ", "
            nsql = nsql & " " & .ibR.Bon & ", " & .ibR.Chung & ", " & .ibR.All100 & ", " & .ibR.Bigup & ", " & .ibR.selectKumak & ", "
            nsql = nsql & " " & .dietR.Bon & ", " & .dietR.Chung & ", " & .dietR.All100 & ", " & .dietR.Bigup & ", " & .dietR.selectKumak & ", "
            nsql = nsql & " " & .toyak1R.Bon & ", " & .toyak1R.Chung & ", " & .toyak1R.All100 & ", " & .toyak1R.Bigup & ", " & .toyak1R.selectKumak & ", "
            nsql = nsql & " " & .toyak2R.Bon & ", " & .toyak2R.Chung & ", " & .toyak2R.All100 & ", " & .toyak2R.Bigup & ", " & .toyak2R.selectKumak & ", "
            nsql = nsql & " " & .jusa1R.Bon & ", " & .jusa1R.Chung & ", " & .jusa1R.All100 & ", " & .jusa1R.Bigup & ", " & .jusa1R.selectKumak & ", "
            nsql = nsql & " " & .jusa2R.Bon & ", " & .jusa2R.Chung & ", " & .jusa2R.All100 & ", " & .jusa2R.Bigup & ", " & .jusa2R.selectKumak & ", "
            nsql = nsql & " " & .machiR.Bon & ", " & .machiR.Chung & ", " & .machiR.All100 & ", " & .machiR.Bigup & ", " & .machiR.selectKumak & ", "
            nsql = nsql & " " & .susulR.Bon & ", " & .susulR.Chung & ", " & .susulR.All100 & ", " & .susulR.Bigup & ", " & .susulR.selectKumak & ", "
            nsql = nsql & " " & .labR.Bon & ", " & .labR.Chung & ", " & .labR.All100 & ", " & .labR.Bigup & ", " & .labR.selectKumak & ", "
            nsql = nsql & " " & .xrayR.Bon & ", " & .xrayR.Chung & ", " & .xrayR.All100 & ", " & .xrayR.Bigup & ", " & .xrayR.selectKumak & ", "
            nsql = nsql & " " & .xraychiryoR.Bon & ", " & .xraychiryoR.Chung & ", " & .xraychiryoR.All100 & ", " & .xraychiryoR.Bigup & ", " & .xraychiryoR.selectKumak & ", "
            nsql = nsql & " " & .jaeryoR.Bon & ", " & .jaeryoR.Chung & ", " & .jaeryoR.All100 & ", " & .jaeryoR.Bigup & ", " & .jaeryoR.selectKumak & ", "
            nsql = nsql & " " & .g100 & ", " & .b100 & ", "
            nsql = nsql & " " & .ihakR.Bon & ", " & .ihakR.Chung & ", " & .ihakR.All100 & ", " & .ihakR.Bigup & ", " & .ihakR.selectKumak & ", "
            nsql = nsql & " " & .jongR.Bon & ", " & .jongR.Chung & ", " & .jongR.All100 & ", " & .jongR.Bigup & ", " & .jongR.selectKumak & ", "
            nsql = nsql & " " & .ctR.Bon & ", " & .ctR.Chung & ", " & .ctR.All100 & ", " & .ctR.Bigup & ", " & .ctR.selectKumak & ", "
            nsql = nsql & " " & .mriR.Bon & ", " & .mriR.Chung & ", " & .mriR.All100 & ", " & .mriR.Bigup & ", " & .mriR.selectKumak & ", "
            nsql = nsql & " " & .petR.Bon & ", " & .petR.Chung & ", " & .petR.All100 & ", " & .petR.Bigup & ", " & .petR.selectKumak & ", "
            nsql = nsql & " " & .sonoR.Bon & ", " & .sonoR.Chung & ", " & .sonoR.All100 & ", " & .sonoR.Bigup & ", " & .sonoR.selectKumak & ", "
            nsql = nsql & " " & .boR.Bon & ", " & .boR.Chung & ", " & .boR.All100 & ", " & .boR.Bigup & ", " & .boR.selectKumak & ", "
            nsql = nsql & " " & .bloodR.Bon & ", " & .bloodR.Chung & ", " & .bloodR.All100 & ", " & .bloodR.Bigup & ", " & .bloodR.selectKumak & ", "
            ' bonIndex is the only text value in this stretch, so it alone is escaped and wrapped
            ' in quotes.
            nsql = nsql & " " & .gSun & ", " & .bSun & ", '" & EscapeSqlText(.bonIndex) & "', "
            nsql = nsql & " " & .npR.Bon & ", " & .npR.Chung & ", " & .npR.All100 & ", " & .npR.Bigup & ", " & .npR.selectKumak & ", "
            nsql = nsql & " " & .drgR.Bon & ", " & .drgR.Chung & ", " & .drgR.All100 & ", " & .drgR.Bigup & ", " & .drgR.selectKumak & ", "
            nsql = nsql & " " & .ldrgR.Bon & ", " & .ldrgR.Chung & ", " & .ldrgR.All100 & ", " & .ldrgR.Bigup & ", " & .ldrgR.selectKumak & ", "
            nsql = nsql & " " & .kitaR.Bon & ", " & .kitaR.Chung & ", " & .kitaR.All100 & ", " & .kitaR.Bigup & ", " & .kitaR.selectKumak & ", "
            ' Array slots 1 through 5 are read, alternating g then b to match st_g1, st_b1 through
            ' st_b5. Slot 5 is finished at the start of the next line.
            nsql = nsql & " " & .gKumak(1) & ", " & .bKumak(1) & ", " & .gKumak(2) & ", " & .bKumak(2) & ", " & .gKumak(3) & ", " & .bKumak(3) & ", " & .gKumak(4) & ", " & .bKumak(4) & ", "
            ' inCode is escaped and quoted to match the text column st_incode, while inKumak,
            ' gasanYul and both gasan amounts are written as numbers.
            nsql = nsql & " " & .gKumak(5) & ", " & .bKumak(5) & ", '" & EscapeSqlText(.inCode) & "', " & .inKumak & ", " & .gasanYul & ", " & .gasanKumak & ", " & .gasanKumakChung & ", "
            nsql = nsql & " " & .totalR.Bon & ", " & .totalR.Chung & ", " & .totalR.All100 & ", " & .totalR.Bigup & ", " & .totalR.selectKumak & ", "
            nsql = nsql & " " & .gBon & ", " & .bBon & ", " & .gChung & ", " & .BChung & ", " & .Ilsu & ", " & .DaebulKumak & ", " & .sangKumak & ", " & .Etc1 & ", " & .Etc2 & ", "
            ' Etc3 is numeric, while Etc4 and Etc5 are escaped and quoted, matching the text
            ' columns st_etc4 and st_etc5.
            nsql = nsql & " " & .Etc3 & ", '" & EscapeSqlText(.Etc4) & "', '" & EscapeSqlText(.Etc5) & "', " & .drugMargin & ", " & .Schong & ", "
            nsql = nsql & " " & .hsisulR.Bon & ", " & .hsisulR.Chung & ", " & .hsisulR.All100 & ", " & .hsisulR.Bigup & ", " & .hsisulR.selectKumak & ", "
            nsql = nsql & " " & .hmulriR.Bon & ", " & .hmulriR.Chung & ", " & .hmulriR.All100 & ", " & .hmulriR.Bigup & ", " & .hmulriR.selectKumak & ", "
            nsql = nsql & " " & .hchupyakR.Bon & ", " & .hchupyakR.Chung & ", " & .hchupyakR.All100 & ", " & .hchupyakR.Bigup & ", " & .hchupyakR.selectKumak & ", "
            nsql = nsql & " " & .ChongKumak & ", " & .bonKumak & ", " & .chungKumak & ", " & .JangKumak & ", " & .jiwonKumak & ", " & .allKumak & ", " & .bigupKumak & ", "
            nsql = nsql & " " & .AllChongKumak & ", " & .AChongKumak & ", " & .BChongKumak & ", " & .bChungKumak & ", " & .pregKumak & ", " & .pregBigup & ", "
            nsql = nsql & " " & .ldrgchongR.Bon & ", " & .ldrgchongR.Chung & ", " & .ldrgchongR.All100 & ", " & .ldrgchongR.Bigup & ", " & .ldrgchongR.selectKumak & ", "
            nsql = nsql & " " & .belowR.Bon & ", " & .belowR.Chung & ", " & .belowR.All100 & ", " & .belowR.Bigup & ", " & .belowR.selectKumak & ", "
            nsql = nsql & " " & .wdrgR.Bon & ", " & .wdrgR.Chung & ", " & .wdrgR.All100 & ", " & .wdrgR.Bigup & ", " & .wdrgR.selectKumak & ", "
            nsql = nsql & " " & .ib1R.Bon & ", " & .ib1R.Chung & ", " & .ib1R.All100 & ", " & .ib1R.Bigup & ", " & .ib1R.selectKumak & ", "
            nsql = nsql & " " & .ib2R.Bon & ", " & .ib2R.Chung & ", " & .ib2R.All100 & ", " & .ib2R.Bigup & ", " & .ib2R.selectKumak & ", "
            ' The closing group supplies the last five columns, st_g_cert through st_s_cert, and
            ' closes the value list. Its order must stay aligned with that final column group.
            nsql = nsql & " " & .certR.Bon & ", " & .certR.Chung & ", " & .certR.All100 & ", " & .certR.Bigup & ", " & .certR.selectKumak & " ) "
            ' The finished statement goes to My_EXECUTE with the myCon connection and WSREC.DBDir.
            ' The Call discards any return value, so this routine does not react to the outcome
            ' itself.
            Call My_EXECUTE(myCon, nsql, WSREC.DBDir)
        End With
    End Sub

    ''' <summary>
    ''' Turns a possibly Nothing string into text that can sit between the single quotes
    ''' stTableInsert places around it.
    ''' </summary>
    Private Function EscapeSqlText(value As String) As String
        ' If() maps Nothing to an empty string before MySqlHelper.EscapeString escapes quote and
        ' backslash characters. This way a missing Etc4 or bonIndex still yields a valid quoted
        ' literal.
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function
#End Region

End Module

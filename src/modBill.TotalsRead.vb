Option Strict Off
Option Explicit On

Imports System.Security
Imports System.Runtime.InteropServices
Imports System.Math
Imports pelnodexModCommon
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure.stRecord
Imports pelnodexCalculateStructure.clsCalculateStructure.otRecord
Imports pelnodexCalculateStructure.clsCalculateStructure.slRecord
Imports pelnodexCalculateStructure.clsCalculateStructure.ctRecord
Imports pelnodexCalculateStructure.clsCalculateStructure.insRecord

Partial Module modBill

    '====================================================
    '  Description : st 레코드셋에서 data읽기
    ' Parameters : 
    '   dR - st table record
    ' Returns : st record
    '====================================================
    Function stReadFromRs(ByVal dR As DataRow) As stRecord

        ' Fields not assigned below keep the values Initialize() gives them. Numeric fields are
        ' read without the & "" guard, so those columns are expected to hold non-null values.
        Dim stRtn As New stRecord
        stRtn.Initialize()
        stRtn.snAuto = dR("st_snauto")
        ' Concatenating with "" turns a DBNull date into an empty string before Trim, so a null
        ' column gives "" instead of an error.
        stRtn.Ymd = Trim(dR("st_ymd") & "")
        stRtn.sunapGu = Trim(dR("st_sunapgu") & "")

        ' Every care category reads five columns named the same way: st_g<name> for Bon,
        ' st_g<name>chung for Chung, st_g<name>all for All100, st_b<name> for Bigup and
        ' st_s_<name> for selectKumak. A new category needs all five columns and all five lines.
        stRtn.jinR.Bon = dR("st_gjin") '급여
        stRtn.jinR.Chung = dR("st_gjinchung") '급여공단
        stRtn.jinR.All100 = dR("st_gjinall") '급여100%
        stRtn.jinR.Bigup = dR("st_bjin") '급여 비급여
        stRtn.jinR.selectKumak = dR("st_s_jin") '급여 선택금액

        stRtn.ib1R.Bon = dR("st_gib1") '입원1 
        stRtn.ib1R.Chung = dR("st_gib1chung") '입원1 공단
        stRtn.ib1R.All100 = dR("st_gib1all") '입원1 100%
        stRtn.ib1R.Bigup = dR("st_bib1") '입원1 비급여
        stRtn.ib1R.selectKumak = dR("st_s_ib1") '입원1 선택금액

        stRtn.ib2R.Bon = dR("st_gib2")
        stRtn.ib2R.Chung = dR("st_gib2chung")
        stRtn.ib2R.All100 = dR("st_gib2all")
        stRtn.ib2R.Bigup = dR("st_bib2")
        stRtn.ib2R.selectKumak = dR("st_s_ib2")

        ' The inpatient total is read from its own columns as stored. It is not summed here from
        ' ib1R and ib2R.
        stRtn.ibR.Bon = dR("st_gib") '총입원
        stRtn.ibR.Chung = dR("st_gibchung") '총입원 공단
        stRtn.ibR.All100 = dR("st_giball") '총입원 100%
        stRtn.ibR.Bigup = dR("st_bib") '총입원 비급여
        stRtn.ibR.selectKumak = dR("st_s_ib") '총입원 선택금액

        stRtn.dietR.Bon = dR("st_gdiet") '식대(공가)
        stRtn.dietR.Chung = dR("st_gdietchung") '식대(공가) 공단
        stRtn.dietR.All100 = dR("st_gdietall") '식대(공가) 100%
        stRtn.dietR.Bigup = dR("st_bdiet") '식대(공가) 비급여
        stRtn.dietR.selectKumak = dR("st_s_diet") '식대(공가) 선택금액

        stRtn.toyak1R.Bon = dR("st_gtoyak1") '특정재료1 
        stRtn.toyak1R.Chung = dR("st_gtoyak1chung") '특정재료1 공단
        stRtn.toyak1R.All100 = dR("st_gtoyak1all") '특정재료1 100%
        stRtn.toyak1R.Bigup = dR("st_btoyak1") '특정재료1 비급여
        stRtn.toyak1R.selectKumak = dR("st_s_toyak1") '특정재료1 선택금액

        stRtn.toyak2R.Bon = dR("st_gtoyak2") '특정재료2 
        stRtn.toyak2R.Chung = dR("st_gtoyak2chung") '특정재료2 공단
        stRtn.toyak2R.All100 = dR("st_gtoyak2all") '특정재료2 100%
        stRtn.toyak2R.Bigup = dR("st_btoyak2") '특정재료2 비급여
        stRtn.toyak2R.selectKumak = dR("st_s_toyak2") '특정재료2 선택금액

        stRtn.jusa1R.Bon = dR("st_gjusa1") '주사재료1
        stRtn.jusa1R.Chung = dR("st_gjusa1chung") '주사재료1 공단
        stRtn.jusa1R.All100 = dR("st_gjusa1all") '주사재료1 100%
        stRtn.jusa1R.Bigup = dR("st_bjusa1") '주사재료1 비급여
        stRtn.jusa1R.selectKumak = dR("st_s_jusa1") '주사재료1 선택금액

        stRtn.jusa2R.Bon = dR("st_gjusa2") '주사재료2
        stRtn.jusa2R.Chung = dR("st_gjusa2chung") '주사재료2 공단
        stRtn.jusa2R.All100 = dR("st_gjusa2all") '주사재료2 100%
        stRtn.jusa2R.Bigup = dR("st_bjusa2") '주사재료2 비급여
        stRtn.jusa2R.selectKumak = dR("st_s_jusa2") '주사재료2 선택금액

        stRtn.machiR.Bon = dR("st_gmachi") '마취재료 
        stRtn.machiR.Chung = dR("st_gmachichung") '마취재료 공단
        stRtn.machiR.All100 = dR("st_gmachiall") '마취재료 100%
        stRtn.machiR.Bigup = dR("st_bmachi") '마취재료 비급여
        stRtn.machiR.selectKumak = dR("st_s_machi") '마취재료 선택금액

        stRtn.susulR.Bon = dR("st_gsusul") '수술재료 
        stRtn.susulR.Chung = dR("st_gsusulchung") '수술재료 공단
        stRtn.susulR.All100 = dR("st_gsusulall") '수술재료 100%
        stRtn.susulR.Bigup = dR("st_bsusul") '수술재료 비급여
        stRtn.susulR.selectKumak = dR("st_s_susul") '수술재료 선택금액

        stRtn.labR.Bon = dR("st_glab") '검사 
        stRtn.labR.Chung = dR("st_glabchung") '검사 공단
        stRtn.labR.All100 = dR("st_glaball") '검사 100%
        stRtn.labR.Bigup = dR("st_blab") '검사 비급여
        stRtn.labR.selectKumak = dR("st_s_lab") '검사 선택금액

        stRtn.xrayR.Bon = dR("st_gxray") '방사선 
        stRtn.xrayR.Chung = dR("st_gxraychung") '방사선 공단
        stRtn.xrayR.All100 = dR("st_gxrayall") '방사선 100%
        stRtn.xrayR.Bigup = dR("st_bxray") '방사선 비급여
        stRtn.xrayR.selectKumak = dR("st_s_xray") '방사선 선택금액

        stRtn.xraychiryoR.Bon = dR("st_gxraychiryo") '방사선치료
        stRtn.xraychiryoR.Chung = dR("st_gxraychiryochung") '방사선치료 공단
        stRtn.xraychiryoR.All100 = dR("st_gxraychiryoall") '방사선치료 100%
        stRtn.xraychiryoR.Bigup = dR("st_bxraychiryo") '방사선치료 비급여
        stRtn.xraychiryoR.selectKumak = dR("st_s_xraychiryo") '방사선치료 선택금액

        stRtn.jaeryoR.Bon = dR("st_gjaeryo") '재료
        stRtn.jaeryoR.Chung = dR("st_gjaeryochung") '재료 공단
        stRtn.jaeryoR.All100 = dR("st_gjaeryoall") '재료 100%
        stRtn.jaeryoR.Bigup = dR("st_bjaeryo") '재료 비급여
        stRtn.jaeryoR.selectKumak = dR("st_s_jaeryo") '재료 선택금액

        stRtn.ihakR.Bon = dR("st_gihak") '이학요법료
        stRtn.ihakR.Chung = dR("st_gihakchung") '이학요법료 공단
        stRtn.ihakR.All100 = dR("st_gihakall") '이학요법료 100%
        stRtn.ihakR.Bigup = dR("st_bihak") '이학요법료 비급여
        stRtn.ihakR.selectKumak = dR("st_s_ihak") '이학요법료 선택금액

        stRtn.jongR.Bon = dR("st_gjong") '마취 및 종합점검료
        stRtn.jongR.Chung = dR("st_gjongchung") '마취 및 종합점검료 공단
        stRtn.jongR.All100 = dR("st_gjongall") '마취 및 종합점검료 100%
        stRtn.jongR.Bigup = dR("st_bjong") '마취 및 종합점검료 비급여
        stRtn.jongR.selectKumak = dR("st_s_jong") '마취 및 종합점검료 선택금액

        stRtn.ctR.Bon = dR("st_gct") 'CT
        stRtn.ctR.Chung = dR("st_gctchung") 'CT 공단
        stRtn.ctR.All100 = dR("st_gctall") 'CT 100%
        stRtn.ctR.Bigup = dR("st_bct") 'CT 비급여
        stRtn.ctR.selectKumak = dR("st_s_ct") 'CT 선택금액

        stRtn.mriR.Bon = dR("st_gmri") 'MRI
        stRtn.mriR.Chung = dR("st_gmrichung") 'MRI 공단
        stRtn.mriR.All100 = dR("st_gmriall") 'MRI 100%
        stRtn.mriR.Bigup = dR("st_bmri") 'MRI 비급여
        stRtn.mriR.selectKumak = dR("st_s_mri") 'MRI 선택금액

        stRtn.petR.Bon = dR("st_gpet") 'PET
        stRtn.petR.Chung = dR("st_gpetchung") 'PET 공단
        stRtn.petR.All100 = dR("st_gpetall") 'PET 100%
        stRtn.petR.Bigup = dR("st_bpet") 'PET 비급여
        stRtn.petR.selectKumak = dR("st_s_pet") 'PET 선택금액

        stRtn.sonoR.Bon = dR("st_gsono") '초음파
        stRtn.sonoR.Chung = dR("st_gsonochung") '초음파 공단
        stRtn.sonoR.All100 = dR("st_gsonoall") '초음파 100%
        stRtn.sonoR.Bigup = dR("st_bsono") '초음파 비급여
        stRtn.sonoR.selectKumak = dR("st_s_sono") '초음파 선택금액

        stRtn.boR.Bon = dR("st_gbo") '보철료
        stRtn.boR.Chung = dR("st_gbochung") '보철료 공단
        stRtn.boR.All100 = dR("st_gboall") '보철료 100%
        stRtn.boR.Bigup = dR("st_bbo") '보철료 비급여
        stRtn.boR.selectKumak = dR("st_s_bo") '보철료 선택금액

        stRtn.bloodR.Bon = dR("st_gblood") '혈액
        stRtn.bloodR.Chung = dR("st_gbloodchung") '혈액 공단
        stRtn.bloodR.All100 = dR("st_gbloodall") '혈액 100%
        stRtn.bloodR.Bigup = dR("st_bblood") '혈액 비급여
        stRtn.bloodR.selectKumak = dR("st_s_blood") '혈액 선택금액

        stRtn.kitaR.Bon = dR("st_gkita") '기타
        stRtn.kitaR.Chung = dR("st_gkitachung") '기타 공단
        stRtn.kitaR.All100 = dR("st_gkitaall") '기타 100%
        stRtn.kitaR.Bigup = dR("st_bkita") '기타 비급여
        stRtn.kitaR.selectKumak = dR("st_s_kita") '기타 선택금액

        ' The hsisul, hmulri and hchupyak fields read columns spelled hansisul, hanmulri and
        ' hanchupyak. Column and field names differ here, so match on the column names when
        ' editing.
        stRtn.hsisulR.Bon = dR("st_ghansisul") '수혈료
        stRtn.hsisulR.Chung = dR("st_ghansisulchung") '수혈료 공단
        stRtn.hsisulR.All100 = dR("st_ghansisulall") '수혈료 100%
        stRtn.hsisulR.Bigup = dR("st_bhansisul") '수혈료 비급여
        stRtn.hsisulR.selectKumak = dR("st_s_hansisul") '수혈료 선택금액

        stRtn.hmulriR.Bon = dR("st_ghanmulri") '특수물리치료
        stRtn.hmulriR.Chung = dR("st_ghanmulrichung") '특수물리치료 공단
        stRtn.hmulriR.All100 = dR("st_ghanmulriall") '특수물리치료 100%
        stRtn.hmulriR.Bigup = dR("st_bhanmulri") '특수물리치료 비급여
        stRtn.hmulriR.selectKumak = dR("st_s_hanmulri") '특수물리치료 선택금액

        stRtn.hchupyakR.Bon = dR("st_ghanchupyak") '체외순환혈액체험장치 및 혈장교환법료
        stRtn.hchupyakR.Chung = dR("st_ghanchupyakchung") '체외순환혈액체험장치 및 혈장교환법료 공단
        stRtn.hchupyakR.All100 = dR("st_ghanchupyakall") '체외순환혈액체험장치 및 혈장교환법료 100%
        stRtn.hchupyakR.Bigup = dR("st_bhanchupyak") '체외순환혈액체험장치 및 혈장교환법료 비급여
        stRtn.hchupyakR.selectKumak = dR("st_s_hanchupyak") '체외순환혈액체험장치 및 혈장교환법료 선택금액

        stRtn.ldrgR.Bon = dR("st_gldrg") '병실차액
        stRtn.ldrgR.Chung = dR("st_gldrgchung") '병실차액 공단
        stRtn.ldrgR.All100 = dR("st_gldrgall") '병실차액 100%
        stRtn.ldrgR.Bigup = dR("st_bldrg") '병실차액 비급여
        stRtn.ldrgR.selectKumak = dR("st_s_ldrg") '병실차액 선택금액

        stRtn.belowR.Bon = dR("st_gbelow") '선택진료
        stRtn.belowR.Chung = dR("st_gbelowchung") '선택진료 공단
        stRtn.belowR.All100 = dR("st_gbelowall") '선택진료 100%
        stRtn.belowR.Bigup = dR("st_bbelow") '선택진료 비급여
        stRtn.belowR.selectKumak = dR("st_s_below") '선택진료 선택금액

        stRtn.npR.Bon = dR("st_gnp") '식대
        stRtn.npR.Chung = dR("st_gnpchung") '식대 공단
        stRtn.npR.All100 = dR("st_gnpall") '식대 100%
        stRtn.npR.Bigup = dR("st_bnp") '식대 비급여
        stRtn.npR.selectKumak = dR("st_s_np") '식대 선택금액

        stRtn.drgR.Bon = dR("st_gdrg") 'DRG
        stRtn.drgR.Chung = dR("st_gdrgchung") 'DRG 공단
        stRtn.drgR.All100 = dR("st_gdrgall") 'DRG 100%
        stRtn.drgR.Bigup = dR("st_bdrg") 'DRG 비급여
        stRtn.drgR.selectKumak = dR("st_s_drg") 'DRG 선택금액

        ' The mixed-case column names still resolve because DataRow lookup by name falls back to a
        ' case-insensitive match.
        stRtn.ldrgchongR.Bon = dR("st_gldrgChong") '병실차액총액
        stRtn.ldrgchongR.Chung = dR("st_gldrgchongchung") '병실차액총액 공단
        stRtn.ldrgchongR.All100 = dR("st_gldrgChongall") '병실차액총액 100%
        stRtn.ldrgchongR.Bigup = dR("st_bldrgChong") '병실차액총액 비급여
        stRtn.ldrgchongR.selectKumak = dR("st_s_ldrgChong") '병실차액총액 선택금액

        stRtn.wdrgR.Bon = dR("st_gwdrg") 'WDRG
        stRtn.wdrgR.Chung = dR("st_gwdrgchung") 'WDRG 공단
        stRtn.wdrgR.All100 = dR("st_gwdrgall") 'WDRG 100%
        stRtn.wdrgR.Bigup = dR("st_bwdrg") 'WDRG 비급여
        stRtn.wdrgR.selectKumak = dR("st_s_wdrg") 'WDRG 선택금액

        stRtn.totalR.Bon = dR("st_gchong") '총계
        stRtn.totalR.Chung = dR("st_gchongchung") '총계 공단
        stRtn.totalR.All100 = dR("st_gchongall") '총계 100%
        stRtn.totalR.Bigup = dR("st_bchong") '총계 비급여
        stRtn.totalR.selectKumak = dR("st_s_chong") '총계 선택금액

        ' bonIndex is never taken from the row. It is reset to an empty string on every read.
        stRtn.bonIndex = ""

        stRtn.Ilsu = dR("st_ilsu") '일수 
        ' Schong and ChongKumak come from two different columns even though both are described as
        ' the patient's total.
        stRtn.Schong = dR("st_schong") '본인부담총금액 
        stRtn.ChongKumak = dR("st_chongkumak") '본인부담총금액 
        stRtn.bonKumak = dR("st_boninkumak") '본인부담금액(급여)
        stRtn.chungKumak = dR("st_chungkumak") '본인부담공단(급여)
        stRtn.bigupKumak = dR("st_bigupkumak") '비급여금액

        stRtn.JangKumak = dR("st_jangkumak") '전액본인부담금액
        stRtn.jiwonKumak = dR("st_jiwonkumak") '가입자지원금 또는 차상위 의약품 차액 총금액
        stRtn.allKumak = dR("st_allkumak") '본인부담전액금액

        stRtn.AllChongKumak = dR("st_allchongkumak") '가입자총금액.    
        stRtn.AChongKumak = dR("st_achongkumak") '가입자본인부담금합계.  
        stRtn.BChongKumak = dR("st_bchongkumak") '가입자공단부담금합계.  
        stRtn.bChungKumak = dR("st_bchungkumak") '가입자비급여금합계    

        stRtn.pregKumak = dR("st_pregkumak") '임신출산
        stRtn.pregBigup = dR("st_pregbigup") '임신출산진료비중 비급여본인금액
        stRtn.DaebulKumak = dR("st_daebul") '대불금액
        stRtn.sangKumak = dR("st_sanghan") '상한초과금액
        stRtn.drugMargin = dR("st_drugmargin") '약제선택금액
        ' The cert category follows the same five-column pattern, except the names have an
        ' underscore after the g/b prefix (st_g_cert, st_b_cert).
        stRtn.certR.Bon = dR("st_g_cert") '보증
        stRtn.certR.Chung = dR("st_g_certchung") '보증 공단
        stRtn.certR.All100 = dR("st_g_certall") '보증 100%
        stRtn.certR.Bigup = dR("st_b_cert") '보증 비급여
        stRtn.certR.selectKumak = dR("st_s_cert") '보증 선택금액


        Return stRtn

    End Function

    '====================================================
    '  Description : sl relay table으로부터 data읽기
    ' Parameters : 
    '   slTbl - sl table
    '   snAuto  정산자동번호
    '   oslR - array of sl record
    ' Returns : True / False
    '====================================================
    Function slReadFromSnAuto(ByVal slTbl As String,
                  ByVal snAuto As Double,
                  ByRef oslR() As slRecord) As Boolean

        Dim Rs As DataTable
        Dim stSql As String = ""

        ' The table name is passed in so the same reader serves any table with sl_snauto and
        ' sl_seq columns.
        stSql = stSql & " SELECT * FROM " & slTbl & " "
        stSql = stSql & " WHERE sl_snauto = " & snAuto & " "

        ' Sorting by sl_seq makes the array index follow sequence order. With rows of seq 5, 2, 9,
        ' index 1 holds seq 2 and index 3 holds seq 9.
        stSql = stSql & " ORDER BY sl_seq ASC "

        Rs = modCommon.My_SELECT(modCommon.myCon, stSql, modCommon.WSREC.DBDir)

        ' When there are no rows, the function returns before any ReDim, so the caller's oslR
        ' keeps whatever it held before the call.
        If Rs.Rows.Count = 0 Then
            Rs = Nothing
            Return False
        End If

        ' iCt is incremented before each ReDim, so rows are stored from index 1 and index 0 is
        ' left unfilled. For 3 rows, oslR is resized to (0 To 3) and the rows sit in 1, 2 and 3.
        Dim iCt As Long = 0
        For Each dR As DataRow In Rs.Rows
            iCt = iCt + 1
            ' Preserve keeps the rows already copied. The array ends at exactly the row count, so
            ' a larger array passed in by the caller is cut down to that size.
            ReDim Preserve oslR(iCt)
            ' Each row is turned into a record by slReadFromRs, which lives elsewhere in this
            ' module.
            oslR(iCt) = modBill.slReadFromRs(dR)

        Next

        Rs = Nothing
        Return True

    End Function
End Module

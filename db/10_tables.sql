-- Schema of the tables that src/*.vb reads or writes (schema helper).
-- Load as root: mysql < db/10_tables.sql. Dates are yyyyMMdd text, amounts DOUBLE, *_auto keys AUTO_INCREMENT;
-- every column has a default so that REPLACE/INSERT statements that leave columns out work.
CREATE DATABASE IF NOT EXISTS pvtemplate CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS cs2002 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS cs2002log CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS consultdb CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS jinryo1 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS hjinryo1 CHARACTER SET utf8mb4;

-- Templates: year/month tables and every table passed to TableCreate/TableExist (copied by LIKE pvtemplate.<stem>).
USE pvtemplate;
CREATE TABLE IF NOT EXISTS sn (
  sn_saup VARCHAR(100) DEFAULT '', sn_weibgu VARCHAR(100) DEFAULT '', sn_ymd VARCHAR(100) DEFAULT '',
  sn_number DOUBLE DEFAULT 0, sn_chart VARCHAR(100) DEFAULT '', sn_yuhyung VARCHAR(100) DEFAULT '',
  sn_sunapgu VARCHAR(100) DEFAULT '', sn_magamgu VARCHAR(100) DEFAULT '', sn_jinchal VARCHAR(100) DEFAULT '',
  sn_cash DOUBLE DEFAULT 0, sn_card DOUBLE DEFAULT 0, sn_misukumak DOUBLE DEFAULT 0, sn_misusayu VARCHAR(100) DEFAULT '',
  sn_dckumak DOUBLE DEFAULT 0, sn_dcsayu VARCHAR(100) DEFAULT '', sn_hbymd VARCHAR(100) DEFAULT '',
  sn_hbkumak DOUBLE DEFAULT 0, sn_hbsayu VARCHAR(100) DEFAULT '', sn_fymd VARCHAR(100) DEFAULT '',
  sn_lymd VARCHAR(100) DEFAULT '', sn_wonsunapkumak DOUBLE DEFAULT 0, sn_misutot DOUBLE DEFAULT 0,
  sn_time VARCHAR(100) DEFAULT '', sn_chongkumak DOUBLE DEFAULT 0, sn_chungkumak DOUBLE DEFAULT 0,
  sn_boninkumak DOUBLE DEFAULT 0, sn_bigupkumak DOUBLE DEFAULT 0, sn_memoment TEXT DEFAULT '',
  sn_username VARCHAR(100) DEFAULT '', sn_cashyongkumak DOUBLE DEFAULT 0, sn_cashyonggubun VARCHAR(100) DEFAULT '',
  sn_sinbunnum VARCHAR(512) DEFAULT '', sn_cashyongnum VARCHAR(100) DEFAULT '', sn_jangkumak DOUBLE DEFAULT 0,
  sn_daebulkumak DOUBLE DEFAULT 0, sn_sanghankumak DOUBLE DEFAULT 0, sn_all100 DOUBLE DEFAULT 0,
  sn_chong DOUBLE DEFAULT 0, sn_bchung DOUBLE DEFAULT 0, sn_achong DOUBLE DEFAULT 0, sn_bchong DOUBLE DEFAULT 0,
  sn_auto INT AUTO_INCREMENT, sn_jymd VARCHAR(100) DEFAULT '', sn_jauto INT DEFAULT 0, sn_chamgo TEXT DEFAULT '',
  sn_prevchong DOUBLE DEFAULT 0, sn_prevchung DOUBLE DEFAULT 0, sn_prevbon DOUBLE DEFAULT 0,
  sn_prevbigup DOUBLE DEFAULT 0, sn_prevjang DOUBLE DEFAULT 0, sn_prevdaebul DOUBLE DEFAULT 0,
  sn_prevsang DOUBLE DEFAULT 0, sn_prevall100 DOUBLE DEFAULT 0, sn_prevallchong DOUBLE DEFAULT 0,
  sn_prevbchung DOUBLE DEFAULT 0, sn_prevachong DOUBLE DEFAULT 0, sn_prevbchong DOUBLE DEFAULT 0,
  sn_prevcash DOUBLE DEFAULT 0, sn_prevcashyong DOUBLE DEFAULT 0, sn_prevcard DOUBLE DEFAULT 0,
  sn_prevdc DOUBLE DEFAULT 0, sn_prevmisu DOUBLE DEFAULT 0, sn_prevhb DOUBLE DEFAULT 0,
  sn_suname VARCHAR(100) DEFAULT '', sn_gonghyu VARCHAR(100) DEFAULT '', sn_kwamok VARCHAR(100) DEFAULT '',
  sn_drgcode VARCHAR(100) DEFAULT '', sn_bscode VARCHAR(100) DEFAULT '', sn_jongbl VARCHAR(100) DEFAULT '',
  sn_pymd VARCHAR(100) DEFAULT '', sn_saupno VARCHAR(100) DEFAULT '', sn_sangho VARCHAR(100) DEFAULT '',
  sn_daepyo VARCHAR(100) DEFAULT '', sn_juso VARCHAR(100) DEFAULT '', sn_tongyn VARCHAR(100) DEFAULT '',
  sn_tongjang VARCHAR(100) DEFAULT '', sn_kicash DOUBLE DEFAULT 0, sn_kicard DOUBLE DEFAULT 0,
  sn_kicashyong DOUBLE DEFAULT 0, sn_kidc DOUBLE DEFAULT 0, sn_kihb DOUBLE DEFAULT 0, sn_kimisu DOUBLE DEFAULT 0,
  sn_etc1 VARCHAR(100) DEFAULT '', sn_etc2 VARCHAR(100) DEFAULT '', sn_etc3 VARCHAR(100) DEFAULT '',
  sn_etc4 VARCHAR(100) DEFAULT '', sn_etc5 VARCHAR(100) DEFAULT '', sn_drugmargin DOUBLE DEFAULT 0,
  sn_schong DOUBLE DEFAULT 0, sn_notnapbu DOUBLE DEFAULT 0, sn_etc6 VARCHAR(100) DEFAULT '',
  sn_etc7 VARCHAR(100) DEFAULT '', sn_etc8 VARCHAR(100) DEFAULT '', sn_etc9 VARCHAR(100) DEFAULT '',
  sn_etc10 VARCHAR(100) DEFAULT '', sn_etc11 VARCHAR(100) DEFAULT '', sn_etc12 VARCHAR(100) DEFAULT '',
  sn_etc13 VARCHAR(100) DEFAULT '', sn_etc14 VARCHAR(100) DEFAULT '', sn_etc15 VARCHAR(100) DEFAULT '',
  sn_kumak1 DOUBLE DEFAULT 0, sn_kumak2 DOUBLE DEFAULT 0, sn_kumak3 DOUBLE DEFAULT 0, sn_kumak4 DOUBLE DEFAULT 0,
  sn_kumak5 DOUBLE DEFAULT 0, sn_num1 VARCHAR(100) DEFAULT '', sn_num2 VARCHAR(100) DEFAULT '',
  sn_enctype VARCHAR(100) DEFAULT '', PRIMARY KEY (sn_auto), KEY (sn_chart, sn_ymd)
);
CREATE TABLE IF NOT EXISTS snlog (
  sn_saup VARCHAR(100) DEFAULT '', sn_weibgu VARCHAR(100) DEFAULT '', sn_ymd VARCHAR(100) DEFAULT '',
  sn_number DOUBLE DEFAULT 0, sn_chart VARCHAR(100) DEFAULT '', sn_yuhyung VARCHAR(100) DEFAULT '',
  sn_sunapgu VARCHAR(100) DEFAULT '', sn_magamgu VARCHAR(100) DEFAULT '', sn_jinchal VARCHAR(100) DEFAULT '',
  sn_cash DOUBLE DEFAULT 0, sn_card DOUBLE DEFAULT 0, sn_misukumak DOUBLE DEFAULT 0, sn_misusayu VARCHAR(100) DEFAULT '',
  sn_dckumak DOUBLE DEFAULT 0, sn_dcsayu VARCHAR(100) DEFAULT '', sn_hbymd VARCHAR(100) DEFAULT '',
  sn_hbkumak DOUBLE DEFAULT 0, sn_hbsayu VARCHAR(100) DEFAULT '', sn_fymd VARCHAR(100) DEFAULT '',
  sn_lymd VARCHAR(100) DEFAULT '', sn_wonsunapkumak DOUBLE DEFAULT 0, sn_misutot DOUBLE DEFAULT 0,
  sn_time VARCHAR(100) DEFAULT '', sn_chongkumak DOUBLE DEFAULT 0, sn_chungkumak DOUBLE DEFAULT 0,
  sn_boninkumak DOUBLE DEFAULT 0, sn_bigupkumak DOUBLE DEFAULT 0, sn_memoment TEXT DEFAULT '',
  sn_username VARCHAR(100) DEFAULT '', sn_cashyongkumak DOUBLE DEFAULT 0, sn_cashyonggubun VARCHAR(100) DEFAULT '',
  sn_sinbunnum VARCHAR(512) DEFAULT '', sn_cashyongnum VARCHAR(100) DEFAULT '', sn_jangkumak DOUBLE DEFAULT 0,
  sn_daebulkumak DOUBLE DEFAULT 0, sn_sanghankumak DOUBLE DEFAULT 0, sn_all100 DOUBLE DEFAULT 0,
  sn_chong DOUBLE DEFAULT 0, sn_bchung DOUBLE DEFAULT 0, sn_achong DOUBLE DEFAULT 0, sn_bchong DOUBLE DEFAULT 0,
  sn_auto INT DEFAULT 0, sn_jymd VARCHAR(100) DEFAULT '', sn_jauto INT DEFAULT 0, sn_chamgo TEXT DEFAULT '',
  sn_prevchong DOUBLE DEFAULT 0, sn_prevchung DOUBLE DEFAULT 0, sn_prevbon DOUBLE DEFAULT 0,
  sn_prevbigup DOUBLE DEFAULT 0, sn_prevjang DOUBLE DEFAULT 0, sn_prevdaebul DOUBLE DEFAULT 0,
  sn_prevsang DOUBLE DEFAULT 0, sn_prevall100 DOUBLE DEFAULT 0, sn_prevallchong DOUBLE DEFAULT 0,
  sn_prevbchung DOUBLE DEFAULT 0, sn_prevachong DOUBLE DEFAULT 0, sn_prevbchong DOUBLE DEFAULT 0,
  sn_prevcash DOUBLE DEFAULT 0, sn_prevcashyong DOUBLE DEFAULT 0, sn_prevcard DOUBLE DEFAULT 0,
  sn_prevdc DOUBLE DEFAULT 0, sn_prevmisu DOUBLE DEFAULT 0, sn_prevhb DOUBLE DEFAULT 0,
  sn_suname VARCHAR(100) DEFAULT '', sn_gonghyu VARCHAR(100) DEFAULT '', sn_kwamok VARCHAR(100) DEFAULT '',
  sn_drgcode VARCHAR(100) DEFAULT '', sn_bscode VARCHAR(100) DEFAULT '', sn_jongbl VARCHAR(100) DEFAULT '',
  sn_pymd VARCHAR(100) DEFAULT '', sn_saupno VARCHAR(100) DEFAULT '', sn_sangho VARCHAR(100) DEFAULT '',
  sn_daepyo VARCHAR(100) DEFAULT '', sn_juso VARCHAR(100) DEFAULT '', sn_tongyn VARCHAR(100) DEFAULT '',
  sn_tongjang VARCHAR(100) DEFAULT '', sn_kicash DOUBLE DEFAULT 0, sn_kicard DOUBLE DEFAULT 0,
  sn_kicashyong DOUBLE DEFAULT 0, sn_kidc DOUBLE DEFAULT 0, sn_kihb DOUBLE DEFAULT 0, sn_kimisu DOUBLE DEFAULT 0,
  sn_etc1 VARCHAR(100) DEFAULT '', sn_etc2 VARCHAR(100) DEFAULT '', sn_etc3 VARCHAR(100) DEFAULT '',
  sn_etc4 VARCHAR(100) DEFAULT '', sn_etc5 VARCHAR(100) DEFAULT '', sn_drugmargin DOUBLE DEFAULT 0,
  sn_schong DOUBLE DEFAULT 0, sn_notnapbu DOUBLE DEFAULT 0, sn_etc6 VARCHAR(100) DEFAULT '',
  sn_etc7 VARCHAR(100) DEFAULT '', sn_etc8 VARCHAR(100) DEFAULT '', sn_etc9 VARCHAR(100) DEFAULT '',
  sn_etc10 VARCHAR(100) DEFAULT '', sn_etc11 VARCHAR(100) DEFAULT '', sn_etc12 VARCHAR(100) DEFAULT '',
  sn_etc13 VARCHAR(100) DEFAULT '', sn_etc14 VARCHAR(100) DEFAULT '', sn_etc15 VARCHAR(100) DEFAULT '',
  sn_kumak1 DOUBLE DEFAULT 0, sn_kumak2 DOUBLE DEFAULT 0, sn_kumak3 DOUBLE DEFAULT 0, sn_kumak4 DOUBLE DEFAULT 0,
  sn_kumak5 DOUBLE DEFAULT 0, sn_num1 VARCHAR(100) DEFAULT '', sn_num2 VARCHAR(100) DEFAULT '',
  sn_enctype VARCHAR(100) DEFAULT '', sn_gubun VARCHAR(100) DEFAULT '', sn_dcdate VARCHAR(100) DEFAULT '',
  sn_dcuser VARCHAR(100) DEFAULT '', KEY (sn_auto)
);
CREATE TABLE IF NOT EXISTS st (
  st_achongkumak DOUBLE DEFAULT 0, st_allchongkumak DOUBLE DEFAULT 0, st_allkumak DOUBLE DEFAULT 0,
  st_b1 DOUBLE DEFAULT 0, st_b100 DOUBLE DEFAULT 0, st_b2 DOUBLE DEFAULT 0, st_b3 DOUBLE DEFAULT 0,
  st_b4 DOUBLE DEFAULT 0, st_b5 DOUBLE DEFAULT 0, st_b_cert DOUBLE DEFAULT 0, st_bbelow DOUBLE DEFAULT 0,
  st_bblood DOUBLE DEFAULT 0, st_bbo DOUBLE DEFAULT 0, st_bbon DOUBLE DEFAULT 0, st_bchong DOUBLE DEFAULT 0,
  st_bchongkumak DOUBLE DEFAULT 0, st_bchung DOUBLE DEFAULT 0, st_bchungkumak DOUBLE DEFAULT 0, st_bct DOUBLE DEFAULT 0,
  st_bdiet DOUBLE DEFAULT 0, st_bdrg DOUBLE DEFAULT 0, st_bhanchupyak DOUBLE DEFAULT 0, st_bhanmulri DOUBLE DEFAULT 0,
  st_bhansisul DOUBLE DEFAULT 0, st_bib DOUBLE DEFAULT 0, st_bib1 DOUBLE DEFAULT 0, st_bib2 DOUBLE DEFAULT 0,
  st_bigupkumak DOUBLE DEFAULT 0, st_bihak DOUBLE DEFAULT 0, st_bjaeryo DOUBLE DEFAULT 0, st_bjin DOUBLE DEFAULT 0,
  st_bjong DOUBLE DEFAULT 0, st_bjusa1 DOUBLE DEFAULT 0, st_bjusa2 DOUBLE DEFAULT 0, st_bkita DOUBLE DEFAULT 0,
  st_blab DOUBLE DEFAULT 0, st_bldrg DOUBLE DEFAULT 0, st_bldrgchong DOUBLE DEFAULT 0, st_bmachi DOUBLE DEFAULT 0,
  st_bmri DOUBLE DEFAULT 0, st_bnp DOUBLE DEFAULT 0, st_bonindex VARCHAR(100) DEFAULT '', st_boninkumak DOUBLE DEFAULT 0,
  st_bpet DOUBLE DEFAULT 0, st_bsono DOUBLE DEFAULT 0, st_bsun DOUBLE DEFAULT 0, st_bsusul DOUBLE DEFAULT 0,
  st_btoyak1 DOUBLE DEFAULT 0, st_btoyak2 DOUBLE DEFAULT 0, st_bwdrg DOUBLE DEFAULT 0, st_bxray DOUBLE DEFAULT 0,
  st_bxraychiryo DOUBLE DEFAULT 0, st_chongkumak DOUBLE DEFAULT 0, st_chungkumak DOUBLE DEFAULT 0,
  st_daebul DOUBLE DEFAULT 0, st_drugmargin DOUBLE DEFAULT 0, st_etc1 DOUBLE DEFAULT 0, st_etc2 DOUBLE DEFAULT 0,
  st_etc3 DOUBLE DEFAULT 0, st_etc4 VARCHAR(100) DEFAULT '', st_etc5 VARCHAR(100) DEFAULT '', st_g1 DOUBLE DEFAULT 0,
  st_g100 DOUBLE DEFAULT 0, st_g2 DOUBLE DEFAULT 0, st_g3 DOUBLE DEFAULT 0, st_g4 DOUBLE DEFAULT 0,
  st_g5 DOUBLE DEFAULT 0, st_g_cert DOUBLE DEFAULT 0, st_g_certall DOUBLE DEFAULT 0, st_g_certchung DOUBLE DEFAULT 0,
  st_gasankumak DOUBLE DEFAULT 0, st_gasankumakchung DOUBLE DEFAULT 0, st_gasanyul DOUBLE DEFAULT 0,
  st_gbelow DOUBLE DEFAULT 0, st_gbelowall DOUBLE DEFAULT 0, st_gbelowchung DOUBLE DEFAULT 0, st_gblood DOUBLE DEFAULT 0,
  st_gbloodall DOUBLE DEFAULT 0, st_gbloodchung DOUBLE DEFAULT 0, st_gbo DOUBLE DEFAULT 0, st_gboall DOUBLE DEFAULT 0,
  st_gbochung DOUBLE DEFAULT 0, st_gbon DOUBLE DEFAULT 0, st_gchong DOUBLE DEFAULT 0, st_gchongall DOUBLE DEFAULT 0,
  st_gchongchung DOUBLE DEFAULT 0, st_gchung DOUBLE DEFAULT 0, st_gct DOUBLE DEFAULT 0, st_gctall DOUBLE DEFAULT 0,
  st_gctchung DOUBLE DEFAULT 0, st_gdiet DOUBLE DEFAULT 0, st_gdietall DOUBLE DEFAULT 0, st_gdietchung DOUBLE DEFAULT 0,
  st_gdrg DOUBLE DEFAULT 0, st_gdrgall DOUBLE DEFAULT 0, st_gdrgchung DOUBLE DEFAULT 0, st_ghanchupyak DOUBLE DEFAULT 0,
  st_ghanchupyakall DOUBLE DEFAULT 0, st_ghanchupyakchung DOUBLE DEFAULT 0, st_ghanmulri DOUBLE DEFAULT 0,
  st_ghanmulriall DOUBLE DEFAULT 0, st_ghanmulrichung DOUBLE DEFAULT 0, st_ghansisul DOUBLE DEFAULT 0,
  st_ghansisulall DOUBLE DEFAULT 0, st_ghansisulchung DOUBLE DEFAULT 0, st_gib DOUBLE DEFAULT 0,
  st_gib1 DOUBLE DEFAULT 0, st_gib1all DOUBLE DEFAULT 0, st_gib1chung DOUBLE DEFAULT 0, st_gib2 DOUBLE DEFAULT 0,
  st_gib2all DOUBLE DEFAULT 0, st_gib2chung DOUBLE DEFAULT 0, st_giball DOUBLE DEFAULT 0, st_gibchung DOUBLE DEFAULT 0,
  st_gihak DOUBLE DEFAULT 0, st_gihakall DOUBLE DEFAULT 0, st_gihakchung DOUBLE DEFAULT 0, st_gjaeryo DOUBLE DEFAULT 0,
  st_gjaeryoall DOUBLE DEFAULT 0, st_gjaeryochung DOUBLE DEFAULT 0, st_gjin DOUBLE DEFAULT 0,
  st_gjinall DOUBLE DEFAULT 0, st_gjinchung DOUBLE DEFAULT 0, st_gjong DOUBLE DEFAULT 0, st_gjongall DOUBLE DEFAULT 0,
  st_gjongchung DOUBLE DEFAULT 0, st_gjusa1 DOUBLE DEFAULT 0, st_gjusa1all DOUBLE DEFAULT 0,
  st_gjusa1chung DOUBLE DEFAULT 0, st_gjusa2 DOUBLE DEFAULT 0, st_gjusa2all DOUBLE DEFAULT 0,
  st_gjusa2chung DOUBLE DEFAULT 0, st_gkita DOUBLE DEFAULT 0, st_gkitaall DOUBLE DEFAULT 0,
  st_gkitachung DOUBLE DEFAULT 0, st_glab DOUBLE DEFAULT 0, st_glaball DOUBLE DEFAULT 0, st_glabchung DOUBLE DEFAULT 0,
  st_gldrg DOUBLE DEFAULT 0, st_gldrgall DOUBLE DEFAULT 0, st_gldrgchong DOUBLE DEFAULT 0,
  st_gldrgchongall DOUBLE DEFAULT 0, st_gldrgchongchung DOUBLE DEFAULT 0, st_gldrgchung DOUBLE DEFAULT 0,
  st_gmachi DOUBLE DEFAULT 0, st_gmachiall DOUBLE DEFAULT 0, st_gmachichung DOUBLE DEFAULT 0, st_gmri DOUBLE DEFAULT 0,
  st_gmriall DOUBLE DEFAULT 0, st_gmrichung DOUBLE DEFAULT 0, st_gnp DOUBLE DEFAULT 0, st_gnpall DOUBLE DEFAULT 0,
  st_gnpchung DOUBLE DEFAULT 0, st_gpet DOUBLE DEFAULT 0, st_gpetall DOUBLE DEFAULT 0, st_gpetchung DOUBLE DEFAULT 0,
  st_gsono DOUBLE DEFAULT 0, st_gsonoall DOUBLE DEFAULT 0, st_gsonochung DOUBLE DEFAULT 0, st_gsun DOUBLE DEFAULT 0,
  st_gsusul DOUBLE DEFAULT 0, st_gsusulall DOUBLE DEFAULT 0, st_gsusulchung DOUBLE DEFAULT 0,
  st_gtoyak1 DOUBLE DEFAULT 0, st_gtoyak1all DOUBLE DEFAULT 0, st_gtoyak1chung DOUBLE DEFAULT 0,
  st_gtoyak2 DOUBLE DEFAULT 0, st_gtoyak2all DOUBLE DEFAULT 0, st_gtoyak2chung DOUBLE DEFAULT 0,
  st_gwdrg DOUBLE DEFAULT 0, st_gwdrgall DOUBLE DEFAULT 0, st_gwdrgchung DOUBLE DEFAULT 0, st_gxray DOUBLE DEFAULT 0,
  st_gxrayall DOUBLE DEFAULT 0, st_gxraychiryo DOUBLE DEFAULT 0, st_gxraychiryoall DOUBLE DEFAULT 0,
  st_gxraychiryochung DOUBLE DEFAULT 0, st_gxraychung DOUBLE DEFAULT 0, st_ilsu DOUBLE DEFAULT 0,
  st_incode VARCHAR(100) DEFAULT '', st_inkumak DOUBLE DEFAULT 0, st_jangkumak DOUBLE DEFAULT 0,
  st_jiwonkumak DOUBLE DEFAULT 0, st_pregbigup DOUBLE DEFAULT 0, st_pregkumak DOUBLE DEFAULT 0,
  st_s_below DOUBLE DEFAULT 0, st_s_blood DOUBLE DEFAULT 0, st_s_bo DOUBLE DEFAULT 0, st_s_cert DOUBLE DEFAULT 0,
  st_s_chong DOUBLE DEFAULT 0, st_s_ct DOUBLE DEFAULT 0, st_s_diet DOUBLE DEFAULT 0, st_s_drg DOUBLE DEFAULT 0,
  st_s_hanchupyak DOUBLE DEFAULT 0, st_s_hanmulri DOUBLE DEFAULT 0, st_s_hansisul DOUBLE DEFAULT 0,
  st_s_ib DOUBLE DEFAULT 0, st_s_ib1 DOUBLE DEFAULT 0, st_s_ib2 DOUBLE DEFAULT 0, st_s_ihak DOUBLE DEFAULT 0,
  st_s_jaeryo DOUBLE DEFAULT 0, st_s_jin DOUBLE DEFAULT 0, st_s_jong DOUBLE DEFAULT 0, st_s_jusa1 DOUBLE DEFAULT 0,
  st_s_jusa2 DOUBLE DEFAULT 0, st_s_kita DOUBLE DEFAULT 0, st_s_lab DOUBLE DEFAULT 0, st_s_ldrg DOUBLE DEFAULT 0,
  st_s_ldrgchong DOUBLE DEFAULT 0, st_s_machi DOUBLE DEFAULT 0, st_s_mri DOUBLE DEFAULT 0, st_s_np DOUBLE DEFAULT 0,
  st_s_pet DOUBLE DEFAULT 0, st_s_sono DOUBLE DEFAULT 0, st_s_susul DOUBLE DEFAULT 0, st_s_toyak1 DOUBLE DEFAULT 0,
  st_s_toyak2 DOUBLE DEFAULT 0, st_s_wdrg DOUBLE DEFAULT 0, st_s_xray DOUBLE DEFAULT 0, st_s_xraychiryo DOUBLE DEFAULT 0,
  st_sanghan DOUBLE DEFAULT 0, st_schong DOUBLE DEFAULT 0, st_snauto INT DEFAULT 0, st_sunapgu VARCHAR(100) DEFAULT '',
  st_ymd VARCHAR(100) DEFAULT '', PRIMARY KEY (st_snauto)
);
CREATE TABLE IF NOT EXISTS sl (
  sl_snauto INT DEFAULT 0, sl_seq INT DEFAULT 0, sl_yscode VARCHAR(100) DEFAULT '', sl_ycode VARCHAR(100) DEFAULT '',
  sl_ysmyung VARCHAR(100) DEFAULT '', sl_yakgu VARCHAR(100) DEFAULT '', sl_hcode VARCHAR(100) DEFAULT '',
  sl_mcode VARCHAR(100) DEFAULT '', sl_gasan VARCHAR(100) DEFAULT '', sl_ysgu VARCHAR(100) DEFAULT '',
  sl_gu VARCHAR(100) DEFAULT '', sl_wecode VARCHAR(100) DEFAULT '', sl_ilto DOUBLE DEFAULT 0, sl_haesu DOUBLE DEFAULT 0,
  sl_chongto DOUBLE DEFAULT 0, sl_htoyak DOUBLE DEFAULT 0, sl_danga DOUBLE DEFAULT 0, sl_kumak DOUBLE DEFAULT 0,
  sl_mdanga DOUBLE DEFAULT 0, sl_cdanga DOUBLE DEFAULT 0, sl_drugmargin DOUBLE DEFAULT 0,
  sl_addcode VARCHAR(100) DEFAULT '', sl_bonkumak DOUBLE DEFAULT 0, sl_chungkumak DOUBLE DEFAULT 0,
  sl_allkumak DOUBLE DEFAULT 0, sl_selectkumak DOUBLE DEFAULT 0, sl_bigupkumak DOUBLE DEFAULT 0,
  sl_fymd VARCHAR(100) DEFAULT '', sl_lymd VARCHAR(100) DEFAULT '', sl_dpgubun VARCHAR(100) DEFAULT '',
  sl_dpcode VARCHAR(100) DEFAULT '', sl_dpyoyangkiho VARCHAR(100) DEFAULT '', sl_ohcode VARCHAR(100) DEFAULT '',
  sl_omcode VARCHAR(100) DEFAULT '', sl_saup VARCHAR(100) DEFAULT '', sl_hanbang VARCHAR(100) DEFAULT '',
  PRIMARY KEY (sl_snauto, sl_seq)
);
CREATE TABLE IF NOT EXISTS jr (
  jr_auto INT AUTO_INCREMENT, jr_saup VARCHAR(100) DEFAULT '', jr_weibgu VARCHAR(100) DEFAULT '',
  jr_chart VARCHAR(100) DEFAULT '', jr_yuhyung VARCHAR(100) DEFAULT '', jr_jinchal VARCHAR(100) DEFAULT '',
  jr_dd VARCHAR(100) DEFAULT '', jr_ymd VARCHAR(100) DEFAULT '', jr_chojae VARCHAR(100) DEFAULT '',
  jr_yewe VARCHAR(100) DEFAULT '', jr_time VARCHAR(100) DEFAULT '', jr_jy VARCHAR(100) DEFAULT '',
  jr_gongje VARCHAR(100) DEFAULT '', jr_gongsang VARCHAR(100) DEFAULT '', jr_toyak DOUBLE DEFAULT 0,
  jr_chong DOUBLE DEFAULT 0, jr_bon DOUBLE DEFAULT 0, jr_chung DOUBLE DEFAULT 0, jr_bigupyeo DOUBLE DEFAULT 0,
  jr_gyobu DOUBLE DEFAULT 0, jr_chongto DOUBLE DEFAULT 0, jr_gigan DOUBLE DEFAULT 0, jr_chktime VARCHAR(100) DEFAULT '',
  jr_username VARCHAR(100) DEFAULT '', jr_suname VARCHAR(100) DEFAULT '', jr_jumin VARCHAR(512) DEFAULT '',
  jr_sex VARCHAR(100) DEFAULT '', jr_age DOUBLE DEFAULT 0, jr_saupkiho VARCHAR(100) DEFAULT '',
  jr_jungno VARCHAR(100) DEFAULT '', jr_piboname VARCHAR(100) DEFAULT '', jr_jongbl VARCHAR(100) DEFAULT '',
  jr_kwamok VARCHAR(100) DEFAULT '', jr_sisulkiho VARCHAR(100) DEFAULT '', jr_sjhuhyu VARCHAR(100) DEFAULT '',
  jr_sjgubun VARCHAR(100) DEFAULT '', jr_stat VARCHAR(100) DEFAULT '', jr_simsa VARCHAR(100) DEFAULT '',
  jr_gongdong VARCHAR(100) DEFAULT '', jr_caltext TEXT DEFAULT '', jr_etc1 VARCHAR(100) DEFAULT '',
  jr_etc2 VARCHAR(100) DEFAULT '', jr_etc3 VARCHAR(100) DEFAULT '', jr_etc4 VARCHAR(100) DEFAULT '',
  jr_etc5 VARCHAR(100) DEFAULT '', jr_dc VARCHAR(100) DEFAULT '', jr_vcode VARCHAR(100) DEFAULT '',
  jr_np VARCHAR(100) DEFAULT '', jr_disnumber VARCHAR(100) DEFAULT '', jr_techongto DOUBLE DEFAULT 0,
  jr_indate VARCHAR(100) DEFAULT '', jr_docdate VARCHAR(100) DEFAULT '', jr_update VARCHAR(100) DEFAULT '',
  jr_dcdate VARCHAR(100) DEFAULT '', jr_docuser VARCHAR(100) DEFAULT '', jr_upuser VARCHAR(100) DEFAULT '',
  jr_dcuser VARCHAR(100) DEFAULT '', jr_insign BLOB, jr_docsign BLOB, jr_upsign BLOB, jr_dcsign BLOB,
  jr_incert VARCHAR(100) DEFAULT '', jr_doccert VARCHAR(100) DEFAULT '', jr_upcert VARCHAR(100) DEFAULT '',
  jr_dccert VARCHAR(100) DEFAULT '', jr_etc6 VARCHAR(100) DEFAULT '', jr_etc7 VARCHAR(100) DEFAULT '',
  jr_etc8 VARCHAR(100) DEFAULT '', jr_etc9 VARCHAR(100) DEFAULT '', jr_etc10 VARCHAR(100) DEFAULT '',
  jr_etc11 VARCHAR(100) DEFAULT '', jr_etc12 VARCHAR(100) DEFAULT '', jr_etc13 VARCHAR(100) DEFAULT '',
  jr_etc14 VARCHAR(100) DEFAULT '', jr_etc15 VARCHAR(100) DEFAULT '', jr_enctype VARCHAR(100) DEFAULT '',
  jr_birthday VARCHAR(100) DEFAULT '', jr_skcode VARCHAR(100) DEFAULT '', jr_skkwamok VARCHAR(100) DEFAULT '',
  jr_bohungubun VARCHAR(100) DEFAULT '', jr_etc16 VARCHAR(100) DEFAULT '', jr_etc17 VARCHAR(100) DEFAULT '',
  jr_etc18 VARCHAR(100) DEFAULT '', jr_etc19 VARCHAR(100) DEFAULT '', jr_etc20 VARCHAR(100) DEFAULT '',
  jr_pulv VARCHAR(100) DEFAULT '', jr_etc21 VARCHAR(100) DEFAULT '', jr_etc22 VARCHAR(100) DEFAULT '',
  jr_etc23 VARCHAR(100) DEFAULT '', jr_etc24 VARCHAR(100) DEFAULT '', jr_etc25 VARCHAR(100) DEFAULT '',
  PRIMARY KEY (jr_auto), KEY (jr_chart, jr_ymd)
);
CREATE TABLE IF NOT EXISTS cjr LIKE jr;
CREATE TABLE IF NOT EXISTS cash (
  ca_gubun VARCHAR(100) DEFAULT '', ca_ymd VARCHAR(100) DEFAULT '', ca_number DOUBLE DEFAULT 0,
  ca_cancel VARCHAR(100) DEFAULT '', ca_sunapgu VARCHAR(100) DEFAULT '', ca_saup VARCHAR(100) DEFAULT '',
  ca_weibgu VARCHAR(100) DEFAULT '', ca_chart VARCHAR(100) DEFAULT '', ca_yuhyung VARCHAR(100) DEFAULT '',
  ca_jinchal VARCHAR(100) DEFAULT '', ca_suname VARCHAR(100) DEFAULT '', ca_jumin VARCHAR(512) DEFAULT '',
  ca_cash DOUBLE DEFAULT 0, ca_okymd VARCHAR(100) DEFAULT '', ca_authnum VARCHAR(100) DEFAULT '',
  ca_kumak DOUBLE DEFAULT 0, ca_vat DOUBLE DEFAULT 0, ca_svckumak DOUBLE DEFAULT 0, ca_cardno VARCHAR(512) DEFAULT '',
  ca_endterm VARCHAR(512) DEFAULT '', ca_allot VARCHAR(100) DEFAULT '', ca_cardpass VARCHAR(100) DEFAULT '',
  ca_prevauthnum VARCHAR(100) DEFAULT '', ca_prevokymd VARCHAR(100) DEFAULT '', ca_ptcardcd VARCHAR(100) DEFAULT '',
  ca_ptcardno VARCHAR(100) DEFAULT '', ca_username VARCHAR(100) DEFAULT '', ca_etc1 VARCHAR(100) DEFAULT '',
  ca_etc2 VARCHAR(100) DEFAULT '', ca_etc3 VARCHAR(100) DEFAULT '', ca_etc4 VARCHAR(100) DEFAULT '',
  ca_etc5 VARCHAR(100) DEFAULT '', ca_vangu VARCHAR(100) DEFAULT '', ca_enctype VARCHAR(100) DEFAULT '',
  PRIMARY KEY (ca_gubun, ca_ymd, ca_number, ca_cancel, ca_authnum)
);
CREATE TABLE IF NOT EXISTS cashars LIKE cash;
CREATE TABLE IF NOT EXISTS cer (cer_auto INT AUTO_INCREMENT, PRIMARY KEY (cer_auto));
CREATE TABLE IF NOT EXISTS cashlog (
  ca_van VARCHAR(100) DEFAULT '', ca_gubun VARCHAR(100) DEFAULT '', ca_ymd VARCHAR(100) DEFAULT '',
  ca_number DOUBLE DEFAULT 0, ca_cancel VARCHAR(100) DEFAULT '', ca_sunapgu VARCHAR(100) DEFAULT '',
  ca_saup VARCHAR(100) DEFAULT '', ca_weibgu VARCHAR(100) DEFAULT '', ca_chart VARCHAR(100) DEFAULT '',
  ca_yuhyung VARCHAR(100) DEFAULT '', ca_jinchal VARCHAR(100) DEFAULT '', ca_suname VARCHAR(100) DEFAULT '',
  ca_jumin VARCHAR(512) DEFAULT '', ca_cash DOUBLE DEFAULT 0, ca_okymd VARCHAR(100) DEFAULT '',
  ca_authnum VARCHAR(100) DEFAULT '', ca_kumak DOUBLE DEFAULT 0, ca_vat DOUBLE DEFAULT 0, ca_svckumak DOUBLE DEFAULT 0,
  ca_cardno VARCHAR(512) DEFAULT '', ca_endterm VARCHAR(512) DEFAULT '', ca_allot VARCHAR(100) DEFAULT '',
  ca_cardpass VARCHAR(100) DEFAULT '', ca_prevauthnum VARCHAR(100) DEFAULT '', ca_prevokymd VARCHAR(100) DEFAULT '',
  ca_ptcardcd VARCHAR(100) DEFAULT '', ca_ptcardno VARCHAR(100) DEFAULT '', ca_username VARCHAR(100) DEFAULT '',
  ca_etc1 VARCHAR(100) DEFAULT '', ca_etc2 VARCHAR(100) DEFAULT '', ca_etc3 VARCHAR(100) DEFAULT '',
  ca_etc4 VARCHAR(100) DEFAULT '', ca_etc5 VARCHAR(100) DEFAULT '', ca_sysdate VARCHAR(100) DEFAULT '',
  ca_comname VARCHAR(100) DEFAULT '', ca_enctype VARCHAR(100) DEFAULT '', KEY (ca_ymd, ca_number)
);
CREATE TABLE IF NOT EXISTS card (
  ca_ymd VARCHAR(100) DEFAULT '', ca_number DOUBLE DEFAULT 0, ca_cancel VARCHAR(100) DEFAULT '',
  ca_sunapgu VARCHAR(100) DEFAULT '', ca_saup VARCHAR(100) DEFAULT '', ca_weibgu VARCHAR(100) DEFAULT '',
  ca_chart VARCHAR(100) DEFAULT '', ca_yuhyung VARCHAR(100) DEFAULT '', ca_jinchal VARCHAR(100) DEFAULT '',
  ca_suname VARCHAR(100) DEFAULT '', ca_amount DOUBLE DEFAULT 0, ca_authdate VARCHAR(100) DEFAULT '',
  ca_authnum VARCHAR(100) DEFAULT '', ca_vat DOUBLE DEFAULT 0, ca_svckumak DOUBLE DEFAULT 0,
  ca_cardno VARCHAR(512) DEFAULT '', ca_endterm VARCHAR(512) DEFAULT '', ca_halbu VARCHAR(100) DEFAULT '',
  ca_membernum VARCHAR(100) DEFAULT '', ca_ddcflag VARCHAR(100) DEFAULT '', ca_ddcnumber VARCHAR(100) DEFAULT '',
  ca_resmsg TEXT DEFAULT '', ca_cardnm VARCHAR(100) DEFAULT '', ca_balgub VARCHAR(100) DEFAULT '',
  ca_balgubmyung VARCHAR(100) DEFAULT '', ca_meaib VARCHAR(100) DEFAULT '', ca_meaibmyung VARCHAR(100) DEFAULT '',
  ca_notice TEXT DEFAULT '', ca_ocbrescode VARCHAR(100) DEFAULT '', ca_boradmsg TEXT DEFAULT '',
  ca_prevauthnum VARCHAR(100) DEFAULT '', ca_prevokymd VARCHAR(100) DEFAULT '', ca_username VARCHAR(100) DEFAULT '',
  ca_etc1 VARCHAR(100) DEFAULT '', ca_etc2 VARCHAR(100) DEFAULT '', ca_etc3 VARCHAR(100) DEFAULT '',
  ca_etc4 VARCHAR(100) DEFAULT '', ca_etc5 VARCHAR(100) DEFAULT '', ca_accttype VARCHAR(100) DEFAULT '',
  ca_smcode VARCHAR(100) DEFAULT '', ca_custid VARCHAR(100) DEFAULT '', ca_draft VARCHAR(100) DEFAULT '',
  ca_tax VARCHAR(100) DEFAULT '', ca_servfee VARCHAR(100) DEFAULT '', ca_track21 VARCHAR(100) DEFAULT '',
  ca_track22 VARCHAR(100) DEFAULT '', ca_cardinfo VARCHAR(100) DEFAULT '', ca_msg1 TEXT DEFAULT '',
  ca_customname VARCHAR(100) DEFAULT '', ca_msg2 TEXT DEFAULT '', ca_trackdata VARCHAR(512) DEFAULT '',
  ca_gift VARCHAR(100) DEFAULT '', ca_junmun TEXT DEFAULT '', ca_sugi VARCHAR(100) DEFAULT '',
  ca_enctype VARCHAR(100) DEFAULT '', PRIMARY KEY (ca_ymd, ca_number, ca_cancel, ca_authnum)
);
CREATE TABLE IF NOT EXISTS cardlog (
  ca_van VARCHAR(100) DEFAULT '', ca_ymd VARCHAR(100) DEFAULT '', ca_number DOUBLE DEFAULT 0,
  ca_cancel VARCHAR(100) DEFAULT '', ca_sunapgu VARCHAR(100) DEFAULT '', ca_saup VARCHAR(100) DEFAULT '',
  ca_weibgu VARCHAR(100) DEFAULT '', ca_chart VARCHAR(100) DEFAULT '', ca_yuhyung VARCHAR(100) DEFAULT '',
  ca_jinchal VARCHAR(100) DEFAULT '', ca_suname VARCHAR(100) DEFAULT '', ca_amount DOUBLE DEFAULT 0,
  ca_authdate VARCHAR(100) DEFAULT '', ca_authnum VARCHAR(100) DEFAULT '', ca_vat DOUBLE DEFAULT 0,
  ca_svckumak DOUBLE DEFAULT 0, ca_cardno VARCHAR(512) DEFAULT '', ca_endterm VARCHAR(512) DEFAULT '',
  ca_halbu VARCHAR(100) DEFAULT '', ca_membernum VARCHAR(100) DEFAULT '', ca_ddcflag VARCHAR(100) DEFAULT '',
  ca_ddcnumber VARCHAR(100) DEFAULT '', ca_resmsg TEXT DEFAULT '', ca_cardnm VARCHAR(100) DEFAULT '',
  ca_balgub VARCHAR(100) DEFAULT '', ca_balgubmyung VARCHAR(100) DEFAULT '', ca_meaib VARCHAR(100) DEFAULT '',
  ca_meaibmyung VARCHAR(100) DEFAULT '', ca_notice TEXT DEFAULT '', ca_ocbrescode VARCHAR(100) DEFAULT '',
  ca_boradmsg TEXT DEFAULT '', ca_prevauthnum VARCHAR(100) DEFAULT '', ca_prevokymd VARCHAR(100) DEFAULT '',
  ca_username VARCHAR(100) DEFAULT '', ca_etc1 VARCHAR(100) DEFAULT '', ca_etc2 VARCHAR(100) DEFAULT '',
  ca_etc3 VARCHAR(100) DEFAULT '', ca_etc4 VARCHAR(100) DEFAULT '', ca_etc5 VARCHAR(100) DEFAULT '',
  ca_accttype VARCHAR(100) DEFAULT '', ca_smcode VARCHAR(100) DEFAULT '', ca_custid VARCHAR(100) DEFAULT '',
  ca_draft VARCHAR(100) DEFAULT '', ca_tax VARCHAR(100) DEFAULT '', ca_servfee VARCHAR(100) DEFAULT '',
  ca_track21 VARCHAR(100) DEFAULT '', ca_track22 VARCHAR(100) DEFAULT '', ca_cardinfo VARCHAR(100) DEFAULT '',
  ca_msg1 TEXT DEFAULT '', ca_customname VARCHAR(100) DEFAULT '', ca_msg2 TEXT DEFAULT '', ca_junmun TEXT DEFAULT '',
  ca_trackdata VARCHAR(512) DEFAULT '', ca_gift VARCHAR(100) DEFAULT '', ca_sysdate VARCHAR(100) DEFAULT '',
  ca_comname VARCHAR(100) DEFAULT '', ca_enctype VARCHAR(100) DEFAULT '', KEY (ca_ymd, ca_number)
);
CREATE TABLE IF NOT EXISTS misu (
  ms_chart VARCHAR(100) DEFAULT '', ms_snauto INT DEFAULT 0, ms_ymd VARCHAR(100) DEFAULT '', ms_prevauto INT DEFAULT 0,
  ms_prevymd VARCHAR(100) DEFAULT '', ms_gubun VARCHAR(100) DEFAULT '', ms_misukumak DOUBLE DEFAULT 0,
  ms_restkumak DOUBLE DEFAULT 0, ms_jymd VARCHAR(100) DEFAULT '', ms_jauto INT DEFAULT 0,
  ms_saup VARCHAR(100) DEFAULT '', ms_weibgu VARCHAR(100) DEFAULT '', ms_yuhyung VARCHAR(100) DEFAULT '',
  ms_jinchal VARCHAR(100) DEFAULT '', ms_suname VARCHAR(100) DEFAULT '', ms_fymd VARCHAR(100) DEFAULT '',
  ms_lymd VARCHAR(100) DEFAULT '', ms_snymd VARCHAR(100) DEFAULT '', ms_end VARCHAR(100) DEFAULT '',
  ms_cash DOUBLE DEFAULT 0, ms_card DOUBLE DEFAULT 0, ms_cashyong DOUBLE DEFAULT 0, ms_dckumak DOUBLE DEFAULT 0,
  ms_tongjang VARCHAR(100) DEFAULT '', ms_etc1 VARCHAR(100) DEFAULT '', ms_etc2 VARCHAR(100) DEFAULT '',
  ms_etc3 VARCHAR(100) DEFAULT '', ms_etc4 VARCHAR(100) DEFAULT '', ms_etc5 VARCHAR(100) DEFAULT '',
  PRIMARY KEY (ms_chart, ms_snauto, ms_ymd, ms_prevauto, ms_prevymd)
);
CREATE TABLE IF NOT EXISTS tongjang (
  tj_snauto INT DEFAULT 0, tj_chart VARCHAR(100) DEFAULT '', tj_ymd VARCHAR(100) DEFAULT '',
  tj_indate VARCHAR(100) DEFAULT '', tj_inkumak DOUBLE DEFAULT 0, tj_inname VARCHAR(100) DEFAULT '',
  tj_account VARCHAR(100) DEFAULT '', tj_bank VARCHAR(100) DEFAULT '', tj_accname VARCHAR(100) DEFAULT '',
  tj_etc1 DOUBLE DEFAULT 0, tj_etc2 DOUBLE DEFAULT 0, tj_etc3 VARCHAR(100) DEFAULT '', tj_etc4 VARCHAR(100) DEFAULT '',
  tj_etc5 VARCHAR(100) DEFAULT '', tj_num1 VARCHAR(100) DEFAULT '', PRIMARY KEY (tj_snauto, tj_ymd)
);
CREATE TABLE IF NOT EXISTS medisunap (
  mh_acquirecd VARCHAR(100) DEFAULT '', mh_aprvamt DOUBLE DEFAULT 0, mh_aprvcancel VARCHAR(100) DEFAULT '',
  mh_aprvccymd VARCHAR(100) DEFAULT '', mh_aprvno VARCHAR(100) DEFAULT '', mh_aprvtime VARCHAR(100) DEFAULT '',
  mh_aprvymd VARCHAR(100) DEFAULT '', mh_auto INT AUTO_INCREMENT, mh_chart VARCHAR(100) DEFAULT '',
  mh_dcamt DOUBLE DEFAULT 0, mh_deptcd VARCHAR(100) DEFAULT '', mh_drcd VARCHAR(100) DEFAULT '',
  mh_halbu VARCHAR(100) DEFAULT '', mh_payid VARCHAR(100) DEFAULT '', mh_retcd VARCHAR(100) DEFAULT '',
  mh_snauto INT DEFAULT 0, PRIMARY KEY (mh_auto), KEY (mh_snauto)
);
CREATE TABLE IF NOT EXISTS jsd (
  jsd_chart VARCHAR(100) DEFAULT '', jsd_chk VARCHAR(100) DEFAULT '', jsd_etc1 VARCHAR(100) DEFAULT '',
  jsd_gubun VARCHAR(100) DEFAULT '', jsd_ymd VARCHAR(100) DEFAULT '', KEY (jsd_chart, jsd_ymd)
);
CREATE TABLE IF NOT EXISTS piinformation (
  pi_chk2 VARCHAR(100) DEFAULT '', pi_jumin VARCHAR(512) DEFAULT '', pi_yoyangkiho VARCHAR(100) DEFAULT '',
  KEY (pi_yoyangkiho)
);
CREATE TABLE IF NOT EXISTS gb (
  gb_ymd VARCHAR(100) DEFAULT '', gb_num VARCHAR(100) DEFAULT '', gb_gubun VARCHAR(100) DEFAULT '',
  gb_time VARCHAR(100) DEFAULT '', gb_chart VARCHAR(100) DEFAULT '', gb_yuhyung VARCHAR(100) DEFAULT '',
  gb_jongbl VARCHAR(100) DEFAULT '', gb_suname VARCHAR(100) DEFAULT '', gb_sex VARCHAR(100) DEFAULT '',
  gb_bscode VARCHAR(100) DEFAULT '', gb_inkumak DOUBLE DEFAULT 0, gb_inkumakcard DOUBLE DEFAULT 0,
  gb_inuser VARCHAR(100) DEFAULT '', gb_hbkumak DOUBLE DEFAULT 0, gb_hbuser VARCHAR(100) DEFAULT '',
  gb_memo TEXT DEFAULT '', PRIMARY KEY (gb_ymd, gb_gubun, gb_num)
);
CREATE TABLE IF NOT EXISTS brsmslist (
  sms_auto INT AUTO_INCREMENT, sms_center VARCHAR(100) DEFAULT '', sms_chart VARCHAR(100) DEFAULT '',
  sms_click VARCHAR(100) DEFAULT '', sms_dup VARCHAR(100) DEFAULT '', sms_hptel VARCHAR(100) DEFAULT '',
  sms_jogun VARCHAR(100) DEFAULT '', sms_jogun1 VARCHAR(100) DEFAULT '', sms_msg TEXT DEFAULT '',
  sms_name VARCHAR(100) DEFAULT '', sms_num VARCHAR(100) DEFAULT '', sms_regymd VARCHAR(100) DEFAULT '',
  sms_reserve VARCHAR(100) DEFAULT '', sms_saup VARCHAR(100) DEFAULT '', sms_sender VARCHAR(100) DEFAULT '',
  sms_sendtel VARCHAR(100) DEFAULT '', sms_sendymd VARCHAR(100) DEFAULT '', PRIMARY KEY (sms_auto)
);
CREATE TABLE IF NOT EXISTS snbaseinfo (
  sinfo_itauto INT DEFAULT 0, sinfo_chart VARCHAR(100) DEFAULT '', sinfo_ibymd VARCHAR(100) DEFAULT '',
  sinfo_ymd VARCHAR(100) DEFAULT '', sinfo_lastymd VARCHAR(100) DEFAULT '99991231', sinfo_kind VARCHAR(100) DEFAULT '',
  sinfo_engagekumak DOUBLE DEFAULT 0, sinfo_engagedaykumak DOUBLE DEFAULT 0, sinfo_calmethod VARCHAR(100) DEFAULT '',
  sinfo_calday VARCHAR(100) DEFAULT '', sinfo_snday VARCHAR(100) DEFAULT '', sinfo_notcalculate VARCHAR(100) DEFAULT '',
  sinfo_addbigup VARCHAR(100) DEFAULT '', sinfo_carekumak DOUBLE DEFAULT 0, sinfo_caredaykumak DOUBLE DEFAULT 0,
  sinfo_daiperkumak DOUBLE DEFAULT 0, sinfo_daiperdaykumak DOUBLE DEFAULT 0, sinfo_etckumak DOUBLE DEFAULT 0,
  sinfo_etcdaykumak DOUBLE DEFAULT 0, sinfo_guardianname VARCHAR(100) DEFAULT '',
  sinfo_guardiantel VARCHAR(100) DEFAULT '', sinfo_guardianname2 VARCHAR(100) DEFAULT '',
  sinfo_guardiantel2 VARCHAR(100) DEFAULT '', sinfo_dcper DOUBLE DEFAULT 0, sinfo_dcbigupper DOUBLE DEFAULT 0,
  sinfo_dccareper DOUBLE DEFAULT 0, sinfo_dcdaiperper DOUBLE DEFAULT 0, sinfo_dcetcper DOUBLE DEFAULT 0,
  sinfo_chamgo TEXT DEFAULT '', sinfo_etc1 VARCHAR(100) DEFAULT '', sinfo_etc2 VARCHAR(100) DEFAULT '',
  sinfo_etc3 VARCHAR(100) DEFAULT '', sinfo_etc4 VARCHAR(100) DEFAULT '', sinfo_etc5 VARCHAR(100) DEFAULT '',
  PRIMARY KEY (sinfo_itauto, sinfo_chart, sinfo_ibymd, sinfo_ymd)
);
CREATE TABLE IF NOT EXISTS snbatch (
  snb_auto INT AUTO_INCREMENT, snb_itauto INT DEFAULT 0, snb_initial VARCHAR(100) DEFAULT '',
  snb_check VARCHAR(100) DEFAULT '', snb_carecheck VARCHAR(100) DEFAULT '', snb_saup VARCHAR(100) DEFAULT '',
  snb_weibgu VARCHAR(100) DEFAULT '', snb_chart VARCHAR(100) DEFAULT '', snb_yuhyung VARCHAR(100) DEFAULT '',
  snb_jinchal VARCHAR(100) DEFAULT '', snb_ymd VARCHAR(100) DEFAULT '', snb_ibymd VARCHAR(100) DEFAULT '',
  snb_ym DOUBLE DEFAULT 0, snb_fymd VARCHAR(100) DEFAULT '', snb_lymd VARCHAR(100) DEFAULT '',
  snb_suname VARCHAR(100) DEFAULT '', snb_sex VARCHAR(100) DEFAULT '', snb_age VARCHAR(100) DEFAULT '',
  snb_bscode VARCHAR(100) DEFAULT '', snb_gonghyu VARCHAR(100) DEFAULT '', snb_kwamok VARCHAR(100) DEFAULT '',
  snb_drgcode VARCHAR(100) DEFAULT '', snb_jongbl VARCHAR(100) DEFAULT '', snb_ilsu DOUBLE DEFAULT 0,
  snb_chongkumak DOUBLE DEFAULT 0, snb_chungkumak DOUBLE DEFAULT 0, snb_bonkumak DOUBLE DEFAULT 0,
  snb_bigupkumak DOUBLE DEFAULT 0, snb_jangkumak DOUBLE DEFAULT 0, snb_jiwonkumak DOUBLE DEFAULT 0,
  snb_pregkumak DOUBLE DEFAULT 0, snb_pregbigup DOUBLE DEFAULT 0, snb_daebulkumak DOUBLE DEFAULT 0,
  snb_sangkumak DOUBLE DEFAULT 0, snb_all100 DOUBLE DEFAULT 0, snb_chong DOUBLE DEFAULT 0, snb_bchung DOUBLE DEFAULT 0,
  snb_achong DOUBLE DEFAULT 0, snb_bchong DOUBLE DEFAULT 0, snb_drugmargin DOUBLE DEFAULT 0, snb_schong DOUBLE DEFAULT 0,
  snb_bbonkumak DOUBLE DEFAULT 0, snb_duty VARCHAR(100) DEFAULT '', snb_chamgo TEXT DEFAULT '',
  snb_dc VARCHAR(100) DEFAULT '', snb_inuser VARCHAR(100) DEFAULT '', snb_dcuser VARCHAR(100) DEFAULT '',
  snb_indate VARCHAR(100) DEFAULT '', snb_dcdate VARCHAR(100) DEFAULT '', snb_kind VARCHAR(100) DEFAULT '',
  snb_engagekumak DOUBLE DEFAULT 0, snb_calday VARCHAR(100) DEFAULT '', snb_snday VARCHAR(100) DEFAULT '',
  snb_carekumak DOUBLE DEFAULT 0, snb_daiperkumak DOUBLE DEFAULT 0, snb_etckumak DOUBLE DEFAULT 0,
  snb_snkumak DOUBLE DEFAULT 0, snb_restkumak DOUBLE DEFAULT 0, snb_caretotal DOUBLE DEFAULT 0,
  snb_carerest DOUBLE DEFAULT 0, snb_guardianname VARCHAR(100) DEFAULT '', snb_guardiantel VARCHAR(100) DEFAULT '',
  snb_guardianname2 VARCHAR(100) DEFAULT '', snb_guardiantel2 VARCHAR(100) DEFAULT '',
  snb_baseengagekumak DOUBLE DEFAULT 0, snb_baseengagedaykumak DOUBLE DEFAULT 0, snb_basecarekumak DOUBLE DEFAULT 0,
  snb_basecaredaykumak DOUBLE DEFAULT 0, snb_basedaiperkumak DOUBLE DEFAULT 0, snb_basedaiperdaykumak DOUBLE DEFAULT 0,
  snb_baseetckumak DOUBLE DEFAULT 0, snb_baseetcdaykumak DOUBLE DEFAULT 0, snb_etc1 VARCHAR(100) DEFAULT '',
  snb_etc2 VARCHAR(100) DEFAULT '', snb_etc3 VARCHAR(100) DEFAULT '', snb_etc4 VARCHAR(100) DEFAULT '',
  snb_etc5 VARCHAR(100) DEFAULT '', snb_daiperrest DOUBLE DEFAULT 0, snb_etcrest DOUBLE DEFAULT 0,
  snb_addkumak DOUBLE DEFAULT 0, snb_carelast VARCHAR(100) DEFAULT '', snb_index VARCHAR(100) DEFAULT '',
  snb_jabo VARCHAR(100) DEFAULT '', snb_lastymd VARCHAR(100) DEFAULT '', PRIMARY KEY (snb_auto),
  KEY (snb_chart, snb_itauto)
);
CREATE TABLE IF NOT EXISTS snbatchlist (
  snbl_auto INT AUTO_INCREMENT, snbl_snbauto INT DEFAULT 0, snbl_section VARCHAR(100) DEFAULT '', snbl_seq INT DEFAULT 0,
  snbl_snauto INT DEFAULT 0, snbl_snymd VARCHAR(100) DEFAULT '', snbl_check VARCHAR(100) DEFAULT '',
  snbl_sunapgu VARCHAR(100) DEFAULT '', snbl_tongyn VARCHAR(100) DEFAULT '', snbl_cashkumak DOUBLE DEFAULT 0,
  snbl_cardkumak DOUBLE DEFAULT 0, snbl_cashyongkumak DOUBLE DEFAULT 0, snbl_dckumak DOUBLE DEFAULT 0,
  snbl_misukumak DOUBLE DEFAULT 0, snbl_restkumak DOUBLE DEFAULT 0, snbl_depositkumak DOUBLE DEFAULT 0,
  snbl_depositrest DOUBLE DEFAULT 0, snbl_sdckumak DOUBLE DEFAULT 0, snbl_dc VARCHAR(100) DEFAULT '',
  snbl_inuser VARCHAR(100) DEFAULT '', snbl_dcuser VARCHAR(100) DEFAULT '', snbl_indate VARCHAR(100) DEFAULT '',
  snbl_dcdate VARCHAR(100) DEFAULT '', snbl_etc1 VARCHAR(100) DEFAULT '', snbl_etc2 VARCHAR(100) DEFAULT '',
  snbl_etc3 VARCHAR(100) DEFAULT '', snbl_etc4 VARCHAR(100) DEFAULT '', snbl_etc5 VARCHAR(100) DEFAULT '',
  snbl_carecheck VARCHAR(100) DEFAULT '', snbl_carekumak DOUBLE DEFAULT 0, snbl_daiperkumak DOUBLE DEFAULT 0,
  snbl_etckumak DOUBLE DEFAULT 0, snbl_caretotal DOUBLE DEFAULT 0, snbl_carerest DOUBLE DEFAULT 0,
  snbl_daiperrest DOUBLE DEFAULT 0, snbl_etcrest DOUBLE DEFAULT 0, snbl_carecashkumak DOUBLE DEFAULT 0,
  snbl_carecardkumak DOUBLE DEFAULT 0, snbl_caredckumak DOUBLE DEFAULT 0, snbl_daipercashkumak DOUBLE DEFAULT 0,
  snbl_daipercardkumak DOUBLE DEFAULT 0, snbl_daiperdckumak DOUBLE DEFAULT 0, snbl_etccashkumak DOUBLE DEFAULT 0,
  snbl_etccardkumak DOUBLE DEFAULT 0, snbl_etcdckumak DOUBLE DEFAULT 0, snbl_caresdckumak DOUBLE DEFAULT 0,
  snbl_daipersdckumak DOUBLE DEFAULT 0, snbl_etcsdckumak DOUBLE DEFAULT 0, PRIMARY KEY (snbl_auto), KEY (snbl_snbauto)
);
CREATE TABLE IF NOT EXISTS snbatchmoney (
  snbm_auto INT AUTO_INCREMENT, snbm_section VARCHAR(100) DEFAULT '', snbm_kind VARCHAR(100) DEFAULT '',
  snbm_itauto INT DEFAULT 0, snbm_chart VARCHAR(100) DEFAULT '', snbm_snbmauto INT DEFAULT 0, snbm_seq INT DEFAULT 0,
  snbm_snblauto INT DEFAULT 0, snbm_ymd VARCHAR(100) DEFAULT '', snbm_check VARCHAR(100) DEFAULT '',
  snbm_depositkumak DOUBLE DEFAULT 0, snbm_depositrest DOUBLE DEFAULT 0, snbm_name VARCHAR(100) DEFAULT '',
  snbm_dc VARCHAR(100) DEFAULT '', snbm_inuser VARCHAR(100) DEFAULT '', snbm_dcuser VARCHAR(100) DEFAULT '',
  snbm_indate VARCHAR(100) DEFAULT '', snbm_dcdate VARCHAR(100) DEFAULT '', snbm_etc1 VARCHAR(100) DEFAULT '',
  snbm_etc2 VARCHAR(100) DEFAULT '', snbm_etc3 VARCHAR(100) DEFAULT '', snbm_etc4 VARCHAR(100) DEFAULT '',
  snbm_etc5 VARCHAR(100) DEFAULT '', PRIMARY KEY (snbm_auto), KEY (snbm_chart)
);
CREATE TABLE IF NOT EXISTS stbatch (
  stb_snbauto INT DEFAULT 0, stb_gjin DOUBLE DEFAULT 0, stb_gjinchung DOUBLE DEFAULT 0, stb_gjinall DOUBLE DEFAULT 0,
  stb_bjin DOUBLE DEFAULT 0, stb_s_jin DOUBLE DEFAULT 0, stb_gib1 DOUBLE DEFAULT 0, stb_achongkumak DOUBLE DEFAULT 0,
  stb_allchongkumak DOUBLE DEFAULT 0, stb_allkumak DOUBLE DEFAULT 0, stb_b_cert DOUBLE DEFAULT 0,
  stb_bbelow DOUBLE DEFAULT 0, stb_bblood DOUBLE DEFAULT 0, stb_bbo DOUBLE DEFAULT 0, stb_bchong DOUBLE DEFAULT 0,
  stb_bchongkumak DOUBLE DEFAULT 0, stb_bchungkumak DOUBLE DEFAULT 0, stb_bct DOUBLE DEFAULT 0,
  stb_bdiet DOUBLE DEFAULT 0, stb_bdrg DOUBLE DEFAULT 0, stb_bhanchupyak DOUBLE DEFAULT 0,
  stb_bhanmulri DOUBLE DEFAULT 0, stb_bhansisul DOUBLE DEFAULT 0, stb_bib DOUBLE DEFAULT 0, stb_bib1 DOUBLE DEFAULT 0,
  stb_bib2 DOUBLE DEFAULT 0, stb_bigupkumak DOUBLE DEFAULT 0, stb_bihak DOUBLE DEFAULT 0, stb_bjaeryo DOUBLE DEFAULT 0,
  stb_bjong DOUBLE DEFAULT 0, stb_bjusa1 DOUBLE DEFAULT 0, stb_bjusa2 DOUBLE DEFAULT 0, stb_bkita DOUBLE DEFAULT 0,
  stb_blab DOUBLE DEFAULT 0, stb_bldrg DOUBLE DEFAULT 0, stb_bldrgchong DOUBLE DEFAULT 0, stb_bmachi DOUBLE DEFAULT 0,
  stb_bmri DOUBLE DEFAULT 0, stb_bnp DOUBLE DEFAULT 0, stb_bonindex VARCHAR(100) DEFAULT '',
  stb_bonkumak DOUBLE DEFAULT 0, stb_bpet DOUBLE DEFAULT 0, stb_bsono DOUBLE DEFAULT 0, stb_bsusul DOUBLE DEFAULT 0,
  stb_btoyak1 DOUBLE DEFAULT 0, stb_btoyak2 DOUBLE DEFAULT 0, stb_bwdrg DOUBLE DEFAULT 0, stb_bxray DOUBLE DEFAULT 0,
  stb_bxraychiryo DOUBLE DEFAULT 0, stb_chongkumak DOUBLE DEFAULT 0, stb_chungkumak DOUBLE DEFAULT 0,
  stb_daebulkumak DOUBLE DEFAULT 0, stb_drugmargin DOUBLE DEFAULT 0, stb_g_cert DOUBLE DEFAULT 0,
  stb_g_certall DOUBLE DEFAULT 0, stb_g_certchung DOUBLE DEFAULT 0, stb_gbelow DOUBLE DEFAULT 0,
  stb_gbelowall DOUBLE DEFAULT 0, stb_gbelowchung DOUBLE DEFAULT 0, stb_gblood DOUBLE DEFAULT 0,
  stb_gbloodall DOUBLE DEFAULT 0, stb_gbloodchung DOUBLE DEFAULT 0, stb_gbo DOUBLE DEFAULT 0,
  stb_gboall DOUBLE DEFAULT 0, stb_gbochung DOUBLE DEFAULT 0, stb_gchong DOUBLE DEFAULT 0,
  stb_gchongall DOUBLE DEFAULT 0, stb_gchongchung DOUBLE DEFAULT 0, stb_gct DOUBLE DEFAULT 0,
  stb_gctall DOUBLE DEFAULT 0, stb_gctchung DOUBLE DEFAULT 0, stb_gdiet DOUBLE DEFAULT 0, stb_gdietall DOUBLE DEFAULT 0,
  stb_gdietchung DOUBLE DEFAULT 0, stb_gdrg DOUBLE DEFAULT 0, stb_gdrgall DOUBLE DEFAULT 0,
  stb_gdrgchung DOUBLE DEFAULT 0, stb_ghanchupyak DOUBLE DEFAULT 0, stb_ghanchupyakall DOUBLE DEFAULT 0,
  stb_ghanchupyakchung DOUBLE DEFAULT 0, stb_ghanmulri DOUBLE DEFAULT 0, stb_ghanmulriall DOUBLE DEFAULT 0,
  stb_ghanmulrichung DOUBLE DEFAULT 0, stb_ghansisul DOUBLE DEFAULT 0, stb_ghansisulall DOUBLE DEFAULT 0,
  stb_ghansisulchung DOUBLE DEFAULT 0, stb_gib DOUBLE DEFAULT 0, stb_gib1all DOUBLE DEFAULT 0,
  stb_gib1chung DOUBLE DEFAULT 0, stb_gib2 DOUBLE DEFAULT 0, stb_gib2all DOUBLE DEFAULT 0,
  stb_gib2chung DOUBLE DEFAULT 0, stb_giball DOUBLE DEFAULT 0, stb_gibchung DOUBLE DEFAULT 0, stb_gihak DOUBLE DEFAULT 0,
  stb_gihakall DOUBLE DEFAULT 0, stb_gihakchung DOUBLE DEFAULT 0, stb_gjaeryo DOUBLE DEFAULT 0,
  stb_gjaeryoall DOUBLE DEFAULT 0, stb_gjaeryochung DOUBLE DEFAULT 0, stb_gjong DOUBLE DEFAULT 0,
  stb_gjongall DOUBLE DEFAULT 0, stb_gjongchung DOUBLE DEFAULT 0, stb_gjusa1 DOUBLE DEFAULT 0,
  stb_gjusa1all DOUBLE DEFAULT 0, stb_gjusa1chung DOUBLE DEFAULT 0, stb_gjusa2 DOUBLE DEFAULT 0,
  stb_gjusa2all DOUBLE DEFAULT 0, stb_gjusa2chung DOUBLE DEFAULT 0, stb_gkita DOUBLE DEFAULT 0,
  stb_gkitaall DOUBLE DEFAULT 0, stb_gkitachung DOUBLE DEFAULT 0, stb_glab DOUBLE DEFAULT 0,
  stb_glaball DOUBLE DEFAULT 0, stb_glabchung DOUBLE DEFAULT 0, stb_gldrg DOUBLE DEFAULT 0,
  stb_gldrgall DOUBLE DEFAULT 0, stb_gldrgchong DOUBLE DEFAULT 0, stb_gldrgchongall DOUBLE DEFAULT 0,
  stb_gldrgchongchung DOUBLE DEFAULT 0, stb_gldrgchung DOUBLE DEFAULT 0, stb_gmachi DOUBLE DEFAULT 0,
  stb_gmachiall DOUBLE DEFAULT 0, stb_gmachichung DOUBLE DEFAULT 0, stb_gmri DOUBLE DEFAULT 0,
  stb_gmriall DOUBLE DEFAULT 0, stb_gmrichung DOUBLE DEFAULT 0, stb_gnp DOUBLE DEFAULT 0, stb_gnpall DOUBLE DEFAULT 0,
  stb_gnpchung DOUBLE DEFAULT 0, stb_gpet DOUBLE DEFAULT 0, stb_gpetall DOUBLE DEFAULT 0, stb_gpetchung DOUBLE DEFAULT 0,
  stb_gsono DOUBLE DEFAULT 0, stb_gsonoall DOUBLE DEFAULT 0, stb_gsonochung DOUBLE DEFAULT 0,
  stb_gsusul DOUBLE DEFAULT 0, stb_gsusulall DOUBLE DEFAULT 0, stb_gsusulchung DOUBLE DEFAULT 0,
  stb_gtoyak1 DOUBLE DEFAULT 0, stb_gtoyak1all DOUBLE DEFAULT 0, stb_gtoyak1chung DOUBLE DEFAULT 0,
  stb_gtoyak2 DOUBLE DEFAULT 0, stb_gtoyak2all DOUBLE DEFAULT 0, stb_gtoyak2chung DOUBLE DEFAULT 0,
  stb_gwdrg DOUBLE DEFAULT 0, stb_gwdrgall DOUBLE DEFAULT 0, stb_gwdrgchung DOUBLE DEFAULT 0, stb_gxray DOUBLE DEFAULT 0,
  stb_gxrayall DOUBLE DEFAULT 0, stb_gxraychiryo DOUBLE DEFAULT 0, stb_gxraychiryoall DOUBLE DEFAULT 0,
  stb_gxraychiryochung DOUBLE DEFAULT 0, stb_gxraychung DOUBLE DEFAULT 0, stb_ilsu DOUBLE DEFAULT 0,
  stb_jangkumak DOUBLE DEFAULT 0, stb_jiwonkumak DOUBLE DEFAULT 0, stb_pregbigup DOUBLE DEFAULT 0,
  stb_pregkumak DOUBLE DEFAULT 0, stb_s_below DOUBLE DEFAULT 0, stb_s_blood DOUBLE DEFAULT 0, stb_s_bo DOUBLE DEFAULT 0,
  stb_s_cert DOUBLE DEFAULT 0, stb_s_chong DOUBLE DEFAULT 0, stb_s_ct DOUBLE DEFAULT 0, stb_s_diet DOUBLE DEFAULT 0,
  stb_s_drg DOUBLE DEFAULT 0, stb_s_hanchupyak DOUBLE DEFAULT 0, stb_s_hanmulri DOUBLE DEFAULT 0,
  stb_s_hansisul DOUBLE DEFAULT 0, stb_s_ib DOUBLE DEFAULT 0, stb_s_ib1 DOUBLE DEFAULT 0, stb_s_ib2 DOUBLE DEFAULT 0,
  stb_s_ihak DOUBLE DEFAULT 0, stb_s_jaeryo DOUBLE DEFAULT 0, stb_s_jong DOUBLE DEFAULT 0, stb_s_jusa1 DOUBLE DEFAULT 0,
  stb_s_jusa2 DOUBLE DEFAULT 0, stb_s_kita DOUBLE DEFAULT 0, stb_s_lab DOUBLE DEFAULT 0, stb_s_ldrg DOUBLE DEFAULT 0,
  stb_s_ldrgchong DOUBLE DEFAULT 0, stb_s_machi DOUBLE DEFAULT 0, stb_s_mri DOUBLE DEFAULT 0, stb_s_np DOUBLE DEFAULT 0,
  stb_s_pet DOUBLE DEFAULT 0, stb_s_sono DOUBLE DEFAULT 0, stb_s_susul DOUBLE DEFAULT 0, stb_s_toyak1 DOUBLE DEFAULT 0,
  stb_s_toyak2 DOUBLE DEFAULT 0, stb_s_wdrg DOUBLE DEFAULT 0, stb_s_xray DOUBLE DEFAULT 0,
  stb_s_xraychiryo DOUBLE DEFAULT 0, stb_sangkumak DOUBLE DEFAULT 0, stb_schong DOUBLE DEFAULT 0,
  PRIMARY KEY (stb_snbauto)
);
CREATE TABLE IF NOT EXISTS slbatch (
  slb_snbauto INT DEFAULT 0, slb_seq INT DEFAULT 0, slb_yscode VARCHAR(100) DEFAULT '',
  slb_ycode VARCHAR(100) DEFAULT '', slb_ysmyung VARCHAR(100) DEFAULT '', slb_yakgu VARCHAR(100) DEFAULT '',
  slb_hcode VARCHAR(100) DEFAULT '', slb_mcode VARCHAR(100) DEFAULT '', slb_gasan VARCHAR(100) DEFAULT '',
  slb_ysgu VARCHAR(100) DEFAULT '', slb_gu VARCHAR(100) DEFAULT '', slb_wecode VARCHAR(100) DEFAULT '',
  slb_ilto DOUBLE DEFAULT 0, slb_haesu DOUBLE DEFAULT 0, slb_chongto DOUBLE DEFAULT 0, slb_htoyak DOUBLE DEFAULT 0,
  slb_danga DOUBLE DEFAULT 0, slb_kumak DOUBLE DEFAULT 0, slb_mdanga DOUBLE DEFAULT 0, slb_cdanga DOUBLE DEFAULT 0,
  slb_drugmargin DOUBLE DEFAULT 0, slb_addcode VARCHAR(100) DEFAULT '', slb_bonkumak DOUBLE DEFAULT 0,
  slb_chungkumak DOUBLE DEFAULT 0, slb_allkumak DOUBLE DEFAULT 0, slb_selectkumak DOUBLE DEFAULT 0,
  slb_bigupkumak DOUBLE DEFAULT 0, slb_fymd VARCHAR(100) DEFAULT '', slb_lymd VARCHAR(100) DEFAULT '',
  slb_dpgubun VARCHAR(100) DEFAULT '', slb_dpcode VARCHAR(100) DEFAULT '', slb_dpyoyangkiho VARCHAR(100) DEFAULT '',
  slb_ohcode VARCHAR(100) DEFAULT '', slb_omcode VARCHAR(100) DEFAULT '', slb_saup VARCHAR(100) DEFAULT '',
  slb_hanbang VARCHAR(100) DEFAULT '', PRIMARY KEY (slb_snbauto, slb_seq)
);
CREATE TABLE IF NOT EXISTS snbatchlog (
  snb_auto INT DEFAULT 0, snb_itauto INT DEFAULT 0, snb_initial VARCHAR(100) DEFAULT '',
  snb_check VARCHAR(100) DEFAULT '', snb_carecheck VARCHAR(100) DEFAULT '', snb_saup VARCHAR(100) DEFAULT '',
  snb_weibgu VARCHAR(100) DEFAULT '', snb_chart VARCHAR(100) DEFAULT '', snb_yuhyung VARCHAR(100) DEFAULT '',
  snb_jinchal VARCHAR(100) DEFAULT '', snb_ymd VARCHAR(100) DEFAULT '', snb_ibymd VARCHAR(100) DEFAULT '',
  snb_ym DOUBLE DEFAULT 0, snb_fymd VARCHAR(100) DEFAULT '', snb_lymd VARCHAR(100) DEFAULT '',
  snb_suname VARCHAR(100) DEFAULT '', snb_sex VARCHAR(100) DEFAULT '', snb_age VARCHAR(100) DEFAULT '',
  snb_bscode VARCHAR(100) DEFAULT '', snb_gonghyu VARCHAR(100) DEFAULT '', snb_kwamok VARCHAR(100) DEFAULT '',
  snb_drgcode VARCHAR(100) DEFAULT '', snb_jongbl VARCHAR(100) DEFAULT '', snb_ilsu DOUBLE DEFAULT 0,
  snb_chongkumak DOUBLE DEFAULT 0, snb_chungkumak DOUBLE DEFAULT 0, snb_bonkumak DOUBLE DEFAULT 0,
  snb_bigupkumak DOUBLE DEFAULT 0, snb_jangkumak DOUBLE DEFAULT 0, snb_jiwonkumak DOUBLE DEFAULT 0,
  snb_pregkumak DOUBLE DEFAULT 0, snb_pregbigup DOUBLE DEFAULT 0, snb_daebulkumak DOUBLE DEFAULT 0,
  snb_sangkumak DOUBLE DEFAULT 0, snb_all100 DOUBLE DEFAULT 0, snb_chong DOUBLE DEFAULT 0, snb_bchung DOUBLE DEFAULT 0,
  snb_achong DOUBLE DEFAULT 0, snb_bchong DOUBLE DEFAULT 0, snb_drugmargin DOUBLE DEFAULT 0, snb_schong DOUBLE DEFAULT 0,
  snb_bbonkumak DOUBLE DEFAULT 0, snb_duty VARCHAR(100) DEFAULT '', snb_chamgo TEXT DEFAULT '',
  snb_dc VARCHAR(100) DEFAULT '', snb_inuser VARCHAR(100) DEFAULT '', snb_dcuser VARCHAR(100) DEFAULT '',
  snb_indate VARCHAR(100) DEFAULT '', snb_dcdate VARCHAR(100) DEFAULT '', snb_kind VARCHAR(100) DEFAULT '',
  snb_engagekumak DOUBLE DEFAULT 0, snb_calday VARCHAR(100) DEFAULT '', snb_snday VARCHAR(100) DEFAULT '',
  snb_carekumak DOUBLE DEFAULT 0, snb_daiperkumak DOUBLE DEFAULT 0, snb_etckumak DOUBLE DEFAULT 0,
  snb_snkumak DOUBLE DEFAULT 0, snb_restkumak DOUBLE DEFAULT 0, snb_caretotal DOUBLE DEFAULT 0,
  snb_carerest DOUBLE DEFAULT 0, snb_guardianname VARCHAR(100) DEFAULT '', snb_guardiantel VARCHAR(100) DEFAULT '',
  snb_guardianname2 VARCHAR(100) DEFAULT '', snb_guardiantel2 VARCHAR(100) DEFAULT '',
  snb_baseengagekumak DOUBLE DEFAULT 0, snb_baseengagedaykumak DOUBLE DEFAULT 0, snb_basecarekumak DOUBLE DEFAULT 0,
  snb_basecaredaykumak DOUBLE DEFAULT 0, snb_basedaiperkumak DOUBLE DEFAULT 0, snb_basedaiperdaykumak DOUBLE DEFAULT 0,
  snb_baseetckumak DOUBLE DEFAULT 0, snb_baseetcdaykumak DOUBLE DEFAULT 0, snb_etc1 VARCHAR(100) DEFAULT '',
  snb_etc2 VARCHAR(100) DEFAULT '', snb_etc3 VARCHAR(100) DEFAULT '', snb_etc4 VARCHAR(100) DEFAULT '',
  snb_etc5 VARCHAR(100) DEFAULT '', snb_daiperrest DOUBLE DEFAULT 0, snb_etcrest DOUBLE DEFAULT 0,
  snb_addkumak DOUBLE DEFAULT 0, snb_carelast VARCHAR(100) DEFAULT '', snb_index VARCHAR(100) DEFAULT '',
  snb_jabo VARCHAR(100) DEFAULT '', snb_lastymd VARCHAR(100) DEFAULT '', log_kind VARCHAR(100) DEFAULT '',
  log_user VARCHAR(100) DEFAULT '', log_date VARCHAR(100) DEFAULT '', KEY (snb_auto)
);
CREATE TABLE IF NOT EXISTS snbatchlistlog (
  snbl_auto INT DEFAULT 0, snbl_snbauto INT DEFAULT 0, snbl_section VARCHAR(100) DEFAULT '', snbl_seq INT DEFAULT 0,
  snbl_snauto INT DEFAULT 0, snbl_snymd VARCHAR(100) DEFAULT '', snbl_check VARCHAR(100) DEFAULT '',
  snbl_sunapgu VARCHAR(100) DEFAULT '', snbl_tongyn VARCHAR(100) DEFAULT '', snbl_cashkumak DOUBLE DEFAULT 0,
  snbl_cardkumak DOUBLE DEFAULT 0, snbl_cashyongkumak DOUBLE DEFAULT 0, snbl_dckumak DOUBLE DEFAULT 0,
  snbl_misukumak DOUBLE DEFAULT 0, snbl_restkumak DOUBLE DEFAULT 0, snbl_depositkumak DOUBLE DEFAULT 0,
  snbl_depositrest DOUBLE DEFAULT 0, snbl_sdckumak DOUBLE DEFAULT 0, snbl_dc VARCHAR(100) DEFAULT '',
  snbl_inuser VARCHAR(100) DEFAULT '', snbl_dcuser VARCHAR(100) DEFAULT '', snbl_indate VARCHAR(100) DEFAULT '',
  snbl_dcdate VARCHAR(100) DEFAULT '', snbl_etc1 VARCHAR(100) DEFAULT '', snbl_etc2 VARCHAR(100) DEFAULT '',
  snbl_etc3 VARCHAR(100) DEFAULT '', snbl_etc4 VARCHAR(100) DEFAULT '', snbl_etc5 VARCHAR(100) DEFAULT '',
  snbl_carecheck VARCHAR(100) DEFAULT '', snbl_carekumak DOUBLE DEFAULT 0, snbl_daiperkumak DOUBLE DEFAULT 0,
  snbl_etckumak DOUBLE DEFAULT 0, snbl_caretotal DOUBLE DEFAULT 0, snbl_carerest DOUBLE DEFAULT 0,
  snbl_daiperrest DOUBLE DEFAULT 0, snbl_etcrest DOUBLE DEFAULT 0, snbl_carecashkumak DOUBLE DEFAULT 0,
  snbl_carecardkumak DOUBLE DEFAULT 0, snbl_caredckumak DOUBLE DEFAULT 0, snbl_daipercashkumak DOUBLE DEFAULT 0,
  snbl_daipercardkumak DOUBLE DEFAULT 0, snbl_daiperdckumak DOUBLE DEFAULT 0, snbl_etccashkumak DOUBLE DEFAULT 0,
  snbl_etccardkumak DOUBLE DEFAULT 0, snbl_etcdckumak DOUBLE DEFAULT 0, snbl_caresdckumak DOUBLE DEFAULT 0,
  snbl_daipersdckumak DOUBLE DEFAULT 0, snbl_etcsdckumak DOUBLE DEFAULT 0, log_kind VARCHAR(100) DEFAULT '',
  log_user VARCHAR(100) DEFAULT '', log_date VARCHAR(100) DEFAULT '', KEY (snbl_auto)
);
CREATE TABLE IF NOT EXISTS snbatchmoneylog (
  snbm_auto INT DEFAULT 0, snbm_section VARCHAR(100) DEFAULT '', snbm_kind VARCHAR(100) DEFAULT '',
  snbm_itauto INT DEFAULT 0, snbm_chart VARCHAR(100) DEFAULT '', snbm_snbmauto INT DEFAULT 0, snbm_seq INT DEFAULT 0,
  snbm_snblauto INT DEFAULT 0, snbm_ymd VARCHAR(100) DEFAULT '', snbm_check VARCHAR(100) DEFAULT '',
  snbm_depositkumak DOUBLE DEFAULT 0, snbm_depositrest DOUBLE DEFAULT 0, snbm_name VARCHAR(100) DEFAULT '',
  snbm_dc VARCHAR(100) DEFAULT '', snbm_inuser VARCHAR(100) DEFAULT '', snbm_dcuser VARCHAR(100) DEFAULT '',
  snbm_indate VARCHAR(100) DEFAULT '', snbm_dcdate VARCHAR(100) DEFAULT '', snbm_etc1 VARCHAR(100) DEFAULT '',
  snbm_etc2 VARCHAR(100) DEFAULT '', snbm_etc3 VARCHAR(100) DEFAULT '', snbm_etc4 VARCHAR(100) DEFAULT '',
  snbm_etc5 VARCHAR(100) DEFAULT '', log_kind VARCHAR(100) DEFAULT '', log_user VARCHAR(100) DEFAULT '',
  log_date VARCHAR(100) DEFAULT '', KEY (snbm_auto)
);
CREATE TABLE IF NOT EXISTS trustlist (
  tl_auto INT AUTO_INCREMENT, tl_saup VARCHAR(100) DEFAULT '', tl_chart VARCHAR(100) DEFAULT '',
  tl_yuhyung VARCHAR(100) DEFAULT '', tl_jinchal VARCHAR(100) DEFAULT '', tl_ymd VARCHAR(100) DEFAULT '',
  tl_ibymd VARCHAR(100) DEFAULT '', tl_suname VARCHAR(100) DEFAULT '', tl_sex VARCHAR(100) DEFAULT '',
  tl_age VARCHAR(100) DEFAULT '', tl_bscode VARCHAR(100) DEFAULT '', tl_dpgubun VARCHAR(100) DEFAULT '',
  tl_dpcode VARCHAR(100) DEFAULT '', tl_dpyoyangkiho VARCHAR(100) DEFAULT '', tl_dpindex VARCHAR(100) DEFAULT '',
  tl_dockind VARCHAR(100) DEFAULT '', tl_docmeonheo VARCHAR(100) DEFAULT '', tl_dc VARCHAR(100) DEFAULT '',
  tl_inuser VARCHAR(100) DEFAULT '', tl_upuser VARCHAR(100) DEFAULT '', tl_dcuser VARCHAR(100) DEFAULT '',
  tl_indate VARCHAR(100) DEFAULT '', tl_update VARCHAR(100) DEFAULT '', tl_dcdate VARCHAR(100) DEFAULT '',
  tl_etc1 VARCHAR(100) DEFAULT '', tl_etc2 VARCHAR(100) DEFAULT '', tl_etc3 VARCHAR(100) DEFAULT '',
  tl_etc4 VARCHAR(100) DEFAULT '', tl_etc5 VARCHAR(100) DEFAULT '', PRIMARY KEY (tl_auto), KEY (tl_chart, tl_ymd)
);
CREATE TABLE IF NOT EXISTS trusttreatment (
  tt_auto INT AUTO_INCREMENT, tt_tlauto INT DEFAULT 0, tt_chart VARCHAR(100) DEFAULT '', tt_ymd VARCHAR(100) DEFAULT '',
  tt_dup INT DEFAULT 0, tt_seq INT DEFAULT 0, tt_yscode VARCHAR(100) DEFAULT '', tt_ysmyung VARCHAR(100) DEFAULT '',
  tt_gu VARCHAR(100) DEFAULT '', tt_ilto DOUBLE DEFAULT 0, tt_haesu DOUBLE DEFAULT 0, tt_htoyak DOUBLE DEFAULT 0,
  tt_chongto DOUBLE DEFAULT 0, tt_danga DOUBLE DEFAULT 0, tt_kumak DOUBLE DEFAULT 0, tt_dpgubun VARCHAR(100) DEFAULT '',
  tt_dpcode VARCHAR(100) DEFAULT '', tt_dpyoyangkiho VARCHAR(100) DEFAULT '', tt_dockind VARCHAR(100) DEFAULT '',
  tt_docmeonheo VARCHAR(100) DEFAULT '', tt_hcode VARCHAR(100) DEFAULT '', tt_mcode VARCHAR(100) DEFAULT '',
  tt_dc VARCHAR(100) DEFAULT '', tt_inuser VARCHAR(100) DEFAULT '', tt_upuser VARCHAR(100) DEFAULT '',
  tt_dcuser VARCHAR(100) DEFAULT '', tt_indate VARCHAR(100) DEFAULT '', tt_update VARCHAR(100) DEFAULT '',
  tt_dcdate VARCHAR(100) DEFAULT '', tt_etc1 VARCHAR(100) DEFAULT '', tt_etc2 VARCHAR(100) DEFAULT '',
  tt_etc3 VARCHAR(100) DEFAULT '', tt_etc4 VARCHAR(100) DEFAULT '', tt_etc5 VARCHAR(100) DEFAULT '',
  PRIMARY KEY (tt_auto), KEY (tt_tlauto)
);
CREATE TABLE IF NOT EXISTS trustdisease (
  td_auto INT AUTO_INCREMENT, td_tlauto INT DEFAULT 0, td_chart VARCHAR(100) DEFAULT '', td_ymd VARCHAR(100) DEFAULT '',
  td_dup INT DEFAULT 0, td_skcode VARCHAR(100) DEFAULT '', td_skmyung VARCHAR(100) DEFAULT '',
  td_part VARCHAR(100) DEFAULT '', td_kwamok VARCHAR(100) DEFAULT '', td_symd VARCHAR(100) DEFAULT '',
  td_result VARCHAR(100) DEFAULT '', td_sanghae VARCHAR(100) DEFAULT '', td_specialcode VARCHAR(100) DEFAULT '',
  td_dockind VARCHAR(100) DEFAULT '', td_docmeonheo VARCHAR(100) DEFAULT '', td_dc VARCHAR(100) DEFAULT '',
  td_inuser VARCHAR(100) DEFAULT '', td_upuser VARCHAR(100) DEFAULT '', td_dcuser VARCHAR(100) DEFAULT '',
  td_indate VARCHAR(100) DEFAULT '', td_update VARCHAR(100) DEFAULT '', td_dcdate VARCHAR(100) DEFAULT '',
  td_etc1 VARCHAR(100) DEFAULT '', td_etc2 VARCHAR(100) DEFAULT '', td_etc3 VARCHAR(100) DEFAULT '',
  td_etc4 VARCHAR(100) DEFAULT '', td_etc5 VARCHAR(100) DEFAULT '', PRIMARY KEY (td_auto), KEY (td_tlauto)
);
CREATE TABLE IF NOT EXISTS trustmemo (
  tm_auto INT AUTO_INCREMENT, tm_tlauto INT DEFAULT 0, tm_chart VARCHAR(100) DEFAULT '', tm_ymd VARCHAR(100) DEFAULT '',
  tm_dup INT DEFAULT 0, tm_spgubun VARCHAR(100) DEFAULT '', tm_spcode VARCHAR(100) DEFAULT '',
  tm_yscode VARCHAR(100) DEFAULT '', tm_ysmyung VARCHAR(100) DEFAULT '', tm_seq DOUBLE DEFAULT 0,
  tm_chamgo TEXT DEFAULT '', tm_dc VARCHAR(100) DEFAULT '', tm_inuser VARCHAR(100) DEFAULT '',
  tm_upuser VARCHAR(100) DEFAULT '', tm_dcuser VARCHAR(100) DEFAULT '', tm_indate VARCHAR(100) DEFAULT '',
  tm_update VARCHAR(100) DEFAULT '', tm_dcdate VARCHAR(100) DEFAULT '', tm_etc1 VARCHAR(100) DEFAULT '',
  tm_etc2 VARCHAR(100) DEFAULT '', tm_etc3 VARCHAR(100) DEFAULT '', tm_etc4 VARCHAR(100) DEFAULT '',
  tm_etc5 VARCHAR(100) DEFAULT '', PRIMARY KEY (tm_auto), KEY (tm_tlauto)
);
CREATE TABLE IF NOT EXISTS snb_stat (
  id INT AUTO_INCREMENT, chart VARCHAR(100) DEFAULT '', sex VARCHAR(100) DEFAULT '', yuhyung VARCHAR(100) DEFAULT '',
  yuhyungname VARCHAR(100) DEFAULT '', jongbl VARCHAR(100) DEFAULT '', jongblname VARCHAR(100) DEFAULT '',
  jinchal VARCHAR(100) DEFAULT '', doctor VARCHAR(100) DEFAULT '', dong VARCHAR(100) DEFAULT '',
  sil VARCHAR(100) DEFAULT '', ibymd VARCHAR(100) DEFAULT '', teymd VARCHAR(100) DEFAULT '',
  guardianname1 VARCHAR(100) DEFAULT '', guardiantel1 VARCHAR(100) DEFAULT '', guardianname2 VARCHAR(100) DEFAULT '',
  guardiantel2 VARCHAR(100) DEFAULT '', snkind VARCHAR(100) DEFAULT '', yjcost DOUBLE DEFAULT 0, chamgo TEXT DEFAULT '',
  year INT DEFAULT 0, nowmiymd VARCHAR(100) DEFAULT '', nowmisymd VARCHAR(100) DEFAULT '', nowmicost DOUBLE DEFAULT 0,
  prevyearmicost DOUBLE DEFAULT 0, symd1 VARCHAR(100) DEFAULT '', symd2 VARCHAR(100) DEFAULT '',
  symd3 VARCHAR(100) DEFAULT '', symd4 VARCHAR(100) DEFAULT '', symd5 VARCHAR(100) DEFAULT '',
  symd6 VARCHAR(100) DEFAULT '', symd7 VARCHAR(100) DEFAULT '', symd8 VARCHAR(100) DEFAULT '',
  symd9 VARCHAR(100) DEFAULT '', symd10 VARCHAR(100) DEFAULT '', symd11 VARCHAR(100) DEFAULT '',
  symd12 VARCHAR(100) DEFAULT '', eymd1 VARCHAR(100) DEFAULT '', eymd2 VARCHAR(100) DEFAULT '',
  eymd3 VARCHAR(100) DEFAULT '', eymd4 VARCHAR(100) DEFAULT '', eymd5 VARCHAR(100) DEFAULT '',
  eymd6 VARCHAR(100) DEFAULT '', eymd7 VARCHAR(100) DEFAULT '', eymd8 VARCHAR(100) DEFAULT '',
  eymd9 VARCHAR(100) DEFAULT '', eymd10 VARCHAR(100) DEFAULT '', eymd11 VARCHAR(100) DEFAULT '',
  eymd12 VARCHAR(100) DEFAULT '', cost1 DOUBLE DEFAULT 0, cost2 DOUBLE DEFAULT 0, cost3 DOUBLE DEFAULT 0,
  cost4 DOUBLE DEFAULT 0, cost5 DOUBLE DEFAULT 0, cost6 DOUBLE DEFAULT 0, cost7 DOUBLE DEFAULT 0, cost8 DOUBLE DEFAULT 0,
  cost9 DOUBLE DEFAULT 0, cost10 DOUBLE DEFAULT 0, cost11 DOUBLE DEFAULT 0, cost12 DOUBLE DEFAULT 0,
  chamgo1 TEXT DEFAULT '', chamgo2 TEXT DEFAULT '', chamgo3 TEXT DEFAULT '', chamgo4 TEXT DEFAULT '',
  chamgo5 TEXT DEFAULT '', chamgo6 TEXT DEFAULT '', chamgo7 TEXT DEFAULT '', chamgo8 TEXT DEFAULT '',
  chamgo9 TEXT DEFAULT '', chamgo10 TEXT DEFAULT '', chamgo11 TEXT DEFAULT '', chamgo12 TEXT DEFAULT '',
  snymd1 VARCHAR(100) DEFAULT '', snymd2 VARCHAR(100) DEFAULT '', snymd3 VARCHAR(100) DEFAULT '',
  snymd4 VARCHAR(100) DEFAULT '', snymd5 VARCHAR(100) DEFAULT '', snymd6 VARCHAR(100) DEFAULT '',
  snymd7 VARCHAR(100) DEFAULT '', snymd8 VARCHAR(100) DEFAULT '', snymd9 VARCHAR(100) DEFAULT '',
  snymd10 VARCHAR(100) DEFAULT '', snymd11 VARCHAR(100) DEFAULT '', snymd12 VARCHAR(100) DEFAULT '',
  snkumak1 DOUBLE DEFAULT 0, snkumak2 DOUBLE DEFAULT 0, snkumak3 DOUBLE DEFAULT 0, snkumak4 DOUBLE DEFAULT 0,
  snkumak5 DOUBLE DEFAULT 0, snkumak6 DOUBLE DEFAULT 0, snkumak7 DOUBLE DEFAULT 0, snkumak8 DOUBLE DEFAULT 0,
  snkumak9 DOUBLE DEFAULT 0, snkumak10 DOUBLE DEFAULT 0, snkumak11 DOUBLE DEFAULT 0, snkumak12 DOUBLE DEFAULT 0,
  dckumak1 DOUBLE DEFAULT 0, dckumak2 DOUBLE DEFAULT 0, dckumak3 DOUBLE DEFAULT 0, dckumak4 DOUBLE DEFAULT 0,
  dckumak5 DOUBLE DEFAULT 0, dckumak6 DOUBLE DEFAULT 0, dckumak7 DOUBLE DEFAULT 0, dckumak8 DOUBLE DEFAULT 0,
  dckumak9 DOUBLE DEFAULT 0, dckumak10 DOUBLE DEFAULT 0, dckumak11 DOUBLE DEFAULT 0, dckumak12 DOUBLE DEFAULT 0,
  mikumak1 DOUBLE DEFAULT 0, mikumak2 DOUBLE DEFAULT 0, mikumak3 DOUBLE DEFAULT 0, mikumak4 DOUBLE DEFAULT 0,
  mikumak5 DOUBLE DEFAULT 0, mikumak6 DOUBLE DEFAULT 0, mikumak7 DOUBLE DEFAULT 0, mikumak8 DOUBLE DEFAULT 0,
  mikumak9 DOUBLE DEFAULT 0, mikumak10 DOUBLE DEFAULT 0, mikumak11 DOUBLE DEFAULT 0, mikumak12 DOUBLE DEFAULT 0,
  PRIMARY KEY (id), KEY (year)
);
CREATE TABLE IF NOT EXISTS kb (
  kb_chart VARCHAR(100) DEFAULT '', kb_gigan DOUBLE DEFAULT 0, kb_gyobu DOUBLE DEFAULT 0,
  kb_jinchal VARCHAR(100) DEFAULT '', kb_saup VARCHAR(100) DEFAULT '', kb_weibgu VARCHAR(100) DEFAULT '',
  kb_ymd VARCHAR(100) DEFAULT '', kb_yuhyung VARCHAR(100) DEFAULT '', KEY (kb_chart, kb_ymd)
);

-- cs2002 (WSREC.DBDir): fixed tables
USE cs2002;
CREATE TABLE IF NOT EXISTS cash LIKE pvtemplate.cash;
CREATE TABLE IF NOT EXISTS cashars LIKE pvtemplate.cashars;
CREATE TABLE IF NOT EXISTS cer LIKE pvtemplate.cer;
CREATE TABLE IF NOT EXISTS cashlog LIKE pvtemplate.cashlog;
CREATE TABLE IF NOT EXISTS card LIKE pvtemplate.card;
CREATE TABLE IF NOT EXISTS cardlog LIKE pvtemplate.cardlog;
CREATE TABLE IF NOT EXISTS misu LIKE pvtemplate.misu;
CREATE TABLE IF NOT EXISTS tongjang LIKE pvtemplate.tongjang;
CREATE TABLE IF NOT EXISTS medisunap LIKE pvtemplate.medisunap;
CREATE TABLE IF NOT EXISTS jsd LIKE pvtemplate.jsd;
CREATE TABLE IF NOT EXISTS piinformation LIKE pvtemplate.piinformation;
CREATE TABLE IF NOT EXISTS gb LIKE pvtemplate.gb;
CREATE TABLE IF NOT EXISTS brsmslist LIKE pvtemplate.brsmslist;
CREATE TABLE IF NOT EXISTS snbaseinfo LIKE pvtemplate.snbaseinfo;
CREATE TABLE IF NOT EXISTS snbatch LIKE pvtemplate.snbatch;
CREATE TABLE IF NOT EXISTS snbatchlist LIKE pvtemplate.snbatchlist;
CREATE TABLE IF NOT EXISTS snbatchmoney LIKE pvtemplate.snbatchmoney;
CREATE TABLE IF NOT EXISTS stbatch LIKE pvtemplate.stbatch;
CREATE TABLE IF NOT EXISTS slbatch LIKE pvtemplate.slbatch;
CREATE TABLE IF NOT EXISTS trustlist LIKE pvtemplate.trustlist;
CREATE TABLE IF NOT EXISTS trusttreatment LIKE pvtemplate.trusttreatment;
CREATE TABLE IF NOT EXISTS trustdisease LIKE pvtemplate.trustdisease;
CREATE TABLE IF NOT EXISTS trustmemo LIKE pvtemplate.trustmemo;
CREATE TABLE IF NOT EXISTS wj (
  wj_auto INT AUTO_INCREMENT, wj_birthday VARCHAR(100) DEFAULT '', wj_black VARCHAR(100) DEFAULT '',
  wj_bunji VARCHAR(100) DEFAULT '', wj_chamgo TEXT DEFAULT '', wj_chart VARCHAR(100) DEFAULT '',
  wj_email VARCHAR(100) DEFAULT '', wj_enctype VARCHAR(100) DEFAULT '', wj_etc1 VARCHAR(100) DEFAULT '',
  wj_etc10 VARCHAR(100) DEFAULT '', wj_etc11 VARCHAR(100) DEFAULT '', wj_etc12 VARCHAR(100) DEFAULT '',
  wj_etc13 VARCHAR(100) DEFAULT '', wj_etc14 VARCHAR(100) DEFAULT '', wj_etc15 VARCHAR(100) DEFAULT '',
  wj_etc2 VARCHAR(100) DEFAULT '', wj_etc3 VARCHAR(100) DEFAULT '', wj_etc4 VARCHAR(100) DEFAULT '',
  wj_etc5 VARCHAR(100) DEFAULT '', wj_etc6 VARCHAR(100) DEFAULT '', wj_etc7 VARCHAR(100) DEFAULT '',
  wj_etc8 VARCHAR(100) DEFAULT '', wj_etc9 VARCHAR(100) DEFAULT '', wj_fymd VARCHAR(100) DEFAULT '',
  wj_gongje VARCHAR(100) DEFAULT '', wj_hanbang VARCHAR(100) DEFAULT '', wj_hptel VARCHAR(100) DEFAULT '',
  wj_ibdc VARCHAR(100) DEFAULT '', wj_jinchal VARCHAR(100) DEFAULT '', wj_jumin VARCHAR(512) DEFAULT '',
  wj_juso VARCHAR(100) DEFAULT '', wj_kwamok VARCHAR(100) DEFAULT '', wj_lymd VARCHAR(100) DEFAULT '',
  wj_mansung VARCHAR(100) DEFAULT '', wj_memo TEXT DEFAULT '', wj_post VARCHAR(100) DEFAULT '', wj_ptseq INT DEFAULT 0,
  wj_sex VARCHAR(100) DEFAULT '', wj_suname VARCHAR(100) DEFAULT '', wj_tel VARCHAR(100) DEFAULT '',
  wj_um VARCHAR(100) DEFAULT '', wj_username VARCHAR(100) DEFAULT '', wj_wedc VARCHAR(100) DEFAULT '',
  wj_wekuk VARCHAR(100) DEFAULT '', wj_xray VARCHAR(100) DEFAULT '', PRIMARY KEY (wj_auto), KEY (wj_chart)
);
CREATE TABLE IF NOT EXISTS wjlog (
  wj_logauto INT AUTO_INCREMENT, wj_logtime VARCHAR(100) DEFAULT '', wj_auto INT DEFAULT 0, wj_chk INT DEFAULT 0,
  wj_chart VARCHAR(100) DEFAULT '', wj_suname VARCHAR(100) DEFAULT '', wj_jumin VARCHAR(512) DEFAULT '',
  wj_tel VARCHAR(100) DEFAULT '', wj_post VARCHAR(100) DEFAULT '', wj_bunji VARCHAR(100) DEFAULT '',
  wj_gongje VARCHAR(100) DEFAULT '', wj_fymd VARCHAR(100) DEFAULT '', wj_lymd VARCHAR(100) DEFAULT '',
  wj_chamgo TEXT DEFAULT '', wj_kwamok VARCHAR(100) DEFAULT '', wj_jinchal VARCHAR(100) DEFAULT '',
  wj_xray VARCHAR(100) DEFAULT '', wj_ibdc VARCHAR(100) DEFAULT '', wj_wedc VARCHAR(100) DEFAULT '',
  wj_mansung VARCHAR(100) DEFAULT '', wj_username VARCHAR(100) DEFAULT '', wj_hptel VARCHAR(100) DEFAULT '',
  wj_email VARCHAR(100) DEFAULT '', wj_hanbang VARCHAR(100) DEFAULT '', wj_etc1 VARCHAR(100) DEFAULT '',
  wj_etc2 VARCHAR(100) DEFAULT '', wj_etc3 VARCHAR(100) DEFAULT '', wj_um VARCHAR(100) DEFAULT '',
  wj_black VARCHAR(100) DEFAULT '', wj_memo TEXT DEFAULT '', wj_wekuk VARCHAR(100) DEFAULT '',
  wj_birthday VARCHAR(100) DEFAULT '', wj_etc4 VARCHAR(100) DEFAULT '', wj_etc5 VARCHAR(100) DEFAULT '',
  wj_etc6 VARCHAR(100) DEFAULT '', wj_etc7 VARCHAR(100) DEFAULT '', wj_etc8 VARCHAR(100) DEFAULT '',
  wj_juso VARCHAR(100) DEFAULT '', wj_ptseq INT DEFAULT 0, wj_comname VARCHAR(100) DEFAULT '',
  wj_etc9 VARCHAR(100) DEFAULT '', wj_etc10 VARCHAR(100) DEFAULT '', wj_enctype VARCHAR(100) DEFAULT '',
  PRIMARY KEY (wj_logauto), KEY (wj_auto)
);
CREATE TABLE IF NOT EXISTS it (
  it_auto INT AUTO_INCREMENT, it_birthday VARCHAR(100) DEFAULT '', it_bscode VARCHAR(100) DEFAULT '',
  it_chamgo TEXT DEFAULT '', it_chart VARCHAR(100) DEFAULT '', it_dc VARCHAR(100) DEFAULT '',
  it_enctype VARCHAR(100) DEFAULT '', it_fymd VARCHAR(100) DEFAULT '', it_gongsang VARCHAR(100) DEFAULT '',
  it_gubun VARCHAR(100) DEFAULT '', it_ibymd VARCHAR(100) DEFAULT '', it_jinchal VARCHAR(100) DEFAULT '',
  it_jumin VARCHAR(512) DEFAULT '', it_sex VARCHAR(100) DEFAULT '', it_suname VARCHAR(100) DEFAULT '',
  it_tetime VARCHAR(100) DEFAULT '', it_teymd VARCHAR(100) DEFAULT '', PRIMARY KEY (it_auto), KEY (it_chart, it_ibymd)
);
CREATE TABLE IF NOT EXISTS ich (
  ch_chart VARCHAR(100) DEFAULT '', ch_dc VARCHAR(100) DEFAULT '', ch_endymd VARCHAR(100) DEFAULT '',
  ch_etc2 VARCHAR(100) DEFAULT '', ch_gubun VARCHAR(100) DEFAULT '', ch_ibymd VARCHAR(100) DEFAULT '',
  ch_itauto INT DEFAULT 0, ch_jabo VARCHAR(100) DEFAULT '', ch_kwamok VARCHAR(100) DEFAULT '',
  ch_saup VARCHAR(100) DEFAULT '', ch_startymd VARCHAR(100) DEFAULT '', ch_yuhyung VARCHAR(100) DEFAULT '',
  KEY (ch_chart, ch_ibymd), KEY (ch_itauto)
);
CREATE TABLE IF NOT EXISTS bh (
  bh_chart VARCHAR(100) DEFAULT '', bh_chymd VARCHAR(100) DEFAULT '', bh_jongbl VARCHAR(100) DEFAULT '',
  bh_jungno VARCHAR(100) DEFAULT '', bh_okymd VARCHAR(100) DEFAULT '', bh_piboname VARCHAR(100) DEFAULT '',
  bh_saupkiho VARCHAR(100) DEFAULT '', bh_yuhyung VARCHAR(100) DEFAULT '', KEY (bh_chart, bh_chymd)
);
CREATE TABLE IF NOT EXISTS bsh (
  bsh_bscode VARCHAR(100) DEFAULT '', bsh_chart VARCHAR(100) DEFAULT '', bsh_ibymd VARCHAR(100) DEFAULT '',
  bsh_jinchal VARCHAR(100) DEFAULT '', bsh_ymd VARCHAR(100) DEFAULT '', KEY (bsh_chart, bsh_ibymd)
);
CREATE TABLE IF NOT EXISTS nmessage4in (
  msg4_auto INT AUTO_INCREMENT, msg4_saup VARCHAR(100) DEFAULT '', msg4_weibgu VARCHAR(100) DEFAULT '',
  msg4_chart VARCHAR(100) DEFAULT '', msg4_yuhyung VARCHAR(100) DEFAULT '', msg4_ibymd VARCHAR(100) DEFAULT '',
  msg4_chymd VARCHAR(100) DEFAULT '', msg4_teymd VARCHAR(100) DEFAULT '', msg4_jabo VARCHAR(100) DEFAULT '',
  msg4_kwamok VARCHAR(100) DEFAULT '', msg4_gubun VARCHAR(100) DEFAULT '', msg4_jumin VARCHAR(512) DEFAULT '',
  msg4_suname VARCHAR(100) DEFAULT '', msg4_jongbl VARCHAR(100) DEFAULT '', msg4_ilsu DOUBLE DEFAULT 0,
  msg4_toyakilsu DOUBLE DEFAULT 0, msg4_bonkumak DOUBLE DEFAULT 0, msg4_dmdkumak DOUBLE DEFAULT 0,
  msg4_chungkumak DOUBLE DEFAULT 0, msg4_dmdrest DOUBLE DEFAULT 0, msg4_skcode VARCHAR(100) DEFAULT '',
  msg4_outykiho VARCHAR(100) DEFAULT '', msg4_ingubun VARCHAR(100) DEFAULT '', msg4_gyobuyn VARCHAR(100) DEFAULT '',
  msg4_gyobu VARCHAR(100) DEFAULT '', msg4_disnumber VARCHAR(100) DEFAULT '', msg4_specialcode VARCHAR(100) DEFAULT '',
  msg4_requestyn VARCHAR(100) DEFAULT '', msg4_clientinfo TEXT DEFAULT '', msg4_clientjumin VARCHAR(100) DEFAULT '',
  msg4_senddate VARCHAR(100) DEFAULT '', msg4_admtype VARCHAR(100) DEFAULT '', msg4_admnumber VARCHAR(100) DEFAULT '',
  msg4_admilsu DOUBLE DEFAULT 0, msg4_admtoyakilsu DOUBLE DEFAULT 0, msg4_admbonkumak DOUBLE DEFAULT 0,
  msg4_admdmdkumak DOUBLE DEFAULT 0, msg4_admchungkumak DOUBLE DEFAULT 0, msg4_admdmdrest DOUBLE DEFAULT 0,
  msg4_admskcode VARCHAR(100) DEFAULT '', msg4_admingubun VARCHAR(100) DEFAULT '',
  msg4_admgyobuyn VARCHAR(100) DEFAULT '', msg4_admgyobu VARCHAR(100) DEFAULT '',
  msg4_admdisnumber VARCHAR(100) DEFAULT '', msg4_admspecialcode VARCHAR(100) DEFAULT '',
  msg4_admdate VARCHAR(100) DEFAULT '', msg4_admprogram VARCHAR(100) DEFAULT '', msg4_cantype VARCHAR(100) DEFAULT '',
  msg4_candmdrest DOUBLE DEFAULT 0, msg4_candate VARCHAR(100) DEFAULT '', msg4_canclientinfo TEXT DEFAULT '',
  msg4_canclientjumin VARCHAR(100) DEFAULT '', msg4_etc1 VARCHAR(100) DEFAULT '', msg4_etc2 VARCHAR(100) DEFAULT '',
  msg4_etc3 VARCHAR(100) DEFAULT '', msg4_etc4 VARCHAR(100) DEFAULT '', msg4_etc5 VARCHAR(100) DEFAULT '',
  msg4_pregyn VARCHAR(100) DEFAULT '', msg4_pregkumak DOUBLE DEFAULT 0, msg4_pregbigup DOUBLE DEFAULT 0,
  msg4_pregrest DOUBLE DEFAULT 0, msg4_admpregyn VARCHAR(100) DEFAULT '', msg4_admpregkumak DOUBLE DEFAULT 0,
  msg4_admpregbigup DOUBLE DEFAULT 0, msg4_admpregrest DOUBLE DEFAULT 0, msg4_canpregrest DOUBLE DEFAULT 0,
  msg4_enctype VARCHAR(100) DEFAULT '', PRIMARY KEY (msg4_auto), KEY (msg4_chart, msg4_ibymd)
);
CREATE TABLE IF NOT EXISTS bohojalist (
  bo_auto INT AUTO_INCREMENT, bo_chart VARCHAR(100) DEFAULT '', bo_kwange VARCHAR(100) DEFAULT '',
  bo_name VARCHAR(100) DEFAULT '', bo_seq INT DEFAULT 0, bo_sms VARCHAR(100) DEFAULT '', bo_tel VARCHAR(100) DEFAULT '',
  PRIMARY KEY (bo_auto), KEY (bo_chart)
);
CREATE TABLE IF NOT EXISTS sd (
  sd_chart VARCHAR(100) DEFAULT '', sd_jinchal VARCHAR(100) DEFAULT '', sd_saup VARCHAR(100) DEFAULT '',
  sd_sunapchk VARCHAR(100) DEFAULT '', sd_weibgu VARCHAR(100) DEFAULT '', sd_ymd VARCHAR(100) DEFAULT '',
  sd_yuhyung VARCHAR(100) DEFAULT '', KEY (sd_chart, sd_ymd)
);
CREATE TABLE IF NOT EXISTS gd01 (
  gd_chart VARCHAR(100) DEFAULT '', gd_dc VARCHAR(100) DEFAULT '', gd_jinchal VARCHAR(100) DEFAULT '',
  gd_saup VARCHAR(100) DEFAULT '', gd_snchk VARCHAR(100) DEFAULT '', gd_weibgu VARCHAR(100) DEFAULT '',
  gd_ymd VARCHAR(100) DEFAULT '', gd_yuhyung VARCHAR(100) DEFAULT '', KEY (gd_chart, gd_ymd)
);
CREATE TABLE IF NOT EXISTS gd02 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd03 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd04 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd05 LIKE gd01;
CREATE TABLE IF NOT EXISTS gd09 LIKE gd01;
CREATE TABLE IF NOT EXISTS hgd01 LIKE gd01;
CREATE TABLE IF NOT EXISTS hgd02 LIKE gd01;
CREATE TABLE IF NOT EXISTS hgd03 LIKE gd01;
CREATE TABLE IF NOT EXISTS kt (
  kt_code VARCHAR(100) DEFAULT '', kt_kita VARCHAR(100) DEFAULT '', kt_myung VARCHAR(100) DEFAULT '',
  PRIMARY KEY (kt_code)
);
CREATE TABLE IF NOT EXISTS br (
  br_code VARCHAR(100) DEFAULT '', br_etc3 VARCHAR(100) DEFAULT '', br_myung VARCHAR(100) DEFAULT '',
  br_toyak VARCHAR(100) DEFAULT '', br_username VARCHAR(100) DEFAULT '', PRIMARY KEY (br_code)
);
CREATE TABLE IF NOT EXISTS dp (
  dp_chamgo TEXT DEFAULT '', dp_code VARCHAR(100) DEFAULT '', dp_gubun VARCHAR(100) DEFAULT '',
  dp_myung VARCHAR(100) DEFAULT '', dp_yoyangkiho VARCHAR(100) DEFAULT '', PRIMARY KEY (dp_gubun, dp_code)
);
CREATE TABLE IF NOT EXISTS doctor (
  doctor_code VARCHAR(100) DEFAULT '', doctor_jungji VARCHAR(100) DEFAULT '', doctor_kwamok VARCHAR(100) DEFAULT '',
  doctor_myung VARCHAR(100) DEFAULT '', doctor_saup VARCHAR(100) DEFAULT '', doctor_ymd VARCHAR(100) DEFAULT '',
  PRIMARY KEY (doctor_code, doctor_ymd)
);
CREATE TABLE IF NOT EXISTS setup (
  su_image LONGBLOB, su_kwamok VARCHAR(100) DEFAULT '', su_no VARCHAR(100) DEFAULT '', PRIMARY KEY (su_kwamok, su_no)
);
CREATE TABLE IF NOT EXISTS civilasslist (
  cal_site VARCHAR(100) DEFAULT '', cal_ymd VARCHAR(100) DEFAULT '', cal_form VARCHAR(100) DEFAULT '',
  cal_number VARCHAR(100) DEFAULT '', cal_saup VARCHAR(100) DEFAULT '', cal_weibgu VARCHAR(100) DEFAULT '',
  cal_chart VARCHAR(100) DEFAULT '', cal_yuhyung VARCHAR(100) DEFAULT '', cal_jinchal VARCHAR(100) DEFAULT '',
  cal_symd VARCHAR(100) DEFAULT '', cal_eymd VARCHAR(100) DEFAULT '', cal_pages INT DEFAULT 0, cal_page INT DEFAULT 0,
  cal_suname VARCHAR(100) DEFAULT '', cal_inuser VARCHAR(100) DEFAULT '', cal_indate VARCHAR(100) DEFAULT '',
  cal_etc1 VARCHAR(100) DEFAULT '', cal_etc2 VARCHAR(100) DEFAULT '', cal_etc3 VARCHAR(100) DEFAULT '',
  PRIMARY KEY (cal_number, cal_page)
);
CREATE TABLE IF NOT EXISTS jk (
  jk_code VARCHAR(100) DEFAULT '', jk_ymd VARCHAR(100) DEFAULT '', jk_ycode VARCHAR(100) DEFAULT '',
  jk_kormyung VARCHAR(100) DEFAULT '', jk_engmyung VARCHAR(100) DEFAULT '', jk_engname VARCHAR(100) DEFAULT '',
  jk_tejang VARCHAR(100) DEFAULT '', jk_bogu VARCHAR(100) DEFAULT '', jk_bogasan VARCHAR(100) DEFAULT '',
  jk_jbgu VARCHAR(100) DEFAULT '', jk_jbgasan VARCHAR(100) DEFAULT '', jk_sjgu VARCHAR(100) DEFAULT '',
  jk_sjgasan VARCHAR(100) DEFAULT '', jk_ghcheck VARCHAR(100) DEFAULT '', jk_smcheck VARCHAR(100) DEFAULT '',
  jk_naicheck VARCHAR(100) DEFAULT '', jk_xraycheck VARCHAR(100) DEFAULT '', jk_macheck VARCHAR(100) DEFAULT '',
  jk_ycodecheck VARCHAR(100) DEFAULT '', jk_bodanga DOUBLE DEFAULT 0, jk_bokdanga DOUBLE DEFAULT 0,
  jk_bosdanga DOUBLE DEFAULT 0, jk_jbdanga DOUBLE DEFAULT 0, jk_jbkdanga DOUBLE DEFAULT 0, jk_jbsdanga DOUBLE DEFAULT 0,
  jk_ildanga DOUBLE DEFAULT 0, jk_noincheck VARCHAR(100) DEFAULT '', jk_extend VARCHAR(100) DEFAULT '',
  jk_daeche VARCHAR(100) DEFAULT '', jk_username VARCHAR(100) DEFAULT '', jk_addpct VARCHAR(100) DEFAULT '',
  jk_minuspct VARCHAR(100) DEFAULT '', jk_dur VARCHAR(100) DEFAULT '', jk_age VARCHAR(100) DEFAULT '',
  jk_agedanwi VARCHAR(100) DEFAULT '', jk_etc1 VARCHAR(100) DEFAULT '', jk_etc2 VARCHAR(100) DEFAULT '',
  jk_etc3 VARCHAR(100) DEFAULT '', jk_multiple VARCHAR(100) DEFAULT '', jk_etc4 VARCHAR(100) DEFAULT '',
  jk_etc5 VARCHAR(100) DEFAULT '', PRIMARY KEY (jk_code, jk_ymd)
);
CREATE TABLE IF NOT EXISTS ys (
  ys_code VARCHAR(100) DEFAULT '', ys_hmcode VARCHAR(100) DEFAULT '', ys_yakgu VARCHAR(100) DEFAULT '',
  ys_sutakgu VARCHAR(100) DEFAULT '', ys_yoyangno VARCHAR(100) DEFAULT '', ys_bunryu VARCHAR(100) DEFAULT '',
  ys_danwi VARCHAR(100) DEFAULT '', ys_dcode VARCHAR(100) DEFAULT '', ys_haesu VARCHAR(100) DEFAULT '',
  ys_ilto VARCHAR(100) DEFAULT '', ys_day VARCHAR(100) DEFAULT '', ys_bucode VARCHAR(100) DEFAULT '',
  ys_skcode VARCHAR(100) DEFAULT '', ys_jungji VARCHAR(100) DEFAULT '', ys_yewe VARCHAR(100) DEFAULT '',
  ys_gmcode VARCHAR(100) DEFAULT '', ys_amp VARCHAR(100) DEFAULT '', ys_daycheck VARCHAR(100) DEFAULT '',
  ys_haesucheck VARCHAR(100) DEFAULT '', ys_yongbup VARCHAR(100) DEFAULT '', ys_jobang VARCHAR(100) DEFAULT '',
  ys_chamgo TEXT DEFAULT '', ys_sungbun VARCHAR(100) DEFAULT '', ys_username VARCHAR(100) DEFAULT '',
  ys_minwg VARCHAR(100) DEFAULT '', ys_maxwg VARCHAR(100) DEFAULT '', ys_addwg VARCHAR(100) DEFAULT '',
  ys_minilto VARCHAR(100) DEFAULT '', ys_addilto VARCHAR(100) DEFAULT '', ys_wechk VARCHAR(100) DEFAULT '',
  ys_etc1 VARCHAR(100) DEFAULT '', ys_etc2 VARCHAR(100) DEFAULT '', ys_etc3 VARCHAR(100) DEFAULT '',
  ys_jinchal VARCHAR(100) DEFAULT '', ys_maxilto DOUBLE DEFAULT 0, ys_etc4 VARCHAR(100) DEFAULT '',
  ys_etc5 VARCHAR(100) DEFAULT '', ys_etc6 VARCHAR(100) DEFAULT '', ys_etc16 VARCHAR(100) DEFAULT '',
  ys_hcode VARCHAR(100) DEFAULT '', ys_mcode VARCHAR(100) DEFAULT '', PRIMARY KEY (ys_code)
);
CREATE TABLE IF NOT EXISTS hys LIKE ys;
CREATE TABLE IF NOT EXISTS yj (
  ys_code VARCHAR(100) DEFAULT '', jk_ycode VARCHAR(100) DEFAULT '', jk_kormyung VARCHAR(100) DEFAULT '',
  ys_hcode VARCHAR(100) DEFAULT '', ys_mcode VARCHAR(100) DEFAULT '', jk_bodanga DOUBLE DEFAULT 0,
  jk_tejang VARCHAR(100) DEFAULT '', ys_yewe VARCHAR(100) DEFAULT '', jk_bogu VARCHAR(100) DEFAULT '',
  jk_bogasan VARCHAR(100) DEFAULT '', jk_ymd VARCHAR(100) DEFAULT '', ys_jungji VARCHAR(100) DEFAULT '',
  ys_bunryu VARCHAR(100) DEFAULT '', ys_yakgu VARCHAR(100) DEFAULT '', ys_wechk VARCHAR(100) DEFAULT '',
  ys_etc1 VARCHAR(100) DEFAULT '', ys_etc2 VARCHAR(100) DEFAULT '', ys_jinchal VARCHAR(100) DEFAULT '',
  ys_etc3 VARCHAR(100) DEFAULT '', ys_etc4 VARCHAR(100) DEFAULT '', jk_engname VARCHAR(100) DEFAULT '',
  PRIMARY KEY (ys_code)
);
CREATE TABLE IF NOT EXISTS sknames (
  skn_code VARCHAR(100) DEFAULT '', skn_engmyung VARCHAR(100) DEFAULT '', skn_ilyun VARCHAR(100) DEFAULT '',
  skn_kormyung VARCHAR(100) DEFAULT '', skn_ymd VARCHAR(100) DEFAULT '', PRIMARY KEY (skn_code, skn_ymd)
);
CREATE TABLE IF NOT EXISTS vcodeinsk (
  vis_gubun VARCHAR(100) DEFAULT '', vis_skcode VARCHAR(100) DEFAULT '', vis_vcode VARCHAR(100) DEFAULT '',
  vis_vmyung VARCHAR(100) DEFAULT '', KEY (vis_skcode)
);
CREATE TABLE IF NOT EXISTS suga (
  su_code VARCHAR(100) DEFAULT '', su_ymd VARCHAR(100) DEFAULT '', su_kormyung VARCHAR(100) DEFAULT '',
  su_engmyung VARCHAR(100) DEFAULT '', su_sanmyung VARCHAR(100) DEFAULT '', su_jumsu DOUBLE DEFAULT 0,
  su_danga DOUBLE DEFAULT 0, su_ldanga DOUBLE DEFAULT 0, su_hcode VARCHAR(100) DEFAULT '',
  su_mcode VARCHAR(100) DEFAULT '', su_gasan VARCHAR(100) DEFAULT '', su_susul VARCHAR(100) DEFAULT '',
  su_gu VARCHAR(100) DEFAULT '', su_multiple VARCHAR(100) DEFAULT '', su_gonghyu VARCHAR(100) DEFAULT '',
  su_simya VARCHAR(100) DEFAULT '', su_nai VARCHAR(100) DEFAULT '', su_noin VARCHAR(100) DEFAULT '',
  su_xray VARCHAR(100) DEFAULT '', su_ilban VARCHAR(100) DEFAULT '', su_hyungbu VARCHAR(100) DEFAULT '',
  su_quality VARCHAR(100) DEFAULT '', su_sunghyung VARCHAR(100) DEFAULT '', su_er VARCHAR(100) DEFAULT '',
  su_neuro VARCHAR(100) DEFAULT '', su_ldrg VARCHAR(100) DEFAULT '', su_wdrg VARCHAR(100) DEFAULT '',
  su_drg VARCHAR(100) DEFAULT '', su_np VARCHAR(100) DEFAULT '', su_jabonot VARCHAR(100) DEFAULT '',
  su_gindex VARCHAR(100) DEFAULT '', su_spcode VARCHAR(100) DEFAULT '', PRIMARY KEY (su_code, su_ymd)
);
CREATE TABLE IF NOT EXISTS yakga (
  ya_code VARCHAR(100) DEFAULT '', ya_ymd VARCHAR(100) DEFAULT '', ya_myung VARCHAR(100) DEFAULT '',
  ya_danga DOUBLE DEFAULT 0, ya_tejang VARCHAR(100) DEFAULT '', ya_sungbun VARCHAR(100) DEFAULT '',
  ya_gu VARCHAR(100) DEFAULT '', ya_multiple VARCHAR(100) DEFAULT '', ya_bunryu VARCHAR(100) DEFAULT '',
  ya_toyeo VARCHAR(100) DEFAULT '', ya_yewe1 VARCHAR(100) DEFAULT '', PRIMARY KEY (ya_code, ya_ymd)
);
CREATE TABLE IF NOT EXISTS jaeryo (
  ij_code VARCHAR(100) DEFAULT '', ij_ymd VARCHAR(100) DEFAULT '', ij_myung VARCHAR(100) DEFAULT '',
  ij_danga DOUBLE DEFAULT 0, ij_gupyeo VARCHAR(100) DEFAULT '', ij_multiple VARCHAR(100) DEFAULT '',
  PRIMARY KEY (ij_code, ij_ymd)
);
CREATE TABLE IF NOT EXISTS sk (
  sk_code VARCHAR(100) DEFAULT '', PRIMARY KEY (sk_code)
);
CREATE TABLE IF NOT EXISTS mc (
  mc_code VARCHAR(100) DEFAULT '', PRIMARY KEY (mc_code)
);

-- cs2002log: the CsLog copies of the batch tables
USE cs2002log;
CREATE TABLE IF NOT EXISTS snbatchlog LIKE pvtemplate.snbatchlog;
CREATE TABLE IF NOT EXISTS snbatchlistlog LIKE pvtemplate.snbatchlistlog;
CREATE TABLE IF NOT EXISTS snbatchmoneylog LIKE pvtemplate.snbatchmoneylog;

-- consultdb
USE consultdb;
CREATE TABLE IF NOT EXISTS snb_stat LIKE pvtemplate.snb_stat;

-- jinryo1 / hjinryo1 (WSREC.JinryoDir/MisDir & Saup) hold only month tables: jr/cjr<yyyyMM> made by TableCreate,
-- kb<yyyyMM> only read by modBill.SmartCheckLookups (its template is pvtemplate.kb).

-- Settings the maker's libraries read (pelnodexVarSetup.clsVarSetup.SetupRead / UserRead,
-- pelnodexModCommon.clsBaseList, LoginLogInsert), with the rows that make the program start.

USE cs2002;

-- WSREC: the workstation settings, one row per field of clsVarSetup.wsRecord.
CREATE TABLE IF NOT EXISTS wsrec (
  ws_key   VARCHAR(40) NOT NULL PRIMARY KEY,
  ws_value VARCHAR(200) NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- WKSREC(saup): the per business unit settings, one row per field of clsVarSetup.wksRecord.
CREATE TABLE IF NOT EXISTS wksrec (
  wk_saup  VARCHAR(2)  NOT NULL,
  wk_key   VARCHAR(40) NOT NULL,
  wk_value VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (wk_saup, wk_key)
) DEFAULT CHARSET=utf8mb4;

-- BaseListR / clsBaseList: the settings tree (group, item, value).
CREATE TABLE IF NOT EXISTS baselist (
  bl_group VARCHAR(40) NOT NULL,
  bl_item  VARCHAR(40) NOT NULL,
  bl_value VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (bl_group, bl_item)
) DEFAULT CHARSET=utf8mb4;

-- The users who sign in (clsVarSetup.userRecord).
CREATE TABLE IF NOT EXISTS users (
  us_id      VARCHAR(20) NOT NULL PRIMARY KEY,
  us_name    VARCHAR(40) NOT NULL DEFAULT '',
  us_part    VARCHAR(2)  NOT NULL DEFAULT '',
  us_adelete VARCHAR(1)  NOT NULL DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Names of codes by group (CodeMyungSeek, yuhyungNameSeek).
CREATE TABLE IF NOT EXISTS codelist (
  cl_group VARCHAR(20) NOT NULL,
  cl_code  VARCHAR(10) NOT NULL,
  cl_myung VARCHAR(60) NOT NULL DEFAULT '',
  PRIMARY KEY (cl_group, cl_code)
) DEFAULT CHARSET=utf8mb4;

-- Closing states of a patient's period (clsEnd.pStatusSave).
CREATE TABLE IF NOT EXISTS pstatus (
  ps_code  VARCHAR(4)  NOT NULL,
  ps_chart VARCHAR(20) NOT NULL,
  ps_fymd  VARCHAR(8)  NOT NULL,
  ps_lymd  VARCHAR(8)  NOT NULL,
  ps_value VARCHAR(40) NOT NULL DEFAULT '',
  ps_user  VARCHAR(20) NOT NULL DEFAULT '',
  ps_time  DATETIME NULL,
  PRIMARY KEY (ps_code, ps_chart, ps_fymd, ps_lymd)
) DEFAULT CHARSET=utf8mb4;

-- Sign-in log (LoginLogInsert / LoginLogInsert_Out).
CREATE TABLE IF NOT EXISTS cs2002log.loginlog (
  ll_auto    INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ll_id      VARCHAR(20) NOT NULL DEFAULT '',
  ll_name    VARCHAR(40) NOT NULL DEFAULT '',
  ll_program VARCHAR(40) NOT NULL DEFAULT '',
  ll_comname VARCHAR(60) NOT NULL DEFAULT '',
  ll_intime  DATETIME NULL,
  ll_outtime DATETIME NULL
) DEFAULT CHARSET=utf8mb4;

-- Setup237 is the encryption type of the ID/card columns and the key of AES_ENCRYPT.
-- PMagam "open close" and SMagam (Saturday close at 1 and at 13) are HH:mm times.
REPLACE INTO wsrec (ws_key, ws_value) VALUES
 ('DBDir', 'cs2002'), ('JinryoDir', 'jinryo'), ('MisDir', 'hjinryo'), ('EdiDir', '090'),
 ('Local', ''), ('PMagam', '09:00 18:00'), ('SMagam', '13:00 00:00 13:00'), ('KumakRound', '010N'),
 ('IlbanPer', '100,100'), ('JaboPer', '100,100'), ('accTypeDate', ''),
 ('IbwonYn', 'Y'), ('CityYn', 'Y'), ('HanbangYn', 'N'), ('HanLocalYn', 'N'), ('YakukYn', 'Y'),
 ('JusasilYn', 'Y'), ('GumsasilYn', 'Y'), ('IhakYn', 'Y'), ('XrayYn', 'Y'), ('PandokYn', 'N'),
 ('Setup3', 'N'), ('Setup18', 'N'), ('Setup60', 'N'), ('Setup61', 'N'), ('Setup62', 'N'), ('Setup63', 'N'),
 ('Setup72', 'N'), ('Setup84', 'N'), ('Setup95', '5'), ('Setup96', 'N'), ('Setup99', 'NNN'), ('Setup100', 'H'),
 ('Setup104', 'N'), ('Setup118', '2'), ('Setup122', 'N'), ('Setup158', 'N'), ('Setup159', 'N'), ('Setup160', 'N'),
 ('Setup162', 'N'), ('Setup170', 'N'), ('Setup173', 'N'), ('Setup189', 'N'), ('Setup199', 'N'),
 ('Setup219', ''), ('Setup220', ''), ('Setup221', ''), ('Setup222', ''),
 ('Setup230', 'N'), ('Setup234', '5'), ('Setup237', 'AES1'), ('Setup238', 'N'), ('Setup242', 'N'), ('Setup251', 'N');

REPLACE INTO wksrec (wk_saup, wk_key, wk_value) VALUES
 ('01', 'Yoyangno', '12345678'), ('01', 'SangHo', '프리베요양병원'), ('01', 'Daepyo', '홍길동'),
 ('01', 'SaupNo', '123-45-67890'), ('01', 'Address', '서울특별시 중구 세종대로 1'), ('01', 'TelNo', '02-123-4567'),
 ('01', 'kSetup4', 'N'), ('01', 'kSetup10', ''), ('01', 'kSetup11', 'N'), ('01', 'kSetup28', 'N');

REPLACE INTO baselist (bl_group, bl_item, bl_value) VALUES
 ('수납마감', '사용', '1'), ('consultDB', '사용', '1');

REPLACE INTO codelist (cl_group, cl_code, cl_myung) VALUES
 ('유형', '04', '보험'), ('유형', '05', '의료급여'), ('유형', '06', '일반'), ('유형', '07', '자보'),
 ('유형', '08', '산재'), ('유형', '09', '보험100%'),
 ('종별', '1', '1종'), ('종별', '2', '2종'), ('종별', '4', '행려'), ('종별', '7', '2종장애'), ('종별', '9', '노숙자및외국인'),
 ('마감구분', '1', '심야2'), ('마감구분', '2', '정상'), ('마감구분', '3', '심야1');

REPLACE INTO users (us_id, us_name, us_part, us_adelete) VALUES ('admin', '관리자', '9', '1');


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

REPLACE INTO wsrec (ws_key, ws_value) VALUES
 ('DBDir', 'cs2002'), ('JinryoDir', 'jinryo'), ('MisDir', 'hjinryo'),
 ('IbwonYn', 'Y');

REPLACE INTO wksrec (wk_saup, wk_key, wk_value) VALUES
 ('1', 'Yoyangno', '12345678'), ('1', 'SangHo', '프리베요양병원'), ('1', 'Daepyo', '홍길동'),
 ('1', 'SaupNo', '123-45-67890'), ('1', 'Address', '서울특별시 중구 세종대로 1'), ('1', 'TelNo', '02-123-4567');

REPLACE INTO users (us_id, us_name, us_part, us_adelete) VALUES ('admin', '관리자', '9', '1');
